/*
 * Wraps a COM style object that has only the generic object operations: getting and setting
 * extended data, delete, erase and the extension dictionary. Each extern member runs in the COM
 * object, and Modified comes from IAcadObjectEvents.
 */
namespace AecXBase
{
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The null-separated source string, ending in two nulls, names the events interface behind
    /// Modified.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), Guid("E8BFE330-BF69-431B-9153-1FF0DEF8F613"), TypeLibType(TypeLibTypeFlags.FCanCreate), ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null\0\0")]
    [ComImport]
    public class AecMVBlockStyleClass : IAecMVBlockStyle, AecMVBlockStyle, IAcadObjectEvents_Event
    {
        // Methods
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x402)]
        public virtual extern void GetXData([In, MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        /// <summary>
        /// Both arguments cross as VARIANTs, matching what GetXData returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x403)]
        public virtual extern void SetXData([In, MarshalAs(UnmanagedType.Struct)] object XDataType, [In, MarshalAs(UnmanagedType.Struct)] object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x404)]
        public virtual extern void Delete();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x409)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AXDBLib.AcadDictionary GetExtensionDictionary();
        /// <summary>
        /// Hidden from type-library browsers but still callable.
        /// </summary>
        [DispId(0x475), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Erase();
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
