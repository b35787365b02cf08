/*
 * Imports the dual COM interface for a dictionary record that adds override and duplicate calls to
 * the shared record members, and the runtime forwards every call to the unmanaged implementation.
 * The shared members reuse DispIds 0x402 through 0x409 and 0x475, the same as the other record
 * interfaces. The added members sit at 0x14404 through 0x14406.
 */
namespace AecXBase
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("E8BFE3A9-BF69-431B-9153-1FF0DEF8F613"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IAecDisplayRepresentation : IAecDictRecord
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x402)]
        void GetXData([In, MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x403)]
        void SetXData([In, MarshalAs(UnmanagedType.Struct)] object XDataType, [In, MarshalAs(UnmanagedType.Struct)] object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x404)]
        void Delete();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x409)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AXDBLib.AcadDictionary GetExtensionDictionary();
        [TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x475)]
        void Erase();
        /// <summary>
        /// The target object is passed as an AXDBLib interface pointer, and the result comes back
        /// as an interface pointer typed AecDisplayProperties. DeleteOverride takes the same kind
        /// of argument and returns nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x14404)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AecDisplayProperties AddOverride([In, MarshalAs(UnmanagedType.Interface)] AXDBLib.AcadObject pObject);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x14405)]
        void DeleteOverride([In, MarshalAs(UnmanagedType.Interface)] AXDBLib.AcadObject pObject);
        /// <summary>
        /// UniqueName crosses as a BSTR, and the new record is marshalled back as an interface
        /// pointer.
        /// </summary>
        [DispId(0x14406), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AecDisplayRepresentation Duplicate([In, MarshalAs(UnmanagedType.BStr)] string UniqueName);
    }
}
