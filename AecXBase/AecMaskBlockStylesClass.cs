/*
 * Gives managed callers a named collection of mask block styles held by a COM object. Besides the
 * object-level calls shared with the single style class, it adds lookup, a membership test,
 * renaming, removal and creation by name, each sent to the COM object by its dispatch id. Item and
 * Add hand back AecMaskBlockStyle references, and GetEnumerator lets foreach walk the collection.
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
    /// DefaultMember("Item") lets VB and reflection-based callers use Item as the default member,
    /// so they can write styles(x) for styles.Item(x).
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), ComImport, Guid("E8BFE32A-BF69-431B-9153-1FF0DEF8F613"), ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null\0\0"), TypeLibType(TypeLibTypeFlags.FCanCreate), DefaultMember("Item")]
    public class AecMaskBlockStylesClass : IAecMaskBlockStyles, AecMaskBlockStyles, IAcadObjectEvents_Event
    {
        // Methods
        [DispId(0x402), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetXData([In, MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        [DispId(0x403), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetXData([MarshalAs(UnmanagedType.Struct), In] object XDataType, [MarshalAs(UnmanagedType.Struct), In] object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x404)]
        public virtual extern void Delete();
        [DispId(0x409), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AcadDictionary GetExtensionDictionary();
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x475), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Erase();
        /// <summary>
        /// DispId -4 is the standard COM new-enum id. The custom marshaller turns the IEnumVARIANT
        /// the object returns into an IEnumerator, which is what lets foreach run over this
        /// collection.
        /// </summary>
        [DispId(-4), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x10b01)]
        public virtual extern void Remove([MarshalAs(UnmanagedType.BStr), In] string Name);
        /// <summary>
        /// Lets a caller check a name before calling Item or Add.
        /// </summary>
        [DispId(0x10b02), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool Has([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x10b03)]
        public virtual extern void Rename([MarshalAs(UnmanagedType.BStr), In] string OrigName, [In, MarshalAs(UnmanagedType.BStr)] string NewName);
        /// <summary>
        /// DispId 0 is the COM value id that the default member maps to. Index travels as a
        /// VARIANT, so a string or a number can be passed, and the COM object decides what each one
        /// selects.
        /// </summary>
        [DispId(0), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecMaskBlockStyle Item([MarshalAs(UnmanagedType.Struct), In] object Index);
        /// <summary>
        /// Returns the new style as an AecMaskBlockStyle reference. FNonBrowsable only hides it
        /// from property browsers.
        /// </summary>
        [DispId(0x12400), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecMaskBlockStyle Add([MarshalAs(UnmanagedType.BStr), In] string Name);
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
