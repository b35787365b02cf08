/*
 * Shadow options as integers shared with COM; the numbers cross the boundary, not the declaration
 * order.
 */
namespace AecXBase
{
    using System.Runtime.InteropServices;
    using System;

    [Guid("E8BFD32E-BF69-431B-9153-1FF0DEF8F613")]
    public enum AecShadowDisplayTypes
    {
        aecCastAndReceiveShadows = 0,
        aecCastShadows = 1,
        aecIgnoreShadows = 3,
        aecReceiveShadows = 2
    }
}
