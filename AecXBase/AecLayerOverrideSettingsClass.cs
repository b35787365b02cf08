/*
 * Exposes a COM collection of AecLayerOverrideSetting objects with lookup and enumeration only,
 * since it has no Add or Remove. The runtime forwards each extern call to the COM object.
 */
using System.Collections;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase
{
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("E8BFE372-BF69-431B-9153-1FF0DEF8F613")]
    [DefaultMember("Item")]
    [ComImport]
    public class AecLayerOverrideSettingsClass : IAecLayerOverrideSettings, AecLayerOverrideSettings, IEnumerable
    {
        /// <summary>
        /// Item carries DispId 0 and is the DefaultMember, so late-bound indexing reaches it. Index
        /// is passed as a VARIANT.
        /// </summary>
        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecLayerOverrideSetting Item([In][MarshalAs(UnmanagedType.Struct)] object Index);

        /// <summary>
        /// The EnumeratorToEnumVariantMarshaler turns the COM enumerator into an IEnumerator, and
        /// that IEnumerator supplies IEnumerable and foreach with their items.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
    }
}
