/*
 * Declares a dual COM interface, imported by GUID, that extends IAecAnchorEntToLayoutNode. A
 * runtime callable wrapper carries each call to the native object, marshalling strings as BSTRs
 * and object arguments as VARIANTs. Every member repeats one of IAecAnchorEntToLayoutNode under
 * the same DispId. The sequence of declarations defines the vtable layout, so a reordered member
 * would make early-bound calls reach a different method.
 */
namespace AecXBase {
    using System.Runtime.InteropServices;
    using AXDBLib;

    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("E8BFE38D-BF69-431B-9153-1FF0DEF8F613")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface IAecAnchorLeadEntToNode : IAecAnchorEntToLayoutNode {
        
        /// <summary>
        /// AppName crosses as a BSTR. The two out values come back as VARIANTs converted to
        /// objects, so callers must cast them after checking their types.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1026)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetXData(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
                    string AppName, 
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    out object XDataType, 
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    out object XDataValue);
        
        /// <summary>
        /// Both parameters are packed into VARIANTs; an array argument becomes a SAFEARRAY.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1027)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SetXData(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    object XDataType, 
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
                    object XDataValue);
        
        /// <summary>
        /// A failure HRESULT from the native object is raised as a .NET exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1028)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Delete();
        
        /// <summary>
        /// The interface pointer returned is exposed as AcadDictionary.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1033)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        AXDBLib.AcadDictionary GetExtensionDictionary();
        
        /// <summary>
        /// FHidden only hides Erase from browsing tools; it remains callable.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1141)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Erase();
        
        /// <summary>
        /// AecGeo is marshalled as an interface pointer instead of a VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(80129)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AttachEntity(
                    [System.Runtime.InteropServices.InAttribute()]
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
                    AecXBase.AecGeo AecGeo);
    }
}
