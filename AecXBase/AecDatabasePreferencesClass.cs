/*
 * Wraps the COM database-preferences object. The only member declared here is Init, which binds
 * the wrapper to an AXDBLib.AcadDatabase and is forwarded to the native object like every extern
 * in these wrappers.
 */
#pragma warning disable 1591

using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase {
    #region AecDatabasePreferencesClass
    /// <summary>
    /// The CoClass AecDatabasePreferences.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("E8BFE36A-BF69-431B-9153-1FF0DEF8F613")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class AecDatabasePreferencesClass : AecXBase.IAecDatabasePreferences, AecXBase.AecDatabasePreferences {
        
        /// <summary>
        /// DispId 73984 is the number that late-bound IDispatch callers use to reach this member.
        /// Changing it would send their calls elsewhere.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(73984)]
        public virtual extern void Init([In()] [MarshalAs(UnmanagedType.Interface)] AXDBLib.AcadDatabase AcadDatabaseObject);
    }
    #endregion
}

#pragma warning restore 1591
