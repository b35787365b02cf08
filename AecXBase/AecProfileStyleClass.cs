/*
 * Exposes a COM profile style object to managed code through extern stubs dispatched by DispId,
 * keeping no state in the class. It carries extended data, deletion, the extension dictionary and
 * a Modified event wired to the source interface named in its attributes, with the same DispIds as
 * the other wrapped objects.
 */
namespace AecXBase
{
  using System;
  using System.Runtime.CompilerServices;
  using System.Runtime.InteropServices;
  
  
  /// <summary>
  /// The Guid is the class id used when ComImport creates the object. ClassInterfaceType.None
  /// leaves only the implemented interfaces as the way to reach it.
  /// </summary>
  [ComImportAttribute()]
  [GuidAttribute("E8BFE33C-BF69-431B-9153-1FF0DEF8F613")]
  [ClassInterfaceAttribute(ClassInterfaceType.None)]
  [ComSourceInterfacesAttribute("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral" +
    ", PublicKeyToken=null\0\0")]
  [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
  public class AecProfileStyleClass : IAecProfileStyle, AecProfileStyle, IAcadObjectEvents_Event
  {
    
    [DispIdAttribute(1026)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void GetXData([InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string AppName, [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object XDataType, [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object XDataValue);
    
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
    
    [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
    [DispIdAttribute(1141)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void Erase();
    /// <summary>
    /// Handlers are connected through the COM connection point of the declared source interface and
    /// run when the object raises Modified.
    /// </summary>
    public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
  }
}
