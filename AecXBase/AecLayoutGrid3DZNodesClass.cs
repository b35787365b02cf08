/*
 * Wrapper for a COM collection of AecLayoutNode objects. Its extern InternalCall members are
 * dispatched by the runtime to the COM object: Item fetches by index and GetEnumerator iterates.
 */
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System.Reflection;
using System;

namespace AecXBase
{
    /// <summary>
    /// ClassInterfaceType.None stops the runtime from generating a class interface, so callers go
    /// through the listed interfaces.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("E8BFE368-BF69-431B-9153-1FF0DEF8F613"), ClassInterface(ClassInterfaceType.None), DefaultMember("Item")]
    [ComImport()]
    public class AecLayoutGrid3DZNodesClass : IAecLayoutGrid3DZNodes, AecLayoutGrid3DZNodes
    {
        [DispId(0), MethodImpl(MethodImplOptions.InternalCall),
        TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecLayoutNode Item([In][MarshalAs(UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// DispId -4 is the COM new-enum slot that foreach relies on.
        /// </summary>
        [DispId(-4), MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"
            )]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }
}
