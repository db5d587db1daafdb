/*
 * Lets .NET code subscribe delegates to five COM events (selected floor changing and changed,
 * floor properties changing and changed, and the combo list closing) raised by a COM object
 * through the connection-point protocol. The constructor stores the container, and the first add
 * call looks up a single connection point on it. Every add creates a separate sink helper, advises
 * it on that connection point and records it with its cookie. Each remove finds and unadvises the
 * first matching sink and releases the connection point once the last sink is gone. Dispose
 * unadvises whatever is left, and all of these methods serialize on the same monitor, the instance
 * itself.
 */
namespace ObriMex
{
    internal sealed partial class _DEcFloorsCmbEvents_EventProvider : _DEcFloorsCmbEvents_Event, System.IDisposable
    {
        /// <summary>
        /// Cast from the constructor argument; it is queried again for a connection point each time
        /// Init runs.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// One entry per successful add, across all five events. It is null before the first add
        /// and again after the last remove or Dispose, so a null here means nothing is advised.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Non-null exactly while the provider is connected; add methods test it to decide whether
        /// Init must run first.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Callers hold the monitor on this instance. If FindConnectionPoint throws, neither field
        /// below is assigned, so the next add tries again from scratch.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
            // The outgoing interface identifier used to look up the connection point; the same
            // value is used on every Init.
            System.Guid tmp = new System.Guid(new byte[] {16, 114, 243, 29, 188, 62, 236, 64, 133, 56, 137, 68, 251, 39, 227, 41});
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmp, out pCP);
            m_ConnectionPoint = pCP;
            // A fresh list on each Init, so after a full release the next subscription starts from
            // an empty list.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// A handler added twice gets two sinks and two cookies, so it needs two removes before
        /// both stop firing.
        /// </summary>
        public void add_SelectedFloorChanged(_DEcFloorsCmbEvents_SelectedFloorChangedEventHandler handler)
        {
            _DEcFloorsCmbEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try
            {
                // The ref overload sets lockTaken only once the monitor is held, so the finally
                // block never exits a monitor it did not enter.
                System.Threading.Monitor.Enter(this, ref lockTaken);
                // Lazy connection: the first add, or the first add after the list was emptied or
                // disposed, looks up the connection point.
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                // Only this event's delegate field is set on the new sink, and the remove methods
                // rely on that to tell sinks of different events apart.
                sinkHelper = new _DEcFloorsCmbEvents_SinkHelper();
                cookie = 0;
                // If Advise throws, the sink is never added to the list, and the finally still
                // releases the lock.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // Stored cookie is the only handle remove and Dispose have for unadvising this
                // sink.
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_SelectedFloorChangedDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                // Skips Exit when Enter itself failed before taking the lock.
                if (lockTaken)
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Removes only the first sink whose SelectedFloorChanged delegate equals the handler. A
        /// handler that was never added leaves everything unchanged.
        /// </summary>
        public void remove_SelectedFloorChanged(_DEcFloorsCmbEvents_SelectedFloorChangedEventHandler handler)
        {
            int index;
            int eventSinkCount;
            _DEcFloorsCmbEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                // Null means nothing is connected yet, or the connection was already released, so
                // there is nothing to unadvise.
                if ((m_aEventSinkHelpers != null))
                {
                    // Count is read before any removal. The loop breaks right after the one
                    // RemoveAt, so the stale count is never used to index the shortened list.
                    eventSinkCount = m_aEventSinkHelpers.Count;
                    for (index = 0; (index < eventSinkCount); index = (index + 1))
                    {
                        sinkHelper = ((_DEcFloorsCmbEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        // Delegate equality compares target and method, so a new delegate wrapping
                        // the same method on the same object also matches.
                        if (((sinkHelper.m_SelectedFloorChangedDelegate != null) 
                                    && sinkHelper.m_SelectedFloorChangedDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // A count of one means the list has just become empty. For example,
                            // with two sinks, the first remove leaves one and keeps the
                            // connection; the next remove sees a count of 1, releases the
                            // connection point and clears both fields.
                            if ((eventSinkCount == 1))
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // Clearing the list as well keeps both fields null together, which
                                // the later null checks depend on.
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Same scheme as add_SelectedFloorChanged, storing the handler in the
        /// FloorPropertiesChanged slot of a new sink.
        /// </summary>
        public void add_FloorPropertiesChanged(_DEcFloorsCmbEvents_FloorPropertiesChangedEventHandler handler)
        {
            _DEcFloorsCmbEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                sinkHelper = new _DEcFloorsCmbEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_FloorPropertiesChangedDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                if (lockTaken)
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Matches only sinks created by add_FloorPropertiesChanged, because the other adds leave
        /// this delegate field null.
        /// </summary>
        public void remove_FloorPropertiesChanged(_DEcFloorsCmbEvents_FloorPropertiesChangedEventHandler handler)
        {
            int index;
            int eventSinkCount;
            _DEcFloorsCmbEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if ((m_aEventSinkHelpers != null))
                {
                    eventSinkCount = m_aEventSinkHelpers.Count;
                    for (index = 0; (index < eventSinkCount); index = (index + 1))
                    {
                        sinkHelper = ((_DEcFloorsCmbEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_FloorPropertiesChangedDelegate != null) 
                                    && sinkHelper.m_FloorPropertiesChangedDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // The last remaining sink of any event type triggers the release, not
                            // just the last one for this event.
                            if ((eventSinkCount == 1))
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Adds a SelectedFloorChanging subscription with its own sink and cookie.
        /// </summary>
        public void add_SelectedFloorChanging(_DEcFloorsCmbEvents_SelectedFloorChangingEventHandler handler)
        {
            _DEcFloorsCmbEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                sinkHelper = new _DEcFloorsCmbEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_SelectedFloorChangingDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                if (lockTaken)
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Removes the first SelectedFloorChanging sink holding an equal delegate, then drops the
        /// connection if the list is now empty.
        /// </summary>
        public void remove_SelectedFloorChanging(_DEcFloorsCmbEvents_SelectedFloorChangingEventHandler handler)
        {
            int index;
            int eventSinkCount;
            _DEcFloorsCmbEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if ((m_aEventSinkHelpers != null))
                {
                    eventSinkCount = m_aEventSinkHelpers.Count;
                    for (index = 0; (index < eventSinkCount); index = (index + 1))
                    {
                        sinkHelper = ((_DEcFloorsCmbEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_SelectedFloorChangingDelegate != null) 
                                    && sinkHelper.m_SelectedFloorChangingDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // Release happens after Unadvise, so the cookie is used while the
                            // connection point is still valid.
                            if ((eventSinkCount == 1))
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Adds a FloorPropertiesChanging subscription; Init runs first if no connection is open.
        /// </summary>
        public void add_FloorPropertiesChanging(_DEcFloorsCmbEvents_FloorPropertiesChangingEventHandler handler)
        {
            _DEcFloorsCmbEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                sinkHelper = new _DEcFloorsCmbEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_FloorPropertiesChangingDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                if (lockTaken)
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Handles FloorPropertiesChanging sinks only; sinks of other events are skipped by the
        /// null check on this field.
        /// </summary>
        public void remove_FloorPropertiesChanging(_DEcFloorsCmbEvents_FloorPropertiesChangingEventHandler handler)
        {
            int index;
            int eventSinkCount;
            _DEcFloorsCmbEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if ((m_aEventSinkHelpers != null))
                {
                    eventSinkCount = m_aEventSinkHelpers.Count;
                    for (index = 0; (index < eventSinkCount); index = (index + 1))
                    {
                        sinkHelper = ((_DEcFloorsCmbEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_FloorPropertiesChangingDelegate != null) 
                                    && sinkHelper.m_FloorPropertiesChangingDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((eventSinkCount == 1))
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Adds a FloorComboListClosed subscription as its own advised sink.
        /// </summary>
        public void add_FloorComboListClosed(_DEcFloorsCmbEvents_FloorComboListClosedEventHandler handler)
        {
            _DEcFloorsCmbEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                sinkHelper = new _DEcFloorsCmbEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_FloorComboListClosedDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                if (lockTaken)
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Removes the first FloorComboListClosed sink holding an equal delegate, releasing the
        /// connection point when no sinks remain.
        /// </summary>
        public void remove_FloorComboListClosed(_DEcFloorsCmbEvents_FloorComboListClosedEventHandler handler)
        {
            int index;
            int eventSinkCount;
            _DEcFloorsCmbEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if ((m_aEventSinkHelpers != null))
                {
                    eventSinkCount = m_aEventSinkHelpers.Count;
                    for (index = 0; (index < eventSinkCount); index = (index + 1))
                    {
                        sinkHelper = ((_DEcFloorsCmbEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_FloorComboListClosedDelegate != null) 
                                    && sinkHelper.m_FloorComboListClosedDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // Count was taken before RemoveAt, so 1 here means the list is now
                            // empty.
                            if ((eventSinkCount == 1))
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// No connection point is looked up here; that waits for the first add. The cast throws
        /// InvalidCastException if container does not support IConnectionPointContainer.
        /// </summary>
        public _DEcFloorsCmbEvents_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Unadvises every sink still attached and releases the connection point.
        /// </summary>
        public void Dispose()
        {
            // lock takes the same monitor as the add and remove methods, so Dispose cannot
            // interleave with them.
            lock (this)
            {
                // A provider that never had a subscriber, or whose sinks were all removed, has
                // nothing to release, and Dispose can run more than once.
                if ((m_ConnectionPoint != null))
                {
                    // Each recorded cookie is unadvised, whichever event its sink carries.
                    foreach (_DEcFloorsCmbEvents_SinkHelper sinkHelper in m_aEventSinkHelpers)
                    {
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                    m_ConnectionPoint = null;
                    // With both fields null, a later add on this instance would call Init and
                    // connect again.
                    m_aEventSinkHelpers = null;
                }
            }
            // Runs outside the lock, and tells the runtime not to call a finalizer for this
            // object.
            System.GC.SuppressFinalize(this);
        }
    }
}
