namespace AecXBase
{
    using System;
    using System.Collections;
    using System.Diagnostics.CodeAnalysis;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.CustomMarshalers;
    using System.Security;

    /// <summary>
    /// Class AecLayoutGrid3DNodesClass
    /// </summary>
    [ComImport, ClassInterface((short) 0), Guid("E8BFE35C-BF69-431B-9153-1FF0DEF8F613"), TypeLibType((short) 2), DefaultMember("Item")]
    public class AecLayoutGrid3DNodesClass : IAecLayoutGrid3DNodes, AecLayoutGrid3DNodes
    {
        // Methods
        /// <summary>
        /// Item method.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0), TypeLibFunc(0x400)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecLayoutNode Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// GetEnumerator method.
        /// </summary>
        [DispId(-4), TypeLibFunc(0x400), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef=typeof(EnumeratorToEnumVariantMarshaler))]
        public virtual extern IEnumerator GetEnumerator();
    }
}
