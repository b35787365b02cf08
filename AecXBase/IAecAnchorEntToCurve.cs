/*
 * Dual COM interface extending IAecAnchorToRef, with its own Guid but the same member list, order
 * and DispIds as IAecAnchor, so callers make the same calls on either.
 */
using AXDBLib;
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase
{
    [ComImport]
    [Guid("E8BFE387-BF69-431B-9153-1FF0DEF8F613")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IAecAnchorEntToCurve : IAecAnchorToRef
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1026)]
        void GetXData([In][MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1027)]
        void SetXData([In][MarshalAs(UnmanagedType.Struct)] object XDataType, [In][MarshalAs(UnmanagedType.Struct)] object XDataValue);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1028)]
        void Delete();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1033)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AcadDictionary GetExtensionDictionary();

        /// <summary>
        /// Erase stays hidden from browsers through FHidden but is still callable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(1141)]
        void Erase();

        /// <summary>
        /// AttachEntity uses DispId 80129 here as on IAecAnchor; late-bound callers find it by that
        /// number, so it must match the native library.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(80129)]
        void AttachEntity([In][MarshalAs(UnmanagedType.Interface)] AecGeo AecGeo);
    }
}
