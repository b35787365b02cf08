/*
 * Declares a COM-imported anchor class whose members the runtime forwards to the COM object
 * registered under its GUID. It carries the extended-data, extension-dictionary, delete and erase
 * members, plus AttachEntity, which takes an AecGeo interface pointer. Modified events come from
 * the AXDBLib object-events source interface.
 */
namespace AecXBase
{
    using System.Runtime.InteropServices;
    using System;
    using System.Runtime.CompilerServices;
    using AXDBLib;

    /// <summary>
    /// Creating an instance activates this CLSID. With no class interface, calls go through
    /// IAecAnchorEntToEnt, AecAnchorEntToEnt or the event interface.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("E8BFE39C-BF69-431B-9153-1FF0DEF8F613"), ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null\0\0"), ClassInterface(ClassInterfaceType.None), ComImport]
    public class AecAnchorEntToEntClass : IAecAnchorEntToEnt, AecAnchorEntToEnt, IAcadObjectEvents_Event
    {
        /// <summary>
        /// AppName is sent as a BSTR, and both out parameters are VARIANTs filled by the COM
        /// server.
        /// </summary>
        [DispId(0x402), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetXData([In, MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x403)]
        public virtual extern void SetXData([In, MarshalAs(UnmanagedType.Struct)] object XDataType, [In, MarshalAs(UnmanagedType.Struct)] object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x404)]
        public virtual extern void Delete();
        [DispId(0x409), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AcadDictionary GetExtensionDictionary();
        [DispId(0x475), MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Erase();
        /// <summary>
        /// The AecGeo argument crosses as an interface pointer under DispId 0x13901.
        /// </summary>
        [DispId(0x13901), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AttachEntity([In, MarshalAs(UnmanagedType.Interface)] AecGeo AecGeo);
        /// <summary>
        /// Adding a handler subscribes to the object's IAcadObjectEvents connection point.
        /// </summary>
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
