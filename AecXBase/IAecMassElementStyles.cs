/*
 * Declares a COM collection of AecMassElementStyle records keyed by name. It supports Has, Item,
 * Add, Rename, Remove and foreach enumeration, after the redeclared base members that fill the
 * first vtable slots.
 */
using System;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Security;
using AXDBLib;

namespace AecXBase
{
	[ComImport]
	[Guid("E8BFE399-BF69-431B-9153-1FF0DEF8F613")]
	[DefaultMember("Item")]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
	public interface IAecMassElementStyles : IAecDictionary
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

		/// <summary>
		/// Dispatch id -4 is the COM enumerator. The custom marshaler turns the native IEnumVARIANT
		/// into an IEnumerator.
		/// </summary>
		[DispId(-4)]
		[TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		System.Collections.IEnumerator GetEnumerator();

		[DispId(68353)]
		void Remove([In][MarshalAs(UnmanagedType.BStr)] string Name);

		/// <summary>
		/// The bool is marshalled as VARIANT_BOOL and lets callers test a name before Item or Add.
		/// </summary>
		[DispId(68354)]
		bool Has([In][MarshalAs(UnmanagedType.BStr)] string Name);

		[DispId(68355)]
		void Rename([In][MarshalAs(UnmanagedType.BStr)] string OrigName, [In][MarshalAs(UnmanagedType.BStr)] string NewName);

		/// <summary>
		/// Index is sent as a VARIANT. Dispatch id 0 together with DefaultMember makes this the
		/// default member for late-bound indexing.
		/// </summary>
		[DispId(0)]
		[TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
		[return: MarshalAs(UnmanagedType.Interface)]
		AecMassElementStyle Item([In][MarshalAs(UnmanagedType.Struct)] object Index);

		/// <summary>
		/// Creates a record under Name and returns it as an interface.
		/// </summary>
		[DispId(81408)]
		[TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
		[return: MarshalAs(UnmanagedType.Interface)]
		AecMassElementStyle Add([In][MarshalAs(UnmanagedType.BStr)] string Name);
	}
}
