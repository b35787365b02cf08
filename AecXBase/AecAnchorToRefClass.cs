/*
 * Declares a COM-imported anchor class whose members have no managed body: the runtime forwards
 * each call to the COM object registered under the class GUID. It offers extended-data,
 * extension-dictionary, delete and erase members and AttachEntity for an AecGeo interface pointer.
 * Modified is delivered through the AXDBLib object-events source interface.
 */
namespace AecXBase
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using AXDBLib;

    /// <summary>
    /// Construction activates this CLSID. With no class interface, callers use IAecAnchorToRef,
    /// AecAnchorToRef or the event interface.
    /// </summary>
    [ComImport, Guid("E8BFE386-BF69-431B-9153-1FF0DEF8F613"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null\0\0")]
    public class AecAnchorToRefClass : IAecAnchorToRef, AecAnchorToRef, IAcadObjectEvents_Event
    {
        /// <summary>
        /// XDataType and XDataValue go in as VARIANTs under DispId 0x403, one above GetXData's
        /// 0x402.
        /// </summary>
        [DispId(0x403), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public extern virtual void SetXData([In, MarshalAs(UnmanagedType.Struct)] object XDataType, [In, MarshalAs(UnmanagedType.Struct)] object XDataValue);
        [DispId(0x402), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public extern virtual void GetXData([In, MarshalAs(UnmanagedType.BStr)] string AppName, [Out, MarshalAs(UnmanagedType.Struct)] out object XDataType, [Out, MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        [DispId(0x409), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual AcadDictionary GetExtensionDictionary();
        [DispId(0x404), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public extern virtual void Delete();
        [DispId(0x475), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public extern virtual void Erase();
        /// <summary>
        /// AecGeo crosses as an interface pointer, dispatched under DispId 0x13901.
        /// </summary>
        [DispId(0x13901), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public extern virtual void AttachEntity([In, MarshalAs(UnmanagedType.Interface)] AecGeo AecGeo);
        /// <summary>
        /// The runtime connects a sink to the IAcadObjectEvents connection point when a handler is
        /// first added.
        /// </summary>
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
