/*
 * Gives managed code a COM-imported handle on a named collection of AecLayerKeyStyle objects, plus
 * the common object members (extended data, deletion, extension dictionary) and a Modified event.
 * Every method is extern, so the runtime forwards each call to the underlying COM object,
 * marshalling strings as BSTR and object arguments as VARIANT. Has, Add, Rename and Remove work by
 * string name, Item takes a VARIANT index, and foreach walks the collection through GetEnumerator.
 */
using System.Collections;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using AXDBLib;

namespace AecXBase
{
    /// <summary>
    /// The Guid acts as the CLSID, so new AecLayerKeyStylesClass() asks COM to create the object.
    /// DefaultMember marks Item as the default member, matching its DispId 0.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("E8BFE37A-BF69-431B-9153-1FF0DEF8F613")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null\0\0")]
    [DefaultMember("Item")]
    [ComImport]
    public class AecLayerKeyStylesClass : IAecLayerKeyStyles, AecLayerKeyStyles, IAcadObjectEvents_Event
    {
        /// <summary>
        /// AppName selects which extended data is read, and both results come back through out
        /// VARIANTs typed object, so callers must cast them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1026)]
        public virtual extern void GetXData([In][MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);

        /// <summary>
        /// The type and value VARIANTs are passed together as a pair in one call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1027)]
        public virtual extern void SetXData([In][MarshalAs(UnmanagedType.Struct)] object XDataType, [In][MarshalAs(UnmanagedType.Struct)] object XDataValue);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1028)]
        public virtual extern void Delete();

        [DispId(1033)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AcadDictionary GetExtensionDictionary();

        [DispId(1141)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Erase();

        /// <summary>
        /// DispId -4 is the standard enumeration id, and the custom marshaler wraps the returned
        /// COM enumerator as an IEnumerator so that foreach works; items arrive typed as object.
        /// </summary>
        [DispId(-4)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(68353)]
        public virtual extern void Remove([In][MarshalAs(UnmanagedType.BStr)] string Name);

        /// <summary>
        /// Has answers with a bool. A failing HRESULT from Remove, Rename or Add arrives instead as
        /// a COMException.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(68354)]
        public virtual extern bool Has([In][MarshalAs(UnmanagedType.BStr)] string Name);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(68355)]
        public virtual extern void Rename([In][MarshalAs(UnmanagedType.BStr)] string OrigName, [In][MarshalAs(UnmanagedType.BStr)] string NewName);

        /// <summary>
        /// Because Index is a VARIANT, it can carry any key type the COM side accepts. As the
        /// default member, Item is what late-bound callers reach when they index without naming a
        /// method.
        /// </summary>
        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecLayerKeyStyle Item([In][MarshalAs(UnmanagedType.Struct)] object Index);

        /// <summary>
        /// The new style comes back as an AecLayerKeyStyle interface reference, the same type that
        /// Item yields.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(75520)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecLayerKeyStyle Add([In][MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// Handlers attach through the IAcadObjectEvents connection point named on the class.
        /// </summary>
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
