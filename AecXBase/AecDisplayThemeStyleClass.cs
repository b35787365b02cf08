/*
 * Wraps a COM display-theme style. It offers only the shared object members: extended data, Delete
 * and Erase, the extension dictionary, and a Modified event. Each member is an InternalCall extern
 * forwarded to the native object. Unlike AecDisplayThemeClass, it declares no geometry or anchor
 * members.
 */
namespace AecXBase
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    using System.Collections;
    using System.Reflection;
    using AXDBLib;

    /// <summary>
    /// ClassInterfaceType.None means no class interface is produced, so callers use the implemented
    /// interfaces. FCanCreate permits creation with new.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("E8BFE3C4-BF69-431B-9153-1FF0DEF8F613")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neut" +
        "ral, PublicKeyToken=null\0\0")]
    [ComImport()]
    public class AecDisplayThemeStyleClass : IAecDisplayThemeStyle, AecDisplayThemeStyle, IAcadObjectEvents_Event
    {
        
        [DispId(1141)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Erase();
        
        /// <summary>
        /// Returns the style's extension dictionary as a typed AXDBLib interface.
        /// </summary>
        [DispId(1033)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AcadDictionary GetExtensionDictionary();
        
        [DispId(1028)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Delete();
        
        /// <summary>
        /// Reads the type codes and values stored for AppName through two out VARIANTs.
        /// </summary>
        [DispId(1026)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetXData([In()] [MarshalAs(UnmanagedType.BStr)] string AppName, 
                                    [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        
        /// <summary>
        /// The inverse of GetXData: the same type and value pair goes in as VARIANTs.
        /// </summary>
        [DispId(1027)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetXData([In()] [MarshalAs(UnmanagedType.Struct)] object XDataType, [In()] [MarshalAs(UnmanagedType.Struct)] object XDataValue);
        /// <summary>
        /// Handlers are connected through the IAcadObjectEvents source named on the class.
        /// </summary>
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
