/*
 * Declares the COM interface through which managed code drives a native layer key style object.
 * Each call crosses into native code by its dispatch ID or vtable slot, with strings passed as
 * BSTRs and loosely typed values as VARIANTs. Besides the record-level extended data, deletion and
 * extension dictionary calls, it exposes ExpandKey and GenerateLayer, which both take a key
 * string.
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
    /// The GUID is the interface ID the runtime uses when it queries the native object, so it must
    /// stay identical to the native definition.
    /// </summary>
    [Guid("E8BFE377-BF69-431B-9153-1FF0DEF8F613")]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IAecLayerKeyStyle : IAecDictRecord
    {
        
        // Methods:
        [DispId(1026)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetXData([In(), MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct), Out()] out object XDataType, [MarshalAs(UnmanagedType.Struct), Out()] out object XDataValue);
        
        [DispId(1027)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetXData([MarshalAs(UnmanagedType.Struct), In()] object XDataType, [MarshalAs(UnmanagedType.Struct), In()] object XDataValue);
        
        [DispId(1028)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Delete();
        
        [DispId(1033)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AcadDictionary GetExtensionDictionary();
        
        [DispId(1141)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Erase();
        
        /// <summary>
        /// Both key members are non-browsable, which only hides them from object browsers; they
        /// remain callable from managed code.
        /// </summary>
        [DispId(75776)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ExpandKey([In(), MarshalAs(UnmanagedType.BStr)] string Key);
        
        [DispId(75777)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AcadLayer GenerateLayer([In(), MarshalAs(UnmanagedType.BStr)] string Key);
    }
}
