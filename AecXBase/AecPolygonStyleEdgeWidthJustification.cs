/*
 * Lists three edge width justifications with fixed values 0, 1 and 2, which cross COM as plain
 * integers.
 */
namespace AecXBase
{
  using System;
  using System.Runtime.InteropServices;
  
  
  [Guid("E8BFD314-BF69-431B-9153-1FF0DEF8F613")]
  public enum AecPolygonStyleEdgeWidthJustification
  {
    
    aecPolygonEdgeWidthJustificationIn = 0,
    
    aecPolygonEdgeWidthJustificationCenter = 1,
    
    aecPolygonEdgeWidthJustificationOut = 2,
  }
}
