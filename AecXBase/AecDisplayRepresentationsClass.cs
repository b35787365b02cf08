/*
 * Wraps a COM collection of display representations that is keyed by the representation objects
 * themselves and not by names: Has, Append and Remove all take an AecDisplayRepresentation
 * interface pointer. Item and the enumerator give read access. The class has no event source and
 * no extended-data members.
 */
namespace AecXBase
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// DefaultMember("Item") lets late-bound callers index the collection directly, matching DispId
    /// 0 on Item, and implementing IEnumerable routes foreach to GetEnumerator.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("E8BFE3AA-BF69-431B-9153-1FF0DEF8F613"), DefaultMember("Item")]
    public class AecDisplayRepresentationsClass : IAecDisplayRepresentations, AecDisplayRepresentations, IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecDisplayRepresentation Item([MarshalAs(UnmanagedType.Struct), In] object Index);
        /// <summary>
        /// The custom marshaler adapts the COM enumerator to IEnumerator, so foreach works without
        /// calling Item by index.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable), DispId(-4), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// Membership is tested on the COM side against the interface pointer passed in, so whether
        /// two wrappers count as the same representation is decided there.
        /// </summary>
        [DispId(0x14502), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool Has([MarshalAs(UnmanagedType.Interface), In] AecDisplayRepresentation DisplayRepresentation);
        [DispId(0x14503), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Append([MarshalAs(UnmanagedType.Interface), In] AecDisplayRepresentation DisplayRepresentation);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x14504)]
        public virtual extern void Remove([MarshalAs(UnmanagedType.Interface), In] AecDisplayRepresentation DisplayRepresentation);
    }
}
