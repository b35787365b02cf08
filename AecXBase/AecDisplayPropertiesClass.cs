/*
 * Wraps a COM display-properties object for .NET with only the members shared by database objects:
 * reading and writing extended data, fetching the extension dictionary, deleting, erasing and the
 * Modified event. The runtime dispatches each extern stub to the COM object through its DispId,
 * passing the application name as a BSTR and the extended data as VARIANTs.
 */
namespace AecXBase
{
    using AXDBLib;
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null\0\0"), Guid("E8BFE3AC-BF69-431B-9153-1FF0DEF8F613"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class AecDisplayPropertiesClass : IAecDisplayProperties, AecDisplayProperties, IAcadObjectEvents_Event
    {
        [DispId(0x402), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetXData([MarshalAs(UnmanagedType.BStr), In] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x403)]
        public virtual extern void SetXData([MarshalAs(UnmanagedType.Struct), In] object XDataType, [MarshalAs(UnmanagedType.Struct), In] object XDataValue);
        [DispId(0x404), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Delete();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x409)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AcadDictionary GetExtensionDictionary();
        /// <summary>
        /// FHidden keeps Erase out of type-library browsers, but it remains a normal callable
        /// member with a DispId of its own, separate from Delete.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x475), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Erase();
        /// <summary>
        /// Subscribing connects to the IAcadObjectEvents source declared on the class, so handlers
        /// run when the COM object raises Modified.
        /// </summary>
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
