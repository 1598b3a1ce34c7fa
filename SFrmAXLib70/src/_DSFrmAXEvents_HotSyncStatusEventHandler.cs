/*
 * Defines the handler signature for HotSyncStatus: a status code and one integer parameter.
 */
namespace SFrmAXLib70
{
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DSFrmAXEvents_HotSyncStatusEventHandler(int StatusCode, int Param);
}
