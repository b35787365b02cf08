/*
 * Wraps the COM collection of display-theme styles. Callers can add, look up, test, rename and
 * remove styles by name, iterate them, and use the shared object members. Every member is an
 * InternalCall extern forwarded to the native object. The class does not implement IEnumerable,
 * but C# foreach still works because foreach only needs a public GetEnumerator method.
 */
namespace AecXBase
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    using System.Collections;
    using System.Reflection;
    using AXDBLib;

    /// <summary>
    /// DefaultMember("Item") marks Item as the default member for reflection and late-bound
    /// callers, so the object can be indexed directly.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("E8BFE3C8-BF69-431B-9153-1FF0DEF8F613")]
    [DefaultMember("Item")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neut" +
        "ral, PublicKeyToken=null\0\0")]
    [ComImport()]
    public class AecDisplayThemeStylesClass : IAecDisplayThemeStyles, AecDisplayThemeStyles, IAcadObjectEvents_Event
    {
        
        [DispId(1141)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Erase();
        
        [DispId(1033)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AcadDictionary GetExtensionDictionary();
        
        /// <summary>
        /// OrigName is the existing style's name and NewName its new key, both passed as BSTRs.
        /// </summary>
        [DispId(68355)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Rename([In()] [MarshalAs(UnmanagedType.BStr)] string OrigName, [In()] [MarshalAs(UnmanagedType.BStr)] string NewName);
        
        /// <summary>
        /// DispId 0 makes Item the COM default member. Index is a VARIANT, so which key types it
        /// accepts is decided by the native collection.
        /// </summary>
        [DispId(0)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecDisplayThemeStyle Item([In()] [MarshalAs(UnmanagedType.Struct)] object Index);

        /// <summary>
        /// DispId -4 and the EnumeratorToEnumVariantMarshaler convert the native enumerator into an
        /// IEnumerator. Without the marshaler, foreach would get no usable IEnumerator.
        /// </summary>
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler" +
            ", CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d" +
            "50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        
        /// <summary>
        /// Removes by name. What happens for a name that is not present is decided by the native
        /// object.
        /// </summary>
        [DispId(68353)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove([In()] [MarshalAs(UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// Checking with Has before Add or Remove keeps the caller from relying on how those treat
        /// a name that exists or is missing.
        /// </summary>
        [DispId(68354)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool Has([In()] [MarshalAs(UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// Creates a style under Name and returns it as a typed AecDisplayThemeStyle. It is hidden
        /// from browsing but still callable from .NET.
        /// </summary>
        [DispId(87296)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecDisplayThemeStyle Add([In()] [MarshalAs(UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// Delete on this collection object has DispId 1028, and it is separate from Remove, which
        /// takes a single entry's name.
        /// </summary>
        [DispId(1028)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Delete();
        
        /// <summary>
        /// Reads the extended data registered under AppName through two out VARIANTs.
        /// </summary>
        [DispId(1026)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetXData([In()] [MarshalAs(UnmanagedType.BStr)] string AppName, 
                                    [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        
        [DispId(1027)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetXData([In()] [MarshalAs(UnmanagedType.Struct)] object XDataType, [In()] [MarshalAs(UnmanagedType.Struct)] object XDataValue);
        /// <summary>
        /// The extern accessors route handlers through the IAcadObjectEvents source interface.
        /// </summary>
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
