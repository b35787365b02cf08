/*
 * Declares the COM dual interface through which managed code reaches a profile style record. The
 * runtime forwards each call to the native object, with strings passed as BSTRs and the extended
 * data passed in and out as VARIANTs. It extends IAecDictRecord and redeclares the extended-data,
 * delete, extension-dictionary and hidden erase members under fixed dispatch ids.
 */
using System;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase
{
  [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
  [ComImport]
  [Guid("E8BFE33B-BF69-431B-9153-1FF0DEF8F613")]
  public interface IAecProfileStyle : IAecDictRecord
  {
    /// <summary>
    /// XDataType and XDataValue come back as untyped VARIANTs, so callers must unwrap them. A
    /// failing HRESULT surfaces as a COMException before either out value is usable.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(1026)]
    void GetXData(
      [In][MarshalAs(UnmanagedType.BStr)] string AppName,
      [MarshalAs(UnmanagedType.Struct)] out object XDataType,
      [MarshalAs(UnmanagedType.Struct)] out object XDataValue);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(1027)]
    void SetXData(
      [In][MarshalAs(UnmanagedType.Struct)] object XDataType,
      [In][MarshalAs(UnmanagedType.Struct)] object XDataValue);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(1028)]
    void Delete();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(1033)]
    [return: MarshalAs(UnmanagedType.Interface)]
    AXDBLib.AcadDictionary GetExtensionDictionary();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(1141)]
    [TypeLibFunc(TypeLibFuncFlags.FHidden)]
    void Erase();
  }
}
