/*
 * Declares IAecDatabase, a dual COM interface extending AXDBLib.IAcadDatabase with object copying,
 * lookups from a handle string or an object ID, and an Init method that takes an AcadDatabase.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase
{
    [Guid("E8BFE333-BF69-431B-9153-1FF0DEF8F613")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [ComImport]
    public interface IAecDatabase : AXDBLib.IAcadDatabase
    {
        /// <summary>
        /// Owner and IdPairs are optional. IdPairs is passed by reference, so the COM side can both
        /// read it and write it back as a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object CopyObjects([In][MarshalAs(UnmanagedType.Struct)] object Objects, [In][MarshalAs(UnmanagedType.Struct)][Optional] object Owner, [In][Out][MarshalAs(UnmanagedType.Struct)][Optional] ref object IdPairs);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(18)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object HandleToObject([In][MarshalAs(UnmanagedType.BStr)] string Handle);

        /// <summary>
        /// ObjectID is a 64-bit long aliased to LONG_PTR, while ObjectIdToObject32 below takes a
        /// 32-bit int. Both return the object as untyped IDispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(19)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object ObjectIdToObject([In][ComAliasName("AXDBLib.LONG_PTR")] long ObjectID);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(75)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object ObjectIdToObject32([In] int ObjectID);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(67072)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        void Init([In][MarshalAs(UnmanagedType.Interface)] AXDBLib.AcadDatabase AcadDatabaseObject);
    }
}
