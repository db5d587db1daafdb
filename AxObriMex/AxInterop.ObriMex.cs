/*
 * Wraps a COM control in a Windows Forms AxHost so .NET code can host it, call into it and receive
 * its events. Every property and method checks that the typed interface in ocx is set, throws
 * InvalidActiveXStateException if it is not, and otherwise forwards arguments and results
 * unchanged. Calls go in through those members. Events come back through the multicaster, which
 * calls the internal Raise methods, which invoke the delegates kept by the lock-free add and
 * remove accessors. AxHost drives the order: AttachInterfaces sets ocx once the control exists,
 * CreateSink connects the event interface through ocx, and DetachSink disconnects it.
 */
namespace AxObriMex
{
    /// <summary>
    /// The CLSID here must match the string passed to the base constructor below; AxHost creates
    /// the control from that string, and the attribute is what designers and tools read.
    /// </summary>
    [System.Windows.Forms.AxHost.ClsidAttribute("{059ddc09-0e91-4b82-ba9b-b566b2e94983}")]
    [System.ComponentModel.DefaultEvent("IGAAction")]
    [System.ComponentModel.DesignTimeVisible(true)]
    public class AxEcIGA : AxHost
    {
        /// <summary>
        /// Typed COM interface of the hosted control. It stays null until AttachInterfaces
        /// succeeds, and every wrapper member throws InvalidActiveXStateException while it is null.
        /// </summary>
        private ObriMex._DEcIGA ocx;

        /// <summary>
        /// Receives the control's COM events and forwards them to the Raise methods below. It is
        /// created in CreateSink and kept in a field so it lives as long as the connection does.
        /// </summary>
        private AxEcIGAEventMulticaster eventMulticaster;

        /// <summary>
        /// Connection to the control's event interface. DetachSink uses it to disconnect. It stays
        /// null if CreateSink failed before assigning it.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

#region "Events"
        /// <summary>
        /// Each of these private delegate fields backs one public event. The add and remove
        /// accessors change them only through Interlocked.CompareExchange. The Raise methods read
        /// them directly.
        /// </summary>
        private _DEcIGAEvents_IGAActionEventHandler igaAction;

        /// <summary>
        /// Backs IGAMouseMove. A null value means no handler is attached, and RaiseOnIGAMouseMove
        /// then returns without calling anything.
        /// </summary>
        private _DEcIGAEvents_IGAMouseMoveEventHandler igaMouseMove;

        /// <summary>
        /// Backs IGALayerModified. Only its own add and remove accessors and
        /// RaiseOnIGALayerModified read or write it.
        /// </summary>
        private _DEcIGAEvents_IGALayerModifiedEventHandler igaLayerModified;

        /// <summary>
        /// Backs IGAActionMessage. It is separate from igaActionMessageEx, so a handler attached to
        /// one of the two events is never called for the other.
        /// </summary>
        private _DEcIGAEvents_IGAActionMessageEventHandler igaActionMessage;

        /// <summary>
        /// Backs IGADlgAction and is read by RaiseOnIGADlgAction. Calling IGAShowDlgAction does not
        /// touch it.
        /// </summary>
        private _DEcIGAEvents_IGADlgActionEventHandler igaDlgAction;

        /// <summary>
        /// Backs IGAUndoNumChanged. Adding a handler does not query the control, so the first call
        /// arrives only when the control next fires the event.
        /// </summary>
        private _DEcIGAEvents_IGAUndoNumChangedEventHandler igaUndoNumChanged;

        /// <summary>
        /// Backs IGASelectedNTTChanged. It is a different list from igaSelectedNTTDeleted, so a
        /// handler added to one is not called for the other.
        /// </summary>
        private _DEcIGAEvents_IGASelectedNTTChangedEventHandler igaSelectedNTTChanged;

        /// <summary>
        /// Backs IGACopiedNTTChanged and is read only by RaiseOnIGACopiedNTTChanged. Calling
        /// IGACopySelectedNTT does not invoke it from the wrapper side.
        /// </summary>
        private _DEcIGAEvents_IGACopiedNTTChangedEventHandler igaCopiedNTTChanged;

        /// <summary>
        /// Backs IGAActive3DView. IGAGetActive3DView asks the control directly and never reads this
        /// field.
        /// </summary>
        private _DEcIGAEvents_IGAActive3DViewEventHandler igaActive3DView;

        /// <summary>
        /// IGAEndZoom carries no data, so it uses a plain EventHandler rather than a generated
        /// delegate type.
        /// </summary>
        private System.EventHandler igaEndZoom;

        /// <summary>
        /// Holds the IGAWorkStatusChanged handlers. It stays null until the first add, and null is
        /// the state its Raise method tests for.
        /// </summary>
        private _DEcIGAEvents_IGAWorkStatusChangedEventHandler igaWorkStatusChanged;

        /// <summary>
        /// Backs IGAEndMeasure. RaiseOnIGAEndMeasure invokes it with the event object the
        /// multicaster builds.
        /// </summary>
        private _DEcIGAEvents_IGAEndMeasureEventHandler igaEndMeasure;

        /// <summary>
        /// Backs IGAFillDefGridValues. Grid and snap defaults use two separate fields, so each one
        /// needs its own subscription.
        /// </summary>
        private _DEcIGAEvents_IGAFillDefGridValuesEventHandler igaFillDefGridValues;

        /// <summary>
        /// Backs IGAFillDefOSnapValues, the companion of igaFillDefGridValues above.
        /// </summary>
        private _DEcIGAEvents_IGAFillDefOSnapValuesEventHandler igaFillDefOSnapValues;

        /// <summary>
        /// Backs IGAAskOpenProject and is read by RaiseOnIGAAskOpenProject.
        /// </summary>
        private _DEcIGAEvents_IGAAskOpenProjectEventHandler igaAskOpenProject;

        /// <summary>
        /// Backs IGADeleteTempProject. With no handler attached, its Raise method does nothing.
        /// </summary>
        private _DEcIGAEvents_IGADeleteTempProjectEventHandler igaDeleteTempProject;

        /// <summary>
        /// Backs IGAActiveFloorChanged. Wrapper methods such as IGASetActiveFloor never invoke it,
        /// so any call to these handlers has to come from the control through the sink.
        /// </summary>
        private _DEcIGAEvents_IGAActiveFloorChangedEventHandler igaActiveFloorChanged;

        /// <summary>
        /// IGASelectedNTTDeleted carries no data and uses a plain EventHandler.
        /// </summary>
        private System.EventHandler igaSelectedNTTDeleted;

        /// <summary>
        /// IGANumNTTFloorChanged carries no data and uses a plain EventHandler.
        /// </summary>
        private System.EventHandler igaNumNTTFloorChanged;

        /// <summary>
        /// Backs IGAPluginEvent. IGAFirePluginEvent calls into the control and does not invoke this
        /// field itself.
        /// </summary>
        private _DEcIGAEvents_IGAPluginEventEventHandler igaPluginEvent;

        /// <summary>
        /// Backs IGAViewClickOverNTT. RaiseOnIGAViewClickOverNTT is its only reader.
        /// </summary>
        private _DEcIGAEvents_IGAViewClickOverNTTEventHandler igaViewClickOverNTT;

        /// <summary>
        /// Backs IGAGetNextUnit. It is independent of igaGetUnitFormat and igaUnitsChanged, and
        /// each of the three is subscribed on its own.
        /// </summary>
        private _DEcIGAEvents_IGAGetNextUnitEventHandler igaGetNextUnit;

        /// <summary>
        /// Backs IGAGetUnitFormat. The IGAUnitsFormat property reads the control directly and never
        /// consults this field.
        /// </summary>
        private _DEcIGAEvents_IGAGetUnitFormatEventHandler igaGetUnitFormat;

        /// <summary>
        /// Backs IGAUnitsChanged. No property setter in this class invokes it.
        /// </summary>
        private _DEcIGAEvents_IGAUnitsChangedEventHandler igaUnitsChanged;

        /// <summary>
        /// Backs IGAViewCanSelectNTT. Its Raise method is the only reader.
        /// </summary>
        private _DEcIGAEvents_IGAViewCanSelectNTTEventHandler igaViewCanSelectNTT;

        /// <summary>
        /// Backs IGAViewEndSelectNTT. That event carries an event object, unlike the start and
        /// clear notifications below, which use plain EventHandler.
        /// </summary>
        private _DEcIGAEvents_IGAViewEndSelectNTTEventHandler igaViewEndSelectNTT;

        /// <summary>
        /// IGAViewClearSelectedNTT and IGAViewStartSelectNTT carry no data and use plain
        /// EventHandler delegates.
        /// </summary>
        private System.EventHandler igaViewClearSelectedNTT;

        /// <summary>
        /// Backs IGAViewStartSelectNTT. Like igaViewClearSelectedNTT it is a plain EventHandler, so
        /// one method can be attached to both.
        /// </summary>
        private System.EventHandler igaViewStartSelectNTT;

        /// <summary>
        /// Backs IGACanStartMultipleSel and is read by RaiseOnIGACanStartMultipleSel.
        /// </summary>
        private _DEcIGAEvents_IGACanStartMultipleSelEventHandler igaCanStartMultipleSel;

        /// <summary>
        /// Backs IGAGetAppPathEvent. The field name also carries the Event suffix, matching the
        /// public event it backs.
        /// </summary>
        private _DEcIGAEvents_IGAGetAppPathEventHandler igaGetAppPathEvent;

        /// <summary>
        /// Backs IGASaveUserConfigEvent. The IGASaveUserConfig method is a call into the control
        /// and does not invoke this field.
        /// </summary>
        private _DEcIGAEvents_IGASaveUserConfigEventHandler igaSaveUserConfigEvent;

        /// <summary>
        /// Backs IGAReadUserConfigEvent. The IGAReadUserConfig method is a separate call into the
        /// control.
        /// </summary>
        private _DEcIGAEvents_IGAReadUserConfigEventHandler igaReadUserConfigEvent;

        /// <summary>
        /// Backs IGAActionMessageEx, which is independent of igaActionMessage.
        /// </summary>
        private _DEcIGAEvents_IGAActionMessageExEventHandler igaActionMessageEx;

        /// <summary>
        /// Backs IGAGetLastCmdData. It pairs by name with igaExecLastCmdData below, but the two are
        /// subscribed separately.
        /// </summary>
        private _DEcIGAEvents_IGAGetLastCmdDataEventHandler igaGetLastCmdData;

        /// <summary>
        /// Backs IGAExecLastCmdData and is read by RaiseOnIGAExecLastCmdData.
        /// </summary>
        private _DEcIGAEvents_IGAExecLastCmdDataEventHandler igaExecLastCmdData;

        /// <summary>
        /// Backs IGAGetLayerGroupTypeIDEvent. Its name stays clear of the IGAGetLayerGroupTypeID
        /// method.
        /// </summary>
        private _DEcIGAEvents_IGAGetLayerGroupTypeIDEventHandler igaGetLayerGroupTypeIDEvent;

        /// <summary>
        /// Backs IGACanShowLayer. IGACanShowObjGroup has its own field below.
        /// </summary>
        private _DEcIGAEvents_IGACanShowLayerEventHandler igaCanShowLayer;

        /// <summary>
        /// Backs IGACanShowObjGroup and is read by RaiseOnIGACanShowObjGroup.
        /// </summary>
        private _DEcIGAEvents_IGACanShowObjGroupEventHandler igaCanShowObjGroup;

        /// <summary>
        /// Backs IGADBCViewerActivated and is read by RaiseOnIGADBCViewerActivated.
        /// </summary>
        private _DEcIGAEvents_IGADBCViewerActivatedEventHandler igaDBCViewerActivated;

        /// <summary>
        /// Backs IGAOpenHelpMessage. Help settings sent with IGASetHelpFilePath or IGASetHelpTopic
        /// go to the control and do not touch this field.
        /// </summary>
        private _DEcIGAEvents_IGAOpenHelpMessageEventHandler igaOpenHelpMessage;

        /// <summary>
        /// Backs IGACanSelectModifyBar and is read by RaiseOnIGACanSelectModifyBar.
        /// </summary>
        private _DEcIGAEvents_IGACanSelectModifyBarEventHandler igaCanSelectModifyBar;

        /// <summary>
        /// Backs IGAViewZCoordsMultiplierChanged. IGASetViewCoordZMultiplier calls the control and
        /// does not invoke this field itself.
        /// </summary>
        private _DEcIGAEvents_IGAViewZCoordsMultiplierChangedEventHandler igaViewZCoordsMultiplierChanged;

        /// <summary>
        /// Backs IGALayerAction, the last event field, whose Raise method is also the last member
        /// of the class.
        /// </summary>
        private _DEcIGAEvents_IGALayerActionEventHandler igaLayerAction;

        /// <summary>
        /// This only passes the CLSID to AxHost. The control itself is created later, when the
        /// handle is created, so the wrapper members cannot be used directly after construction.
        /// </summary>
        public AxEcIGA() : 
                base("059ddc09-0e91-4b82-ba9b-b566b2e94983")
        {
        }
#endregion
        #region Wrapper Methods

        /// <summary>
        /// Property names keep the DispId order of the control's interface. Hidden serialization
        /// means the designer never writes these values into InitializeComponent, so they must be
        /// set in code once the control exists.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string IGAAppINIFilePath
        {
            // Every read is a live call into the control. The wrapper keeps no copy, so two reads
            // in a row can differ if the control changed the value in between.
            get
            {
                // Reading a property before the control is created, or after a failed
                // AttachInterfaces, throws here instead of raising a NullReferenceException.
                if ((ocx == null))
                {
                    // The member name and ActiveXInvokeKind.PropertyGet go into the exception, so
                    // a caller can see which accessor ran too early.
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAAppINIFilePath", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The string comes back exactly as the control gives it, with no trimming and no
                // substitution for null.
                return ocx.IGAAppINIFilePath;
            }
            // Assigning before ocx is attached throws instead of keeping the value for later, so
            // the assignment has to be made again once the control exists.
            set
            {
                if ((ocx == null))
                {
                    // Same member name as the getter's exception, but with PropertySet, so a
                    // failed read and a failed write can be told apart.
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAAppINIFilePath", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The string is handed straight to the control without any check. Null or empty
                // handling is left to the control.
                ocx.IGAAppINIFilePath = value;
            }
        }

        /// <summary>
        /// DispId 2. The accessors below call ocx by member name, so this number does not decide
        /// which member of the control they reach.
        /// </summary>
        [System.Runtime.InteropServices.DispId(2)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string IGAUnitsFormat
        {
            // Reads the format string from the control on every access. The IGAGetUnitFormat event
            // is a separate path that this getter never uses.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAUnitsFormat", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.IGAUnitsFormat;
            }
            // The new format is forwarded without being parsed. Any check on its contents happens
            // in the control, not here.
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAUnitsFormat", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.IGAUnitsFormat = value;
            }
        }

        /// <summary>
        /// DispId 3. The value is typed string like IGAUnitsFormat, so a number travels as text and
        /// the wrapper converts nothing.
        /// </summary>
        [System.Runtime.InteropServices.DispId(3)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string IGAUnitsValue
        {
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAUnitsValue", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.IGAUnitsValue;
            }
            // No conversion happens, so the string assigned is the string the control receives.
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAUnitsValue", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.IGAUnitsValue = value;
            }
        }

        /// <summary>
        /// DispId 4. A plain pass-through string. Reading it before the control exists throws, so
        /// any code that shows it must run after attachment.
        /// </summary>
        [System.Runtime.InteropServices.DispId(4)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string IGAParentAppName
        {
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAParentAppName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.IGAParentAppName;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAParentAppName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.IGAParentAppName = value;
            }
        }

