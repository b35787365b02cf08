/*
 * Wraps a creatable COM coclass whose extern members the runtime forwards to the native object. It
 * carries the common extended-data, dictionary and deletion calls but no geometric ones. It adds
 * two string-keyed calls: one returns a BSTR converted to a managed string, and the other returns
 * an AcadLayer interface.
 */
namespace AecXBase
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    [Guid("E8BFE378-BF69-431B-9153-1FF0DEF8F613"), ComImport, ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces(typeof(AXDBLib.IAcadObjectEvents))]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class AecLayerKeyStyleClass : IAecLayerKeyStyle, AecLayerKeyStyle, IAcadObjectEvents_Event
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1026)]
        public virtual extern void GetXData([MarshalAs(UnmanagedType.BStr), In] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1027)]
        public virtual extern void SetXData([In, MarshalAs(UnmanagedType.Struct)] object XDataType, [MarshalAs(UnmanagedType.Struct), In] object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1028)]
        public virtual extern void Delete();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1033)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AXDBLib.AcadDictionary GetExtensionDictionary();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1141), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Erase();
        /// <summary>
        /// FNonBrowsable hides this member from type-library browsers, but it stays callable. Key
        /// is converted to a BSTR for the call, and the returned BSTR is converted back to a
        /// string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable), DispId(75776)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string ExpandKey([MarshalAs(UnmanagedType.BStr), In] string Key);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(75777), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AXDBLib.AcadLayer GenerateLayer([MarshalAs(UnmanagedType.BStr), In] string Key);
        /// <summary>
        /// Modified is connected to the same IAcadObjectEvents source as the entity wrappers.
        /// </summary>
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
