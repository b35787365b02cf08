/*
 * Mapping choices passed to COM as integers; default mapping is zero, which is also what an unset
 * enum field holds.
 */
namespace AecXBase
{
    using System.Runtime.InteropServices;
    using System;

    [Guid("E8BFD326-BF69-431B-9153-1FF0DEF8F613")]
    public enum AecSurfaceMappingType
    {
        aecSurfaceMappingTypeAsSurfaceHatch = 2,
        aecSurfaceMappingTypeDefaultMapping = 0,
        aecSurfaceMappingTypeFaceMapping = 1
    }
}
