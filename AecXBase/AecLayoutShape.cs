/*
 * Lists layout shapes with implicit values 0, 1 and 2; COM passes these as integers, so keep the
 * order.
 */
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System.Reflection;
using System;

namespace AecXBase
{
    [Guid("E8BFD30A-BF69-431B-9153-1FF0DEF8F613")]
    public enum AecLayoutShape
    {
        aecLayoutShapeRectangular,
        aecLayoutShapeRadial,
        aecLayoutShapeCustom
    }
}
