/*
 * Declares the COM interop surface for a status bar component, plus a set of int-backed enums used
 * at the same boundary. The dispatch-only interface _DEcStatusBarEvents lists six event methods,
 * and incoming calls are matched to them by DispId rather than by name. Each event has a delegate
 * with the same parameter list, marked ComVisible(false) so it stays out of the COM type
 * information. The enums hold no state and depend on nothing else. Each one pins names to fixed
 * integers, so the numbers themselves must not change.
 */
namespace ObriMex
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The interface is IDispatch-only, so calls arrive through Invoke keyed by DispId. Renaming a
    /// method is harmless, but changing a DispId, or a parameter's position or type, breaks the
    /// match with the incoming calls.
    /// </summary>
    [ComImport()]
    [Guid("6D8E0C49-9E25-48F6-90F6-551CAFE153B1")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _DEcStatusBarEvents
    {

        /// <summary>
        /// DispIds 1 to 5 all carry the item id first, then two ints. Swapping the parameter order
        /// changes which value each parameter receives.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SBItemLButtonDblClk(int SBItemID, int ScreenMouseX, int ScreenMouseY);

        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SBItemLButtonDown(int SBItemID, int ScreenMouseX, int ScreenMouseY);

        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SBItemLButtonUp(int SBItemID, int ScreenMouseX, int ScreenMouseY);

        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SBItemRButtonDown(int SBItemID, int ScreenMouseX, int ScreenMouseY);

        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SBItemRButtonUp(int SBItemID, int ScreenMouseX, int ScreenMouseY);

        /// <summary>
        /// DispId 6 is the only event that carries just the item id, with no coordinates.
        /// </summary>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SBButtonClicked(int SBItemID);
    }

    /// <summary>
    /// Each delegate mirrors one interface method argument for argument. A handler can therefore be
    /// raised by forwarding the event's values unchanged.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcStatusBarEvents_SBItemLButtonDblClkEventHandler(int SBItemID, int ScreenMouseX, int ScreenMouseY);

    [ComVisible(false)]
    public delegate void _DEcStatusBarEvents_SBItemLButtonDownEventHandler(int SBItemID, int ScreenMouseX, int ScreenMouseY);

    [ComVisible(false)]
    public delegate void _DEcStatusBarEvents_SBItemLButtonUpEventHandler(int SBItemID, int ScreenMouseX, int ScreenMouseY);

    [ComVisible(false)]
    public delegate void _DEcStatusBarEvents_SBItemRButtonDownEventHandler(int SBItemID, int ScreenMouseX, int ScreenMouseY);

    [ComVisible(false)]
    public delegate void _DEcStatusBarEvents_SBItemRButtonUpEventHandler(int SBItemID, int ScreenMouseX, int ScreenMouseY);

    [ComVisible(false)]
    public delegate void _DEcStatusBarEvents_SBButtonClickedEventHandler(int SBItemID);


    /// <summary>
    /// Numbering starts at 1 with no zero member, so default(enumAPPPath), which is 0, names no
    /// member.
    /// </summary>
    public enum enumAPPPath : int
    {
        APPPATH_InstallFolder = 1,
        APPPATH_ArchFolder = 2,
        APPPATH_MasterFolder = 3,
        APPPATH_ImagesFolder = 4,
        APPPATH_ReportFolder = 5,
        APPPATH_WorksFolder = 6,
        APPPATH_UserDataFolder = 7,
        APPPATH_GlobaldataFolder = 8,
    }

    /// <summary>
    /// The values are distinct single bits and can be OR-ed together; for example, SMALLICON |
    /// ANIMATION = 0x101. There is no [Flags] attribute, so ToString on that combination prints 257
    /// rather than the member names.
    /// </summary>
    public enum enumCMDBARCtlFlag : int
    {
        CMDBAR_CtlFlagSMALLICON = 0x1,
        CMDBAR_CtlFlagLARGEICON = 0x2,
        CMDBAR_CtlFlagANIMATION = 0x100,
        CMDBAR_CtlFlagSELHIGHLIGHT = 0x200,
    }

    public enum enumHelpTopic : int
    {
        HELPTOPIC_GestPiano = 0,
        HELPTOPIC_GridSnaps = 1,
        HELPTOPIC_Osnaps = 2,
        HELPTOPIC_GestLayers = 3,
        HELPTOPIC_GestErrori = 4,
    }

    /// <summary>
    /// Members are declared out of numeric order with gaps between them. The values 1000 and 1006
    /// also appear in enumIGAView, so casting between the two enums keeps those members aligned.
    /// </summary>
    public enum enumIGAAction : int
    {
        IGA_ActionNone = 0,
        IGA_Action3DOrbit = 1000,
        IGA_ActionInsertObject = 2000,
        IGA_ActionMeasureDist = 4001,
        IGA_ActionMeasurePath = 4003,
        IGA_ActionMeasureArea = 4005,
        IGA_ActionObjsEditing = 2001,
        IGA_ActionObjsCopyObjects = 3006,
        IGA_ActionObjsCutObjects = 3007,
        IGA_ActionAcadOrbiter = 1006,
        IGA_ActionSecondIGAWnd = 1007,
        IGA_ActionPropertiesWnd = 1008,
    }

    public enum enumIGAColorNum : int
    {
        /// <summary>
        /// BYBLOCK is 0, so it is the default value. BYLAYER is 256, well outside the 1 to 14 range
        /// used by the named colours.
        /// </summary>
        IGA_ColorNumBYLAYER = 256,
        IGA_ColorNumBYBLOCK = 0,
        IGA_ColorNumRED = 1,
        IGA_ColorNumYELLOW = 2,
        IGA_ColorNumGREEN = 3,
        IGA_ColorNumCYANO = 4,
        IGA_ColorNumBLUE = 5,
        IGA_ColorNumMAGENTA = 6,
        IGA_ColorNumBLACK = 7,
        IGA_ColorNumDARKRED = 8,
        IGA_ColorNumDARKYELLOW = 9,
        IGA_ColorNumDARKGREEN = 10,
        IGA_ColorNumDARKCYANO = 11,
        IGA_ColorNumDARKBLUE = 12,
        IGA_ColorNumDARKMAGENTA = 13,
        IGA_ColorNumWHITE = 14,
    }

    public enum enumIGADatabaseMode : int
    {
        IGA_DatabaseDAO = 1,
        IGA_Database_SQLITE = 2,
    }

    public enum enumIGADlgAction : int
    {
        IGA_DLGActionClosed = 1,
        IGA_DLGActionOpened = 2,
    }

    public enum enumIGADockOption : int
    {
        IGA_DockOptionDefault = 0,
        IGA_DockOptionFloating = 1,
        IGA_DockOptionDockLeft = 2,
        IGA_DockOptionDockRight = 3,
        IGA_DockOptionDockTop = 4,
        IGA_DockOptionDockBottom = 5,
    }

    public enum enumIGAFloorVisibility : int
    {
        IGA_FloorHidden = 0,
        IGA_FloorVisible = 1,
    }

    /// <summary>
    /// Bit 0x1 is unused and DEFAULT is the absence of every bit. For example, ITALIC | UNDERLINED
    /// = 0x6.
    /// </summary>
    public enum enumIGAFontFlag : int
    {
        IGA_FontFlagDEFAULT = 0x0,
        IGA_FontFlagITALIC = 0x2,
        IGA_FontFlagUNDERLINED = 0x4,
        IGA_FontFlagSTRIKEOUT = 0x8,
        IGA_FontFlagOPAQUEBK = 0x10,
    }

    /// <summary>
    /// Weights step by 100 from 100 to 900, and 0 selects DEFAULT.
    /// </summary>
    public enum enumIGAFontWeight : int
    {
        IGA_FontWeightDEFAULT = 0,
        IGA_FontWeightTHIN = 100,
        IGA_FontWeightEXTRALIGHT = 200,
        IGA_FontWeightLIGHT = 300,
        IGA_FontWeightNORMAL = 400,
        IGA_FontWeightMEDIUM = 500,
        IGA_FontWeightSEMIBOLD = 600,
        IGA_FontWeightBOLD = 700,
        IGA_FontWeightEXTRABOLD = 800,
        IGA_FontWeightHEAVY = 900,
    }

    public enum enumIGALayerAction : int
    {
        IGA_LayerActionCanShow = 1,
        IGA_LayerActionCanAdd = 2,
    }

    public enum enumIGALineType : int
    {
        /// <summary>
        /// SOLID is the only positive value, and the patterned types count down from -1 to -4.
        /// </summary>
        IGA_LineTypeSOLID = 1,
        IGA_LineTypeDASH = -1,
        IGA_LineTypeDOT = -2,
        IGA_LineTypeDASHDOT = -3,
        IGA_LineTypeDASHDOTDOT = -4,
    }

    public enum enumIGANTTEditMode : int
    {
        IGA_NTTEditModeOLD = 1,
        IGA_NTTEditModeNEW = 2,
    }

    public enum enumIGANumColors : int
    {
        /// <summary>
        /// The value 14 equals IGA_ColorNumWHITE, the highest named colour in enumIGAColorNum.
        /// </summary>
        IGA_NumColors16 = 14,
        IGA_NumColors256 = 255,
    }

    public enum enumIGARetVal : int
    {
        /// <summary>
        /// SUCCESS is 0, so an uninitialised enumIGARetVal reads as success.
        /// </summary>
        IGA_SUCCESS = 0,
        IGA_ERROR = 1,
    }

    public enum enumIGAShowMode : int
    {
        IGA_ShowMode3D = 1,
        IGA_ShowMode2D = 2,
    }

    public enum enumIGAStatus : int
    {
        IGA_OFF = 0,
        IGA_ON = 1,
    }

    public enum enumIGAView : int
    {
        /// <summary>
        /// The values 1000 to 1006 are contiguous, so a range check of 1000 to 1006 covers every
        /// member.
        /// </summary>
        IGA_3DViewOrbit = 1000,
        IGA_3DViewAlto = 1001,
        IGA_3DViewSO = 1002,
        IGA_3DViewSE = 1003,
        IGA_3DViewNO = 1004,
        IGA_3DViewNE = 1005,
        IGA_3DViewAcadOrbiter = 1006,
    }

    public enum enumIGAWorkType : int
    {
        /// <summary>
        /// Members are declared out of numeric order, and no member exists for 0 or 1.
        /// </summary>
        IGA_WorkTypeSPRINKLER = 3,
        IGA_WorkTypeGAS = 2,
    }

    public enum enumIGAWorkingMode : int
    {
        IGA_WORKFullEdit = 1,
        IGA_WORKViewMode = 2,
    }

    public enum enumIGAZoom : int
    {
        /// <summary>
        /// The values are signed: IN is 1 and OUT is -1. ALL, at 0, is the default value.
        /// </summary>
        IGA_ZoomIN = 1,
        IGA_ZoomOUT = -1,
        IGA_ZoomALL = 0,
        IGA_ZoomUNDO = -2,
        IGA_ZoomWINDOW = 2,
    }
}
