/*
 * Defines 36 small data carriers, one for each kind of notification, each holding that
 * notification's arguments in public fields. Every class has one constructor that copies each
 * parameter into the field of the same name. It does no checks, conversion or defaulting, so null
 * strings or objects and out-of-range numbers are stored exactly as passed. The classes share no
 * state and do not refer to one another. Several use enum types declared on ObriMex for their
 * typed fields. Because every field is public and writable, code holding an instance can read or
 * reassign any value after construction.
 */
namespace AxObriMex
{
    using System.Drawing.Design;
    using System.Windows.Forms;

    /// <summary>
    /// Pairs an action kind with its status and an int flag; the three constructor arguments map
    /// one to one onto the three fields.
    /// </summary>
    public class _DEcIGAEvents_IGAActionEvent
    {
        public ObriMex.enumIGAAction actionType;
        public ObriMex.enumIGAStatus actionStatus;
        /// <summary>
        /// This is an int, not a bool, so whatever integer the caller passes, including a negative
        /// one, is stored unchanged.
        /// </summary>
        public int actionCanceled;

        /// <summary>
        /// The assignments use this. because each parameter shadows the field with the same name.
        /// Without the prefix, each parameter would be assigned to itself and every field would
        /// keep its default value.
        /// </summary>
        public _DEcIGAEvents_IGAActionEvent(ObriMex.enumIGAAction actionType, ObriMex.enumIGAStatus actionStatus, int actionCanceled)
        {
            this.actionType = actionType;
            this.actionStatus = actionStatus;
            this.actionCanceled = actionCanceled;
        }
    }

    /// <summary>
    /// Holds one point as three doubles. For example, new _DEcIGAEvents_IGAMouseMoveEvent(1.5, 2.0,
    /// -3.0) leaves x3D at 1.5, y3D at 2.0 and z3D at -3.0, with no rounding or range limit.
    /// </summary>
    public class _DEcIGAEvents_IGAMouseMoveEvent
    {
        public double x3D;
        public double y3D;
        public double z3D;

        public _DEcIGAEvents_IGAMouseMoveEvent(double x3D, double y3D, double z3D)
        {
            this.x3D = x3D;
            this.y3D = y3D;
            this.z3D = z3D;
        }
    }

    public class _DEcIGAEvents_IGALayerModifiedEvent
    {
        /// <summary>
        /// Zero and negative ids are accepted like any other int.
        /// </summary>
        public int layerID;

        public _DEcIGAEvents_IGALayerModifiedEvent(int layerID)
        {
            this.layerID = layerID;
        }
    }

    public class _DEcIGAEvents_IGADlgActionEvent
    {
        /// <summary>
        /// This holds a value of a different enum from the one used by the first action class, so
        /// the two action carriers are not interchangeable.
        /// </summary>
        public ObriMex.enumIGADlgAction actionType;

        public _DEcIGAEvents_IGADlgActionEvent(ObriMex.enumIGADlgAction actionType)
        {
            this.actionType = actionType;
        }
    }

    public class _DEcIGAEvents_IGAUndoNumChangedEvent
    {
        /// <summary>
        /// Nothing clamps this count, so a negative value is kept as given.
        /// </summary>
        public int numStoredUndo;

        public _DEcIGAEvents_IGAUndoNumChangedEvent(int numStoredUndo)
        {
            this.numStoredUndo = numStoredUndo;
        }
    }

    /// <summary>
    /// Has the same single-int shape as the copied-count class below, but is a separate type, so a
    /// handler can tell the two counts apart by type alone.
    /// </summary>
    public class _DEcIGAEvents_IGASelectedNTTChangedEvent
    {
        public int numSelectedNTT;

        public _DEcIGAEvents_IGASelectedNTTChangedEvent(int numSelectedNTT)
        {
            this.numSelectedNTT = numSelectedNTT;
        }
    }

    public class _DEcIGAEvents_IGACopiedNTTChangedEvent
    {
        public int numCopiedNTT;

        public _DEcIGAEvents_IGACopiedNTTChangedEvent(int numCopiedNTT)
        {
            this.numCopiedNTT = numCopiedNTT;
        }
    }

    public class _DEcIGAEvents_IGAActive3DViewEvent
    {
        public ObriMex.enumIGAView active3DView;

        public _DEcIGAEvents_IGAActive3DViewEvent(ObriMex.enumIGAView active3DView)
        {
            this.active3DView = active3DView;
        }
    }

    public class _DEcIGAEvents_IGAWorkStatusChangedEvent
    {
        /// <summary>
        /// The status is a plain int rather than an enum, so no set of allowed values is enforced
        /// here.
        /// </summary>
        public int newWorkStatus;

