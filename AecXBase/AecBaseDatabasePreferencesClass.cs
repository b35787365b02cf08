/*
 * Declares a COM-imported preferences class whose calls the runtime forwards to the COM object
 * registered under its GUID. Init takes an AcadDatabase interface pointer. The two conversion
 * methods pass a double in and return a double by value.
 */
namespace AecXBase
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using AXDBLib;

    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("E8BFE36C-BF69-431B-9153-1FF0DEF8F613")]
    public class AecBaseDatabasePreferencesClass : IAecBaseDatabasePreferences, AecBaseDatabasePreferences
    {
        /// <summary>
        /// Init is non-browsable and receives an AcadDatabase interface pointer under DispId
        /// 0x12100.
        /// </summary>
        [DispId(0x12100), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        public extern virtual void Init([In, MarshalAs(UnmanagedType.Interface)] AcadDatabase AcadDatabaseObject);
        /// <summary>
        /// The volume goes in as a double and a double comes back; the conversion itself is done by
        /// the COM server.
        /// </summary>
        [DispId(0x1221c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public extern virtual double ConvertToCurrentVolumeDisplay([In] double Volume);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x1221d)]
        public extern virtual void SaveAsDefault();
        /// <summary>
        /// The area goes in as a double and the converted double comes back; the COM server
        /// performs the work.
        /// </summary>
        [DispId(0x1221b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public extern virtual double ConvertToCurrentAreaDisplay([In] double Area);
    }
}
