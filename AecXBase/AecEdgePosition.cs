/*
 * Lists the start, center and end edge positions as values 0, 1 and 2 on the default int
 * underlying type.
 */
namespace AecXBase
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    using System.Collections;
    using System.Reflection;
    using AXDBLib;

    [Guid("E8BFD318-BF69-431B-9153-1FF0DEF8F613")]
    public enum AecEdgePosition
    {
        aecEdgePositionStart = 0,
        aecEdgePositionCenter = 1,
        aecEdgePositionEnd = 2,
    }
}
