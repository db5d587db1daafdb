/*
 * Bridges a COM object's outgoing event interface to .NET delegates for three events: selected
 * LDim changed, selected LDim changing, and LDims combo list closed. The constructor only stores
 * the object as a connection-point container, and Init looks up the connection point lazily on the
 * first add. Each add advises a fresh sink helper that carries one delegate and its cookie, and
 * keeps that helper in a list. Each remove finds the matching helper and unadvises it, and
 * releases the connection point when that helper was the last one. The fields are read and changed
 * only while holding the lock on the provider instance, and Dispose tears down whatever sinks
 * remain.
 */
namespace ObriMex
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Collections;
    using System.Threading;

    internal sealed partial class _DEcLDimsCmbEvents_EventProvider : _DEcLDimsCmbEvents_Event, IDisposable
    {
        /// <summary>
        /// Set only by the constructor. Every Init call asks it for the connection point again, so
        /// it must outlive any teardown.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Holds the sink helpers currently advised, in add order. It is null before the first add
        /// and again after the last remove or after Dispose, which is why the remove methods check
        /// it first.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Null means not connected. The next add then calls Init, and the last remove or
        /// ReleaseSinks sets it back to null after releasing the COM reference.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the connection point for the event interface whose IID is built from the 16
        /// bytes below, then starts an empty sink list. It runs only under the lock and only when
        /// m_ConnectionPoint is null. FindConnectionPoint reports a failed lookup as an exception,
        /// which leaves both fields unassigned so that a later add retries.
        /// </summary>
        private void Init()
        {
            IConnectionPoint connectionPoint = null;
            Guid riid;
            byte[] tempGuid = new byte[]
            {
                56,
                29,
                121,
                94,
                53,
                47,
                135,
                71,
                136,
                169,
                89,
                37,
                118,
                234,
                163,
                136
            };
            riid = new Guid(tempGuid);
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out connectionPoint);
            this.m_ConnectionPoint = connectionPoint;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Every call advises a new sink. Adding the same handler twice therefore gives two sinks,
        /// two cookies and two invocations per event, and each one needs its own remove.
        /// </summary>
        public void add_SelectedLDimChanged(_DEcLDimsCmbEvents_SelectedLDimChangedEventHandler handler)
        {
            _DEcLDimsCmbEvents_SinkHelper sinkHelper = null;
            int dwCookie = 0;
            bool lockTaken = false;
            try
            {
                // With the lockTaken form, the finally block releases the monitor only if it was
                // really acquired.
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                sinkHelper = new _DEcLDimsCmbEvents_SinkHelper();
                // Unadvise accepts only the cookie returned here, so it is stored on the helper
                // before the helper goes into the list. If Advise throws, the helper is never
                // listed and no later step tries to unadvise it.
                this.m_ConnectionPoint.Advise(sinkHelper, out dwCookie);
                sinkHelper.m_dwCookie = dwCookie;
                sinkHelper.m_SelectedLDimChangedDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes only the first helper whose delegate for this event equals the handler, using
        /// delegate equality (same target and same method). A handler that was never added, or a
        /// removal before any add, leaves everything unchanged.
        /// </summary>
        public void remove_SelectedLDimChanged(_DEcLDimsCmbEvents_SelectedLDimChangedEventHandler handler)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    // Read before RemoveAt, so the count still includes the helper being removed.
                    int count = this.m_aEventSinkHelpers.Count;
                    int num = 0;
                    while (num < count)
                    {
                        _DEcLDimsCmbEvents_SinkHelper sinkHelper = (_DEcLDimsCmbEvents_SinkHelper)this.m_aEventSinkHelpers[num];
                        // The null check skips helpers that were registered for the other two
                        // events and leave this field unset.
                        if (sinkHelper.m_SelectedLDimChangedDelegate != null && object.Equals(sinkHelper.m_SelectedLDimChangedDelegate, handler))
                        {
                            // The helper leaves the list before Unadvise runs, so it is already
                            // gone from the list even if Unadvise throws.
                            this.m_aEventSinkHelpers.RemoveAt(num);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // Count is the size before removal, so count <= 1 means the list is
                            // now empty. For example, with two helpers, removing one sees count 2
                            // and keeps the connection. Removing the other sees count 1 and
                            // releases the connection, so the next add calls Init again.
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            break;
                        }
                        else
                        {
                            num++;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Follows the same steps as add_SelectedLDimChanged, but stores the handler in the
        /// changing-delegate field. The sink shares the list and the connection point with the
        /// other events.
        /// </summary>
        public void add_SelectedLDimChanging(_DEcLDimsCmbEvents_SelectedLDimChangingEventHandler handler)
        {
            _DEcLDimsCmbEvents_SinkHelper sinkHelper = null;
            int dwCookie = 0;
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                sinkHelper = new _DEcLDimsCmbEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out dwCookie);
                sinkHelper.m_dwCookie = dwCookie;
                sinkHelper.m_SelectedLDimChangingDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Mirrors remove_SelectedLDimChanged for the changing delegate. The count &lt;= 1 test
        /// counts helpers of all three events, so the connection stays open while any of them is
        /// registered.
        /// </summary>
        public void remove_SelectedLDimChanging(_DEcLDimsCmbEvents_SelectedLDimChangingEventHandler handler)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int num = 0;
                    while (num < count)
                    {
                        _DEcLDimsCmbEvents_SinkHelper sinkHelper = (_DEcLDimsCmbEvents_SinkHelper)this.m_aEventSinkHelpers[num];
                        if (sinkHelper.m_SelectedLDimChangingDelegate != null && object.Equals(sinkHelper.m_SelectedLDimChangingDelegate, handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(num);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            break;
                        }
                        else
                        {
                            num++;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Advises one more sink for the list-closed event, calling Init first if no connection is
        /// open.
        /// </summary>
        public void add_LDimsComboListClosed(_DEcLDimsCmbEvents_LDimsComboListClosedEventHandler handler)
        {
            _DEcLDimsCmbEvents_SinkHelper sinkHelper = null;
            int dwCookie = 0;
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                sinkHelper = new _DEcLDimsCmbEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out dwCookie);
                sinkHelper.m_dwCookie = dwCookie;
                sinkHelper.m_LDimsComboListClosedDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Performs the same search-and-unadvise as the other removes, matching on the list-closed
        /// delegate field.
        /// </summary>
        public void remove_LDimsComboListClosed(_DEcLDimsCmbEvents_LDimsComboListClosedEventHandler handler)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int num = 0;
                    while (num < count)
                    {
                        _DEcLDimsCmbEvents_SinkHelper sinkHelper = (_DEcLDimsCmbEvents_SinkHelper)this.m_aEventSinkHelpers[num];
                        if (sinkHelper.m_LDimsComboListClosedDelegate != null && object.Equals(sinkHelper.m_LDimsComboListClosedDelegate, handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(num);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            break;
                        }
                        else
                        {
                            num++;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// The cast throws InvalidCastException if the object does not expose
        /// IConnectionPointContainer. Nothing else is contacted until the first add.
        /// </summary>
        public _DEcLDimsCmbEvents_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)container;
        }

        public void Dispose()
        {
            // Unadvises every sink still attached and releases the connection point.
            this.ReleaseSinks();
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Unadvises every listed helper by its cookie, then releases the connection point and
        /// clears both fields. If no handler was ever added, or all were removed, the connection
        /// point is null and nothing happens. After this, a new add starts over through Init.
        /// </summary>
        private void ReleaseSinks()
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    // Helpers are unadvised but not removed from the list, because the whole list
                    // is dropped right after the loop.
                    for (int num = 0; num < count; num++)
                    {
                        _DEcLDimsCmbEvents_SinkHelper sinkHelper = (_DEcLDimsCmbEvents_SinkHelper)this.m_aEventSinkHelpers[num];
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    this.m_ConnectionPoint = null;
                    this.m_aEventSinkHelpers = null;
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }
    }
}
