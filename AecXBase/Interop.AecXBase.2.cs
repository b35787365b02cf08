#pragma warning disable 1591

using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase {
    #region AecClipVolResClass
    /// <summary>
    /// The CoClass AecClipVolRes.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("E8BFE324-BF69-431B-9153-1FF0DEF8F613")]
    [ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKe" +
        "yToken=null\0\0")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class AecClipVolResClass : AecXBase.IAecClipVolRes, AecXBase.AecClipVolRes, AecXBase.IAcadObjectEvents_Event {
        
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1033)]
        public virtual extern AXDBLib.AcadDictionary GetExtensionDictionary();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(65796)]
        public virtual extern void AttachAnchor([In()] [MarshalAs(UnmanagedType.Interface)] AecXBase.AecAnchor AecAnchor);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1027)]
        public virtual extern void SetXData([In()] [MarshalAs(UnmanagedType.Struct)] object XDataType, [In()] [MarshalAs(UnmanagedType.Struct)] object XDataValue);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1291)]
        public virtual extern void Rotate3D([In()] [MarshalAs(UnmanagedType.Struct)] object Point1, [In()] [MarshalAs(UnmanagedType.Struct)] object Point2, [In()] double RotationAngle);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1297)]
        public virtual extern void GetBoundingBox([Out()] [MarshalAs(UnmanagedType.Struct)] out object MinPoint, [Out()] [MarshalAs(UnmanagedType.Struct)] out object MaxPoint);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1141)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Erase();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1289)]
        public virtual extern void Move([In()] [MarshalAs(UnmanagedType.Struct)] object FromPoint, [In()] [MarshalAs(UnmanagedType.Struct)] object ToPoint);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1026)]
        public virtual extern void GetXData([In()] [MarshalAs(UnmanagedType.BStr)] string AppName, [Out()] [MarshalAs(UnmanagedType.Struct)] out object XDataType, [Out()] [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1286)]
        public virtual extern object ArrayRectangular([In()] int NumberOfRows, [In()] int NumberOfColumns, [In()] int NumberOfLevels, [In()] double DistBetweenRows, [In()] double DistBetweenCols, [In()] double DistBetweenLevels);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1293)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Mirror3D([In()] [MarshalAs(UnmanagedType.Struct)] object Point1, [In()] [MarshalAs(UnmanagedType.Struct)] object Point2, [In()] [MarshalAs(UnmanagedType.Struct)] object point3);
        
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1288)]
        public virtual extern object Copy();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1028)]
        public virtual extern void Delete();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1294)]
        public virtual extern void ScaleEntity([In()] [MarshalAs(UnmanagedType.Struct)] object BasePoint, [In()] double ScaleFactor);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1287)]
        public virtual extern void Highlight([In()] bool HighlightFlag);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1296)]
        public virtual extern void Update();
        
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1298)]
        public virtual extern object IntersectWith([In()] [MarshalAs(UnmanagedType.IDispatch)] object IntersectObject, [In()] AXDBLib.AcExtendOption option);
        
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1285)]
        public virtual extern object ArrayPolar([In()] int NumberOfObjects, [In()] double AngleToFill, [In()] [MarshalAs(UnmanagedType.Struct)] object CenterPoint);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1295)]
        public virtual extern void TransformBy([In()] [MarshalAs(UnmanagedType.Struct)] object TransformationMatrix);
        
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(65795)]
        public virtual extern AecXBase.AecAnchor GetAnchor();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(65797)]
        public virtual extern void ReleaseAnchor();
        
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1292)]
        public virtual extern object Mirror([In()] [MarshalAs(UnmanagedType.Struct)] object Point1, [In()] [MarshalAs(UnmanagedType.Struct)] object Point2);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1290)]
        public virtual extern void Rotate([In()] [MarshalAs(UnmanagedType.Struct)] object BasePoint, [In()] double RotationAngle);
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
    #endregion
    
    #region AecCurveHeightPosition
    /// <summary>
    /// The enum AecCurveHeightPosition .
    /// </summary>
    /// <guid>{E8BFD31C-BF69-431B-9153-1FF0DEF8F613}</guid>
    [Guid("E8BFD31C-BF69-431B-9153-1FF0DEF8F613")]
    public enum AecCurveHeightPosition : int {
        aecCurveHeightPositionBottom = 0,
        aecCurveHeightPositionCenter = 1,
        aecCurveHeightPositionTop = 2,
    }
    #endregion
    
    #region AecCurvePosition
    /// <summary>
    /// The enum AecCurvePosition .
    /// </summary>
    /// <guid>{E8BFD302-BF69-431B-9153-1FF0DEF8F613}</guid>
    [Guid("E8BFD302-BF69-431B-9153-1FF0DEF8F613")]
    public enum AecCurvePosition : int {
        aecCurvePositionStart = 0,
        aecCurvePositionMiddle = 1,
        aecCurvePositionEnd = 2,
    }
    #endregion
    
    #region AecCurveWidthPosition
    /// <summary>
    /// The enum AecCurveWidthPosition .
    /// </summary>
    /// <guid>{E8BFD31A-BF69-431B-9153-1FF0DEF8F613}</guid>
    [Guid("E8BFD31A-BF69-431B-9153-1FF0DEF8F613")]
    public enum AecCurveWidthPosition : int {
        aecCurveWidthPositionLeft = 0,
        aecCurveWidthPositionCenter = 1,
        aecCurveWidthPositionRight = 2,
    }
    #endregion
    
    #region AecDatabaseClass
    /// <summary>
    /// The CoClass AecDatabase.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("E8BFE334-BF69-431B-9153-1FF0DEF8F613")]
    [ComImport()]
    public class AecDatabaseClass : AecXBase.IAecDatabase, AecXBase.AecDatabase {
        
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(19)]
        public virtual extern object ObjectIdToObject([In()] [ComAliasName("AXDBLib.LONG_PTR")] long ObjectID);
        
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern object CopyObjects([In()] [MarshalAs(UnmanagedType.Struct)] object Objects, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object Owner, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object IdPairs);
        
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(18)]
        public virtual extern object HandleToObject([In()] [MarshalAs(UnmanagedType.BStr)] string Handle);
        
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(75)]
        public virtual extern object ObjectIdToObject32([In()] int ObjectID);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(67072)]
        public virtual extern void Init([In()] [MarshalAs(UnmanagedType.Interface)] AXDBLib.AcadDatabase AcadDatabaseObject);
    }
    #endregion
    
    #region AecDatabasePreferencesClass
    /// <summary>
    /// The CoClass AecDatabasePreferences.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("E8BFE36A-BF69-431B-9153-1FF0DEF8F613")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class AecDatabasePreferencesClass : AecXBase.IAecDatabasePreferences, AecXBase.AecDatabasePreferences {
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(73984)]
        public virtual extern void Init([In()] [MarshalAs(UnmanagedType.Interface)] AXDBLib.AcadDatabase AcadDatabaseObject);
    }
    #endregion
    
    #region AecDictRecordClass
    /// <summary>
    /// The CoClass AecDictRecord.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("E8BFE326-BF69-431B-9153-1FF0DEF8F613")]
    [ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKe" +
        "yToken=null\0\0")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class AecDictRecordClass : AecXBase.IAecDictRecord, AecXBase.AecDictRecord, AecXBase.IAcadObjectEvents_Event {
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1027)]
        public virtual extern void SetXData([In()] [MarshalAs(UnmanagedType.Struct)] object XDataType, [In()] [MarshalAs(UnmanagedType.Struct)] object XDataValue);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1028)]
        public virtual extern void Delete();
        
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1033)]
        public virtual extern AXDBLib.AcadDictionary GetExtensionDictionary();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1026)]
        public virtual extern void GetXData([In()] [MarshalAs(UnmanagedType.BStr)] string AppName, [Out()] [MarshalAs(UnmanagedType.Struct)] out object XDataType, [Out()] [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1141)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Erase();
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
    #endregion
    
    #region AecDictionaryClass
    /// <summary>
    /// The CoClass AecDictionary.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("E8BFE32C-BF69-431B-9153-1FF0DEF8F613")]
    [ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKe" +
        "yToken=null\0\0")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class AecDictionaryClass : AecXBase.IAecDictionary, AecXBase.AecDictionary, AecXBase.IAcadObjectEvents_Event, System.Collections.IEnumerable {
        
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1033)]
        public virtual extern AXDBLib.AcadDictionary GetExtensionDictionary();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1027)]
        public virtual extern void SetXData([In()] [MarshalAs(UnmanagedType.Struct)] object XDataType, [In()] [MarshalAs(UnmanagedType.Struct)] object XDataValue);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(68354)]
        public virtual extern bool Has([In()] [MarshalAs(UnmanagedType.BStr)] string Name);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1141)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Erase();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1026)]
        public virtual extern void GetXData([In()] [MarshalAs(UnmanagedType.BStr)] string AppName, [Out()] [MarshalAs(UnmanagedType.Struct)] out object XDataType, [Out()] [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(68355)]
        public virtual extern void Rename([In()] [MarshalAs(UnmanagedType.BStr)] string OrigName, [In()] [MarshalAs(UnmanagedType.BStr)] string NewName);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(68353)]
        public virtual extern void Remove([In()] [MarshalAs(UnmanagedType.BStr)] string Name);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1028)]
        public virtual extern void Delete();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler" +
            ", CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d" +
            "50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
    #endregion
    
    #region AecDisplayComponentsClass
    /// <summary>
    /// The CoClass AecDisplayComponents.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("E8BFE3AE-BF69-431B-9153-1FF0DEF8F613")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [DefaultMember("Item")]
    [ComImport()]
    public class AecDisplayComponentsClass : AecXBase.IAecDisplayComponents, AecXBase.AecDisplayComponents, System.Collections.IEnumerable {
        
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler" +
            ", CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d" +
            "50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(-4)]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
        
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(0)]
        public virtual extern AecXBase.AecDisplayComponent Item([In()] [MarshalAs(UnmanagedType.Struct)] object Index);
    }
    #endregion
    
    #region AecDisplayConfigurationClass
    /// <summary>
    /// The CoClass AecDisplayConfiguration.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("E8BFE3A0-BF69-431B-9153-1FF0DEF8F613")]
    [ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKe" +
        "yToken=null\0\0")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class AecDisplayConfigurationClass : AecXBase.IAecDisplayConfiguration, AecXBase.AecDisplayConfiguration, AecXBase.IAcadObjectEvents_Event {
        
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1033)]
        public virtual extern AXDBLib.AcadDictionary GetExtensionDictionary();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1027)]
        public virtual extern void SetXData([In()] [MarshalAs(UnmanagedType.Struct)] object XDataType, [In()] [MarshalAs(UnmanagedType.Struct)] object XDataValue);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1028)]
        public virtual extern void Delete();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1026)]
        public virtual extern void GetXData([In()] [MarshalAs(UnmanagedType.BStr)] string AppName, [Out()] [MarshalAs(UnmanagedType.Struct)] out object XDataType, [Out()] [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1141)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Erase();
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
    #endregion
}

#pragma warning restore 1591
