/*
 * Exposes a COM collection of display configurations to .NET as a runtime-callable wrapper. Every
 * method is an extern InternalCall stub, and the runtime forwards each call to the COM object by
 * its DispId: strings go as BSTRs, loose values as VARIANTs and objects as interface pointers.
 * Besides the members shared by database objects, it offers name-based lookup, add, rename,
 * remove, import from a file and foreach enumeration. Changes are reported back through the
 * Modified event.
 */
namespace AecXBase
{
    using AXDBLib;
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport with this Guid makes new create the COM class with that CLSID, which must be
    /// registered for creation to succeed. ComSourceInterfaces names the event interface whose
    /// connection point backs Modified. ClassInterfaceType.None means no class interface is
    /// generated, so members are reached through the listed interfaces.
    /// </summary>
    [ComImport, ComSourceInterfaces("AXDBLib.IAcadObjectEvents, Interop.AXDBLib, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null\0\0"), Guid("E8BFE3A2-BF69-431B-9153-1FF0DEF8F613"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class AecDisplayConfigurationsClass : IAecDisplayConfigurations, AecDisplayConfigurations, IAcadObjectEvents_Event
    {
        /// <summary>
        /// Both outputs come back as VARIANTs unwrapped to object, so their runtime types depend on
        /// what the COM side fills in; check them before casting.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x402)]
        public virtual extern void GetXData([MarshalAs(UnmanagedType.BStr), In] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x403)]
        public virtual extern void SetXData([MarshalAs(UnmanagedType.Struct), In] object XDataType, [MarshalAs(UnmanagedType.Struct), In] object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x404)]
        public virtual extern void Delete();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x409)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AcadDictionary GetExtensionDictionary();
        [DispId(0x475), MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Erase();
        /// <summary>
        /// DispId -4 is the standard new-enum id, and the custom marshaler turns the returned
        /// IEnumVARIANT into an IEnumerator so that foreach can walk the collection.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable), DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x10b01)]
        public virtual extern void Remove([MarshalAs(UnmanagedType.BStr), In] string Name);
        [DispId(0x10b02), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool Has([MarshalAs(UnmanagedType.BStr), In] string Name);
        [DispId(0x10b03), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Rename([MarshalAs(UnmanagedType.BStr), In] string OrigName, [MarshalAs(UnmanagedType.BStr), In] string NewName);
        /// <summary>
        /// DispId 0 marks Item as the default member. Index is passed as a VARIANT, so the .NET
        /// type of the argument decides the variant type the COM side receives.
        /// </summary>
        [DispId(0), MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecDisplayConfiguration Item([MarshalAs(UnmanagedType.Struct), In] object Index);
        [DispId(0x14100), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AecDisplayConfiguration Add([MarshalAs(UnmanagedType.BStr), In] string Name);
        /// <summary>
        /// FNonBrowsable hides Import and Add from object browsers, but both stay callable like any
        /// other member; the file name and configuration name both cross as BSTRs.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x14101), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        public virtual extern void Import([MarshalAs(UnmanagedType.BStr), In] string Filename, [MarshalAs(UnmanagedType.BStr), In] string DisplayConfigurationName);
        /// <summary>
        /// The event is extern; adding a handler subscribes this wrapper as a sink on the
        /// IAcadObjectEvents connection point declared on the class.
        /// </summary>
        public virtual extern event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