        public _DEcIGAEvents_IGAWorkStatusChangedEvent(int newWorkStatus)
        {
            this.newWorkStatus = newWorkStatus;
        }
    }

    public class _DEcIGAEvents_IGAEndMeasureEvent
    {
        /// <summary>
        /// This reuses ObriMex.enumIGAAction, the same enum as actionType in the first class.
        /// </summary>
        public ObriMex.enumIGAAction measureType;
        /// <summary>
        /// The value is stored as a double, so a measurement such as 12.75 keeps its fraction.
        /// </summary>
        public double measureVal;

        public _DEcIGAEvents_IGAEndMeasureEvent(ObriMex.enumIGAAction measureType, double measureVal)
        {
            this.measureType = measureType;
            this.measureVal = measureVal;
        }
    }

    public class _DEcIGAEvents_IGAFillDefGridValuesEvent
    {
        /// <summary>
        /// Zero or negative steps are stored without complaint.
        /// </summary>
        public double pGridStep;

        public _DEcIGAEvents_IGAFillDefGridValuesEvent(double pGridStep)
        {
            this.pGridStep = pGridStep;
        }
    }

    public class _DEcIGAEvents_IGAFillDefOSnapValuesEvent
    {
        public int pDBCObjColor;
        /// <summary>
        /// The two ints are assigned in constructor argument order, so swapping the arguments at a
        /// call site silently swaps the fields.
        /// </summary>
        public int pDBCBkColor;

        public _DEcIGAEvents_IGAFillDefOSnapValuesEvent(int pDBCObjColor, int pDBCBkColor)
        {
            this.pDBCObjColor = pDBCObjColor;
            this.pDBCBkColor = pDBCBkColor;
        }
    }

    public class _DEcIGAEvents_IGAAskOpenProjectEvent
    {
        /// <summary>
        /// Either string may be null; it is stored as is.
        /// </summary>
        public string openedProjectPath;
        public string openDlgCaption;

        public _DEcIGAEvents_IGAAskOpenProjectEvent(string openedProjectPath, string openDlgCaption)
        {
            this.openedProjectPath = openedProjectPath;
            this.openDlgCaption = openDlgCaption;
        }
    }

    public class _DEcIGAEvents_IGADeleteTempProjectEvent
    {
        public string tempProjectPath;

        public _DEcIGAEvents_IGADeleteTempProjectEvent(string tempProjectPath)
        {
            this.tempProjectPath = tempProjectPath;
        }
    }

    public class _DEcIGAEvents_IGAActiveFloorChangedEvent
    {
        public int newActveFloorID;

        public _DEcIGAEvents_IGAActiveFloorChangedEvent(int newActveFloorID)
        {
            this.newActveFloorID = newActveFloorID;
        }
    }

    /// <summary>
    /// This is the most general carrier: two int ids, three object fields that accept any value or
    /// null, and an int.
    /// </summary>
    public class _DEcIGAEvents_IGAPluginEventEvent
    {
        public int moduleID;
        public int pluginEvtID;
        public object pVarValue;
        public object pVarValueEx;
        /// <summary>
        /// The constructor keeps the references it is given rather than copying the objects behind
        /// them.
        /// </summary>
        public object evtOwnerObj;
        public int pDataModified;

        public _DEcIGAEvents_IGAPluginEventEvent(int moduleID, int pluginEvtID, object pVarValue, object pVarValueEx, object evtOwnerObj, int pDataModified)
        {
            this.moduleID = moduleID;
            this.pluginEvtID = pluginEvtID;
            this.pVarValue = pVarValue;
            this.pVarValueEx = pVarValueEx;
            this.evtOwnerObj = evtOwnerObj;
            this.pDataModified = pDataModified;
        }
    }

    public class _DEcIGAEvents_IGAViewClickOverNTTEvent
    {
        public int mouseButton;
        public string nTTDBCId;
        public int floorID;
        public int pluginID;
        public int nTTType;
        /// <summary>
        /// Like every field here, this one is writable after construction, so a receiver can assign
        /// a new int to it.
        /// </summary>
        public int pCancel;

        /// <summary>
        /// The six parameters are positional ints and a string. Passing floorID and pluginID in the
        /// wrong order compiles fine and stores them crosswise.
        /// </summary>
        public _DEcIGAEvents_IGAViewClickOverNTTEvent(int mouseButton, string nTTDBCId, int floorID, int pluginID, int nTTType, int pCancel)
        {
            this.mouseButton = mouseButton;
            this.nTTDBCId = nTTDBCId;
            this.floorID = floorID;
            this.pluginID = pluginID;
            this.nTTType = nTTType;
            this.pCancel = pCancel;
        }
    }

