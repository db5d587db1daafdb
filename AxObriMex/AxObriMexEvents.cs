// Event delegates, multicasters and event-argument classes of the CAD control wrappers.
#pragma warning disable 1591
namespace AxObriMex
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Carries the arguments of a left-button-down on a status bar item to handlers of the matching
    /// delegate. The three public fields are set once by the constructor. Nothing in this file
    /// reads them back after a handler runs, so a handler that changes them has no effect.
    /// </summary>
    public class _DEcStatusBarEvents_SBItemLButtonDownEvent
    {
        /// <summary>
        /// Item identifier exactly as received. It is not range-checked here, so any int, including
        /// zero or a negative value, is passed through.
        /// </summary>
        public int sBItemID;
        public int screenMouseX;
        public int screenMouseY;

        /// <summary>
        /// Copies the three ints into the fields of the same names in the order given. Swapping
        /// arguments at a call site would silently swap the X and Y values, because all three have
        /// the same type.
        /// </summary>
        public _DEcStatusBarEvents_SBItemLButtonDownEvent(int sBItemID, int screenMouseX, int screenMouseY)
        {
            this.sBItemID = sBItemID;
            this.screenMouseX = screenMouseX;
            this.screenMouseY = screenMouseY;
        }
    }

    /// <summary>
    /// Same layout as the button-down class, but paired with the left-button-up delegate. Keeping
    /// the classes separate means a handler for one event cannot be attached to the other.
    /// </summary>
    public class _DEcStatusBarEvents_SBItemLButtonUpEvent
    {
        public int sBItemID;
        public int screenMouseX;
        public int screenMouseY;

        public _DEcStatusBarEvents_SBItemLButtonUpEvent(int sBItemID, int screenMouseX, int screenMouseY)
        {
            this.sBItemID = sBItemID;
            this.screenMouseX = screenMouseX;
            this.screenMouseY = screenMouseY;
        }
    }

    /// <summary>
    /// Right-button counterpart of the down class, with the same three int fields and the same
    /// one-way, read-only use.
    /// </summary>
    public class _DEcStatusBarEvents_SBItemRButtonDownEvent
    {
        public int sBItemID;
        public int screenMouseX;
        public int screenMouseY;

        public _DEcStatusBarEvents_SBItemRButtonDownEvent(int sBItemID, int screenMouseX, int screenMouseY)
        {
            this.sBItemID = sBItemID;
            this.screenMouseX = screenMouseX;
            this.screenMouseY = screenMouseY;
        }
    }

    /// <summary>
    /// Right-button-up arguments. The structure and constructor order match the other three status
    /// bar classes, so code that fills one can be copied for the others.
    /// </summary>
    public class _DEcStatusBarEvents_SBItemRButtonUpEvent
    {
        public int sBItemID;
        public int screenMouseX;
        public int screenMouseY;

        public _DEcStatusBarEvents_SBItemRButtonUpEvent(int sBItemID, int screenMouseX, int screenMouseY)
        {
            this.sBItemID = sBItemID;
            this.screenMouseX = screenMouseX;
            this.screenMouseY = screenMouseY;
        }
    }

    /// <summary>
    /// Holds the text of an IGA action message. IGAActionMessage creates one for each native call,
    /// so handlers never share an instance across calls.
    /// </summary>
    public class _DEcIGAEvents_IGAActionMessageEvent
    {
        public string message;

        /// <summary>
        /// Stores the reference as given. A null message from the native side stays null, so
        /// handlers should check before using string members.
        /// </summary>
        public _DEcIGAEvents_IGAActionMessageEvent(string message)
        {
            this.message = message;
        }
    }

    /// <summary>
    /// Holds the help topic string forwarded by IGAOpenHelpMessage. As with the message class, the
    /// topic is input only and is never written back.
    /// </summary>
    public class _DEcIGAEvents_IGAOpenHelpMessageEvent
    {
        public string helpTopic;

        /// <summary>
        /// No validation: an empty or null topic reaches handlers unchanged.
        /// </summary>
        public _DEcIGAEvents_IGAOpenHelpMessageEvent(string helpTopic)
        {
            this.helpTopic = helpTopic;
        }
    }

    /// <summary>
    /// Each delegate takes the sending object and one argument object whose type shares the
    /// delegate's prefix. The multicasters below always pass their parent wrapper as sender, so
    /// handlers can cast sender back to that wrapper type.
    /// </summary>
    public delegate void _DEcCmdBarEvents_CmdBarFolderChangedEventHandler(object sender, _DEcCmdBarEvents_CmdBarFolderChangedEvent e);
    public delegate void _DEcCmdBarEvents_CmdBarFolderChangingEventHandler(object sender, _DEcCmdBarEvents_CmdBarFolderChangingEvent e);
    public delegate void _DEcCmdBarEvents_CmdBarGroupItemClickedEventHandler(object sender, _DEcCmdBarEvents_CmdBarGroupItemClickedEvent e);
    public delegate void _DEcCmdBarEvents_CmdBarItemChangingEventHandler(object sender, _DEcCmdBarEvents_CmdBarItemChangingEvent e);
    public delegate void _DEcCmdBarEvents_CmdBarItemClickedEventHandler(object sender, _DEcCmdBarEvents_CmdBarItemClickedEvent e);
    public delegate void _DEcFloorsCmbEvents_FloorPropertiesChangedEventHandler(object sender, _DEcFloorsCmbEvents_FloorPropertiesChangedEvent e);
    public delegate void _DEcFloorsCmbEvents_FloorPropertiesChangingEventHandler(object sender, _DEcFloorsCmbEvents_FloorPropertiesChangingEvent e);
    /// <summary>
    /// IGA delegates start here. Where the matching native method has ref parameters, handlers
    /// answer by setting fields on e rather than by returning a value, because every delegate
    /// returns void.
    /// </summary>
    public delegate void _DEcIGAEvents_IGAActionEventHandler(object sender, _DEcIGAEvents_IGAActionEvent e);
    public delegate void _DEcIGAEvents_IGAActionMessageEventHandler(object sender, _DEcIGAEvents_IGAActionMessageEvent e);
    public delegate void _DEcIGAEvents_IGAActionMessageExEventHandler(object sender, _DEcIGAEvents_IGAActionMessageExEvent e);
    public delegate void _DEcIGAEvents_IGAActive3DViewEventHandler(object sender, _DEcIGAEvents_IGAActive3DViewEvent e);
    public delegate void _DEcIGAEvents_IGAActiveFloorChangedEventHandler(object sender, _DEcIGAEvents_IGAActiveFloorChangedEvent e);
    public delegate void _DEcIGAEvents_IGAAskOpenProjectEventHandler(object sender, _DEcIGAEvents_IGAAskOpenProjectEvent e);
    public delegate void _DEcIGAEvents_IGACanSelectModifyBarEventHandler(object sender, _DEcIGAEvents_IGACanSelectModifyBarEvent e);
    public delegate void _DEcIGAEvents_IGACanShowLayerEventHandler(object sender, _DEcIGAEvents_IGACanShowLayerEvent e);
    public delegate void _DEcIGAEvents_IGACanShowObjGroupEventHandler(object sender, _DEcIGAEvents_IGACanShowObjGroupEvent e);
    public delegate void _DEcIGAEvents_IGACanStartMultipleSelEventHandler(object sender, _DEcIGAEvents_IGACanStartMultipleSelEvent e);
    public delegate void _DEcIGAEvents_IGACopiedNTTChangedEventHandler(object sender, _DEcIGAEvents_IGACopiedNTTChangedEvent e);
    public delegate void _DEcIGAEvents_IGADBCViewerActivatedEventHandler(object sender, _DEcIGAEvents_IGADBCViewerActivatedEvent e);
    public delegate void _DEcIGAEvents_IGADeleteTempProjectEventHandler(object sender, _DEcIGAEvents_IGADeleteTempProjectEvent e);
    public delegate void _DEcIGAEvents_IGADlgActionEventHandler(object sender, _DEcIGAEvents_IGADlgActionEvent e);
    public delegate void _DEcIGAEvents_IGAEndMeasureEventHandler(object sender, _DEcIGAEvents_IGAEndMeasureEvent e);
    public delegate void _DEcIGAEvents_IGAExecLastCmdDataEventHandler(object sender, _DEcIGAEvents_IGAExecLastCmdDataEvent e);
    public delegate void _DEcIGAEvents_IGAFillDefGridValuesEventHandler(object sender, _DEcIGAEvents_IGAFillDefGridValuesEvent e);
    public delegate void _DEcIGAEvents_IGAFillDefOSnapValuesEventHandler(object sender, _DEcIGAEvents_IGAFillDefOSnapValuesEvent e);
    public delegate void _DEcIGAEvents_IGAGetAppPathEventHandler(object sender, _DEcIGAEvents_IGAGetAppPathEvent e);
    public delegate void _DEcIGAEvents_IGAGetLastCmdDataEventHandler(object sender, _DEcIGAEvents_IGAGetLastCmdDataEvent e);
    public delegate void _DEcIGAEvents_IGAGetLayerGroupTypeIDEventHandler(object sender, _DEcIGAEvents_IGAGetLayerGroupTypeIDEvent e);
    public delegate void _DEcIGAEvents_IGAGetNextUnitEventHandler(object sender, _DEcIGAEvents_IGAGetNextUnitEvent e);
    public delegate void _DEcIGAEvents_IGAGetUnitFormatEventHandler(object sender, _DEcIGAEvents_IGAGetUnitFormatEvent e);
    public delegate void _DEcIGAEvents_IGALayerActionEventHandler(object sender, _DEcIGAEvents_IGALayerActionEvent e);
    public delegate void _DEcIGAEvents_IGALayerModifiedEventHandler(object sender, _DEcIGAEvents_IGALayerModifiedEvent e);
    public delegate void _DEcIGAEvents_IGAMouseMoveEventHandler(object sender, _DEcIGAEvents_IGAMouseMoveEvent e);
    public delegate void _DEcIGAEvents_IGAOpenHelpMessageEventHandler(object sender, _DEcIGAEvents_IGAOpenHelpMessageEvent e);
    public delegate void _DEcIGAEvents_IGAPluginEventEventHandler(object sender, _DEcIGAEvents_IGAPluginEventEvent e);
    public delegate void _DEcIGAEvents_IGAReadUserConfigEventHandler(object sender, _DEcIGAEvents_IGAReadUserConfigEvent e);
    public delegate void _DEcIGAEvents_IGASaveUserConfigEventHandler(object sender, _DEcIGAEvents_IGASaveUserConfigEvent e);
    public delegate void _DEcIGAEvents_IGASelectedNTTChangedEventHandler(object sender, _DEcIGAEvents_IGASelectedNTTChangedEvent e);
    public delegate void _DEcIGAEvents_IGAUndoNumChangedEventHandler(object sender, _DEcIGAEvents_IGAUndoNumChangedEvent e);
    public delegate void _DEcIGAEvents_IGAUnitsChangedEventHandler(object sender, _DEcIGAEvents_IGAUnitsChangedEvent e);
    public delegate void _DEcIGAEvents_IGAViewCanSelectNTTEventHandler(object sender, _DEcIGAEvents_IGAViewCanSelectNTTEvent e);
    public delegate void _DEcIGAEvents_IGAViewClickOverNTTEventHandler(object sender, _DEcIGAEvents_IGAViewClickOverNTTEvent e);
    public delegate void _DEcIGAEvents_IGAViewEndSelectNTTEventHandler(object sender, _DEcIGAEvents_IGAViewEndSelectNTTEvent e);
    public delegate void _DEcIGAEvents_IGAViewZCoordsMultiplierChangedEventHandler(object sender, _DEcIGAEvents_IGAViewZCoordsMultiplierChangedEvent e);
    public delegate void _DEcIGAEvents_IGAWorkStatusChangedEventHandler(object sender, _DEcIGAEvents_IGAWorkStatusChangedEvent e);
    /// <summary>
    /// In these layer-combo delegates the layer identifier is a string, while the IGA layer events
    /// carry it as an int. Code that relays between the two must convert explicitly.
    /// </summary>
    public delegate void _DEcLayersCmbEvents_LayerPropertiesChangedEventHandler(object sender, _DEcLayersCmbEvents_LayerPropertiesChangedEvent e);
    public delegate void _DEcLayersCmbEvents_LayerPropertiesChangingEventHandler(object sender, _DEcLayersCmbEvents_LayerPropertiesChangingEvent e);
    public delegate void _DEcStatusBarEvents_SBButtonClickedEventHandler(object sender, _DEcStatusBarEvents_SBButtonClickedEvent e);
    public delegate void _DEcStatusBarEvents_SBItemLButtonDblClkEventHandler(object sender, _DEcStatusBarEvents_SBItemLButtonDblClkEvent e);
    /// <summary>
    /// These four delegates use the status bar argument classes defined at the top of this file.
    /// Each button and direction gets its own delegate type.
    /// </summary>
    public delegate void _DEcStatusBarEvents_SBItemLButtonDownEventHandler(object sender, _DEcStatusBarEvents_SBItemLButtonDownEvent e);
    public delegate void _DEcStatusBarEvents_SBItemLButtonUpEventHandler(object sender, _DEcStatusBarEvents_SBItemLButtonUpEvent e);
    public delegate void _DEcStatusBarEvents_SBItemRButtonDownEventHandler(object sender, _DEcStatusBarEvents_SBItemRButtonDownEvent e);
    public delegate void _DEcStatusBarEvents_SBItemRButtonUpEventHandler(object sender, _DEcStatusBarEvents_SBItemRButtonUpEvent e);
    public delegate void _DEcColorsCmbEvents_SelectedColorChangedEventHandler(object sender, _DEcColorsCmbEvents_SelectedColorChangedEvent e);
    public delegate void _DEcColorsCmbEvents_SelectedColorChangingEventHandler(object sender, _DEcColorsCmbEvents_SelectedColorChangingEvent e);
    public delegate void _DEcFloorsCmbEvents_SelectedFloorChangedEventHandler(object sender, _DEcFloorsCmbEvents_SelectedFloorChangedEvent e);
    public delegate void _DEcFloorsCmbEvents_SelectedFloorChangingEventHandler(object sender, _DEcFloorsCmbEvents_SelectedFloorChangingEvent e);
    public delegate void _DEcLDimsCmbEvents_SelectedLDimChangedEventHandler(object sender, _DEcLDimsCmbEvents_SelectedLDimChangedEvent e);
    public delegate void _DEcLDimsCmbEvents_SelectedLDimChangingEventHandler(object sender, _DEcLDimsCmbEvents_SelectedLDimChangingEvent e);
    public delegate void _DEcLTypesCmbEvents_SelectedLTypeChangedEventHandler(object sender, _DEcLTypesCmbEvents_SelectedLTypeChangedEvent e);
    public delegate void _DEcLTypesCmbEvents_SelectedLTypeChangingEventHandler(object sender, _DEcLTypesCmbEvents_SelectedLTypeChangingEvent e);
    public delegate void _DEcLayersCmbEvents_SelectedLayerChangedEventHandler(object sender, _DEcLayersCmbEvents_SelectedLayerChangedEvent e);
    public delegate void _DEcLayersCmbEvents_SelectedLayerChangingEventHandler(object sender, _DEcLayersCmbEvents_SelectedLayerChangingEvent e);

    /// <summary>
    /// Receives IGA control events from the native side and turns each one into a managed event on
    /// the owning wrapper. With ClassInterfaceType.None, COM sees this object only through
    /// _DEcIGAEvents. Every method follows the same steps: build an argument object, call the
    /// parent's matching RaiseOn method, then copy any ref results back.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxEcIGAEventMulticaster : ObriMex._DEcIGAEvents
    {
        /// <summary>
        /// The wrapper that owns the events. It is set only in the constructor and used as both the
        /// target and the sender of every raise. If it is null, the first event throws
        /// NullReferenceException.
        /// </summary>
        private AxEcIGA parent;

        /// <summary>
        /// Binds this sink to one wrapper. There is no null check, so a null parent fails only when
        /// an event arrives, not here.
        /// </summary>
        public AxEcIGAEventMulticaster(AxEcIGA parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// actionCanceled arrives as an int, not a bool, and is passed on unchanged. No field of e
        /// is read back, so this event is notification only.
        /// </summary>
        public virtual void IGAAction(ObriMex.enumIGAAction actionType, ObriMex.enumIGAStatus actionStatus, int actionCanceled)
        {
            _DEcIGAEvents_IGAActionEvent e = new _DEcIGAEvents_IGAActionEvent(actionType, actionStatus, actionCanceled);
            // The parent is passed twice, once as the object that raises and once as sender, so
            // handlers see the wrapper rather than this multicaster.
            parent.RaiseOnIGAAction(parent, e);
        }

        /// <summary>
        /// Forwards three double coordinates unchanged. This may run very often, so each call
        /// allocates a new argument object.
        /// </summary>
        public virtual void IGAMouseMove(double x3D, double y3D, double z3D)
        {
            _DEcIGAEvents_IGAMouseMoveEvent e = new _DEcIGAEvents_IGAMouseMoveEvent(x3D, y3D, z3D);
            parent.RaiseOnIGAMouseMove(parent, e);
        }

        public virtual void IGALayerModified(int layerID)
        {
            _DEcIGAEvents_IGALayerModifiedEvent e = new _DEcIGAEvents_IGALayerModifiedEvent(layerID);
            parent.RaiseOnIGALayerModified(parent, e);
        }

        /// <summary>
        /// Any edits a handler makes to e.message are discarded, because nothing is copied back
        /// after the raise.
        /// </summary>
        public virtual void IGAActionMessage(string message)
        {
            _DEcIGAEvents_IGAActionMessageEvent e = new _DEcIGAEvents_IGAActionMessageEvent(message);
            parent.RaiseOnIGAActionMessage(parent, e);
        }

        public virtual void IGADlgAction(ObriMex.enumIGADlgAction actionType)
        {
            _DEcIGAEvents_IGADlgActionEvent e = new _DEcIGAEvents_IGADlgActionEvent(actionType);
            parent.RaiseOnIGADlgAction(parent, e);
        }

        public virtual void IGAUndoNumChanged(int numStoredUndo)
        {
            _DEcIGAEvents_IGAUndoNumChangedEvent e = new _DEcIGAEvents_IGAUndoNumChangedEvent(numStoredUndo);
            parent.RaiseOnIGAUndoNumChanged(parent, e);
        }

        public virtual void IGASelectedNTTChanged(int numSelectedNTT)
        {
            _DEcIGAEvents_IGASelectedNTTChangedEvent e = new _DEcIGAEvents_IGASelectedNTTChangedEvent(numSelectedNTT);
            parent.RaiseOnIGASelectedNTTChanged(parent, e);
        }

        public virtual void IGACopiedNTTChanged(int numCopiedNTT)
        {
            _DEcIGAEvents_IGACopiedNTTChangedEvent e = new _DEcIGAEvents_IGACopiedNTTChangedEvent(numCopiedNTT);
            parent.RaiseOnIGACopiedNTTChanged(parent, e);
        }

        public virtual void IGAActive3DView(ObriMex.enumIGAView active3DView)
        {
            _DEcIGAEvents_IGAActive3DViewEvent e = new _DEcIGAEvents_IGAActive3DViewEvent(active3DView);
            parent.RaiseOnIGAActive3DView(parent, e);
        }

        /// <summary>
        /// Has no data of its own, so the shared System.EventArgs.Empty instance is passed instead
        /// of a new object. Handlers must not expect a typed argument class here.
        /// </summary>
        public virtual void IGAEndZoom()
        {
            parent.RaiseOnIGAEndZoom(parent, System.EventArgs.Empty);
        }

        /// <summary>
        /// The new status is forwarded as a plain int. Its meaning is defined by the native
        /// control.
        /// </summary>
        public virtual void IGAWorkStatusChanged(int newWorkStatus)
        {
            _DEcIGAEvents_IGAWorkStatusChangedEvent e = new _DEcIGAEvents_IGAWorkStatusChangedEvent(newWorkStatus);
            parent.RaiseOnIGAWorkStatusChanged(parent, e);
        }

        public virtual void IGAEndMeasure(ObriMex.enumIGAAction measureType, double measureVal)
        {
            _DEcIGAEvents_IGAEndMeasureEvent e = new _DEcIGAEvents_IGAEndMeasureEvent(measureType, measureVal);
            parent.RaiseOnIGAEndMeasure(parent, e);
        }

        /// <summary>
        /// The ref parameter lets handlers supply the grid step to the native caller. The current
        /// value goes into e, and whatever e.pGridStep holds after the raise is sent back.
        /// </summary>
        public virtual void IGAFillDefGridValues(ref double pGridStep)
        {
            // The incoming value is passed to the constructor before any handler runs, so handlers
            // can read what the native side proposed.
            _DEcIGAEvents_IGAFillDefGridValuesEvent e = new _DEcIGAEvents_IGAFillDefGridValuesEvent(pGridStep);
            parent.RaiseOnIGAFillDefGridValues(parent, e);
            // This write-back must come after the raise. If it ran earlier, the native side would
            // get its own input back. For example, if the caller passes 1.0 and a handler sets
            // e.pGridStep to 0.5, the caller receives 0.5.
            pGridStep = e.pGridStep;
        }

        /// <summary>
        /// Two ref ints go in and come out through e. Each is copied back on its own, so a handler
        /// may change one and leave the other.
        /// </summary>
        public virtual void IGAFillDefOSnapValues(ref int pDBCObjColor, ref int pDBCBkColor)
        {
            _DEcIGAEvents_IGAFillDefOSnapValuesEvent e = new _DEcIGAEvents_IGAFillDefOSnapValuesEvent(pDBCObjColor, pDBCBkColor);
            parent.RaiseOnIGAFillDefOSnapValues(parent, e);
            // The two assignments are independent, so their order does not matter. Both must stay
            // after the raise.
            pDBCObjColor = e.pDBCObjColor;
            pDBCBkColor = e.pDBCBkColor;
        }

        /// <summary>
        /// Only openedProjectPath is ref. openDlgCaption is input only and is not copied back, even
        /// if a handler changes it on e.
        /// </summary>
        public virtual void IGAAskOpenProject(ref string openedProjectPath, string openDlgCaption)
        {
            _DEcIGAEvents_IGAAskOpenProjectEvent e = new _DEcIGAEvents_IGAAskOpenProjectEvent(openedProjectPath, openDlgCaption);
            parent.RaiseOnIGAAskOpenProject(parent, e);
            // A handler that supplies a path does so by setting e.openedProjectPath. If it sets
            // the field to null, null is passed back to the native caller.
            openedProjectPath = e.openedProjectPath;
        }

        /// <summary>
        /// Notification only. The path is handed to handlers, and this method takes no action on
        /// the path itself.
        /// </summary>
        public virtual void IGADeleteTempProject(string tempProjectPath)
        {
            _DEcIGAEvents_IGADeleteTempProjectEvent e = new _DEcIGAEvents_IGADeleteTempProjectEvent(tempProjectPath);
            parent.RaiseOnIGADeleteTempProject(parent, e);
        }

        /// <summary>
        /// The parameter name is used as it stands. The int is passed straight to the argument
        /// object.
        /// </summary>
        public virtual void IGAActiveFloorChanged(int newActveFloorID)
        {
            _DEcIGAEvents_IGAActiveFloorChangedEvent e = new _DEcIGAEvents_IGAActiveFloorChangedEvent(newActveFloorID);
            parent.RaiseOnIGAActiveFloorChanged(parent, e);
        }

        /// <summary>
        /// Another argument-free event, raised with System.EventArgs.Empty.
        /// </summary>
        public virtual void IGASelectedNTTDeleted()
        {
            parent.RaiseOnIGASelectedNTTDeleted(parent, System.EventArgs.Empty);
        }

        public virtual void IGANumNTTFloorChanged()
        {
            parent.RaiseOnIGANumNTTFloorChanged(parent, System.EventArgs.Empty);
        }

        /// <summary>
        /// This is the widest two-way event. moduleID, pluginEvtID and evtOwnerObj are input only.
        /// pVarValue, pVarValueEx and pDataModified are all passed in and then copied back after
        /// the raise.
        /// </summary>
        public virtual void IGAPluginEvent(int moduleID, int pluginEvtID, ref object pVarValue, ref object pVarValueEx, object evtOwnerObj, ref int pDataModified)
        {
            // The two object-typed values are reference-typed variants. Passing them into e puts
            // the same objects into the handler's hands, not copies.
            _DEcIGAEvents_IGAPluginEventEvent e = new _DEcIGAEvents_IGAPluginEventEvent(moduleID, pluginEvtID, pVarValue, pVarValueEx, evtOwnerObj, pDataModified);
            parent.RaiseOnIGAPluginEvent(parent, e);
            // All three write-backs follow the raise. If any one is removed, the handler's answer
            // for that slot is lost, and the native side keeps its original value.
            pVarValue = e.pVarValue;
            pVarValueEx = e.pVarValueEx;
            pDataModified = e.pDataModified;
        }

        /// <summary>
        /// pCancel is the only output. A handler vetoes the click by setting e.pCancel, and that
        /// value is returned to the native caller after the raise.
        /// </summary>
        public virtual void IGAViewClickOverNTT(int mouseButton, string nTTDBCId, int floorID, int pluginID, int nTTType, ref int pCancel)
        {
            _DEcIGAEvents_IGAViewClickOverNTTEvent e = new _DEcIGAEvents_IGAViewClickOverNTTEvent(mouseButton, nTTDBCId, floorID, pluginID, nTTType, pCancel);
            parent.RaiseOnIGAViewClickOverNTT(parent, e);
            // If no handler touches e.pCancel, the native caller gets back whatever e.pCancel held
            // after construction.
            pCancel = e.pCancel;
        }

        /// <summary>
        /// currentUnit is input only, and nextUnit is both read and written. Handlers pick the next
        /// unit by setting e.nextUnit.
        /// </summary>
        public virtual void IGAGetNextUnit(string currentUnit, ref string nextUnit)
        {
            _DEcIGAEvents_IGAGetNextUnitEvent e = new _DEcIGAEvents_IGAGetNextUnitEvent(currentUnit, nextUnit);
            parent.RaiseOnIGAGetNextUnit(parent, e);
            nextUnit = e.nextUnit;
        }

        /// <summary>
        /// Same pattern as IGAGetNextUnit: selectedUnit is input and unitFormat is written back
        /// from e.
        /// </summary>
        public virtual void IGAGetUnitFormat(string selectedUnit, ref string unitFormat)
        {
            _DEcIGAEvents_IGAGetUnitFormatEvent e = new _DEcIGAEvents_IGAGetUnitFormatEvent(selectedUnit, unitFormat);
            parent.RaiseOnIGAGetUnitFormat(parent, e);
            unitFormat = e.unitFormat;
        }

        public virtual void IGAUnitsChanged(string selectedUnit)
        {
            _DEcIGAEvents_IGAUnitsChangedEvent e = new _DEcIGAEvents_IGAUnitsChangedEvent(selectedUnit);
            parent.RaiseOnIGAUnitsChanged(parent, e);
        }

        /// <summary>
        /// Same argument shape as IGAViewClickOverNTT, but the output slot is pCanSelect. The two
        /// events must not be confused when wiring handlers, because their argument classes differ.
        /// </summary>
        public virtual void IGAViewCanSelectNTT(int mouseButton, string nTTDBCId, int floorID, int pluginID, int nTTType, ref int pCanSelect)
        {
            _DEcIGAEvents_IGAViewCanSelectNTTEvent e = new _DEcIGAEvents_IGAViewCanSelectNTTEvent(mouseButton, nTTDBCId, floorID, pluginID, nTTType, pCanSelect);
            parent.RaiseOnIGAViewCanSelectNTT(parent, e);
            pCanSelect = e.pCanSelect;
        }

        /// <summary>
        /// cancelPressed is an int flag and is input only. Nothing is written back.
        /// </summary>
        public virtual void IGAViewEndSelectNTT(int cancelPressed)
        {
            _DEcIGAEvents_IGAViewEndSelectNTTEvent e = new _DEcIGAEvents_IGAViewEndSelectNTTEvent(cancelPressed);
            parent.RaiseOnIGAViewEndSelectNTT(parent, e);
        }

        public virtual void IGAViewClearSelectedNTT()
        {
            parent.RaiseOnIGAViewClearSelectedNTT(parent, System.EventArgs.Empty);
        }

        public virtual void IGAViewStartSelectNTT()
        {
            parent.RaiseOnIGAViewStartSelectNTT(parent, System.EventArgs.Empty);
        }

        /// <summary>
        /// A handler allows or blocks multiple selection through e.pCanStart, which is returned
        /// after the raise.
        /// </summary>
        public virtual void IGACanStartMultipleSel(ref int pCanStart)
        {
            _DEcIGAEvents_IGACanStartMultipleSelEvent e = new _DEcIGAEvents_IGACanStartMultipleSelEvent(pCanStart);
            parent.RaiseOnIGACanStartMultipleSel(parent, e);
            pCanStart = e.pCanStart;
        }

        /// <summary>
        /// The parent method called here ends in Event, unlike most raises in this class. The
        /// wichPath selector is input only, and appPath is written back.
        /// </summary>
        public virtual void IGAGetAppPath(ObriMex.enumAPPPath wichPath, ref string appPath)
        {
            _DEcIGAEvents_IGAGetAppPathEvent e = new _DEcIGAEvents_IGAGetAppPathEvent(wichPath, appPath);
            parent.RaiseOnIGAGetAppPathEvent(parent, e);
            appPath = e.appPath;
        }

        /// <summary>
        /// All four parameters are ref and all four are copied back, including the group and key. A
        /// handler that changes e.configGroup or e.configKey therefore changes what the native
        /// caller sees for those too, as well as the value and pSaveResult.
        /// </summary>
        public virtual void IGASaveUserConfig(ref string configGroup, ref string configKey, ref string configVal, ref ObriMex.enumIGARetVal pSaveResult)
        {
            _DEcIGAEvents_IGASaveUserConfigEvent e = new _DEcIGAEvents_IGASaveUserConfigEvent(configGroup, configKey, configVal, pSaveResult);
            parent.RaiseOnIGASaveUserConfigEvent(parent, e);
            // The four write-backs run in parameter order after the raise. Each is independent of
            // the others.
            configGroup = e.configGroup;
            configKey = e.configKey;
            configVal = e.configVal;
            pSaveResult = e.pSaveResult;
        }

        /// <summary>
        /// Read counterpart of IGASaveUserConfig. There is no result slot, and group, key and value
        /// are all copied back, so a handler returns the read value in e.configVal.
        /// </summary>
        public virtual void IGAReadUserConfig(ref string configGroup, ref string configKey, ref string configVal)
        {
            _DEcIGAEvents_IGAReadUserConfigEvent e = new _DEcIGAEvents_IGAReadUserConfigEvent(configGroup, configKey, configVal);
            parent.RaiseOnIGAReadUserConfigEvent(parent, e);
            configGroup = e.configGroup;
            configKey = e.configKey;
            configVal = e.configVal;
        }

        /// <summary>
        /// message, messageType and elapseMilliseconds are all input only. The millisecond count is
        /// passed on without any range check.
        /// </summary>
        public virtual void IGAActionMessageEx(string message, int messageType, int elapseMilliseconds)
        {
            _DEcIGAEvents_IGAActionMessageExEvent e = new _DEcIGAEvents_IGAActionMessageExEvent(message, messageType, elapseMilliseconds);
            parent.RaiseOnIGAActionMessageEx(parent, e);
        }

        /// <summary>
        /// All three values are outputs that handlers fill in on e, and they are returned in the
        /// order plugin ID, command ID, description.
        /// </summary>
        public virtual void IGAGetLastCmdData(ref int pPluginID, ref int pCommandID, ref string pCommandDescr)
        {
            _DEcIGAEvents_IGAGetLastCmdDataEvent e = new _DEcIGAEvents_IGAGetLastCmdDataEvent(pPluginID, pCommandID, pCommandDescr);
            parent.RaiseOnIGAGetLastCmdData(parent, e);
            pPluginID = e.pPluginID;
            pCommandID = e.pCommandID;
            pCommandDescr = e.pCommandDescr;
        }

        /// <summary>
        /// Input-only pair, passed on as ints.
        /// </summary>
        public virtual void IGAExecLastCmdData(int pluginID, int commandID)
        {
            _DEcIGAEvents_IGAExecLastCmdDataEvent e = new _DEcIGAEvents_IGAExecLastCmdDataEvent(pluginID, commandID);
            parent.RaiseOnIGAExecLastCmdData(parent, e);
        }

        /// <summary>
        /// pluginID and nTTType select the entry, and e.pGroupID is the answer returned to the
        /// native side.
        /// </summary>
        public virtual void IGAGetLayerGroupTypeID(int pluginID, int nTTType, ref int pGroupID)
        {
            _DEcIGAEvents_IGAGetLayerGroupTypeIDEvent e = new _DEcIGAEvents_IGAGetLayerGroupTypeIDEvent(pluginID, nTTType, pGroupID);
            parent.RaiseOnIGAGetLayerGroupTypeIDEvent(parent, e);
            pGroupID = e.pGroupID;
        }

        /// <summary>
        /// Visibility veto for one int layer ID. e.pCanShowIt holds the handler's answer, which is
        /// written back.
        /// </summary>
        public virtual void IGACanShowLayer(int layerID, ref int pCanShowIt)
        {
            _DEcIGAEvents_IGACanShowLayerEvent e = new _DEcIGAEvents_IGACanShowLayerEvent(layerID, pCanShowIt);
            parent.RaiseOnIGACanShowLayer(parent, e);
            pCanShowIt = e.pCanShowIt;
        }

        /// <summary>
        /// Same shape as IGACanShowLayer, but keyed by object group ID.
        /// </summary>
        public virtual void IGACanShowObjGroup(int objGroupID, ref int pCanShowIt)
        {
            _DEcIGAEvents_IGACanShowObjGroupEvent e = new _DEcIGAEvents_IGACanShowObjGroupEvent(objGroupID, pCanShowIt);
            parent.RaiseOnIGACanShowObjGroup(parent, e);
            pCanShowIt = e.pCanShowIt;
        }

        public virtual void IGADBCViewerActivated(int dBCViewerIDX)
        {
            _DEcIGAEvents_IGADBCViewerActivatedEvent e = new _DEcIGAEvents_IGADBCViewerActivatedEvent(dBCViewerIDX);
            parent.RaiseOnIGADBCViewerActivated(parent, e);
        }

        /// <summary>
        /// Input-only help request. The argument class is defined at the top of this file.
        /// </summary>
        public virtual void IGAOpenHelpMessage(string helpTopic)
        {
            _DEcIGAEvents_IGAOpenHelpMessageEvent e = new _DEcIGAEvents_IGAOpenHelpMessageEvent(helpTopic);
            parent.RaiseOnIGAOpenHelpMessage(parent, e);
        }

        /// <summary>
        /// The parameter here is canSelect without the p prefix used elsewhere, and the argument
        /// field is named the same way.
        /// </summary>
        public virtual void IGACanSelectModifyBar(ref int canSelect)
        {
            _DEcIGAEvents_IGACanSelectModifyBarEvent e = new _DEcIGAEvents_IGACanSelectModifyBarEvent(canSelect);
            parent.RaiseOnIGACanSelectModifyBar(parent, e);
            canSelect = e.canSelect;
        }

        /// <summary>
        /// The new multiplier is forwarded as a double, and no value returns.
        /// </summary>
        public virtual void IGAViewZCoordsMultiplierChanged(double newViewZCoords)
        {
            _DEcIGAEvents_IGAViewZCoordsMultiplierChangedEvent e = new _DEcIGAEvents_IGAViewZCoordsMultiplierChangedEvent(newViewZCoords);
            parent.RaiseOnIGAViewZCoordsMultiplierChanged(parent, e);
        }

        /// <summary>
        /// layerAction is input only. pLayerExtData and pReturnValue are both sent back, so a
        /// handler can return a string payload and a status together.
        /// </summary>
        public virtual void IGALayerAction(ObriMex.enumIGALayerAction layerAction, ref string pLayerExtData, ref int pReturnValue)
        {
            _DEcIGAEvents_IGALayerActionEvent e = new _DEcIGAEvents_IGALayerActionEvent(layerAction, pLayerExtData, pReturnValue);
            parent.RaiseOnIGALayerAction(parent, e);
            // Both copies must stay after the raise. The string is taken from e even if a handler
            // set it to null.
            pLayerExtData = e.pLayerExtData;
            pReturnValue = e.pReturnValue;
        }

    }

    /// <summary>
    /// Relays floor-list events to the AxEcFloorsCmb wrapper in the same way the IGA multicaster
    /// relays to its wrapper. Only the Changing events have outputs.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxEcFloorsCmbEventMulticaster : ObriMex._DEcFloorsCmbEvents
    {
        /// <summary>
        /// Owner wrapper, fixed at construction and used as sender for every raise.
        /// </summary>
        private AxEcFloorsCmb parent;

        public AxEcFloorsCmbEventMulticaster(AxEcFloorsCmb parent)
        {
            this.parent = parent;
        }

        public virtual void SelectedFloorChanged(int floorID)
        {
            _DEcFloorsCmbEvents_SelectedFloorChangedEvent e = new _DEcFloorsCmbEvents_SelectedFloorChangedEvent(floorID);
            parent.RaiseOnSelectedFloorChanged(parent, e);
        }

        /// <summary>
        /// floorActive and floorVisible arrive as short flags and are passed on as they are. This
        /// event is notification only.
        /// </summary>
        public virtual void FloorPropertiesChanged(int floorID, string floorName, short floorActive, short floorVisible)
        {
            _DEcFloorsCmbEvents_FloorPropertiesChangedEvent e = new _DEcFloorsCmbEvents_FloorPropertiesChangedEvent(floorID, floorName, floorActive, floorVisible);
            parent.RaiseOnFloorPropertiesChanged(parent, e);
        }

        /// <summary>
        /// A handler vetoes the floor switch by setting e.cancel. That short is copied back into
        /// the native cancel argument.
        /// </summary>
        public virtual void SelectedFloorChanging(int floorID, ref short cancel)
        {
            _DEcFloorsCmbEvents_SelectedFloorChangingEvent e = new _DEcFloorsCmbEvents_SelectedFloorChangingEvent(floorID, cancel);
            parent.RaiseOnSelectedFloorChanging(parent, e);
            // The copy back runs after all handlers reached through the raise, so whatever
            // e.cancel holds at that point is the final answer.
            cancel = e.cancel;
        }

        /// <summary>
        /// The same veto pattern applied to a property edit. The four descriptive arguments are
        /// input only.
        /// </summary>
        public virtual void FloorPropertiesChanging(int floorID, string floorName, short floorActive, short floorVisible, ref short cancel)
        {
            _DEcFloorsCmbEvents_FloorPropertiesChangingEvent e = new _DEcFloorsCmbEvents_FloorPropertiesChangingEvent(floorID, floorName, floorActive, floorVisible, cancel);
            parent.RaiseOnFloorPropertiesChanging(parent, e);
            cancel = e.cancel;
        }

        /// <summary>
        /// The list-closed notice carries no data, so System.EventArgs.Empty is used.
        /// </summary>
        public virtual void FloorComboListClosed()
        {
            parent.RaiseOnFloorComboListClosed(parent, System.EventArgs.Empty);
        }

    }

    /// <summary>
    /// Layer-list sink. Its layer IDs are strings, unlike the int layer IDs in the IGA events.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxEcLayersCmbEventMulticaster : ObriMex._DEcLayersCmbEvents
    {
        private AxEcLayersCmb parent;

        public AxEcLayersCmbEventMulticaster(AxEcLayersCmb parent)
        {
            this.parent = parent;
        }

        public virtual void LayersComboListClosed()
        {
            parent.RaiseOnLayersComboListClosed(parent, System.EventArgs.Empty);
        }

        /// <summary>
        /// Colour index and line type are ints, and visible and enabled are shorts, all passed on
        /// unchanged.
        /// </summary>
        public virtual void LayerPropertiesChanged(string layerID, string layerName, int layerColorIdx, int layerLType, short layerVisible, short layerEnabled)
        {
            _DEcLayersCmbEvents_LayerPropertiesChangedEvent e = new _DEcLayersCmbEvents_LayerPropertiesChangedEvent(layerID, layerName, layerColorIdx, layerLType, layerVisible, layerEnabled);
            parent.RaiseOnLayerPropertiesChanged(parent, e);
        }

        /// <summary>
        /// Only cancel is written back. The six property values describe the pending change and
        /// cannot be altered through e.
        /// </summary>
        public virtual void LayerPropertiesChanging(string layerID, string layerName, int layerColorIdx, int layerLType, short layerVisible, short layerEnabled, ref short cancel)
        {
            _DEcLayersCmbEvents_LayerPropertiesChangingEvent e = new _DEcLayersCmbEvents_LayerPropertiesChangingEvent(layerID, layerName, layerColorIdx, layerLType, layerVisible, layerEnabled, cancel);
            parent.RaiseOnLayerPropertiesChanging(parent, e);
            cancel = e.cancel;
        }

        public virtual void SelectedLayerChanged(string layerID)
        {
            _DEcLayersCmbEvents_SelectedLayerChangedEvent e = new _DEcLayersCmbEvents_SelectedLayerChangedEvent(layerID);
            parent.RaiseOnSelectedLayerChanged(parent, e);
        }

        /// <summary>
        /// A handler can veto selecting the given string layer ID through e.cancel.
        /// </summary>
        public virtual void SelectedLayerChanging(string layerID, ref short cancel)
        {
            _DEcLayersCmbEvents_SelectedLayerChangingEvent e = new _DEcLayersCmbEvents_SelectedLayerChangingEvent(layerID, cancel);
            parent.RaiseOnSelectedLayerChanging(parent, e);
            cancel = e.cancel;
        }

    }

    /// <summary>
    /// Colour-list sink with one notification, one vetoable change and one list-closed event.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxEcColorsCmbEventMulticaster : ObriMex._DEcColorsCmbEvents
    {
        private AxEcColorsCmb parent;

        public AxEcColorsCmbEventMulticaster(AxEcColorsCmb parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// colorIndex is forwarded without any check against the entries in the list.
        /// </summary>
        public virtual void SelectedColorChanged(int colorIndex)
        {
            _DEcColorsCmbEvents_SelectedColorChangedEvent e = new _DEcColorsCmbEvents_SelectedColorChangedEvent(colorIndex);
            parent.RaiseOnSelectedColorChanged(parent, e);
        }

        /// <summary>
        /// The cancel short follows the same copy-back rule as the floor and layer combos.
        /// </summary>
        public virtual void SelectedColorChanging(int colorIndex, ref short cancel)
        {
            _DEcColorsCmbEvents_SelectedColorChangingEvent e = new _DEcColorsCmbEvents_SelectedColorChangingEvent(colorIndex, cancel);
            parent.RaiseOnSelectedColorChanging(parent, e);
            cancel = e.cancel;
        }

        /// <summary>
        /// An argument-free close notice, raised with System.EventArgs.Empty.
        /// </summary>
        public virtual void ColorsComboListClosed()
        {
            parent.RaiseOnColorsComboListClosed(parent, System.EventArgs.Empty);
        }

    }

    /// <summary>
    /// Line-type list sink. Its three events mirror the colour list's, using an int index.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxEcLTypesCmbEventMulticaster : ObriMex._DEcLTypesCmbEvents
    {
        private AxEcLTypesCmb parent;

        public AxEcLTypesCmbEventMulticaster(AxEcLTypesCmb parent)
        {
            this.parent = parent;
        }

        public virtual void LTypesComboListClosed()
        {
            parent.RaiseOnLTypesComboListClosed(parent, System.EventArgs.Empty);
        }

        public virtual void SelectedLTypeChanged(int lTypeIndex)
        {
            _DEcLTypesCmbEvents_SelectedLTypeChangedEvent e = new _DEcLTypesCmbEvents_SelectedLTypeChangedEvent(lTypeIndex);
            parent.RaiseOnSelectedLTypeChanged(parent, e);
        }

        /// <summary>
        /// e.cancel is read back after the raise and becomes the native cancel value.
        /// </summary>
        public virtual void SelectedLTypeChanging(int lTypeIndex, ref short cancel)
        {
            _DEcLTypesCmbEvents_SelectedLTypeChangingEvent e = new _DEcLTypesCmbEvents_SelectedLTypeChangingEvent(lTypeIndex, cancel);
            parent.RaiseOnSelectedLTypeChanging(parent, e);
            cancel = e.cancel;
        }

    }

    /// <summary>
    /// Sink for the list whose selection is a single int index. It is structured the same way as
    /// the line-type sink.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxEcLDimsCmbEventMulticaster : ObriMex._DEcLDimsCmbEvents
    {
        private AxEcLDimsCmb parent;

        public AxEcLDimsCmbEventMulticaster(AxEcLDimsCmb parent)
        {
            this.parent = parent;
        }

        public virtual void LDimsComboListClosed()
        {
            parent.RaiseOnLDimsComboListClosed(parent, System.EventArgs.Empty);
        }

        public virtual void SelectedLDimChanged(int lDimIndex)
        {
            _DEcLDimsCmbEvents_SelectedLDimChangedEvent e = new _DEcLDimsCmbEvents_SelectedLDimChangedEvent(lDimIndex);
            parent.RaiseOnSelectedLDimChanged(parent, e);
        }

        /// <summary>
        /// Follows the same ref-short veto pattern as the other combo sinks.
        /// </summary>
        public virtual void SelectedLDimChanging(int lDimIndex, ref short cancel)
        {
            _DEcLDimsCmbEvents_SelectedLDimChangingEvent e = new _DEcLDimsCmbEvents_SelectedLDimChangingEvent(lDimIndex, cancel);
            parent.RaiseOnSelectedLDimChanging(parent, e);
            // Last copy-back in the file. Like the others, it depends on running after the
            // parent's raise has returned.
            cancel = e.cancel;
        }

    }

}
#pragma warning restore 1591
