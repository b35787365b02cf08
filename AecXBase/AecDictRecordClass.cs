/*
 * Wraps a COM dictionary record. It offers extended-data read and write, Delete and Erase, access
 * to the extension dictionary, and a Modified event, and each of these forwards to the native
 * object. ComSourceInterfaces names AXDBLib.IAcadObjectEvents as the event source, and that is
 * what lets Modified handlers be connected through COM.
 */
#pragma warning disable 1591

using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase {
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
        
        /// <summary>
        /// Type codes and values go in as two VARIANTs, forming the same pair that GetXData
        /// returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1027)]
        public virtual extern void SetXData([In()] [MarshalAs(UnmanagedType.Struct)] object XDataType, [In()] [MarshalAs(UnmanagedType.Struct)] object XDataValue);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1028)]
        public virtual extern void Delete();
        
        /// <summary>
        /// Returns the record's extension dictionary as a typed AXDBLib interface, not as a
        /// late-bound object.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1033)]
        public virtual extern AXDBLib.AcadDictionary GetExtensionDictionary();
        
        /// <summary>
        /// AppName selects which application's extended data is read. The type codes and values
        /// come back as two VARIANT out parameters.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1026)]
        public virtual extern void GetXData([In()] [MarshalAs(UnmanagedType.BStr)] string AppName, [Out()] [MarshalAs(UnmanagedType.Struct)] out object XDataType, [Out()] [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        
        /// <summary>
        /// Erase is hidden from type-library browsers, while Delete under DispId 1028 stays
        /// visible. Both remain callable from .NET.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1141)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Erase();
        /// <summary>
        /// The add and remove accessors are extern, so subscribing and unsubscribing go through the
        /// IAcadObjectEvents source interface.
        /// </summary>
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
    #endregion
}

#pragma warning restore 1591
