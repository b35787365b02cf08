/*
 * Wraps a COM collection of AecLayerKey objects for managed code, and the runtime forwards each
 * extern method to the COM object. Callers fetch keys through Item, add one by name, and remove
 * one by integer position. Because the class implements IEnumerable, foreach iterates it through
 * the marshalled GetEnumerator.
 */
using System.Collections;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase
{
    /// <summary>
    /// There is no ComSourceInterfaces attribute, so unlike the key style collection this class
    /// exposes no events.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("E8BFE376-BF69-431B-9153-1FF0DEF8F613")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [DefaultMember("Item")]
    [ComImport]
    public class AecLayerKeysClass : IAecLayerKeys, AecLayerKeys, IEnumerable
    {
        [DispId(0)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecLayerKey Item([In][MarshalAs(UnmanagedType.Struct)] object Index);

        /// <summary>
        /// The enumerator marshaler converts the COM enumerator, which lets
        /// IEnumerable.GetEnumerator, and so foreach, work.
        /// </summary>
        [DispId(-4)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();

        [DispId(77826)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecLayerKey Add([In][MarshalAs(UnmanagedType.BStr)] string Name);

        /// <summary>
        /// Remove takes an int while Item takes a VARIANT, so removal needs a position rather than
        /// the name passed to Add.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(77827)]
        public virtual extern void Remove([In] int Index);
    }
}
