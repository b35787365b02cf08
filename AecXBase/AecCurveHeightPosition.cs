/*
 * Lists the bottom, center and top height positions of a curve as 32-bit integers 0, 1 and 2. COM
 * callers pass these numbers, so the explicit values carry the meaning and the member order does
 * not.
 */
#pragma warning disable 1591

using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase {
    #region AecCurveHeightPosition
    /// <summary>
    /// The enum AecCurveHeightPosition .
    /// </summary>
    /// <guid>{E8BFD31C-BF69-431B-9153-1FF0DEF8F613}</guid>
    [Guid("E8BFD31C-BF69-431B-9153-1FF0DEF8F613")]
    public enum AecCurveHeightPosition : int {
        aecCurveHeightPositionBottom = 0,
        aecCurveHeightPositionCenter = 1,
        aecCurveHeightPositionTop = 2,
    }
    #endregion
}

#pragma warning restore 1591