    public class _DEcIGAEvents_IGAGetNextUnitEvent
    {
        public string currentUnit;
        /// <summary>
        /// This is set at construction but can be reassigned later, since the field is public.
        /// </summary>
        public string nextUnit;

        public _DEcIGAEvents_IGAGetNextUnitEvent(string currentUnit, string nextUnit)
        {
            this.currentUnit = currentUnit;
            this.nextUnit = nextUnit;
        }
    }

    public class _DEcIGAEvents_IGAGetUnitFormatEvent
    {
        public string selectedUnit;
        public string unitFormat;

        public _DEcIGAEvents_IGAGetUnitFormatEvent(string selectedUnit, string unitFormat)
        {
            this.selectedUnit = selectedUnit;
            this.unitFormat = unitFormat;
        }
    }

    public class _DEcIGAEvents_IGAUnitsChangedEvent
    {
        public string selectedUnit;

        public _DEcIGAEvents_IGAUnitsChangedEvent(string selectedUnit)
        {
            this.selectedUnit = selectedUnit;
        }
    }

    /// <summary>
    /// Uses the same six-field layout as the click class, with pCanSelect in the last position
    /// instead of pCancel.
    /// </summary>
    public class _DEcIGAEvents_IGAViewCanSelectNTTEvent
    {
        public int mouseButton;
        public string nTTDBCId;
        public int floorID;
        public int pluginID;
        public int nTTType;
        public int pCanSelect;

        public _DEcIGAEvents_IGAViewCanSelectNTTEvent(int mouseButton, string nTTDBCId, int floorID, int pluginID, int nTTType, int pCanSelect)
        {
            this.mouseButton = mouseButton;
            this.nTTDBCId = nTTDBCId;
            this.floorID = floorID;
            this.pluginID = pluginID;
            this.nTTType = nTTType;
            this.pCanSelect = pCanSelect;
        }
    }

    public class _DEcIGAEvents_IGAViewEndSelectNTTEvent
    {
        public int cancelPressed;

        public _DEcIGAEvents_IGAViewEndSelectNTTEvent(int cancelPressed)
        {
            this.cancelPressed = cancelPressed;
        }
    }

    public class _DEcIGAEvents_IGACanStartMultipleSelEvent
    {
        /// <summary>
        /// The flag is a plain int, so any integer passes through unchanged.
        /// </summary>
        public int pCanStart;

        public _DEcIGAEvents_IGACanStartMultipleSelEvent(int pCanStart)
        {
            this.pCanStart = pCanStart;
        }
    }

    public class _DEcIGAEvents_IGAGetAppPathEvent
    {
        /// <summary>
        /// The enum value picks which path the appPath field refers to.
        /// </summary>
        public ObriMex.enumAPPPath wichPath;
        public string appPath;

        public _DEcIGAEvents_IGAGetAppPathEvent(ObriMex.enumAPPPath wichPath, string appPath)
        {
            this.wichPath = wichPath;
            this.appPath = appPath;
        }
    }

    public class _DEcIGAEvents_IGASaveUserConfigEvent
    {
        public string configGroup;
        public string configKey;
        public string configVal;
        /// <summary>
        /// This is the only field in the config carriers typed as enumIGARetVal; the read carrier
        /// below has no result field.
        /// </summary>
        public ObriMex.enumIGARetVal pSaveResult;

        public _DEcIGAEvents_IGASaveUserConfigEvent(string configGroup, string configKey, string configVal, ObriMex.enumIGARetVal pSaveResult)
        {
            this.configGroup = configGroup;
            this.configKey = configKey;
            this.configVal = configVal;
            this.pSaveResult = pSaveResult;
        }
    }

    /// <summary>
    /// Matches the first three fields of the save carrier, in the same order, without the result.
    /// </summary>
    public class _DEcIGAEvents_IGAReadUserConfigEvent
    {
        public string configGroup;
        public string configKey;
        public string configVal;

        public _DEcIGAEvents_IGAReadUserConfigEvent(string configGroup, string configKey, string configVal)
        {
            this.configGroup = configGroup;
            this.configKey = configKey;
            this.configVal = configVal;
        }
    }

    public class _DEcIGAEvents_IGAActionMessageExEvent
    {
        public string message;
        public int messageType;
        /// <summary>
        /// Stored as a raw int; a value of 2000 stays 2000, with no conversion to a TimeSpan and no
        /// check for negatives.
        /// </summary>
        public int elapseMilliseconds;