        /// <summary>
        /// DispId 5. The name is handed to the control unchanged, and the wrapper never opens or
        /// checks anything with it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(5)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string IGAAppObjsDBName
        {
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAAppObjsDBName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.IGAAppObjsDBName;
            }
            // After forwarding the new name, the setter does nothing else on the wrapper side. Any
            // reaction to the change happens inside the control.
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAAppObjsDBName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.IGAAppObjsDBName = value;
            }
        }

        /// <summary>
        /// The value is an enum from the interop library. Out-of-range integers cast to this type
        /// are passed through unchanged.
        /// </summary>
        [System.Runtime.InteropServices.DispId(6)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual ObriMex.enumIGAWorkType IGAWorkType
        {
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAWorkType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.IGAWorkType;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAWorkType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.IGAWorkType = value;
            }
        }

        /// <summary>
        /// The value is an int. Its colour encoding is defined by the control, not by this wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispId(7)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int IGABkColorBlack
        {
            // A live read of the int. No conversion to System.Drawing.Color or any other type is
            // done here.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGABkColorBlack", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.IGABkColorBlack;
            }
            // Any int is accepted and forwarded, negative values included.
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGABkColorBlack", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.IGABkColorBlack = value;
            }
        }

        /// <summary>
        /// Subscribing does not depend on the control's state. Handlers added before the control
        /// exists are kept and fire once the sink is connected.
        /// </summary>
        public event _DEcIGAEvents_IGAActionEventHandler IGAAction
        {
            // Worked case: with no handlers the field is null. Combine(null, A) returns A, the
            // exchange finds the expected null, stores A, and the loop ends after one pass.
            add
            {
                // Lock-free add. Read the current list, build a new combined list, and publish it
                // only if the field still holds the list that was read. Otherwise retry with the
                // newer value.
                _DEcIGAEvents_IGAActionEventHandler ev = igaAction;
                // tmp is the snapshot this pass combined against. CompareExchange stores the new
                // list only if the field still holds tmp.
                _DEcIGAEvents_IGAActionEventHandler tmp;
                // The body runs at least once. It repeats only if another add or remove on this
                // event landed between the read and the exchange.
                do
                {
                    // Each retry starts from the value the failed exchange reported, so no
                    // separate re-read of the field is needed.
                    tmp = ev;
                    // Delegate.Combine returns a new delegate and never mutates tmp. If either
                    // operand is null, it returns the other one.
                    _DEcIGAEvents_IGAActionEventHandler combined = ((_DEcIGAEvents_IGAActionEventHandler)(System.Delegate.Combine(tmp, value)));
                    // CompareExchange returns the value it found. If that differs from tmp,
                    // another thread changed the list in between and the loop recombines.
                    ev = System.Threading.Interlocked.CompareExchange(ref igaAction, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Worked case: if A was added twice the list is [A, A]. One remove of A leaves [A], so
            // A still runs once per raise until a second remove.
            remove
            {
                // Lock-free remove, using the same retry pattern as add.
                _DEcIGAEvents_IGAActionEventHandler ev = igaAction;
                // ev starts from a read taken without a lock. If that value is already stale, the
                // first exchange fails and hands back the current list.
                _DEcIGAEvents_IGAActionEventHandler tmp;
                do
                {
                    tmp = ev;
                    // Delegate.Remove returns tmp unchanged when value is not in the list.
                    // Removing the last handler yields null, so the Raise method then skips the
                    // call.
                    _DEcIGAEvents_IGAActionEventHandler remaining = ((_DEcIGAEvents_IGAActionEventHandler)(System.Delegate.Remove(tmp, value)));
                    // When the handler is absent, the exchange writes back the same list and the
                    // loop ends after one pass.
                    ev = System.Threading.Interlocked.CompareExchange(ref igaAction, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction, on its own backing field.
        /// </summary>
        public event _DEcIGAEvents_IGAMouseMoveEventHandler IGAMouseMove
        {
            // Adding null leaves the list unchanged. Combine returns tmp, the exchange writes the
            // same delegate back, and the loop stops after one pass.
            add
            {
                _DEcIGAEvents_IGAMouseMoveEventHandler ev = igaMouseMove;
                _DEcIGAEvents_IGAMouseMoveEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAMouseMoveEventHandler combined = ((_DEcIGAEvents_IGAMouseMoveEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaMouseMove, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Removing a handler from inside a running IGAMouseMove handler does not stop it from
            // being called later in that same raise, because the raise holds the old list and
            // delegates are immutable.
            remove
            {
                _DEcIGAEvents_IGAMouseMoveEventHandler ev = igaMouseMove;
                _DEcIGAEvents_IGAMouseMoveEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAMouseMoveEventHandler remaining = ((_DEcIGAEvents_IGAMouseMoveEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaMouseMove, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGALayerModifiedEventHandler IGALayerModified
        {
            // A handler added while RaiseOnIGALayerModified is running is not called in that
            // raise. The raise invokes the delegate it already read, and Combine builds a new one.
            add
            {
                _DEcIGAEvents_IGALayerModifiedEventHandler ev = igaLayerModified;
                _DEcIGAEvents_IGALayerModifiedEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGALayerModifiedEventHandler combined = ((_DEcIGAEvents_IGALayerModifiedEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaLayerModified, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Removing the only handler stores null, so the next raise finds no subscribers and
            // skips the call.
            remove
            {
                _DEcIGAEvents_IGALayerModifiedEventHandler ev = igaLayerModified;
                _DEcIGAEvents_IGALayerModifiedEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGALayerModifiedEventHandler remaining = ((_DEcIGAEvents_IGALayerModifiedEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaLayerModified, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGAActionMessageEventHandler IGAActionMessage
        {
            // Worked race: thread X reads [A] and builds [A, C], while thread Y stores [A, B]. X's
            // exchange finds [A, B], not [A], so X combines again and stores [A, B, C].
            add
            {
                _DEcIGAEvents_IGAActionMessageEventHandler ev = igaActionMessage;
                _DEcIGAEvents_IGAActionMessageEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAActionMessageEventHandler combined = ((_DEcIGAEvents_IGAActionMessageEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaActionMessage, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Removing a handler that was never added leaves the list as it is and returns without
            // error.
            remove
            {
                _DEcIGAEvents_IGAActionMessageEventHandler ev = igaActionMessage;
                _DEcIGAEvents_IGAActionMessageEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAActionMessageEventHandler remaining = ((_DEcIGAEvents_IGAActionMessageEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaActionMessage, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGADlgActionEventHandler IGADlgAction
        {
            // No lock is taken, so adding never blocks, even while another thread is subscribing
            // or raising this event.
            add
            {
                _DEcIGAEvents_IGADlgActionEventHandler ev = igaDlgAction;
                _DEcIGAEvents_IGADlgActionEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGADlgActionEventHandler combined = ((_DEcIGAEvents_IGADlgActionEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaDlgAction, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Delegate.Remove matches by target and method. A separately written lambda with the
            // same body does not remove an earlier one, so keep the original delegate to
            // unsubscribe.
            remove
            {
                _DEcIGAEvents_IGADlgActionEventHandler ev = igaDlgAction;
                _DEcIGAEvents_IGADlgActionEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGADlgActionEventHandler remaining = ((_DEcIGAEvents_IGADlgActionEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaDlgAction, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGAUndoNumChangedEventHandler IGAUndoNumChanged
        {
            // Handlers run in the order they were added, because Combine appends value after tmp.
            add
            {
                _DEcIGAEvents_IGAUndoNumChangedEventHandler ev = igaUndoNumChanged;
                _DEcIGAEvents_IGAUndoNumChangedEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAUndoNumChangedEventHandler combined = ((_DEcIGAEvents_IGAUndoNumChangedEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaUndoNumChanged, combined, tmp);
                }
                while ((ev != tmp));
            }
            // If value is itself a combined delegate [A, B], Remove takes it out only where A and
            // B appear next to each other in that order.
            remove
            {
                _DEcIGAEvents_IGAUndoNumChangedEventHandler ev = igaUndoNumChanged;
                _DEcIGAEvents_IGAUndoNumChangedEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAUndoNumChangedEventHandler remaining = ((_DEcIGAEvents_IGAUndoNumChangedEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaUndoNumChanged, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGASelectedNTTChangedEventHandler IGASelectedNTTChanged
        {
            // Adding a combined delegate [A, B] appends both A and B, in that order, as two
            // separate entries.
            add
            {
                _DEcIGAEvents_IGASelectedNTTChangedEventHandler ev = igaSelectedNTTChanged;
                _DEcIGAEvents_IGASelectedNTTChangedEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGASelectedNTTChangedEventHandler combined = ((_DEcIGAEvents_IGASelectedNTTChangedEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaSelectedNTTChanged, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Worked case: for the list [A, B, A], removing A takes out the last A and leaves [A,
            // B].
            remove
            {
                _DEcIGAEvents_IGASelectedNTTChangedEventHandler ev = igaSelectedNTTChanged;
                _DEcIGAEvents_IGASelectedNTTChangedEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGASelectedNTTChangedEventHandler remaining = ((_DEcIGAEvents_IGASelectedNTTChangedEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaSelectedNTTChanged, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGACopiedNTTChangedEventHandler IGACopiedNTTChanged
        {
            // Subscribing never touches ocx, so it works before the control is created and cannot
            // throw InvalidActiveXStateException.
            add
            {
                _DEcIGAEvents_IGACopiedNTTChangedEventHandler ev = igaCopiedNTTChanged;
                _DEcIGAEvents_IGACopiedNTTChangedEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGACopiedNTTChangedEventHandler combined = ((_DEcIGAEvents_IGACopiedNTTChangedEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaCopiedNTTChanged, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Unsubscribing never touches the control either, so it also works after the control
            // has been torn down.
            remove
            {
                _DEcIGAEvents_IGACopiedNTTChangedEventHandler ev = igaCopiedNTTChanged;
                _DEcIGAEvents_IGACopiedNTTChangedEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGACopiedNTTChangedEventHandler remaining = ((_DEcIGAEvents_IGACopiedNTTChangedEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaCopiedNTTChanged, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGAActive3DViewEventHandler IGAActive3DView
        {
            // Adding the same handler twice makes it run twice for every IGAActive3DView raise.
            add
            {
                _DEcIGAEvents_IGAActive3DViewEventHandler ev = igaActive3DView;
                _DEcIGAEvents_IGAActive3DViewEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAActive3DViewEventHandler combined = ((_DEcIGAEvents_IGAActive3DViewEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaActive3DView, combined, tmp);
                }
                while ((ev != tmp));
            }
            // After this remove completes, later raises use the new list. A raise already in
            // progress keeps the list it started with.
            remove
            {
                _DEcIGAEvents_IGAActive3DViewEventHandler ev = igaActive3DView;
                _DEcIGAEvents_IGAActive3DViewEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAActive3DViewEventHandler remaining = ((_DEcIGAEvents_IGAActive3DViewEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaActive3DView, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free pattern, with System.EventHandler as the delegate type.
        /// </summary>
        public event System.EventHandler IGAEndZoom
        {
            // Handlers take (object sender, EventArgs e). RaiseOnIGAEndZoom passes on the sender
            // and arguments the multicaster supplies.
            add
            {
                System.EventHandler ev = igaEndZoom;
                System.EventHandler tmp;
                do
                {
                    tmp = ev;
                    System.EventHandler combined = ((System.EventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaEndZoom, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Removal works as for the typed events: the last matching entry goes, and the field
            // becomes null when the list empties.
            remove
            {
                System.EventHandler ev = igaEndZoom;
                System.EventHandler tmp;
                do
                {
                    tmp = ev;
                    System.EventHandler remaining = ((System.EventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaEndZoom, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGAWorkStatusChangedEventHandler IGAWorkStatusChanged
        {
            // The loop cannot finish with a lost update. It exits only when the exchange reports
            // the snapshot it combined against.
            add
            {
                _DEcIGAEvents_IGAWorkStatusChangedEventHandler ev = igaWorkStatusChanged;
                _DEcIGAEvents_IGAWorkStatusChangedEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAWorkStatusChangedEventHandler combined = ((_DEcIGAEvents_IGAWorkStatusChangedEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaWorkStatusChanged, combined, tmp);
                }
                while ((ev != tmp));
            }
            // A failed exchange costs one more Remove on the fresher list. With no contention, the
            // body runs once.
            remove
            {
                _DEcIGAEvents_IGAWorkStatusChangedEventHandler ev = igaWorkStatusChanged;
                _DEcIGAEvents_IGAWorkStatusChangedEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAWorkStatusChangedEventHandler remaining = ((_DEcIGAEvents_IGAWorkStatusChangedEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaWorkStatusChanged, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGAEndMeasureEventHandler IGAEndMeasure
        {
            // Subscription order decides call order in RaiseOnIGAEndMeasure, so handlers that
            // depend on each other must be added in that order.
            add
            {
                _DEcIGAEvents_IGAEndMeasureEventHandler ev = igaEndMeasure;
                _DEcIGAEvents_IGAEndMeasureEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAEndMeasureEventHandler combined = ((_DEcIGAEvents_IGAEndMeasureEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaEndMeasure, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Removing one of several handlers keeps the others in their original relative order.
            remove
            {
                _DEcIGAEvents_IGAEndMeasureEventHandler ev = igaEndMeasure;
                _DEcIGAEvents_IGAEndMeasureEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAEndMeasureEventHandler remaining = ((_DEcIGAEvents_IGAEndMeasureEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaEndMeasure, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGAFillDefGridValuesEventHandler IGAFillDefGridValues
        {
            // Adding a handler does not ask the control to fire this event. Handlers run only when
            // the control fires it through the sink.
            add
            {
                _DEcIGAEvents_IGAFillDefGridValuesEventHandler ev = igaFillDefGridValues;
                _DEcIGAEvents_IGAFillDefGridValuesEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAFillDefGridValuesEventHandler combined = ((_DEcIGAEvents_IGAFillDefGridValuesEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaFillDefGridValues, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Unsubscribing while the sink is connected only means the next raise finds fewer
            // handlers, or none.
            remove
            {
                _DEcIGAEvents_IGAFillDefGridValuesEventHandler ev = igaFillDefGridValues;
                _DEcIGAEvents_IGAFillDefGridValuesEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAFillDefGridValuesEventHandler remaining = ((_DEcIGAEvents_IGAFillDefGridValuesEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaFillDefGridValues, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGAFillDefOSnapValuesEventHandler IGAFillDefOSnapValues
        {
            // Handlers added here and to IGAFillDefGridValues are stored in separate fields, so
            // each event sees only its own list.
            add
            {
                _DEcIGAEvents_IGAFillDefOSnapValuesEventHandler ev = igaFillDefOSnapValues;
                _DEcIGAEvents_IGAFillDefOSnapValuesEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAFillDefOSnapValuesEventHandler combined = ((_DEcIGAEvents_IGAFillDefOSnapValuesEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaFillDefOSnapValues, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Removing null has no effect. Remove returns tmp, and the loop ends after one pass.
            remove
            {
                _DEcIGAEvents_IGAFillDefOSnapValuesEventHandler ev = igaFillDefOSnapValues;
                _DEcIGAEvents_IGAFillDefOSnapValuesEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAFillDefOSnapValuesEventHandler remaining = ((_DEcIGAEvents_IGAFillDefOSnapValuesEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaFillDefOSnapValues, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGAAskOpenProjectEventHandler IGAAskOpenProject
        {
            // If no handler is attached before the control fires this event,
            // RaiseOnIGAAskOpenProject skips it and no .NET code sees the event.
            add
            {
                _DEcIGAEvents_IGAAskOpenProjectEventHandler ev = igaAskOpenProject;
                _DEcIGAEvents_IGAAskOpenProjectEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAAskOpenProjectEventHandler combined = ((_DEcIGAEvents_IGAAskOpenProjectEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaAskOpenProject, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Removing the last handler returns the event to the no-subscriber state that
            // RaiseOnIGAAskOpenProject checks.
            remove
            {
                _DEcIGAEvents_IGAAskOpenProjectEventHandler ev = igaAskOpenProject;
                _DEcIGAEvents_IGAAskOpenProjectEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAAskOpenProjectEventHandler remaining = ((_DEcIGAEvents_IGAAskOpenProjectEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaAskOpenProject, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGADeleteTempProjectEventHandler IGADeleteTempProject
        {
            // Each add produces a new delegate object and never changes the old one. That is what
            // lets a raise use its list without locking.
            add
            {
                _DEcIGAEvents_IGADeleteTempProjectEventHandler ev = igaDeleteTempProject;
                _DEcIGAEvents_IGADeleteTempProjectEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGADeleteTempProjectEventHandler combined = ((_DEcIGAEvents_IGADeleteTempProjectEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaDeleteTempProject, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Concurrent removes of different handlers both take effect. The one that loses the
            // exchange retries on the list the winner stored.
            remove
            {
                _DEcIGAEvents_IGADeleteTempProjectEventHandler ev = igaDeleteTempProject;
                _DEcIGAEvents_IGADeleteTempProjectEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGADeleteTempProjectEventHandler remaining = ((_DEcIGAEvents_IGADeleteTempProjectEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaDeleteTempProject, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGAActiveFloorChangedEventHandler IGAActiveFloorChanged
        {
            // The sink can only be connected through ocx, so a handler here can call back into
            // members such as IGAGetActiveFloorID without hitting the null check.
            add
            {
                _DEcIGAEvents_IGAActiveFloorChangedEventHandler ev = igaActiveFloorChanged;
                _DEcIGAEvents_IGAActiveFloorChangedEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAActiveFloorChangedEventHandler combined = ((_DEcIGAEvents_IGAActiveFloorChangedEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaActiveFloorChanged, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Removal uses the same snapshot-and-exchange loop, so it can run on any thread
            // without a lock.
            remove
            {
                _DEcIGAEvents_IGAActiveFloorChangedEventHandler ev = igaActiveFloorChanged;
                _DEcIGAEvents_IGAActiveFloorChangedEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAActiveFloorChangedEventHandler remaining = ((_DEcIGAEvents_IGAActiveFloorChangedEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaActiveFloorChanged, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free pattern, with System.EventHandler as the delegate type.
        /// </summary>
        public event System.EventHandler IGASelectedNTTDeleted
        {
            // Plain EventHandler, so a single method with the (object, EventArgs) shape can be
            // attached to this event and the other data-less events.
            add
            {
                System.EventHandler ev = igaSelectedNTTDeleted;
                System.EventHandler tmp;
                do
                {
                    tmp = ev;
                    System.EventHandler combined = ((System.EventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaSelectedNTTDeleted, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Detaching from this event leaves the same method attached to any other event it was
            // added to.
            remove
            {
                System.EventHandler ev = igaSelectedNTTDeleted;
                System.EventHandler tmp;
                do
                {
                    tmp = ev;
                    System.EventHandler remaining = ((System.EventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaSelectedNTTDeleted, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free pattern, with System.EventHandler as the delegate type.
        /// </summary>
        public event System.EventHandler IGANumNTTFloorChanged
        {
            // No data comes with this event. A handler that needs current values has to read them
            // back from the control through the wrapper's methods.
            add
            {
                System.EventHandler ev = igaNumNTTFloorChanged;
                System.EventHandler tmp;
                do
                {
                    tmp = ev;
                    System.EventHandler combined = ((System.EventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaNumNTTFloorChanged, combined, tmp);
                }
                while ((ev != tmp));
            }
            // The same removal rules apply: the last matching entry goes, and a handler that is
            // not in the list is ignored.
            remove
            {
                System.EventHandler ev = igaNumNTTFloorChanged;
                System.EventHandler tmp;
                do
                {
                    tmp = ev;
                    System.EventHandler remaining = ((System.EventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaNumNTTFloorChanged, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGAPluginEventEventHandler IGAPluginEvent
        {
            // IGAFirePluginEvent is a call into the control. Whether it leads back to this event
            // depends on the control, not on anything in the wrapper.
            add
            {
                _DEcIGAEvents_IGAPluginEventEventHandler ev = igaPluginEvent;
                _DEcIGAEvents_IGAPluginEventEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAPluginEventEventHandler combined = ((_DEcIGAEvents_IGAPluginEventEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaPluginEvent, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Removal is independent of any plugin calls made through IGAAddPlugin or
            // IGAFirePluginEvent. It only edits this event's handler list.
            remove
            {
                _DEcIGAEvents_IGAPluginEventEventHandler ev = igaPluginEvent;
                _DEcIGAEvents_IGAPluginEventEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAPluginEventEventHandler remaining = ((_DEcIGAEvents_IGAPluginEventEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaPluginEvent, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGAViewClickOverNTTEventHandler IGAViewClickOverNTT
        {
            // A handler must match the _DEcIGAEvents_IGAViewClickOverNTTEventHandler signature.
            // The cast after Combine holds because both operands have that type.
            add
            {
                _DEcIGAEvents_IGAViewClickOverNTTEventHandler ev = igaViewClickOverNTT;
                _DEcIGAEvents_IGAViewClickOverNTTEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAViewClickOverNTTEventHandler combined = ((_DEcIGAEvents_IGAViewClickOverNTTEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaViewClickOverNTT, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Removing during a raise takes effect from the next raise on.
            remove
            {
                _DEcIGAEvents_IGAViewClickOverNTTEventHandler ev = igaViewClickOverNTT;
                _DEcIGAEvents_IGAViewClickOverNTTEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAViewClickOverNTTEventHandler remaining = ((_DEcIGAEvents_IGAViewClickOverNTTEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaViewClickOverNTT, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGAGetNextUnitEventHandler IGAGetNextUnit
        {
            // Worked case: with handlers [A, B], adding C stores [A, B, C], and
            // RaiseOnIGAGetNextUnit then calls A, then B, then C.
            add
            {
                _DEcIGAEvents_IGAGetNextUnitEventHandler ev = igaGetNextUnit;
                _DEcIGAEvents_IGAGetNextUnitEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAGetNextUnitEventHandler combined = ((_DEcIGAEvents_IGAGetNextUnitEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaGetNextUnit, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Worked case: removing B from [A, B, C] stores [A, C], and A and C keep their order.
            remove
            {
                _DEcIGAEvents_IGAGetNextUnitEventHandler ev = igaGetNextUnit;
                _DEcIGAEvents_IGAGetNextUnitEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAGetNextUnitEventHandler remaining = ((_DEcIGAEvents_IGAGetNextUnitEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaGetNextUnit, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGAGetUnitFormatEventHandler IGAGetUnitFormat
        {
            // With no handler, the Raise method does nothing. The IGAUnitsFormat property is a
            // separate, direct way to read the format.
            add
            {
                _DEcIGAEvents_IGAGetUnitFormatEventHandler ev = igaGetUnitFormat;
                _DEcIGAEvents_IGAGetUnitFormatEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAGetUnitFormatEventHandler combined = ((_DEcIGAEvents_IGAGetUnitFormatEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaGetUnitFormat, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Unsubscribing changes nothing in the control. It only edits this event's handler
            // list.
            remove
            {
                _DEcIGAEvents_IGAGetUnitFormatEventHandler ev = igaGetUnitFormat;
                _DEcIGAEvents_IGAGetUnitFormatEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAGetUnitFormatEventHandler remaining = ((_DEcIGAEvents_IGAGetUnitFormatEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaGetUnitFormat, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGAUnitsChangedEventHandler IGAUnitsChanged
        {
            // No wrapper method invokes these handlers. They run only when the multicaster calls
            // RaiseOnIGAUnitsChanged.
            add
            {
                _DEcIGAEvents_IGAUnitsChangedEventHandler ev = igaUnitsChanged;
                _DEcIGAEvents_IGAUnitsChangedEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAUnitsChangedEventHandler combined = ((_DEcIGAEvents_IGAUnitsChangedEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaUnitsChanged, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Same compare-and-swap removal. Under no contention, one pass through the loop is
            // enough.
            remove
            {
                _DEcIGAEvents_IGAUnitsChangedEventHandler ev = igaUnitsChanged;
                _DEcIGAEvents_IGAUnitsChangedEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAUnitsChangedEventHandler remaining = ((_DEcIGAEvents_IGAUnitsChangedEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaUnitsChanged, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGAViewCanSelectNTTEventHandler IGAViewCanSelectNTT
        {
            // Several handlers may be attached. RaiseOnIGAViewCanSelectNTT calls them in turn with
            // the same arguments.
            add
            {
                _DEcIGAEvents_IGAViewCanSelectNTTEventHandler ev = igaViewCanSelectNTT;
                _DEcIGAEvents_IGAViewCanSelectNTTEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAViewCanSelectNTTEventHandler combined = ((_DEcIGAEvents_IGAViewCanSelectNTTEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaViewCanSelectNTT, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Detaching the last handler leaves the field null, so later raises of this event do
            // nothing.
            remove
            {
                _DEcIGAEvents_IGAViewCanSelectNTTEventHandler ev = igaViewCanSelectNTT;
                _DEcIGAEvents_IGAViewCanSelectNTTEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAViewCanSelectNTTEventHandler remaining = ((_DEcIGAEvents_IGAViewCanSelectNTTEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaViewCanSelectNTT, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGAViewEndSelectNTTEventHandler IGAViewEndSelectNTT
        {
            // Adding works the same whether or not the control has already created its sink.
            add
            {
                _DEcIGAEvents_IGAViewEndSelectNTTEventHandler ev = igaViewEndSelectNTT;
                _DEcIGAEvents_IGAViewEndSelectNTTEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAViewEndSelectNTTEventHandler combined = ((_DEcIGAEvents_IGAViewEndSelectNTTEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaViewEndSelectNTT, combined, tmp);
                }
                while ((ev != tmp));
            }
            // A handler removed here stops receiving IGAViewEndSelectNTT but stays attached to any
            // other events it was added to.
            remove
            {
                _DEcIGAEvents_IGAViewEndSelectNTTEventHandler ev = igaViewEndSelectNTT;
                _DEcIGAEvents_IGAViewEndSelectNTTEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAViewEndSelectNTTEventHandler remaining = ((_DEcIGAEvents_IGAViewEndSelectNTTEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaViewEndSelectNTT, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free pattern, with System.EventHandler as the delegate type.
        /// </summary>
        public event System.EventHandler IGAViewClearSelectedNTT
        {
            // Data-less EventHandler. The same method can also serve IGAViewStartSelectNTT, since
            // both use that delegate type.
            add
            {
                System.EventHandler ev = igaViewClearSelectedNTT;
                System.EventHandler tmp;
                do
                {
                    tmp = ev;
                    System.EventHandler combined = ((System.EventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaViewClearSelectedNTT, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Removing a method that is attached to both clear and start events detaches it from
            // this one only.
            remove
            {
                System.EventHandler ev = igaViewClearSelectedNTT;
                System.EventHandler tmp;
                do
                {
                    tmp = ev;
                    System.EventHandler remaining = ((System.EventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaViewClearSelectedNTT, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free pattern, with System.EventHandler as the delegate type.
        /// </summary>
        public event System.EventHandler IGAViewStartSelectNTT
        {
            // Worked case: attaching one method M to both start and clear events puts M in two
            // separate lists, and each raise calls M once.
            add
            {
                System.EventHandler ev = igaViewStartSelectNTT;
                System.EventHandler tmp;
                do
                {
                    tmp = ev;
                    System.EventHandler combined = ((System.EventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaViewStartSelectNTT, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Same removal loop on igaViewStartSelectNTT. Other selection events keep their own
            // lists.
            remove
            {
                System.EventHandler ev = igaViewStartSelectNTT;
                System.EventHandler tmp;
                do
                {
                    tmp = ev;
                    System.EventHandler remaining = ((System.EventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaViewStartSelectNTT, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGACanStartMultipleSelEventHandler IGACanStartMultipleSel
        {
            // A handler that throws stops the rest of the list in the raise. Handler order
            // therefore matters here as elsewhere.
            add
            {
                _DEcIGAEvents_IGACanStartMultipleSelEventHandler ev = igaCanStartMultipleSel;
                _DEcIGAEvents_IGACanStartMultipleSelEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGACanStartMultipleSelEventHandler combined = ((_DEcIGAEvents_IGACanStartMultipleSelEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaCanStartMultipleSel, combined, tmp);
                }
                while ((ev != tmp));
            }
            // The field ends up null when the last handler leaves, and the Raise method then skips
            // the call.
            remove
            {
                _DEcIGAEvents_IGACanStartMultipleSelEventHandler ev = igaCanStartMultipleSel;
                _DEcIGAEvents_IGACanStartMultipleSelEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGACanStartMultipleSelEventHandler remaining = ((_DEcIGAEvents_IGACanStartMultipleSelEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaCanStartMultipleSel, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// The event name ends in Event so it does not clash with the IGAGetAppPath method of the
        /// same base name.
        /// </summary>
        public event _DEcIGAEvents_IGAGetAppPathEventHandler IGAGetAppPathEvent
        {
            // Subscribing here does not call the IGAGetAppPath method and never touches the
            // control.
            add
            {
                _DEcIGAEvents_IGAGetAppPathEventHandler ev = igaGetAppPathEvent;
                _DEcIGAEvents_IGAGetAppPathEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAGetAppPathEventHandler combined = ((_DEcIGAEvents_IGAGetAppPathEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaGetAppPathEvent, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Unsubscribing does not affect calls to the IGAGetAppPath method, which goes straight
            // to the control.
            remove
            {
                _DEcIGAEvents_IGAGetAppPathEventHandler ev = igaGetAppPathEvent;
                _DEcIGAEvents_IGAGetAppPathEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAGetAppPathEventHandler remaining = ((_DEcIGAEvents_IGAGetAppPathEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaGetAppPathEvent, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// The Event suffix keeps this name apart from the IGASaveUserConfig method.
        /// </summary>
        public event _DEcIGAEvents_IGASaveUserConfigEventHandler IGASaveUserConfigEvent
        {
            // The handler list is kept apart from any configuration data. The wrapper itself
            // stores no configuration.
            add
            {
                _DEcIGAEvents_IGASaveUserConfigEventHandler ev = igaSaveUserConfigEvent;
                _DEcIGAEvents_IGASaveUserConfigEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGASaveUserConfigEventHandler combined = ((_DEcIGAEvents_IGASaveUserConfigEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaSaveUserConfigEvent, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Removing a handler has no effect on values already passed to or received from the
            // control.
            remove
            {
                _DEcIGAEvents_IGASaveUserConfigEventHandler ev = igaSaveUserConfigEvent;
                _DEcIGAEvents_IGASaveUserConfigEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGASaveUserConfigEventHandler remaining = ((_DEcIGAEvents_IGASaveUserConfigEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaSaveUserConfigEvent, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// The Event suffix keeps this name apart from the IGAReadUserConfig method.
        /// </summary>
        public event _DEcIGAEvents_IGAReadUserConfigEventHandler IGAReadUserConfigEvent
        {
            // With no handler attached, RaiseOnIGAReadUserConfigEvent does nothing.
            add
            {
                _DEcIGAEvents_IGAReadUserConfigEventHandler ev = igaReadUserConfigEvent;
                _DEcIGAEvents_IGAReadUserConfigEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAReadUserConfigEventHandler combined = ((_DEcIGAEvents_IGAReadUserConfigEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaReadUserConfigEvent, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Same removal loop. A handler that was never added leaves the field untouched.
            remove
            {
                _DEcIGAEvents_IGAReadUserConfigEventHandler ev = igaReadUserConfigEvent;
                _DEcIGAEvents_IGAReadUserConfigEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAReadUserConfigEventHandler remaining = ((_DEcIGAEvents_IGAReadUserConfigEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaReadUserConfigEvent, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGAActionMessageExEventHandler IGAActionMessageEx
        {
            // This list is independent of IGAActionMessage, so a handler that wants both events
            // must be added to each.
            add
            {
                _DEcIGAEvents_IGAActionMessageExEventHandler ev = igaActionMessageEx;
                _DEcIGAEvents_IGAActionMessageExEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAActionMessageExEventHandler combined = ((_DEcIGAEvents_IGAActionMessageExEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaActionMessageEx, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Removing from this event leaves any IGAActionMessage subscription in place.
            remove
            {
                _DEcIGAEvents_IGAActionMessageExEventHandler ev = igaActionMessageEx;
                _DEcIGAEvents_IGAActionMessageExEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAActionMessageExEventHandler remaining = ((_DEcIGAEvents_IGAActionMessageExEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaActionMessageEx, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGAGetLastCmdDataEventHandler IGAGetLastCmdData
        {
            // Handlers for IGAGetLastCmdData and IGAExecLastCmdData are stored separately.
            // Subscribing to one does not subscribe to the other.
            add
            {
                _DEcIGAEvents_IGAGetLastCmdDataEventHandler ev = igaGetLastCmdData;
                _DEcIGAEvents_IGAGetLastCmdDataEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAGetLastCmdDataEventHandler combined = ((_DEcIGAEvents_IGAGetLastCmdDataEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaGetLastCmdData, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Removal touches only igaGetLastCmdData.
            remove
            {
                _DEcIGAEvents_IGAGetLastCmdDataEventHandler ev = igaGetLastCmdData;
                _DEcIGAEvents_IGAGetLastCmdDataEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAGetLastCmdDataEventHandler remaining = ((_DEcIGAEvents_IGAGetLastCmdDataEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaGetLastCmdData, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGAExecLastCmdDataEventHandler IGAExecLastCmdData
        {
            // Each successful exchange publishes a complete new list, so a raise never sees a
            // half-built one.
            add
            {
                _DEcIGAEvents_IGAExecLastCmdDataEventHandler ev = igaExecLastCmdData;
                _DEcIGAEvents_IGAExecLastCmdDataEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAExecLastCmdDataEventHandler combined = ((_DEcIGAEvents_IGAExecLastCmdDataEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaExecLastCmdData, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Removal touches only igaExecLastCmdData, and the list empties to null.
            remove
            {
                _DEcIGAEvents_IGAExecLastCmdDataEventHandler ev = igaExecLastCmdData;
                _DEcIGAEvents_IGAExecLastCmdDataEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAExecLastCmdDataEventHandler remaining = ((_DEcIGAEvents_IGAExecLastCmdDataEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaExecLastCmdData, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// The Event suffix keeps this name apart from the IGAGetLayerGroupTypeID method.
        /// </summary>
        public event _DEcIGAEvents_IGAGetLayerGroupTypeIDEventHandler IGAGetLayerGroupTypeIDEvent
        {
            // Subscribing does not call the IGAGetLayerGroupTypeID method, and that method never
            // invokes this event.
            add
            {
                _DEcIGAEvents_IGAGetLayerGroupTypeIDEventHandler ev = igaGetLayerGroupTypeIDEvent;
                _DEcIGAEvents_IGAGetLayerGroupTypeIDEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAGetLayerGroupTypeIDEventHandler combined = ((_DEcIGAEvents_IGAGetLayerGroupTypeIDEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaGetLayerGroupTypeIDEvent, combined, tmp);
                }
                while ((ev != tmp));
            }
            // The same compare-and-swap removal used by every event in this class.
            remove
            {
                _DEcIGAEvents_IGAGetLayerGroupTypeIDEventHandler ev = igaGetLayerGroupTypeIDEvent;
                _DEcIGAEvents_IGAGetLayerGroupTypeIDEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAGetLayerGroupTypeIDEventHandler remaining = ((_DEcIGAEvents_IGAGetLayerGroupTypeIDEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaGetLayerGroupTypeIDEvent, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGACanShowLayerEventHandler IGACanShowLayer
        {
            // Layer and object-group checks use separate events, so a handler for IGACanShowLayer
            // sees nothing of IGACanShowObjGroup.
            add
            {
                _DEcIGAEvents_IGACanShowLayerEventHandler ev = igaCanShowLayer;
                _DEcIGAEvents_IGACanShowLayerEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGACanShowLayerEventHandler combined = ((_DEcIGAEvents_IGACanShowLayerEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaCanShowLayer, combined, tmp);
                }
                while ((ev != tmp));
            }
            // After the last handler is removed, the Raise method is a no-op for this event.
            remove
            {
                _DEcIGAEvents_IGACanShowLayerEventHandler ev = igaCanShowLayer;
                _DEcIGAEvents_IGACanShowLayerEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGACanShowLayerEventHandler remaining = ((_DEcIGAEvents_IGACanShowLayerEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaCanShowLayer, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGACanShowObjGroupEventHandler IGACanShowObjGroup
        {
            // Adding here does not subscribe to IGACanShowLayer.
            add
            {
                _DEcIGAEvents_IGACanShowObjGroupEventHandler ev = igaCanShowObjGroup;
                _DEcIGAEvents_IGACanShowObjGroupEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGACanShowObjGroupEventHandler combined = ((_DEcIGAEvents_IGACanShowObjGroupEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaCanShowObjGroup, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Removal affects only igaCanShowObjGroup.
            remove
            {
                _DEcIGAEvents_IGACanShowObjGroupEventHandler ev = igaCanShowObjGroup;
                _DEcIGAEvents_IGACanShowObjGroupEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGACanShowObjGroupEventHandler remaining = ((_DEcIGAEvents_IGACanShowObjGroupEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaCanShowObjGroup, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGADBCViewerActivatedEventHandler IGADBCViewerActivated
        {
            // Subscribing works before or after the control exists, because the add accessor never
            // reads ocx.
            add
            {
                _DEcIGAEvents_IGADBCViewerActivatedEventHandler ev = igaDBCViewerActivated;
                _DEcIGAEvents_IGADBCViewerActivatedEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGADBCViewerActivatedEventHandler combined = ((_DEcIGAEvents_IGADBCViewerActivatedEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaDBCViewerActivated, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Same removal loop. Duplicates come out one at a time, last occurrence first.
            remove
            {
                _DEcIGAEvents_IGADBCViewerActivatedEventHandler ev = igaDBCViewerActivated;
                _DEcIGAEvents_IGADBCViewerActivatedEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGADBCViewerActivatedEventHandler remaining = ((_DEcIGAEvents_IGADBCViewerActivatedEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaDBCViewerActivated, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGAOpenHelpMessageEventHandler IGAOpenHelpMessage
        {
            // The help path and topic sent through the wrapper's methods play no part in
            // subscribing here.
            add
            {
                _DEcIGAEvents_IGAOpenHelpMessageEventHandler ev = igaOpenHelpMessage;
                _DEcIGAEvents_IGAOpenHelpMessageEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAOpenHelpMessageEventHandler combined = ((_DEcIGAEvents_IGAOpenHelpMessageEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaOpenHelpMessage, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Removing a handler during a raise does not stop the current raise from calling it.
            remove
            {
                _DEcIGAEvents_IGAOpenHelpMessageEventHandler ev = igaOpenHelpMessage;
                _DEcIGAEvents_IGAOpenHelpMessageEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAOpenHelpMessageEventHandler remaining = ((_DEcIGAEvents_IGAOpenHelpMessageEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaOpenHelpMessage, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGACanSelectModifyBarEventHandler IGACanSelectModifyBar
        {
            // Handlers are called in the order added, each with the same arguments.
            add
            {
                _DEcIGAEvents_IGACanSelectModifyBarEventHandler ev = igaCanSelectModifyBar;
                _DEcIGAEvents_IGACanSelectModifyBarEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGACanSelectModifyBarEventHandler combined = ((_DEcIGAEvents_IGACanSelectModifyBarEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaCanSelectModifyBar, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Same compare-and-swap removal as IGAAction.
            remove
            {
                _DEcIGAEvents_IGACanSelectModifyBarEventHandler ev = igaCanSelectModifyBar;
                _DEcIGAEvents_IGACanSelectModifyBarEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGACanSelectModifyBarEventHandler remaining = ((_DEcIGAEvents_IGACanSelectModifyBarEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaCanSelectModifyBar, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGAViewZCoordsMultiplierChangedEventHandler IGAViewZCoordsMultiplierChanged
        {
            // Changing the multiplier through IGASetViewCoordZMultiplier does not run these
            // handlers from the wrapper side.
            add
            {
                _DEcIGAEvents_IGAViewZCoordsMultiplierChangedEventHandler ev = igaViewZCoordsMultiplierChanged;
                _DEcIGAEvents_IGAViewZCoordsMultiplierChangedEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAViewZCoordsMultiplierChangedEventHandler combined = ((_DEcIGAEvents_IGAViewZCoordsMultiplierChangedEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaViewZCoordsMultiplierChanged, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Unsubscribing stops later raises only. A raise already running is not affected.
            remove
            {
                _DEcIGAEvents_IGAViewZCoordsMultiplierChangedEventHandler ev = igaViewZCoordsMultiplierChanged;
                _DEcIGAEvents_IGAViewZCoordsMultiplierChangedEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGAViewZCoordsMultiplierChangedEventHandler remaining = ((_DEcIGAEvents_IGAViewZCoordsMultiplierChangedEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaViewZCoordsMultiplierChanged, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Same lock-free add and remove pattern as IGAAction.
        /// </summary>
        public event _DEcIGAEvents_IGALayerActionEventHandler IGALayerAction
        {
            // The last event in the class, built the same way: snapshot, Combine, exchange, retry.
            add
            {
                _DEcIGAEvents_IGALayerActionEventHandler ev = igaLayerAction;
                _DEcIGAEvents_IGALayerActionEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGALayerActionEventHandler combined = ((_DEcIGAEvents_IGALayerActionEventHandler)(System.Delegate.Combine(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaLayerAction, combined, tmp);
                }
                while ((ev != tmp));
            }
            // Removing the last handler sets the field to null, and RaiseOnIGALayerAction then
            // skips the call.
            remove
            {
                _DEcIGAEvents_IGALayerActionEventHandler ev = igaLayerAction;
                _DEcIGAEvents_IGALayerActionEventHandler tmp;
                do
                {
                    tmp = ev;
                    _DEcIGAEvents_IGALayerActionEventHandler remaining = ((_DEcIGAEvents_IGALayerActionEventHandler)(System.Delegate.Remove(tmp, value)));
                    ev = System.Threading.Interlocked.CompareExchange(ref igaLayerAction, remaining, tmp);
                }
                while ((ev != tmp));
            }
        }

        /// <summary>
        /// Every method below follows one shape. It checks that the control is attached, throws
        /// InvalidActiveXStateException naming the member if it is not, and otherwise forwards the
        /// arguments and the return value unchanged. Result codes are returned as-is, never turned
        /// into exceptions.
        /// </summary>
        public virtual void IGASetHelpFilePath(string helpFilePath)
        {
            // ocx is the only state consulted. Neither Created nor IsHandleCreated is checked.
            if ((ocx == null))
            {
                // MethodInvoke marks a method call, unlike the PropertyGet and PropertySet kinds
                // used by the property accessors.
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetHelpFilePath", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // This is a void call, so a failure inside the control can reach the caller only if
            // the interop call throws.
            ocx.IGASetHelpFilePath(helpFilePath);
        }

        /// <summary>
        /// Two strings and four ints go through in order, none checked. Swapping two of the int
        /// positions still compiles, so argument order must follow this signature.
        /// </summary>
        public virtual int IGAAddAnalysisError(int pluginID, int nTTType, string nTTDBCId, int nTTDBCArea, string errorDescr, int importance)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAAddAnalysisError", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The int result is the control's own status or identifier. This wrapper does not
            // interpret it.
            return ocx.IGAAddAnalysisError(pluginID, nTTType, nTTDBCId, nTTDBCArea, errorDescr, importance);
        }

        /// <summary>
        /// Forwards one plugin ID and returns the control's int. IGAExportPluginsNTTData below
        /// takes no ID.
        /// </summary>
        public virtual int IGAExportPluginNTTData(int pluginID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAExportPluginNTTData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAExportPluginNTTData(pluginID);
        }

        /// <summary>
        /// Takes no arguments. The int comes straight from the control.
        /// </summary>
        public virtual int IGAExportPluginsNTTData()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAExportPluginsNTTData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAExportPluginsNTTData();
        }

        /// <summary>
        /// enable and restoreEditor share the enumIGAStatus type, so swapping them still compiles.
        /// Their positions must match the control's signature.
        /// </summary>
        public virtual int IGASet3DViewModeEx(ObriMex.enumIGAStatus enable, ObriMex.enumIGAView viewType, ObriMex.enumIGAStatus restoreEditor)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASet3DViewModeEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The three values go through in the order received. IGASet3DViewMode takes no third
            // argument and returns enumIGARetVal instead of int.
            return ocx.IGASet3DViewModeEx(enable, viewType, restoreEditor);
        }

        /// <summary>
        /// Boolean-like flags on this interface are typed int, short or enum, not bool, and are
        /// passed exactly as given.
        /// </summary>
        public virtual void IGASetReadOnly(int readOnly)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetReadOnly", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // A caller holding a bool must convert it to an int itself. This wrapper does not set
            // which int values the control expects.
            ocx.IGASetReadOnly(readOnly);
        }

        /// <summary>
        /// Forwards area as an int and returns the control's result, the same result type as
        /// IGARemoveFloorSearchArea and IGAResetFloorSearchAreas.
        /// </summary>
        public virtual int IGAAddFloorSearchArea(int area)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAAddFloorSearchArea", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAAddFloorSearchArea(area);
        }

        /// <summary>
        /// The wrapper keeps no list of areas, so it cannot tell whether this area was added
        /// before. It forwards the int and returns the control's answer.
        /// </summary>
        public virtual int IGARemoveFloorSearchArea(int area)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGARemoveFloorSearchArea", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGARemoveFloorSearchArea(area);
        }

        /// <summary>
        /// Takes no arguments. The wrapper keeps no area list of its own, so nothing needs
        /// resetting on this side.
        /// </summary>
        public virtual int IGAResetFloorSearchAreas()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAResetFloorSearchAreas", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAResetFloorSearchAreas();
        }

        /// <summary>
        /// The int is forwarded as given, and nothing is returned.
        /// </summary>
        public virtual void IGACancelSelection(int resetSelectedNTT)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGACancelSelection", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGACancelSelection(resetSelectedNTT);
        }

        /// <summary>
        /// The double is forwarded as given, zero, negative, NaN and infinity included. The wrapper
        /// applies no range check.
        /// </summary>
        public virtual int IGASetViewCoordZMultiplier(double zCoordMultiplier)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetViewCoordZMultiplier", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGASetViewCoordZMultiplier(zCoordMultiplier);
        }

        /// <summary>
        /// Returns the double the control reports. Nothing is cached from an earlier
        /// IGASetViewCoordZMultiplier call.
        /// </summary>
        public virtual double IGAGetViewCoordZMultiplier()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetViewCoordZMultiplier", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetViewCoordZMultiplier();
        }

        /// <summary>
        /// Takes no arguments and returns the control's int unchanged.
        /// </summary>
        public virtual int IGAChooseViewCoordZMultiplier()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAChooseViewCoordZMultiplier", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAChooseViewCoordZMultiplier();
        }

        /// <summary>
        /// bool results such as this one come from the interop's conversion of the COM return
        /// value.
        /// </summary>
        public virtual bool IGAOpenWorkEx(int applyZFactor)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAOpenWorkEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // applyZFactor is an int forwarded as given. IGAOpenWork further down takes no
            // argument.
            return ocx.IGAOpenWorkEx(applyZFactor);
        }

        /// <summary>
        /// Forwards status as a plain int. Unlike IGASetFloorVisibility, it takes no floor ID.
        /// </summary>
        public virtual int IGASetFloorsStatus(int status)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetFloorsStatus", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGASetFloorsStatus(status);
        }

        /// <summary>
        /// Three ints in order: floorID, updateCombo, showWaitDlg. The last two are forwarded as
        /// given. IGASetActiveFloor is the one-argument form.
        /// </summary>
        public virtual int IGASetActiveFloorEx(int floorID, int updateCombo, int showWaitDlg)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetActiveFloorEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGASetActiveFloorEx(floorID, updateCombo, showWaitDlg);
        }

        /// <summary>
        /// Takes no arguments. IGASaveStateForUNDOEx is the form that also takes silentMode.
        /// </summary>
        public virtual int IGASaveStateForUNDO()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASaveStateForUNDO", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGASaveStateForUNDO();
        }

        /// <summary>
        /// Adds a third int to IGAAddShowDBName. The first two arguments keep the same positions.
        /// </summary>
        public virtual int IGAAddShowDBNameEx(string showBDName, int showDBGroup, int updateZCoordsAlways)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAAddShowDBNameEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAAddShowDBNameEx(showBDName, showDBGroup, updateZCoordsAlways);
        }

        /// <summary>
        /// Whatever the control returns for layerID, null included, is handed back without a check.
        /// </summary>
        public virtual ObriMex.IGALayer IGAGetNextLayer(int layerID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetNextLayer", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetNextLayer(layerID);
        }

        /// <summary>
        /// Only one double is passed by reference. The control receives the address of that single
        /// value, so the caller decides which storage it points at.
        /// </summary>
        public virtual int IGAPointIsStrictlyInsideActiveFloorVolume(ref double pointCoords)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAPointIsStrictlyInsideActiveFloorVolume", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The ref argument lets the control write into the caller's variable, so it may hold a
            // different value after the call.
            return ocx.IGAPointIsStrictlyInsideActiveFloorVolume(ref pointCoords);
        }

        /// <summary>
        /// Same single-double reference parameter as the volume test above.
        /// </summary>
        public virtual int IGAPointIsStrictlyInsideActiveFloorSurface(ref double pointCoords)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAPointIsStrictlyInsideActiveFloorSurface", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAPointIsStrictlyInsideActiveFloorSurface(ref pointCoords);
        }

        /// <summary>
        /// The enum and the string are forwarded together. The int result is the control's.
        /// </summary>
        public virtual int IGASetHelpTopic(ObriMex.enumHelpTopic topicID, string topicValue)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetHelpTopic", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGASetHelpTopic(topicID, topicValue);
        }

        /// <summary>
        /// mode and message go through unchanged. Nothing is shown or waited on by the wrapper
        /// itself.
        /// </summary>
        public virtual void IGASetWaitMode(int mode, string message)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetWaitMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetWaitMode(mode, message);
        }

        /// <summary>
        /// A void call with no parameters. The wrapper does no repaint of its own afterwards.
        /// </summary>
        public virtual void IGAReloadFloorsBkDrawings()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAReloadFloorsBkDrawings", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAReloadFloorsBkDrawings();
        }

        /// <summary>
        /// Takes enumIGAStatus rather than bool, and the value is forwarded as given.
        /// </summary>
        public virtual void IGAShowOverview(ObriMex.enumIGAStatus onOff)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAShowOverview", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAShowOverview(onOff);
        }

        /// <summary>
        /// The enum value is forwarded as given, with no local record of the mode.
        /// </summary>
        public virtual void IGASetShowMode(ObriMex.enumIGAShowMode showMode)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetShowMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetShowMode(showMode);
        }

        /// <summary>
        /// floorID, visibility and forceReload go through in order. IGAGetFloorVisibility asks the
        /// control again rather than reading anything stored here.
        /// </summary>
        public virtual int IGASetFloorVisibility(int floorID, ObriMex.enumIGAFloorVisibility visibility, int forceReload)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetFloorVisibility", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGASetFloorVisibility(floorID, visibility, forceReload);
        }

        /// <summary>
        /// Returns the control's enum value for floorID. No existence check is made here.
        /// IGAFloorExists is the separate call for that.
        /// </summary>
        public virtual ObriMex.enumIGAFloorVisibility IGAGetFloorVisibility(int floorID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetFloorVisibility", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetFloorVisibility(floorID);
        }

        /// <summary>
        /// The int flag is forwarded unchanged. The call is void, so nothing comes back through the
        /// wrapper.
        /// </summary>
        public virtual void IGASetCanDuplicateFloorNTTs(int canDuplicate)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetCanDuplicateFloorNTTs", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetCanDuplicateFloorNTTs(canDuplicate);
        }

        /// <summary>
        /// The enumIGAStatus value is forwarded unchanged.
        /// </summary>
        public virtual void IGASetFloatingWindowsVisibility(ObriMex.enumIGAStatus visibility)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetFloatingWindowsVisibility", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetFloatingWindowsVisibility(visibility);
        }

        /// <summary>
        /// Two enums passed by value. IGAGetSecondaryIGAWndStatus reads the same pair back through
        /// ref parameters.
        /// </summary>
        public virtual void IGAShowSecondaryIGAWnd(ObriMex.enumIGAStatus visibility, ObriMex.enumIGADockOption dockSide)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAShowSecondaryIGAWnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAShowSecondaryIGAWnd(visibility, dockSide);
        }

        /// <summary>
        /// Returns the control's enumIGAStatus. This class has no matching setter.
        /// </summary>
        public virtual ObriMex.enumIGAStatus IGAGetAcadOrbiterVisibility()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetAcadOrbiterVisibility", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetAcadOrbiterVisibility();
        }

        /// <summary>
        /// Both parameters are ref, so the control writes its current values into the caller's
        /// variables. Values set beforehand may be overwritten.
        /// </summary>
        public virtual void IGAGetSecondaryIGAWndStatus(ref ObriMex.enumIGAStatus visibility, ref ObriMex.enumIGADockOption dockSide)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetSecondaryIGAWndStatus", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // C# requires ref arguments to be definitely assigned at the call site, even though
            // the control writes them.
            ocx.IGAGetSecondaryIGAWndStatus(ref visibility, ref dockSide);
        }

        /// <summary>
        /// Returns an int straight from the control, without mapping it to any enum.
        /// </summary>
        public virtual int IGAGetActiveIGAWnd()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetActiveIGAWnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetActiveIGAWnd();
        }

        /// <summary>
        /// The index is forwarded without a range check.
        /// </summary>
        public virtual ObriMex.IGADbcad IGAGetDbcocxEx(int dBC_IDX)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetDbcocxEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetDbcocxEx(dBC_IDX);
        }

        /// <summary>
        /// Same two-enum shape as IGAShowSecondaryIGAWnd. IGAGetPropertiesWndStatus reads the
        /// values back.
        /// </summary>
        public virtual void IGAShowPropertiesWnd(ObriMex.enumIGAStatus visibility, ObriMex.enumIGADockOption dockSide)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAShowPropertiesWnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAShowPropertiesWnd(visibility, dockSide);
        }

        /// <summary>
        /// Both arguments are written back by the control, as in IGAGetSecondaryIGAWndStatus.
        /// </summary>
        public virtual void IGAGetPropertiesWndStatus(ref ObriMex.enumIGAStatus visibility, ref ObriMex.enumIGADockOption dockSide)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetPropertiesWndStatus", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAGetPropertiesWndStatus(ref visibility, ref dockSide);
        }

        /// <summary>
        /// Forwards enumIGANumColors. IGAGetNumColors returns the control's current value.
        /// </summary>
        public virtual void IGASetNumColors(ObriMex.enumIGANumColors numColors)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetNumColors", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetNumColors(numColors);
        }

        /// <summary>
        /// A live query each time. Nothing is cached from IGASetNumColors.
        /// </summary>
        public virtual ObriMex.enumIGANumColors IGAGetNumColors()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetNumColors", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetNumColors();
        }

        /// <summary>
        /// Forwards the edit mode. IGAGetNTTEditMode returns whatever the control reports.
        /// </summary>
        public virtual void IGASetNTTEditMode(ObriMex.enumIGANTTEditMode editMode)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetNTTEditMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetNTTEditMode(editMode);
        }

        /// <summary>
        /// No state is kept here, so two calls can differ if the control changed mode in between.
        /// </summary>
        public virtual ObriMex.enumIGANTTEditMode IGAGetNTTEditMode()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetNTTEditMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetNTTEditMode();
        }

        /// <summary>
        /// The wrapper does not pair this with IGAPostModalDialog. A caller that uses both must
        /// make the second call itself, for example in a finally block.
        /// </summary>
        public virtual void IGAPreModalDialog()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAPreModalDialog", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAPreModalDialog();
        }

        /// <summary>
        /// Nothing inside the wrapper links this call to an earlier IGAPreModalDialog.
        /// </summary>
        public virtual void IGAPostModalDialog()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAPostModalDialog", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAPostModalDialog();
        }

        /// <summary>
        /// Returns void. The int is sent to the control and nothing is read back.
        /// </summary>
        public virtual void IGAIsParentWndVisible(int visible)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAIsParentWndVisible", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAIsParentWndVisible(visible);
        }

        /// <summary>
        /// id is ref, and the control writes the identifier at position nTTPos into it. The valid
        /// range of positions is not checked here. IGAGetNumSelectedNTTs reports the count.
        /// </summary>
        public virtual void IGAGetSelectedNTTID(int nTTPos, ref string id)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetSelectedNTTID", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // id must be an assigned string variable. After the call it holds what the control
            // wrote.
            ocx.IGAGetSelectedNTTID(nTTPos, ref id);
        }

        /// <summary>
        /// Returns the control's count as an int. The wrapper counts nothing itself.
        /// </summary>
        public virtual int IGAGetNumSelectedNTTs()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetNumSelectedNTTs", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetNumSelectedNTTs();
        }

        /// <summary>
        /// Returns the control's string unchanged.
        /// </summary>
        public virtual string IGAGetIGADirPath()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetIGADirPath", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetIGADirPath();
        }

        /// <summary>
        /// bReopen is an int passed through. The int result is the control's.
        /// </summary>
        public virtual int IGASaveAllUndo(int bReopen)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASaveAllUndo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGASaveAllUndo(bReopen);
        }

        /// <summary>
        /// subfolderName is forwarded without any path checks.
        /// </summary>
        public virtual int IGAAddUndoFolder(string subfolderName)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAAddUndoFolder", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAAddUndoFolder(subfolderName);
        }

        /// <summary>
        /// A void call with no parameters.
        /// </summary>
        public virtual void IGAReloadDBCFloorOsnaps()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAReloadDBCFloorOsnaps", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAReloadDBCFloorOsnaps();
        }

        /// <summary>
        /// An enum and an int, in that order, forwarded as given.
        /// </summary>
        public virtual void IGASetRepaintFlag(ObriMex.enumIGAStatus repaintFlag, int repaintImmediately)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetRepaintFlag", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetRepaintFlag(repaintFlag, repaintImmediately);
        }

        /// <summary>
        /// Returns the control's enumIGAWorkingMode. IGASetIGAWorkingMode is the setter.
        /// </summary>
        public virtual ObriMex.enumIGAWorkingMode IGAGetIGAWorkingMode()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetIGAWorkingMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetIGAWorkingMode();
        }

        /// <summary>
        /// langCode is forwarded unchanged and is not checked against any culture list.
        /// </summary>
        public virtual void IGASetLanguageCode(string langCode)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetLanguageCode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetLanguageCode(langCode);
        }

        /// <summary>
        /// propID and searchRecord go through as given. The call is void, so nothing reports back
        /// whether a property matched.
        /// </summary>
        public virtual void IGADelObjProperty(int propID, string searchRecord)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGADelObjProperty", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGADelObjProperty(propID, searchRecord);
        }

        /// <summary>
        /// property is ref and receives the value the control finds. The other arguments are only
        /// inputs.
        /// </summary>
        public virtual void IGAGetObjPropertyEx(int propID, ref string property, string searchRecord, string searchSections)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetObjPropertyEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAGetObjPropertyEx(propID, ref property, searchRecord, searchSections);
        }

        /// <summary>
        /// Four values in order. The last int, lCreateIfNew, is the extra argument compared with
        /// IGASetObjProperty.
        /// </summary>
        public virtual void IGASetObjPropertyEx(int propID, string property, string searchRecord, int lCreateIfNew)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetObjPropertyEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetObjPropertyEx(propID, property, searchRecord, lCreateIfNew);
        }

        /// <summary>
        /// showMode is forwarded as an int.
        /// </summary>
        public virtual void IGAShowGuidelineSettings(int showMode)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAShowGuidelineSettings", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAShowGuidelineSettings(showMode);
        }

        /// <summary>
        /// hMenu is a window-handle value typed as int. It is forwarded unchanged and is 32 bits
        /// wide.
        /// </summary>
        public virtual void IGAContextMenuOpeningEx(int hMenu, int canChangeFloor)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAContextMenuOpeningEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAContextMenuOpeningEx(hMenu, canChangeFloor);
        }

        /// <summary>
        /// A void call with no parameters.
        /// </summary>
        public virtual void IGAReloadLayersCombo()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAReloadLayersCombo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAReloadLayersCombo();
        }

        /// <summary>
        /// silentMode is an int passed through, and the int result is returned unchanged.
        /// </summary>
        public virtual int IGASaveStateForUNDOEx(int silentMode)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASaveStateForUNDOEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGASaveStateForUNDOEx(silentMode);
        }

        /// <summary>
        /// withOk is forwarded as an int. IGAStopCurrentAction takes a second int as well.
        /// </summary>
        public virtual void IGAForceStopWaitingAction(int withOk)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAForceStopWaitingAction", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAForceStopWaitingAction(withOk);
        }

        /// <summary>
        /// A void call. propID and searchRecord are forwarded as given.
        /// </summary>
        public virtual void IGAFoundObjProperty(int propID, string searchRecord)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAFoundObjProperty", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAFoundObjProperty(propID, searchRecord);
        }

        /// <summary>
        /// A void call with no parameters. No grid exists on the wrapper side.
        /// </summary>
        public virtual void IGAUpdatePropertiesGrid()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAUpdatePropertiesGrid", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAUpdatePropertiesGrid();
        }

        /// <summary>
        /// updateAlso is forwarded as an int. IGARemoveSelectedNTT is the form without it.
        /// </summary>
        public virtual void IGARemoveSelectedNTTEx(int updateAlso)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGARemoveSelectedNTTEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGARemoveSelectedNTTEx(updateAlso);
        }

        /// <summary>
        /// pPtCoords refers to a single double, as in the point tests. dragAllowedDirections is
        /// passed by value.
        /// </summary>
        public virtual void IGASaveFirstClickPointEx(ref double pPtCoords, int dragAllowedDirections)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASaveFirstClickPointEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASaveFirstClickPointEx(ref pPtCoords, dragAllowedDirections);
        }

        /// <summary>
        /// Both parameters are written back by the control.
        /// </summary>
        public virtual void IGAReadFirstClickPointEx(ref double pPtCoords, ref int pDragAllowedDirections)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAReadFirstClickPointEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAReadFirstClickPointEx(ref pPtCoords, ref pDragAllowedDirections);
        }

        /// <summary>
        /// selectMode is forwarded as an int.
        /// </summary>
        public virtual void IGASetSelectAreas(int selectMode)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetSelectAreas", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetSelectAreas(selectMode);
        }

        /// <summary>
        /// The enum is forwarded. IGAGetDatabaseMode returns the control's value.
        /// </summary>
        public virtual void IGASetDatabaseMode(ObriMex.enumIGADatabaseMode mode)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetDatabaseMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetDatabaseMode(mode);
        }

        /// <summary>
        /// A live query of the enum.
        /// </summary>
        public virtual ObriMex.enumIGADatabaseMode IGAGetDatabaseMode()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetDatabaseMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetDatabaseMode();
        }

        /// <summary>
        /// A void call with no parameters.
        /// </summary>
        public virtual void IGASetDBCFocus()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetDBCFocus", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetDBCFocus();
        }

        /// <summary>
        /// Returns the control's int count. The wrapper keeps no floor list.
        /// </summary>
        public virtual int IGAGetNumFloors()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetNumFloors", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetNumFloors();
        }

        /// <summary>
        /// Returns enumIGARetVal, so the outcome comes back as an enum value rather than an
        /// exception.
        /// </summary>
        public virtual ObriMex.enumIGARetVal IGACopySelectedNTT()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGACopySelectedNTT", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGACopySelectedNTT();
        }

        /// <summary>
        /// Same enum result shape as IGACopySelectedNTT. The wrapper holds no copied data of its
        /// own.
        /// </summary>
        public virtual ObriMex.enumIGARetVal IGAPasteCopiedNTT()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAPasteCopiedNTT", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAPasteCopiedNTT();
        }

        /// <summary>
        /// Returns the control's enumIGAView. The IGAActive3DView event is a separate path.
        /// </summary>
        public virtual ObriMex.enumIGAView IGAGetActive3DView()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetActive3DView", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetActive3DView();
        }

        /// <summary>
        /// Returns an int count from the control.
        /// </summary>
        public virtual int IGAGetNumZoomUndo()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetNumZoomUndo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetNumZoomUndo();
        }

        /// <summary>
        /// Returns enumIGARetVal from the control unchanged.
        /// </summary>
        public virtual ObriMex.enumIGARetVal IGACutSelectedNTT()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGACutSelectedNTT", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGACutSelectedNTT();
        }

        /// <summary>
        /// Returns enumIGARetVal. IGACanDeleteSelection is a separate query the caller may make
        /// first.
        /// </summary>
        public virtual ObriMex.enumIGARetVal IGADeleteSelectedNTT()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGADeleteSelectedNTT", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGADeleteSelectedNTT();
        }

        /// <summary>
        /// Returns once the control's call returns. IGAEndMeasure is a separate event path, raised
        /// only when the control fires it.
        /// </summary>
        public virtual ObriMex.enumIGARetVal IGAMeasureDist()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAMeasureDist", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAMeasureDist();
        }

        /// <summary>
        /// Same shape as IGAMeasureDist: no arguments and an enumIGARetVal result.
        /// </summary>
        public virtual ObriMex.enumIGARetVal IGAMeasurePath()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAMeasurePath", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAMeasurePath();
        }

        /// <summary>
        /// Same shape as the other measure calls.
        /// </summary>
        public virtual ObriMex.enumIGARetVal IGAMeasureArea()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAMeasureArea", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAMeasureArea();
        }

        /// <summary>
        /// Returns enumIGAStatus rather than bool.
        /// </summary>
        public virtual ObriMex.enumIGAStatus IGAIsSomethingSelected()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAIsSomethingSelected", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAIsSomethingSelected();
        }

        /// <summary>
        /// Returns enumIGAStatus from the control.
        /// </summary>
        public virtual ObriMex.enumIGAStatus IGAIsSomethingCopied()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAIsSomethingCopied", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAIsSomethingCopied();
        }

        /// <summary>
        /// Returns an int from the control, with no conversion.
        /// </summary>
        public virtual int IGAGetIGAAreaWnd()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetIGAAreaWnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetIGAAreaWnd();
        }

        /// <summary>
        /// Two ints forwarded in order. IGAStopCurrentActionEx adds a third.
        /// </summary>
        public virtual void IGAStopCurrentAction(int withOk, int lButtonDown)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAStopCurrentAction", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAStopCurrentAction(withOk, lButtonDown);
        }

        /// <summary>
        /// lPaintListener and dbcDC are int-typed handle or pointer values, passed through
        /// unchanged.
        /// </summary>
        public virtual void IGAPrePaintListener(int lPaintListener, int dbcDC)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAPrePaintListener", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAPrePaintListener(lPaintListener, dbcDC);
        }

        /// <summary>
        /// Same int pair as IGAPrePaintListener, forwarded unchanged.
        /// </summary>
        public virtual void IGAPostPaintListener(int lPaintListener, int dbcDC)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAPostPaintListener", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAPostPaintListener(lPaintListener, dbcDC);
        }

        /// <summary>
        /// nFlags, pointX and pointY are forwarded as ints, with no coordinate conversion.
        /// </summary>
        public virtual void IGAMouseListenerMouseMove(int nFlags, int pointX, int pointY)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAMouseListenerMouseMove", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAMouseListenerMouseMove(nFlags, pointX, pointY);
        }

        /// <summary>
        /// hMenu is typed int and forwarded as given. IGAContextMenuOpeningEx takes an extra int.
        /// </summary>
        public virtual void IGAContextMenuOpening(int hMenu)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAContextMenuOpening", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAContextMenuOpening(hMenu);
        }

        /// <summary>
        /// x and y are typed System.Double, which is the same type as double.
        /// </summary>
        public virtual void IGAContextMenuItemChosen(int menuItemID, System.Double x, System.Double y)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAContextMenuItemChosen", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAContextMenuItemChosen(menuItemID, x, y);
        }

        /// <summary>
        /// pPointCoords is a single double passed by reference.
        /// </summary>
        public virtual void IGAVerticalModeChanged(int verticalMode, ref double pPointCoords)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAVerticalModeChanged", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAVerticalModeChanged(verticalMode, ref pPointCoords);
        }

        /// <summary>
        /// floorID is forwarded. IGACloseFloorDB takes the same kind of ID, and the wrapper tracks
        /// nothing between the two calls.
        /// </summary>
        public virtual int IGAOpenFloorDB(int floorID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAOpenFloorDB", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAOpenFloorDB(floorID);
        }

        /// <summary>
        /// active is an int, and the int result is returned.
        /// </summary>
        public virtual int IGASetActiveFloorDBStatus(int active)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetActiveFloorDBStatus", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGASetActiveFloorDBStatus(active);
        }

        /// <summary>
        /// The double is forwarded. IGAChangeFloorUCS_ZEx adds two short arguments.
        /// </summary>
        public virtual int IGAChangeFloorUCS_Z(System.Double newUCS_Z)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAChangeFloorUCS_Z", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAChangeFloorUCS_Z(newUCS_Z);
        }

        /// <summary>
        /// The argument is typed object and is marshalled as IDispatch. Its expected type is
        /// decided by the control.
        /// </summary>
        public virtual int IGAAddSelectedNTT(object selectedNTTClass)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAAddSelectedNTT", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAAddSelectedNTT(selectedNTTClass);
        }

        /// <summary>
        /// A void call with no parameters. IGARemoveSelectedNTTEx is the form with updateAlso.
        /// </summary>
        public virtual void IGARemoveSelectedNTT()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGARemoveSelectedNTT", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGARemoveSelectedNTT();
        }

        /// <summary>
        /// A void call with no parameters.
        /// </summary>
        public virtual void IGAReloadDBCFloorDrawings()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAReloadDBCFloorDrawings", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAReloadDBCFloorDrawings();
        }

        /// <summary>
        /// One double passed by reference. IGASaveFirstClickPointEx also takes
        /// dragAllowedDirections.
        /// </summary>
        public virtual void IGASaveFirstClickPoint(ref double pPtCoords)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASaveFirstClickPoint", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASaveFirstClickPoint(ref pPtCoords);
        }

        /// <summary>
        /// The ref double receives what the control writes. C# still requires it to be assigned
        /// before the call.
        /// </summary>
        public virtual void IGAReadFirstClickPoint(ref double pPtCoords)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAReadFirstClickPoint", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAReadFirstClickPoint(ref pPtCoords);
        }

        /// <summary>
        /// pFloorIDs is one int passed by reference. numFloors tells the control how many IDs to
        /// read, and this wrapper does not check the two against each other.
        /// </summary>
        public virtual int IGASaveUndo(ref int pFloorIDs, int numFloors)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASaveUndo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGASaveUndo(ref pFloorIDs, numFloors);
        }

        /// <summary>
        /// precFontID goes in and an int comes back. The wrapper does no iteration itself.
        /// </summary>
        public virtual int IGAGetNextFontID(int precFontID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetNextFontID", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetNextFontID(precFontID);
        }

        /// <summary>
        /// A void call with no parameters.
        /// </summary>
        public virtual void IGARecalcSelectedNTT()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGARecalcSelectedNTT", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGARecalcSelectedNTT();
        }

        /// <summary>
        /// The two short flags keep the control's own parameter names.
        /// </summary>
        public virtual int IGAChangeFloorUCS_ZEx(System.Double newUCS_Z, short bGrigliaSegue, short bSfondoSegue)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAChangeFloorUCS_ZEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAChangeFloorUCS_ZEx(newUCS_Z, bGrigliaSegue, bSfondoSegue);
        }

        /// <summary>
        /// layerDESCR is ref and receives the description from the control.
        /// </summary>
        public virtual void IGAGetLayerFromGroupType(int objGroupType, ref string layerDESCR)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetLayerFromGroupType", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAGetLayerFromGroupType(objGroupType, ref layerDESCR);
        }

        /// <summary>
        /// Same ref double shape as the Strictly variants. The two differ only in which control
        /// method is called.
        /// </summary>
        public virtual int IGAPointIsInsideActiveFloorVolume(ref double pointCoords)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAPointIsInsideActiveFloorVolume", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAPointIsInsideActiveFloorVolume(ref pointCoords);
        }

        /// <summary>
        /// The surface counterpart, with the same shape.
        /// </summary>
        public virtual int IGAPointIsInsideActiveFloorSurface(ref double pointCoords)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAPointIsInsideActiveFloorSurface", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAPointIsInsideActiveFloorSurface(ref pointCoords);
        }

        /// <summary>
        /// cursorID is forwarded as an int.
        /// </summary>
        public virtual void IGASetIGACursor(int cursorID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetIGACursor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetIGACursor(cursorID);
        }

        /// <summary>
        /// Returns the control's int. The IGAActiveFloorChanged event is the notification path.
        /// </summary>
        public virtual int IGAGetActiveFloorID()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetActiveFloorID", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetActiveFloorID();
        }

        /// <summary>
        /// Both ref ints are written by the control. pFloorsID refers to a single int slot, and
        /// pNumFloors reports the count.
        /// </summary>
        public virtual void IGAGetFloorsIDAbove(int curFloorID, ref int pNumFloors, ref int pFloorsID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetFloorsIDAbove", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAGetFloorsIDAbove(curFloorID, ref pNumFloors, ref pFloorsID);
        }

        /// <summary>
        /// Same ref-parameter shape as IGAGetFloorsIDAbove.
        /// </summary>
        public virtual void IGAGetFloorsIDUnder(int curFloorID, ref int pNumFloors, ref int pFloorsID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetFloorsIDUnder", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAGetFloorsIDUnder(curFloorID, ref pNumFloors, ref pFloorsID);
        }

        /// <summary>
        /// Same ref-parameter shape, covering every floor rather than those above or below one
        /// floor.
        /// </summary>
        public virtual void IGAGetAllFloorsID(ref int pNumFloors, ref int pFloorsID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetAllFloorsID", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAGetAllFloorsID(ref pNumFloors, ref pFloorsID);
        }

        /// <summary>
        /// Returns an int, unlike IGAGetDbcocx, which returns an interop object.
        /// </summary>
        public virtual int IGAGetDbcad()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetDbcad", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetDbcad();
        }

        /// <summary>
        /// Returns the control's int.
        /// </summary>
        public virtual int IGAEscapeSavesAction()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAEscapeSavesAction", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAEscapeSavesAction();
        }

        /// <summary>
        /// Returns an int, not a bool, so compare it with the values the control uses rather than
        /// with true.
        /// </summary>
        public virtual int IGAIsWorkModified()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAIsWorkModified", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAIsWorkModified();
        }

        /// <summary>
        /// bModified is forwarded as an int.
        /// </summary>
        public virtual void IGASetWorkModified(int bModified)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetWorkModified", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetWorkModified(bModified);
        }

        /// <summary>
        /// hParentWnd is a window handle typed as int, so only 32-bit handle values fit.
        /// </summary>
        public virtual int IGAGestLayers(int hParentWnd)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGestLayers", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGestLayers(hParentWnd);
        }

        /// <summary>
        /// hParentWnd is typed int, as in IGAGestLayers.
        /// </summary>
        public virtual int IGAGestGridSnap(int hParentWnd)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGestGridSnap", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGestGridSnap(hParentWnd);
        }

        /// <summary>
        /// Same int handle parameter as IGAGestLayers.
        /// </summary>
        public virtual int IGAGestOsnap(int hParentWnd)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGestOsnap", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGestOsnap(hParentWnd);
        }

        /// <summary>
        /// Returns the control's int.
        /// </summary>
        public virtual int IGADiscardChanges()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGADiscardChanges", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGADiscardChanges();
        }

        /// <summary>
        /// A void call with no parameters.
        /// </summary>
        public virtual void IGARefreshDrawArea()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGARefreshDrawArea", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGARefreshDrawArea();
        }

        /// <summary>
        /// Returns the control's int.
        /// </summary>
        public virtual int IGAGetOrtho()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetOrtho", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetOrtho();
        }

        /// <summary>
        /// Both unit conversions return a factor from the control.
        /// </summary>
        public virtual double IGAUnitsToMeters()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAUnitsToMeters", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAUnitsToMeters();
        }

        /// <summary>
        /// Takes no arguments. The double comes from the control on every call.
        /// </summary>
        public virtual double IGAMetersToUnits()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAMetersToUnits", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAMetersToUnits();
        }

        /// <summary>
        /// The minimum, maximum and start values are forwarded as given. No ordering between them
        /// is checked here.
        /// </summary>
        public virtual void IGASetProgressItem(int sBItemID, int minProgressValue, int maxProgressValue, int startProgressValue, string progressText)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetProgressItem", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetProgressItem(sBItemID, minProgressValue, maxProgressValue, startProgressValue, progressText);
        }

        /// <summary>
        /// The item ID and position are forwarded. progressValue is not clamped to the range given
        /// to IGASetProgressItem.
        /// </summary>
        public virtual void IGASetProgressPos(int sBItemID, int progressValue)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetProgressPos", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetProgressPos(sBItemID, progressValue);
        }

        /// <summary>
        /// sBItemID is forwarded, and no local progress state exists to clear.
        /// </summary>
        public virtual void IGAResetProgressState(int sBItemID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAResetProgressState", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAResetProgressState(sBItemID);
        }

        /// <summary>
        /// The three-argument form of IGAGetObjPropertyEx, without searchSections. property
        /// receives the control's value.
        /// </summary>
        public virtual void IGAGetObjProperty(int propID, ref string property, string searchRecord)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetObjProperty", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAGetObjProperty(propID, ref property, searchRecord);
        }

        /// <summary>
        /// The three-argument form. IGASetObjPropertyEx adds lCreateIfNew.
        /// </summary>
        public virtual void IGASetObjProperty(int propID, string property, string searchRecord)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetObjProperty", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetObjProperty(propID, property, searchRecord);
        }

        /// <summary>
        /// Returns enumIGAStatus from the control.
        /// </summary>
        public virtual ObriMex.enumIGAStatus IGACanDeleteSelection()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGACanDeleteSelection", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGACanDeleteSelection();
        }

        /// <summary>
        /// Returns the IGAFloor object the control gives, with no null check here.
        /// </summary>
        public virtual ObriMex.IGAFloor IGAGetNextFloor(int floorID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetNextFloor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetNextFloor(floorID);
        }

        /// <summary>
        /// Returns the bool produced by the interop conversion.
        /// </summary>
        public virtual bool IGACanEndWork()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGACanEndWork", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGACanEndWork();
        }

        /// <summary>
        /// dBPath is forwarded without any checks.
        /// </summary>
        public virtual int IGAExportFloorData(string dBPath)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAExportFloorData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAExportFloorData(dBPath);
        }

        /// <summary>
        /// Three arguments are ref and may be replaced by the control or by plugins, so read them
        /// after the call. evtOwnerObj is passed by value as a variant.
        /// </summary>
        public virtual void IGAFirePluginEvent(int moduleID, int pluginEvtID, ref object pVarValue, ref object pVarValueEx, object evtOwnerObj, ref int pDataModified)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAFirePluginEvent", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAFirePluginEvent(moduleID, pluginEvtID, ref pVarValue, ref pVarValueEx, evtOwnerObj, ref pDataModified);
        }

        /// <summary>
        /// The string is forwarded unchanged.
        /// </summary>
        public virtual void IGASetIGAFolderName(string iGAFolderName)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetIGAFolderName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetIGAFolderName(iGAFolderName);
        }

        /// <summary>
        /// The enum is forwarded. IGAGetIGAWorkingMode reads it back from the control.
        /// </summary>
        public virtual void IGASetIGAWorkingMode(ObriMex.enumIGAWorkingMode workingMode)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetIGAWorkingMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetIGAWorkingMode(workingMode);
        }

        /// <summary>
        /// A void call with no parameters.
        /// </summary>
        public virtual void IGAClearDrawArea()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAClearDrawArea", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAClearDrawArea();
        }

        /// <summary>
        /// show is a short, so an int argument needs an explicit cast.
        /// </summary>
        public virtual void IGAShowDrawArea(short show)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAShowDrawArea", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAShowDrawArea(show);
        }

        /// <summary>
        /// aperture is a short, so it holds values from -32768 to 32767.
        /// </summary>
        public virtual void IGASetViewSeekAperture(short aperture)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetViewSeekAperture", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetViewSeekAperture(aperture);
        }

        /// <summary>
        /// floorID is forwarded. It pairs by name with IGAOpenFloorDB.
        /// </summary>
        public virtual int IGACloseFloorDB(int floorID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGACloseFloorDB", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGACloseFloorDB(floorID);
        }

        /// <summary>
        /// The item ID and text are forwarded unchanged.
        /// </summary>
        public virtual void IGASetProgressItemSubInfo(int sBItemID, string progressSubInfo)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetProgressItemSubInfo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetProgressItemSubInfo(sBItemID, progressSubInfo);
        }

        /// <summary>
        /// Returns the control's int. The wrapper holds no plugin list.
        /// </summary>
        public virtual int IGAReleasePlugins()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAReleasePlugins", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAReleasePlugins();
        }

        /// <summary>
        /// discardChanges is an int. The bool result comes from the interop conversion.
        /// </summary>
        public virtual bool IGAEndWorkEx(int discardChanges)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAEndWorkEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAEndWorkEx(discardChanges);
        }

        /// <summary>
        /// The string is forwarded unchanged.
        /// </summary>
        public virtual void IGASendActionMessage(string actionMessage)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASendActionMessage", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASendActionMessage(actionMessage);
        }

        /// <summary>
        /// Returns an int rather than a bool.
        /// </summary>
        public virtual int IGAFloorExists(int floorID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAFloorExists", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAFloorExists(floorID);
        }

        /// <summary>
        /// Returns the control's string. Nothing is read from the file system by the wrapper.
        /// </summary>
        public virtual string IGAGetAppPath()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetAppPath", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetAppPath();
        }

        /// <summary>
        /// Three strings forwarded in order. Swapping two of them still compiles, so positions
        /// matter.
        /// </summary>
        public virtual int IGASaveUserConfig(string configGroup, string configKey, string configVal)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASaveUserConfig", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGASaveUserConfig(configGroup, configKey, configVal);
        }

        /// <summary>
        /// Two strings go in and the control's string comes back unchanged.
        /// </summary>
        public virtual string IGAReadUserConfig(string configGroup, string configKey)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAReadUserConfig", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAReadUserConfig(configGroup, configKey);
        }

        /// <summary>
        /// The message, type and milliseconds are forwarded. The wrapper starts no timer of its
        /// own.
        /// </summary>
        public virtual void IGASendActionMessageEx(string actionMessage, int messageType, int elapseMilliseconds)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASendActionMessageEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASendActionMessageEx(actionMessage, messageType, elapseMilliseconds);
        }

        /// <summary>
        /// pModuleID and pNTTType are outputs written by the control, alongside the int result.
        /// </summary>
        public virtual int IGAGetCurrentAction(ref int pModuleID, ref int pNTTType)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetCurrentAction", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetCurrentAction(ref pModuleID, ref pNTTType);
        }

        /// <summary>
        /// Three ints. IGAStopCurrentAction is the two-argument form.
        /// </summary>
        public virtual void IGAStopCurrentActionEx(int withOk, int lButtonDown, int sendStopMsg)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAStopCurrentActionEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAStopCurrentActionEx(withOk, lButtonDown, sendStopMsg);
        }

        /// <summary>
        /// pColor and pLineType are outputs written by the control.
        /// </summary>
        public virtual int IGAGetLayerDataFromGroupType(int objGroupType, ref int pColor, ref int pLineType)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetLayerDataFromGroupType", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetLayerDataFromGroupType(objGroupType, ref pColor, ref pLineType);
        }

        /// <summary>
        /// Two ints go in and an int comes out.
        /// </summary>
        public virtual int IGAGetLayerGroupTypeID(int pluginID, int nTTType)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetLayerGroupTypeID", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetLayerGroupTypeID(pluginID, nTTType);
        }

        /// <summary>
        /// Returns the control's int.
        /// </summary>
        public virtual int IGAPrintDrawing()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAPrintDrawing", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAPrintDrawing();
        }

        /// <summary>
        /// Two strings forwarded in order.
        /// </summary>
        public virtual int IGAExportDXFPlants(string plantsFolder, string showDBSToAdd)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAExportDXFPlants", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAExportDXFPlants(plantsFolder, showDBSToAdd);
        }

        /// <summary>
        /// Two strings forwarded in order, the same shape as IGAExportDXFPlants.
        /// </summary>
        public virtual int IGAExportDXFAsson(string assonFileName, string showDBSToAdd)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAExportDXFAsson", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAExportDXFAsson(assonFileName, showDBSToAdd);
        }

        /// <summary>
        /// Returns bool. IGAOpenWorkEx is the form that takes applyZFactor.
        /// </summary>
        public virtual bool IGAOpenWork()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAOpenWork", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAOpenWork();
        }

        /// <summary>
        /// Returns the bool from the control.
        /// </summary>
        public virtual bool IGADelWork()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGADelWork", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGADelWork();
        }

        /// <summary>
        /// Returns bool. workFolder is not checked.
        /// </summary>
        public virtual bool IGASetWorkMainFolder(string workFolder)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetWorkMainFolder", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGASetWorkMainFolder(workFolder);
        }

        /// <summary>
        /// Returns enumIGARetVal. IGASet3DViewModeEx adds restoreEditor and returns int.
        /// </summary>
        public virtual ObriMex.enumIGARetVal IGASet3DViewMode(ObriMex.enumIGAStatus enable, ObriMex.enumIGAView viewType)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASet3DViewMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGASet3DViewMode(enable, viewType);
        }

        /// <summary>
        /// Returns bool. IGAEndWorkEx takes discardChanges.
        /// </summary>
        public virtual bool IGAEndWork()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAEndWork", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAEndWork();
        }

        /// <summary>
        /// floorClass is forwarded, and the wrapper keeps no reference to it.
        /// </summary>
        public virtual int IGAAddFloor(ObriMex.IGAFloor floorClass)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAAddFloor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAAddFloor(floorClass);
        }

        /// <summary>
        /// Returns the control's IGAFloor object as given.
        /// </summary>
        public virtual ObriMex.IGAFloor IGAGetFloor(int floorID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetFloor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetFloor(floorID);
        }

        /// <summary>
        /// Returns enumIGARetVal.
        /// </summary>
        public virtual ObriMex.enumIGARetVal IGADelFloor(int floorID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGADelFloor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGADelFloor(floorID);
        }

        /// <summary>
        /// floorID and floorClass are forwarded together.
        /// </summary>
        public virtual ObriMex.enumIGARetVal IGAModifyFloor(int floorID, ObriMex.IGAFloor floorClass)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAModifyFloor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAModifyFloor(floorID, floorClass);
        }

        /// <summary>
        /// hParentWnd is typed int.
        /// </summary>
        public virtual int IGAGestFloors(int hParentWnd)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGestFloors", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGestFloors(hParentWnd);
        }

        /// <summary>
        /// layerClass is forwarded, and nothing is kept locally.
        /// </summary>
        public virtual int IGAAddLayer(ObriMex.IGALayer layerClass)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAAddLayer", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAAddLayer(layerClass);
        }

        /// <summary>
        /// Returns the control's IGALayer object as given.
        /// </summary>
        public virtual ObriMex.IGALayer IGAGetLayer(int layerID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetLayer", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetLayer(layerID);
        }

        /// <summary>
        /// The IGAColor object is forwarded.
        /// </summary>
        public virtual ObriMex.enumIGARetVal IGAModifyColor(ObriMex.IGAColor colorClass)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAModifyColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAModifyColor(colorClass);
        }

        /// <summary>
        /// colorNum goes in as an int.
        /// </summary>
        public virtual ObriMex.IGAColor IGAGetColor(int colorNum)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetColor(colorNum);
        }

        /// <summary>
        /// groupClass is forwarded.
        /// </summary>
        public virtual int IGAAddObjectGroup(ObriMex.IGAObjectGroup groupClass)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAAddObjectGroup", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAAddObjectGroup(groupClass);
        }

        /// <summary>
        /// Returns the control's IGAObjectGroup object.
        /// </summary>
        public virtual ObriMex.IGAObjectGroup IGAGetObjectGroup(int objectGroupID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetObjectGroup", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetObjectGroup(objectGroupID);
        }

        /// <summary>
        /// layerID and layerClass are forwarded together.
        /// </summary>
        public virtual ObriMex.enumIGARetVal IGAModifyLayer(int layerID, ObriMex.IGALayer layerClass)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAModifyLayer", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAModifyLayer(layerID, layerClass);
        }

        /// <summary>
        /// Takes no arguments. IGAGetDbcocxEx takes an index.
        /// </summary>
        public virtual ObriMex.IGADbcad IGAGetDbcocx()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetDbcocx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetDbcocx();
        }

        /// <summary>
        /// The object is forwarded without type checks.
        /// </summary>
        public virtual int IGAAddObject(object objectClass)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAAddObject", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAAddObject(objectClass);
        }

        /// <summary>
        /// Same shape as IGAAddObject.
        /// </summary>
        public virtual int IGAAddObjectDrag(object objectClass)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAAddObjectDrag", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAAddObjectDrag(objectClass);
        }

        /// <summary>
        /// Two arguments. IGAAddShowDBNameEx adds a third.
        /// </summary>
        public virtual int IGAAddShowDBName(string showBDName, int showDBGroup)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAAddShowDBName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAAddShowDBName(showBDName, showDBGroup);
        }

        /// <summary>
        /// The name string is forwarded as given.
        /// </summary>
        public virtual int IGARemoveShowDBName(string showDBName)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGARemoveShowDBName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGARemoveShowDBName(showDBName);
        }

        /// <summary>
        /// status is a short, so an int needs a cast.
        /// </summary>
        public virtual int IGASetShowDBNameStatus(string showDBName, short status)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetShowDBNameStatus", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGASetShowDBNameStatus(showDBName, status);
        }

        /// <summary>
        /// Returns the control's int.
        /// </summary>
        public virtual int IGAGetOCXArea()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetOCXArea", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetOCXArea();
        }

        /// <summary>
        /// The single-argument form of IGASetActiveFloorEx.
        /// </summary>
        public virtual int IGASetActiveFloor(int floorID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetActiveFloor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGASetActiveFloor(floorID);
        }

        /// <summary>
        /// pluginClass is typed object and forwarded.
        /// </summary>
        public virtual int IGAAddPlugin(object pluginClass)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAAddPlugin", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAAddPlugin(pluginClass);
        }

        /// <summary>
        /// The enum is forwarded. The IGADlgAction event is a separate path.
        /// </summary>
        public virtual void IGAShowDlgAction(ObriMex.enumIGADlgAction showDlg)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAShowDlgAction", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAShowDlgAction(showDlg);
        }

        /// <summary>
        /// The enum is forwarded. The IGAEndZoom event is a separate path.
        /// </summary>
        public virtual void IGAZoom(ObriMex.enumIGAZoom zoomType)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAZoom", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAZoom(zoomType);
        }

        /// <summary>
        /// Returns the control's int.
        /// </summary>
        public virtual int IGAUndo()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAUndo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAUndo();
        }

        /// <summary>
        /// maxUndo is a short, so values above 32767 cannot be passed.
        /// </summary>
        public virtual void IGASetMaxUndo(short maxUndo)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetMaxUndo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetMaxUndo(maxUndo);
        }

        /// <summary>
        /// Returns a short, matching the short type of IGASetMaxUndo.
        /// </summary>
        public virtual short IGAGetNumUndo()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetNumUndo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetNumUndo();
        }

        /// <summary>
        /// fontClass is forwarded.
        /// </summary>
        public virtual int IGAAddFont(ObriMex.IGAFont fontClass)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAAddFont", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAAddFont(fontClass);
        }

        /// <summary>
        /// Returns the control's IGAFont object.
        /// </summary>
        public virtual ObriMex.IGAFont IGAGetFont(int fontID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetFont", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetFont(fontID);
        }

        /// <summary>
        /// The typed interface is forwarded.
        /// </summary>
        public virtual void IGASetCmdBarCtrl(ObriMex.EcCmdBar cmdBarClass)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetCmdBarCtrl", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetCmdBarCtrl(cmdBarClass);
        }

        /// <summary>
        /// The typed interface is forwarded.
        /// </summary>
        public virtual void IGASetFloorsCmbCtrl(ObriMex.EcFloorsCmb floorsCmbClass)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetFloorsCmbCtrl", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetFloorsCmbCtrl(floorsCmbClass);
        }

        /// <summary>
        /// floorID is forwarded.
        /// </summary>
        public virtual void IGASelectedFloorChanged(int floorID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASelectedFloorChanged", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASelectedFloorChanged(floorID);
        }

        /// <summary>
        /// An int, a string and two shorts, in that order.
        /// </summary>
        public virtual int IGAFloorDataChanged(int floorID, string floorName, short floorActive, short floorVisible)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAFloorDataChanged", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAFloorDataChanged(floorID, floorName, floorActive, floorVisible);
        }

        /// <summary>
        /// Two ints forwarded.
        /// </summary>
        public virtual void IGACmdBarItemClicked(int folderItemID, int itemID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGACmdBarItemClicked", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGACmdBarItemClicked(folderItemID, itemID);
        }

        /// <summary>
        /// Six ints in order. The last four are forwarded with no rectangle checks.
        /// </summary>
        public virtual void IGACmdBarGroupItemClicked(int folderItemID, int groupID, int groupItemLeft, int groupItemTop, int groupItemRight, int groupItemBottom)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGACmdBarGroupItemClicked", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGACmdBarGroupItemClicked(folderItemID, groupID, groupItemLeft, groupItemTop, groupItemRight, groupItemBottom);
        }

        /// <summary>
        /// cancel is ref, so the control can set it to veto the folder change. The caller should
        /// read it after the call.
        /// </summary>
        public virtual void IGACmdBarFolderChanging(int curFolderItemID, int newFolderItemID, ref short cancel)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGACmdBarFolderChanging", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGACmdBarFolderChanging(curFolderItemID, newFolderItemID, ref cancel);
        }

        /// <summary>
        /// folderItemID is forwarded.
        /// </summary>
        public virtual void IGACmdBarFolderChanged(int folderItemID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGACmdBarFolderChanged", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGACmdBarFolderChanged(folderItemID);
        }

        /// <summary>
        /// The typed interface is forwarded.
        /// </summary>
        public virtual void IGASetLayersCmbCtrl(ObriMex.EcLayersCmb layersCmbClass)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetLayersCmbCtrl", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetLayersCmbCtrl(layersCmbClass);
        }

        /// <summary>
        /// layerID is a string here, unlike the int layer IDs used elsewhere.
        /// </summary>
        public virtual void IGASelectedLayerChanged(string layerID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASelectedLayerChanged", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASelectedLayerChanged(layerID);
        }

        /// <summary>
        /// Six arguments. The last two are shorts.
        /// </summary>
        public virtual int IGALayerDataChanged(string layerID, string layerName, int layerColorIdx, int layerLType, short layerVisible, short layerActive)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGALayerDataChanged", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGALayerDataChanged(layerID, layerName, layerColorIdx, layerLType, layerVisible, layerActive);
        }

        /// <summary>
        /// Returns the control's int for floorID.
        /// </summary>
        public virtual int IGASelectedFloorChanging(int floorID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASelectedFloorChanging", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGASelectedFloorChanging(floorID);
        }

        /// <summary>
        /// Same shape as IGAFloorDataChanged.
        /// </summary>
        public virtual int IGAFloorDataChanging(int floorID, string floorName, short floorActive, short floorVisible)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAFloorDataChanging", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAFloorDataChanging(floorID, floorName, floorActive, floorVisible);
        }

        /// <summary>
        /// newColor is ref and may come back changed by the control.
        /// </summary>
        public virtual int IGAChangeLayerColor(string layerID, ref int newColor)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAChangeLayerColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAChangeLayerColor(layerID, ref newColor);
        }

        /// <summary>
        /// Same shape as IGALayerDataChanged, with layerEnabled as the last short.
        /// </summary>
        public virtual int IGALayerDataChanging(string layerID, string layerName, int layerColorIdx, int layerLType, short layerVisible, short layerEnabled)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGALayerDataChanging", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGALayerDataChanging(layerID, layerName, layerColorIdx, layerLType, layerVisible, layerEnabled);
        }

        /// <summary>
        /// The string goes in and an int comes out.
        /// </summary>
        public virtual int IGASelectedLayerChanging(string layerID)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASelectedLayerChanging", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGASelectedLayerChanging(layerID);
        }

        /// <summary>
        /// The typed interface is forwarded.
        /// </summary>
        public virtual void IGASetColorsCmbCtrl(ObriMex.EcColorsCmb colorsCmbClass)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetColorsCmbCtrl", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetColorsCmbCtrl(colorsCmbClass);
        }

        /// <summary>
        /// The index goes in and an int comes out.
        /// </summary>
        public virtual int IGASelectedColorChanging(int colorIdx)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASelectedColorChanging", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGASelectedColorChanging(colorIdx);
        }

        /// <summary>
        /// The index is forwarded.
        /// </summary>
        public virtual void IGASelectedColorChanged(int colorIdx)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASelectedColorChanged", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASelectedColorChanged(colorIdx);
        }

        /// <summary>
        /// The typed interface is forwarded.
        /// </summary>
        public virtual void IGASetLTypesCmbCtrl(ObriMex.EcLTypesCmb lTypesCmbClass)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetLTypesCmbCtrl", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetLTypesCmbCtrl(lTypesCmbClass);
        }

        /// <summary>
        /// The index goes in and an int comes out.
        /// </summary>
        public virtual int IGASelectedLTypeChanging(int lTypeIdx)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASelectedLTypeChanging", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGASelectedLTypeChanging(lTypeIdx);
        }

        /// <summary>
        /// The index is forwarded.
        /// </summary>
        public virtual void IGASelectedLTypeChanged(int lTypeIdx)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASelectedLTypeChanged", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASelectedLTypeChanged(lTypeIdx);
        }

        /// <summary>
        /// The typed interface is forwarded.
        /// </summary>
        public virtual void IGASetLDimsCmbCtrl(ObriMex.EcLDimsCmb lDimsCmbClass)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetLDimsCmbCtrl", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetLDimsCmbCtrl(lDimsCmbClass);
        }

        /// <summary>
        /// The index goes in and an int comes out.
        /// </summary>
        public virtual int IGASelectedLDimChanging(int lDimIdx)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASelectedLDimChanging", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGASelectedLDimChanging(lDimIdx);
        }

        /// <summary>
        /// The index is forwarded.
        /// </summary>
        public virtual void IGASelectedLDimChanged(int lDimIdx)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASelectedLDimChanged", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASelectedLDimChanged(lDimIdx);
        }

        /// <summary>
        /// Returns the control's int.
        /// </summary>
        public virtual int IGAGetDefNTTColorIdx()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetDefNTTColorIdx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetDefNTTColorIdx();
        }

        /// <summary>
        /// Returns the control's int.
        /// </summary>
        public virtual int IGAGetDefNTTLType()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAGetDefNTTLType", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IGAGetDefNTTLType();
        }

        /// <summary>
        /// The status bar object is typed object and marshalled as a variant, unlike the other
        /// Set*Ctrl methods, which take typed interfaces.
        /// </summary>
        public virtual void IGASetStatusBarCtrl(object statusBarClass)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASetStatusBarCtrl", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASetStatusBarCtrl(statusBarClass);
        }

        /// <summary>
        /// Three ints forwarded, with no coordinate conversion.
        /// </summary>
        public virtual void IGASBItemLButtonDblClk(int sBItemID, int screenMouseX, int screenMouseY)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASBItemLButtonDblClk", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASBItemLButtonDblClk(sBItemID, screenMouseX, screenMouseY);
        }

        /// <summary>
        /// Same three-int shape.
        /// </summary>
        public virtual void IGASBItemLButtonDown(int sBItemID, int screenMouseX, int screenMouseY)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASBItemLButtonDown", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASBItemLButtonDown(sBItemID, screenMouseX, screenMouseY);
        }

        /// <summary>
        /// Same three-int shape.
        /// </summary>
        public virtual void IGASBItemLButtonUp(int sBItemID, int screenMouseX, int screenMouseY)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASBItemLButtonUp", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASBItemLButtonUp(sBItemID, screenMouseX, screenMouseY);
        }

        /// <summary>
        /// Same three-int shape.
        /// </summary>
        public virtual void IGASBItemRButtonDown(int sBItemID, int screenMouseX, int screenMouseY)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASBItemRButtonDown", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASBItemRButtonDown(sBItemID, screenMouseX, screenMouseY);
        }

        /// <summary>
        /// Same three-int shape.
        /// </summary>
        public virtual void IGASBItemRButtonUp(int sBItemID, int screenMouseX, int screenMouseY)
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGASBItemRButtonUp", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGASBItemRButtonUp(sBItemID, screenMouseX, screenMouseY);
        }

        /// <summary>
        /// A void call with no parameters.
        /// </summary>
        public virtual void IGAFloorComboListClosed()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAFloorComboListClosed", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAFloorComboListClosed();
        }

        /// <summary>
        /// A void call with no parameters.
        /// </summary>
        public virtual void IGALayersComboListClosed()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGALayersComboListClosed", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGALayersComboListClosed();
        }

        /// <summary>
        /// A void call with no parameters.
        /// </summary>
        public virtual void IGAColorsComboListClosed()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGAColorsComboListClosed", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGAColorsComboListClosed();
        }

        /// <summary>
        /// A void call with no parameters.
        /// </summary>
        public virtual void IGALTypesComboListClosed()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGALTypesComboListClosed", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGALTypesComboListClosed();
        }

        /// <summary>
        /// A void call with no parameters.
        /// </summary>
        public virtual void IGALDimsComboListClosed()
        {
            if ((ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IGALDimsComboListClosed", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.IGALDimsComboListClosed();
        }
        #endregion
        /// <summary>
        /// AxHost calls this to connect the control's event interface. Both steps share one try
        /// block, so if the multicaster or the cookie cannot be created, the exception is
        /// swallowed. The control then runs without raising any of the events above.
        /// </summary>
        protected override void CreateSink()
        {
            // Worked case: if the multicaster is built but the cookie constructor throws,
            // eventMulticaster stays set while cookie stays null, and no events arrive.
            try
            {
                // The multicaster holds a reference to this wrapper so it can call the internal
                // Raise methods.
                eventMulticaster = new AxEcIGAEventMulticaster(this);
                // The call fails if ocx is null, which happens when AttachInterfaces failed. The
                // catch below hides that failure, and cookie stays null.
                cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(ObriMex._DEcIGAEvents));
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this when tearing down the event connection.
        /// </summary>
        protected override void DetachSink()
        {
            // cookie and eventMulticaster are not cleared here.
            try
            {
                // If CreateSink never assigned cookie, this throws NullReferenceException, which
                // the catch absorbs. Disconnect failures are absorbed the same way.
                cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this once the underlying control exists. It is the only place ocx is
        /// assigned.
        /// </summary>
        protected override void AttachInterfaces()
        {
            // Casting the object from GetOcx to _DEcIGA is what makes the typed calls possible,
            // and a failed cast leaves ocx unchanged.
            try
            {
                // If GetOcx returns an object that does not implement _DEcIGA, the cast throws and
                // is swallowed. ocx then stays null, so every wrapper member throws
                // InvalidActiveXStateException.
                ocx = ((ObriMex._DEcIGA)(GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }
        #region Wrapper Event Method/Delegate

        /// <summary>
        /// The Raise methods are called by the multicaster when the control fires an event. With no
        /// subscribers, the event is dropped. Handlers run on the thread that delivers the COM
        /// call, in subscription order, and an exception from one handler stops the rest.
        /// </summary>
        internal void RaiseOnIGAAction(object sender, _DEcIGAEvents_IGAActionEvent e)
        {
            // The same sender and e go to every handler in the list.
            if ((igaAction != null))
            {
                // Arguments sent back through e, such as flags a handler sets, are read by the
                // multicaster only after every handler has returned.
                igaAction(sender, e);
            }
        }

        /// <summary>
        /// An internal member, so code outside this assembly cannot raise the event.
        /// </summary>
        internal void RaiseOnIGAMouseMove(object sender, _DEcIGAEvents_IGAMouseMoveEvent e)
        {
            // With no subscriber the method returns at once.
            if ((igaMouseMove != null))
            {
                igaMouseMove(sender, e);
            }
        }

        /// <summary>
        /// There is no try block, so a handler's exception leaves this method.
        /// </summary>
        internal void RaiseOnIGALayerModified(object sender, _DEcIGAEvents_IGALayerModifiedEvent e)
        {
            if ((igaLayerModified != null))
            {
                igaLayerModified(sender, e);
            }
        }

        /// <summary>
        /// The signature matches the delegate, so sender and e pass straight through.
        /// </summary>
        internal void RaiseOnIGAActionMessage(object sender, _DEcIGAEvents_IGAActionMessageEvent e)
        {
            if ((igaActionMessage != null))
            {
                igaActionMessage(sender, e);
            }
        }

        /// <summary>
        /// Handlers added during this raise are not called until the next one.
        /// </summary>
        internal void RaiseOnIGADlgAction(object sender, _DEcIGAEvents_IGADlgActionEvent e)
        {
            if ((igaDlgAction != null))
            {
                igaDlgAction(sender, e);
            }
        }

        /// <summary>
        /// There is no return value. Results travel only through e.
        /// </summary>
        internal void RaiseOnIGAUndoNumChanged(object sender, _DEcIGAEvents_IGAUndoNumChangedEvent e)
        {
            if ((igaUndoNumChanged != null))
            {
                igaUndoNumChanged(sender, e);
            }
        }

        /// <summary>
        /// This runs on the calling thread, with no marshalling of its own.
        /// </summary>
        internal void RaiseOnIGASelectedNTTChanged(object sender, _DEcIGAEvents_IGASelectedNTTChangedEvent e)
        {
            if ((igaSelectedNTTChanged != null))
            {
                igaSelectedNTTChanged(sender, e);
            }
        }

        /// <summary>
        /// Only the handlers present when the field is read are called.
        /// </summary>
        internal void RaiseOnIGACopiedNTTChanged(object sender, _DEcIGAEvents_IGACopiedNTTChangedEvent e)
        {
            if ((igaCopiedNTTChanged != null))
            {
                igaCopiedNTTChanged(sender, e);
            }
        }

        /// <summary>
        /// sender is whatever the multicaster passes.
        /// </summary>
        internal void RaiseOnIGAActive3DView(object sender, _DEcIGAEvents_IGAActive3DViewEvent e)
        {
            if ((igaActive3DView != null))
            {
                igaActive3DView(sender, e);
            }
        }

        /// <summary>
        /// Events without data arrive as System.EventArgs, and the sender is whatever the
        /// multicaster passes in.
        /// </summary>
        internal void RaiseOnIGAEndZoom(object sender, System.EventArgs e)
        {
            // The null test skips the call when the list is empty.
            if ((igaEndZoom != null))
            {
                igaEndZoom(sender, e);
            }
        }

        /// <summary>
        /// Handlers receive the multicaster's event object.
        /// </summary>
        internal void RaiseOnIGAWorkStatusChanged(object sender, _DEcIGAEvents_IGAWorkStatusChangedEvent e)
        {
            if ((igaWorkStatusChanged != null))
            {
                igaWorkStatusChanged(sender, e);
            }
        }

        /// <summary>
        /// There is no try block here.
        /// </summary>
        internal void RaiseOnIGAEndMeasure(object sender, _DEcIGAEvents_IGAEndMeasureEvent e)
        {
            if ((igaEndMeasure != null))
            {
                igaEndMeasure(sender, e);
            }
        }

        /// <summary>
        /// Handlers run in the order they were added.
        /// </summary>
        internal void RaiseOnIGAFillDefGridValues(object sender, _DEcIGAEvents_IGAFillDefGridValuesEvent e)
        {
            if ((igaFillDefGridValues != null))
            {
                igaFillDefGridValues(sender, e);
            }
        }

        /// <summary>
        /// This method has no state of its own.
        /// </summary>
        internal void RaiseOnIGAFillDefOSnapValues(object sender, _DEcIGAEvents_IGAFillDefOSnapValuesEvent e)
        {
            if ((igaFillDefOSnapValues != null))
            {
                igaFillDefOSnapValues(sender, e);
            }
        }

        /// <summary>
        /// Handlers that answer a question from the control do so through fields of e. If no
        /// handler is attached, those fields keep whatever values the multicaster put in.
        /// </summary>
        internal void RaiseOnIGAAskOpenProject(object sender, _DEcIGAEvents_IGAAskOpenProjectEvent e)
        {
            // The null test skips the call with no subscribers.
            if ((igaAskOpenProject != null))
            {
                igaAskOpenProject(sender, e);
            }
        }

        /// <summary>
        /// There is no return value.
        /// </summary>
        internal void RaiseOnIGADeleteTempProject(object sender, _DEcIGAEvents_IGADeleteTempProjectEvent e)
        {
            if ((igaDeleteTempProject != null))
            {
                igaDeleteTempProject(sender, e);
            }
        }

        /// <summary>
        /// Runs on the calling thread.
        /// </summary>
        internal void RaiseOnIGAActiveFloorChanged(object sender, _DEcIGAEvents_IGAActiveFloorChangedEvent e)
        {
            if ((igaActiveFloorChanged != null))
            {
                igaActiveFloorChanged(sender, e);
            }
        }

        /// <summary>
        /// Data-less, so e carries no values.
        /// </summary>
        internal void RaiseOnIGASelectedNTTDeleted(object sender, System.EventArgs e)
        {
            if ((igaSelectedNTTDeleted != null))
            {
                igaSelectedNTTDeleted(sender, e);
            }
        }

        /// <summary>
        /// Data-less, like RaiseOnIGASelectedNTTDeleted.
        /// </summary>
        internal void RaiseOnIGANumNTTFloorChanged(object sender, System.EventArgs e)
        {
            if ((igaNumNTTFloorChanged != null))
            {
                igaNumNTTFloorChanged(sender, e);
            }
        }

        /// <summary>
        /// Handlers see the same e in turn.
        /// </summary>
        internal void RaiseOnIGAPluginEvent(object sender, _DEcIGAEvents_IGAPluginEventEvent e)
        {
            if ((igaPluginEvent != null))
            {
                igaPluginEvent(sender, e);
            }
        }

        /// <summary>
        /// An internal member, called with the multicaster's arguments.
        /// </summary>
        internal void RaiseOnIGAViewClickOverNTT(object sender, _DEcIGAEvents_IGAViewClickOverNTTEvent e)
        {
            if ((igaViewClickOverNTT != null))
            {
                igaViewClickOverNTT(sender, e);
            }
        }

        /// <summary>
        /// There is no try block.
        /// </summary>
        internal void RaiseOnIGAGetNextUnit(object sender, _DEcIGAEvents_IGAGetNextUnitEvent e)
        {
            if ((igaGetNextUnit != null))
            {
                igaGetNextUnit(sender, e);
            }
        }

        /// <summary>
        /// There is no return value.
        /// </summary>
        internal void RaiseOnIGAGetUnitFormat(object sender, _DEcIGAEvents_IGAGetUnitFormatEvent e)
        {
            if ((igaGetUnitFormat != null))
            {
                igaGetUnitFormat(sender, e);
            }
        }

        /// <summary>
        /// Only handlers present at the read are called.
        /// </summary>
        internal void RaiseOnIGAUnitsChanged(object sender, _DEcIGAEvents_IGAUnitsChangedEvent e)
        {
            if ((igaUnitsChanged != null))
            {
                igaUnitsChanged(sender, e);
            }
        }

        /// <summary>
        /// With several subscribers, each handler sees the fields left by the one before it, so the
        /// last writer's value is what the control receives.
        /// </summary>
        internal void RaiseOnIGAViewCanSelectNTT(object sender, _DEcIGAEvents_IGAViewCanSelectNTTEvent e)
        {
            // The null test skips the call with no subscribers.
            if ((igaViewCanSelectNTT != null))
            {
                igaViewCanSelectNTT(sender, e);
            }
        }

        /// <summary>
        /// Handlers run in order.
        /// </summary>
        internal void RaiseOnIGAViewEndSelectNTT(object sender, _DEcIGAEvents_IGAViewEndSelectNTTEvent e)
        {
            if ((igaViewEndSelectNTT != null))
            {
                igaViewEndSelectNTT(sender, e);
            }
        }

        /// <summary>
        /// Data-less.
        /// </summary>
        internal void RaiseOnIGAViewClearSelectedNTT(object sender, System.EventArgs e)
        {
            if ((igaViewClearSelectedNTT != null))
            {
                igaViewClearSelectedNTT(sender, e);
            }
        }

        /// <summary>
        /// Data-less.
        /// </summary>
        internal void RaiseOnIGAViewStartSelectNTT(object sender, System.EventArgs e)
        {
            if ((igaViewStartSelectNTT != null))
            {
                igaViewStartSelectNTT(sender, e);
            }
        }

        /// <summary>
        /// Same shape as the other Raise methods.
        /// </summary>
        internal void RaiseOnIGACanStartMultipleSel(object sender, _DEcIGAEvents_IGACanStartMultipleSelEvent e)
        {
            if ((igaCanStartMultipleSel != null))
            {
                igaCanStartMultipleSel(sender, e);
            }
        }

        /// <summary>
        /// The answer to the control's query is returned through e. The IGAGetAppPath method is a
        /// separate call in the opposite direction.
        /// </summary>
        internal void RaiseOnIGAGetAppPathEvent(object sender, _DEcIGAEvents_IGAGetAppPathEvent e)
        {
            // The null test skips the call with no subscribers.
            if ((igaGetAppPathEvent != null))
            {
                igaGetAppPathEvent(sender, e);
            }
        }

        /// <summary>
        /// There is no return value.
        /// </summary>
        internal void RaiseOnIGASaveUserConfigEvent(object sender, _DEcIGAEvents_IGASaveUserConfigEvent e)
        {
            if ((igaSaveUserConfigEvent != null))
            {
                igaSaveUserConfigEvent(sender, e);
            }
        }

        /// <summary>
        /// There is no try block.
        /// </summary>
        internal void RaiseOnIGAReadUserConfigEvent(object sender, _DEcIGAEvents_IGAReadUserConfigEvent e)
        {
            if ((igaReadUserConfigEvent != null))
            {
                igaReadUserConfigEvent(sender, e);
            }
        }

        /// <summary>
        /// Independent of RaiseOnIGAActionMessage.
        /// </summary>
        internal void RaiseOnIGAActionMessageEx(object sender, _DEcIGAEvents_IGAActionMessageExEvent e)
        {
            if ((igaActionMessageEx != null))
            {
                igaActionMessageEx(sender, e);
            }
        }

        /// <summary>
        /// Handlers receive the multicaster's e.
        /// </summary>
        internal void RaiseOnIGAGetLastCmdData(object sender, _DEcIGAEvents_IGAGetLastCmdDataEvent e)
        {
            if ((igaGetLastCmdData != null))
            {
                igaGetLastCmdData(sender, e);
            }
        }

        /// <summary>
        /// Runs on the calling thread.
        /// </summary>
        internal void RaiseOnIGAExecLastCmdData(object sender, _DEcIGAEvents_IGAExecLastCmdDataEvent e)
        {
            if ((igaExecLastCmdData != null))
            {
                igaExecLastCmdData(sender, e);
            }
        }

        /// <summary>
        /// Same shape as the other Raise methods.
        /// </summary>
        internal void RaiseOnIGAGetLayerGroupTypeIDEvent(object sender, _DEcIGAEvents_IGAGetLayerGroupTypeIDEvent e)
        {
            if ((igaGetLayerGroupTypeIDEvent != null))
            {
                igaGetLayerGroupTypeIDEvent(sender, e);
            }
        }

        /// <summary>
        /// Handlers run in order.
        /// </summary>
        internal void RaiseOnIGACanShowLayer(object sender, _DEcIGAEvents_IGACanShowLayerEvent e)
        {
            if ((igaCanShowLayer != null))
            {
                igaCanShowLayer(sender, e);
            }
        }

        /// <summary>
        /// Same shape as the other Raise methods.
        /// </summary>
        internal void RaiseOnIGACanShowObjGroup(object sender, _DEcIGAEvents_IGACanShowObjGroupEvent e)
        {
            if ((igaCanShowObjGroup != null))
            {
                igaCanShowObjGroup(sender, e);
            }
        }

        /// <summary>
        /// There is no return value.
        /// </summary>
        internal void RaiseOnIGADBCViewerActivated(object sender, _DEcIGAEvents_IGADBCViewerActivatedEvent e)
        {
            if ((igaDBCViewerActivated != null))
            {
                igaDBCViewerActivated(sender, e);
            }
        }

        /// <summary>
        /// There is no try block.
        /// </summary>
        internal void RaiseOnIGAOpenHelpMessage(object sender, _DEcIGAEvents_IGAOpenHelpMessageEvent e)
        {
            if ((igaOpenHelpMessage != null))
            {
                igaOpenHelpMessage(sender, e);
            }
        }

        /// <summary>
        /// Handlers receive the same e in turn.
        /// </summary>
        internal void RaiseOnIGACanSelectModifyBar(object sender, _DEcIGAEvents_IGACanSelectModifyBarEvent e)
        {
            if ((igaCanSelectModifyBar != null))
            {
                igaCanSelectModifyBar(sender, e);
            }
        }

        /// <summary>
        /// There is no return value.
        /// </summary>
        internal void RaiseOnIGAViewZCoordsMultiplierChanged(object sender, _DEcIGAEvents_IGAViewZCoordsMultiplierChangedEvent e)
        {
            if ((igaViewZCoordsMultiplierChanged != null))
            {
                igaViewZCoordsMultiplierChanged(sender, e);
            }
        }

        /// <summary>
        /// The last Raise method, with the same shape as the others.
        /// </summary>
        internal void RaiseOnIGALayerAction(object sender, _DEcIGAEvents_IGALayerActionEvent e)
        {
            if ((igaLayerAction != null))
            {
                igaLayerAction(sender, e);
            }
        }

        #endregion
    }
}
