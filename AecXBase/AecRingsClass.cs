/*
 * Exposes a COM collection of rings: Item is the default member for indexed access, GetEnumerator
 * lets foreach walk it, and Add and Remove change its contents on the COM side.
 */
namespace AecXBase
{
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices.CustomMarshalers;
    using System.Collections;
    using System;

    [ClassInterface(ClassInterfaceType.None), DefaultMember("Item"), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("E8BFE342-BF69-431B-9153-1FF0DEF8F613"), ComImport]
    public class AecRingsClass : IAecRings, AecRings, IEnumerable
    {
        /// <summary>
        /// DispId 0 marks Item as the COM default value member, matching DefaultMember("Item");
        /// Index is passed as a VARIANT, so the COM object decides which kinds of key it accepts.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecRing Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// DispId -4 is the standard COM new-enumerator ID; the custom marshaler wraps the returned
        /// IEnumVARIANT as an IEnumerator.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable), DispId(-4), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType=
            "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        [DispId(0x13602), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecRing Add();
        /// <summary>
        /// Unlike Item, Remove takes a plain int rather than a VARIANT.
        /// </summary>
        [DispId(0x13603), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Remove([In] int Index);

    }
}
