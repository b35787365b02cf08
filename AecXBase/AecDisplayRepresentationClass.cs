/*
 * Wraps a COM display representation for .NET. Beyond the shared object members, it can attach and
 * remove a per-object override and copy itself under a new name. AddOverride returns a
 * display-properties wrapper for the given object, and DeleteOverride takes the same kind of
 * object argument. Every call is forwarded to the COM object through its DispId.
 */
namespace AecXBase
{
    using AXDBLib;
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("E8BFE3A8-BF69-431B-9153-1FF0DEF8F613"), TypeLibType(TypeLibTypeFlags.FCanCreate), ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null\0\0"), ClassInterface(ClassInterfaceType.None)]
    public class AecDisplayRepresentationClass : IAecDisplayRepresentation, AecDisplayRepresentation, IAcadObjectEvents_Event
    {
        [DispId(0x402), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetXData([MarshalAs(UnmanagedType.BStr), In] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        [DispId(0x403), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetXData([MarshalAs(UnmanagedType.Struct), In] object XDataType, [MarshalAs(UnmanagedType.Struct), In] object XDataValue);
        [DispId(0x404), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Delete();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x409)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AcadDictionary GetExtensionDictionary();
        [TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall), DispId(0x475)]
        public virtual extern void Erase();
        /// <summary>
        /// pObject travels as an interface pointer, and the result comes back as an
        /// AecDisplayProperties interface wrapper around whatever COM object the call returns.
        /// </summary>
        [DispId(0x14404), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecDisplayProperties AddOverride([MarshalAs(UnmanagedType.Interface), In] AcadObject pObject);
        /// <summary>
        /// Takes the same AcadObject interface argument as AddOverride and returns nothing, so any
        /// failure surfaces only as a COM exception.
        /// </summary>
        [DispId(0x14405), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DeleteOverride([MarshalAs(UnmanagedType.Interface), In] AcadObject pObject);
        /// <summary>
        /// UniqueName is passed as a BSTR, and the copy comes back as a separate interface wrapper
        /// typed as the representation interface.
        /// </summary>
        [DispId(0x14406), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecDisplayRepresentation Duplicate([MarshalAs(UnmanagedType.BStr), In] string UniqueName);
        /// <summary>
        /// Handlers attach through the connection point of the IAcadObjectEvents source declared on
        /// the class.
        /// </summary>
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
