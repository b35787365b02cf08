/*
 * Declares the COM interface of a mass element style record, limited to extended data, the
 * extension dictionary, and Delete and Erase, all run by the native object.
 */
using System;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Security;
using AXDBLib;

namespace AecXBase
{
	/// <summary>
	/// Declared in dual form, so the five members take vtable slots in the order shown.
	/// </summary>
	[ComImport]
	[Guid("E8BFE397-BF69-431B-9153-1FF0DEF8F613")]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
	public interface IAecMassElementStyle : IAecDictRecord
	{
		[DispId(1026)]
		void GetXData([In][MarshalAs(UnmanagedType.BStr)] string AppName, [Out][MarshalAs(UnmanagedType.Struct)] out object XDataType, [Out][MarshalAs(UnmanagedType.Struct)] out object XDataValue);

		[DispId(1027)]
		void SetXData([In][MarshalAs(UnmanagedType.Struct)] object XDataType, [In][MarshalAs(UnmanagedType.Struct)] object XDataValue);

		[DispId(1028)]
		void Delete();

		[DispId(1033)]
		[return: MarshalAs(UnmanagedType.Interface)]
		AcadDictionary GetExtensionDictionary();

		[DispId(1141)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		void Erase();
	}
}
