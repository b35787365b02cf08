/*
 * Declares a dual COM interface through which managed code calls an entity object's editing and
 * query methods: copying, arraying, moving, rotating, mirroring, scaling and transforming it,
 * reading its bounds and intersections, and reading or writing its extended data. Each member is
 * an InternalCall with no managed body, so the runtime forwards the call to the COM object.
 * Early-bound calls go through the vtable, and calls made through IDispatch go by DispId.
 * Geometric arguments and results travel as VARIANTs typed object, and new objects come back as
 * IDispatch references.
 */
namespace AecXBase
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    // Written from the members that AecEntityClass shows. Its GUID follows the type library's
    // pattern, the class's GUID less one.
    [ComImport, Guid("E8BFE303-BF69-431B-9153-1FF0DEF8F613"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IAecEntity : IAecObject
    {
        /// <summary>
        /// The result is a VARIANT, so the caller receives an object and must inspect or cast it.
        /// The explicit I4 and R8 markings give the same marshaling that an unmarked int and double
        /// get by default in the derived interfaces.
        /// </summary>
        [DispId(0x505), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ArrayPolar([In, MarshalAs(UnmanagedType.I4)] int NumberOfObjects, [In, MarshalAs(UnmanagedType.R8)] double AngleToFill, [In, MarshalAs(UnmanagedType.Struct)] object CenterPoint);
        /// <summary>
        /// The three counts go as 32-bit integers and the three spacings as 64-bit doubles. With no
        /// managed body there is no check here, so zero or negative counts reach the COM object
        /// unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x506)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ArrayRectangular([In, MarshalAs(UnmanagedType.I4)] int NumberOfRows, [In, MarshalAs(UnmanagedType.I4)] int NumberOfColumns, [In, MarshalAs(UnmanagedType.I4)] int NumberOfLevels, [In, MarshalAs(UnmanagedType.R8)] double DistBetweenRows, [In, MarshalAs(UnmanagedType.R8)] double DistBetweenCols, [In, MarshalAs(UnmanagedType.R8)] double DistBetweenLevels);
        /// <summary>
        /// The copy comes back as an IDispatch pointer typed object. Casting it to the interface
        /// needed makes the runtime query the COM object for that interface.
        /// </summary>
        [DispId(0x508), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Copy();
        [DispId(0x404), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Delete();
        /// <summary>
        /// FHidden only hides the method from type library browsers; it stays callable through this
        /// interface.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x475), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Erase();
        /// <summary>
        /// Both corners are out VARIANTs filled by the COM side, so the caller passes no starting
        /// value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x511)]
        void GetBoundingBox([MarshalAs(UnmanagedType.Struct)] out object MinPoint, [MarshalAs(UnmanagedType.Struct)] out object MaxPoint);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x409)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AXDBLib.AcadDictionary GetExtensionDictionary();
        /// <summary>
        /// AppName goes in as a BSTR. The type part and the value part come back as two separate
        /// out VARIANTs.
        /// </summary>
        [DispId(0x402), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetXData([In, MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x507)]
        void Highlight([In] bool HighlightFlag);
        /// <summary>
        /// The other object is passed as IDispatch, so any COM object exposing that interface gets
        /// through the marshaler. The AXDBLib enum travels as its integer value, and the result
        /// arrives as one VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x512)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object IntersectWith([In, MarshalAs(UnmanagedType.IDispatch)] object IntersectObject, [In] AXDBLib.AcExtendOption option);
        [DispId(0x50c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Mirror([In, MarshalAs(UnmanagedType.Struct)] object Point1, [In, MarshalAs(UnmanagedType.Struct)] object Point2);
        [DispId(0x50d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Mirror3D([In, MarshalAs(UnmanagedType.Struct)] object Point1, [In, MarshalAs(UnmanagedType.Struct)] object Point2, [In, MarshalAs(UnmanagedType.Struct)] object point3);
        [DispId(0x509), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Move([In, MarshalAs(UnmanagedType.Struct)] object FromPoint, [In, MarshalAs(UnmanagedType.Struct)] object ToPoint);
        [DispId(0x50a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Rotate([In, MarshalAs(UnmanagedType.Struct)] object BasePoint, [In, MarshalAs(UnmanagedType.R8)] double RotationAngle);
        [DispId(0x50b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Rotate3D([In, MarshalAs(UnmanagedType.Struct)] object Point1, [In, MarshalAs(UnmanagedType.Struct)] object Point2, [In, MarshalAs(UnmanagedType.R8)] double RotationAngle);
        [DispId(0x50e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ScaleEntity([In, MarshalAs(UnmanagedType.Struct)] object BasePoint, [In, MarshalAs(UnmanagedType.R8)] double ScaleFactor);
        /// <summary>
        /// The two VARIANTs are taken in the same order that GetXData hands them out: type first,
        /// then value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x403)]
        void SetXData([In, MarshalAs(UnmanagedType.Struct)] object XDataType, [In, MarshalAs(UnmanagedType.Struct)] object XDataValue);
        [DispId(0x50f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void TransformBy([In, MarshalAs(UnmanagedType.Struct)] object TransformationMatrix);
        [DispId(0x510), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Update();
    }
}
