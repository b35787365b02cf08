/*
 * Declares a second node collection interface that derives from IAecLayoutGrid2DNodes. Like its
 * sibling, it redeclares Item and GetEnumerator with identical DispIds so that they occupy this
 * interface's own vtable slots.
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
	[Guid("E8BFE357-BF69-431B-9153-1FF0DEF8F613")]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
	[ComImport]
	public interface IAecLayoutGrid2DYNodes : IAecLayoutGrid2DNodes
	{
		[TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
		[DispId(0)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		AecLayoutNode Item([In][MarshalAs(UnmanagedType.Struct)] object Index);

		/// <summary>
		/// Enumeration goes through the DispId -4 slot. EnumeratorToEnumVariantMarshaler turns the
		/// native enumerator into an IEnumerator.
		/// </summary>
		[TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
		[DispId(-4)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef = typeof(EnumeratorToEnumVariantMarshaler))]
		IEnumerator GetEnumerator();
	}
}
