/*
 * Declares the COM collection interface for a two-dimensional grid's nodes. It offers indexed
 * lookup of AecLayoutNode objects and a foreach-compatible enumerator, both forwarded to the
 * native object.
 */
using System;
using System.Collections;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.CustomMarshalers;

namespace AecXBase
{
	[DefaultMember("Item")]
	[Guid("E8BFE34F-BF69-431B-9153-1FF0DEF8F613")]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
	[ComImport]
	public interface IAecLayoutGrid2DNodes : IAecLayoutNodes
	{
		[DispId(0)]
		[TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		AecLayoutNode Item([In][MarshalAs(UnmanagedType.Struct)] object Index);

		/// <summary>
		/// DispId -4 is the standard enumerator slot. The custom marshaler wraps the native variant
		/// enumerator as an IEnumerator so that foreach works.
		/// </summary>
		[DispId(-4)]
		[TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef = typeof(EnumeratorToEnumVariantMarshaler))]
		IEnumerator GetEnumerator();
	}
}
