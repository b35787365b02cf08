/*
 * Wraps the COM collection of display sets, keyed by name. It offers lookup, add, rename, remove
 * and import of a named set from a file, together with the shared object members, the Modified
 * event and foreach enumeration through GetEnumerator. Each stub is marshaled and forwarded to the
 * COM object by DispId.
 */
namespace AecXBase
{
    using AXDBLib;
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComSourceInterfaces ties Modified to IAcadObjectEvents, and the Guid is the CLSID that new
    /// uses to create the COM class.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null\0\0"), Guid("E8BFE3A6-BF69-431B-9153-1FF0DEF8F613")]
    public class AecDisplaySetsClass : IAecDisplaySets, AecDisplaySets, IAcadObjectEvents_Event
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x402)]
        public virtual extern void GetXData([MarshalAs(UnmanagedType.BStr), In] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x403)]
        public virtual extern void SetXData([MarshalAs(UnmanagedType.Struct), In] object XDataType, [MarshalAs(UnmanagedType.Struct), In] object XDataValue);
        [DispId(0x404), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Delete();
        [DispId(0x409), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AcadDictionary GetExtensionDictionary();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x475), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Erase();
        /// <summary>
        /// DispId -4 identifies the COM new-enum member, and the custom marshaler converts the
        /// IEnumVARIANT it returns into an IEnumerator for foreach.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable), DispId(-4), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// Remove, Has and Rename use the same DispIds as in the display configurations collection,
        /// so both wrappers dispatch these names to the same member ids on their COM objects.
        /// </summary>
        [DispId(0x10b01), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Remove([MarshalAs(UnmanagedType.BStr), In] string Name);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x10b02)]
        public virtual extern bool Has([MarshalAs(UnmanagedType.BStr), In] string Name);
        /// <summary>
        /// Both names cross as BSTRs: OrigName identifies the existing entry, and NewName is the
        /// name it takes.
        /// </summary>
        [DispId(0x10b03), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Rename([MarshalAs(UnmanagedType.BStr), In] string OrigName, [MarshalAs(UnmanagedType.BStr), In] string NewName);
        /// <summary>
        /// As the DispId 0 default member, Item is what late-bound indexing calls, and the VARIANT
        /// Index carries whatever key type the caller passes.
        /// </summary>
        [DispId(0), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecDisplaySet Item([MarshalAs(UnmanagedType.Struct), In] object Index);
        /// <summary>
        /// FNonBrowsable hides Add and Import from browsers but not from callers; the returned set
        /// comes back as an interface wrapper.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x14300), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecDisplaySet Add([MarshalAs(UnmanagedType.BStr), In] string Name);
        /// <summary>
        /// Filename and DisplaySetName both cross as BSTRs, and the call returns nothing, so a
        /// failed import surfaces only as a COM exception.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable), MethodImpl(MethodImplOptions.InternalCall), DispId(0x14301)]
        public virtual extern void Import([MarshalAs(UnmanagedType.BStr), In] string Filename, [MarshalAs(UnmanagedType.BStr), In] string DisplaySetName);
        /// <summary>
        /// Handlers attach through the IAcadObjectEvents connection point declared on the class,
        /// and this wrapper acts as the event sink.
        /// </summary>
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
