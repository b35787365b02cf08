/*
 * Lets .NET code call a database object created through COM. Every member is an extern marked
 * InternalCall, so each call is forwarded to the native object and this class keeps no state of
 * its own. The lookups turn an object id or a handle string into an IDispatch object, and
 * CopyObjects duplicates a set of objects. Init binds the wrapper to an AXDBLib.AcadDatabase and
 * is hidden from browsing.
 */
#pragma warning disable 1591

using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase {
    #region AecDatabaseClass
    /// <summary>
    /// The CoClass AecDatabase.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("E8BFE334-BF69-431B-9153-1FF0DEF8F613")]
    [ComImport()]
    public class AecDatabaseClass : AecXBase.IAecDatabase, AecXBase.AecDatabase {
        
        /// <summary>
        /// The id is declared as the LONG_PTR alias and carried as a 64-bit long. The result
        /// arrives as IDispatch, so the caller must cast it to the interface it expects.
        /// </summary>
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(19)]
        public virtual extern object ObjectIdToObject([In()] [ComAliasName("AXDBLib.LONG_PTR")] long ObjectID);
        
        /// <summary>
        /// Objects and Owner travel as VARIANTs, and Owner and IdPairs are optional. IdPairs is
        /// in-out by ref, so the caller's variable can be overwritten with whatever the native side
        /// writes back.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern object CopyObjects([In()] [MarshalAs(UnmanagedType.Struct)] object Objects, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object Owner, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object IdPairs);
        
        /// <summary>
        /// The handle travels as a BSTR. Any check of its format is done by the native object, not
        /// by this signature.
        /// </summary>
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(18)]
        public virtual extern object HandleToObject([In()] [MarshalAs(UnmanagedType.BStr)] string Handle);
        
        /// <summary>
        /// This is the 32-bit id counterpart of ObjectIdToObject, reached under its own DispId 75.
        /// </summary>
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(75)]
        public virtual extern object ObjectIdToObject32([In()] int ObjectID);
        
        /// <summary>
        /// Takes the database as a COM interface pointer. The FNonBrowsable flag hides it from
        /// type-library browsers, but it is still callable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(67072)]
        public virtual extern void Init([In()] [MarshalAs(UnmanagedType.Interface)] AXDBLib.AcadDatabase AcadDatabaseObject);
    }
    #endregion
}

#pragma warning restore 1591
