/*
 * Exposes a COM collection of view block definitions: Item looks entries up by a VARIANT index,
 * foreach can walk it, and Add and Remove take an AcadBlock rather than an index.
 */
namespace AecXBase
{
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices.CustomMarshalers;
    using AXDBLib;
    using System.Collections;
    using System;

    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), DefaultMember("Item"), Guid("E8BFE3BC-BF69-431B-9153-1FF0DEF8F613"), ComImport]
    public class AecViewBlockDefsClass : IAecViewBlockDefs, AecViewBlockDefs, IEnumerable
    {
        /// <summary>
        /// DispId 0 together with DefaultMember("Item") makes Item the default member; Index is a
        /// VARIANT, so the key types accepted depend on the COM object.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable), MethodImpl(MethodImplOptions.InternalCall), DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecViewBlockDef Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// DispId -4 is the COM new-enumerator ID; the marshaler turns the returned IEnumVARIANT
        /// into an IEnumerator.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-4), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType=
            "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x14f02)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecViewBlockDef Add([MarshalAs(UnmanagedType.Interface), In] AcadBlock Block);
        /// <summary>
        /// Remove identifies the entry by the AcadBlock passed in, the same argument type that Add
        /// takes.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x14f03)]
        public virtual extern void Remove([In, MarshalAs(UnmanagedType.Interface)] AcadBlock Block);
    }

}
