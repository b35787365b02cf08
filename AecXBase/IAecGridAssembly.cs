/*
 * Declares the dual COM interface for a grid assembly, which adds node queries to the anchorable
 * geometry interface. Every IAecGeo member is repeated with the same DispIds and in the same
 * order, because a COM vtable declared in managed code holds only the interface's own members. The
 * two node methods then fill the last two slots. ClosestNode takes a point and gives back an int
 * node, and NodeLocation turns an int node back into a VARIANT.
 */
namespace AecXBase
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    // Written from the members that AecGridAssemblyClass shows. Its GUID follows the type library's
    // pattern, the class's GUID less one.
    [ComImport, Guid("E8BFE381-BF69-431B-9153-1FF0DEF8F613"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IAecGridAssembly : IAecGeo
    {
        /// <summary>
        /// Each redeclaration hides the matching IAecGeo member. A call through an IAecGridAssembly
        /// reference uses this interface's slot, while a call through an IAecGeo reference uses
        /// that interface's slot.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1026)]
        void GetXData([MarshalAs(UnmanagedType.BStr), In] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1027)]
        void SetXData([In, MarshalAs(UnmanagedType.Struct)] object XDataType, [MarshalAs(UnmanagedType.Struct), In] object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1028)]
        void Delete();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1033)][return: MarshalAs(UnmanagedType.Interface)]
        AXDBLib.AcadDictionary GetExtensionDictionary();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1141), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void Erase();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1285)][return: MarshalAs(UnmanagedType.Struct)]
        object ArrayPolar([In] int NumberOfObjects, [In] double AngleToFill, [MarshalAs(UnmanagedType.Struct), In] object CenterPoint);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1286)][return: MarshalAs(UnmanagedType.Struct)]
        object ArrayRectangular([In] int NumberOfRows, [In] int NumberOfColumns, [In] int NumberOfLevels, [In] double DistBetweenRows, [In] double DistBetweenCols, [In] double DistBetweenLevels);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1287)]
        void Highlight([In] bool HighlightFlag);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1288)][return: MarshalAs(UnmanagedType.IDispatch)]
        object Copy();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1289)]
        void Move([In, MarshalAs(UnmanagedType.Struct)] object FromPoint, [In, MarshalAs(UnmanagedType.Struct)] object ToPoint);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1290)]
        void Rotate([MarshalAs(UnmanagedType.Struct), In] object BasePoint, [In] double RotationAngle);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1291)]
        void Rotate3D([MarshalAs(UnmanagedType.Struct), In] object Point1, [MarshalAs(UnmanagedType.Struct), In] object Point2, [In] double RotationAngle);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1292)][return: MarshalAs(UnmanagedType.IDispatch)]
        object Mirror([In, MarshalAs(UnmanagedType.Struct)] object Point1, [MarshalAs(UnmanagedType.Struct), In] object Point2);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1293)][return: MarshalAs(UnmanagedType.IDispatch)]
        object Mirror3D([MarshalAs(UnmanagedType.Struct), In] object Point1, [MarshalAs(UnmanagedType.Struct), In] object Point2, [MarshalAs(UnmanagedType.Struct), In] object point3);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1294)]
        void ScaleEntity([MarshalAs(UnmanagedType.Struct), In] object BasePoint, [In] double ScaleFactor);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1295)]
        void TransformBy([MarshalAs(UnmanagedType.Struct), In] object TransformationMatrix);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1296)]
        void Update();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1297)]
        void GetBoundingBox([MarshalAs(UnmanagedType.Struct)] out object MinPoint, [MarshalAs(UnmanagedType.Struct)] out object MaxPoint);
        /// <summary>
        /// AcExtendOption is fully qualified because this file has no using for AXDBLib.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1298)][return: MarshalAs(UnmanagedType.Struct)]
        object IntersectWith([In, MarshalAs(UnmanagedType.IDispatch)] object IntersectObject, [In] AXDBLib.AcExtendOption option);
        /// <summary>
        /// The anchor methods keep DispIds 65795 to 65797 from IAecGeo, so late-bound callers see
        /// one member for each name.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(65795)][return: MarshalAs(UnmanagedType.Interface)]
        AecAnchor GetAnchor();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(65796)]
        void AttachAnchor([In, MarshalAs(UnmanagedType.Interface)] AecAnchor AecAnchor);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(65797)]
        void ReleaseAnchor();
        /// <summary>
        /// The query point goes in as a VARIANT, and the int comes back directly rather than inside
        /// a VARIANT. That int is the type NodeLocation accepts, so the two calls can be chained.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(67328)]
        int ClosestNode([In, MarshalAs(UnmanagedType.Struct)] object Point);
        /// <summary>
        /// The location returns as a VARIANT that the caller casts. The node goes as I4 with no
        /// range check on the managed side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(67329)][return: MarshalAs(UnmanagedType.Struct)]
        object NodeLocation([In] int Node);
    }
}
