/*
 * Wraps a COM profile object whose members are extern stubs dispatched by DispId. CopyFrom, Add,
 * Subtract and Intersect each take another AecProfile as an interface pointer and act on this
 * object's state held in COM, while Clear and ScaleXY change it in place. Unlike the style
 * classes, it declares no event source and no Modified event.
 */
namespace AecXBase
{
  using System.Runtime.CompilerServices;
  using System.Runtime.InteropServices;
  
  
  /// <summary>
  /// ComImport with this Guid lets `new` create the COM object, and FCanCreate marks it as
  /// creatable.
  /// </summary>
  [ComImportAttribute()]
  [GuidAttribute("E8BFE344-BF69-431B-9153-1FF0DEF8F613")]
  [ClassInterfaceAttribute(ClassInterfaceType.None)]
  [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
  public class AecProfileClass : IAecProfile, AecProfile
  {
    
    /// <summary>
    /// The argument goes as an interface pointer, so any object implementing AecProfile can be
    /// passed, including another AecProfileClass.
    /// </summary>
    [DispIdAttribute(79622)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void CopyFrom([InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] AecProfile AecProfile);
    
    [DispIdAttribute(79624)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void Clear();
    
    [DispIdAttribute(79625)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void ScaleXY([InAttribute()] double xScale, [InAttribute()] double yScale);
    
    /// <summary>
    /// Add, Subtract and Intersect share one signature and differ only in DispId, so the COM object
    /// alone decides which operation runs.
    /// </summary>
    [DispIdAttribute(79632)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void Add([InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] AecProfile AecProfile);
    
    [DispIdAttribute(79633)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void Subtract([InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] AecProfile AecProfile);
    
    [DispIdAttribute(79634)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void Intersect([InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] AecProfile AecProfile);
  }
}
