/*
 * Declares the dispatch event interface of a COM component and, after it, one .NET delegate for
 * each interface method with the same parameter list. The interface is imported rather than
 * implemented here. A sink class implements it, and the component calls each member late-bound
 * through IDispatch, matching members by the DispId attribute rather than by name or declaration
 * order. Data moves in two directions: by-value parameters only report state to the sink, while
 * every ref parameter lets the sink write a value that is marshaled back to the caller when the
 * method returns. The delegates are marked ComVisible(false), so they stay on the .NET side and
 * are not exported to COM.
 */
namespace ObriMex
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Interface ObriMex._DEcIGAEvents
    /// </summary>
    [Guid("BF562E8E-D20D-45E6-B23B-76C954F74A9A")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface _DEcIGAEvents
    {

        /// <summary>
        /// The DispId numbers are what the component's Invoke calls carry, so each number must stay
        /// paired with its signature. Renumbering a member, or swapping two numbers, would send a
        /// call to the wrong method or to none. Both enum arguments marshal as their underlying
        /// integers, and ActionCanceled arrives as a plain int, not a bool.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAAction(ObriMex.enumIGAAction ActionType, ObriMex.enumIGAStatus ActionStatus, int ActionCanceled);

        /// <summary>
        /// All three coordinates arrive by value as doubles, so a handler can read them, but
        /// nothing it writes to them reaches the caller.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAMouseMove(double X3D, double Y3D, double Z3D);

        /// <summary>
        /// LayerID is passed by value, so the sink learns which layer is meant but cannot send
        /// anything back through this call.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGALayerModified(int LayerID);

        /// <summary>
        /// The BSTR is marshaled into a .NET string, and a null BSTR becomes a null string, so
        /// handlers must allow for null as well as empty text.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAActionMessage([MarshalAs(UnmanagedType.BStr)] string Message);

        /// <summary>
        /// The single enum argument marshals as its underlying integer and is passed by value.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGADlgAction(ObriMex.enumIGADlgAction ActionType);

        /// <summary>
        /// NumStoredUndo is a 32-bit count supplied by the caller and passed by value, so it is a
        /// report, not a request.
        /// </summary>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAUndoNumChanged(int NumStoredUndo);

        /// <summary>
        /// The selected-NTT count is passed by value, following the same one-way pattern as DispId
        /// 6 and 8.
        /// </summary>
        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGASelectedNTTChanged(int NumSelectedNTT);

        /// <summary>
        /// The copied-NTT count is passed by value and, like DispId 7, only informs the sink.
        /// </summary>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGACopiedNTTChanged(int NumCopiedNTT);

        /// <summary>
        /// The enum argument is passed by value as its underlying integer.
        /// </summary>
        [DispId(9)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAActive3DView(ObriMex.enumIGAView Active3DView);

        /// <summary>
        /// There are no parameters, so the DispId alone tells the sink which notification fired.
        /// </summary>
        [DispId(10)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAEndZoom();

        /// <summary>
        /// NewWorkStatus is a plain int passed by value, and its values are not constrained by an
        /// enum type here.
        /// </summary>
        [DispId(11)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAWorkStatusChanged(int NewWorkStatus);

        /// <summary>
        /// MeasureType uses the same enum type as the first argument of DispId 1, so its values
        /// come from that set. MeasureVal is a double passed by value.
        /// </summary>
        [DispId(12)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAEndMeasure(ObriMex.enumIGAAction MeasureType, double MeasureVal);

        /// <summary>
        /// Unlike the notifications above, pGridStep is ref, so the sink can overwrite the double
        /// and the caller receives the new value after return. If the handler leaves it untouched,
        /// the caller gets back the value it passed in.
        /// </summary>
        [DispId(13)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAFillDefGridValues(ref double pGridStep);

        /// <summary>
        /// Two ref ints are filled in one call. Each is copied back on its own, so a handler may
        /// set one and leave the other as received.
        /// </summary>
        [DispId(14)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAFillDefOSnapValues(ref int pDBCObjColor, ref int pDBCBkColor);

        /// <summary>
        /// OpenedProjectPath is ref and travels both ways, while OpenDlgCaption is by value.
        /// Assigning a new string to OpenedProjectPath makes the marshaler allocate a fresh BSTR,
        /// which the caller receives.
        /// </summary>
        [DispId(15)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAAskOpenProject([MarshalAs(UnmanagedType.BStr)] ref string OpenedProjectPath, [MarshalAs(UnmanagedType.BStr)] string OpenDlgCaption);

        /// <summary>
        /// The path is a by-value BSTR, so nothing the handler does to the string is returned.
        /// </summary>
        [DispId(16)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGADeleteTempProject([MarshalAs(UnmanagedType.BStr)] string TempProjectPath);

        /// <summary>
        /// NewActveFloorID is a by-value int.
        /// </summary>
        [DispId(17)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAActiveFloorChanged(int NewActveFloorID);

        /// <summary>
        /// This member has no arguments, so the sink must query elsewhere for which entities were
        /// affected.
        /// </summary>
        [DispId(18)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGASelectedNTTDeleted();

        /// <summary>
        /// This member has no arguments, and only the DispId distinguishes it from DispId 18.
        /// </summary>
        [DispId(19)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGANumNTTFloorChanged();

        /// <summary>
        /// pVarValue and pVarValueEx are VARIANTs passed by reference (Struct on object), so the
        /// sink may read either one and replace it with any type a VARIANT can hold. EvtOwnerObj
        /// arrives as an IDispatch pointer wrapped in a runtime callable wrapper, so its members
        /// are reached late-bound. pDataModified is an int the sink writes back.
        /// </summary>
        [DispId(20)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAPluginEvent(int ModuleID, int PluginEvtID, [MarshalAs(UnmanagedType.Struct)] ref object pVarValue, [MarshalAs(UnmanagedType.Struct)] ref object pVarValueEx, [MarshalAs(UnmanagedType.IDispatch)] object EvtOwnerObj, 
                            ref int pDataModified);

        /// <summary>
        /// Five by-value inputs describe the click. Only pCancel comes back, and the caller reads
        /// it after the handler returns.
        /// </summary>
        [DispId(21)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAViewClickOverNTT(int MouseButton, [MarshalAs(UnmanagedType.BStr)] string NTTDBCId, int FloorID, int PluginID, int NTTType, 
                            ref int pCancel);

        /// <summary>
        /// CurrentUnit goes in by value and NextUnit comes back by reference. For example, a
        /// handler given one unit string sets NextUnit to another, and that string is what the
        /// caller reads. If NextUnit is left unassigned, the caller gets back whatever it passed
        /// in.
        /// </summary>
        [DispId(22)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAGetNextUnit([MarshalAs(UnmanagedType.BStr)] string CurrentUnit, [MarshalAs(UnmanagedType.BStr)] ref string NextUnit);

        /// <summary>
        /// The pattern matches DispId 22: SelectedUnit is an input only, and UnitFormat is the ref
        /// string the sink replaces to answer.
        /// </summary>
        [DispId(23)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAGetUnitFormat([MarshalAs(UnmanagedType.BStr)] string SelectedUnit, [MarshalAs(UnmanagedType.BStr)] ref string UnitFormat);

        /// <summary>
        /// SelectedUnit is passed by value, so this call reports the change without collecting a
        /// reply.
        /// </summary>
        [DispId(24)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAUnitsChanged([MarshalAs(UnmanagedType.BStr)] string SelectedUnit);

        /// <summary>
        /// The inputs are the same five as DispId 21, but the reply goes into pCanSelect instead of
        /// pCancel. A handler shared between the two would need to know which ref value it is
        /// writing.
        /// </summary>
        [DispId(25)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAViewCanSelectNTT(int MouseButton, [MarshalAs(UnmanagedType.BStr)] string NTTDBCId, int FloorID, int PluginID, int NTTType, 
                            ref int pCanSelect);

        /// <summary>
        /// CancelPressed is an int passed by value, not a bool.
        /// </summary>
        [DispId(26)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAViewEndSelectNTT(int CancelPressed);

        /// <summary>
        /// There are no arguments, and the DispId alone identifies the notification.
        /// </summary>
        [DispId(27)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAViewClearSelectedNTT();

        /// <summary>
        /// There are no arguments, so any state about the selection must come from other calls.
        /// </summary>
        [DispId(28)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAViewStartSelectNTT();

        /// <summary>
        /// The only parameter is a ref int that the sink writes and the caller reads after return.
        /// </summary>
        [DispId(29)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGACanStartMultipleSel(ref int pCanStart);

        /// <summary>
        /// The enum argument is passed in by value, and AppPath is the ref BSTR the handler fills.
        /// </summary>
        [DispId(30)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAGetAppPath(ObriMex.enumAPPPath WichPath, [MarshalAs(UnmanagedType.BStr)] ref string AppPath);

        /// <summary>
        /// All three strings are ref, so the sink may rewrite the group, key or value as well as
        /// setting the result. pSaveResult is a ref enum that marshals as its underlying integer.
        /// </summary>
        [DispId(31)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGASaveUserConfig([MarshalAs(UnmanagedType.BStr)] ref string ConfigGroup, [MarshalAs(UnmanagedType.BStr)] ref string ConfigKey, [MarshalAs(UnmanagedType.BStr)] ref string ConfigVal, 
                            ref ObriMex.enumIGARetVal pSaveResult);

        /// <summary>
        /// This takes the same three ref strings as DispId 31 but has no result argument. Every one
        /// of the three is copied back to the caller, not only ConfigVal.
        /// </summary>
        [DispId(32)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAReadUserConfig([MarshalAs(UnmanagedType.BStr)] ref string ConfigGroup, [MarshalAs(UnmanagedType.BStr)] ref string ConfigKey, [MarshalAs(UnmanagedType.BStr)] ref string ConfigVal);

        /// <summary>
        /// This extends DispId 4 with two by-value ints. ElapseMilliseconds, as an int, can hold up
        /// to 2,147,483,647.
        /// </summary>
        [DispId(33)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAActionMessageEx([MarshalAs(UnmanagedType.BStr)] string Message, int MessageType, int ElapseMilliseconds);

        /// <summary>
        /// All three parameters are outputs written by the sink: two ref ints and a ref BSTR, each
        /// copied back independently.
        /// </summary>
        [DispId(34)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAGetLastCmdData(ref int pPluginID, ref int pCommandID, [MarshalAs(UnmanagedType.BStr)] ref string pCommandDescr);

        /// <summary>
        /// PluginID and CommandID are passed in by value here, whereas DispId 34 hands values with
        /// the same names out by reference.
        /// </summary>
        [DispId(35)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAExecLastCmdData(int PluginID, int CommandID);

        /// <summary>
        /// Two by-value ints go in, and pGroupID is the single ref int that carries the answer
        /// back.
        /// </summary>
        [DispId(36)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAGetLayerGroupTypeID(int PluginID, int NTTType, ref int pGroupID);

        /// <summary>
        /// LayerID is an input, and pCanShowIt is written by the sink and read by the caller after
        /// return.
        /// </summary>
        [DispId(37)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGACanShowLayer(int LayerID, ref int pCanShowIt);

        /// <summary>
        /// This has the same shape as DispId 37, keyed by an object-group id instead of a layer id.
        /// </summary>
        [DispId(38)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGACanShowObjGroup(int ObjGroupID, ref int pCanShowIt);

        /// <summary>
        /// DBCViewerIDX is a by-value int.
        /// </summary>
        [DispId(39)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGADBCViewerActivated(int DBCViewerIDX);

        /// <summary>
        /// HelpTopic is a by-value BSTR and may arrive as null.
        /// </summary>
        [DispId(40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAOpenHelpMessage([MarshalAs(UnmanagedType.BStr)] string HelpTopic);

        /// <summary>
        /// CanSelect is ref even though it lacks the p prefix used on other ref parameters. The
        /// caller reads it after return.
        /// </summary>
        [DispId(41)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGACanSelectModifyBar(ref int CanSelect);

        /// <summary>
        /// The new multiplier arrives as a by-value double.
        /// </summary>
        [DispId(42)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGAViewZCoordsMultiplierChanged(double NewViewZCoords);

        /// <summary>
        /// The enum argument selects the layer action. pLayerExtData is a ref BSTR the sink may
        /// read and replace, and pReturnValue is a ref int result. Both ref values are copied back
        /// together when the handler returns.
        /// </summary>
        [DispId(43)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IGALayerAction(ObriMex.enumIGALayerAction LayerAction, [MarshalAs(UnmanagedType.BStr)] ref string pLayerExtData, ref int pReturnValue);
    }

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAActionEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAActionEventHandler(ObriMex.enumIGAAction ActionType, ObriMex.enumIGAStatus ActionStatus, int ActionCanceled);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAActionMessageEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAActionMessageEventHandler([MarshalAs(UnmanagedType.BStr)] string Message);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAActionMessageExEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAActionMessageExEventHandler([MarshalAs(UnmanagedType.BStr)] string Message, int MessageType, int ElapseMilliseconds);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAActive3DViewEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAActive3DViewEventHandler(ObriMex.enumIGAView Active3DView);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAActiveFloorChangedEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAActiveFloorChangedEventHandler(int NewActveFloorID);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAAskOpenProjectEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAAskOpenProjectEventHandler([MarshalAs(UnmanagedType.BStr)] ref string OpenedProjectPath, [MarshalAs(UnmanagedType.BStr)] string OpenDlgCaption);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGACanSelectModifyBarEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGACanSelectModifyBarEventHandler(ref int CanSelect);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGACanShowLayerEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGACanShowLayerEventHandler(int LayerID, ref int pCanShowIt);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGACanShowObjGroupEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGACanShowObjGroupEventHandler(int ObjGroupID, ref int pCanShowIt);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGACanStartMultipleSelEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGACanStartMultipleSelEventHandler(ref int pCanStart);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGACopiedNTTChangedEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGACopiedNTTChangedEventHandler(int NumCopiedNTT);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGADBCViewerActivatedEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGADBCViewerActivatedEventHandler(int DBCViewerIDX);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGADeleteTempProjectEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGADeleteTempProjectEventHandler([MarshalAs(UnmanagedType.BStr)] string TempProjectPath);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGADlgActionEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGADlgActionEventHandler(ObriMex.enumIGADlgAction ActionType);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAEndMeasureEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAEndMeasureEventHandler(ObriMex.enumIGAAction MeasureType, double MeasureVal);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAEndZoomEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAEndZoomEventHandler();

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAExecLastCmdDataEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAExecLastCmdDataEventHandler(int PluginID, int CommandID);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAFillDefGridValuesEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAFillDefGridValuesEventHandler(ref double pGridStep);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAFillDefOSnapValuesEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAFillDefOSnapValuesEventHandler(ref int pDBCObjColor, ref int pDBCBkColor);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAGetAppPathEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAGetAppPathEventHandler(ObriMex.enumAPPPath WichPath, [MarshalAs(UnmanagedType.BStr)] ref string AppPath);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAGetLastCmdDataEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAGetLastCmdDataEventHandler(ref int pPluginID, ref int pCommandID, [MarshalAs(UnmanagedType.BStr)] ref string pCommandDescr);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAGetLayerGroupTypeIDEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAGetLayerGroupTypeIDEventHandler(int PluginID, int NTTType, ref int pGroupID);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAGetNextUnitEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAGetNextUnitEventHandler([MarshalAs(UnmanagedType.BStr)] string CurrentUnit, [MarshalAs(UnmanagedType.BStr)] ref string NextUnit);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAGetUnitFormatEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAGetUnitFormatEventHandler([MarshalAs(UnmanagedType.BStr)] string SelectedUnit, [MarshalAs(UnmanagedType.BStr)] ref string UnitFormat);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGALayerActionEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGALayerActionEventHandler(ObriMex.enumIGALayerAction LayerAction, [MarshalAs(UnmanagedType.BStr)] ref string pLayerExtData, ref int pReturnValue);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGALayerModifiedEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGALayerModifiedEventHandler(int LayerID);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAMouseMoveEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAMouseMoveEventHandler(double X3D, double Y3D, double Z3D);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGANumNTTFloorChangedEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGANumNTTFloorChangedEventHandler();

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAOpenHelpMessageEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAOpenHelpMessageEventHandler([MarshalAs(UnmanagedType.BStr)] string HelpTopic);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAPluginEventEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAPluginEventEventHandler(int ModuleID, int PluginEvtID, [MarshalAs(UnmanagedType.Struct)] ref object pVarValue, [MarshalAs(UnmanagedType.Struct)] ref object pVarValueEx, [MarshalAs(UnmanagedType.IDispatch)] object EvtOwnerObj, 
                        ref int pDataModified);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAReadUserConfigEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAReadUserConfigEventHandler([MarshalAs(UnmanagedType.BStr)] ref string ConfigGroup, [MarshalAs(UnmanagedType.BStr)] ref string ConfigKey, [MarshalAs(UnmanagedType.BStr)] ref string ConfigVal);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGASaveUserConfigEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGASaveUserConfigEventHandler([MarshalAs(UnmanagedType.BStr)] ref string ConfigGroup, [MarshalAs(UnmanagedType.BStr)] ref string ConfigKey, [MarshalAs(UnmanagedType.BStr)] ref string ConfigVal, 
                        ref ObriMex.enumIGARetVal pSaveResult);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGASelectedNTTChangedEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGASelectedNTTChangedEventHandler(int NumSelectedNTT);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGASelectedNTTDeletedEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGASelectedNTTDeletedEventHandler();

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAUndoNumChangedEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAUndoNumChangedEventHandler(int NumStoredUndo);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAUnitsChangedEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAUnitsChangedEventHandler([MarshalAs(UnmanagedType.BStr)] string SelectedUnit);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAViewCanSelectNTTEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAViewCanSelectNTTEventHandler(int MouseButton, [MarshalAs(UnmanagedType.BStr)] string NTTDBCId, int FloorID, int PluginID, int NTTType, 
                        ref int pCanSelect);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAViewClearSelectedNTTEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAViewClearSelectedNTTEventHandler();

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAViewClickOverNTTEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAViewClickOverNTTEventHandler(int MouseButton, [MarshalAs(UnmanagedType.BStr)] string NTTDBCId, int FloorID, int PluginID, int NTTType, 
                        ref int pCancel);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAViewEndSelectNTTEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAViewEndSelectNTTEventHandler(int CancelPressed);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAViewStartSelectNTTEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAViewStartSelectNTTEventHandler();

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAViewZCoordsMultiplierChangedEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAViewZCoordsMultiplierChangedEventHandler(double NewViewZCoords);

    /// <summary>
    /// Delegate ObriMex._DEcIGAEvents_IGAWorkStatusChangedEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcIGAEvents_IGAWorkStatusChangedEventHandler(int NewWorkStatus);
}
