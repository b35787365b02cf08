/*
 * Enumerates infill alignment choices for interop under a fixed GUID.
 */
namespace AecXBase
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("E8BFD31E-BF69-431B-9153-1FF0DEF8F613")]
    public enum AecInfillAlignment
    {
        /// <summary>
        /// Value zero, so default-initialized fields read as centered.
        /// </summary>
        aecInfillAlignCentered,
        aecInfillAlignFrontFlush,
        aecInfillAlignBackFlush
    }
}
