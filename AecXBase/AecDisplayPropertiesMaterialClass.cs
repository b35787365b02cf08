/*
 * Presents the COM material display-properties object to .NET with the same shared members as the
 * other display objects: extended data, extension dictionary, delete, erase and the Modified
 * event. No logic runs in .NET; every method is an InternalCall stub that the runtime marshals and
 * forwards by DispId.
 */
namespace AecXBase
{
    using AXDBLib;
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid is the CLSID the runtime uses when this class is created with new; creation fails
    /// unless a COM class is registered under it.
    /// </summary>
    [ComImport, Guid("E8BFE3B6-BF69-431B-9153-1FF0DEF8F613"), ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null\0\0"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class AecDisplayPropertiesMaterialClass : IAecDisplayPropertiesMaterial, AecDisplayPropertiesMaterial, IAcadObjectEvents_Event
    {
        [DispId(0x402), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetXData([MarshalAs(UnmanagedType.BStr), In] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        /// <summary>
        /// Type and value each cross as a single VARIANT; a .NET array passed here is marshaled as
        /// a SAFEARRAY inside that VARIANT.
        /// </summary>
        [DispId(0x403), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetXData([MarshalAs(UnmanagedType.Struct), In] object XDataType, [MarshalAs(UnmanagedType.Struct), In] object XDataValue);
        [DispId(0x404), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Delete();
        [DispId(0x409), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AcadDictionary GetExtensionDictionary();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x475), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Erase();
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
