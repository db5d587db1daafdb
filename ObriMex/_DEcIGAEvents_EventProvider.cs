/*
 * Bridges events raised through a COM connection point to .NET delegates. The constructor keeps
 * the container, and the first add_ call for any event runs Init, which looks up one connection
 * point by a fixed interface id and creates the list of sink helpers. Each add_ call creates a new
 * _DEcIGAEvents_SinkHelper, advises it on that shared connection point, stores the returned cookie
 * and the caller's delegate in it, and appends it to the list, so each subscription is its own COM
 * connection. Each remove_ call finds the first helper whose field for that event equals the
 * handler and unadvises its cookie; when that helper was the only one left, the connection point
 * is released and the list dropped, so a later add_ starts over with Init. Dispose unadvises the
 * remaining helpers and releases the connection point the same way, and all access to the
 * connection point and the list happens inside lock (this).
 */
#pragma warning disable 1591

namespace ObriMex
{
    /// <summary>
    /// 
    //     ECIGA event provider.
    //
    /// 
    /// </summary>

    internal sealed partial class _DEcIGAEvents_EventProvider : ObriMex._DEcIGAEvents_Event, System.IDisposable
    {
        /// <summary>
        /// Set once by the constructor and kept for the object's lifetime. Init queries it again
        /// each time the connection has been torn down, so it must stay usable for as long as
        /// handlers may still be added.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Holds one sink helper per live subscription, in the order they were added. It is null
        /// before the first add_ call and again after the last helper is removed or after Dispose,
        /// which is why each remove_ method tests it for null first.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Null means no connection is open. The add_ methods use this null test to decide whether
        /// Init must run, and ReleaseAllSinks uses it to skip teardown when nothing is connected.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Opens the connection: asks the container for the connection point of the event interface
        /// named by the GUID below, stores it, and starts an empty helper list. Callers run it
        /// under the instance lock and only when m_ConnectionPoint is null, so it never replaces a
        /// live connection. If FindConnectionPoint throws, neither field is assigned and the
        /// exception leaves the calling add_ method.
        /// </summary>
        private void Init()
        {
            // Receives the connection point through the out parameter; it is copied into the field
            // only after the lookup returns.
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tmp = null;
            // Builds the interface id from a fixed 16-byte array with the Guid byte-array
            // constructor; the bytes must stay exactly as written, since FindConnectionPoint
            // matches on this value.
            System.Guid g = new System.Guid(new byte[] {
                            142,
                            46,
                            86,
                            191,
                            13,
                            210,
                            230,
                            69,
                            178,
                            59,
                            118,
                            201,
                            84,
                            247,
                            74,
                            154});
            // The id is passed by ref because the interop signature declares it that way; the
            // lookup fails with an exception rather than a return code when the container has no
            // such connection point.
            m_ConnectionPointContainer.FindConnectionPoint(ref g, out tmp);
            m_ConnectionPoint = tmp;
            // A fresh list is made on each Init, so helpers belonging to an earlier, already
            // released connection are never mixed with helpers advised on the new one.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Subscribes handler to the IGAAction event through its own COM connection. Under the lock
        /// it opens the connection point if needed, advises a new sink helper, saves the cookie the
        /// source returns, puts the handler in the helper's m_IGAActionDelegate field and appends
        /// the helper to the list. Adding the same handler twice yields two helpers and two
        /// cookies, so it is reached through both connections until each is removed.
        /// </summary>
        public void add_IGAAction(_DEcIGAEvents_IGAActionEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            // Locking the instance keeps the null test, Init and the list append together, so they
            // cannot interleave with a remove_ method or ReleaseAllSinks running on another thread
            // for this object.
            lock (this)
            {
                // Connects lazily on the first subscription of any event, or on the first one
                // after the last handler was removed or the object was disposed.
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                // Each subscription gets its own helper; only this event's delegate field is set
                // on it and the others stay null, which the remove_ methods rely on when matching.
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                // Advise registers the helper as an event sink and returns the cookie that names
                // this connection. If it throws, the helper is never appended, so nothing is left
                // in the list for remove_ or ReleaseAllSinks to unadvise.
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                // The cookie is kept on the helper because Unadvise in remove_IGAAction and
                // ReleaseAllSinks needs it to disconnect exactly this sink and no other.
                eventSink_Helper.m_dwCookie = cookie;
                eventSink_Helper.m_IGAActionDelegate = handler;
                // Appended at the end, so remove_IGAAction, which scans from index 0, finds the
                // earliest matching subscription first.
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAAction(_DEcIGAEvents_IGAActionEventHandler handler)
        {
            // Scans helpers in list order and removes only the first one whose m_IGAActionDelegate
            // equals handler, unadvising its cookie. A handler that was never added, or a call
            // made after the list was dropped, changes nothing. When the removed helper was the
            // only entry, the connection point is released and both fields are nulled so the next
            // add_ call reconnects through Init.
            lock (this)
            {
                // Null when no connection is open, which makes a removal before any add_ call or
                // after Dispose a silent no-op.
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    // The count is taken before any removal; later it tells whether the matched
                    // helper was the last one, since a count of 1 means the list is empty once it
                    // is removed.
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    // Guards the do-while loop so an empty list never reads index 0.
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            // Helpers made for other events have this field null, so the null test
                            // skips them before Equals is called. Delegate equality compares
                            // target and method, so a separately created delegate for the same
                            // method and object also matches.
                            if (((eventSink_Helper.m_IGAActionDelegate != null) 
                                        && eventSink_Helper.m_IGAActionDelegate.Equals(handler)))
                            {
                                // The helper is taken out of the list before its cookie is
                                // unadvised; the loop breaks right after in both branches, so the
                                // shifted indices are never read.
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                // Example: with a count of 3 and a match at index 1, the helper is
                                // removed, its cookie unadvised, and the loop ends with 2 helpers
                                // still connected.
                                if ((count > 1))
                                {
                                    break;
                                }
                                // Reached only when the count was 1, so the list is now empty;
                                // releasing the connection point and clearing both fields returns
                                // the instance to its state before the first add_ call.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            // No match at this index; the loop goes on until index reaches the
                            // count taken before the scan.
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAMouseMove by advising a new helper whose m_IGAMouseMoveDelegate
        /// holds it. The connection point is opened first through Init when none is open, and the
        /// cookie from Advise is stored before the helper joins the list.
        /// </summary>
        public void add_IGAMouseMove(_DEcIGAEvents_IGAMouseMoveEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                // Each call to Advise on the shared connection point opens a separate connection,
                // so mouse-move handlers and handlers of other events each hold their own cookie.
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                eventSink_Helper.m_IGAMouseMoveDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAMouseMove(_DEcIGAEvents_IGAMouseMoveEventHandler handler)
        {
            // Undoes one add_IGAMouseMove call: the first helper in list order whose
            // m_IGAMouseMoveDelegate equals handler is removed and unadvised, and nothing happens
            // when no helper matches or the list is null.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            // Matching on the mouse-move field only, so a handler subscribed to a
                            // different event through the same delegate target is not touched
                            // here.
                            if (((eventSink_Helper.m_IGAMouseMoveDelegate != null) 
                                        && eventSink_Helper.m_IGAMouseMoveDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                // Example: count 1 and a match at index 0 skips this break, so the
                                // connection point is released and both fields cleared; a count of
                                // 2 keeps the connection for the remaining helper.
                                if ((count > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGALayerModified with its own helper and cookie. The helper is
        /// stored in the list only after Advise succeeds, so the list and the set of live
        /// connections stay in step.
        /// </summary>
        public void add_IGALayerModified(_DEcIGAEvents_IGALayerModifiedEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                // The out cookie starts at 0 and is overwritten by Advise; the stored value is
                // what Unadvise later needs for this one connection.
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                eventSink_Helper.m_IGALayerModifiedDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGALayerModified(_DEcIGAEvents_IGALayerModifiedEventHandler handler)
        {
            // Removes the earliest subscription whose m_IGALayerModifiedDelegate equals handler.
            // Calling it again with the same handler removes the next duplicate, one per call.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGALayerModifiedDelegate != null) 
                                        && eventSink_Helper.m_IGALayerModifiedDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                // A count above 1 means other helpers, of any event, still use the
                                // connection point, so it stays open and only this helper's cookie
                                // is unadvised.
                                if ((count > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAActionMessage. Under the instance lock the connection is opened
        /// if needed, a new helper is advised, and the handler is stored in its
        /// m_IGAActionMessageDelegate field before the helper is appended.
        /// </summary>
        public void add_IGAActionMessage(_DEcIGAEvents_IGAActionMessageEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    // Init runs only here when m_ConnectionPoint is null, so a second subscription
                    // reuses the connection point the first one opened.
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                eventSink_Helper.m_IGAActionMessageDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAActionMessage(_DEcIGAEvents_IGAActionMessageEventHandler handler)
        {
            // Looks for the first helper with m_IGAActionMessageDelegate equal to handler and
            // removes it; if it was the sole helper, the whole connection is torn down so the
            // instance can reconnect on its next add_ call.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAActionMessageDelegate != null) 
                                        && eventSink_Helper.m_IGAActionMessageDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    break;
                                }
                                // The helper list is empty at this point, since the count before
                                // removal was 1; releasing the wrapper and nulling the fields
                                // prevents a later Unadvise on a released object.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGADlgAction through a new sink helper. The cookie returned by
        /// Advise is saved on that helper, and the helper is appended last, after the delegate
        /// field is set.
        /// </summary>
        public void add_IGADlgAction(_DEcIGAEvents_IGADlgActionEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // Only m_IGADlgActionDelegate is set, so remove_IGADlgAction can recognise this
                // helper by that field while other remove_ methods skip it.
                eventSink_Helper.m_IGADlgActionDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGADlgAction(_DEcIGAEvents_IGADlgActionEventHandler handler)
        {
            // Takes the lock, then removes at most one helper whose m_IGADlgActionDelegate equals
            // handler. No match leaves both the list and the connection untouched.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGADlgActionDelegate != null) 
                                        && eventSink_Helper.m_IGADlgActionDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                // The count compared here is the one read before RemoveAt; for
                                // example a count of 4 leaves 3 helpers, so the connection stays
                                // open.
                                if ((count > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAUndoNumChanged on its own connection. A failure in Init or
        /// Advise leaves the list without the new helper, so no half-registered entry remains.
        /// </summary>
        public void add_IGAUndoNumChanged(_DEcIGAEvents_IGAUndoNumChangedEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                // The connection point may call back into the helper as soon as Advise returns a
                // cookie, and the helper is stored in the list right afterwards under the same
                // lock.
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                eventSink_Helper.m_IGAUndoNumChangedDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAUndoNumChanged(_DEcIGAEvents_IGAUndoNumChangedEventHandler handler)
        {
            // Removes the first helper in list order whose m_IGAUndoNumChangedDelegate equals
            // handler, unadvises its cookie, and tears down the connection when it was the last
            // helper of any event.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            // The null check is needed because most helpers in the list carry a
                            // delegate for a different event and leave this field null.
                            if (((eventSink_Helper.m_IGAUndoNumChangedDelegate != null) 
                                        && eventSink_Helper.m_IGAUndoNumChangedDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGASelectedNTTChanged. Each call adds a distinct helper and
        /// cookie, even for a handler already subscribed, so the list can hold several entries for
        /// one delegate.
        /// </summary>
        public void add_IGASelectedNTTChanged(_DEcIGAEvents_IGASelectedNTTChangedEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // The delegate is stored in the m_IGASelectedNTTChangedDelegate field;
                // remove_IGASelectedNTTChanged matches on this exact field later.
                eventSink_Helper.m_IGASelectedNTTChangedDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGASelectedNTTChanged(_DEcIGAEvents_IGASelectedNTTChangedEventHandler handler)
        {
            // One call removes one subscription: the loop stops at the first helper whose
            // m_IGASelectedNTTChangedDelegate equals handler, so duplicates need one call each.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGASelectedNTTChangedDelegate != null) 
                                        && eventSink_Helper.m_IGASelectedNTTChangedDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    break;
                                }
                                // Here the removed helper was the last one for any event, so the
                                // connection point is released; the next add_ of any kind will
                                // call Init again.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGACopiedNTTChanged by advising a new helper on the shared
        /// connection point and storing its cookie, then recording the helper in the list.
        /// </summary>
        public void add_IGACopiedNTTChanged(_DEcIGAEvents_IGACopiedNTTChangedEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                // If the connection point refuses the sink, the exception propagates and the
                // helper is dropped without being listed.
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                eventSink_Helper.m_IGACopiedNTTChangedDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGACopiedNTTChanged(_DEcIGAEvents_IGACopiedNTTChangedEventHandler handler)
        {
            // Scans from index 0 for a helper whose m_IGACopiedNTTChangedDelegate equals handler;
            // it removes and unadvises that helper and leaves the rest of the list in its original
            // order.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGACopiedNTTChangedDelegate != null) 
                                        && eventSink_Helper.m_IGACopiedNTTChangedDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    // Leaves the loop right after removal when other helpers
                                    // remain, so indices shifted by RemoveAt are never visited.
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAActive3DView. As in every add_ method here, the connection
        /// point is opened on demand, one helper is advised per call, and the cookie is saved for
        /// the matching remove_.
        /// </summary>
        public void add_IGAActive3DView(_DEcIGAEvents_IGAActive3DViewEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // Stored in m_IGAActive3DViewDelegate; the other delegate fields of this new
                // helper stay null.
                eventSink_Helper.m_IGAActive3DViewDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAActive3DView(_DEcIGAEvents_IGAActive3DViewEventHandler handler)
        {
            // Removes the earliest helper whose m_IGAActive3DViewDelegate equals handler. A null
            // list, an empty list or no match returns without changing anything.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAActive3DViewDelegate != null) 
                                        && eventSink_Helper.m_IGAActive3DViewDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    break;
                                }
                                // Runs only when that helper was the single entry; the release and
                                // the two null assignments bring the object back to the
                                // unconnected state that add_ methods test for.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAEndZoom on a fresh sink helper. The lock makes the lazy Init
        /// and the append a single step with respect to other subscribers and removers on this
        /// instance.
        /// </summary>
        public void add_IGAEndZoom(_DEcIGAEvents_IGAEndZoomEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                // Saving the cookie on the helper is what lets remove_IGAEndZoom and
                // ReleaseAllSinks disconnect this particular sink later.
                eventSink_Helper.m_dwCookie = cookie;
                eventSink_Helper.m_IGAEndZoomDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAEndZoom(_DEcIGAEvents_IGAEndZoomEventHandler handler)
        {
            // Undoes one add_IGAEndZoom: the first helper matching handler in its
            // m_IGAEndZoomDelegate field is taken out and unadvised.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAEndZoomDelegate != null) 
                                        && eventSink_Helper.m_IGAEndZoomDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                // Example: helpers for three different events, count 3, match at
                                // index 2; the helper is removed, the loop breaks here, and the
                                // other two stay advised.
                                if ((count > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAWorkStatusChanged with its own helper and cookie; the
        /// connection point is looked up through Init only if none is open yet.
        /// </summary>
        public void add_IGAWorkStatusChanged(_DEcIGAEvents_IGAWorkStatusChangedEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // The m_IGAWorkStatusChangedDelegate field is the only delegate set on this
                // helper.
                eventSink_Helper.m_IGAWorkStatusChangedDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAWorkStatusChanged(_DEcIGAEvents_IGAWorkStatusChangedEventHandler handler)
        {
            // Removes at most one subscription whose m_IGAWorkStatusChangedDelegate equals
            // handler, closing the connection point when the list would otherwise be left empty.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAWorkStatusChangedDelegate != null) 
                                        && eventSink_Helper.m_IGAWorkStatusChangedDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    break;
                                }
                                // Count was 1 before RemoveAt, so no helper is left to receive
                                // events and the connection point wrapper is released.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAEndMeasure. A new helper is advised on the shared connection
        /// point, keeps the returned cookie, and is appended after its delegate field is filled.
        /// </summary>
        public void add_IGAEndMeasure(_DEcIGAEvents_IGAEndMeasureEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                // One Advise per subscription means the source sees as many sinks as there are
                // live handlers across all events.
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                eventSink_Helper.m_IGAEndMeasureDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAEndMeasure(_DEcIGAEvents_IGAEndMeasureEventHandler handler)
        {
            // Removes the first helper whose m_IGAEndMeasureDelegate equals handler; the scan
            // bound is the count read before removal, and the loop breaks as soon as a match is
            // handled.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAEndMeasureDelegate != null) 
                                        && eventSink_Helper.m_IGAEndMeasureDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    // Keeps the connection open while other helpers remain; the
                                    // count of 2 or more read earlier guarantees the list is not
                                    // empty after this removal.
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAFillDefGridValues through its own sink helper and cookie,
        /// opening the connection point first when none is open.
        /// </summary>
        public void add_IGAFillDefGridValues(_DEcIGAEvents_IGAFillDefGridValuesEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // Only m_IGAFillDefGridValuesDelegate is assigned, so this helper is matched by
                // remove_IGAFillDefGridValues alone.
                eventSink_Helper.m_IGAFillDefGridValuesDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAFillDefGridValues(_DEcIGAEvents_IGAFillDefGridValuesEventHandler handler)
        {
            // Looks for the first helper with m_IGAFillDefGridValuesDelegate equal to handler,
            // removes and unadvises it, and releases the connection point when it was the sole
            // helper.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAFillDefGridValuesDelegate != null) 
                                        && eventSink_Helper.m_IGAFillDefGridValuesDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    break;
                                }
                                // With the list now empty, the connection point is released and
                                // both fields set to null so the next subscription runs Init with
                                // a fresh list.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAFillDefOSnapValues. Each call advises a new helper, so
        /// subscribing twice means two connections and two removals to undo.
        /// </summary>
        public void add_IGAFillDefOSnapValues(_DEcIGAEvents_IGAFillDefOSnapValuesEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                // Advise is called while the lock is held; the helper is listed only if it
                // succeeds.
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                eventSink_Helper.m_IGAFillDefOSnapValuesDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAFillDefOSnapValues(_DEcIGAEvents_IGAFillDefOSnapValuesEventHandler handler)
        {
            // Removes one helper whose m_IGAFillDefOSnapValuesDelegate equals handler, scanning
            // from the front; other events' helpers are skipped by the null test.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAFillDefOSnapValuesDelegate != null) 
                                        && eventSink_Helper.m_IGAFillDefOSnapValuesDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    // Example: count 2 with a match at index 0; the helper is
                                    // removed and unadvised, one helper stays, and the connection
                                    // is kept.
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAAskOpenProject, following the same lazy-connect, advise,
        /// store-cookie, append order as the other add_ methods.
        /// </summary>
        public void add_IGAAskOpenProject(_DEcIGAEvents_IGAAskOpenProjectEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // The handler goes in m_IGAAskOpenProjectDelegate, which remove_IGAAskOpenProject
                // compares against.
                eventSink_Helper.m_IGAAskOpenProjectDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAAskOpenProject(_DEcIGAEvents_IGAAskOpenProjectEventHandler handler)
        {
            // Removes the earliest subscription for this handler in m_IGAAskOpenProjectDelegate
            // and unadvises its cookie; nothing changes when the list is null or no helper
            // matches.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAAskOpenProjectDelegate != null) 
                                        && eventSink_Helper.m_IGAAskOpenProjectDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    break;
                                }
                                // Only the last remaining helper reaches this release; the
                                // connection point is freed and the object returns to its
                                // unconnected state.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGADeleteTempProject with a new helper and cookie; the connection
        /// point is opened through Init when this is the first subscription since construction or
        /// teardown.
        /// </summary>
        public void add_IGADeleteTempProject(_DEcIGAEvents_IGADeleteTempProjectEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // Stored in m_IGADeleteTempProjectDelegate; the cookie was already saved on the
                // line above, before the helper is listed.
                eventSink_Helper.m_IGADeleteTempProjectDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGADeleteTempProject(_DEcIGAEvents_IGADeleteTempProjectEventHandler handler)
        {
            // Scans for the first helper whose m_IGADeleteTempProjectDelegate equals handler and
            // removes it; one call removes one subscription.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGADeleteTempProjectDelegate != null) 
                                        && eventSink_Helper.m_IGADeleteTempProjectDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                // More than one helper before removal means at least one is left,
                                // so the shared connection point stays in use.
                                if ((count > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAActiveFloorChanged on its own connection, advised and recorded
        /// under the instance lock.
        /// </summary>
        public void add_IGAActiveFloorChanged(_DEcIGAEvents_IGAActiveFloorChangedEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                // Advise hands back a cookie unique to this sink on this connection point; it is
                // the key used later by Unadvise.
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                eventSink_Helper.m_IGAActiveFloorChangedDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAActiveFloorChanged(_DEcIGAEvents_IGAActiveFloorChangedEventHandler handler)
        {
            // Removes the first helper whose m_IGAActiveFloorChangedDelegate equals handler,
            // unadvises it, and closes the connection if no helpers remain.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAActiveFloorChangedDelegate != null) 
                                        && eventSink_Helper.m_IGAActiveFloorChangedDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    break;
                                }
                                // Count was 1, so the list is empty; both fields are cleared so
                                // later remove_ calls see a null list and return.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGASelectedNTTDeleted; repeated calls with the same delegate
        /// create separate helpers and cookies.
        /// </summary>
        public void add_IGASelectedNTTDeleted(_DEcIGAEvents_IGASelectedNTTDeletedEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // The m_IGASelectedNTTDeletedDelegate field identifies this helper's event for the
                // matching remove_ method.
                eventSink_Helper.m_IGASelectedNTTDeletedDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGASelectedNTTDeleted(_DEcIGAEvents_IGASelectedNTTDeletedEventHandler handler)
        {
            // Undoes one add_IGASelectedNTTDeleted by removing the earliest helper with an equal
            // m_IGASelectedNTTDeletedDelegate and unadvising its cookie.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGASelectedNTTDeletedDelegate != null) 
                                        && eventSink_Helper.m_IGASelectedNTTDeletedDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    // Example: count 5, match at index 3; after removal 4 helpers
                                    // remain advised and the loop stops here.
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGANumNTTFloorChanged through a new sink helper, opening the
        /// connection point first when needed.
        /// </summary>
        public void add_IGANumNTTFloorChanged(_DEcIGAEvents_IGANumNTTFloorChangedEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                // The cookie written by Advise replaces the initial 0 and is stored on the helper
                // right after.
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                eventSink_Helper.m_IGANumNTTFloorChangedDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGANumNTTFloorChanged(_DEcIGAEvents_IGANumNTTFloorChangedEventHandler handler)
        {
            // Removes at most one helper whose m_IGANumNTTFloorChangedDelegate equals handler; the
            // scan stops at the first match.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGANumNTTFloorChangedDelegate != null) 
                                        && eventSink_Helper.m_IGANumNTTFloorChangedDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    break;
                                }
                                // The removed helper was the only one, so the connection point
                                // wrapper is released and the fields reset for a later Init.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAPluginEvent. One helper is advised per call and appended to the
        /// list after its cookie and delegate are set.
        /// </summary>
        public void add_IGAPluginEvent(_DEcIGAEvents_IGAPluginEventEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // Stored in m_IGAPluginEventDelegate; the other delegate fields of the helper are
                // left null.
                eventSink_Helper.m_IGAPluginEventDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAPluginEvent(_DEcIGAEvents_IGAPluginEventEventHandler handler)
        {
            // Finds the first helper whose m_IGAPluginEventDelegate equals handler, removes it
            // from the list and unadvises its cookie.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAPluginEventDelegate != null) 
                                        && eventSink_Helper.m_IGAPluginEventDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    // Other helpers remain, because the count before removal was
                                    // above 1, so the connection point is kept.
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAViewClickOverNTT on its own connection, with lazy Init when
        /// nothing is connected.
        /// </summary>
        public void add_IGAViewClickOverNTT(_DEcIGAEvents_IGAViewClickOverNTTEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // Only m_IGAViewClickOverNTTDelegate is set, so only remove_IGAViewClickOverNTT
                // can match and remove this helper.
                eventSink_Helper.m_IGAViewClickOverNTTDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAViewClickOverNTT(_DEcIGAEvents_IGAViewClickOverNTTEventHandler handler)
        {
            // Removes the earliest subscription whose m_IGAViewClickOverNTTDelegate equals
            // handler; a null list returns at once.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAViewClickOverNTTDelegate != null) 
                                        && eventSink_Helper.m_IGAViewClickOverNTTDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    break;
                                }
                                // Count of 1 means this was the final helper; the connection point
                                // is released and both fields nulled.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAGetNextUnit through a new helper advised on the shared
        /// connection point.
        /// </summary>
        public void add_IGAGetNextUnit(_DEcIGAEvents_IGAGetNextUnitEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                // If Advise throws, the lock is released by the lock statement and the list keeps
                // its earlier contents.
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                eventSink_Helper.m_IGAGetNextUnitDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAGetNextUnit(_DEcIGAEvents_IGAGetNextUnitEventHandler handler)
        {
            // Removes one helper whose m_IGAGetNextUnitDelegate equals handler and unadvises its
            // cookie, leaving other helpers untouched.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAGetNextUnitDelegate != null) 
                                        && eventSink_Helper.m_IGAGetNextUnitDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    // Example: count 2 and a match at index 1; one helper is left,
                                    // so the connection stays open.
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAGetUnitFormat with its own helper and cookie; Init runs first
        /// only when no connection point is held.
        /// </summary>
        public void add_IGAGetUnitFormat(_DEcIGAEvents_IGAGetUnitFormatEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // Held in m_IGAGetUnitFormatDelegate for matching by remove_IGAGetUnitFormat.
                eventSink_Helper.m_IGAGetUnitFormatDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAGetUnitFormat(_DEcIGAEvents_IGAGetUnitFormatEventHandler handler)
        {
            // Scans the list from the front and removes the first helper with an equal
            // m_IGAGetUnitFormatDelegate, tearing down the connection if it was the last.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAGetUnitFormatDelegate != null) 
                                        && eventSink_Helper.m_IGAGetUnitFormatDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    break;
                                }
                                // Reached when the list held one helper; the connection point is
                                // released so no sink remains connected.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAUnitsChanged on a fresh helper, saving the cookie from Advise
        /// before appending the helper.
        /// </summary>
        public void add_IGAUnitsChanged(_DEcIGAEvents_IGAUnitsChangedEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // The handler goes in m_IGAUnitsChangedDelegate; the helper's other delegate
                // fields stay null.
                eventSink_Helper.m_IGAUnitsChangedDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAUnitsChanged(_DEcIGAEvents_IGAUnitsChangedEventHandler handler)
        {
            // Removes the earliest helper whose m_IGAUnitsChangedDelegate equals handler; further
            // duplicates stay subscribed until removed by later calls.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAUnitsChangedDelegate != null) 
                                        && eventSink_Helper.m_IGAUnitsChangedDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    // With other helpers still listed, only this helper's cookie
                                    // has been unadvised and the loop ends.
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAViewCanSelectNTT through its own sink helper, opened and
        /// advised while the instance lock is held.
        /// </summary>
        public void add_IGAViewCanSelectNTT(_DEcIGAEvents_IGAViewCanSelectNTTEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                // The returned cookie identifies this connection for the later Unadvise in
                // remove_IGAViewCanSelectNTT or ReleaseAllSinks.
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                eventSink_Helper.m_IGAViewCanSelectNTTDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAViewCanSelectNTT(_DEcIGAEvents_IGAViewCanSelectNTTEventHandler handler)
        {
            // Removes one helper whose m_IGAViewCanSelectNTTDelegate equals handler and unadvises
            // it; no match leaves everything as it was.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAViewCanSelectNTTDelegate != null) 
                                        && eventSink_Helper.m_IGAViewCanSelectNTTDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    break;
                                }
                                // Count was 1 before removal, so the list is empty and the
                                // connection point is released.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAViewEndSelectNTT with a new helper and cookie, connecting first
        /// through Init if required.
        /// </summary>
        public void add_IGAViewEndSelectNTT(_DEcIGAEvents_IGAViewEndSelectNTTEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // Stored in m_IGAViewEndSelectNTTDelegate, the field remove_IGAViewEndSelectNTT
                // compares.
                eventSink_Helper.m_IGAViewEndSelectNTTDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAViewEndSelectNTT(_DEcIGAEvents_IGAViewEndSelectNTTEventHandler handler)
        {
            // Removes the earliest helper whose m_IGAViewEndSelectNTTDelegate equals handler,
            // unadvising its cookie and closing the connection if it was the last helper.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAViewEndSelectNTTDelegate != null) 
                                        && eventSink_Helper.m_IGAViewEndSelectNTTDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    // Example: count 3, match at index 0; two helpers remain and
                                    // the connection is kept.
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAViewClearSelectedNTT; each call opens one more connection with
        /// its own cookie.
        /// </summary>
        public void add_IGAViewClearSelectedNTT(_DEcIGAEvents_IGAViewClearSelectedNTTEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // Only m_IGAViewClearSelectedNTTDelegate is assigned on this helper.
                eventSink_Helper.m_IGAViewClearSelectedNTTDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAViewClearSelectedNTT(_DEcIGAEvents_IGAViewClearSelectedNTTEventHandler handler)
        {
            // Finds the first helper with m_IGAViewClearSelectedNTTDelegate equal to handler,
            // takes it out of the list and unadvises it.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAViewClearSelectedNTTDelegate != null) 
                                        && eventSink_Helper.m_IGAViewClearSelectedNTTDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    break;
                                }
                                // The final helper has gone, so the connection point is released
                                // and the fields cleared for a future Init.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAViewStartSelectNTT through a new helper, advised on the
        /// connection point and then recorded in the list.
        /// </summary>
        public void add_IGAViewStartSelectNTT(_DEcIGAEvents_IGAViewStartSelectNTTEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // Stored in m_IGAViewStartSelectNTTDelegate for matching on removal.
                eventSink_Helper.m_IGAViewStartSelectNTTDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAViewStartSelectNTT(_DEcIGAEvents_IGAViewStartSelectNTTEventHandler handler)
        {
            // Removes at most one helper whose m_IGAViewStartSelectNTTDelegate equals handler,
            // scanning in the order helpers were added.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAViewStartSelectNTTDelegate != null) 
                                        && eventSink_Helper.m_IGAViewStartSelectNTTDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    // A count above 1 leaves helpers in the list, so the
                                    // connection point stays open for them.
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGACanStartMultipleSel with its own helper and cookie, connecting
        /// through Init when no connection point is held.
        /// </summary>
        public void add_IGACanStartMultipleSel(_DEcIGAEvents_IGACanStartMultipleSelEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // The handler is kept in m_IGACanStartMultipleSelDelegate; the cookie was saved
                // just before.
                eventSink_Helper.m_IGACanStartMultipleSelDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGACanStartMultipleSel(_DEcIGAEvents_IGACanStartMultipleSelEventHandler handler)
        {
            // Removes the first helper whose m_IGACanStartMultipleSelDelegate equals handler and
            // unadvises its cookie.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGACanStartMultipleSelDelegate != null) 
                                        && eventSink_Helper.m_IGACanStartMultipleSelDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    break;
                                }
                                // Only the last helper reaches this point; the connection point is
                                // released and both fields nulled.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAGetAppPath on a new sink helper, keeping the cookie from Advise
        /// on that helper.
        /// </summary>
        public void add_IGAGetAppPath(_DEcIGAEvents_IGAGetAppPathEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // Stored in m_IGAGetAppPathDelegate, which only remove_IGAGetAppPath inspects.
                eventSink_Helper.m_IGAGetAppPathDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAGetAppPath(_DEcIGAEvents_IGAGetAppPathEventHandler handler)
        {
            // Removes the earliest helper whose m_IGAGetAppPathDelegate equals handler; a null
            // list or no match leaves the object unchanged.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAGetAppPathDelegate != null) 
                                        && eventSink_Helper.m_IGAGetAppPathDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    // Example: count 6, match at index 4; five helpers remain
                                    // advised after this break.
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGASaveUserConfig through its own connection, advised and appended
        /// under the instance lock.
        /// </summary>
        public void add_IGASaveUserConfig(_DEcIGAEvents_IGASaveUserConfigEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // The handler goes in m_IGASaveUserConfigDelegate on this helper only.
                eventSink_Helper.m_IGASaveUserConfigDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGASaveUserConfig(_DEcIGAEvents_IGASaveUserConfigEventHandler handler)
        {
            // Finds the first helper whose m_IGASaveUserConfigDelegate equals handler, removes it,
            // and unadvises its cookie.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGASaveUserConfigDelegate != null) 
                                        && eventSink_Helper.m_IGASaveUserConfigDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    break;
                                }
                                // With the count at 1 before removal, nothing is left connected,
                                // so the connection point is released.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAReadUserConfig with a new helper and cookie; Init runs only
        /// when no connection point is held.
        /// </summary>
        public void add_IGAReadUserConfig(_DEcIGAEvents_IGAReadUserConfigEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // Stored in m_IGAReadUserConfigDelegate for matching by remove_IGAReadUserConfig.
                eventSink_Helper.m_IGAReadUserConfigDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAReadUserConfig(_DEcIGAEvents_IGAReadUserConfigEventHandler handler)
        {
            // Removes one helper whose m_IGAReadUserConfigDelegate equals handler, scanning from
            // index 0 and stopping at the first match.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAReadUserConfigDelegate != null) 
                                        && eventSink_Helper.m_IGAReadUserConfigDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    // Other helpers remain, so only this helper's connection has
                                    // been closed.
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAActionMessageEx on its own helper, separate from any
        /// IGAActionMessage subscription held by the same object.
        /// </summary>
        public void add_IGAActionMessageEx(_DEcIGAEvents_IGAActionMessageExEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // Stored in m_IGAActionMessageExDelegate, a field distinct from
                // m_IGAActionMessageDelegate, so the two events are matched independently.
                eventSink_Helper.m_IGAActionMessageExDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAActionMessageEx(_DEcIGAEvents_IGAActionMessageExEventHandler handler)
        {
            // Removes the earliest helper whose m_IGAActionMessageExDelegate equals handler and
            // unadvises its cookie.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAActionMessageExDelegate != null) 
                                        && eventSink_Helper.m_IGAActionMessageExDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    break;
                                }
                                // The removed helper was the last one, so the connection point is
                                // released and the object returns to its unconnected state.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAGetLastCmdData through a new sink helper, connecting lazily and
        /// saving the Advise cookie.
        /// </summary>
        public void add_IGAGetLastCmdData(_DEcIGAEvents_IGAGetLastCmdDataEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // The handler is held in m_IGAGetLastCmdDataDelegate.
                eventSink_Helper.m_IGAGetLastCmdDataDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAGetLastCmdData(_DEcIGAEvents_IGAGetLastCmdDataEventHandler handler)
        {
            // Removes at most one helper whose m_IGAGetLastCmdDataDelegate equals handler;
            // duplicates need further calls.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAGetLastCmdDataDelegate != null) 
                                        && eventSink_Helper.m_IGAGetLastCmdDataDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    // Example: count 2, match at index 0; one helper is left and
                                    // the connection stays open.
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAExecLastCmdData with its own helper and cookie, advised while
        /// the instance lock is held.
        /// </summary>
        public void add_IGAExecLastCmdData(_DEcIGAEvents_IGAExecLastCmdDataEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // Stored in m_IGAExecLastCmdDataDelegate, the field remove_IGAExecLastCmdData
                // compares against.
                eventSink_Helper.m_IGAExecLastCmdDataDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAExecLastCmdData(_DEcIGAEvents_IGAExecLastCmdDataEventHandler handler)
        {
            // Finds the first helper with m_IGAExecLastCmdDataDelegate equal to handler, removes
            // and unadvises it, and closes the connection if it was the only one.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAExecLastCmdDataDelegate != null) 
                                        && eventSink_Helper.m_IGAExecLastCmdDataDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    break;
                                }
                                // Count was 1, so the list is empty and the connection point
                                // wrapper is released.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAGetLayerGroupTypeID on a new helper, opening the connection
        /// point through Init if none is held.
        /// </summary>
        public void add_IGAGetLayerGroupTypeID(_DEcIGAEvents_IGAGetLayerGroupTypeIDEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // Only m_IGAGetLayerGroupTypeIDDelegate is set on this helper.
                eventSink_Helper.m_IGAGetLayerGroupTypeIDDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAGetLayerGroupTypeID(_DEcIGAEvents_IGAGetLayerGroupTypeIDEventHandler handler)
        {
            // Removes the earliest helper whose m_IGAGetLayerGroupTypeIDDelegate equals handler
            // and unadvises its cookie.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAGetLayerGroupTypeIDDelegate != null) 
                                        && eventSink_Helper.m_IGAGetLayerGroupTypeIDDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    // A count above 1 means helpers remain, so the connection is
                                    // kept and the loop ends.
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGACanShowLayer with its own sink helper and cookie.
        /// </summary>
        public void add_IGACanShowLayer(_DEcIGAEvents_IGACanShowLayerEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // Stored in m_IGACanShowLayerDelegate for matching by remove_IGACanShowLayer.
                eventSink_Helper.m_IGACanShowLayerDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGACanShowLayer(_DEcIGAEvents_IGACanShowLayerEventHandler handler)
        {
            // Removes one helper whose m_IGACanShowLayerDelegate equals handler; no match leaves
            // the list unchanged.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGACanShowLayerDelegate != null) 
                                        && eventSink_Helper.m_IGACanShowLayerDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    break;
                                }
                                // The last helper has been removed, so the connection point is
                                // released and both fields nulled.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGACanShowObjGroup through a new helper advised on the shared
        /// connection point.
        /// </summary>
        public void add_IGACanShowObjGroup(_DEcIGAEvents_IGACanShowObjGroupEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // The handler is kept in m_IGACanShowObjGroupDelegate.
                eventSink_Helper.m_IGACanShowObjGroupDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGACanShowObjGroup(_DEcIGAEvents_IGACanShowObjGroupEventHandler handler)
        {
            // Removes the first helper whose m_IGACanShowObjGroupDelegate equals handler and
            // unadvises its cookie.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGACanShowObjGroupDelegate != null) 
                                        && eventSink_Helper.m_IGACanShowObjGroupDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    // Example: count 3, match at index 2; two helpers stay and the
                                    // loop breaks here.
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGADBCViewerActivated with its own helper and cookie, connecting
        /// lazily when needed.
        /// </summary>
        public void add_IGADBCViewerActivated(_DEcIGAEvents_IGADBCViewerActivatedEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // Stored in m_IGADBCViewerActivatedDelegate on this helper only.
                eventSink_Helper.m_IGADBCViewerActivatedDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGADBCViewerActivated(_DEcIGAEvents_IGADBCViewerActivatedEventHandler handler)
        {
            // Removes the earliest helper whose m_IGADBCViewerActivatedDelegate equals handler; a
            // null list returns at once.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGADBCViewerActivatedDelegate != null) 
                                        && eventSink_Helper.m_IGADBCViewerActivatedDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    break;
                                }
                                // Reached only when the count was 1; the connection point is
                                // released so no sink stays attached.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAOpenHelpMessage through a new sink helper and cookie.
        /// </summary>
        public void add_IGAOpenHelpMessage(_DEcIGAEvents_IGAOpenHelpMessageEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // The handler is held in m_IGAOpenHelpMessageDelegate.
                eventSink_Helper.m_IGAOpenHelpMessageDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAOpenHelpMessage(_DEcIGAEvents_IGAOpenHelpMessageEventHandler handler)
        {
            // Removes one helper whose m_IGAOpenHelpMessageDelegate equals handler and unadvises
            // it.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAOpenHelpMessageDelegate != null) 
                                        && eventSink_Helper.m_IGAOpenHelpMessageDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    // Other helpers remain, so the shared connection point stays
                                    // open.
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGACanSelectModifyBar with its own helper, advised under the
        /// instance lock.
        /// </summary>
        public void add_IGACanSelectModifyBar(_DEcIGAEvents_IGACanSelectModifyBarEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // Stored in m_IGACanSelectModifyBarDelegate for matching on removal.
                eventSink_Helper.m_IGACanSelectModifyBarDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGACanSelectModifyBar(_DEcIGAEvents_IGACanSelectModifyBarEventHandler handler)
        {
            // Removes the earliest helper whose m_IGACanSelectModifyBarDelegate equals handler,
            // closing the connection if it was the last helper.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGACanSelectModifyBarDelegate != null) 
                                        && eventSink_Helper.m_IGACanSelectModifyBarDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    break;
                                }
                                // Count was 1 before removal, so the connection point is released
                                // and the fields reset.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGAViewZCoordsMultiplierChanged through a new helper and cookie,
        /// connecting first when no connection point is held.
        /// </summary>
        public void add_IGAViewZCoordsMultiplierChanged(_DEcIGAEvents_IGAViewZCoordsMultiplierChangedEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // Only m_IGAViewZCoordsMultiplierChangedDelegate is assigned on this helper.
                eventSink_Helper.m_IGAViewZCoordsMultiplierChangedDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGAViewZCoordsMultiplierChanged(_DEcIGAEvents_IGAViewZCoordsMultiplierChangedEventHandler handler)
        {
            // Removes one helper whose m_IGAViewZCoordsMultiplierChangedDelegate equals handler
            // and unadvises its cookie.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGAViewZCoordsMultiplierChangedDelegate != null) 
                                        && eventSink_Helper.m_IGAViewZCoordsMultiplierChangedDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    // Example: count 2, match at index 1; one helper remains and
                                    // the connection is kept.
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes handler to IGALayerAction with its own sink helper, saving the Advise cookie
        /// before the helper is appended.
        /// </summary>
        public void add_IGALayerAction(_DEcIGAEvents_IGALayerActionEventHandler handler)
        {
            ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
            int cookie;
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                eventSink_Helper = new ObriMex._DEcIGAEvents_SinkHelper();
                cookie = 0;
                m_ConnectionPoint.Advise(eventSink_Helper, out cookie);
                eventSink_Helper.m_dwCookie = cookie;
                // Stored in m_IGALayerActionDelegate, the field remove_IGALayerAction compares.
                eventSink_Helper.m_IGALayerActionDelegate = handler;
                m_aEventSinkHelpers.Add(eventSink_Helper);
            }
        }

        /// <summary>
        ///  
    //     Removes event handler.
    //     
        /// </summary>

        public void remove_IGALayerAction(_DEcIGAEvents_IGALayerActionEventHandler handler)
        {
            // Removes the earliest helper whose m_IGALayerActionDelegate equals handler, unadvises
            // it, and tears down the connection if the list would be left empty.
            lock (this)
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count;
                    int index;
                    ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper;
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((index < count))
                    {
                        do
                        {
                            eventSink_Helper = ((ObriMex._DEcIGAEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((eventSink_Helper.m_IGALayerActionDelegate != null) 
                                        && eventSink_Helper.m_IGALayerActionDelegate.Equals(handler)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                                if ((count > 1))
                                {
                                    break;
                                }
                                // The last helper is gone, so the connection point is released and
                                // both fields nulled for a future Init.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Only stores the container cast to IConnectionPointContainer; no connection is made until
        /// the first add_ call. An object that does not support that interface makes the cast throw
        /// InvalidCastException here, before any event can be subscribed.
        /// </summary>
        public _DEcIGAEvents_EventProvider(object container)
        {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }

        /// <summary>
        /// Unadvises every sink still attached and releases the connection point.
        /// </summary>
        public void Dispose()
        {
            // Unadvises the helpers still listed and releases the connection point; a second
            // Dispose call does nothing, because it finds m_ConnectionPoint null.
            ReleaseAllSinks();
            // Asks the runtime to skip finalization of this instance, since the COM connection has
            // already been released here.
            System.GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Shared teardown: under the lock it unadvises each listed helper's cookie, releases the
        /// connection point and nulls both fields. The object is then in its pre-connection state,
        /// so a later add_ call would run Init and connect again through the stored container.
        /// </summary>
        private void ReleaseAllSinks()
        {
            lock (this)
            {
                // Nothing to release when no connection was opened or the last remove_ call
                // already released it.
                if ((this.m_ConnectionPoint != null))
                {
                    if ((this.m_aEventSinkHelpers != null))
                    {
                        // Iterates without removing; the whole list is dropped below instead, so
                        // no index shifting is involved.
                        foreach (ObriMex._DEcIGAEvents_SinkHelper eventSink_Helper in this.m_aEventSinkHelpers)
                        {
                            this.m_ConnectionPoint.Unadvise(eventSink_Helper.m_dwCookie);
                        }
                    }
                    // ReleaseComObject decrements the reference count of the runtime wrapper for
                    // the connection point; the field is cleared right after, so no later call
                    // reaches the released wrapper.
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    this.m_ConnectionPoint = null;
                    this.m_aEventSinkHelpers = null;
                }
            }
        }
    }
}
#pragma warning restore 1591
