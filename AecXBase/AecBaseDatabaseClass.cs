/*
 * Declares a COM-imported database class whose calls the runtime forwards to the COM object
 * registered under its GUID. It maps handles and object IDs to IDispatch objects, copies objects,
 * and takes an AcadDatabase through Init. It has no ComSourceInterfaces attribute and so declares
 * no events.
 */
namespace AecXBase
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using AXDBLib;

    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("E8BFE32E-BF69-431B-9153-1FF0DEF8F613"), ClassInterface(ClassInterfaceType.None)]
    public class AecBaseDatabaseClass : IAecBaseDatabase, AecBaseDatabase
    {
        /// <summary>
        /// The handle goes in as a BSTR, and the matching object comes back through IDispatch as a
        /// managed object.
        /// </summary>
        [DispId(0x12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public extern virtual object HandleToObject([In, MarshalAs(UnmanagedType.BStr)] string Handle);
        /// <summary>
        /// This variant takes a 32-bit int ID and is dispatched under DispId 0x4b (75), separately
        /// from ObjectIdToObject.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x4b)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public extern virtual object ObjectIdToObject32([In] int ObjectID);
        /// <summary>
        /// Owner and IdPairs are Optional, so callers can pass Type.Missing. IdPairs is a ref
        /// VARIANT that the server may read and replace, and the result is another VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(4)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public extern virtual object CopyObjects([In, MarshalAs(UnmanagedType.Struct)] object Objects, [Optional, In, MarshalAs(UnmanagedType.Struct)] object Owner, [Optional, In, Out, MarshalAs(UnmanagedType.Struct)] ref object IdPairs);
        /// <summary>
        /// The ComAliasName records the type library's LONG_PTR alias. The managed parameter is a
        /// 64-bit long.
        /// </summary>
        [DispId(0x13), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public extern virtual object ObjectIdToObject([In, ComAliasName("AXDBLib.LONG_PTR")] long ObjectID);
        /// <summary>
        /// FNonBrowsable hides Init from property browsers. It takes an AcadDatabase interface
        /// pointer.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable), DispId(0x10600), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public extern virtual void Init([In, MarshalAs(UnmanagedType.Interface)] AcadDatabase AcadDatabaseObject);
    }
}
