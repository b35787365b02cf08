/*
 * Declares a COM collection of AecMaskBlockStyle records keyed by name. It offers Has, Item, Add,
 * Rename and Remove, and enumeration through foreach. The redeclared base members fill the first
 * slots, and the collection members follow in the order the native object expects.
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
    /// DefaultMember and dispatch id 0 on Item let late-bound callers index the collection
    /// directly.
    /// </summary>
    [ComImport, DefaultMember("Item"), TypeLibType(TypeLibTypeFlags.FOleAutomation | TypeLibTypeFlags.FDual), Guid("E8BFE329-BF69-431B-9153-1FF0DEF8F613")]
    public interface IAecMaskBlockStyles : IAecDictionary
    {
        [DispId(0x402), MethodImpl(MethodImplOptions.InternalCall)]
        void GetXData([In, MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x403)]
        void SetXData([In, MarshalAs(UnmanagedType.Struct)] object XDataType, [In, MarshalAs(UnmanagedType.Struct)] object XDataValue);
        [DispId(0x404), MethodImpl(MethodImplOptions.InternalCall)]
        void Delete();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x409)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AcadDictionary GetExtensionDictionary();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x475), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void Erase();
        /// <summary>
        /// Dispatch id -4 is the COM enumerator. The custom marshaler turns the native IEnumVARIANT
        /// into the IEnumerator that foreach uses.
        /// </summary>
        [DispId(-4), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        IEnumerator GetEnumerator();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x10b01)]
        void Remove([In, MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// Returns a bool marshalled as VARIANT_BOOL, which is useful before Add to avoid asking
        /// for a name that is already taken.
        /// </summary>
        [DispId(0x10b02), MethodImpl(MethodImplOptions.InternalCall)]
        bool Has([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [DispId(0x10b03), MethodImpl(MethodImplOptions.InternalCall)]
        void Rename([In, MarshalAs(UnmanagedType.BStr)] string OrigName, [MarshalAs(UnmanagedType.BStr), In] string NewName);
        /// <summary>
        /// Index is a VARIANT, so a name or a number can be passed, and the native side decides
        /// which it accepts.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        AecMaskBlockStyle Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// Its dispatch id differs from the one the MVBlock styles collection uses for Add, so ids
        /// cannot be copied between these collections.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x12400), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        AecMaskBlockStyle Add([In, MarshalAs(UnmanagedType.BStr)] string Name);
    }
}
