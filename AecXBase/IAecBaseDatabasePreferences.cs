/*
 * Declares the dual COM interface through which managed code reaches a COM object's database
 * preferences. Each call goes through the runtime callable wrapper into the native object. No
 * member sets PreserveSig, so a failing HRESULT is thrown as a managed exception rather than
 * returned.
 */
namespace AecXBase {
    using System.Runtime.InteropServices;
    using AXDBLib;

    /// <summary>
    /// ComImport with no InterfaceType attribute makes the runtime treat this as a dual interface.
    /// Its vtable slots follow IDispatch's methods in declaration order, so reordering members
    /// would bind calls to the wrong native function.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("E8BFE36B-BF69-431B-9153-1FF0DEF8F613")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface IAecBaseDatabasePreferences : IAecDatabasePreferences {
        
        /// <summary>
        /// FNonBrowsable only hides Init from property browsers. The AcadDatabase argument is
        /// passed as an interface pointer, not as a VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FNonBrowsable)]
        [System.Runtime.InteropServices.DispIdAttribute(73984)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Init(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
                    AXDBLib.AcadDatabase AcadDatabaseObject);
        
        /// <summary>
        /// Both conversion methods pass a double in and return a double by value. Any scaling is
        /// applied inside the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(74267)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        double ConvertToCurrentAreaDisplay(
                    [System.Runtime.InteropServices.InAttribute()]
                    double Area);
        
        [System.Runtime.InteropServices.DispIdAttribute(74268)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        double ConvertToCurrentVolumeDisplay(
                    [System.Runtime.InteropServices.InAttribute()]
                    double Volume);
        
        /// <summary>
        /// SaveAsDefault takes no arguments, so everything it stores comes from state already held
        /// by the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(74269)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SaveAsDefault();
    }
}
