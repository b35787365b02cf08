/*
 * Gives managed code a COM-imported layout curve object that combines the common object members
 * (extended data, deletion, extension dictionary), entity editing operations, anchor handling and
 * node queries, plus a Modified event. Each method is extern, so the runtime forwards the call to
 * the COM object. Points and matrices travel as VARIANTs, and created objects return as IDispatch
 * references typed object. ClosestNode yields an int node that NodeLocation accepts, and
 * NodeLocation returns a point as a VARIANT.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using AXDBLib;

namespace AecXBase
{
    /// <summary>
    /// The Guid serves as the CLSID for creation through new, and ComSourceInterfaces wires the
    /// Modified event to the IAcadObjectEvents connection point. Unlike the collection wrappers,
    /// this class has no DefaultMember and no enumerator.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("E8BFE318-BF69-431B-9153-1FF0DEF8F613")]
    [ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null\0\0")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]
    public class AecLayoutCurveClass : IAecLayoutCurve, AecLayoutCurve, IAcadObjectEvents_Event
    {
        [DispId(1026)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetXData([In][MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1027)]
        public virtual extern void SetXData([In][MarshalAs(UnmanagedType.Struct)] object XDataType, [In][MarshalAs(UnmanagedType.Struct)] object XDataValue);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1028)]
        public virtual extern void Delete();

        [DispId(1033)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AcadDictionary GetExtensionDictionary();

        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(1141)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Erase();

        /// <summary>
        /// CenterPoint is a VARIANT point. The result comes back as a single VARIANT typed object,
        /// so callers must cast or unpack it.
        /// </summary>
        [DispId(1285)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object ArrayPolar([In] int NumberOfObjects, [In] double AngleToFill, [In][MarshalAs(UnmanagedType.Struct)] object CenterPoint);

        /// <summary>
        /// Six plain values are passed by value, three counts and three distances. The result again
        /// returns as one VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1286)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object ArrayRectangular([In] int NumberOfRows, [In] int NumberOfColumns, [In] int NumberOfLevels, [In] double DistBetweenRows, [In] double DistBetweenCols, [In] double DistBetweenLevels);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1287)]
        public virtual extern void Highlight([In] bool HighlightFlag);

        /// <summary>
        /// Copy, Mirror and Mirror3D marshal their result as IDispatch, so the caller gets a
        /// late-bound COM reference and must cast it to a specific interface before typed use.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1288)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Copy();

        /// <summary>
        /// Here and in Rotate, Rotate3D and ScaleEntity, points are VARIANTs, while rotation angles
        /// and the scale factor are plain doubles.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1289)]
        public virtual extern void Move([In][MarshalAs(UnmanagedType.Struct)] object FromPoint, [In][MarshalAs(UnmanagedType.Struct)] object ToPoint);

        [DispId(1290)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Rotate([In][MarshalAs(UnmanagedType.Struct)] object BasePoint, [In] double RotationAngle);

        [DispId(1291)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Rotate3D([In][MarshalAs(UnmanagedType.Struct)] object Point1, [In][MarshalAs(UnmanagedType.Struct)] object Point2, [In] double RotationAngle);

        [DispId(1292)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Mirror([In][MarshalAs(UnmanagedType.Struct)] object Point1, [In][MarshalAs(UnmanagedType.Struct)] object Point2);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1293)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Mirror3D([In][MarshalAs(UnmanagedType.Struct)] object Point1, [In][MarshalAs(UnmanagedType.Struct)] object Point2, [In][MarshalAs(UnmanagedType.Struct)] object point3);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1294)]
        public virtual extern void ScaleEntity([In][MarshalAs(UnmanagedType.Struct)] object BasePoint, [In] double ScaleFactor);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1295)]
        public virtual extern void TransformBy([In][MarshalAs(UnmanagedType.Struct)] object TransformationMatrix);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1296)]
        public virtual extern void Update();

        /// <summary>
        /// The two corners come back through out VARIANT parameters rather than through a return
        /// value.
        /// </summary>
        [DispId(1297)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetBoundingBox([MarshalAs(UnmanagedType.Struct)] out object MinPoint, [MarshalAs(UnmanagedType.Struct)] out object MaxPoint);

        /// <summary>
        /// IntersectObject is marshalled as IDispatch, so any COM object supporting it can be
        /// passed. The option is an AcExtendOption enum passed by value, and the result returns as
        /// a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1298)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object IntersectWith([In][MarshalAs(UnmanagedType.IDispatch)] object IntersectObject, [In] AcExtendOption option);

        /// <summary>
        /// GetAnchor, AttachAnchor and ReleaseAnchor act on this object's anchor on the COM side.
        /// AttachAnchor takes the same AecAnchor interface type that GetAnchor returns.
        /// </summary>
        [DispId(65795)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecAnchor GetAnchor();

        [DispId(65796)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AttachAnchor([In][MarshalAs(UnmanagedType.Interface)] AecAnchor AecAnchor);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(65797)]
        public virtual extern void ReleaseAnchor();

        /// <summary>
        /// A point VARIANT maps to an int node number, which is the kind of value NodeLocation
        /// takes.
        /// </summary>
        [DispId(67328)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int ClosestNode([In][MarshalAs(UnmanagedType.Struct)] object Point);

        /// <summary>
        /// The location arrives as a VARIANT typed object, which callers must cast.
        /// </summary>
        [DispId(67329)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object NodeLocation([In] int Node);
        /// <summary>
        /// Like the methods, the event is extern, and subscribing goes through the COM connection
        /// point named on the class.
        /// </summary>
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
