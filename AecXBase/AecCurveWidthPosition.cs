/*
 * Lists the left, center and right width positions of a curve as integers 0, 1 and 2. Renumbering
 * them would change what the native side receives for each name.
 */
#pragma warning disable 1591

using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AecXBase {
    #region AecCurveWidthPosition
    /// <summary>
    /// The enum AecCurveWidthPosition .
    /// </summary>
    /// <guid>{E8BFD31A-BF69-431B-9153-1FF0DEF8F613}</guid>
    [Guid("E8BFD31A-BF69-431B-9153-1FF0DEF8F613")]
    public enum AecCurveWidthPosition : int {
        aecCurveWidthPositionLeft = 0,
        aecCurveWidthPositionCenter = 1,
        aecCurveWidthPositionRight = 2,
    }
    #endregion
}

#pragma warning restore 1591
