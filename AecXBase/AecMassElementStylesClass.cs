/*
 * Gives managed callers the named collection of mass element styles held by a COM object. It
 * shares the object-level calls with the single style class and adds name-based removal, a
 * membership test, renaming, indexed lookup and creation, plus enumeration for foreach. Item and
 * Add return AecMassElementStyle references, the type whose class holds the per-style calls.
 */
namespace AecXBase
{
    using System;
    using System.Collections;
    using System.Diagnostics.CodeAnalysis;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using AXDBLib;

    /// <summary>
    /// DefaultMember("Item") makes Item the default member for late-bound callers, matching
    /// dispatch id 0 on Item below.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null\0\0"), Guid("E8BFE39A-BF69-431B-9153-1FF0DEF8F613"), DefaultMember("Item")]
    public class AecMassElementStylesClass : IAecMassElementStyles, AecMassElementStyles, IAcadObjectEvents_Event
    {
        // Methods
        [DispId(0x402), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetXData([In, MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        [DispId(0x403), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetXData([MarshalAs(UnmanagedType.Struct), In] object XDataType, [MarshalAs(UnmanagedType.Struct), In] object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x404)]
        public virtual extern void Delete();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x409)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AcadDictionary GetExtensionDictionary();
        [DispId(0x475), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Erase();
        /// <summary>
        /// DispId -4 marks the COM new-enum member. The marshaller converts the returned
        /// IEnumVARIANT into an IEnumerator for foreach.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// Remove, Has and Rename use the same dispatch ids, 0x10b01 to 0x10b03, as the mask block
        /// style collection, so code calling by dispatch id can treat both collections alike for
        /// these calls.
        /// </summary>
        [DispId(0x10b01), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove([MarshalAs(UnmanagedType.BStr), In] string Name);
        [DispId(0x10b02), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool Has([In, MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// OrigName picks the existing entry and NewName is what it becomes; both go over as BSTRs.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x10b03)]
        public virtual extern void Rename([MarshalAs(UnmanagedType.BStr), In] string OrigName, [In, MarshalAs(UnmanagedType.BStr)] string NewName);
        /// <summary>
        /// Index goes over as a VARIANT, so the caller may pass a name or a number. The COM object
        /// decides how each one is resolved.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecMassElementStyle Item([MarshalAs(UnmanagedType.Struct), In] object Index);
        /// <summary>
        /// Unlike the shared collection calls, Add has a dispatch id specific to this collection:
        /// 0x13e00 here against 0x12400 for mask block styles.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x13e00), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecMassElementStyle Add([MarshalAs(UnmanagedType.BStr), In] string Name);
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
