/*
 * Declares a read-only COM collection of AecMassGroup objects. It can be indexed through Item or
 * walked with foreach, and calls are forwarded to the native object.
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
	[Guid("E8BFE335-BF69-431B-9153-1FF0DEF8F613")]
	[DefaultMember("Item")]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
	public interface IAecMassGroups : System.Collections.IEnumerable
	{
		[DispId(0)]
		[TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
		[return: MarshalAs(UnmanagedType.Interface)]
		AecMassGroup Item([In][MarshalAs(UnmanagedType.Struct)] object Index);

		/// <summary>
		/// Dispatch id -4 is the COM enumerator. The custom marshaler converts IEnumVARIANT into
		/// the IEnumerator that IEnumerable requires.
		/// </summary>
		[DispId(-4)]
		[TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		System.Collections.IEnumerator GetEnumerator();
	}
}
