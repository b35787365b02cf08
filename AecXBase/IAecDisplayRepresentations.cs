/*
 * Imports a dual COM collection interface that .NET code can walk with foreach, because the
 * enumerator returned by the unmanaged side is wrapped as an IEnumerator. Item, Has, Append and
 * Remove all pass representations as interface pointers.
 */
namespace AecXBase
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.CustomMarshalers;

    /// <summary>
    /// DefaultMember names Item, which also carries DispId 0, so late-bound callers can index the
    /// collection directly.
    /// </summary>
    [ComImport, Guid("E8BFE3AB-BF69-431B-9153-1FF0DEF8F613"), DefaultMember("Item"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IAecDisplayRepresentations : IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AecDisplayRepresentation Item([MarshalAs(UnmanagedType.Struct), In] object Index);
        /// <summary>
        /// DispId -4 is the standard enumerator ID. The custom marshaler turns the returned
        /// IEnumVARIANT into an IEnumerator, and the new keyword hides IEnumerable.GetEnumerator
        /// with this COM-backed version.
        /// </summary>
        [DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef=typeof(EnumeratorToEnumVariantMarshaler))]
        new IEnumerator GetEnumerator();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x14502)]
        bool Has([In, MarshalAs(UnmanagedType.Interface)] AecDisplayRepresentation DisplayRepresentation);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x14503)]
        void Append([In, MarshalAs(UnmanagedType.Interface)] AecDisplayRepresentation DisplayRepresentation);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x14504)]
        void Remove([In, MarshalAs(UnmanagedType.Interface)] AecDisplayRepresentation DisplayRepresentation);
    }
}
