/*
 * Declares a COM collection of AecLayoutNode objects that managed code can look up by a VARIANT
 * index or walk with foreach.
 */
namespace AecXBase
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [DefaultMember("Item")]
    [Guid("E8BFE347-BF69-431B-9153-1FF0DEF8F613")]
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IAecLayoutNodes : IEnumerable
    {
        /// <summary>
        /// DefaultMember and DispId 0 make Item the default only for late-bound callers; C# code
        /// calls it as an ordinary method.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AecLayoutNode Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// The new modifier hides IEnumerable.GetEnumerator, so foreach over this interface goes
        /// through the custom marshaler that adapts IEnumVARIANT. Each item comes out as object.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(-4)]
        new IEnumerator GetEnumerator();
    }
}
