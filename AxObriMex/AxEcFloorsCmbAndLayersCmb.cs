/*
 * Wraps two ActiveX combo controls, a floor list and a layer list, as Windows Forms controls by
 * deriving from AxHost. For each one, AxHost creates the COM object from the CLSID given to the
 * constructor, AttachInterfaces casts it into the private ocx field, and every public method
 * checks ocx and then forwards its arguments and result to the COM method of the same name.
 * CreateSink registers an event sink with the control's connection point and keeps the cookie that
 * DetachSink later uses to unregister it. Events reach .NET subscribers through internal Raise
 * methods, which pass plain argument classes with public fields. Floors are keyed by an int ID and
 * layers by a string ID, so the two wrappers look alike but their signatures are not
 * interchangeable.
 */
namespace AxObriMex {
    /// <summary>
    /// DefaultEvent names the event the Windows Forms designer wires up when the control is
    /// double-clicked. DesignTimeVisible lets the control appear in the designer. The Clsid
    /// attribute carries the same GUID that the constructor passes to AxHost.
    /// </summary>
    [System.ComponentModel.DefaultEvent("SelectedFloorChanged")]
    [System.ComponentModel.DesignTimeVisible(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{d1a2a576-ea8f-4bab-8fc8-e3a07ae7f039}")]
    public class AxEcFloorsCmb : AxHost {
        
        /// <summary>
        /// Typed view of the hosted COM object. It is null until AttachInterfaces succeeds, and
        /// while it is null every public method below throws InvalidActiveXStateException instead
        /// of calling into the control.
        /// </summary>
        private ObriMex._DEcFloorsCmb ocx;
        
        /// <summary>
        /// Sink object built in CreateSink with a reference back to this wrapper. It is the object
        /// registered with the control's event connection point for the _DEcFloorsCmbEvents
        /// interface.
        /// </summary>
        private AxEcFloorsCmbEventMulticaster eventMulticaster;
        
        /// <summary>
        /// Registration handle returned by the connection point. DetachSink needs it to unregister
        /// the sink, and it stays null if CreateSink failed before the assignment.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// Backing delegate for SelectedFloorChanged. Like the four fields after it, it is null
        /// while there are no subscribers and is replaced as a whole by the accessors below, never
        /// changed in place.
        /// </summary>
        private _DEcFloorsCmbEvents_SelectedFloorChangedEventHandler SelectedFloorChangedEvent;

        private _DEcFloorsCmbEvents_FloorPropertiesChangedEventHandler FloorPropertiesChangedEvent;

        private _DEcFloorsCmbEvents_SelectedFloorChangingEventHandler SelectedFloorChangingEvent;

        private _DEcFloorsCmbEvents_FloorPropertiesChangingEventHandler FloorPropertiesChangingEvent;

        private System.EventHandler FloorComboListClosedEvent;
        
        /// <summary>
        /// The CLSID string tells AxHost which ActiveX class to create. CreateSink passes ocx to
        /// the connection point, so it depends on AttachInterfaces having already stored the
        /// interface.
        /// </summary>
        public AxEcFloorsCmb() : 
                base("d1a2a576-ea8f-4bab-8fc8-e3a07ae7f039") {
        }

        public event _DEcFloorsCmbEvents_SelectedFloorChangedEventHandler SelectedFloorChanged {
            // On the first subscription the field is null. Combine(null, h) returns h,
            // CompareExchange stores h and returns null, which equals previous, so the loop ends
            // after one pass.
            add {
                _DEcFloorsCmbEvents_SelectedFloorChangedEventHandler eventHandler = this.SelectedFloorChangedEvent;
                _DEcFloorsCmbEvents_SelectedFloorChangedEventHandler previous;
                do  {
                    previous = eventHandler;
                    _DEcFloorsCmbEvents_SelectedFloorChangedEventHandler combined = ((_DEcFloorsCmbEvents_SelectedFloorChangedEventHandler)(System.Delegate.Combine(previous, value)));
                    // CompareExchange returns the value the field held. If another thread replaced
                    // the delegate in the meantime, that value differs from previous and the loop
                    // retries with the newer delegate, so no concurrent subscription is lost.
                    eventHandler = System.Threading.Interlocked.CompareExchange(ref this.SelectedFloorChangedEvent, combined, previous);
                }
                while ((eventHandler != previous));
            }
            // Delegate.Remove drops the last occurrence of value. It returns the list unchanged
            // when value was never added, and null when value was the only handler. For example,
            // A+B minus A stores B, and A minus A stores null, so the Raise method then calls
            // nothing.
            remove {
                _DEcFloorsCmbEvents_SelectedFloorChangedEventHandler eventHandler = this.SelectedFloorChangedEvent;
                _DEcFloorsCmbEvents_SelectedFloorChangedEventHandler previous;
                // Same retry rule as add: if another thread swapped the field after it was read,
                // CompareExchange returns that newer value and the removal is recomputed from it.
                do  {
                    previous = eventHandler;
                    _DEcFloorsCmbEvents_SelectedFloorChangedEventHandler remaining = ((_DEcFloorsCmbEvents_SelectedFloorChangedEventHandler)(System.Delegate.Remove(previous, value)));
                    eventHandler = System.Threading.Interlocked.CompareExchange(ref this.SelectedFloorChangedEvent, remaining, previous);
                }
                while ((eventHandler != previous));
            }
        }

        /// <summary>
        /// Same lock-free add and remove as SelectedFloorChanged, applied to
        /// FloorPropertiesChangedEvent. A handler added twice is stored twice and must be removed
        /// twice.
        /// </summary>
        public event _DEcFloorsCmbEvents_FloorPropertiesChangedEventHandler FloorPropertiesChanged {
            add {
                _DEcFloorsCmbEvents_FloorPropertiesChangedEventHandler eventHandler = this.FloorPropertiesChangedEvent;
                _DEcFloorsCmbEvents_FloorPropertiesChangedEventHandler previous;
                do  {
                    previous = eventHandler;
                    _DEcFloorsCmbEvents_FloorPropertiesChangedEventHandler combined = ((_DEcFloorsCmbEvents_FloorPropertiesChangedEventHandler)(System.Delegate.Combine(previous, value)));
                    eventHandler = System.Threading.Interlocked.CompareExchange(ref this.FloorPropertiesChangedEvent, combined, previous);
                }
                while ((eventHandler != previous));
            }
            remove {
                _DEcFloorsCmbEvents_FloorPropertiesChangedEventHandler eventHandler = this.FloorPropertiesChangedEvent;
                _DEcFloorsCmbEvents_FloorPropertiesChangedEventHandler previous;
                do  {
                    previous = eventHandler;
                    _DEcFloorsCmbEvents_FloorPropertiesChangedEventHandler remaining = ((_DEcFloorsCmbEvents_FloorPropertiesChangedEventHandler)(System.Delegate.Remove(previous, value)));
                    eventHandler = System.Threading.Interlocked.CompareExchange(ref this.FloorPropertiesChangedEvent, remaining, previous);
                }
                while ((eventHandler != previous));
            }
        }

        /// <summary>
        /// Same compare-and-swap accessors for the changing notification. Its argument class has a
        /// writable cancel field that handlers can set.
        /// </summary>
        public event _DEcFloorsCmbEvents_SelectedFloorChangingEventHandler SelectedFloorChanging {
            add {
                _DEcFloorsCmbEvents_SelectedFloorChangingEventHandler eventHandler = this.SelectedFloorChangingEvent;
                _DEcFloorsCmbEvents_SelectedFloorChangingEventHandler previous;
                do  {
                    previous = eventHandler;
                    _DEcFloorsCmbEvents_SelectedFloorChangingEventHandler combined = ((_DEcFloorsCmbEvents_SelectedFloorChangingEventHandler)(System.Delegate.Combine(previous, value)));
                    eventHandler = System.Threading.Interlocked.CompareExchange(ref this.SelectedFloorChangingEvent, combined, previous);
                }
                while ((eventHandler != previous));
            }
            remove {
                _DEcFloorsCmbEvents_SelectedFloorChangingEventHandler eventHandler = this.SelectedFloorChangingEvent;
                _DEcFloorsCmbEvents_SelectedFloorChangingEventHandler previous;
                do  {
                    previous = eventHandler;
                    _DEcFloorsCmbEvents_SelectedFloorChangingEventHandler remaining = ((_DEcFloorsCmbEvents_SelectedFloorChangingEventHandler)(System.Delegate.Remove(previous, value)));
                    eventHandler = System.Threading.Interlocked.CompareExchange(ref this.SelectedFloorChangingEvent, remaining, previous);
                }
                while ((eventHandler != previous));
            }
        }

        /// <summary>
        /// Same compare-and-swap accessors, applied to FloorPropertiesChangingEvent.
        /// </summary>
        public event _DEcFloorsCmbEvents_FloorPropertiesChangingEventHandler FloorPropertiesChanging {
            add {
                _DEcFloorsCmbEvents_FloorPropertiesChangingEventHandler eventHandler = this.FloorPropertiesChangingEvent;
                _DEcFloorsCmbEvents_FloorPropertiesChangingEventHandler previous;
                do  {
                    previous = eventHandler;
                    _DEcFloorsCmbEvents_FloorPropertiesChangingEventHandler combined = ((_DEcFloorsCmbEvents_FloorPropertiesChangingEventHandler)(System.Delegate.Combine(previous, value)));
                    eventHandler = System.Threading.Interlocked.CompareExchange(ref this.FloorPropertiesChangingEvent, combined, previous);
                }
                while ((eventHandler != previous));
            }
            remove {
                _DEcFloorsCmbEvents_FloorPropertiesChangingEventHandler eventHandler = this.FloorPropertiesChangingEvent;
                _DEcFloorsCmbEvents_FloorPropertiesChangingEventHandler previous;
                do  {
                    previous = eventHandler;
                    _DEcFloorsCmbEvents_FloorPropertiesChangingEventHandler remaining = ((_DEcFloorsCmbEvents_FloorPropertiesChangingEventHandler)(System.Delegate.Remove(previous, value)));
                    eventHandler = System.Threading.Interlocked.CompareExchange(ref this.FloorPropertiesChangingEvent, remaining, previous);
                }
                while ((eventHandler != previous));
            }
        }

        /// <summary>
        /// Uses the stock System.EventHandler type, so subscribers get a plain EventArgs with no
        /// floor data.
        /// </summary>
        public event System.EventHandler FloorComboListClosed {
            add {
                System.EventHandler eventHandler = this.FloorComboListClosedEvent;
                System.EventHandler previous;
                do  {
                    previous = eventHandler;
                    System.EventHandler combined = ((System.EventHandler)(System.Delegate.Combine(previous, value)));
                    eventHandler = System.Threading.Interlocked.CompareExchange(ref this.FloorComboListClosedEvent, combined, previous);
                }
                while ((eventHandler != previous));
            }
            remove {
                System.EventHandler eventHandler = this.FloorComboListClosedEvent;
                System.EventHandler previous;
                do  {
                    previous = eventHandler;
                    System.EventHandler remaining = ((System.EventHandler)(System.Delegate.Remove(previous, value)));
                    eventHandler = System.Threading.Interlocked.CompareExchange(ref this.FloorComboListClosedEvent, remaining, previous);
                }
                while ((eventHandler != previous));
            }
        }
        
        /// <summary>
        /// Every wrapper method follows this guard: a null ocx raises InvalidActiveXStateException,
        /// which carries the method name and marks the access as a method invoke rather than a
        /// property get or set. Only after that is the COM call made.
        /// </summary>
        public virtual void ResetContent() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResetContent", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ResetContent();
        }
        
        /// <summary>
        /// The int from the control is returned unchanged; the wrapper adds no mapping or
        /// validation.
        /// </summary>
        public virtual int GetCurSel() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCurSel", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCurSel();
        }
        
        /// <summary>
        /// selPos goes to the control unchecked, so any range limits are enforced by the control
        /// alone. SetCurSel takes a position, while RemoveFloor and ActivateFloor take a floorID.
        /// </summary>
        public virtual int SetCurSel(int selPos) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCurSel", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetCurSel(selPos);
        }
        
