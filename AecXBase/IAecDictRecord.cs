/*
 * Declares IAecDictRecord, a dual COM interface deriving from IAecObject that exposes extended
 * data get and set, deletion, extension dictionary access and a hidden Erase.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase
{
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [Guid("E8BFE325-BF69-431B-9153-1FF0DEF8F613")]
    [ComImport]
    public interface IAecDictRecord : IAecObject
    {
        /// <summary>
        /// The same five members, with DispIds 1026, 1027, 1028, 1033 and 1141, appear in
        /// IAecClipVolRes and the dictionary and display configuration interfaces. Late-bound
        /// callers therefore reach them by one ID across all these types.
        /// </summary>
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
    }
}
