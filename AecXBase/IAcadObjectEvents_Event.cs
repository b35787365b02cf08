using System.Runtime.InteropServices;

namespace AecXBase
{
    /// <summary>
    /// The .NET event of the COM source interface IAcadObjectEvents. Adding a handler to a COM
    /// object that lists it goes through IAcadObjectEvents_EventProvider.
    /// </summary>
    [ComEventInterface(typeof(AXDBLib.IAcadObjectEvents), typeof(IAcadObjectEvents_EventProvider))]
    [ComVisible(false)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IAcadObjectEvents_Event
    {
        event IAcadObjectEvents_ModifiedEventHandler Modified;
    }
}
