/*
 * Wraps a COM collection of AecLayoutNode objects for managed code and offers only Item lookup and
 * an enumerator, each forwarded by the runtime to the COM object. IEnumerable is not among its
 * bases, but foreach still works on a variable of this class type, because C# accepts any public
 * GetEnumerator method that returns IEnumerator.
 */
using System.Collections;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase
{
    [Guid("E8BFE348-BF69-431B-9153-1FF0DEF8F613")]
    [ClassInterface(ClassInterfaceType.None)]
    [DefaultMember("Item")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]
    public class AecLayoutCurveNodesClass : IAecLayoutCurveNodes, AecLayoutCurveNodes
    {
        /// <summary>
        /// Item is the default member at DispId 0 and takes its Index as a VARIANT.
        /// </summary>
        [DispId(0)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecLayoutNode Item([In][MarshalAs(UnmanagedType.Struct)] object Index);

        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
    }
}
