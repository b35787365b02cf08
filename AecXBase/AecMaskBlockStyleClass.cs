/*
 * Gives managed callers access to a mask block style held by a COM object. Every method is an
 * extern with no managed body, so the runtime sends each call to the COM object through the
 * interface slot it implements. The Modified event is hooked up through the event interface named
 * on the class.
 */
namespace AecXBase
{
    using System;
    using System.Collections;
    using System.Diagnostics.CodeAnalysis;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using AXDBLib;

    /// <summary>
    /// ClassInterfaceType.None means callers reach members only through IAecMaskBlockStyle or
    /// AecMaskBlockStyle. The ComSourceInterfaces string is a null-separated list of event
    /// interfaces, ended by a double null.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), Guid("E8BFE328-BF69-431B-9153-1FF0DEF8F613"), TypeLibType(TypeLibTypeFlags.FCanCreate), ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null\0\0"), ComImport]
    public class AecMaskBlockStyleClass : IAecMaskBlockStyle, AecMaskBlockStyle, IAcadObjectEvents_Event
    {
        // Methods
        [DispId(0x402), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetXData([In, MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x403)]
        public virtual extern void SetXData([In, MarshalAs(UnmanagedType.Struct)] object XDataType, [In, MarshalAs(UnmanagedType.Struct)] object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x404)]
        public virtual extern void Delete();
        [DispId(0x409), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AcadDictionary GetExtensionDictionary();
        /// <summary>
        /// FHidden keeps Erase out of type library browsers, but it stays callable like Delete.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x475), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Erase();
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
