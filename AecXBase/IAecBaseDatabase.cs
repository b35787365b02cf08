/*
 * Declares an imported dual COM interface, extending IAecDatabase, whose members take objects,
 * handle strings or numeric ids and return COM objects through a runtime callable wrapper. Strings
 * go as BSTRs and object parameters as VARIANTs. Results typed object come back either as VARIANT
 * values or as IDispatch pointers, and the caller must cast them. The declared member order fixes
 * the vtable slots that early-bound calls use.
 */
namespace AecXBase {
    using System.Runtime.InteropServices;
    using AXDBLib;

    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("E8BFE32D-BF69-431B-9153-1FF0DEF8F613")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface IAecBaseDatabase : IAecDatabase {
        
        /// <summary>
        /// Owner and IdPairs are marked optional, so C# callers may omit them and Type.Missing is
        /// sent in their place. IdPairs is passed by reference, so whatever the call writes back
        /// replaces the caller's value. The result returns as a VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object CopyObjects(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    object Objects, 
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OptionalAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    object Owner, 
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.OutAttribute()]
                    [System.Runtime.InteropServices.OptionalAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    ref object IdPairs);
        
        /// <summary>
        /// The handle string goes as a BSTR. The result is an IDispatch pointer typed as object and
        /// must be cast to the expected interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object HandleToObject(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
                    string Handle);
        
        /// <summary>
        /// ComAliasName records the type-library type LONG_PTR. The parameter is a 64-bit long, so
        /// an id such as 4294967296 fits here but not in the 32-bit form below.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object ObjectIdToObject(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.ComAliasNameAttribute("AXDBLib.LONG_PTR")]
                    long ObjectID);
        
        /// <summary>
        /// Takes a 32-bit int whose largest value is 2147483647; larger ids can only be passed to
        /// ObjectIdToObject.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(75)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object ObjectIdToObject32(
                    [System.Runtime.InteropServices.InAttribute()]
                    int ObjectID);
        
        /// <summary>
        /// FNonBrowsable keeps Init out of property browsers without blocking calls. The
        /// AcadDatabase is passed as a COM interface pointer.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FNonBrowsable)]
        [System.Runtime.InteropServices.DispIdAttribute(67072)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Init(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
                    AXDBLib.AcadDatabase AcadDatabaseObject);
    }
}
