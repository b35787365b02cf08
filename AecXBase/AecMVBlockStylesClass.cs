/*
 * Wraps a COM collection of AecMVBlockStyle objects that is also a database object. Besides
 * extended data, delete, erase and the extension dictionary, it looks up, adds, renames, tests and
 * removes styles by name. Every member is extern and forwarded by the runtime, and Modified is
 * tied to IAcadObjectEvents.
 */
namespace AecXBase
{
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// DefaultMember("Item") pairs with DispId 0 on Item, so default indexing reaches Item.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null\0\0"), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("E8BFE332-BF69-431B-9153-1FF0DEF8F613"), DefaultMember("Item")]
    [ComImport]
    public class AecMVBlockStylesClass : IAecMVBlockStyles, AecMVBlockStyles, IAcadObjectEvents_Event
    {
        // Methods
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x402)]
        public virtual extern void GetXData([In, MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x403)]
        public virtual extern void SetXData([In, MarshalAs(UnmanagedType.Struct)] object XDataType, [In, MarshalAs(UnmanagedType.Struct)] object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x404)]
        public virtual extern void Delete();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x409)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AXDBLib.AcadDictionary GetExtensionDictionary();
        [DispId(0x475), MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Erase();
        /// <summary>
        /// DispId -4 is the enumerator slot; the marshaler wraps the COM IEnumVARIANT as an
        /// IEnumerator.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-4), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x10b01)]
        public virtual extern void Remove([In, MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// Has returns a bool for a given name, so it can test that name before Add, Remove or
        /// Rename.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x10b02)]
        public virtual extern bool Has([In, MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// Takes the current name and the new name, both sent as BSTRs.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x10b03)]
        public virtual extern void Rename([In, MarshalAs(UnmanagedType.BStr)] string OrigName, [In, MarshalAs(UnmanagedType.BStr)] string NewName);
        /// <summary>
        /// Index is a VARIANT, so what it may hold is decided by the COM object; the result is an
        /// AecMVBlockStyle interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable), DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecMVBlockStyle Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// Add is non-browsable but callable; it takes a name as a BSTR and returns the style as an
        /// interface pointer.
        /// </summary>
        [DispId(0x12500), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecMVBlockStyle Add([In, MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// An extern event whose handlers are wired by the runtime to the COM event source.
        /// </summary>
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
