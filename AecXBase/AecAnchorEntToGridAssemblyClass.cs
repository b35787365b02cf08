/*
 * Declares a COM-imported anchor class whose methods have no managed body. The runtime sends each
 * call to the COM object registered under the class GUID, marshaling arguments as BSTRs, VARIANTs
 * or interface pointers. AttachEntity takes an AecGeo pointer, and Modified arrives through the
 * AXDBLib object-events interface.
 */
namespace AecXBase
{
    using System.Runtime.InteropServices;
    using System;
    using System.Runtime.CompilerServices;
    using AXDBLib;

    /// <summary>
    /// Construction activates this CLSID. ClassInterfaceType.None leaves
    /// IAecAnchorEntToGridAssembly and AecAnchorEntToGridAssembly as the routes for calls.
    /// </summary>
    [Guid("E8BFE38A-BF69-431B-9153-1FF0DEF8F613"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null\0\0"), ComImport]
    public class AecAnchorEntToGridAssemblyClass : IAecAnchorEntToGridAssembly, AecAnchorEntToGridAssembly, IAcadObjectEvents_Event
    {
        [DispId(0x402), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetXData([In, MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        [DispId(0x403), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetXData([In, MarshalAs(UnmanagedType.Struct)] object XDataType, [In, MarshalAs(UnmanagedType.Struct)] object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x404)]
        public virtual extern void Delete();
        /// <summary>
        /// The result is an AcadDictionary interface pointer from AXDBLib, returned under DispId
        /// 0x409 (1033).
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x409)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AcadDictionary GetExtensionDictionary();
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x475), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Erase();
        /// <summary>
        /// AecGeo is passed as an interface pointer. The DispId 0x13901 matches the AttachEntity
        /// members of the other anchor classes.
        /// </summary>
        [DispId(0x13901), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AttachEntity([In, MarshalAs(UnmanagedType.Interface)] AecGeo AecGeo);
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
