/*
 * Lists fixed view directions that cross COM as 32-bit values; callers receive the numbers, not
 * declaration order, so none may be renumbered.
 */
namespace AecXBase
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.InteropServices;

    [Guid("E8BFD322-BF69-431B-9153-1FF0DEF8F613")]
    public enum AecFixedViewDirection
    {
        aecFixedViewDirectionBack = 5,
        aecFixedViewDirectionBottom = 1,
        aecFixedViewDirectionFront = 4,
        aecFixedViewDirectionLeft = 2,
        aecFixedViewDirectionRight = 3,
        aecFixedViewDirectionTop = 0,
        aecFixedViewDirectionViewport = 6
    }
}