        public _DEcIGAEvents_IGAActionMessageExEvent(string message, int messageType, int elapseMilliseconds)
        {
            this.message = message;
            this.messageType = messageType;
            this.elapseMilliseconds = elapseMilliseconds;
        }
    }

    /// <summary>
    /// Carries a plugin id, a command id and a description; the next class carries only the two
    /// ids.
    /// </summary>
    public class _DEcIGAEvents_IGAGetLastCmdDataEvent
    {
        public int pPluginID;
        public int pCommandID;
        public string pCommandDescr;

        public _DEcIGAEvents_IGAGetLastCmdDataEvent(int pPluginID, int pCommandID, string pCommandDescr)
        {
            this.pPluginID = pPluginID;
            this.pCommandID = pCommandID;
            this.pCommandDescr = pCommandDescr;
        }
    }

    public class _DEcIGAEvents_IGAExecLastCmdDataEvent
    {
        /// <summary>
        /// These two ids line up with pPluginID and pCommandID of the preceding class, so values
        /// read from one can be passed straight into the other's constructor.
        /// </summary>
        public int pluginID;
        public int commandID;

        public _DEcIGAEvents_IGAExecLastCmdDataEvent(int pluginID, int commandID)
        {
            this.pluginID = pluginID;
            this.commandID = commandID;
        }
    }

    /// <summary>
    /// Holds three ints in the order pluginID, nTTType, pGroupID; the constructor keeps that order.
    /// </summary>
    public class _DEcIGAEvents_IGAGetLayerGroupTypeIDEvent
    {
        public int pluginID;
        public int nTTType;
        public int pGroupID;

        public _DEcIGAEvents_IGAGetLayerGroupTypeIDEvent(int pluginID, int nTTType, int pGroupID)
        {
            this.pluginID = pluginID;
            this.nTTType = nTTType;
            this.pGroupID = pGroupID;
        }
    }

    public class _DEcIGAEvents_IGACanShowLayerEvent
    {
        public int layerID;
        /// <summary>
        /// The layer and object-group carriers share this int field, each paired with a different
        /// id.
        /// </summary>
        public int pCanShowIt;

        public _DEcIGAEvents_IGACanShowLayerEvent(int layerID, int pCanShowIt)
        {
            this.layerID = layerID;
            this.pCanShowIt = pCanShowIt;
        }
    }

    public class _DEcIGAEvents_IGACanShowObjGroupEvent
    {
        public int objGroupID;
        public int pCanShowIt;

        public _DEcIGAEvents_IGACanShowObjGroupEvent(int objGroupID, int pCanShowIt)
        {
            this.objGroupID = objGroupID;
            this.pCanShowIt = pCanShowIt;
        }
    }

    public class _DEcIGAEvents_IGADBCViewerActivatedEvent
    {
        /// <summary>
        /// The index is kept as given, with no bounds check against any list.
        /// </summary>
        public int dBCViewerIDX;

        public _DEcIGAEvents_IGADBCViewerActivatedEvent(int dBCViewerIDX)
        {
            this.dBCViewerIDX = dBCViewerIDX;
        }
    }

    public class _DEcIGAEvents_IGACanSelectModifyBarEvent
    {
        /// <summary>
        /// Holds one int flag with no other context, unlike the click and select carriers above.
        /// </summary>
        public int canSelect;

        public _DEcIGAEvents_IGACanSelectModifyBarEvent(int canSelect)
        {
            this.canSelect = canSelect;
        }
    }

    public class _DEcIGAEvents_IGAViewZCoordsMultiplierChangedEvent
    {
        /// <summary>
        /// A double, so a value such as 0.5 or 2.0 is kept exactly as passed.
        /// </summary>
        public double newViewZCoords;

        public _DEcIGAEvents_IGAViewZCoordsMultiplierChangedEvent(double newViewZCoords)
        {
            this.newViewZCoords = newViewZCoords;
        }
    }

    public class _DEcIGAEvents_IGALayerActionEvent
    {
        /// <summary>
        /// Pairs an enumIGALayerAction value with a string payload and an int, stored in that
        /// order.
        /// </summary>
        public ObriMex.enumIGALayerAction layerAction;
        public string pLayerExtData;
        public int pReturnValue;

        public _DEcIGAEvents_IGALayerActionEvent(ObriMex.enumIGALayerAction layerAction, string pLayerExtData, int pReturnValue)
        {
            this.layerAction = layerAction;
            this.pLayerExtData = pLayerExtData;
            this.pReturnValue = pReturnValue;
        }
    }
}
