/*
 * Wraps a COM collection of AecDisplayComponent objects, which callers reach through Item or walk
 * with foreach. The collection declares no Add or Remove. DefaultMember("Item") together with
 * DispId 0 makes Item the default member, so late-bound callers can index the object directly.
 */
#pragma warning disable 1591

using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase {
    #region AecDisplayComponentsClass
    /// <summary>
    /// The CoClass AecDisplayComponents.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("E8BFE3AE-BF69-431B-9153-1FF0DEF8F613")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [DefaultMember("Item")]
    [ComImport()]
    public class AecDisplayComponentsClass : AecXBase.IAecDisplayComponents, AecXBase.AecDisplayComponents, System.Collections.IEnumerable {
        
        /// <summary>
        /// DispId -4 and the EnumeratorToEnumVariantMarshaler convert the native enumerator into an
        /// IEnumerator for the IEnumerable implementation.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler" +
            ", CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d" +
            "50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(-4)]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// Index is a VARIANT, so which key types are accepted, and what happens when a key is out
        /// of range, is decided by the native collection.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(0)]
        public virtual extern AecXBase.AecDisplayComponent Item([In()] [MarshalAs(UnmanagedType.Struct)] object Index);
    }
    #endregion
}

#pragma warning restore 1591
