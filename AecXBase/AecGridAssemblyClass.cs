/*
 * Wraps a creatable COM coclass so managed code can drive the native object through externs that
 * the runtime forwards across COM interop. It has the same member set as AecGeoClass: extended
 * data, deletion, geometric edits, bounding box, intersection and the anchor calls. It adds
 * ClosestNode, which takes a point VARIANT and returns an int, and NodeLocation, which takes an
 * int and returns a VARIANT, so the result of one has the type the other accepts. The Modified
 * event is raised from the object's IAcadObjectEvents source.
 */
namespace AecXBase
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    /// <summary>
    /// ComImport declares that the implementation lives in the native coclass with this Guid. No
    /// managed bodies exist, so changing a signature, DispId or MarshalAs here changes how calls
    /// are marshalled or dispatched, not what they do.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("E8BFE382-BF69-431B-9153-1FF0DEF8F613")]
    [ComSourceInterfaces(typeof(AXDBLib.IAcadObjectEvents))]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class AecGridAssemblyClass : IAecGridAssembly, AecGridAssembly, IAcadObjectEvents_Event
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1026)]
        public virtual extern void GetXData([MarshalAs(UnmanagedType.BStr), In] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        /// <summary>
        /// Both arguments are marked In, so they are marshalled only into the call and nothing is
        /// copied back to the caller's values.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1027)]
        public virtual extern void SetXData([In, MarshalAs(UnmanagedType.Struct)] object XDataType, [MarshalAs(UnmanagedType.Struct), In] object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1028)]
        public virtual extern void Delete();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1033)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AXDBLib.AcadDictionary GetExtensionDictionary();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1141), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Erase();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1285)][return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object ArrayPolar([In] int NumberOfObjects, [In] double AngleToFill, [MarshalAs(UnmanagedType.Struct), In] object CenterPoint);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1286)][return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object ArrayRectangular([In] int NumberOfRows, [In] int NumberOfColumns, [In] int NumberOfLevels, [In] double DistBetweenRows, [In] double DistBetweenCols, [In] double DistBetweenLevels);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1287)]
        public virtual extern void Highlight([In] bool HighlightFlag);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1288)][return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Copy();
        /// <summary>
        /// FromPoint and ToPoint are each marshalled as a VARIANT, so the compiler accepts any
        /// value and a value of the wrong shape is caught only at run time.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1289)]
        public virtual extern void Move([In, MarshalAs(UnmanagedType.Struct)] object FromPoint, [In, MarshalAs(UnmanagedType.Struct)] object ToPoint);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1290)]
        public virtual extern void Rotate([MarshalAs(UnmanagedType.Struct), In] object BasePoint, [In] double RotationAngle);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1291)]
        public virtual extern void Rotate3D([MarshalAs(UnmanagedType.Struct), In] object Point1, [MarshalAs(UnmanagedType.Struct), In] object Point2, [In] double RotationAngle);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1292)][return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Mirror([In, MarshalAs(UnmanagedType.Struct)] object Point1, [MarshalAs(UnmanagedType.Struct), In] object Point2);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1293)][return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Mirror3D([MarshalAs(UnmanagedType.Struct), In] object Point1, [MarshalAs(UnmanagedType.Struct), In] object Point2, [MarshalAs(UnmanagedType.Struct), In] object point3);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1294)]
        public virtual extern void ScaleEntity([MarshalAs(UnmanagedType.Struct), In] object BasePoint, [In] double ScaleFactor);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1295)]
        public virtual extern void TransformBy([MarshalAs(UnmanagedType.Struct), In] object TransformationMatrix);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1296)]
        public virtual extern void Update();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1297)]
        public virtual extern void GetBoundingBox([MarshalAs(UnmanagedType.Struct)] out object MinPoint, [MarshalAs(UnmanagedType.Struct)] out object MaxPoint);
        /// <summary>
        /// The intersecting entity is passed as an IDispatch pointer. The result arrives as a boxed
        /// VARIANT whose runtime type must be checked before use.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1298)][return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object IntersectWith([In, MarshalAs(UnmanagedType.IDispatch)] object IntersectObject, [In] AXDBLib.AcExtendOption option);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(65795)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecAnchor GetAnchor();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(65796)]
        public virtual extern void AttachAnchor([In, MarshalAs(UnmanagedType.Interface)] AecAnchor AecAnchor);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(65797)]
        public virtual extern void ReleaseAnchor();
        /// <summary>
        /// The point goes in as a VARIANT, and the result is a plain 32-bit int returned directly
        /// with no VARIANT conversion.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(67328)]
        public virtual extern int ClosestNode([In, MarshalAs(UnmanagedType.Struct)] object Point);
        /// <summary>
        /// Takes an int of the kind ClosestNode returns and hands back a boxed VARIANT; a SAFEARRAY
        /// of doubles inside it arrives as a double[].
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(67329)][return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object NodeLocation([In] int Node);
        /// <summary>
        /// Handlers attach through the runtime's COM event support for IAcadObjectEvents_Event;
        /// removing a handler undoes that connection.
        /// </summary>
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
