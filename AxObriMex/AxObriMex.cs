/*
 * Hosts a COM command bar control inside Windows Forms by deriving from AxHost, and exposes its
 * methods and events as ordinary .NET members. AxHost creates the control from the class id;
 * AttachInterfaces then casts the running object to ObriMex._DEcCmdBar and stores it in ocx. Every
 * wrapper method checks ocx before forwarding its arguments, so calls made before attachment, or
 * after a failed cast, throw InvalidActiveXStateException. CreateSink registers an event
 * multicaster with the control's _DEcCmdBarEvents connection point, and DetachSink disconnects it.
 * Five events use lock-free add and remove accessors and are fired through internal Raise methods,
 * which pass one of the plain argument classes at the bottom of the file.
 */
namespace AxObriMex
{
    using System;
    using System.ComponentModel;
    using System.Threading;
    using System.Windows.Forms;

    /// <summary>
    /// ClsidAttribute carries the same class id string that the constructor passes to AxHost.
    /// DefaultEvent makes CmdBarItemClicked the event the forms designer selects by default.
    /// </summary>
    [ClsidAttribute("{c9718100-14d9-4121-a519-89cf4f6f22f6}"), DefaultEvent("CmdBarItemClicked"), DesignTimeVisible(true)]
    public class AxEcCmdBar : AxHost
    {
        /// <summary>
        /// Backing delegate for CmdBarItemClicked. It is null until the first handler is added, is
        /// replaced only by the compare-and-swap loops in the accessors, and is read by
        /// RaiseOnCmdBarItemClicked.
        /// </summary>
        private _DEcCmdBarEvents_CmdBarItemClickedEventHandler CmdBarItemClickedEvent;
        private _DEcCmdBarEvents_CmdBarGroupItemClickedEventHandler CmdBarGroupItemClickedEvent;
        private _DEcCmdBarEvents_CmdBarFolderChangingEventHandler CmdBarFolderChangingEvent;
        private _DEcCmdBarEvents_CmdBarFolderChangedEventHandler CmdBarFolderChangedEvent;
        private _DEcCmdBarEvents_CmdBarItemChangingEventHandler CmdBarItemChangingEvent;
        /// <summary>
        /// Created in CreateSink and handed to the connection point as the object that receives the
        /// control's events.
        /// </summary>
        private AxEcCmdBarEventMulticaster eventMulticaster;
        /// <summary>
        /// Connection returned when the sink is registered, and the handle DetachSink uses to
        /// unregister it. It stays null if CreateSink fails before or during the connection.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        /// <summary>
        /// Typed interface to the running control, assigned only in AttachInterfaces. While it is
        /// null, every forwarding method below throws instead of calling the control.
        /// </summary>
        private ObriMex._DEcCmdBar ocx;

        /// <summary>
        /// Only hands the class id to AxHost, which uses it to create the control. Nothing else is
        /// set up here, so ocx remains null until AttachInterfaces runs.
        /// </summary>
        public AxEcCmdBar() : base("c9718100-14d9-4121-a519-89cf4f6f22f6")
        {
        }

