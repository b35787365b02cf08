/*
 * Declares a COM-imported block-reference class that lets managed code create and operate on an
 * AecBlockRef object held by a COM server. Each member carries MethodCodeType.Runtime and has no
 * managed body, so the runtime forwards every call to the COM object registered under the class
 * GUID. Points, matrices and array results cross as VARIANTs, copied objects return through
 * IDispatch, and anchor calls pass AecAnchor interface pointers. Modified is raised through the
 * AXDBLib object-events source interface.
 */
namespace AecXBase
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using AXDBLib;

    /// <summary>
    /// new AecBlockRefClass() activates this CLSID. ClassInterfaceType.None means calls go through
    /// IAecBlockRef, AecBlockRef or the event interface, so the order of members here does not set
    /// their dispatch IDs.
    /// </summary>
    [ComImport, Guid("E8BFE308-BF69-431B-9153-1FF0DEF8F613"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null\0\0")]
    public class AecBlockRefClass : IAecBlockRef, AecBlockRef, IAcadObjectEvents_Event
    {
        /// <summary>
        /// The anchor comes back as an AecAnchor interface pointer under DispId 0x10103 (65795).
        /// </summary>
        [DispId(0x10103), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual AecAnchor GetAnchor();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x402)]
        public extern virtual void GetXData([In, MarshalAs(UnmanagedType.BStr)] string AppName, [Out, MarshalAs(UnmanagedType.Struct)] out object XDataType, [Out, MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        /// <summary>
        /// The anchor is passed as an interface pointer under DispId 0x10104 (65796), between
        /// GetAnchor and ReleaseAnchor.
        /// </summary>
        [DispId(0x10104), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public extern virtual void AttachAnchor([In, MarshalAs(UnmanagedType.Interface)] AecAnchor AecAnchor);
        /// <summary>
        /// ReleaseAnchor takes no arguments and is dispatched under 0x10105 (65797).
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x10105)]
        public extern virtual void ReleaseAnchor();
        /// <summary>
        /// Update takes no arguments; any effect depends on the COM server.
        /// </summary>
        [DispId(0x510), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public extern virtual void Update();
        /// <summary>
        /// The matrix crosses as a single VARIANT, so its layout is defined by the COM server, not
        /// by this signature.
        /// </summary>
        [DispId(0x50f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public extern virtual void TransformBy([In, MarshalAs(UnmanagedType.Struct)] object TransformationMatrix);
        /// <summary>
        /// With no MarshalAs, the bool argument marshals as VARIANT_BOOL on this COM import.
        /// </summary>
        [DispId(0x507), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public extern virtual void Highlight([In] bool HighlightFlag);
        [DispId(0x50a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public extern virtual void Rotate([In, MarshalAs(UnmanagedType.Struct)] object BasePoint, [In] double RotationAngle);
        /// <summary>
        /// The three points go in as VARIANTs, and the result returns through IDispatch as a
        /// managed object to be cast by the caller.
        /// </summary>
        [DispId(0x50d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public extern virtual object Mirror3D([In, MarshalAs(UnmanagedType.Struct)] object Point1, [In, MarshalAs(UnmanagedType.Struct)] object Point2, [In, MarshalAs(UnmanagedType.Struct)] object point3);
        /// <summary>
        /// Delete uses DispId 0x404, distinct from the hidden Erase at 0x475.
        /// </summary>
        [DispId(0x404), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public extern virtual void Delete();
        /// <summary>
        /// The three counts are 32-bit ints and the three distances are doubles. The result is a
        /// VARIANT that the runtime unwraps to a managed object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x506)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public extern virtual object ArrayRectangular([In] int NumberOfRows, [In] int NumberOfColumns, [In] int NumberOfLevels, [In] double DistBetweenRows, [In] double DistBetweenCols, [In] double DistBetweenLevels);
        [DispId(0x508), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public extern virtual object Copy();
        [DispId(0x50c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public extern virtual object Mirror([In, MarshalAs(UnmanagedType.Struct)] object Point1, [In, MarshalAs(UnmanagedType.Struct)] object Point2);
        /// <summary>
        /// NumberOfObjects is a 32-bit int, AngleToFill a double, and CenterPoint a VARIANT. The
        /// result returns as a VARIANT.
        /// </summary>
        [DispId(0x505), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public extern virtual object ArrayPolar([In] int NumberOfObjects, [In] double AngleToFill, [In, MarshalAs(UnmanagedType.Struct)] object CenterPoint);
        [DispId(0x50b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public extern virtual void Rotate3D([In, MarshalAs(UnmanagedType.Struct)] object Point1, [In, MarshalAs(UnmanagedType.Struct)] object Point2, [In] double RotationAngle);
        [DispId(0x409), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual AcadDictionary GetExtensionDictionary();
        /// <summary>
        /// IntersectObject must expose IDispatch, and the AcExtendOption value crosses as its
        /// integer. The result comes back as a VARIANT.
        /// </summary>
        [DispId(0x512), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public extern virtual object IntersectWith([In, MarshalAs(UnmanagedType.IDispatch)] object IntersectObject, [In] AcExtendOption option);
        [DispId(0x50e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public extern virtual void ScaleEntity([In, MarshalAs(UnmanagedType.Struct)] object BasePoint, [In] double ScaleFactor);
        /// <summary>
        /// MinPoint and MaxPoint are out VARIANTs filled by the COM server in a single call.
        /// </summary>
        [DispId(0x511), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public extern virtual void GetBoundingBox([Out, MarshalAs(UnmanagedType.Struct)] out object MinPoint, [Out, MarshalAs(UnmanagedType.Struct)] out object MaxPoint);
        /// <summary>
        /// FHidden keeps Erase out of type-library browsers, but it stays callable through DispId
        /// 0x475.
        /// </summary>
        [DispId(0x475), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public extern virtual void Erase();
        [DispId(0x509), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public extern virtual void Move([In, MarshalAs(UnmanagedType.Struct)] object FromPoint, [In, MarshalAs(UnmanagedType.Struct)] object ToPoint);
        /// <summary>
        /// XDataType and XDataValue are input-only VARIANTs, paired with GetXData at 0x402.
        /// </summary>
        [DispId(0x403), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public extern virtual void SetXData([In, MarshalAs(UnmanagedType.Struct)] object XDataType, [In, MarshalAs(UnmanagedType.Struct)] object XDataValue);
        /// <summary>
        /// Adding the first handler connects a sink to the object's IAcadObjectEvents connection
        /// point.
        /// </summary>
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
