/*
 * Declares the COM collection of view blocks. Unlike the definitions collection it exposes no Add
 * or Remove, only Item under dispatch id 0 and the enumerator under the standard new-enum id.
 */
using System;
using System.Collections;
using System.Diagnostics.CodeAnalysis;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase
{
  [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
  [DefaultMember("Item")]
  [ComImport]
  [Guid("E8BFE339-BF69-431B-9153-1FF0DEF8F613")]
  public interface IAecViewBlocks : IEnumerable
  {
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(0)]
    [return: MarshalAs(UnmanagedType.Interface)]
    [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
    AecViewBlock Item([In][MarshalAs(UnmanagedType.Struct)] object Index);

    /// <summary>
    /// Redeclared with new so that foreach over this interface goes through the custom marshaler,
    /// which wraps the native enumerator, rather than through the inherited IEnumerable member.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(-4)]
    [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
    [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
    new IEnumerator GetEnumerator();
  }
}
