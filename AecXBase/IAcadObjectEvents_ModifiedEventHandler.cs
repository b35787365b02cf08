/*
 * Handler signature for Modified, receiving the raising object as an AcadObject interface.
 */
using AXDBLib;
using System.Runtime.InteropServices;

namespace AecXBase
{
    [ComVisible(false)]
    public delegate void IAcadObjectEvents_ModifiedEventHandler([In][MarshalAs(UnmanagedType.Interface)] AcadObject pObject);
}
