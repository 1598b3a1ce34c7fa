/*
 * Takes the HotSyncStatus handlers added through the event interface, and unadvises the connection
 * point's sinks when the provider is finalized.
 */
namespace SFrmAXLib70
{
    using System;
    using System.Runtime.InteropServices;

    internal sealed partial class _DSFrmAXEvents_EventProvider
    {
        /// <summary>
        /// The explicit interface event passes each handler to add_HotSyncStatus or
        /// remove_HotSyncStatus.
        /// </summary>
        event _DSFrmAXEvents_HotSyncStatusEventHandler _DSFrmAXEvents_Event.HotSyncStatus
        {
            add { this.add_HotSyncStatus(value); }
            remove { this.remove_HotSyncStatus(value); }
        }

        ~_DSFrmAXEvents_EventProvider()
        {
            this.Release();
        }

        /// <summary>
        /// Unadvises every sink and releases the connection point; Dispose and the finalizer both
        /// end here.
        /// </summary>
        private void Release()
        {
            // Every exception is swallowed, so teardown on the finalizer thread never throws.
            try
            {
                if (this.m_ConnectionPoint != null)
                {
                    foreach (_DSFrmAXEvents_SinkHelper helper in this.m_aEventSinkHelpers)
                    {
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    }
                    // Clearing after unadvising keeps a second Release from unadvising the same
                    // cookies again.
                    this.m_aEventSinkHelpers.Clear();
                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                }
            }
            catch (Exception)
            {
            }
        }
    }
}
