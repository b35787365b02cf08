/*
 * Wraps one COM display set for .NET with only the members shared by database objects: getting and
 * setting extended data, the extension dictionary, delete, erase and the Modified event. The
 * runtime forwards each extern stub to the COM object by DispId, marshaling strings as BSTRs, data
 * as VARIANTs and the dictionary as an interface pointer.
 */
namespace AecXBase
{
    using AXDBLib;
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None leaves the class without a generated interface of its own, so its
    /// members are reached through IAecDisplaySet, AecDisplaySet and the event interface it
    /// implements.
    /// </summary>
    [ComImport, Guid("E8BFE3A4-BF69-431B-9153-1FF0DEF8F613"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null\0\0")]
    public class AecDisplaySetClass : IAecDisplaySet, AecDisplaySet, IAcadObjectEvents_Event
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x402)]
        public virtual extern void GetXData([MarshalAs(UnmanagedType.BStr), In] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x403)]
        public virtual extern void SetXData([MarshalAs(UnmanagedType.Struct), In] object XDataType, [MarshalAs(UnmanagedType.Struct), In] object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x404)]
        public virtual extern void Delete();
        [DispId(0x409), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AcadDictionary GetExtensionDictionary();
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x475), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Erase();
        /// <summary>
        /// The event is extern, so the runtime manages adding and removing handlers through the COM
        /// connection point named on the class.
        /// </summary>
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
