/*
 * Declares a node collection interface that derives from IAecLayoutGrid2DNodes. It redeclares Item
 * and GetEnumerator with the same DispIds, which gives them slots in this interface's own vtable
 * and hides the inherited declarations in C#.
 */
using System;
using System.Collections;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.CustomMarshalers;

namespace AecXBase
{
	[Guid("E8BFE353-BF69-431B-9153-1FF0DEF8F613")]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
	[DefaultMember("Item")]
	[ComImport]
	public interface IAecLayoutGrid2DXNodes : IAecLayoutGrid2DNodes
	{
		/// <summary>
		/// Index is a VARIANT, so the COM server decides which index kinds it accepts. DispId 0
		/// makes Item the default member for late-bound callers.
		/// </summary>
		[TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
		[DispId(0)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		AecLayoutNode Item([In][MarshalAs(UnmanagedType.Struct)] object Index);

		[TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef = typeof(EnumeratorToEnumVariantMarshaler))]
		IEnumerator GetEnumerator();
	}
}
