/*
 * Declares a COM-imported class through which managed code creates and drives an AecClipVolRes
 * object; the runtime forwards each extern member to the COM object registered under the class
 * GUID. The DispIds here are written in decimal, and they equal the hexadecimal ones used by the
 * other classes: 1026 is 0x402 and 65795 is 0x10103. Points and results cross as VARIANTs, copies
 * return through IDispatch, and anchor calls pass AecAnchor pointers. Warning 1591 on missing XML
 * comments is disabled here and restored at the end.
 */
#pragma warning disable 1591

using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase {
    #region AecClipVolResClass
    /// <summary>
    /// The CoClass AecClipVolRes.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("E8BFE324-BF69-431B-9153-1FF0DEF8F613")]
    [ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKe" +
        "yToken=null\0\0")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class AecClipVolResClass : AecXBase.IAecClipVolRes, AecXBase.AecClipVolRes, AecXBase.IAcadObjectEvents_Event {
        
        /// <summary>
        /// DispId 1033 is 0x409, the extension-dictionary ID used by the other classes. The result
        /// is an AcadDictionary interface pointer.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1033)]
        public virtual extern AXDBLib.AcadDictionary GetExtensionDictionary();
        
        /// <summary>
        /// DispId 65796 is 0x10104. The anchor is passed as an interface pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(65796)]
        public virtual extern void AttachAnchor([In()] [MarshalAs(UnmanagedType.Interface)] AecXBase.AecAnchor AecAnchor);
        
        /// <summary>
        /// Both arguments are input-only VARIANTs, under 1027, which is 0x403.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1027)]
        public virtual extern void SetXData([In()] [MarshalAs(UnmanagedType.Struct)] object XDataType, [In()] [MarshalAs(UnmanagedType.Struct)] object XDataValue);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1291)]
        public virtual extern void Rotate3D([In()] [MarshalAs(UnmanagedType.Struct)] object Point1, [In()] [MarshalAs(UnmanagedType.Struct)] object Point2, [In()] double RotationAngle);
        
        /// <summary>
        /// MinPoint and MaxPoint are out VARIANTs filled by the COM server. The DispId 1297 equals
        /// 0x511.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1297)]
        public virtual extern void GetBoundingBox([Out()] [MarshalAs(UnmanagedType.Struct)] out object MinPoint, [Out()] [MarshalAs(UnmanagedType.Struct)] out object MaxPoint);
        
        /// <summary>
        /// The hidden Erase keeps DispId 1141 (0x475), apart from Delete at 1028 (0x404).
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1141)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Erase();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1289)]
        public virtual extern void Move([In()] [MarshalAs(UnmanagedType.Struct)] object FromPoint, [In()] [MarshalAs(UnmanagedType.Struct)] object ToPoint);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1026)]
        public virtual extern void GetXData([In()] [MarshalAs(UnmanagedType.BStr)] string AppName, [Out()] [MarshalAs(UnmanagedType.Struct)] out object XDataType, [Out()] [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        
        /// <summary>
        /// The counts are ints and the distances doubles. The VARIANT result is unwrapped to a
        /// managed object, and 1286 is 0x506.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1286)]
        public virtual extern object ArrayRectangular([In()] int NumberOfRows, [In()] int NumberOfColumns, [In()] int NumberOfLevels, [In()] double DistBetweenRows, [In()] double DistBetweenCols, [In()] double DistBetweenLevels);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1293)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Mirror3D([In()] [MarshalAs(UnmanagedType.Struct)] object Point1, [In()] [MarshalAs(UnmanagedType.Struct)] object Point2, [In()] [MarshalAs(UnmanagedType.Struct)] object point3);
        
        /// <summary>
        /// The copy returns through IDispatch as a managed object for the caller to cast. 1288 is
        /// 0x508.
        /// </summary>
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1288)]
        public virtual extern object Copy();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1028)]
        public virtual extern void Delete();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1294)]
        public virtual extern void ScaleEntity([In()] [MarshalAs(UnmanagedType.Struct)] object BasePoint, [In()] double ScaleFactor);
        
        /// <summary>
        /// The bool marshals as VARIANT_BOOL by default on a COM import. 1287 is 0x507.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1287)]
        public virtual extern void Highlight([In()] bool HighlightFlag);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1296)]
        public virtual extern void Update();
        
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1298)]
        public virtual extern object IntersectWith([In()] [MarshalAs(UnmanagedType.IDispatch)] object IntersectObject, [In()] AXDBLib.AcExtendOption option);
        
        /// <summary>
        /// CenterPoint and the result both cross as VARIANTs. 1285 is 0x505.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1285)]
        public virtual extern object ArrayPolar([In()] int NumberOfObjects, [In()] double AngleToFill, [In()] [MarshalAs(UnmanagedType.Struct)] object CenterPoint);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1295)]
        public virtual extern void TransformBy([In()] [MarshalAs(UnmanagedType.Struct)] object TransformationMatrix);
        
        /// <summary>
        /// 65795 is 0x10103, the GetAnchor ID on Aec2dSectionClass and AecBlockRefClass.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(65795)]
        public virtual extern AecXBase.AecAnchor GetAnchor();
        
        /// <summary>
        /// 65797 is 0x10105. The method takes no arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(65797)]
        public virtual extern void ReleaseAnchor();
        
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1292)]
        public virtual extern object Mirror([In()] [MarshalAs(UnmanagedType.Struct)] object Point1, [In()] [MarshalAs(UnmanagedType.Struct)] object Point2);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1290)]
        public virtual extern void Rotate([In()] [MarshalAs(UnmanagedType.Struct)] object BasePoint, [In()] double RotationAngle);
        /// <summary>
        /// Adding a handler connects a sink to the IAcadObjectEvents connection point named by
        /// ComSourceInterfaces.
        /// </summary>
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
    #endregion
}

#pragma warning restore 1591
