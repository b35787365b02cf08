/*
 * Defines three values that cross COM as plain integers: yes 0, no 1, by style 2.
 */
namespace AecXBase
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using AXDBLib;

    [Guid("E8BFD32C-BF69-431B-9153-1FF0DEF8F613")]
    public enum AecBoundSpacesType
    {
        aecBoundSpacesTypeYes = 0,
        aecBoundSpacesTypeNo = 1,
        aecBoundSpacesTypeByStyle = 2
    }
}
