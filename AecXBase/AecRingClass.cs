/*
 * Wraps a COM ring object for managed code: creating the class activates the COM coclass named by
 * its Guid, and each method has no managed body, so the runtime forwards every call to that
 * object.
 */
namespace AecXBase
{
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices.CustomMarshalers;
    using System;

    [ClassInterface(ClassInterfaceType.None), Guid("E8BFE340-BF69-431B-9153-1FF0DEF8F613"), TypeLibType(TypeLibTypeFlags.FCanCreate), ComImport]
    public class AecRingClass : IAecRing, AecRing
    {
        /// <summary>
        /// CopyFrom and Contains receive the other ring as a COM interface pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x13504)]
        public virtual extern void CopyFrom([In, MarshalAs(UnmanagedType.Interface)] AecRing AecRing);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x13505)]
        public virtual extern void Clear();
        [DispId(0x13506), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool Contains([In, MarshalAs(UnmanagedType.Interface)] AecRing AecRing);
        /// <summary>
        /// Points is marshaled as a VARIANT, so whatever object is passed is converted to one
        /// before the call reaches COM.
        /// </summary>
        [DispId(0x13507), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void FromPoints([In, MarshalAs(UnmanagedType.Struct)] object Points);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x13508)]
        public virtual extern void FromPolyline([In, MarshalAs(UnmanagedType.Interface)] AXDBLib.AcadPolyline AcadPolyline);
    }
}
