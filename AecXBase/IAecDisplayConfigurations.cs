/*
 * Declares IAecDisplayConfigurations, a dual COM collection deriving from IAecDictionary whose
 * entries are AecDisplayConfiguration objects. It restates the dictionary members, including
 * name-based Remove, Has and Rename and the IEnumVARIANT-based enumerator. It then adds indexed
 * access through Item, creation through Add, and import from a file.
 */
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase
{
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [Guid("E8BFE3A3-BF69-431B-9153-1FF0DEF8F613")]
    public interface IAecDisplayConfigurations : IAecDictionary
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1026)]
        void GetXData([In][MarshalAs(UnmanagedType.BStr)] string AppName, [Out][MarshalAs(UnmanagedType.Struct)] out object XDataType, [Out][MarshalAs(UnmanagedType.Struct)] out object XDataValue);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1027)]
        void SetXData([In][MarshalAs(UnmanagedType.Struct)] object XDataType, [In][MarshalAs(UnmanagedType.Struct)] object XDataValue);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1028)]
        void Delete();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1033)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AXDBLib.AcadDictionary GetExtensionDictionary();

        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(1141)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Erase();

        /// <summary>
        /// Restating GetEnumerator with the same custom marshaler keeps foreach working through
        /// this interface.
        /// </summary>
        [DispId(-4)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        IEnumerator GetEnumerator();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(68353)]
        void Remove([In][MarshalAs(UnmanagedType.BStr)] string Name);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(68354)]
        bool Has([In][MarshalAs(UnmanagedType.BStr)] string Name);

        [DispId(68355)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Rename([In][MarshalAs(UnmanagedType.BStr)] string OrigName, [In][MarshalAs(UnmanagedType.BStr)] string NewName);

        /// <summary>
        /// Item carries DispId 0, the standard default-member ID, so late-bound callers can index
        /// the collection directly. Index is a VARIANT, and the result is typed as
        /// AecDisplayConfiguration.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AecDisplayConfiguration Item([In][MarshalAs(UnmanagedType.Struct)] object Index);

        /// <summary>
        /// Add takes only a name and returns the new AecDisplayConfiguration as a typed interface
        /// pointer. Add and Import are FNonBrowsable, so they are hidden from browsers but still
        /// callable here.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(82176)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        AecDisplayConfiguration Add([In][MarshalAs(UnmanagedType.BStr)] string Name);

        /// <summary>
        /// Import takes two BSTRs, a file name followed by a display configuration name. Swapping
        /// them still compiles but sends each string in the other's place.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(82177)]
        void Import([In][MarshalAs(UnmanagedType.BStr)] string Filename, [In][MarshalAs(UnmanagedType.BStr)] string DisplayConfigurationName);
    }
}
