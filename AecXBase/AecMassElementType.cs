/*
 * Lists the shapes a mass element can take, passed to COM as integers.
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

    [Guid("E8BFD304-BF69-431B-9153-1FF0DEF8F613")]
    public enum AecMassElementType
    {
        /// <summary>
        /// No values are written, so members run from 0 for Box to 14 for FreeForm in declaration
        /// order. Inserting or reordering members changes the numbers sent to COM.
        /// </summary>
        aecMassElementTypeBox,
        aecMassElementTypeArch,
        aecMassElementTypeBarrelVault,
        aecMassElementTypeDoric,
        aecMassElementTypeCone,
        aecMassElementTypeCylinder,
        aecMassElementTypeDome,
        aecMassElementTypeGable,
        aecMassElementTypeIsoscelesTriangle,
        aecMassElementTypeRightTriangle,
        aecMassElementTypePyramid,
        aecMassElementTypeSphere,
        aecMassElementTypeExtrusion,
        aecMassElementTypeRevolution,
        aecMassElementTypeFreeForm
    }
}
