/*
 * Wraps a COM collection of profile styles with extern stubs forwarded by DispId; the collection
 * contents live in the COM object. GetEnumerator (DispId -4) enables foreach, and Item (DispId 0)
 * is the default member. Remove, Has, Rename and Add work with names sent as BSTRs. The collection
 * also carries the shared extended-data, deletion and Modified event members.
 */
namespace AecXBase
{
  using System;
  using System.Reflection;
  using System.Runtime.CompilerServices;
  using System.Runtime.InteropServices;
  
  
  /// <summary>
  /// DefaultMemberAttribute("Item") matches DispId 0 on Item, so late-bound default-member access
  /// resolves to Item.
  /// </summary>
  [ComImportAttribute()]
  [GuidAttribute("E8BFE33E-BF69-431B-9153-1FF0DEF8F613")]
  [ClassInterfaceAttribute(ClassInterfaceType.None)]
  [ComSourceInterfacesAttribute("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral" +
    ", PublicKeyToken=null\0\0")]
  [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
  [DefaultMemberAttribute("Item")]
  public class AecProfileStylesClass : IAecProfileStyles, AecProfileStyles, IAcadObjectEvents_Event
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
    /// The custom marshaler turns the COM enumerator returned for DispId -4 into an IEnumerator, so
    /// foreach over this class reads items from the COM object.
    /// </summary>
    [TypeLibFuncAttribute(TypeLibFuncFlags.FNonBrowsable)]
    [DispIdAttribute(-4)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    [return: MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, C" +
        "ustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3" +
        "a")]
    public virtual extern System.Collections.IEnumerator GetEnumerator();
    
    [DispIdAttribute(68353)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void Remove([InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
    
    [DispIdAttribute(68354)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern bool Has([InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
    
    [DispIdAttribute(68355)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    public virtual extern void Rename([InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string OrigName, [InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string NewName);
    
    /// <summary>
    /// Index travels as a VARIANT, so it accepts either a number or a name. The result is wrapped
    /// as AecProfileStyle.
    /// </summary>
    [TypeLibFuncAttribute(TypeLibFuncFlags.FNonBrowsable)]
    [DispIdAttribute(0)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    [return: MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
    public virtual extern AecProfileStyle Item([InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Index);
    
    /// <summary>
    /// Add uses a different DispId from the polygon style collection's Add, so the two collections
    /// are not interchangeable at the dispatch level.
    /// </summary>
    [TypeLibFuncAttribute(TypeLibFuncFlags.FNonBrowsable)]
    [DispIdAttribute(75264)]
    [MethodImplAttribute(MethodImplOptions.InternalCall)]
    [return: MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
    public virtual extern AecProfileStyle Add([InAttribute()] [MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
    /// <summary>
    /// Subscribing attaches to the connection point of the source interface named on the class.
    /// </summary>
    public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
  }
}
