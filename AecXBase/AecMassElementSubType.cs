/*
 * Lists the mass element profile subtypes passed to COM, with an unspecified value.
 */
namespace AecXBase
{
    using System;
    using System.Collections;
    using System.Diagnostics.CodeAnalysis;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using AXDBLib;

    [Guid("E8BFD32A-BF69-431B-9153-1FF0DEF8F613")]
    public enum AecMassElementSubType
    {
        /// <summary>
        /// Set to -1, so the next members count on from it: ProfileInternal is 0 and
        /// ProfileExternal is 1.
        /// </summary>
        aecMassElementSubTypeUnspecified = -1,
        aecMassElementSubTypeProfileInternal,
        aecMassElementSubTypeProfileExternal
    }
}