        /// <summary>
        /// Delegates are immutable, so a handler is added by building a new combined delegate and
        /// publishing it atomically, without taking a lock.
        /// </summary>
        public event _DEcCmdBarEvents_CmdBarItemClickedEventHandler CmdBarItemClicked
        {
            add
            {
                // Snapshot of the current list; each pass of the loop works from the value seen
                // most recently.
                _DEcCmdBarEvents_CmdBarItemClickedEventHandler eventHandler = this.CmdBarItemClickedEvent;
                while (true)
                {
                    _DEcCmdBarEvents_CmdBarItemClickedEventHandler previous = eventHandler;
                    // If previous is null, Combine returns value itself; if value is null, it
                    // returns previous unchanged.
                    _DEcCmdBarEvents_CmdBarItemClickedEventHandler combined = (_DEcCmdBarEvents_CmdBarItemClickedEventHandler)Delegate.Combine(previous, value);
                    // Stores combined only if the field still holds previous, and always returns
                    // what the field held. If another thread added a handler after the snapshot
                    // (field A became A+B), the swap fails, A+B comes back, and the next pass
                    // combines onto A+B so B is not lost.
                    eventHandler = Interlocked.CompareExchange<_DEcCmdBarEvents_CmdBarItemClickedEventHandler>(ref this.CmdBarItemClickedEvent, combined, previous);
                    // Success is judged by reference identity: the swap took effect exactly when
                    // the returned value is the snapshot.
                    if (ReferenceEquals(eventHandler, previous))
                    {
                        return;
                    }
                }
            }
            // Mirrors add, using Delegate.Remove and retrying the same way when another thread
            // changed the list in between.
            remove
            {
                _DEcCmdBarEvents_CmdBarItemClickedEventHandler eventHandler = this.CmdBarItemClickedEvent;
                while (true)
                {
                    _DEcCmdBarEvents_CmdBarItemClickedEventHandler previous = eventHandler;
                    // Remove takes off the last occurrence of value. If value is not subscribed,
                    // previous comes back unchanged and the swap is a harmless no-op. Removing the
                    // only handler yields null.
                    _DEcCmdBarEvents_CmdBarItemClickedEventHandler remaining = (_DEcCmdBarEvents_CmdBarItemClickedEventHandler)Delegate.Remove(previous, value);
                    // On failure the freshly returned list becomes the new snapshot, so the retry
                    // removes value from the current subscribers rather than from a stale copy.
                    eventHandler = Interlocked.CompareExchange<_DEcCmdBarEvents_CmdBarItemClickedEventHandler>(ref this.CmdBarItemClickedEvent, remaining, previous);
                    if (ReferenceEquals(eventHandler, previous))
                    {
                        return;
                    }
                }
            }
        }

        /// <summary>
        /// Same compare-and-swap pattern as CmdBarItemClicked. Its handlers receive the folder id,
        /// the group id and four edge coordinates.
        /// </summary>
        public event _DEcCmdBarEvents_CmdBarGroupItemClickedEventHandler CmdBarGroupItemClicked
        {
            add
            {
                _DEcCmdBarEvents_CmdBarGroupItemClickedEventHandler eventHandler = this.CmdBarGroupItemClickedEvent;
                while (true)
                {
                    _DEcCmdBarEvents_CmdBarGroupItemClickedEventHandler previous = eventHandler;
                    _DEcCmdBarEvents_CmdBarGroupItemClickedEventHandler combined = (_DEcCmdBarEvents_CmdBarGroupItemClickedEventHandler)Delegate.Combine(previous, value);
                    eventHandler = Interlocked.CompareExchange<_DEcCmdBarEvents_CmdBarGroupItemClickedEventHandler>(ref this.CmdBarGroupItemClickedEvent, combined, previous);
                    if (ReferenceEquals(eventHandler, previous))
                    {
                        return;
                    }
                }
            }
            remove
            {
                _DEcCmdBarEvents_CmdBarGroupItemClickedEventHandler eventHandler = this.CmdBarGroupItemClickedEvent;
                while (true)
                {
                    _DEcCmdBarEvents_CmdBarGroupItemClickedEventHandler previous = eventHandler;
                    _DEcCmdBarEvents_CmdBarGroupItemClickedEventHandler remaining = (_DEcCmdBarEvents_CmdBarGroupItemClickedEventHandler)Delegate.Remove(previous, value);
                    eventHandler = Interlocked.CompareExchange<_DEcCmdBarEvents_CmdBarGroupItemClickedEventHandler>(ref this.CmdBarGroupItemClickedEvent, remaining, previous);
                    if (ReferenceEquals(eventHandler, previous))
                    {
                        return;
                    }
                }
            }
        }

