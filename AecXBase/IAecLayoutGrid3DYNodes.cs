/*
 * Declares a COM collection interface for Y nodes that redeclares its lookup and enumerator so
 * they take slots in this interface's own vtable.
 */
namespace AecXBase
{
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("E8BFE363-BF69-431B-9153-1FF0DEF8F613")]
    [ComImport]
    [DefaultMember("Item")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IAecLayoutGrid3DYNodes : IAecLayoutGrid3DNodes
    {
        /// <summary>
        /// DispId 0 makes Item the default value for IDispatch callers, in line with DefaultMember.
        /// The index goes in as a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0)]
        AecLayoutNode Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// DispId -4 marks the enumerator, and the custom marshaler wraps the COM IEnumVARIANT as
        /// an IEnumerator.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(-4)]
        IEnumerator GetEnumerator();
    }
}
