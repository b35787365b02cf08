/*
 * Declares the COM collection of view block definitions. Add and Remove both take an AcadBlock
 * interface rather than a name or index. Item reads by VARIANT index under dispatch id 0, which
 * DefaultMember makes the default access. GetEnumerator bridges the native enumerator to foreach
 * through the custom marshaler.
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
  [Guid("E8BFE3BD-BF69-431B-9153-1FF0DEF8F613")]
  public interface IAecViewBlockDefs : IEnumerable
  {
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(0)]
    [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
    [return: MarshalAs(UnmanagedType.Interface)]
    AecViewBlockDef Item([In][MarshalAs(UnmanagedType.Struct)] object Index);

    /// <summary>
    /// The attribute order here differs from the other collections, which has no effect on
    /// marshaling. Dispatch id -4 still marks the standard new-enum member.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
    [DispId(-4)]
    [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
    new IEnumerator GetEnumerator();

    /// <summary>
    /// Add and Remove both take the block object itself, so a caller holding only a block name must
    /// first obtain the AcadBlock. Add hands back the AecViewBlockDef as a typed interface.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(85762)]
    [return: MarshalAs(UnmanagedType.Interface)]
    AecViewBlockDef Add(
      [In][MarshalAs(UnmanagedType.Interface)] AXDBLib.AcadBlock Block);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(85763)]
    void Remove([In][MarshalAs(UnmanagedType.Interface)] AXDBLib.AcadBlock Block);
  }
}
