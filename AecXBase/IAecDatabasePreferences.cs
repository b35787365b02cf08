/*
 * Declares IAecDatabasePreferences, a dual COM interface that adds to
 * AXDBLib.IAcadDatabasePreferences only an Init method taking an AcadDatabase, marked
 * FNonBrowsable to keep it out of browsers.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase
{
    [Guid("E8BFE369-BF69-431B-9153-1FF0DEF8F613")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [ComImport]
    public interface IAecDatabasePreferences : AXDBLib.IAcadDatabasePreferences
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(73984)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        void Init([In][MarshalAs(UnmanagedType.Interface)] AXDBLib.AcadDatabase AcadDatabaseObject);
    }
}
