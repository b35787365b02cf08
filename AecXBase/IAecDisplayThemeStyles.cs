/*
 * Declares the dual COM collection interface for display theme style records, adding lookup,
 * creation, renaming and removal on top of the record members it repeats. Item carries DispId 0
 * and is named in DefaultMember, so late-bound and default-member access reach it without naming
 * it. GetEnumerator carries the enumeration DispId, so foreach can walk the collection.
 */
using System;
using System.Collections;
using System.Diagnostics.CodeAnalysis;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase
{
    [ComImport]
    [Guid("E8BFE3C9-BF69-431B-9153-1FF0DEF8F613")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [DefaultMember("Item")]
    public interface IAecDisplayThemeStyles : IAecDictionary
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1026)]
        void GetXData([In][MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1027)]
        void SetXData([In][MarshalAs(UnmanagedType.Struct)] object XDataType, [In][MarshalAs(UnmanagedType.Struct)] object XDataValue);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1028)]
        void Delete();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1033)]
        [return: MarshalAs(UnmanagedType.Interface)]
        global::AXDBLib.AcadDictionary GetExtensionDictionary();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(1141)]
        void Erase();

        /// <summary>
        /// DispId -4 is the standard enumeration identifier. The custom marshaler wraps the
        /// IEnumVARIANT handed back by the COM object as an IEnumerator, which is what lets foreach
        /// iterate this interface.
        /// </summary>
        [DispId(-4)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalCookie = "", MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();

        /// <summary>
        /// The new modifier hides same-signature members inherited from IAecDictionary. Redeclaring
        /// them keeps each one in this interface's own vtable at the position the COM object
        /// expects.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(68353)]
        new void Remove([In][MarshalAs(UnmanagedType.BStr)] string Name);

        [DispId(68354)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        new bool Has([In][MarshalAs(UnmanagedType.BStr)] string Name);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(68355)]
        new void Rename([In][MarshalAs(UnmanagedType.BStr)] string OrigName, [In][MarshalAs(UnmanagedType.BStr)] string NewName);

        /// <summary>
        /// Index travels as a VARIANT, so any managed value can be passed and only the COM object
        /// decides what keys it accepts. Both Item and Add return the AecDisplayThemeStyle
        /// interface rather than a plain object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AecDisplayThemeStyle Item([In][MarshalAs(UnmanagedType.Struct)] object Index);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(87296)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AecDisplayThemeStyle Add([In][MarshalAs(UnmanagedType.BStr)] string Name);
    }
}
