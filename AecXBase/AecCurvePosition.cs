/*
 * Lists the start, middle and end curve positions as integers 0 to 2. The values are fixed
 * explicitly because COM callers exchange the numbers, not the names.
 */
#pragma warning disable 1591

using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase {
    #region AecCurvePosition
    /// <summary>
    /// The enum AecCurvePosition .
    /// </summary>
    /// <guid>{E8BFD302-BF69-431B-9153-1FF0DEF8F613}</guid>
    [Guid("E8BFD302-BF69-431B-9153-1FF0DEF8F613")]
    public enum AecCurvePosition : int {
        aecCurvePositionStart = 0,
        aecCurvePositionMiddle = 1,
        aecCurvePositionEnd = 2,
    }
    #endregion
}

#pragma warning restore 1591
