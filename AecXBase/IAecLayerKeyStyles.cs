/*
 * Declares the COM collection interface for layer key styles, which managed code reaches through a
 * runtime-generated wrapper. Item is the default member at dispatch ID 0, so indexer-style and
 * late-bound access land on it. Enumeration goes through the DispId -4 member, whose returned
 * IEnumVARIANT a custom marshaler wraps as an IEnumerator. Has, Add, Rename and Remove work with
 * entries by name, while Item takes a VARIANT index.
 */
namespace AecXBase
{
    using System;
    using System.Collections;
    using System.Diagnostics.CodeAnalysis;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;
    using AXDBLib;
    
    
    /// <summary>
    /// Members of a ComImport dual interface map to vtable slots in declaration order, so
    /// reordering or inserting members here would send early-bound calls to the wrong native
    /// method.
    /// </summary>
    [Guid("E8BFE379-BF69-431B-9153-1FF0DEF8F613")]
    [ComImport()]
    [DefaultMember("Item")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IAecLayerKeyStyles : IAecDictionary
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
        /// The marshaler string names the framework's CustomMarshalers assembly, which must load at
        /// runtime for this call to marshal its result.
        /// </summary>
        [DispId(-4)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, C" +
            "ustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3" +
            "a")]
        System.Collections.IEnumerator GetEnumerator();
        
        [DispId(68353)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Remove([In(), MarshalAs(UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// Has answers with a bool, so a caller can test a name before calling Item or Add with it.
        /// </summary>
        [DispId(68354)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool Has([In(), MarshalAs(UnmanagedType.BStr)] string Name);
        
        [DispId(68355)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Rename([In(), MarshalAs(UnmanagedType.BStr)] string OrigName, [In(), MarshalAs(UnmanagedType.BStr)] string NewName);
        
        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AecLayerKeyStyle Item([MarshalAs(UnmanagedType.Struct), In()] object Index);
        
        [DispId(75520)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AecLayerKeyStyle Add([In(), MarshalAs(UnmanagedType.BStr)] string Name);
    }
}
