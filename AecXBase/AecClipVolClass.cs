/*
 * Wraps a COM coclass for a clip volume object, letting .NET code create it and call its
 * automation methods. As extern InternalCall members, the methods carry no managed logic; each
 * call is marshalled to the native object, with object parameters sent as VARIANTs and returned
 * objects as interface or IDispatch pointers. Native change notifications reach managed handlers
 * through the Modified event, which is tied to the declared IAcadObjectEvents source.
 */
namespace AecXBase
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using AecXBase;
    using AXDBLib;
    
    
    /// <summary>
    /// Because no class interface is generated, callers use these members through the implemented
    /// interfaces. The Guid must match the registered coclass for ComImport to create the native
    /// object.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("E8BFE322-BF69-431B-9153-1FF0DEF8F613")]
    [ComSourceInterfaces(typeof(IAcadObjectEvents))]
    [ComImport()]
    public class AecClipVolClass : IAecClipVol, AecClipVol, IAcadObjectEvents_Event
    {
        
        // Methods
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x402)]
        public virtual extern void GetXData([In(), MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        /// <summary>
        /// The type and value arrive at the native side as VARIANTs, so a managed value the
        /// marshaller cannot convert fails before or during the COM call.
        /// </summary>
        [DispId(0x403)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetXData([In(), MarshalAs(UnmanagedType.Struct)] object XDataType, [In(), MarshalAs(UnmanagedType.Struct)] object XDataValue);
        [DispId(0x404)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Delete();
        /// <summary>
        /// The Interface marshalling gives a typed AcadDictionary back directly instead of an
        /// IDispatch needing a cast.
        /// </summary>
        [DispId(0x409)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AcadDictionary GetExtensionDictionary();
        /// <summary>
        /// Hidden in the type library by FHidden, yet still callable from managed code.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x475)]
        public virtual extern void Erase();

        /// <summary>
        /// Returns a VARIANT as object; its contents must be cast by the caller.
        /// </summary>
        [DispId(0x505)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern object ArrayPolar([In()] int NumberOfObjects, [In()] double AngleToFill, [In(), MarshalAs(UnmanagedType.Struct)] object CenterPoint);

        [DispId(0x506)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern object ArrayRectangular([In()] int NumberOfRows, [In()] int NumberOfColumns, [In()] int NumberOfLevels, [In()] double DistBetweenRows, [In()] double DistBetweenCols, [In()] double DistBetweenLevels);

        [DispId(0x507)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Highlight([In()] bool HighlightFlag);
        /// <summary>
        /// The copy returns as an untyped IDispatch in object, so callers cast it to a COM
        /// interface or use it late-bound.
        /// </summary>
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x508)]
        public virtual extern object Copy();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x509)]
        public virtual extern void Move([In(), MarshalAs(UnmanagedType.Struct)] object FromPoint, [In(), MarshalAs(UnmanagedType.Struct)] object ToPoint);

        [DispId(0x50a)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Rotate([In(), MarshalAs(UnmanagedType.Struct)] object BasePoint, [In()] double RotationAngle);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x50b)]
        public virtual extern void Rotate3D([In(), MarshalAs(UnmanagedType.Struct)] object Point1, [In(), MarshalAs(UnmanagedType.Struct)] object Point2, [In()] double RotationAngle);

        /// <summary>
        /// Like Copy, this returns the mirrored result as IDispatch typed object.
        /// </summary>
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(0x50c)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern object Mirror([In(), MarshalAs(UnmanagedType.Struct)] object Point1, [In(), MarshalAs(UnmanagedType.Struct)] object Point2);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x50d)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Mirror3D([In(), MarshalAs(UnmanagedType.Struct)] object Point1, [In(), MarshalAs(UnmanagedType.Struct)] object Point2, [In(), MarshalAs(UnmanagedType.Struct)] object point3);

        [DispId(0x50e)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ScaleEntity([In(), MarshalAs(UnmanagedType.Struct)] object BasePoint, [In()] double ScaleFactor);

        /// <summary>
        /// The matrix crosses as a single VARIANT, so the managed value must be something the
        /// marshaller can wrap.
        /// </summary>
        [DispId(0x50f)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void TransformBy([In(), MarshalAs(UnmanagedType.Struct)] object TransformationMatrix);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x510)]
        public virtual extern void Update();

        /// <summary>
        /// Both out parameters are VARIANTs set by the native call and handed back as object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x511)]
        public virtual extern void GetBoundingBox([MarshalAs(UnmanagedType.Struct)] out object MinPoint, [MarshalAs(UnmanagedType.Struct)] out object MaxPoint);

        /// <summary>
        /// Takes the other entity as IDispatch, so the marshaller accepts any automation object
        /// here without a type check.
        /// </summary>
        [DispId(0x512)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern object IntersectWith([In(), MarshalAs(UnmanagedType.IDispatch)] object IntersectObject, [In()] AcExtendOption option);

        /// <summary>
        /// The anchor returned here is the one set by AttachAnchor and cleared by ReleaseAnchor.
        /// </summary>
        [DispId(0x10103)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern AecAnchor GetAnchor();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x10104)]
        public virtual extern void AttachAnchor([In(), MarshalAs(UnmanagedType.Interface)] AecAnchor AecAnchor);

        [DispId(0x10105)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ReleaseAnchor();
        /// <summary>
        /// The int result matches the Node parameter of NodeLocation, so it can be passed on to
        /// fetch that node's position.
        /// </summary>
        [DispId(0x10700)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int ClosestNode([In(), MarshalAs(UnmanagedType.Struct)] object Point);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x10701)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object NodeLocation([In()] int Node);
        /// <summary>
        /// Subscribing wires the handler through the IAcadObjectEvents source interface declared on
        /// the class; the event has no managed backing field.
        /// </summary>
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
