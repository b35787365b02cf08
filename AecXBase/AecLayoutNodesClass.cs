/*
 * Wrapper for a COM collection of AecLayoutNode objects whose members run in the COM object. Item
 * picks one node by a VARIANT index and GetEnumerator walks them all.
 */
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System.Reflection;
using System;

namespace AecXBase
{
    /// <summary>
    /// Listing System.Collections.IEnumerable below lets foreach bind directly to GetEnumerator on
    /// this class.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate), DefaultMember("Item"), ClassInterface(ClassInterfaceType.None), Guid("E8BFE34C-BF69-431B-9153-1FF0DEF8F613")]
    [ComImport()]
    public class AecLayoutNodesClass : IAecLayoutNodes, AecLayoutNodes, System.Collections.IEnumerable
    {
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0), MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        public virtual extern AecLayoutNode Item([In][MarshalAs(UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// The marshaler adapts the COM IEnumVARIANT to an IEnumerator.
        /// </summary>
        [DispId(-4), MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"
            )]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }
}
