/*
 * View directions as integers shared with COM, from top at zero to model at six; keep the numbers
 * stable because COM sees only them.
 */
namespace AecXBase
{
    using System.Runtime.InteropServices;
    using System;

    [Guid("E8BFD320-BF69-431B-9153-1FF0DEF8F613")]
    public enum AecViewDirection
    {
        aecViewDirectionBack = 5,
        aecViewDirectionBottom = 1,
        aecViewDirectionFront = 4,
        aecViewDirectionLeft = 2,
        aecViewDirectionModel = 6,
        aecViewDirectionRight = 3,
        aecViewDirectionTop = 0
    }
}
