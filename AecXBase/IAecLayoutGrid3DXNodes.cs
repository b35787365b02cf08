/*
 * Declares a node collection interface that derives from IAecLayoutGrid3DNodes. It redeclares Item
 * and GetEnumerator with the same DispIds so that they fill this interface's own vtable slots,
 * while hiding the inherited C# declarations.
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
	[Guid("E8BFE35F-BF69-431B-9153-1FF0DEF8F613")]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
	[ComImport]
	public interface IAecLayoutGrid3DXNodes : IAecLayoutGrid3DNodes
	{
		[DispId(0)]
		[TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		AecLayoutNode Item([MarshalAs(UnmanagedType.Struct), In] object Index);

		/// <summary>
		/// DispId -4 is the enumerator slot. The custom marshaler adapts the native variant
		/// enumerator to IEnumerator.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-4)]
		[TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef = typeof(EnumeratorToEnumVariantMarshaler))]
		IEnumerator GetEnumerator();
	}
}