        /// <summary>
        /// Same add and remove pattern. Its argument object carries the current and new folder ids
        /// and a short named cancel.
        /// </summary>
        public event _DEcCmdBarEvents_CmdBarFolderChangingEventHandler CmdBarFolderChanging
        {
            add
            {
                _DEcCmdBarEvents_CmdBarFolderChangingEventHandler eventHandler = this.CmdBarFolderChangingEvent;
                while (true)
                {
                    _DEcCmdBarEvents_CmdBarFolderChangingEventHandler previous = eventHandler;
                    _DEcCmdBarEvents_CmdBarFolderChangingEventHandler combined = (_DEcCmdBarEvents_CmdBarFolderChangingEventHandler)Delegate.Combine(previous, value);
                    eventHandler = Interlocked.CompareExchange<_DEcCmdBarEvents_CmdBarFolderChangingEventHandler>(ref this.CmdBarFolderChangingEvent, combined, previous);
                    if (ReferenceEquals(eventHandler, previous))
                    {
                        return;
                    }
                }
            }
            remove
            {
                _DEcCmdBarEvents_CmdBarFolderChangingEventHandler eventHandler = this.CmdBarFolderChangingEvent;
                while (true)
                {
                    _DEcCmdBarEvents_CmdBarFolderChangingEventHandler previous = eventHandler;
                    _DEcCmdBarEvents_CmdBarFolderChangingEventHandler remaining = (_DEcCmdBarEvents_CmdBarFolderChangingEventHandler)Delegate.Remove(previous, value);
                    eventHandler = Interlocked.CompareExchange<_DEcCmdBarEvents_CmdBarFolderChangingEventHandler>(ref this.CmdBarFolderChangingEvent, remaining, previous);
                    if (ReferenceEquals(eventHandler, previous))
                    {
                        return;
                    }
                }
            }
        }

        /// <summary>
        /// Same pattern. Its argument holds a single folder id.
        /// </summary>
        public event _DEcCmdBarEvents_CmdBarFolderChangedEventHandler CmdBarFolderChanged
        {
            add
            {
                _DEcCmdBarEvents_CmdBarFolderChangedEventHandler eventHandler = this.CmdBarFolderChangedEvent;
                while (true)
                {
                    _DEcCmdBarEvents_CmdBarFolderChangedEventHandler previous = eventHandler;
                    _DEcCmdBarEvents_CmdBarFolderChangedEventHandler combined = (_DEcCmdBarEvents_CmdBarFolderChangedEventHandler)Delegate.Combine(previous, value);
                    eventHandler = Interlocked.CompareExchange<_DEcCmdBarEvents_CmdBarFolderChangedEventHandler>(ref this.CmdBarFolderChangedEvent, combined, previous);
                    if (ReferenceEquals(eventHandler, previous))
                    {
                        return;
                    }
                }
            }
            remove
            {
                _DEcCmdBarEvents_CmdBarFolderChangedEventHandler eventHandler = this.CmdBarFolderChangedEvent;
                while (true)
                {
                    _DEcCmdBarEvents_CmdBarFolderChangedEventHandler previous = eventHandler;
                    _DEcCmdBarEvents_CmdBarFolderChangedEventHandler remaining = (_DEcCmdBarEvents_CmdBarFolderChangedEventHandler)Delegate.Remove(previous, value);
                    eventHandler = Interlocked.CompareExchange<_DEcCmdBarEvents_CmdBarFolderChangedEventHandler>(ref this.CmdBarFolderChangedEvent, remaining, previous);
                    if (ReferenceEquals(eventHandler, previous))
                    {
                        return;
                    }
                }
            }
        }

        /// <summary>
        /// Same pattern. Its argument holds the current folder and item ids and a short named
        /// cancel.
        /// </summary>
        public event _DEcCmdBarEvents_CmdBarItemChangingEventHandler CmdBarItemChanging
        {
            add
            {
                _DEcCmdBarEvents_CmdBarItemChangingEventHandler eventHandler = this.CmdBarItemChangingEvent;
                while (true)
                {
                    _DEcCmdBarEvents_CmdBarItemChangingEventHandler previous = eventHandler;
                    _DEcCmdBarEvents_CmdBarItemChangingEventHandler combined = (_DEcCmdBarEvents_CmdBarItemChangingEventHandler)Delegate.Combine(previous, value);
                    eventHandler = Interlocked.CompareExchange<_DEcCmdBarEvents_CmdBarItemChangingEventHandler>(ref this.CmdBarItemChangingEvent, combined, previous);
                    if (ReferenceEquals(eventHandler, previous))
                    {
                        return;
                    }
                }
            }
            remove
            {
                _DEcCmdBarEvents_CmdBarItemChangingEventHandler eventHandler = this.CmdBarItemChangingEvent;
                while (true)
                {
                    _DEcCmdBarEvents_CmdBarItemChangingEventHandler previous = eventHandler;
                    _DEcCmdBarEvents_CmdBarItemChangingEventHandler remaining = (_DEcCmdBarEvents_CmdBarItemChangingEventHandler)Delegate.Remove(previous, value);
                    eventHandler = Interlocked.CompareExchange<_DEcCmdBarEvents_CmdBarItemChangingEventHandler>(ref this.CmdBarItemChangingEvent, remaining, previous);
                    if (ReferenceEquals(eventHandler, previous))
                    {
                        return;
                    }
                }
            }
        }

