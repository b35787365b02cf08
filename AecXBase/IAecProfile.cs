/*
 * Declares the COM dual interface for a profile. A profile can be cleared, scaled separately along
 * X and Y, and combined with another profile through copy, add, subtract and intersect calls.
 */
namespace AecXBase
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Has no base interface, so after the IDispatch methods of a dual interface its vtable holds
    /// only these six methods, in declared order.
    /// </summary>
    [ComImport, Guid("E8BFE343-BF69-431B-9153-1FF0DEF8F613"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IAecProfile
    {
        /// <summary>
        /// Each combining call takes the other profile as an interface pointer, not as IDispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(79622)]
        void CopyFrom([In, MarshalAs(UnmanagedType.Interface)] AecProfile AecProfile);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(79624)]
        void Clear();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(79625)]
        void ScaleXY([In] double xScale, [In] double yScale);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(79632)]
        void Add([In, MarshalAs(UnmanagedType.Interface)] AecProfile AecProfile);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(79633)]
        void Subtract([In, MarshalAs(UnmanagedType.Interface)] AecProfile AecProfile);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(79634)]
        void Intersect([In, MarshalAs(UnmanagedType.Interface)] AecProfile AecProfile);
    }
}
