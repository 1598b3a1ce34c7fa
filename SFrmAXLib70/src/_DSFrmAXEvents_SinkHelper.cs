/*
 * Implements the event interface as a managed sink that forwards each HotSyncStatus call to a
 * stored delegate, keeping the connection cookie alongside it.
 */
namespace SFrmAXLib70
{
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class _DSFrmAXEvents_SinkHelper : _DSFrmAXEvents
    {
        public _DSFrmAXEvents_HotSyncStatusEventHandler m_HotSyncStatusDelegate;

        public void HotSyncStatus(int StatusCode, int Param)
        {
            // When no handler is stored, a callback does nothing.
            if (m_HotSyncStatusDelegate != null)
            {
                m_HotSyncStatusDelegate(StatusCode, Param);
            }
        }

        internal _DSFrmAXEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_HotSyncStatusDelegate = null;
        }

        /// <summary>
        /// It starts at 0 from the constructor and is set from outside this class.
        /// </summary>
        public int m_dwCookie;
    }
}
