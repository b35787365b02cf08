/*
 * Declares a hidden callback interface that derives only from IUnknown, so it has no dispatch ids
 * and is called purely through its vtable. The vtable follows declaration order, so the three
 * members must not be reordered. Each takes uint flag words or VARIANT keys, and
 * GetPropertyControl hands back a raw IUnknown that the caller must query for a usable interface.
 */
using System;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase
{
  [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
  [TypeLibType(TypeLibTypeFlags.FHidden)]
  [ComImport]
  [Guid("E8BFE39D-BF69-431B-9153-1FF0DEF8F613")]
  public interface IAecPropertyInspectorEvents
  {
    [MethodImpl(MethodImplOptions.InternalCall)]
    void Rebuild([In] uint dwFlags);

    [MethodImpl(MethodImplOptions.InternalCall)]
    void RefreshControl(
      [In][MarshalAs(UnmanagedType.Struct)] object var,
      [In] uint dwFlags);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.IUnknown)]
    object GetPropertyControl(
      [In][MarshalAs(UnmanagedType.Struct)] object var);
  }
}
