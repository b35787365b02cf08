/*
 * Wraps a COM polygon object so managed code can call it. Each member is an extern InternalCall
 * stub: the runtime forwards the call through COM using the DispId on the member, and converts the
 * arguments as the MarshalAs attributes say. The class keeps no fields, so all state lives in the
 * COM object, and the effect of one call shows up in later calls only through that object. The
 * members group by DispId: 1026–1141 cover extended data, deletion and the extension dictionary,
 * 1285–1298 cover entity edits and queries, and 65795–65797 cover the anchor. Modified is tied to
 * the event source interface named on the class.
 */
namespace AecXBase
{
  using System;
  using System.Runtime.CompilerServices;
  using System.Runtime.InteropServices;
  
  
  /// <summary>
  /// ComImport makes `new` create the COM object whose class id is the Guid below.
  /// ClassInterfaceType.None means no extra class interface is generated, so callers work through
  /// the implemented interfaces. FCanCreate marks the coclass as creatable.
  /// </summary>
  [ComImportAttribute()]
  [GuidAttribute("E8BFE37C-BF69-431B-9153-1FF0DEF8F613")]
  [ClassInterfaceAttribute(ClassInterfaceType.None)]
  [ComSourceInterfacesAttribute("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral" +
    ", PublicKeyToken=null\0\0")]
  [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
  public class AecPolygonClass : IAecPolygon, AecPolygon, IAcadObjectEvents_Event
  {
    
    /// <summary>
    /// AppName goes out as a BSTR. Both results come back as VARIANTs typed as object, so the
    /// caller must check their runtime type before casting.
    /// </summary>
    [DispIdAttribute(1026)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void GetXData([InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string AppName, [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object XDataType, [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object XDataValue);
    
    /// <summary>
    /// Both arguments are marshaled as VARIANTs, so a managed array passed here reaches COM as a
    /// SAFEARRAY.
    /// </summary>
    [DispIdAttribute(1027)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void SetXData([InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object XDataType, [InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object XDataValue);
    
    [DispIdAttribute(1028)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void Delete();
    
    [DispIdAttribute(1033)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    [return: MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
    public virtual extern AXDBLib.AcadDictionary GetExtensionDictionary();
    
    /// <summary>
    /// FHidden only hides Erase from type-library browsers; it can still be called through DispId
    /// 1141.
    /// </summary>
    [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
    [DispIdAttribute(1141)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void Erase();
    
    /// <summary>
    /// The count and angle go by value. The center point and the result travel as VARIANTs, so the
    /// returned object must be inspected before use.
    /// </summary>
    [DispIdAttribute(1285)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    [return: MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
    public virtual extern object ArrayPolar([InAttribute()] int NumberOfObjects, [InAttribute()] double AngleToFill, [InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object CenterPoint);
    
    /// <summary>
    /// All six arguments go by value as plain ints and doubles; only the result is a VARIANT.
    /// </summary>
    [DispIdAttribute(1286)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    [return: MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
    public virtual extern object ArrayRectangular([InAttribute()] int NumberOfRows, [InAttribute()] int NumberOfColumns, [InAttribute()] int NumberOfLevels, [InAttribute()] double DistBetweenRows, [InAttribute()] double DistBetweenCols, [InAttribute()] double DistBetweenLevels);
    
    [DispIdAttribute(1287)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void Highlight([InAttribute()] bool HighlightFlag);
    
    /// <summary>
    /// The copy is returned as a raw IDispatch typed as object, so callers cast it to the interface
    /// they need.
    /// </summary>
    [DispIdAttribute(1288)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    [return: MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
    public virtual extern object Copy();
    
    [DispIdAttribute(1289)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void Move([InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object FromPoint, [InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object ToPoint);
    
    [DispIdAttribute(1290)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void Rotate([InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object BasePoint, [InAttribute()] double RotationAngle);
    
    [DispIdAttribute(1291)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void Rotate3D([InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Point1, [InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Point2, [InAttribute()] double RotationAngle);
    
    [DispIdAttribute(1292)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    [return: MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
    public virtual extern object Mirror([InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Point1, [InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Point2);
    
    [DispIdAttribute(1293)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    [return: MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
    public virtual extern object Mirror3D([InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Point1, [InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Point2, [InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object point3);
    
    [DispIdAttribute(1294)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void ScaleEntity([InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object BasePoint, [InAttribute()] double ScaleFactor);
    
    [DispIdAttribute(1295)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void TransformBy([InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object TransformationMatrix);
    
    [DispIdAttribute(1296)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void Update();
    
    /// <summary>
    /// Both corners come back through out VARIANT parameters rather than a return value.
    /// </summary>
    [DispIdAttribute(1297)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void GetBoundingBox([MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object MinPoint, [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object MaxPoint);
    
    /// <summary>
    /// IntersectObject is marshaled as IDispatch, so any object exposing a dispatch interface
    /// passes the marshaling step. The option is an enum sent as its integer value.
    /// </summary>
    [DispIdAttribute(1298)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    [return: MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
    public virtual extern object IntersectWith([InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object IntersectObject, [InAttribute()] AXDBLib.AcExtendOption option);
    
    /// <summary>
    /// The returned interface pointer is wrapped as AecAnchor. AttachAnchor and ReleaseAnchor below
    /// act on the same object that this getter reads.
    /// </summary>
    [DispIdAttribute(65795)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    [return: MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
    public virtual extern AecAnchor GetAnchor();
    
    [DispIdAttribute(65796)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void AttachAnchor([InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] AecAnchor AecAnchor);
    
    [DispIdAttribute(65797)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void ReleaseAnchor();
    /// <summary>
    /// Adding a handler subscribes through the connection point of the source interface named in
    /// ComSourceInterfaces. The handler runs when the COM object raises Modified.
    /// </summary>
    public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
  }
}
