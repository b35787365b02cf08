/*
 * Declares a COM collection of AecMVBlockStyle records keyed by name. Callers test a name with
 * Has, fetch with Item, create with Add, rename or remove by name, and enumerate all records with
 * foreach. The redeclared base members come first and the collection members follow, which sets
 * the vtable order the native object expects.
 */
namespace AecXBase
{
    using AXDBLib;
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// DefaultMember points late-bound indexing at Item, the member with dispatch id 0.
    /// </summary>
    [ComImport, DefaultMember("Item"), Guid("E8BFE331-BF69-431B-9153-1FF0DEF8F613"), TypeLibType(TypeLibTypeFlags.FOleAutomation | TypeLibTypeFlags.FDual)]
    public interface IAecMVBlockStyles : IAecDictionary
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x402)]
        void GetXData([In, MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x403)]
        void SetXData([In, MarshalAs(UnmanagedType.Struct)] object XDataType, [In, MarshalAs(UnmanagedType.Struct)] object XDataValue);
        [DispId(0x404), MethodImpl(MethodImplOptions.InternalCall)]
        void Delete();
        [DispId(0x409), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AcadDictionary GetExtensionDictionary();
        [DispId(0x475), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall)]
        void Erase();
        /// <summary>
        /// Dispatch id -4 marks the COM enumerator. The custom marshaler wraps the returned
        /// IEnumVARIANT as an IEnumerator so foreach works over the records.
        /// </summary>
        [DispId(-4), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        IEnumerator GetEnumerator();
        [DispId(0x10b01), MethodImpl(MethodImplOptions.InternalCall)]
        void Remove([In, MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// For COM interfaces the bool is marshalled as VARIANT_BOOL by default. This lets a caller
        /// check a name before calling Item or Add.
        /// </summary>
        [DispId(0x10b02), MethodImpl(MethodImplOptions.InternalCall)]
        bool Has([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x10b03)]
        void Rename([In, MarshalAs(UnmanagedType.BStr)] string OrigName, [MarshalAs(UnmanagedType.BStr), In] string NewName);
        /// <summary>
        /// Index is sent as a VARIANT, so a name or a number can be passed. Which kinds the native
        /// side accepts is decided there.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AecMVBlockStyle Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// Takes only the new record's name and returns the created record as an interface, ready
        /// for further calls.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x12500), MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        AecMVBlockStyle Add([In, MarshalAs(UnmanagedType.BStr)] string Name);
    }
}
