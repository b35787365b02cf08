/*
 * Declares IAecDictionary, a dual COM interface that combines AXDBLib.IAcadObject with
 * IEnumerable, so a dictionary can be walked with foreach and queried or edited by entry name.
 * Enumeration goes through the standard new-enum member, while Remove, Has and Rename address
 * entries by BSTR name.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase
{
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [Guid("E8BFE32B-BF69-431B-9153-1FF0DEF8F613")]
    [ComImport]
    public interface IAecDictionary : AXDBLib.IAcadObject, IEnumerable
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

        [DispId(1141)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Erase();

        /// <summary>
        /// DispId -4 is the standard DISPID_NEWENUM. The custom marshaler wraps the returned COM
        /// IEnumVARIANT as a managed IEnumerator, which is what lets foreach work on this
        /// interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        IEnumerator GetEnumerator();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(68353)]
        void Remove([In][MarshalAs(UnmanagedType.BStr)] string Name);

        /// <summary>
        /// Has reports whether an entry exists under Name. The bool is marshalled as VARIANT_BOOL,
        /// the default for bool in COM interface methods.
        /// </summary>
        [DispId(68354)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool Has([In][MarshalAs(UnmanagedType.BStr)] string Name);

        /// <summary>
        /// The existing name comes first and the new name second; both are BSTRs.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(68355)]
        void Rename([In][MarshalAs(UnmanagedType.BStr)] string OrigName, [In][MarshalAs(UnmanagedType.BStr)] string NewName);
    }
}
