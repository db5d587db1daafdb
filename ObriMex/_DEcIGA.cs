/*
 * Declares, for .NET COM interop, a dispatch interface of 7 read-write properties and 225 methods,
 * numbered by DispIds 1 through 232 with no gaps. Calling a member on an object cast to this
 * interface makes the runtime pack the arguments into VARIANTs and call IDispatch::Invoke on the
 * underlying COM object. Strings cross as BSTRs, and parameters typed as other interop interfaces
 * pass interface pointers. Parameters marked IDispatch accept any object the server can reach
 * late-bound, and ref parameters are copied back after Invoke returns. Nothing here holds state or
 * enforces a call order. A failing Invoke surfaces as an exception such as COMException rather
 * than as a return value.
 */
namespace ObriMex
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

   

    /// <summary>
    /// Dispatch-only COM interface: every call goes through IDispatch.Invoke by DispId and the
    /// member order here does not matter, but each DispId must match the type library exactly. Renaming a method is harmless; changing or
    /// reusing a DispId sends the call to a different member.
    /// </summary>
    [Guid("7FE0FF23-2A62-4834-8DCF-9135B8F61911"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable), ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DEcIGA
    {
        /// <summary>
        /// The seven properties at DispIds 1 to 7 are read-write. A get is sent to Invoke as a
        /// property get and a set as a property put under the same DispId, so the getter and setter
        /// cannot carry different numbers.
        /// </summary>
        [DispId(1)]
        string IGAAppINIFilePath { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// Each string property marshals as a BSTR in both directions. A value read back is a newly
        /// converted managed string, not the instance that was assigned, and assigning null sends a
        /// null BSTR.
        /// </summary>
        [DispId(2)]
        string IGAUnitsFormat { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(3)]
        string IGAUnitsValue { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(4)]
        string IGAParentAppName { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(5)]
        string IGAAppObjsDBName { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// The enum crosses Invoke as its integer value. A number with no matching enumIGAWorkType
        /// member still comes back from the getter as that number, because C# enums accept
        /// undefined values.
        /// </summary>
        [DispId(6)]
        enumIGAWorkType IGAWorkType { get; set; }
        /// <summary>
        /// Declared as a plain int, so any 32-bit value can be assigned; nothing in this
        /// declaration limits it to two states.
        /// </summary>
        [DispId(7)]
        int IGABkColorBlack { get; set; }
        /// <summary>
        /// The VARIANT returned by Invoke is coerced to bool. A failure HRESULT from the call
        /// itself is thrown as an exception and is not turned into false, so callers need both a
        /// result check and exception handling.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(8)]
        bool IGAOpenWork();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(9)]
        bool IGADelWork();
        /// <summary>
        /// A null WorkFolder is sent as a null BSTR; the bool result follows the same coercion as
        /// IGAOpenWork.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(10)]
        bool IGASetWorkMainFolder([MarshalAs(UnmanagedType.BStr)] string WorkFolder);
        /// <summary>
        /// Returns enumIGARetVal, while IGASet3DViewModeEx at DispId 0xa8 (168) returns a plain
        /// int. Code that moves between the two calls must cast the int result itself.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(11)]
        enumIGARetVal IGASet3DViewMode(enumIGAStatus Enable, enumIGAView ViewType);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(12)]
        bool IGAEndWork();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(13)]
        int IGAAddFloor([MarshalAs(UnmanagedType.Interface)] IGAFloor FloorClass);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(14)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IGAFloor IGAGetFloor(int FloorID);
        /// <summary>
        /// This is written in decimal as 15. The next DispId, 0x10, is 16, so the switch to
        /// hexadecimal continues the sequence without a gap; multiples of ten from 20 to 230 stay
        /// in decimal.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(15)]
        enumIGARetVal IGADelFloor(int FloorID);
        /// <summary>
        /// FloorID selects the target and FloorClass carries the data as an IGAFloor pointer. The
        /// result is an enumIGARetVal, unlike IGAAddFloor, which returns int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x10)]
        enumIGARetVal IGAModifyFloor(int FloorID, [MarshalAs(UnmanagedType.Interface)] IGAFloor FloorClass);
        /// <summary>
        /// The spelling Gest also appears in IGAGestLayers, IGAGestGridSnap and IGAGestOsnap. Each
        /// of these takes the same int hParentWnd and returns int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x11)]
        int IGAGestFloors(int hParentWnd);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x12)]
        int IGAAddLayer([MarshalAs(UnmanagedType.Interface)] IGALayer LayerClass);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x13)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IGALayer IGAGetLayer(int LayerID);
        /// <summary>
        /// Unlike the floor and layer modify calls, this takes no separate index argument; the
        /// IGAColor pointer is its only input.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(20)]
        enumIGARetVal IGAModifyColor([MarshalAs(UnmanagedType.Interface)] IGAColor ColorClass);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x15)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IGAColor IGAGetColor(int ColorNum);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x16)]
        int IGAAddObjectGroup([MarshalAs(UnmanagedType.Interface)] IGAObjectGroup GroupClass);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x17)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IGAObjectGroup IGAGetObjectGroup(int ObjectGroupID);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x18)]
        enumIGARetVal IGAModifyLayer(int LayerID, [MarshalAs(UnmanagedType.Interface)] IGALayer LayerClass);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x19)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IGADbcad IGAGetDbcocx();
        /// <summary>
        /// ObjectClass is sent as an IDispatch pointer, so any COM-visible object can be passed and
        /// the server reaches it only through late binding. A managed object is exposed through a
        /// COM callable wrapper. IGAAddObjectDrag at 0x1b has the same shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x1a)]
        int IGAAddObject([MarshalAs(UnmanagedType.IDispatch)] object ObjectClass);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x1b)]
        int IGAAddObjectDrag([MarshalAs(UnmanagedType.IDispatch)] object ObjectClass);
        /// <summary>
        /// IGAAddShowDBNameEx at DispId 0xb5 (181) takes the same two arguments plus
        /// UpdateZCoordsAlways. Both versions return int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x1c)]
        int IGAAddShowDBName([MarshalAs(UnmanagedType.BStr)] string ShowBDName, int ShowDBGroup);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x1d)]
        int IGARemoveShowDBName([MarshalAs(UnmanagedType.BStr)] string ShowDBName);
        /// <summary>
        /// Status is a short and crosses as a 16-bit VARIANT, so values outside -32768 to 32767
        /// cannot be expressed here.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(30)]
        int IGASetShowDBNameStatus([MarshalAs(UnmanagedType.BStr)] string ShowDBName, short Status);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x1f)]
        int IGAGetOCXArea();
        /// <summary>
        /// Takes only FloorID. IGASetActiveFloorEx at 0xb3 (179) adds the int flags UpdateCombo and
        /// ShowWaitDlg, passed by position after FloorID.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x20)]
        int IGASetActiveFloor(int FloorID);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x21)]
        int IGAAddPlugin([MarshalAs(UnmanagedType.IDispatch)] object PluginClass);
        /// <summary>
        /// Returns void, so the call yields no result to check; only an exception from Invoke
        /// signals failure.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x22)]
        void IGAShowDlgAction(enumIGADlgAction ShowDlg);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x23)]
        void IGAZoom(enumIGAZoom ZoomType);
        /// <summary>
        /// Returns int and takes nothing. IGAGetNumUndo returns a short, so the two results have
        /// different widths.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x24)]
        int IGAUndo();
        /// <summary>
        /// MaxUndo is a 16-bit short, matching the short returned by IGAGetNumUndo. Counts above
        /// 32767 cannot be set or read through these two members.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x25)]
        void IGASetMaxUndo(short MaxUndo);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x26)]
        short IGAGetNumUndo();
        /// <summary>
        /// FontClass goes in as an IGAFont pointer and an int comes back. IGAGetFont at DispId 40
        /// takes an int FontID and returns an IGAFont pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x27)]
        int IGAAddFont([MarshalAs(UnmanagedType.Interface)] IGAFont FontClass);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(40)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IGAFont IGAGetFont(int FontID);
        /// <summary>
        /// IGASetCmdBarCtrl and the five combo setters for floors, layers, colors, line types and
        /// dims each take a typed interface pointer. IGASetStatusBarCtrl at 0x44 (68) takes a plain
        /// IDispatch object instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x29)]
        void IGASetCmdBarCtrl([MarshalAs(UnmanagedType.Interface)] EcCmdBar CmdBarClass);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x2a)]
        void IGASetFloorsCmbCtrl([MarshalAs(UnmanagedType.Interface)] EcFloorsCmb FloorsCmbClass);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x2b)]
        void IGASelectedFloorChanged(int FloorID);
        /// <summary>
        /// The argument order here is FloorActive then FloorVisible. IGALayerDataChanged and
        /// IGALayerDataChanging put the visibility flag before the active or enabled flag. Because
        /// Invoke matches arguments by position, swapping them exchanges the two flags without any
        /// error.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x2c)]
        int IGAFloorDataChanged(int FloorID, [MarshalAs(UnmanagedType.BStr)] string FloorName, short FloorActive, short FloorVisible);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x2d)]
        void IGACmdBarItemClicked(int FolderItemID, int ItemID);
        /// <summary>
        /// The four rectangle values are passed as separate ints in left, top, right, bottom order,
        /// not as a structure.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x2e)]
        void IGACmdBarGroupItemClicked(int FolderItemID, int GroupID, int GroupItemLeft, int GroupItemTop, int GroupItemRight, int GroupItemBottom);
        /// <summary>
        /// Cancel is passed by reference as a 16-bit value. Whatever the server writes into it is
        /// copied back into the caller's variable when Invoke returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x2f)]
        void IGACmdBarFolderChanging(int CurFolderItemID, int NewFolderItemID, ref short Cancel);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x30)]
        void IGACmdBarFolderChanged(int FolderItemID);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x31)]
        void IGASetLayersCmbCtrl([MarshalAs(UnmanagedType.Interface)] EcLayersCmb LayersCmbClass);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(50)]
        void IGASelectedLayerChanged([MarshalAs(UnmanagedType.BStr)] string LayerID);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x33)]
        int IGALayerDataChanged([MarshalAs(UnmanagedType.BStr)] string LayerID, [MarshalAs(UnmanagedType.BStr)] string LayerName, int LayerColorIdx, int LayerLType, short LayerVisible, short LayerActive);
        /// <summary>
        /// Each Selected...Changing method for floor, layer, color, line type and dim returns int,
        /// while its Selected...Changed partner returns void. Only the Changing call gives the
        /// server a result to hand back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x34)]
        int IGASelectedFloorChanging(int FloorID);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x35)]
        int IGAFloorDataChanging(int FloorID, [MarshalAs(UnmanagedType.BStr)] string FloorName, short FloorActive, short FloorVisible);
        /// <summary>
        /// NewColor is passed by reference. The server receives the caller's value and may
        /// overwrite it, and the updated value is copied back after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x36)]
        int IGAChangeLayerColor([MarshalAs(UnmanagedType.BStr)] string LayerID, ref int NewColor);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x37)]
        int IGALayerDataChanging([MarshalAs(UnmanagedType.BStr)] string LayerID, [MarshalAs(UnmanagedType.BStr)] string LayerName, int LayerColorIdx, int LayerLType, short LayerVisible, short LayerEnabled);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x38)]
        int IGASelectedLayerChanging([MarshalAs(UnmanagedType.BStr)] string LayerID);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x39)]
        void IGASetColorsCmbCtrl([MarshalAs(UnmanagedType.Interface)] EcColorsCmb ColorsCmbClass);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x3a)]
        int IGASelectedColorChanging(int ColorIdx);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x3b)]
        void IGASelectedColorChanged(int ColorIdx);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(60)]
        void IGASetLTypesCmbCtrl([MarshalAs(UnmanagedType.Interface)] EcLTypesCmb LTypesCmbClass);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x3d)]
        int IGASelectedLTypeChanging(int LTypeIdx);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x3e)]
        void IGASelectedLTypeChanged(int LTypeIdx);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x3f)]
        void IGASetLDimsCmbCtrl([MarshalAs(UnmanagedType.Interface)] EcLDimsCmb LDimsCmbClass);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x40)]
        int IGASelectedLDimChanging(int LDimIdx);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x41)]
        void IGASelectedLDimChanged(int LDimIdx);
        /// <summary>
        /// Takes no arguments, so the int comes entirely from the COM object's state;
        /// IGAGetDefNTTLType has the same shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x42)]
        int IGAGetDefNTTColorIdx();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x43)]
        int IGAGetDefNTTLType();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x44)]
        void IGASetStatusBarCtrl([MarshalAs(UnmanagedType.IDispatch)] object StatusBarClass);
        /// <summary>
        /// The five status-bar mouse callbacks share the signature SBItemID, ScreenMouseX,
        /// ScreenMouseY, all ints passed by value, and none returns a result.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x45)]
        void IGASBItemLButtonDblClk(int SBItemID, int ScreenMouseX, int ScreenMouseY);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(70)]
        void IGASBItemLButtonDown(int SBItemID, int ScreenMouseX, int ScreenMouseY);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x47)]
        void IGASBItemLButtonUp(int SBItemID, int ScreenMouseX, int ScreenMouseY);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x48)]
        void IGASBItemRButtonDown(int SBItemID, int ScreenMouseX, int ScreenMouseY);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x49)]
        void IGASBItemRButtonUp(int SBItemID, int ScreenMouseX, int ScreenMouseY);
        /// <summary>
        /// The five ...ComboListClosed methods take no arguments and return nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x4a)]
        void IGAFloorComboListClosed();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x4b)]
        void IGALayersComboListClosed();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x4c)]
        void IGAColorsComboListClosed();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x4d)]
        void IGALTypesComboListClosed();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x4e)]
        void IGALDimsComboListClosed();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x4f)]
        void IGASetDBCFocus();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(80)]
        int IGAGetNumFloors();
        /// <summary>
        /// The copy, paste, cut and delete calls for selected NTTs all take no arguments and return
        /// enumIGARetVal.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x51)]
        enumIGARetVal IGACopySelectedNTT();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x52)]
        enumIGARetVal IGAPasteCopiedNTT();
        /// <summary>
        /// The return is an enumIGAView, the same type that IGASet3DViewMode accepts as ViewType.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x53)]
        enumIGAView IGAGetActive3DView();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x54)]
        int IGAGetNumZoomUndo();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x55)]
        enumIGARetVal IGACutSelectedNTT();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x56)]
        enumIGARetVal IGADeleteSelectedNTT();
        /// <summary>
        /// IGAMeasureDist, IGAMeasurePath and IGAMeasureArea take no arguments and return
        /// enumIGARetVal, so no measured value comes back through these calls.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x57)]
        enumIGARetVal IGAMeasureDist();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x58)]
        enumIGARetVal IGAMeasurePath();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x59)]
        enumIGARetVal IGAMeasureArea();
        /// <summary>
        /// IGAIsSomethingSelected and IGAIsSomethingCopied return enumIGAStatus rather than bool.
        /// The caller compares the result against that enum's members instead of testing it for
        /// true or false.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(90)]
        enumIGAStatus IGAIsSomethingSelected();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x5b)]
        enumIGAStatus IGAIsSomethingCopied();
        /// <summary>
        /// Returns an int, as do IGAGetOCXArea and IGAGetActiveIGAWnd.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x5c)]
        int IGAGetIGAAreaWnd();
        /// <summary>
        /// withOk and LButtonDown are ints rather than bools. IGAStopCurrentActionEx at 0x9e (158)
        /// adds SendStopMsg, and both DispIds remain callable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x5d)]
        void IGAStopCurrentAction(int withOk, int LButtonDown);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x5e)]
        void IGAPrePaintListener(int lPaintListener, int DbcDC);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x5f)]
        void IGAPostPaintListener(int lPaintListener, int DbcDC);
        /// <summary>
        /// nFlags, pointX and pointY are plain ints passed by value, and the method returns
        /// nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x60)]
        void IGAMouseListenerMouseMove(int nFlags, int pointX, int pointY);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x61)]
        void IGAContextMenuOpening(int hMenu);
        /// <summary>
        /// Unlike the status-bar mouse callbacks, which take int coordinates, this passes x and y
        /// as doubles.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x62)]
        void IGAContextMenuItemChosen(int MenuItemID, double x, double y);
        /// <summary>
        /// pPointCoords is a single double passed by reference. The server may write to it, and the
        /// value is copied back after Invoke.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x63)]
        void IGAVerticalModeChanged(int VerticalMode, ref double pPointCoords);
        /// <summary>
        /// IGAOpenFloorDB and IGACloseFloorDB at 0x93 (147) both take a FloorID and return int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(100)]
        int IGAOpenFloorDB(int FloorID);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x65)]
        int IGASetActiveFloorDBStatus(int Active);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x66)]
        int IGAChangeFloorUCS_Z(double NewUCS_Z);
        /// <summary>
        /// SelectedNTTClass is sent as IDispatch, like IGAAddObject, so the server sees it only
        /// late-bound.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x67)]
        int IGAAddSelectedNTT([MarshalAs(UnmanagedType.IDispatch)] object SelectedNTTClass);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x68)]
        void IGARemoveSelectedNTT();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x69)]
        void IGAReloadDBCFloorDrawings();
        /// <summary>
        /// IGASaveFirstClickPoint and IGAReadFirstClickPoint share the ref double shape. The Ex
        /// forms at 0xe4 and 0xe5 add an int DragAllowedDirections, passed by value on save and by
        /// reference on read, where the server can write it back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x6a)]
        void IGASaveFirstClickPoint(ref double pPtCoords);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x6b)]
        void IGAReadFirstClickPoint(ref double pPtCoords);
        /// <summary>
        /// pFloorIDs is passed by reference as one int, with NumFloors as a separate by-value
        /// count.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x6c)]
        int IGASaveUndo(ref int pFloorIDs, int NumFloors);
        /// <summary>
        /// Takes one font ID and returns an int. IGAGetNextFloor and IGAGetNextLayer follow the
        /// same one-ID-in shape but return interface pointers.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x6d)]
        int IGAGetNextFontID(int PrecFontID);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(110)]
        void IGARecalcSelectedNTT();
        /// <summary>
        /// Takes the same double as IGAChangeFloorUCS_Z at 0x66 (102) plus two short flags; both
        /// versions return int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x6f)]
        int IGAChangeFloorUCS_ZEx(double NewUCS_Z, short bGrigliaSegue, short bSfondoSegue);
        /// <summary>
        /// LayerDESCR is a by-reference BSTR. The caller's string goes in, and the string the
        /// server leaves there is converted back into the caller's variable after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x70)]
        void IGAGetLayerFromGroupType(int ObjGroupType, [MarshalAs(UnmanagedType.BStr)] ref string LayerDESCR);
        /// <summary>
        /// pointCoords is a by-reference double. The four point tests at 0x71, 0x72, 0xb7 and 0xb8
        /// share this signature and all return int rather than bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x71)]
        int IGAPointIsInsideActiveFloorVolume(ref double pointCoords);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x72)]
        int IGAPointIsInsideActiveFloorSurface(ref double pointCoords);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x73)]
        void IGASetIGACursor(int CursorID);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x74)]
        int IGAGetActiveFloorID();
        /// <summary>
        /// pNumFloors and pFloorsID are both by-reference ints. IGAGetFloorsIDUnder uses the same
        /// pair, and IGAGetAllFloorsID uses it without a CurFloorID.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x75)]
        void IGAGetFloorsIDAbove(int CurFloorID, ref int pNumFloors, ref int pFloorsID);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x76)]
        void IGAGetFloorsIDUnder(int CurFloorID, ref int pNumFloors, ref int pFloorsID);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x77)]
        void IGAGetAllFloorsID(ref int pNumFloors, ref int pFloorsID);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(120)]
        int IGAGetDbcad();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x79)]
        int IGAEscapeSavesAction();
        /// <summary>
        /// IGAIsWorkModified returns an int and IGASetWorkModified takes an int, not a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x7a)]
        int IGAIsWorkModified();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x7b)]
        void IGASetWorkModified(int bModified);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x7c)]
        int IGAGestLayers(int hParentWnd);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x7d)]
        int IGAGestGridSnap(int hParentWnd);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x7e)]
        int IGAGestOsnap(int hParentWnd);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x7f)]
        int IGADiscardChanges();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x80)]
        void IGARefreshDrawArea();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x81)]
        int IGAGetOrtho();
        /// <summary>
        /// IGAUnitsToMeters and IGAMetersToUnits take no input and return a double, so each result
        /// depends only on the COM object's current state.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(130)]
        double IGAUnitsToMeters();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x83)]
        double IGAMetersToUnits();
        /// <summary>
        /// Passes min, max and start values plus a text in one call. IGASetProgressPos at 0x85
        /// takes only SBItemID and a value, and IGAResetProgressState at 0x86 takes only SBItemID.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x84)]
        void IGASetProgressItem(int SBItemID, int MinProgressValue, int MaxProgressValue, int StartProgressValue, [MarshalAs(UnmanagedType.BStr)] string ProgressText);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x85)]
        void IGASetProgressPos(int SBItemID, int ProgressValue);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x86)]
        void IGAResetProgressState(int SBItemID);
        /// <summary>
        /// Property is an in-out BSTR placed before the SearchRecord input, while the set form at
        /// 0x88 takes Property by value. IGAGetObjPropertyEx adds SearchSections, and
        /// IGASetObjPropertyEx adds the int lCreateIfNew.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x87)]
        void IGAGetObjProperty(int PropID, [MarshalAs(UnmanagedType.BStr)] ref string Property, [MarshalAs(UnmanagedType.BStr)] string SearchRecord);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x88)]
        void IGASetObjProperty(int PropID, [MarshalAs(UnmanagedType.BStr)] string Property, [MarshalAs(UnmanagedType.BStr)] string SearchRecord);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x89)]
        enumIGAStatus IGACanDeleteSelection();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x8a)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IGAFloor IGAGetNextFloor(int FloorID);
        /// <summary>
        /// Returns bool through the same VARIANT coercion as IGAEndWork. IGAEndWorkEx at DispId 150
        /// adds an int DiscardChanges.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x8b)]
        bool IGACanEndWork();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(140)]
        int IGAExportFloorData([MarshalAs(UnmanagedType.BStr)] string DBPath);
        /// <summary>
        /// pVarValue and pVarValueEx are marshaled as VARIANTs by reference, so any value or object
        /// can go in and the server may replace either one. EvtOwnerObj is an IDispatch, and
        /// pDataModified is a by-reference int written back after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x8d)]
        void IGAFirePluginEvent(int ModuleID, int PluginEvtID, [MarshalAs(UnmanagedType.Struct)] ref object pVarValue, [MarshalAs(UnmanagedType.Struct)] ref object pVarValueEx, [MarshalAs(UnmanagedType.IDispatch)] object EvtOwnerObj, ref int pDataModified);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x8e)]
        void IGASetIGAFolderName([MarshalAs(UnmanagedType.BStr)] string IGAFolderName);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x8f)]
        void IGASetIGAWorkingMode(enumIGAWorkingMode WorkingMode);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x90)]
        void IGAClearDrawArea();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x91)]
        void IGAShowDrawArea(short Show);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x92)]
        void IGASetViewSeekAperture(short Aperture);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x93)]
        int IGACloseFloorDB(int FloorID);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x94)]
        void IGASetProgressItemSubInfo(int SBItemID, [MarshalAs(UnmanagedType.BStr)] string ProgressSubInfo);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x95)]
        int IGAReleasePlugins();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(150)]
        bool IGAEndWorkEx(int DiscardChanges);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x97)]
        void IGASendActionMessage([MarshalAs(UnmanagedType.BStr)] string ActionMessage);
        /// <summary>
        /// Returns an int rather than a bool, so the caller tests the number itself.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x98)]
        int IGAFloorExists(int FloorID);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x99)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string IGAGetAppPath();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x9a)]
        int IGASaveUserConfig([MarshalAs(UnmanagedType.BStr)] string ConfigGroup, [MarshalAs(UnmanagedType.BStr)] string ConfigKey, [MarshalAs(UnmanagedType.BStr)] string ConfigVal);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x9b)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string IGAReadUserConfig([MarshalAs(UnmanagedType.BStr)] string ConfigGroup, [MarshalAs(UnmanagedType.BStr)] string ConfigKey);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x9c)]
        void IGASendActionMessageEx([MarshalAs(UnmanagedType.BStr)] string ActionMessage, int MessageType, int ElapseMilliseconds);
        /// <summary>
        /// pModuleID and pNTTType are by-reference ints alongside the int return, so one call
        /// yields three values.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x9d)]
        int IGAGetCurrentAction(ref int pModuleID, ref int pNTTType);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x9e)]
        void IGAStopCurrentActionEx(int withOk, int LButtonDown, int SendStopMsg);
        /// <summary>
        /// pColor and pLineType come back through references while the int result is returned
        /// separately.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0x9f)]
        int IGAGetLayerDataFromGroupType(int ObjGroupType, ref int pColor, ref int pLineType);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(160)]
        int IGAGetLayerGroupTypeID(int PluginID, int NTTType);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xa1)]
        int IGAPrintDrawing();
        /// <summary>
        /// The two DXF exports each take two BSTRs and return int, with ShowDBSToAdd as the second
        /// argument in both.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xa2)]
        int IGAExportDXFPlants([MarshalAs(UnmanagedType.BStr)] string PlantsFolder, [MarshalAs(UnmanagedType.BStr)] string ShowDBSToAdd);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xa3)]
        int IGAExportDXFAsson([MarshalAs(UnmanagedType.BStr)] string AssonFileName, [MarshalAs(UnmanagedType.BStr)] string ShowDBSToAdd);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xa4)]
        void IGASetHelpFilePath([MarshalAs(UnmanagedType.BStr)] string HelpFilePath);
        /// <summary>
        /// Six arguments go by position: int, int, BSTR, int, BSTR, int. Swapping the two BSTRs or
        /// neighbouring ints raises no error, because Invoke matches by position.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xa5)]
        int IGAAddAnalysisError(int PluginID, int NTTType, [MarshalAs(UnmanagedType.BStr)] string NTTDBCId, int NTTDBCArea, [MarshalAs(UnmanagedType.BStr)] string ErrorDescr, int Importance);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xa6)]
        int IGAExportPluginNTTData(int PluginID);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xa7)]
        int IGAExportPluginsNTTData();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xa8)]
        int IGASet3DViewModeEx(enumIGAStatus Enable, enumIGAView ViewType, enumIGAStatus RestoreEditor);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xa9)]
        void IGASetReadOnly(int ReadOnly);
        /// <summary>
        /// IGAAddFloorSearchArea and IGARemoveFloorSearchArea take an int Area and return int.
        /// IGAResetFloorSearchAreas takes nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(170)]
        int IGAAddFloorSearchArea(int Area);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xab)]
        int IGARemoveFloorSearchArea(int Area);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xac)]
        int IGAResetFloorSearchAreas();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xad)]
        void IGACancelSelection(int ResetSelectedNTT);
        /// <summary>
        /// ZCoordMultiplier is a double. IGAGetViewCoordZMultiplier at 0xaf reads a double back,
        /// and IGAChooseViewCoordZMultiplier at 0xb0 takes nothing and returns int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xae)]
        int IGASetViewCoordZMultiplier(double ZCoordMultiplier);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xaf)]
        double IGAGetViewCoordZMultiplier();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xb0)]
        int IGAChooseViewCoordZMultiplier();
        /// <summary>
        /// Keeps the bool result of IGAOpenWork at DispId 8 and adds an int ApplyZFactor.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xb1)]
        bool IGAOpenWorkEx(int ApplyZFactor);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xb2)]
        int IGASetFloorsStatus(int Status);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xb3)]
        int IGASetActiveFloorEx(int FloorID, int UpdateCombo, int ShowWaitDlg);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(180)]
        int IGASaveStateForUNDO();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xb5)]
        int IGAAddShowDBNameEx([MarshalAs(UnmanagedType.BStr)] string ShowBDName, int ShowDBGroup, int UpdateZCoordsAlways);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xb6)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IGALayer IGAGetNextLayer(int LayerID);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xb7)]
        int IGAPointIsStrictlyInsideActiveFloorVolume(ref double pointCoords);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xb8)]
        int IGAPointIsStrictlyInsideActiveFloorSurface(ref double pointCoords);
        /// <summary>
        /// TopicID is an enumHelpTopic sent as its integer value, and TopicValue is a BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xb9)]
        int IGASetHelpTopic(enumHelpTopic TopicID, [MarshalAs(UnmanagedType.BStr)] string TopicValue);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xba)]
        void IGASetWaitMode(int Mode, [MarshalAs(UnmanagedType.BStr)] string Message);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xbb)]
        void IGAReloadFloorsBkDrawings();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xbc)]
        void IGAShowOverview(enumIGAStatus OnOff);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xbd)]
        void IGASetShowMode(enumIGAShowMode ShowMode);
        /// <summary>
        /// Visibility is an enumIGAFloorVisibility, and IGAGetFloorVisibility at 0xbf returns the
        /// same type for a FloorID. ForceReload is an int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(190)]
        int IGASetFloorVisibility(int FloorID, enumIGAFloorVisibility Visibility, int ForceReload);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xbf)]
        enumIGAFloorVisibility IGAGetFloorVisibility(int FloorID);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xc0)]
        void IGASetCanDuplicateFloorNTTs(int CanDuplicate);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xc1)]
        void IGASetFloatingWindowsVisibility(enumIGAStatus Visibility);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xc2)]
        void IGAShowSecondaryIGAWnd(enumIGAStatus Visibility, enumIGADockOption dockSide);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xc3)]
        enumIGAStatus IGAGetAcadOrbiterVisibility();
        /// <summary>
        /// Both arguments are by-reference enums, so the method returns its two results through the
        /// caller's variables. IGAGetPropertiesWndStatus at DispId 200 has the same shape and takes
        /// the same types as IGAShowPropertiesWnd.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xc4)]
        void IGAGetSecondaryIGAWndStatus(ref enumIGAStatus Visibility, ref enumIGADockOption dockSide);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xc5)]
        int IGAGetActiveIGAWnd();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xc6)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IGADbcad IGAGetDbcocxEx(int DBC_IDX);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xc7)]
        void IGAShowPropertiesWnd(enumIGAStatus Visibility, enumIGADockOption dockSide);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(200)]
        void IGAGetPropertiesWndStatus(ref enumIGAStatus Visibility, ref enumIGADockOption dockSide);
        /// <summary>
        /// IGASetNumColors and IGAGetNumColors share enumIGANumColors, just as IGASetNTTEditMode
        /// and IGAGetNTTEditMode share enumIGANTTEditMode.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xc9)]
        void IGASetNumColors(enumIGANumColors NumColors);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xca)]
        enumIGANumColors IGAGetNumColors();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xcb)]
        void IGASetNTTEditMode(enumIGANTTEditMode EditMode);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xcc)]
        enumIGANTTEditMode IGAGetNTTEditMode();
        /// <summary>
        /// IGAPreModalDialog and IGAPostModalDialog take no arguments and return nothing; nothing
        /// in this declaration ties one call to the other.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xcd)]
        void IGAPreModalDialog();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xce)]
        void IGAPostModalDialog();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xcf)]
        void IGAIsParentWndVisible(int Visible);
        /// <summary>
        /// Id is an in-out BSTR, and because the method returns void, the result arrives only
        /// through Id.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xd0)]
        void IGAGetSelectedNTTID(int NTTPos, [MarshalAs(UnmanagedType.BStr)] ref string Id);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xd1)]
        int IGAGetNumSelectedNTTs();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(210)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string IGAGetIGADirPath();
        /// <summary>
        /// bReopen is an int, not a bool, and the result is an int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xd3)]
        int IGASaveAllUndo(int bReopen);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xd4)]
        int IGAAddUndoFolder([MarshalAs(UnmanagedType.BStr)] string SubfolderName);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xd5)]
        void IGAReloadDBCFloorOsnaps();
        /// <summary>
        /// RepaintFlag is an enumIGAStatus and RepaintImmediately is an int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xd6)]
        void IGASetRepaintFlag(enumIGAStatus RepaintFlag, int RepaintImmediately);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xd7)]
        enumIGAWorkingMode IGAGetIGAWorkingMode();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xd8)]
        void IGASetLanguageCode([MarshalAs(UnmanagedType.BStr)] string LangCode);
        /// <summary>
        /// Takes the same PropID and SearchRecord as the get and set calls, but no Property value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xd9)]
        void IGADelObjProperty(int PropID, [MarshalAs(UnmanagedType.BStr)] string SearchRecord);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xda)]
        void IGAGetObjPropertyEx(int PropID, [MarshalAs(UnmanagedType.BStr)] ref string Property, [MarshalAs(UnmanagedType.BStr)] string SearchRecord, [MarshalAs(UnmanagedType.BStr)] string SearchSections);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xdb)]
        void IGASetObjPropertyEx(int PropID, [MarshalAs(UnmanagedType.BStr)] string Property, [MarshalAs(UnmanagedType.BStr)] string SearchRecord, int lCreateIfNew);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(220)]
        void IGAShowGuidelineSettings(int ShowMode);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xdd)]
        void IGAContextMenuOpeningEx(int hMenu, int CanChangeFloor);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xde)]
        void IGAReloadLayersCombo();
        /// <summary>
        /// Adds an int SilentMode to IGASaveStateForUNDO at DispId 180; both versions return int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xdf)]
        int IGASaveStateForUNDOEx(int SilentMode);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xe0)]
        void IGAForceStopWaitingAction(int withOk);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xe1)]
        void IGAFoundObjProperty(int PropID, [MarshalAs(UnmanagedType.BStr)] string SearchRecord);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xe2)]
        void IGAUpdatePropertiesGrid();
        /// <summary>
        /// Adds an int updateAlso to IGARemoveSelectedNTT at DispId 0x68 (104).
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xe3)]
        void IGARemoveSelectedNTTEx(int updateAlso);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xe4)]
        void IGASaveFirstClickPointEx(ref double pPtCoords, int DragAllowedDirections);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xe5)]
        void IGAReadFirstClickPointEx(ref double pPtCoords, ref int pDragAllowedDirections);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(230)]
        void IGASetSelectAreas(int selectMode);
        /// <summary>
        /// IGASetDatabaseMode and IGAGetDatabaseMode at 0xe8 (232), the highest DispId here, share
        /// enumIGADatabaseMode.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xe7)]
        void IGASetDatabaseMode(enumIGADatabaseMode Mode);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xe8)]
        enumIGADatabaseMode IGAGetDatabaseMode();
    }
}
