/*
 * Routes .NET subscriptions to a COM object's HotSyncStatus event through the COM connection-point
 * protocol. The first subscription looks up the connection point on the wrapped container. Each
 * added handler then gets its own sink helper, which is advised on that point and kept in a list
 * together with its cookie. Removing a handler finds its helper and unadvises the cookie. If that
 * was the last helper, the connection point is released so the next add starts over. Add and
 * remove both lock on the instance.
 */
namespace SFrmAXLib70
{
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    internal sealed partial class _DSFrmAXEvents_EventProvider : _DSFrmAXEvents_Event, IDisposable
    {
        private ArrayList m_aEventSinkHelpers;
        private IConnectionPoint m_ConnectionPoint;
        private IConnectionPointContainer m_ConnectionPointContainer;

        public _DSFrmAXEvents_EventProvider(object container)
        {
            // The cast throws if the object is not an IConnectionPointContainer. No connection is
            // made until the first handler is added.
            this.m_ConnectionPointContainer = (IConnectionPointContainer) container;
        }

        public void Dispose()
        {
            this.Release();
            GC.SuppressFinalize(this);
        }

        public void add_HotSyncStatus(_DSFrmAXEvents_HotSyncStatusEventHandler handler)
        {
            lock (this)
            {
                // A null point means either first use or release after the last removal, so Init
                // also recreates the helper list.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DSFrmAXEvents_SinkHelper helper = new _DSFrmAXEvents_SinkHelper();
                int dwCookie = 0;
                // The cookie returned by Advise is the only handle for detaching this sink later,
                // so it is stored on the helper.
                this.m_ConnectionPoint.Advise(helper, out dwCookie);
                helper.m_dwCookie = dwCookie;
                helper.m_HotSyncStatusDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        private void Init()
        {
            IConnectionPoint ppCP = null;
            // Builds the IID of the event interface whose connection point is requested.
            Guid eventsIid = new Guid(new byte[] { 0x65, 0xed, 0x2d, 0xa5, 0, 0x8a, 0xe1, 70, 0xbb, 0x89, 0x7b, 0x9d, 250, 0x8d, 180, 0x95 });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref eventsIid, out ppCP);
            this.m_ConnectionPoint = ppCP;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        public void remove_HotSyncStatus(_DSFrmAXEvents_HotSyncStatusEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    // The loop breaks right after RemoveAt, so this count, taken before any
                    // removal, is never used against the shortened list.
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    while (index < count)
                    {
                        _DSFrmAXEvents_SinkHelper helper = (_DSFrmAXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if (helper.m_HotSyncStatusDelegate != null)
                        {
                            Delegate current = helper.m_HotSyncStatusDelegate;
                            // Only the first matching helper is removed per call, so a handler
                            // added twice needs two removals.
                            if (current.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // A count of 1 means the removed helper was the only one. The
                                // point is released and both fields are nulled, so a later add
                                // runs Init again.
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                        index++;
                    }
                }
            }
        }
    }
}
