/*
 * Declares the COM dual interface for a ring: copying from another ring, clearing, testing
 * containment of another ring, and rebuilding from a VARIANT of points or from a polyline. It
 * inherits no other interface, so only these five members are reachable through it.
 */
using System;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase
{
  [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
  [ComImport]
  [Guid("E8BFE33F-BF69-431B-9153-1FF0DEF8F613")]
  public interface IAecRing
  {
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(79108)]
    void CopyFrom([In][MarshalAs(UnmanagedType.Interface)] AecRing AecRing);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(79109)]
    void Clear();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(79110)]
    bool Contains([In][MarshalAs(UnmanagedType.Interface)] AecRing AecRing);

    /// <summary>
    /// Points arrives as a VARIANT, so the shape of the point data is checked by the native side at
    /// run time, not by the compiler.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(79111)]
    void FromPoints([In][MarshalAs(UnmanagedType.Struct)] object Points);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(79112)]
    void FromPolyline(
      [In][MarshalAs(UnmanagedType.Interface)] AXDBLib.AcadPolyline AcadPolyline);
  }
}
