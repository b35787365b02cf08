/*
 * Declares a COM-imported class through which managed code creates and drives an Aec2dSection
 * object held by a COM server. None of its methods has a managed body: the runtime forwards each
 * call to the COM object registered under the class GUID. Arguments and results cross as VARIANTs,
 * BSTRs or interface pointers, as each MarshalAs attribute directs. GetAnchor, AttachAnchor and
 * ReleaseAnchor pass AecAnchor interface pointers. The Modified event is wired through the AXDBLib
 * object-events source interface.
 */
namespace AecXBase
{
    using System.Runtime.InteropServices;
    using System;
    using System.Runtime.CompilerServices;
    using AXDBLib;

    /// <summary>
    /// Because of ComImport with this Guid, new Aec2dSectionClass() activates the registered COM
    /// class. ClassInterfaceType.None generates no class interface, so callers reach members
    /// through IAec2dSection, Aec2dSection or the event interface. The ComSourceInterfaces string
    /// names the event source interface, and its trailing null characters end that list.
    /// </summary>
    [ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null\0\0"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("E8BFE396-BF69-431B-9153-1FF0DEF8F613"), ComImport]
    public class Aec2dSectionClass : IAec2dSection, Aec2dSection, IAcadObjectEvents_Event
    {
        /// <summary>
        /// XDataType and XDataValue are out VARIANTs that the server fills for the named
        /// application. DispId 0x402 (1026 in decimal) must match the type library, because
        /// late-bound callers invoke the method by this number.
        /// </summary>
        [DispId(0x402), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetXData([In, MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x409)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AcadDictionary GetExtensionDictionary();
        [DispId(0x403), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetXData([In, MarshalAs(UnmanagedType.Struct)] object XDataType, [In, MarshalAs(UnmanagedType.Struct)] object XDataValue);
        [DispId(0x404), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Delete();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x475), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Erase();
        /// <summary>
        /// The point arrives as a VARIANT and the result returns as one. The runtime unwraps the
        /// result to a managed object, so its exact shape is set by the COM server rather than by
        /// this signature.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x505)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object ArrayPolar([In] int NumberOfObjects, [In] double AngleToFill, [In, MarshalAs(UnmanagedType.Struct)] object CenterPoint);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x506)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object ArrayRectangular([In] int NumberOfRows, [In] int NumberOfColumns, [In] int NumberOfLevels, [In] double DistBetweenRows, [In] double DistBetweenCols, [In] double DistBetweenLevels);
        /// <summary>
        /// A bool parameter without MarshalAs on a COM import marshals as VARIANT_BOOL.
        /// </summary>
        [DispId(0x507), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Highlight([In] bool HighlightFlag);
        /// <summary>
        /// The result comes back as an IDispatch pointer wrapped in a managed object, which callers
        /// cast to the interface they need.
        /// </summary>
        [DispId(0x508), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Copy();
        [DispId(0x509), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Move([In, MarshalAs(UnmanagedType.Struct)] object FromPoint, [In, MarshalAs(UnmanagedType.Struct)] object ToPoint);
        [DispId(0x50a), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Rotate([In, MarshalAs(UnmanagedType.Struct)] object BasePoint, [In] double RotationAngle);
        [DispId(0x50b), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Rotate3D([In, MarshalAs(UnmanagedType.Struct)] object Point1, [In, MarshalAs(UnmanagedType.Struct)] object Point2, [In] double RotationAngle);
        [DispId(0x50c), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Mirror([In, MarshalAs(UnmanagedType.Struct)] object Point1, [In, MarshalAs(UnmanagedType.Struct)] object Point2);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x50d)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Mirror3D([In, MarshalAs(UnmanagedType.Struct)] object Point1, [In, MarshalAs(UnmanagedType.Struct)] object Point2, [In, MarshalAs(UnmanagedType.Struct)] object point3);
        [DispId(0x50e), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ScaleEntity([In, MarshalAs(UnmanagedType.Struct)] object BasePoint, [In] double ScaleFactor);
        [DispId(0x50f), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void TransformBy([In, MarshalAs(UnmanagedType.Struct)] object TransformationMatrix);
        [DispId(0x510), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Update();
        [DispId(0x511), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetBoundingBox([MarshalAs(UnmanagedType.Struct)] out object MinPoint, [MarshalAs(UnmanagedType.Struct)] out object MaxPoint);
        /// <summary>
        /// IntersectObject must expose IDispatch. The AcExtendOption argument crosses as its
        /// underlying integer value.
        /// </summary>
        [DispId(0x512), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object IntersectWith([In, MarshalAs(UnmanagedType.IDispatch)] object IntersectObject, [In] AcExtendOption option);
        /// <summary>
        /// The three anchor members use DispIds 0x10103 to 0x10105 (65795 to 65797 in decimal), the
        /// same values that AecBlockRefClass and AecClipVolResClass use for them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x10103)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecAnchor GetAnchor();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x10104)]
        public virtual extern void AttachAnchor([In, MarshalAs(UnmanagedType.Interface)] AecAnchor AecAnchor);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x10105)]
        public virtual extern void ReleaseAnchor();
        /// <summary>
        /// When the first handler is added, the runtime connects a sink to the object's
        /// IAcadObjectEvents connection point. Removing handlers undoes that connection.
        /// </summary>
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
