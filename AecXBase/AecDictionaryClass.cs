/*
 * Wraps a COM named dictionary. .NET code can test, rename and remove entries by name, walk the
 * dictionary with foreach, and use the same extended-data, deletion and Modified-event members as
 * the other object wrappers. Every member is an InternalCall extern forwarded to the native
 * object. Enumeration works because GetEnumerator has DispId -4 and a custom marshaler, and
 * because the class implements IEnumerable.
 */
#pragma warning disable 1591

using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase {
    #region AecDictionaryClass
    /// <summary>
    /// The CoClass AecDictionary.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("E8BFE32C-BF69-431B-9153-1FF0DEF8F613")]
    [ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKe" +
        "yToken=null\0\0")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class AecDictionaryClass : AecXBase.IAecDictionary, AecXBase.AecDictionary, AecXBase.IAcadObjectEvents_Event, System.Collections.IEnumerable {
        
        /// <summary>
        /// Returns the dictionary's own extension dictionary as an AXDBLib.AcadDictionary, which is
        /// separate from the entries reached through Has, Remove and Rename.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1033)]
        public virtual extern AXDBLib.AcadDictionary GetExtensionDictionary();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1027)]
        public virtual extern void SetXData([In()] [MarshalAs(UnmanagedType.Struct)] object XDataType, [In()] [MarshalAs(UnmanagedType.Struct)] object XDataValue);
        
        /// <summary>
        /// Looks an entry up by its BSTR name. Calling it before Remove or Rename means the caller
        /// does not rely on how those two handle a name that is missing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(68354)]
        public virtual extern bool Has([In()] [MarshalAs(UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// Erase is hidden from browsing but still callable. It shares DispId 1141 with Erase on
        /// the other object wrappers.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1141)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Erase();
        
        /// <summary>
        /// Reads the extended data registered under AppName and returns the type codes and values
        /// through two out VARIANTs.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1026)]
        public virtual extern void GetXData([In()] [MarshalAs(UnmanagedType.BStr)] string AppName, [Out()] [MarshalAs(UnmanagedType.Struct)] out object XDataType, [Out()] [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        
        /// <summary>
        /// OrigName names the existing entry and NewName the key it should get. Both travel as
        /// BSTRs.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(68355)]
        public virtual extern void Rename([In()] [MarshalAs(UnmanagedType.BStr)] string OrigName, [In()] [MarshalAs(UnmanagedType.BStr)] string NewName);
        
        /// <summary>
        /// Removes an entry by name. Any error for a missing name comes from the native side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(68353)]
        public virtual extern void Remove([In()] [MarshalAs(UnmanagedType.BStr)] string Name);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1028)]
        public virtual extern void Delete();
        
        /// <summary>
        /// DispId -4 is the standard COM enumeration member. EnumeratorToEnumVariantMarshaler turns
        /// the native IEnumVARIANT into a System.Collections.IEnumerator, and that conversion is
        /// what lets foreach iterate the dictionary.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler" +
            ", CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d" +
            "50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
        /// <summary>
        /// Handlers attach through the IAcadObjectEvents source interface declared on the class.
        /// </summary>
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
    #endregion
}

#pragma warning restore 1591