        /// <summary>
        /// Like every method that follows, this checks ocx first and then forwards its arguments
        /// unchanged. The exception it throws names the method and reports MethodInvoke as the kind
        /// of access that failed.
        /// </summary>
        public virtual void CreateFolderImages(int folderItemID, short imgWidth, int backColor)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CreateFolderImages", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Width is a short and the colour is an int because the control's interface declares
            // them that way; no conversion is done here.
            this.ocx.CreateFolderImages(folderItemID, imgWidth, backColor);
        }

        public virtual void AddFolderImage(int folderItemID, int hIcon)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AddFolderImage", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AddFolderImage(folderItemID, hIcon);
        }

        /// <summary>
        /// The int returned by the control is passed back unchanged. This wrapper gives it no
        /// meaning of its own.
        /// </summary>
        public virtual int AddItemsFolder(string folderName, int folderItemID, short iGAFolder)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AddItemsFolder", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AddItemsFolder(folderName, folderItemID, iGAFolder);
        }

        /// <summary>
        /// AxHost calls this override once the underlying object exists. It is the only place ocx
        /// is assigned, so the control's methods are unusable until it has run successfully.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // GetOcx returns the underlying COM object. If it does not implement _DEcCmdBar,
                // the InvalidCastException is caught, as is any other exception, and ocx keeps its
                // previous value, usually null.
                this.ocx = (ObriMex._DEcCmdBar) base.GetOcx();
            }
            catch (InvalidCastException)
            {
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// The two colours are passed as raw ints in the control's own encoding. GetBackColors
        /// reads the same pair back through ref parameters.
        /// </summary>
        public virtual void SetBackColors(int startColor, int endColor)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetBackColors", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetBackColors(startColor, endColor);
        }

        public virtual void SetBackCaption(string caption)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetBackCaption", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetBackCaption(caption);
        }

        /// <summary>
        /// All six arguments are forwarded in the same order. The short and int types must match
        /// the control's interface, so callers narrow values themselves. For example, an index
        /// above 32767 needs an explicit cast and would wrap.
        /// </summary>
        public virtual int InsertFolderItem(int parentFolderID, short itemIndex, string itemText, short itemImgPos, int itemDisImgPos, int itemID)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("InsertFolderItem", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.InsertFolderItem(parentFolderID, itemIndex, itemText, itemImgPos, itemDisImgPos, itemID);
        }

        /// <summary>
        /// Same signature and forwarding as InsertFolderItem, but it calls the control's group
        /// insertion method.
        /// </summary>
        public virtual int InsertFolderItemGroup(int parentFolderID, short itemIndex, string itemText, short itemImgPos, int itemDisImgPos, int itemID)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("InsertFolderItemGroup", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.InsertFolderItemGroup(parentFolderID, itemIndex, itemText, itemImgPos, itemDisImgPos, itemID);
        }

        /// <summary>
        /// enable and redraw are shorts passed straight through; this wrapper does not interpret
        /// them as booleans.
        /// </summary>
        public virtual int EnableFolder(int folderItemID, short enable, short redraw)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("EnableFolder", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.EnableFolder(folderItemID, enable, redraw);
        }

        public virtual int EnableItem(int folderItemID, int itemID, short enable, short redraw)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("EnableItem", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.EnableItem(folderItemID, itemID, enable, redraw);
        }

        public virtual void SetAnimationTickCount(int value)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetAnimationTickCount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetAnimationTickCount(value);
        }

        /// <summary>
        /// The enum value is passed as is, so combined flags reach the control exactly as the
        /// caller built them.
        /// </summary>
        public virtual void SetControlFlags(ObriMex.enumCMDBARCtlFlag dwFlags)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetControlFlags", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetControlFlags(dwFlags);
        }

        public virtual int SetSelFolder(int folderItemID)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetSelFolder", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetSelFolder(folderItemID);
        }

        /// <summary>
        /// selected is a short, like the other flag arguments, and the control's int result is
        /// returned unchanged.
        /// </summary>
        public virtual int SetSelItem(int folderItemID, int itemID, short selected)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetSelItem", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetSelItem(folderItemID, itemID, selected);
        }

        /// <summary>
        /// The four ref ints are handed to the control by reference, so whatever it writes comes
        /// back in the caller's variables. The values they held before the call also reach the
        /// control.
        /// </summary>
        public virtual int GetItemRect(int folderItemID, int itemID, ref int itemRectLeft, ref int itemRectTop, ref int itemRectRight, ref int itemRectBottom)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetItemRect", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetItemRect(folderItemID, itemID, ref itemRectLeft, ref itemRectTop, ref itemRectRight, ref itemRectBottom);
        }

        /// <summary>
        /// Passes the caller's object straight through to the control.
        /// </summary>
        public virtual void SetIGACtrl(ObriMex.EcIGA iGAClass)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetIGACtrl", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetIGACtrl(iGAClass);
        }

        /// <summary>
        /// removeAlsoImages is forwarded as a short; any effect it has is decided by the control.
        /// </summary>
        public virtual int RemoveItemsFolder(int folderItemID, short removeAlsoImages)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("RemoveItemsFolder", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RemoveItemsFolder(folderItemID, removeAlsoImages);
        }

        public virtual int RemoveFolderItem(int parentFolderID, int itemID)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("RemoveFolderItem", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RemoveFolderItem(parentFolderID, itemID);
        }

        /// <summary>
        /// Results come back only through the two ref parameters; there is no return value.
        /// </summary>
        public virtual void GetSelItem(ref int pFolderItemID, ref int pItemID)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetSelItem", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.GetSelItem(ref pFolderItemID, ref pItemID);
        }

        /// <summary>
        /// Takes no arguments, but still throws when the control is not attached.
        /// </summary>
        public virtual void Redraw()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("Redraw", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Redraw();
        }

        public virtual int GetFolderPos(int folderID)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetFolderPos", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetFolderPos(folderID);
        }

        public virtual int GetFolderItemPos(int folderID, int itemID)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetFolderItemPos", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetFolderItemPos(folderID, itemID);
        }

        public virtual void SetBackCaptionHeight(int captionHeight)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetBackCaptionHeight", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetBackCaptionHeight(captionHeight);
        }

        /// <summary>
        /// The flag is an int here, while other flags in this class are shorts; each type mirrors
        /// the control's interface.
        /// </summary>
        public virtual void SetSmallIcons(int bSmallIcons)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetSmallIcons", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetSmallIcons(bSmallIcons);
        }

        /// <summary>
        /// Counterpart of SetBackColors. Both colours are written into the caller's variables.
        /// </summary>
        public virtual void GetBackColors(ref int pStartColor, ref int pEndColor)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetBackColors", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.GetBackColors(ref pStartColor, ref pEndColor);
        }

        /// <summary>
        /// Returns the string produced by the control without checking or copying it.
        /// </summary>
        public virtual string GetBackCaption()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetBackCaption", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetBackCaption();
        }

        public virtual int IsItemEnabled(int parentFolderID, int itemID)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("IsItemEnabled", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.IsItemEnabled(parentFolderID, itemID);
        }

        /// <summary>
        /// Forwarded with no arguments. The result depends only on the control.
        /// </summary>
        public virtual void RemoveAll()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("RemoveAll", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.RemoveAll();
        }

        /// <summary>
        /// AxHost calls this to hook up events. The multicaster must exist before the cookie,
        /// because it is the sink object passed to the connection point.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxEcCmdBarEventMulticaster(this);
                // Connects the sink to the control's connection point for the _DEcCmdBarEvents
                // interface. If this throws, the exception is caught, cookie stays unassigned and
                // no events arrive, although the control still works.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ObriMex._DEcCmdBarEvents));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Disconnects the event connection made in CreateSink. Any exception is caught, including
        /// the NullReferenceException raised when cookie was never assigned.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Internal, so only code in this assembly can fire the event. It does nothing when no
        /// handler is subscribed, and it passes the sender and argument object on unchanged.
        /// </summary>
        internal void RaiseOnCmdBarItemClicked(object sender, _DEcCmdBarEvents_CmdBarItemClickedEvent e)
        {
            if (this.CmdBarItemClickedEvent != null)
            {
                this.CmdBarItemClickedEvent(sender, e);
            }
        }

        /// <summary>
        /// Same null check and invocation for the group click event.
        /// </summary>
        internal void RaiseOnCmdBarGroupItemClicked(object sender, _DEcCmdBarEvents_CmdBarGroupItemClickedEvent e)
        {
            if (this.CmdBarGroupItemClickedEvent != null)
            {
                this.CmdBarGroupItemClickedEvent(sender, e);
            }
        }

        /// <summary>
        /// Subscribers share the one argument object passed in, so any field a handler changes is
        /// visible to the caller once this returns.
        /// </summary>
        internal void RaiseOnCmdBarFolderChanging(object sender, _DEcCmdBarEvents_CmdBarFolderChangingEvent e)
        {
            if (this.CmdBarFolderChangingEvent != null)
            {
                this.CmdBarFolderChangingEvent(sender, e);
            }
        }

        /// <summary>
        /// Same pattern for the folder changed event.
        /// </summary>
        internal void RaiseOnCmdBarFolderChanged(object sender, _DEcCmdBarEvents_CmdBarFolderChangedEvent e)
        {
            if (this.CmdBarFolderChangedEvent != null)
            {
                this.CmdBarFolderChangedEvent(sender, e);
            }
        }

        /// <summary>
        /// Same pattern for the item changing event; its argument also carries a cancel field that
        /// handlers can assign.
        /// </summary>
        internal void RaiseOnCmdBarItemChanging(object sender, _DEcCmdBarEvents_CmdBarItemChangingEvent e)
        {
            if (this.CmdBarItemChangingEvent != null)
            {
                this.CmdBarItemChangingEvent(sender, e);
            }
        }
    }

    /// <summary>
    /// Plain holder of public mutable fields, filled once by the constructor.
    /// </summary>
    public class _DEcCmdBarEvents_CmdBarItemClickedEvent
    {
        public int folderItemID;
        public int itemID;

        public _DEcCmdBarEvents_CmdBarItemClickedEvent(int folderItemID, int itemID)
        {
            this.folderItemID = folderItemID;
            this.itemID = itemID;
        }
    }

    public class _DEcCmdBarEvents_CmdBarFolderChangedEvent
    {
        public int folderItemID;

        public _DEcCmdBarEvents_CmdBarFolderChangedEvent(int folderItemID)
        {
            this.folderItemID = folderItemID;
        }
    }

    /// <summary>
    /// The constructor takes the ids first and cancel last, while the fields are declared in a
    /// different order. Callers must follow the constructor's order.
    /// </summary>
    public class _DEcCmdBarEvents_CmdBarFolderChangingEvent
    {
        public int curFolderItemID;
        /// <summary>
        /// A short rather than a bool, matching the other flag values used in this file.
        /// </summary>
        public short cancel;
        public int newFolderItemID;

        public _DEcCmdBarEvents_CmdBarFolderChangingEvent(int curFolderItemID, int newFolderItemID, short cancel)
        {
            this.curFolderItemID = curFolderItemID;
            this.newFolderItemID = newFolderItemID;
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// The four coordinates are stored as given. Nothing checks that left is at most right or top
    /// is at most bottom.
    /// </summary>
    public class _DEcCmdBarEvents_CmdBarGroupItemClickedEvent
    {
        public int folderItemID;
        public int groupID;
        public int groupItemLeft;
        public int groupItemTop;
        public int groupItemRight;
        public int groupItemBottom;

        public _DEcCmdBarEvents_CmdBarGroupItemClickedEvent(int folderItemID, int groupID, int groupItemLeft, int groupItemTop, int groupItemRight, int groupItemBottom)
        {
            this.folderItemID = folderItemID;
            this.groupID = groupID;
            this.groupItemLeft = groupItemLeft;
            this.groupItemTop = groupItemTop;
            this.groupItemRight = groupItemRight;
            this.groupItemBottom = groupItemBottom;
        }
    }

    /// <summary>
    /// Also takes the ids first and cancel last, and keeps cancel as a short.
    /// </summary>
    public class _DEcCmdBarEvents_CmdBarItemChangingEvent
    {
        public int curFolderID;
        public int curItemID;
        public short cancel;

        public _DEcCmdBarEvents_CmdBarItemChangingEvent(int curFolderID, int curItemID, short cancel)
        {
            this.curFolderID = curFolderID;
            this.curItemID = curItemID;
            this.cancel = cancel;
        }
    }
}
