#pragma warning disable 1591

namespace AecXBase
{
    /// <summary>
    /// Provides a collection (AecXBase) of the mass group definitions in the drawing.
    /// Each mass group definition object is represented by an AecMassGroup object.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [global::System.Runtime.InteropServices.Guid("E8BFE336-BF69-431B-9153-1FF0DEF8F613")]
    [global::System.Reflection.DefaultMember("Item")]
    [global::System.Runtime.InteropServices.ClassInterface(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.ComImport()]
    public class AecMassGroupsClass : AecXBase.IAecMassGroups, AecXBase.AecMassGroups, System.Collections.IEnumerable
    {
        
        /// <summary>
        /// Retrieves the mass group object at the specified index.
        /// </summary>
        /// <param name="Index">
        /// Index.
        /// Required.
        /// Variant.
        /// An integer index or string name.
        /// If the parameter is an integer, it specifies the index, which starts at 0. 
        /// If the parameter is a string value, it represents a particular mass group name. 
        /// </param>
        [global::System.Runtime.InteropServices.DispId(0)]
        [global::System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FNonBrowsable)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern AecXBase.AecMassGroup Item([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// Retrieves an enumerator object that is a valid collection.
        /// This method supports the For Each statement.
        /// </summary>
        /// <returns>
        /// Enumerator object.
        /// </returns>
        [global::System.Runtime.InteropServices.DispId(-4)]
        [global::System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FNonBrowsable)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomM" +
            "arshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }
}
