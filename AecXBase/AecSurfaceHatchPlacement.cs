/*
 * Integer values for surface hatch placements; COM receives only these integers, so they must not
 * be renumbered, even though they are declared out of order.
 */
namespace AecXBase
{
    using System.Runtime.InteropServices;
    using System;

    [Guid("E8BFD328-BF69-431B-9153-1FF0DEF8F613")]
    public enum AecSurfaceHatchPlacement
    {
        aecSurfaceHatchPlacementBack = 6,
        aecSurfaceHatchPlacementBottom = 2,
        aecSurfaceHatchPlacementFront = 5,
        aecSurfaceHatchPlacementLeft = 4,
        aecSurfaceHatchPlacementRight = 3,
        aecSurfaceHatchPlacementTop = 1
    }
}
