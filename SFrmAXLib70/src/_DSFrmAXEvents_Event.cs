namespace SFrmAXLib70
{
    /// <summary>
    /// Managed view of the control's event source; _DSFrmAXEvents_EventProvider serves it through
    /// the control's connection point.
    /// </summary>
    [System.Runtime.InteropServices.ComEventInterface(typeof(_DSFrmAXEvents), typeof(_DSFrmAXEvents_EventProvider))]
    [System.Runtime.InteropServices.TypeLibType((short) 16)]
    [System.Runtime.InteropServices.ComVisible(false)]
    public interface _DSFrmAXEvents_Event
    {
        event _DSFrmAXEvents_HotSyncStatusEventHandler HotSyncStatus;
    }
}
