/*
 * Declares the dual COM interface for a three-dimensional layout grid. It derives from
 * IAecVolumeLayoutTool but otherwise lists the same members, with the same DispIds, as
 * IAecLayoutGrid2D. Each InternalCall member maps to a native vtable slot in declaration order, so
 * the members must keep this sequence even where attribute order differs. Geometry and XData pass
 * as VARIANT objects that the compiler cannot check. Entity editing, anchor handling and node
 * queries all go straight to the native object, with no managed state in between.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using AXDBLib;

namespace AecXBase
{
	/// <summary>
	/// The Guid differs from the two-dimensional grid's, so a native object is castable here only
	/// if it implements this interface.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
	[Guid("E8BFE31F-BF69-431B-9153-1FF0DEF8F613")]
	[ComImport]
	public interface IAecLayoutGrid3D : IAecVolumeLayoutTool
	{
		/// <summary>
		/// GetXData fills two VARIANT out parameters, the type codes and values for AppName.
		/// SetXData takes the same pair back.
		/// </summary>
		[DispId(1026)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void GetXData([In][MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);

		[DispId(1027)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void SetXData([MarshalAs(UnmanagedType.Struct), In] object XDataType, [MarshalAs(UnmanagedType.Struct), In] object XDataValue);

		[DispId(1028)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Delete();

		[DispId(1033)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		AcadDictionary GetExtensionDictionary();

		/// <summary>
		/// Erase is hidden from browsers by FHidden but is still a live vtable slot with DispId
		/// 1141.
		/// </summary>
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1141)]
		void Erase();

		[DispId(1285)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object ArrayPolar([In] int NumberOfObjects, [In] double AngleToFill, [MarshalAs(UnmanagedType.Struct), In] object CenterPoint);

		[DispId(1286)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object ArrayRectangular([In] int NumberOfRows, [In] int NumberOfColumns, [In] int NumberOfLevels, [In] double DistBetweenRows, [In] double DistBetweenCols, [In] double DistBetweenLevels);

		[DispId(1287)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Highlight([In] bool HighlightFlag);

		/// <summary>
		/// Copy returns IDispatch, so the copy is late-bound until the caller casts it.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1288)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object Copy();

		[DispId(1289)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Move([MarshalAs(UnmanagedType.Struct), In] object FromPoint, [MarshalAs(UnmanagedType.Struct), In] object ToPoint);

		[DispId(1290)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Rotate([MarshalAs(UnmanagedType.Struct), In] object BasePoint, [In] double RotationAngle);

		[DispId(1291)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Rotate3D([MarshalAs(UnmanagedType.Struct), In] object Point1, [MarshalAs(UnmanagedType.Struct), In] object Point2, [In] double RotationAngle);

		[DispId(1292)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object Mirror([MarshalAs(UnmanagedType.Struct), In] object Point1, [MarshalAs(UnmanagedType.Struct), In] object Point2);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1293)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object Mirror3D([MarshalAs(UnmanagedType.Struct), In] object Point1, [MarshalAs(UnmanagedType.Struct), In] object Point2, [MarshalAs(UnmanagedType.Struct), In] object point3);

		[DispId(1294)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void ScaleEntity([MarshalAs(UnmanagedType.Struct), In] object BasePoint, [In] double ScaleFactor);

		[DispId(1295)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void TransformBy([MarshalAs(UnmanagedType.Struct), In] object TransformationMatrix);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1296)]
		void Update();

		[DispId(1297)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void GetBoundingBox([MarshalAs(UnmanagedType.Struct)] out object MinPoint, [MarshalAs(UnmanagedType.Struct)] out object MaxPoint);

		/// <summary>
		/// IntersectWith takes the other object as IDispatch plus an AcExtendOption value, and
		/// returns its result as an untyped VARIANT.
		/// </summary>
		[DispId(1298)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object IntersectWith([MarshalAs(UnmanagedType.IDispatch), In] object IntersectObject, [In] AcExtendOption option);

		/// <summary>
		/// GetAnchor, AttachAnchor and ReleaseAnchor exchange AecAnchor as a COM interface. Their
		/// DispIds share the 657xx range used by the two-dimensional grid.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65795)]
		[return: MarshalAs(UnmanagedType.Interface)]
		AecAnchor GetAnchor();

		[DispId(65796)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void AttachAnchor([In][MarshalAs(UnmanagedType.Interface)] AecAnchor AecAnchor);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65797)]
		void ReleaseAnchor();

		/// <summary>
		/// The int returned by ClosestNode has the same type as the Node argument of NodeLocation,
		/// which returns a VARIANT.
		/// </summary>
		[DispId(67328)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int ClosestNode([MarshalAs(UnmanagedType.Struct), In] object Point);

		[DispId(67329)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object NodeLocation([In] int Node);
	}
}
