/*
 * Declares the dual COM interface for a block reference object. It covers extended data and its
 * extension dictionary, editing operations that copy, move, array, mirror, rotate, scale or
 * transform the object, bounding-box and intersection queries, and anchor handling. Calls go
 * through the runtime callable wrapper into the native object. Points, matrices and array results
 * travel as VARIANTs, created objects come back as IDispatch references, and AecAnchor and
 * AcadDictionary pass as interface pointers.
 */
namespace AecXBase {
    using System.Runtime.InteropServices;
    using AXDBLib;

    /// <summary>
    /// The GUID is the IID the runtime asks for with QueryInterface when a COM object is cast to
    /// this interface. Changing it makes that cast fail even if every member still matches.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("E8BFE307-BF69-431B-9153-1FF0DEF8F613")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface IAecBlockRef : IAecGeo {
        
        /// <summary>
        /// AppName is passed in as a BSTR. The two out VARIANTs are filled by the callee and turned
        /// into managed objects by the wrapper. Their runtime types are set by the COM server, so
        /// callers must test or cast them before use.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1026)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetXData(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
                    string AppName, 
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    out object XDataType, 
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    out object XDataValue);
        
        /// <summary>
        /// SetXData takes the type and value VARIANTs in the same pairing that GetXData returns
        /// them. Unlike GetXData, it has no application-name argument.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1027)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SetXData(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    object XDataType, 
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    object XDataValue);
        
        /// <summary>
        /// Delete has no arguments and returns nothing. A failure reaches the caller only as an
        /// exception mapped from the HRESULT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1028)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Delete();
        
        /// <summary>
        /// The dictionary comes back as an interface pointer and is wrapped in a new runtime
        /// callable wrapper for AcadDictionary.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1033)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        AXDBLib.AcadDictionary GetExtensionDictionary();
        
        /// <summary>
        /// FHidden only hides Erase from type browsers; it can still be called by vtable or through
        /// DispId 1141. That id sits outside the consecutive 1285 to 1298 run used by the editing
        /// methods.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1141)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Erase();
        
        /// <summary>
        /// NumberOfObjects is a 32-bit int and AngleToFill a double, both passed by value.
        /// CenterPoint and the result are VARIANTs whose contents are set by the COM server. The
        /// caller must unpack the returned object before use.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1285)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object ArrayPolar(
                    [System.Runtime.InteropServices.InAttribute()]
                    int NumberOfObjects, 
                    [System.Runtime.InteropServices.InAttribute()]
                    double AngleToFill, 
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    object CenterPoint);
        
        /// <summary>
        /// The three counts and three distances are positional, in row, column, level order.
        /// Swapping DistBetweenRows and DistBetweenCols still compiles but silently exchanges the
        /// spacings. For example, rows 2, columns 3, levels 1 with distances 10 and 20 becomes
        /// distances 20 and 10.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1286)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object ArrayRectangular(
                    [System.Runtime.InteropServices.InAttribute()]
                    int NumberOfRows, 
                    [System.Runtime.InteropServices.InAttribute()]
                    int NumberOfColumns, 
                    [System.Runtime.InteropServices.InAttribute()]
                    int NumberOfLevels, 
                    [System.Runtime.InteropServices.InAttribute()]
                    double DistBetweenRows, 
                    [System.Runtime.InteropServices.InAttribute()]
                    double DistBetweenCols, 
                    [System.Runtime.InteropServices.InAttribute()]
                    double DistBetweenLevels);
        
        /// <summary>
        /// Without a MarshalAs attribute, a bool parameter on a COM interface method is marshalled
        /// as a VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1287)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Highlight(
                    [System.Runtime.InteropServices.InAttribute()]
                    bool HighlightFlag);
        
        /// <summary>
        /// Copy returns the new object as an IDispatch reference typed as object. Casting it to a
        /// specific interface triggers a QueryInterface for that interface's IID.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1288)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object Copy();
        
        /// <summary>
        /// FromPoint and ToPoint are both in-only VARIANTs. Their order decides the direction of
        /// the move, so swapping them reverses it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1289)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Move(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    object FromPoint, 
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    object ToPoint);
        
        /// <summary>
        /// The angle is a plain double. This declaration does not fix its unit, so callers must
        /// match what the COM server expects.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1290)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Rotate(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    object BasePoint, 
                    [System.Runtime.InteropServices.InAttribute()]
                    double RotationAngle);
        
        /// <summary>
        /// Rotate3D takes two VARIANT points before the angle. All three are positional, as in
        /// Rotate, which takes one point.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1291)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Rotate3D(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    object Point1, 
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    object Point2, 
                    [System.Runtime.InteropServices.InAttribute()]
                    double RotationAngle);
        
        /// <summary>
        /// Unlike Move and Rotate, Mirror returns an IDispatch reference, so each call hands the
        /// caller a new wrapped object to manage.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1292)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object Mirror(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    object Point1, 
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    object Point2);
        
        /// <summary>
        /// The lowercase parameter name point3 does not affect vtable binding. It matters only to
        /// C# callers who use named arguments.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1293)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object Mirror3D(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    object Point1, 
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    object Point2, 
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    object point3);
        
        /// <summary>
        /// ScaleFactor is passed by value as a double. The wrapper does not range-check it, so zero
        /// or negative values are left for the COM server to accept or reject by HRESULT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1294)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ScaleEntity(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    object BasePoint, 
                    [System.Runtime.InteropServices.InAttribute()]
                    double ScaleFactor);
        
        /// <summary>
        /// The matrix travels as a single VARIANT. The declaration does not constrain its shape, so
        /// a mismatched array is detected, if at all, by the server.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1295)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void TransformBy(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    object TransformationMatrix);
        
        /// <summary>
        /// Update takes no arguments, so it acts only on state already held by the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1296)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Update();
        
        /// <summary>
        /// Both corners are out-only VARIANTs, so callers pass uninitialised variables. Any
        /// previous contents are not sent to the server.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1297)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetBoundingBox(
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    out object MinPoint, 
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    out object MaxPoint);
        
        /// <summary>
        /// IntersectObject is typed as an IDispatch object, so any automation object compiles. The
        /// AcExtendOption enum is marshalled as its underlying integer value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1298)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object IntersectWith(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
                    object IntersectObject, 
                    [System.Runtime.InteropServices.InAttribute()]
                    AXDBLib.AcExtendOption option);
        
        /// <summary>
        /// GetAnchor begins a separate consecutive DispId run, 65795 to 65797, shared by the three
        /// anchor members.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65795)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        AecXBase.AecAnchor GetAnchor();
        
        /// <summary>
        /// The anchor is passed in as an interface pointer, so a managed AecAnchor must be a
        /// COM-visible object or a wrapper around one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65796)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AttachAnchor(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
                    AecXBase.AecAnchor AecAnchor);
        
        /// <summary>
        /// ReleaseAnchor takes no argument. Which anchor it acts on is decided by the COM object's
        /// own state, not by the caller.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65797)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ReleaseAnchor();
    }
}