        /// <summary>
        /// The short flags and the caller-chosen int floorID are forwarded as they are. The int
        /// result is whatever the control returns.
        /// </summary>
        public virtual int AddFloor(string floorName, short floorActive, short floorVisible, int floorID) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddFloor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AddFloor(floorName, floorActive, floorVisible, floorID);
        }

        /// <summary>
        /// Takes the same floor data as AddFloor, with an extra leading insertPos argument that is
        /// forwarded unchanged.
        /// </summary>
        public virtual int InsertFloor(int insertPos, string floorName, short floorActive, short floorVisible, int floorID) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("InsertFloor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.InsertFloor(insertPos, floorName, floorActive, floorVisible, floorID);
        }

        /// <summary>
        /// Takes the int floorID, the same type AddFloor and InsertFloor receive, rather than a
        /// list position.
        /// </summary>
        public virtual int RemoveFloor(int floorID) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RemoveFloor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RemoveFloor(floorID);
        }

        /// <summary>
        /// Keyed by floorID like RemoveFloor. Its int result is passed back unchanged.
        /// </summary>
        public virtual int ActivateFloor(int floorID) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ActivateFloor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ActivateFloor(floorID);
        }
        
        /// <summary>
        /// Takes the ID first, followed by the same name and two short flags that AddFloor accepts.
        /// </summary>
        public virtual int ModifyFloorData(int floorID, string floorName, short floorActive, short floorVisible) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ModifyFloorData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ModifyFloorData(floorID, floorName, floorActive, floorVisible);
        }
        
        /// <summary>
        /// The flag is a short, not a bool, and goes to the control without conversion.
        /// </summary>
        public virtual void SetEnabled(short enabled) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetEnabled(enabled);
        }
        
        /// <summary>
        /// Passes the EcIGA COM object reference straight to the control. The wrapper keeps no
        /// reference of its own.
        /// </summary>
        public virtual void SetIGACtrl(ObriMex.EcIGA iGAClass) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetIGACtrl", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetIGACtrl(iGAClass);
        }
        
        /// <summary>
        /// Returns the control's int as is. ShowDropDown below is the matching call that changes
        /// the drop-down.
        /// </summary>
        public virtual int GetDroppedState() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetDroppedState", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDroppedState();
        }
        
        /// <summary>
        /// Both short arguments are forwarded without conversion or validation.
        /// </summary>
        public virtual void ShowDropDown(short showHide, short saveSelection) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowDropDown", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ShowDropDown(showHide, saveSelection);
        }
        
        /// <summary>
        /// Returns an int, matching the int floorID used elsewhere. The layer wrapper's counterpart
        /// returns a string.
        /// </summary>
        public virtual int GetActiveFloor() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetActiveFloor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetActiveFloor();
        }
        
        /// <summary>
        /// The sink is registered for the _DEcFloorsCmbEvents interface on ocx. Any exception,
        /// including one from a null ocx, is swallowed. In that case cookie stays null and no
        /// events reach the subscribers.
        /// </summary>
        protected override void CreateSink() {
            try {
                this.eventMulticaster = new AxEcFloorsCmbEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ObriMex._DEcFloorsCmbEvents));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// When CreateSink never set cookie, the call fails and the exception is caught. Detaching
        /// then does nothing rather than stopping the control's teardown.
        /// </summary>
        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// GetOcx returns the created COM object as object. If the cast to _DEcFloorsCmb throws,
        /// the exception is swallowed and ocx stays null, so later method calls fail with
        /// InvalidActiveXStateException instead.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((ObriMex._DEcFloorsCmb)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// Internal, so only code inside this assembly can fire the event. With no subscribers it
        /// does nothing; otherwise every handler runs in subscription order on the calling thread.
        /// An exception from a handler stops the remaining handlers and propagates to the caller.
        /// </summary>
        internal void RaiseOnSelectedFloorChanged(object sender, _DEcFloorsCmbEvents_SelectedFloorChangedEvent e) {
            if ((this.SelectedFloorChangedEvent != null)) {
                this.SelectedFloorChangedEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Same null check and invocation for property-change notifications. All handlers receive
        /// the same argument object.
        /// </summary>
        internal void RaiseOnFloorPropertiesChanged(object sender, _DEcFloorsCmbEvents_FloorPropertiesChangedEvent e) {
            if ((this.FloorPropertiesChangedEvent != null)) {
                this.FloorPropertiesChangedEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Handlers share one argument object, so a cancel value written by one handler is seen by
        /// the handlers after it and by the caller once this returns.
        /// </summary>
        internal void RaiseOnSelectedFloorChanging(object sender, _DEcFloorsCmbEvents_SelectedFloorChangingEvent e) {
            if ((this.SelectedFloorChangingEvent != null)) {
                this.SelectedFloorChangingEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Same pattern as RaiseOnSelectedFloorChanging: handlers share the argument object,
        /// including its cancel field.
        /// </summary>
        internal void RaiseOnFloorPropertiesChanging(object sender, _DEcFloorsCmbEvents_FloorPropertiesChangingEvent e) {
            if ((this.FloorPropertiesChangingEvent != null)) {
                this.FloorPropertiesChangingEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Forwards the sender and the EventArgs unchanged.
        /// </summary>
        internal void RaiseOnFloorComboListClosed(object sender, System.EventArgs e) {
            if ((this.FloorComboListClosedEvent != null)) {
                this.FloorComboListClosedEvent(sender, e);
            }
        }
    }

    /// <summary>
    /// Argument for SelectedFloorChanged. The constructor copies the int ID into a public field.
    /// </summary>
    public class _DEcFloorsCmbEvents_SelectedFloorChangedEvent {
        
        public int floorID;
        
        public _DEcFloorsCmbEvents_SelectedFloorChangedEvent(int floorID) {
            this.floorID = floorID;
        }
    }

    /// <summary>
    /// Argument for FloorPropertiesChanged. It carries the same four values that ModifyFloorData
    /// takes, each copied into a public mutable field.
    /// </summary>
    public class _DEcFloorsCmbEvents_FloorPropertiesChangedEvent {
        
        public int floorID;
        
        public string floorName;
        
        public short floorActive;
        
        public short floorVisible;
        
        public _DEcFloorsCmbEvents_FloorPropertiesChangedEvent(int floorID, string floorName, short floorActive, short floorVisible) {
            this.floorID = floorID;
            this.floorName = floorName;
            this.floorActive = floorActive;
            this.floorVisible = floorVisible;
        }
    }

    /// <summary>
    /// Argument for SelectedFloorChanging. cancel is a public writable field, so a handler can
    /// assign it, and the caller holding this object can read it back after the Raise method
    /// returns.
    /// </summary>
    public class _DEcFloorsCmbEvents_SelectedFloorChangingEvent {
        
        public int floorID;
        
        public short cancel;
        
        public _DEcFloorsCmbEvents_SelectedFloorChangingEvent(int floorID, short cancel) {
            this.floorID = floorID;
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// Argument for FloorPropertiesChanging. It has the four floor values plus a writable cancel
    /// field, all set once by the constructor and open to change by any handler.
    /// </summary>
    public class _DEcFloorsCmbEvents_FloorPropertiesChangingEvent {
        
        public int floorID;
        
        public string floorName;
        
        public short floorActive;
        
        public short floorVisible;
        
        public short cancel;
        
        public _DEcFloorsCmbEvents_FloorPropertiesChangingEvent(int floorID, string floorName, short floorActive, short floorVisible, short cancel) {
            this.floorID = floorID;
            this.floorName = floorName;
            this.floorActive = floorActive;
            this.floorVisible = floorVisible;
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// Layer counterpart of AxEcFloorsCmb, built the same way: guard and forward methods, lock-free
    /// event accessors and an event sink. Layers are keyed by a string layerID, add and modify take
    /// a colour index and a line type, and the class also has SetDBCColorValue and IsEnabled, which
    /// the floor wrapper lacks.
    /// </summary>
    [System.ComponentModel.DefaultEvent("SelectedLayerChanged")]
    [System.ComponentModel.DesignTimeVisible(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{d32e8078-93c5-410e-99bf-ebb3a7051f65}")]
    public class AxEcLayersCmb : AxHost {
        
        /// <summary>
        /// Null until AttachInterfaces succeeds. Every public method checks it before calling into
        /// the COM object.
        /// </summary>
        private ObriMex._DEcLayersCmb ocx;
        
        /// <summary>
        /// Sink registered for the _DEcLayersCmbEvents interface. It is built in CreateSink with a
        /// reference back to this wrapper.
        /// </summary>
        private AxEcLayersCmbEventMulticaster eventMulticaster;
        
        /// <summary>
        /// Kept for DetachSink. It stays null if registering the sink failed.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// Backing delegates for the five layer events. Each is null with no subscribers and is
        /// replaced only through the compare-and-swap accessors.
        /// </summary>
        private _DEcLayersCmbEvents_SelectedLayerChangedEventHandler SelectedLayerChangedEvent;

        private _DEcLayersCmbEvents_LayerPropertiesChangedEventHandler LayerPropertiesChangedEvent;

        private _DEcLayersCmbEvents_SelectedLayerChangingEventHandler SelectedLayerChangingEvent;

        private _DEcLayersCmbEvents_LayerPropertiesChangingEventHandler LayerPropertiesChangingEvent;

        private System.EventHandler LayersComboListClosedEvent;
        
        /// <summary>
        /// Passes the layer control's CLSID, the same GUID as the class attribute, to AxHost.
        /// </summary>
        public AxEcLayersCmb() : 
                base("d32e8078-93c5-410e-99bf-ebb3a7051f65") {
        }

        public event _DEcLayersCmbEvents_SelectedLayerChangedEventHandler SelectedLayerChanged {
            add {
                _DEcLayersCmbEvents_SelectedLayerChangedEventHandler eventHandler = this.SelectedLayerChangedEvent;
                _DEcLayersCmbEvents_SelectedLayerChangedEventHandler previous;
                do  {
                    previous = eventHandler;
                    _DEcLayersCmbEvents_SelectedLayerChangedEventHandler combined = ((_DEcLayersCmbEvents_SelectedLayerChangedEventHandler)(System.Delegate.Combine(previous, value)));
                    // A result that differs from previous means another thread changed the list, so
                    // the combine is redone on the newer value.
                    eventHandler = System.Threading.Interlocked.CompareExchange(ref this.SelectedLayerChangedEvent, combined, previous);
                }
                while ((eventHandler != previous));
            }
            // Delegate.Remove returns the same list when the handler is absent and null when it
            // was the last one. The loop repeats if another thread changed the field in between.
            remove {
                _DEcLayersCmbEvents_SelectedLayerChangedEventHandler eventHandler = this.SelectedLayerChangedEvent;
                _DEcLayersCmbEvents_SelectedLayerChangedEventHandler previous;
                do  {
                    previous = eventHandler;
                    _DEcLayersCmbEvents_SelectedLayerChangedEventHandler remaining = ((_DEcLayersCmbEvents_SelectedLayerChangedEventHandler)(System.Delegate.Remove(previous, value)));
                    eventHandler = System.Threading.Interlocked.CompareExchange(ref this.SelectedLayerChangedEvent, remaining, previous);
                }
                while ((eventHandler != previous));
            }
        }

        /// <summary>
        /// Same lock-free accessors, applied to LayerPropertiesChangedEvent.
        /// </summary>
        public event _DEcLayersCmbEvents_LayerPropertiesChangedEventHandler LayerPropertiesChanged {
            add {
                _DEcLayersCmbEvents_LayerPropertiesChangedEventHandler eventHandler = this.LayerPropertiesChangedEvent;
                _DEcLayersCmbEvents_LayerPropertiesChangedEventHandler previous;
                do  {
                    previous = eventHandler;
                    _DEcLayersCmbEvents_LayerPropertiesChangedEventHandler combined = ((_DEcLayersCmbEvents_LayerPropertiesChangedEventHandler)(System.Delegate.Combine(previous, value)));
                    eventHandler = System.Threading.Interlocked.CompareExchange(ref this.LayerPropertiesChangedEvent, combined, previous);
                }
                while ((eventHandler != previous));
            }
            remove {
                _DEcLayersCmbEvents_LayerPropertiesChangedEventHandler eventHandler = this.LayerPropertiesChangedEvent;
                _DEcLayersCmbEvents_LayerPropertiesChangedEventHandler previous;
                do  {
                    previous = eventHandler;
                    _DEcLayersCmbEvents_LayerPropertiesChangedEventHandler remaining = ((_DEcLayersCmbEvents_LayerPropertiesChangedEventHandler)(System.Delegate.Remove(previous, value)));
                    eventHandler = System.Threading.Interlocked.CompareExchange(ref this.LayerPropertiesChangedEvent, remaining, previous);
                }
                while ((eventHandler != previous));
            }
        }

        /// <summary>
        /// Same lock-free accessors. The matching argument type is not in this file, so its fields
        /// are not described here.
        /// </summary>
        public event _DEcLayersCmbEvents_SelectedLayerChangingEventHandler SelectedLayerChanging {
            add {
                _DEcLayersCmbEvents_SelectedLayerChangingEventHandler eventHandler = this.SelectedLayerChangingEvent;
                _DEcLayersCmbEvents_SelectedLayerChangingEventHandler previous;
                do  {
                    previous = eventHandler;
                    _DEcLayersCmbEvents_SelectedLayerChangingEventHandler combined = ((_DEcLayersCmbEvents_SelectedLayerChangingEventHandler)(System.Delegate.Combine(previous, value)));
                    eventHandler = System.Threading.Interlocked.CompareExchange(ref this.SelectedLayerChangingEvent, combined, previous);
                }
                while ((eventHandler != previous));
            }
            remove {
                _DEcLayersCmbEvents_SelectedLayerChangingEventHandler eventHandler = this.SelectedLayerChangingEvent;
                _DEcLayersCmbEvents_SelectedLayerChangingEventHandler previous;
                do  {
                    previous = eventHandler;
                    _DEcLayersCmbEvents_SelectedLayerChangingEventHandler remaining = ((_DEcLayersCmbEvents_SelectedLayerChangingEventHandler)(System.Delegate.Remove(previous, value)));
                    eventHandler = System.Threading.Interlocked.CompareExchange(ref this.SelectedLayerChangingEvent, remaining, previous);
                }
                while ((eventHandler != previous));
            }
        }

        /// <summary>
        /// Same lock-free accessors, applied to LayerPropertiesChangingEvent.
        /// </summary>
        public event _DEcLayersCmbEvents_LayerPropertiesChangingEventHandler LayerPropertiesChanging {
            add {
                _DEcLayersCmbEvents_LayerPropertiesChangingEventHandler eventHandler = this.LayerPropertiesChangingEvent;
                _DEcLayersCmbEvents_LayerPropertiesChangingEventHandler previous;
                do  {
                    previous = eventHandler;
                    _DEcLayersCmbEvents_LayerPropertiesChangingEventHandler combined = ((_DEcLayersCmbEvents_LayerPropertiesChangingEventHandler)(System.Delegate.Combine(previous, value)));
                    eventHandler = System.Threading.Interlocked.CompareExchange(ref this.LayerPropertiesChangingEvent, combined, previous);
                }
                while ((eventHandler != previous));
            }
            remove {
                _DEcLayersCmbEvents_LayerPropertiesChangingEventHandler eventHandler = this.LayerPropertiesChangingEvent;
                _DEcLayersCmbEvents_LayerPropertiesChangingEventHandler previous;
                do  {
                    previous = eventHandler;
                    _DEcLayersCmbEvents_LayerPropertiesChangingEventHandler remaining = ((_DEcLayersCmbEvents_LayerPropertiesChangingEventHandler)(System.Delegate.Remove(previous, value)));
                    eventHandler = System.Threading.Interlocked.CompareExchange(ref this.LayerPropertiesChangingEvent, remaining, previous);
                }
                while ((eventHandler != previous));
            }
        }

        /// <summary>
        /// Plain EventHandler accessors with the same retry loop. Subscribers get an EventArgs with
        /// no layer data.
        /// </summary>
        public event System.EventHandler LayersComboListClosed {
            add {
                System.EventHandler eventHandler = this.LayersComboListClosedEvent;
                System.EventHandler previous;
                do  {
                    previous = eventHandler;
                    System.EventHandler combined = ((System.EventHandler)(System.Delegate.Combine(previous, value)));
                    eventHandler = System.Threading.Interlocked.CompareExchange(ref this.LayersComboListClosedEvent, combined, previous);
                }
                while ((eventHandler != previous));
            }
            remove {
                System.EventHandler eventHandler = this.LayersComboListClosedEvent;
                System.EventHandler previous;
                do  {
                    previous = eventHandler;
                    System.EventHandler remaining = ((System.EventHandler)(System.Delegate.Remove(previous, value)));
                    eventHandler = System.Threading.Interlocked.CompareExchange(ref this.LayersComboListClosedEvent, remaining, previous);
                }
                while ((eventHandler != previous));
            }
        }
        
        /// <summary>
        /// Throws InvalidActiveXStateException while ocx is null, otherwise forwards to the
        /// control. Every layer method follows this pattern.
        /// </summary>
        public virtual void ResetContent() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResetContent", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ResetContent();
        }
        
        /// <summary>
        /// Returns the control's int as is.
        /// </summary>
        public virtual int GetCurSel() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCurSel", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCurSel();
        }
        
        /// <summary>
        /// selPos is a position passed unchecked. Layer-specific calls take a string layerID
        /// instead.
        /// </summary>
        public virtual int SetCurSel(int selPos) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCurSel", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetCurSel(selPos);
        }
        
        /// <summary>
        /// Unlike floors, the caller supplies a string ID. The colour index, line type and two
        /// short flags are forwarded without conversion.
        /// </summary>
        public virtual int AddLayer(string layerID, string layerName, int layerColorIdx, int layerLType, short layerVisible, short layerEnabled) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddLayer", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AddLayer(layerID, layerName, layerColorIdx, layerLType, layerVisible, layerEnabled);
        }
        
        /// <summary>
        /// AddLayer's arguments with an extra leading insertPos, forwarded unchanged.
        /// </summary>
        public virtual int InsertLayer(int insertPos, string layerID, string layerName, int layerColorIdx, int layerLType, short layerVisible, short layerEnabled) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("InsertLayer", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.InsertLayer(insertPos, layerID, layerName, layerColorIdx, layerLType, layerVisible, layerEnabled);
        }
        
        /// <summary>
        /// Identifies the layer by its string ID, not by its position in the list.
        /// </summary>
        public virtual int RemoveLayer(string layerID) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RemoveLayer", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RemoveLayer(layerID);
        }
        
        /// <summary>
        /// Keyed by the string ID, like RemoveLayer. The int result comes straight from the
        /// control.
        /// </summary>
        public virtual int ActivateLayer(string layerID) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ActivateLayer", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ActivateLayer(layerID);
        }
        
        /// <summary>
        /// Same six arguments in the same order as AddLayer, so callers can reuse one set of values
        /// for add and update.
        /// </summary>
        public virtual int ModifyLayerData(string layerID, string layerName, int layerColorIdx, int layerLType, short layerVisible, short layerEnabled) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ModifyLayerData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ModifyLayerData(layerID, layerName, layerColorIdx, layerLType, layerVisible, layerEnabled);
        }
        
        /// <summary>
        /// Short flag forwarded without conversion. IsEnabled below reads it back as a short.
        /// </summary>
        public virtual void SetEnabled(short enabled) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetEnabled(enabled);
        }
        
        /// <summary>
        /// Passes the EcIGA reference to the control without keeping a copy.
        /// </summary>
        public virtual void SetIGACtrl(ObriMex.EcIGA iGAClass) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetIGACtrl", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetIGACtrl(iGAClass);
        }
        
        /// <summary>
        /// colorIdx is a short here, while AddLayer's layerColorIdx is an int. The wrapper casts
        /// neither, so callers must narrow the value themselves.
        /// </summary>
        public virtual void SetDBCColorValue(short colorIdx, int colorValue) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetDBCColorValue", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetDBCColorValue(colorIdx, colorValue);
        }
        
        /// <summary>
        /// Returns the control's int unchanged.
        /// </summary>
        public virtual int GetDroppedState() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetDroppedState", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDroppedState();
        }
        
        /// <summary>
        /// Both shorts go to the control as they are.
        /// </summary>
        public virtual void ShowDropDown(short showHide, short saveSelection) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowDropDown", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ShowDropDown(showHide, saveSelection);
        }
        
        /// <summary>
        /// Returns a string, matching the string layerID accepted by ActivateLayer and RemoveLayer.
        /// </summary>
        public virtual string GetActiveLayer() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetActiveLayer", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetActiveLayer();
        }
        
        /// <summary>
        /// Returns the control's short flag without mapping it to bool.
        /// </summary>
        public virtual short IsEnabled() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.IsEnabled();
        }
        
        /// <summary>
        /// Registration is attempted with ocx. Any failure is swallowed, leaving cookie null and
        /// the layer events silent.
        /// </summary>
        protected override void CreateSink() {
            try {
                this.eventMulticaster = new AxEcLayersCmbEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ObriMex._DEcLayersCmbEvents));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// A null cookie makes Disconnect throw, and the catch turns that into a no-op.
        /// </summary>
        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// A failed cast is swallowed and leaves ocx null. The guard in each public method then
        /// reports the failure when the control is used.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((ObriMex._DEcLayersCmb)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// Internal entry point for firing the event. It does nothing without subscribers and
        /// otherwise calls each handler in order on the current thread.
        /// </summary>
        internal void RaiseOnSelectedLayerChanged(object sender, _DEcLayersCmbEvents_SelectedLayerChangedEvent e) {
            if ((this.SelectedLayerChangedEvent != null)) {
                this.SelectedLayerChangedEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Same check-then-invoke, with one argument object shared by all handlers.
        /// </summary>
        internal void RaiseOnLayerPropertiesChanged(object sender, _DEcLayersCmbEvents_LayerPropertiesChangedEvent e) {
            if ((this.LayerPropertiesChangedEvent != null)) {
                this.LayerPropertiesChangedEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Handlers share the argument object, so a change one makes is visible to the next handler
        /// and to the caller.
        /// </summary>
        internal void RaiseOnSelectedLayerChanging(object sender, _DEcLayersCmbEvents_SelectedLayerChangingEvent e) {
            if ((this.SelectedLayerChangingEvent != null)) {
                this.SelectedLayerChangingEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Same shared-argument invocation for the properties-changing notification.
        /// </summary>
        internal void RaiseOnLayerPropertiesChanging(object sender, _DEcLayersCmbEvents_LayerPropertiesChangingEvent e) {
            if ((this.LayerPropertiesChangingEvent != null)) {
                this.LayerPropertiesChangingEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Passes sender and EventArgs through unchanged.
        /// </summary>
        internal void RaiseOnLayersComboListClosed(object sender, System.EventArgs e) {
            if ((this.LayersComboListClosedEvent != null)) {
                this.LayersComboListClosedEvent(sender, e);
            }
        }
    }

    /// <summary>
    /// Argument for SelectedLayerChanged. It holds the string layer ID, where the floor version
    /// holds an int.
    /// </summary>
    public class _DEcLayersCmbEvents_SelectedLayerChangedEvent {
        
        public string layerID;
        
        public _DEcLayersCmbEvents_SelectedLayerChangedEvent(string layerID) {
            this.layerID = layerID;
        }
    }
}
