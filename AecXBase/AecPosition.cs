/*
 * Defines three positions with fixed values 0, 1 and 2, sent over COM as integers.
 */
namespace AecXBase
{
  using System;
  using System.Runtime.InteropServices;
  
  
  [Guid("E8BFD310-BF69-431B-9153-1FF0DEF8F613")]
  public enum AecPosition
  {
    
    aecPositionFront = 0,
    
    aecPositionCenter = 1,
    
    aecPositionBack = 2,
  }
}
