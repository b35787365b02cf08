/*
 * Wraps a COM layout tool that acts as a drawing entity. The runtime forwards each extern call,
 * passing points, matrices and array results as VARIANTs and other objects as interface or
 * IDispatch pointers. Besides the generic object and entity operations it has anchor handling and
 * two node queries. Modified is wired to the COM object's IAcadObjectEvents source.
 */
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System.Reflection;
using System;

namespace AecXBase
{
    /// <summary>
    /// The source-interface string is a null-separated list that ends in two nulls, and it names
    /// the events interface that Modified hooks into.
    /// </summary>
    [ComImport(), ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null\0\0"), 
    ClassInterface(ClassInterfaceType.None), Guid("E8BFE314-BF69-431B-9153-1FF0DEF8F613")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class AecLayoutToolClass : IAecLayoutTool, AecLayoutTool, IAcadObjectEvents_Event
    {
        /// <summary>
        /// AppName selects whose extended data to read; the COM object fills both out VARIANTs, and
        /// the caller must cast them.
        /// </summary>
        [DispId(0x402), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetXData([In][MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);

        [DispId(0x403), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetXData([In][MarshalAs(UnmanagedType.Struct)] object XDataType, [In][MarshalAs(UnmanagedType.Struct)] object XDataValue);

        
        [DispId(0x404), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Delete();
        
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x409), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern AXDBLib.AcadDictionary GetExtensionDictionary();
        
        /// <summary>
        /// FHidden hides Erase from type-library browsers, but it stays callable.
        /// </summary>
        [DispId(0x475), MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Erase();
        

        /// <summary>
        /// CenterPoint travels as a VARIANT, and the result comes back as a single VARIANT that the
        /// caller must cast.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x505), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern object ArrayPolar([In] int NumberOfObjects, [In] double AngleToFill, [In][MarshalAs(UnmanagedType.Struct)]  object CenterPoint);

        /// <summary>
        /// Counts go as ints and spacings as doubles; the result is again one VARIANT.
        /// </summary>
        [DispId(0x506), MethodImpl(MethodImplOptions.InternalCall)]
        [ return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object ArrayRectangular([In] int NumberOfRows, [In] int NumberOfColumns, [In] int NumberOfLevels, [In] double DistBetweenRows, [In] double DistBetweenCols, [In] double DistBetweenLevels);

        [DispId(0x507), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Highlight([In] bool HighlightFlag);

        /// <summary>
        /// The result is a raw IDispatch object, so callers cast it to the interface they need.
        /// </summary>
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(0x508), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern object Copy();

        [ DispId(0x509), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Move([In][MarshalAs(UnmanagedType.Struct)] object FromPoint, [In][MarshalAs(UnmanagedType.Struct)] object ToPoint);
        
        [DispId(0x50a), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Rotate([In][MarshalAs(UnmanagedType.Struct)]  object BasePoint, [In] double RotationAngle);

        [DispId(0x50b), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Rotate3D([In][MarshalAs(UnmanagedType.Struct)]  object Point1, [In][MarshalAs(UnmanagedType.Struct)]  object Point2, [In] double RotationAngle);

        /// <summary>
        /// Mirror and Mirror3D both return their result as IDispatch, which callers cast.
        /// </summary>
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(0x50c), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern object Mirror([In][MarshalAs(UnmanagedType.Struct)] object Point1, [In][MarshalAs(UnmanagedType.Struct)]  object Point2);

        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(0x50d), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern object Mirror3D([In][MarshalAs(UnmanagedType.Struct)]  object Point1, [In][MarshalAs(UnmanagedType.Struct)]  object Point2, [In][MarshalAs(UnmanagedType.Struct)]  object point3);

        [DispId(0x50e), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ScaleEntity([In][MarshalAs(UnmanagedType.Struct)]  object BasePoint, [In] double ScaleFactor);

        /// <summary>
        /// The matrix is passed as a single VARIANT.
        /// </summary>
        [DispId(0x50f), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void TransformBy([In][MarshalAs(UnmanagedType.Struct)]  object TransformationMatrix);

        
        [DispId(0x510), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Update();
        
        
        /// <summary>
        /// Both corners come back through out VARIANTs rather than as a return value.
        /// </summary>
        [DispId(0x511), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetBoundingBox([MarshalAs(UnmanagedType.Struct)]  out object MinPoint, [MarshalAs(UnmanagedType.Struct)]  out object MaxPoint);

        /// <summary>
        /// IntersectObject goes as IDispatch, so any COM object fits; option is the AXDBLib extend
        /// enum, and the result returns as a VARIANT.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x512), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern object IntersectWith([In][MarshalAs(UnmanagedType.IDispatch)] object IntersectObject, [In] AXDBLib.AcExtendOption option);
        
        /// <summary>
        /// GetAnchor, AttachAnchor and ReleaseAnchor exchange AecAnchor as COM interface pointers.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x10103), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern AecAnchor GetAnchor();
        
        [DispId(0x10104), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AttachAnchor([In][MarshalAs(UnmanagedType.Interface)] AecAnchor AecAnchor);
        
        [DispId(0x10105), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ReleaseAnchor();
        
        /// <summary>
        /// Takes a point as a VARIANT and returns an int; NodeLocation takes an int node and
        /// returns a location VARIANT.
        /// </summary>
        [DispId(0x10700), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int ClosestNode([In][MarshalAs(UnmanagedType.Struct)] object Point);
        
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x10701), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern object NodeLocation([In] int Node);
        /// <summary>
        /// An extern event, so the runtime routes adding or removing a handler to the COM event
        /// source.
        /// </summary>
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
