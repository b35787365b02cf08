/*
 * Declares IAecClipVolRes, a dual COM interface whose members cover extended data, deletion,
 * extension dictionary access, geometric edits (array, move, rotate, mirror, scale, transform),
 * bounding box and intersection queries, and anchor attachment. Managed callers reach the native
 * object either through the vtable, in declaration order, or through IDispatch by each member's
 * DispId. Point, matrix and result values cross as VARIANTs (UnmanagedType.Struct) boxed into
 * object, and strings cross as BSTRs.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase
{
    /// <summary>
    /// The Guid is the interface ID the runtime requests with QueryInterface when a COM object is
    /// cast to this type. ComImport means there is no managed implementation, so every call is
    /// forwarded to the COM object.
    /// </summary>
    [Guid("E8BFE323-BF69-431B-9153-1FF0DEF8F613")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [ComImport]
    public interface IAecClipVolRes : IAecGeo
    {
        /// <summary>
        /// Members must stay in this order. For the early-bound side of a dual interface, the
        /// runtime assigns vtable slots by declaration order, so inserting, removing or reordering
        /// a member would call the wrong native function. Both GetXData results arrive through out
        /// parameters as VARIANTs, and the caller must unpack them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1026)]
        void GetXData([In][MarshalAs(UnmanagedType.BStr)] string AppName, [Out][MarshalAs(UnmanagedType.Struct)] out object XDataType, [Out][MarshalAs(UnmanagedType.Struct)] out object XDataValue);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1027)]
        void SetXData([In][MarshalAs(UnmanagedType.Struct)] object XDataType, [In][MarshalAs(UnmanagedType.Struct)] object XDataValue);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1028)]
        void Delete();

        /// <summary>
        /// The result is marshalled as a native interface pointer, not IDispatch, so it arrives
        /// already typed as AXDBLib.AcadDictionary.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1033)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AXDBLib.AcadDictionary GetExtensionDictionary();

        /// <summary>
        /// FHidden keeps Erase out of type-library browsers, but it remains callable through this
        /// declaration.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1141)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void Erase();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1285)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ArrayPolar([In] int NumberOfObjects, [In] double AngleToFill, [In][MarshalAs(UnmanagedType.Struct)] object CenterPoint);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1286)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ArrayRectangular([In] int NumberOfRows, [In] int NumberOfColumns, [In] int NumberOfLevels, [In] double DistBetweenRows, [In] double DistBetweenCols, [In] double DistBetweenLevels);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1287)]
        void Highlight([In] bool HighlightFlag);

        /// <summary>
        /// The copy comes back as a raw IDispatch object, so the caller must cast it to the
        /// interface it expects; Mirror and Mirror3D return the same way.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1288)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Copy();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1289)]
        void Move([In][MarshalAs(UnmanagedType.Struct)] object FromPoint, [In][MarshalAs(UnmanagedType.Struct)] object ToPoint);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1290)]
        void Rotate([In][MarshalAs(UnmanagedType.Struct)] object BasePoint, [In] double RotationAngle);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1291)]
        void Rotate3D([In][MarshalAs(UnmanagedType.Struct)] object Point1, [In][MarshalAs(UnmanagedType.Struct)] object Point2, [In] double RotationAngle);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1292)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Mirror([In][MarshalAs(UnmanagedType.Struct)] object Point1, [In][MarshalAs(UnmanagedType.Struct)] object Point2);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1293)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Mirror3D([In][MarshalAs(UnmanagedType.Struct)] object Point1, [In][MarshalAs(UnmanagedType.Struct)] object Point2, [In][MarshalAs(UnmanagedType.Struct)] object point3);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1294)]
        void ScaleEntity([In][MarshalAs(UnmanagedType.Struct)] object BasePoint, [In] double ScaleFactor);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1295)]
        void TransformBy([In][MarshalAs(UnmanagedType.Struct)] object TransformationMatrix);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1296)]
        void Update();

        /// <summary>
        /// Both corners come back as VARIANTs through out parameters rather than as a return value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1297)]
        void GetBoundingBox([Out][MarshalAs(UnmanagedType.Struct)] out object MinPoint, [Out][MarshalAs(UnmanagedType.Struct)] out object MaxPoint);

        /// <summary>
        /// IntersectObject is marshalled as IDispatch, so any dispatchable object can be passed.
        /// The result is a VARIANT that the caller must unpack.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1298)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object IntersectWith([In][MarshalAs(UnmanagedType.IDispatch)] object IntersectObject, [In] AXDBLib.AcExtendOption option);

        /// <summary>
        /// These anchor members use a separate DispId range from the members above. Changing any
        /// DispId breaks late-bound callers, because IDispatch::Invoke selects the member by that
        /// ID.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(65795)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AecAnchor GetAnchor();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(65796)]
        void AttachAnchor([In][MarshalAs(UnmanagedType.Interface)] AecAnchor AecAnchor);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(65797)]
        void ReleaseAnchor();
    }
}
