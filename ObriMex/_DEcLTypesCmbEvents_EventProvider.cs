/*
 * Relays the three events of a COM source interface (selected LType changed, selected LType
 * changing, and LTypes combo list closed) to .NET delegates through the COM connection-point
 * protocol. The constructor keeps the source as an IConnectionPointContainer, and Init fetches the
 * connection point only when an add finds none open. Each subscription is a separate sink helper,
 * advised with its own cookie and kept in a list. An unsubscribe unadvises the first matching
 * helper and drops the connection once the list is empty. Every method that touches the fields
 * locks the provider instance first.
 */
namespace ObriMex
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Collections;
    using System.Threading;

    internal sealed partial class _DEcLTypesCmbEvents_EventProvider : _DEcLTypesCmbEvents_Event, IDisposable
    {
        /// <summary>
        /// Kept for the provider's lifetime so that Init can look up the connection point again
        /// after a full teardown.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Holds one entry per advised sink, each carrying its cookie and one handler. It is null
        /// whenever no connection point is held.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// When null, the next add calls Init. The last remove, or Dispose, sets it back to
        /// null.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Builds the event interface IID from the bytes below, asks the container for its
        /// connection point, then starts a fresh list. It runs only from an add, under the lock,
        /// when m_ConnectionPoint is null, so it never overwrites a list while sinks are advised.
        /// If FindConnectionPoint throws, both fields stay null.
        /// </summary>
        private void Init()
        {
            IConnectionPoint connectionPoint = null;
            Guid riid;
            byte[] tempGuid = new byte[]
            {
                76,
                121,
                248,
                57,
                248,
                20,
                196,
                70,
                150,
                7,
                156,
                41,
                60,
                96,
                217,
                55
            };
            riid = new Guid(tempGuid);
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out connectionPoint);
            this.m_ConnectionPoint = connectionPoint;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// A separate sink is advised on each call. Registering one handler twice therefore gives
        /// two deliveries per event until it has been removed twice.
        /// </summary>
        public void add_SelectedLTypeChanged(_DEcLTypesCmbEvents_SelectedLTypeChangedEventHandler handler)
        {
            _DEcLTypesCmbEvents_SinkHelper sinkHelper = null;
            int dwCookie = 0;
            bool lockTaken = false;
            try
            {
                // Entering with lockTaken ensures the finally block exits only a monitor that this
                // call really entered.
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                sinkHelper = new _DEcLTypesCmbEvents_SinkHelper();
                // Advise returns the cookie that Unadvise will later need. It is saved on the
                // helper, and the helper is listed only after Advise returns.
                this.m_ConnectionPoint.Advise(sinkHelper, out dwCookie);
                sinkHelper.m_dwCookie = dwCookie;
                sinkHelper.m_SelectedLTypeChangedDelegate = handler;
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
        /// Scans the list in add order and undoes only the first helper whose changed-delegate
        /// equals the handler. Delegates are equal when they wrap the same method on the same
        /// target. If nothing matches, or the list is null, nothing changes.
        /// </summary>
        public void remove_SelectedLTypeChanged(_DEcLTypesCmbEvents_SelectedLTypeChangedEventHandler handler)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    // Captured before RemoveAt, so the count still includes the helper about to be
                    // removed.
                    int count = this.m_aEventSinkHelpers.Count;
                    int num = 0;
                    while (num < count)
                    {
                        _DEcLTypesCmbEvents_SinkHelper sinkHelper = (_DEcLTypesCmbEvents_SinkHelper)this.m_aEventSinkHelpers[num];
                        // The null check skips helpers that were added for the other two events.
                        if (sinkHelper.m_SelectedLTypeChangedDelegate != null && object.Equals(sinkHelper.m_SelectedLTypeChangedDelegate, handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(num);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // Count is the size before removal, so this branch runs only when the
                            // removed helper was the last one of any event. For example, with
                            // three helpers listed, removing one sees count 3 and keeps the
                            // connection. Once only one remains, removing it sees count 1, which
                            // releases the COM reference and nulls both fields.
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
        /// Identical to add_SelectedLTypeChanged, except that the handler goes into the
        /// changing-delegate field.
        /// </summary>
        public void add_SelectedLTypeChanging(_DEcLTypesCmbEvents_SelectedLTypeChangingEventHandler handler)
        {
            _DEcLTypesCmbEvents_SinkHelper sinkHelper = null;
            int dwCookie = 0;
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                sinkHelper = new _DEcLTypesCmbEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out dwCookie);
                sinkHelper.m_dwCookie = dwCookie;
                sinkHelper.m_SelectedLTypeChangingDelegate = handler;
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
        /// Matches on the changing-delegate field. Because the list is shared, the connection
        /// survives while helpers of any event remain.
        /// </summary>
        public void remove_SelectedLTypeChanging(_DEcLTypesCmbEvents_SelectedLTypeChangingEventHandler handler)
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
                        _DEcLTypesCmbEvents_SinkHelper sinkHelper = (_DEcLTypesCmbEvents_SinkHelper)this.m_aEventSinkHelpers[num];
                        if (sinkHelper.m_SelectedLTypeChangingDelegate != null && object.Equals(sinkHelper.m_SelectedLTypeChangingDelegate, handler))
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
        /// Registers a list-closed handler with its own sink and cookie, opening the connection
        /// first when needed.
        /// </summary>
        public void add_LTypesComboListClosed(_DEcLTypesCmbEvents_LTypesComboListClosedEventHandler handler)
        {
            _DEcLTypesCmbEvents_SinkHelper sinkHelper = null;
            int dwCookie = 0;
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                sinkHelper = new _DEcLTypesCmbEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out dwCookie);
                sinkHelper.m_dwCookie = dwCookie;
                sinkHelper.m_LTypesComboListClosedDelegate = handler;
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
        /// Unadvises the first helper whose list-closed delegate equals the handler, and releases
        /// the connection when that helper was the last one.
        /// </summary>
        public void remove_LTypesComboListClosed(_DEcLTypesCmbEvents_LTypesComboListClosedEventHandler handler)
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
                        _DEcLTypesCmbEvents_SinkHelper sinkHelper = (_DEcLTypesCmbEvents_SinkHelper)this.m_aEventSinkHelpers[num];
                        if (sinkHelper.m_LTypesComboListClosedDelegate != null && object.Equals(sinkHelper.m_LTypesComboListClosedDelegate, handler))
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
        /// Only casts and stores the source. The cast throws InvalidCastException when the object
        /// lacks IConnectionPointContainer, and no COM call happens until an add.
        /// </summary>
        public _DEcLTypesCmbEvents_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)container;
        }

        public void Dispose()
        {
            // Unadvises every sink still attached and releases the connection point.
            lock (this)
            {
                // A null connection point means nothing was added or every handler was already
                // removed, so there is nothing to release. After this block, an add reconnects
                // through Init.
                if (this.m_ConnectionPoint != null)
                {
                    // Helpers are unadvised without being removed one by one, because the list
                    // itself is discarded just below.
                    foreach (_DEcLTypesCmbEvents_SinkHelper sinkHelper in this.m_aEventSinkHelpers)
                    {
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    this.m_ConnectionPoint = null;
                    this.m_aEventSinkHelpers = null;
                }
            }
            GC.SuppressFinalize(this);
        }
    }
}
