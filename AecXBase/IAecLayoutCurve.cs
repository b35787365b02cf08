/*
 * Declares the COM interface for a native layout curve, combining general entity editing with
 * anchor and node queries. Geometry crosses the boundary as VARIANTs: points, matrices and the
 * results of array, intersect and bounding-box calls arrive as object and must be cast by the
 * caller. Copies and mirrored objects come back as IDispatch. ClosestNode and NodeLocation work
 * together: the first turns a point into a node index, and the second turns an index back into a
 * location.
 */
namespace AecXBase
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;
    using AXDBLib;
    
    
    /// <summary>
    /// Declaration order sets the vtable slot of each member, so members must not be reordered or
    /// inserted between existing ones.
    /// </summary>
    [Guid("E8BFE317-BF69-431B-9153-1FF0DEF8F613")]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IAecLayoutCurve : IAecLayoutTool
    {
        
        // Methods:
        [DispId(1026)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetXData([In(), MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct), Out()] out object XDataType, [MarshalAs(UnmanagedType.Struct), Out()] out object XDataValue);
        
        [DispId(1027)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetXData([MarshalAs(UnmanagedType.Struct), In()] object XDataType, [In(), MarshalAs(UnmanagedType.Struct)] object XDataValue);
        
        [DispId(1028)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Delete();
        
        [DispId(1033)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AcadDictionary GetExtensionDictionary();
        
        /// <summary>
        /// Erase is hidden from type-library browsers but stays callable alongside Delete.
        /// </summary>
        [DispId(1141)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Erase();
        
        /// <summary>
        /// ArrayPolar and ArrayRectangular return a VARIANT rather than a typed array, so callers
        /// cast the result; counts are plain ints, and distances and angles are doubles.
        /// </summary>
        [DispId(1285)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ArrayPolar([In()] int NumberOfObjects, [In()] double AngleToFill, [MarshalAs(UnmanagedType.Struct), In()] object CenterPoint);
        
        [DispId(1286)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ArrayRectangular([In()] int NumberOfRows, [In()] int NumberOfColumns, [In()] int NumberOfLevels, [In()] double DistBetweenRows, [In()] double DistBetweenCols, [In()] double DistBetweenLevels);
        
        [DispId(1287)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Highlight([In()] bool HighlightFlag);
        
        /// <summary>
        /// Copy returns IDispatch, so the new object is reached late-bound or cast to the interface
        /// the native side implements.
        /// </summary>
        [DispId(1288)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Copy();
        
        [DispId(1289)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Move([MarshalAs(UnmanagedType.Struct), In()] object FromPoint, [MarshalAs(UnmanagedType.Struct), In()] object ToPoint);
        
        [DispId(1290)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Rotate([In(), MarshalAs(UnmanagedType.Struct)] object BasePoint, [In()] double RotationAngle);
        
        [DispId(1291)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Rotate3D([MarshalAs(UnmanagedType.Struct), In()] object Point1, [In(), MarshalAs(UnmanagedType.Struct)] object Point2, [In()] double RotationAngle);
        
        [DispId(1292)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Mirror([In(), MarshalAs(UnmanagedType.Struct)] object Point1, [MarshalAs(UnmanagedType.Struct), In()] object Point2);
        
        [DispId(1293)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Mirror3D([In(), MarshalAs(UnmanagedType.Struct)] object Point1, [In(), MarshalAs(UnmanagedType.Struct)] object Point2, [In(), MarshalAs(UnmanagedType.Struct)] object point3);
        
        [DispId(1294)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ScaleEntity([MarshalAs(UnmanagedType.Struct), In()] object BasePoint, [In()] double ScaleFactor);
        
        [DispId(1295)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void TransformBy([In(), MarshalAs(UnmanagedType.Struct)] object TransformationMatrix);
        
        [DispId(1296)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Update();
        
        /// <summary>
        /// Both corners come back through out VARIANTs, and each must be cast before its
        /// coordinates can be read.
        /// </summary>
        [DispId(1297)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetBoundingBox([MarshalAs(UnmanagedType.Struct), Out()] out object MinPoint, [MarshalAs(UnmanagedType.Struct), Out()] out object MaxPoint);
        
        /// <summary>
        /// The AcExtendOption argument is passed as an enum value from AXDBLib, and the
        /// intersection result arrives as a VARIANT.
        /// </summary>
        [DispId(1298)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object IntersectWith([In(), MarshalAs(UnmanagedType.IDispatch)] object IntersectObject, [In()] AcExtendOption option);
        
        /// <summary>
        /// GetAnchor, AttachAnchor and ReleaseAnchor manage the curve's AecAnchor; AttachAnchor
        /// passes the anchor as an interface pointer.
        /// </summary>
        [DispId(65795)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AecAnchor GetAnchor();
        
        [DispId(65796)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AttachAnchor([In(), MarshalAs(UnmanagedType.Interface)] AecAnchor AecAnchor);
        
        [DispId(65797)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ReleaseAnchor();
        
        [DispId(67328)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int ClosestNode([In(), MarshalAs(UnmanagedType.Struct)] object Point);
        
        /// <summary>
        /// NodeLocation returns the location as a VARIANT, so a caller casts it before reading
        /// coordinates.
        /// </summary>
        [DispId(67329)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object NodeLocation([In()] int Node);
    }
}
