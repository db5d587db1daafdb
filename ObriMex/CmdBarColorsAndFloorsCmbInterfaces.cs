/*
 * Declares COM dispatch interfaces for three native controls, a command bar of folders and items,
 * a color combo and a floor combo, each paired with an event interface, plus one managed delegate
 * per event. Calls on the control interfaces go through IDispatch by DispId, so each DispId and
 * each parameter type must match the control's type library; method names play no part in
 * dispatch. Events arrive the other way through the event interfaces, also by DispId, and each
 * delegate repeats its event method's signature so handlers can be attached. Each of the three
 * controls takes an EcIGA object through its own SetIGACtrl.
 */
namespace ObriMex{
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Because this interface is IDispatch-only, an incoming event is matched to a method solely by
    /// its DispId, so renumbering one would route the call to the wrong handler or to none.
    /// </summary>
    [ComImport]
    [Guid("15D5F387-9B3B-4E68-9C42-D9EDF87A4BFC")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _DEcCmdBarEvents {
        
        [DispId(1)]
        void CmdBarItemClicked(int FolderItemID, int ItemID);
        
        /// <summary>
        /// The group item's left, top, right and bottom arrive as four ints by value, so the
        /// handler gets a copy, unlike GetItemRect on the command bar, which fills its four through
        /// ref.
        /// </summary>
        [DispId(2)]
        void CmdBarGroupItemClicked(int FolderItemID, int GroupID, int GroupItemLeft, int GroupItemTop, int GroupItemRight, int GroupItemBottom);
        
        /// <summary>
        /// Ref parameter: the handler can write a nonzero value to Cancel before returning, and the
        /// native side reads it back to decide whether the folder switch goes ahead. The signature
        /// must match _DEcCmdBarEvents_CmdBarFolderChangingEventHandler, or the call through DispId 3 fails.
        /// </summary>
        [DispId(3)]
        void CmdBarFolderChanging(int CurFolderItemID, int NewFolderItemID, ref short Cancel);
        
        /// <summary>
        /// Has no Cancel argument, unlike DispId 3 and DispId 5, so a handler here cannot veto
        /// anything.
        /// </summary>
        [DispId(4)]
        void CmdBarFolderChanged(int FolderItemID);
        
        /// <summary>
        /// Cancel is a ref short here as well, and the matching delegate keeps the same ref short
        /// so the value the handler writes can travel back.
        /// </summary>
        [DispId(5)]
        void CmdBarItemChanging(int CurFolderID, int CurItemID, ref short Cancel);
    }
    
    /// <summary>
    /// FHidden keeps this interface out of type library browsers, while FDispatchable makes it
    /// callable through IDispatch. Each short parameter goes out as a 16-bit VT_I2 and each int as
    /// a 32-bit VT_I4, so widening a short here would change the argument type Invoke receives.
    /// </summary>
    [ComImport]
    [Guid("3F2497B0-7BED-4DBA-8FA5-2109A6961709")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DEcCmdBar {
        
        [DispId(1)]
        void CreateFolderImages(int FolderItemID, short ImgWidth, int BackColor);
        
        [DispId(2)]
        void AddFolderImage(int FolderItemID, int HIcon);
        
        [DispId(3)]
        int AddItemsFolder([MarshalAs(UnmanagedType.BStr)] string FolderName, int FolderItemID, short IGAFolder);
        
        [DispId(4)]
        void SetBackColors(int StartColor, int EndColor);
        
        [DispId(5)]
        void SetBackCaption([MarshalAs(UnmanagedType.BStr)] string Caption);
        
        /// <summary>
        /// InsertFolderItem and InsertFolderItemGroup at DispId 7 take the same six parameters in
        /// the same order, so only the DispId decides which one the control runs; swapping the two
        /// numbers would swap the operations.
        /// </summary>
        [DispId(6)]
        int InsertFolderItem(int ParentFolderID, short ItemIndex, [MarshalAs(UnmanagedType.BStr)] string ItemText, short ItemImgPos, int ItemDisImgPos, int ItemID);
        
        [DispId(7)]
        int InsertFolderItemGroup(int ParentFolderID, short ItemIndex, [MarshalAs(UnmanagedType.BStr)] string ItemText, short ItemImgPos, int ItemDisImgPos, int ItemID);
        
        /// <summary>
        /// Enable and Redraw are shorts; EnableItem at DispId 9 takes the same pair after an extra
        /// ItemID.
        /// </summary>
        [DispId(8)]
        int EnableFolder(int FolderItemID, short Enable, short Redraw);
        
        [DispId(9)]
        int EnableItem(int FolderItemID, int ItemID, short Enable, short Redraw);
        
        [DispId(10)]
        void SetAnimationTickCount(int value);
        
        [DispId(11)]
        void SetControlFlags(enumCMDBARCtlFlag dwFlags);
        
        [DispId(12)]
        int SetSelFolder(int FolderItemID);
        
        [DispId(13)]
        int SetSelItem(int FolderItemID, int ItemID, short Selected);
        
        /// <summary>
        /// The four ref ints are passed by reference, so the control writes the rectangle into the
        /// caller's variables: after GetItemRect(f, i, ref l, ref t, ref r, ref b), the four locals
        /// hold what the control stored, and the int result is separate from them.
        /// </summary>
        [DispId(14)]
        int GetItemRect(int FolderItemID, int ItemID, ref int ItemRectLeft, ref int ItemRectTop, ref int ItemRectRight, ref int ItemRectBottom);
        
        /// <summary>
        /// EcIGA is marshaled as an interface pointer, and the color and floor combos each take the
        /// same kind of object through their own SetIGACtrl.
        /// </summary>
        [DispId(15)]
        void SetIGACtrl([MarshalAs(UnmanagedType.Interface)] EcIGA IGAClass);
        
        [DispId(16)]
        int RemoveItemsFolder(int FolderItemID, short RemoveAlsoImages);
        
        [DispId(17)]
        int RemoveFolderItem(int ParentFolderID, int ItemID);
        
        /// <summary>
        /// Returns nothing and reports the selection through two ref ints instead, which C#
        /// requires the caller to assign before the call.
        /// </summary>
        [DispId(18)]
        void GetSelItem(ref int pFolderItemID, ref int pItemID);
        
        [DispId(19)]
        void Redraw();
        
        [DispId(20)]
        int GetFolderPos(int FolderID);
        
        [DispId(21)]
        int GetFolderItemPos(int FolderID, int ItemID);
        
        [DispId(22)]
        void SetBackCaptionHeight(int CaptionHeight);
        
        [DispId(23)]
        void SetSmallIcons(int bSmallIcons);
        
        /// <summary>
        /// Has the same two-int shape as SetBackColors at DispId 4, but returns both values through
        /// ref parameters.
        /// </summary>
        [DispId(24)]
        void GetBackColors(ref int pStartColor, ref int pEndColor);
        
        /// <summary>
        /// The return attribute marks the result as a BSTR, which the marshaler converts into a
        /// managed string.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(25)]
        string GetBackCaption();
        
        [DispId(26)]
        int IsItemEnabled(int ParentFolderID, int ItemID);
        
        [DispId(27)]
        void RemoveAll();
    }
    
    /// <summary>
    /// ComVisible(false) keeps each delegate out of the COM type information; this one copies
    /// CmdBarItemClicked parameter for parameter, and the four that follow do the same for the
    /// other command bar events.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcCmdBarEvents_CmdBarItemClickedEventHandler(int FolderItemID, int ItemID);
    
    [ComVisible(false)]
    public delegate void _DEcCmdBarEvents_CmdBarGroupItemClickedEventHandler(int FolderItemID, int GroupID, int GroupItemLeft, int GroupItemTop, int GroupItemRight, int GroupItemBottom);
    
    [ComVisible(false)]
    public delegate void _DEcCmdBarEvents_CmdBarFolderChangingEventHandler(int CurFolderItemID, int NewFolderItemID, ref short Cancel);
    
    [ComVisible(false)]
    public delegate void _DEcCmdBarEvents_CmdBarFolderChangedEventHandler(int FolderItemID);
    
    [ComVisible(false)]
    public delegate void _DEcCmdBarEvents_CmdBarItemChangingEventHandler(int CurFolderID, int CurItemID, ref short Cancel);
    
    [ComImport]
    [Guid("D72F70C8-26F2-4FC9-948E-C35EDDF59FB6")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DEcColorsCmbEvents {
        
        [DispId(1)]
        void SelectedColorChanged(int ColorIndex);
        
        /// <summary>
        /// Cancel is a ref short as in the command bar's changing events; SelectedColorChanged at
        /// DispId 1 has no such argument.
        /// </summary>
        [DispId(2)]
        void SelectedColorChanging(int ColorIndex, ref short Cancel);
        
        [DispId(3)]
        void ColorsComboListClosed();
    }
    
    [ComImport]
    [Guid("E22BF954-9AF3-439C-BCED-3CA52AF6AE67")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DEcColorsCmb {
        
        [DispId(1)]
        void ResetContent();
        
        [DispId(2)]
        int GetCurSel();
        
        /// <summary>
        /// SetCurSel returns void here but int on the floor combo (_DEcFloorsCmb.SetCurSel, DispId 3). Each
        /// signature follows its own interface and must not be unified.
        /// </summary>
        [DispId(3)]
        void SetCurSel(int SelPos);
        
        [DispId(4)]
        void SetIGACtrl([MarshalAs(UnmanagedType.Interface)] EcIGA IGAClass);
        
        [DispId(5)]
        int GetDroppedState();
        
        /// <summary>
        /// Both arguments are shorts; the floor combo's ShowDropDown at DispId 12 has the same
        /// signature.
        /// </summary>
        [DispId(6)]
        void ShowDropDown(short ShowHide, short SaveSelection);
        
        [DispId(7)]
        void SetEnabled(short Enabled);
        
        /// <summary>
        /// AddColor and InsertColor differ only by the leading InsertPos, while RemoveColor,
        /// ActivateColor and ModifyColorData take ColorIdx as their first argument.
        /// </summary>
        [DispId(8)]
        int AddColor([MarshalAs(UnmanagedType.BStr)] string ColorName, int ColorIdx, int ColorRGB);
        
        [DispId(9)]
        int InsertColor(int InsertPos, [MarshalAs(UnmanagedType.BStr)] string ColorName, int ColorIdx, int ColorRGB);
        
        [DispId(10)]
        int RemoveColor(int ColorIdx);
        
        [DispId(11)]
        int ActivateColor(int ColorIdx);
        
        [DispId(12)]
        int ModifyColorData(int ColorIdx, [MarshalAs(UnmanagedType.BStr)] string ColorName, int ColorRGB);
        
        [DispId(13)]
        int GetActiveColor();
    }
    
    [ComVisible(false)]
    public delegate void _DEcColorsCmbEvents_SelectedColorChangedEventHandler(int ColorIndex);
    
    /// <summary>
    /// Keeps Cancel as ref short to match SelectedColorChanging, so the handler's write is visible
    /// to the caller.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcColorsCmbEvents_SelectedColorChangingEventHandler(int ColorIndex, ref short Cancel);
    
    [ComVisible(false)]
    public delegate void _DEcColorsCmbEvents_ColorsComboListClosedEventHandler();
    
    [ComImport]
    [Guid("1DF37210-3EBC-40EC-8538-8944FB27E329")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _DEcFloorsCmbEvents {
        
        [DispId(1)]
        void SelectedFloorChanged(int FloorID);
        
        /// <summary>
        /// FloorName arrives as a BSTR next to two short flags, and the matching delegate carries
        /// the same MarshalAs attribute on that parameter.
        /// </summary>
        [DispId(2)]
        void FloorPropertiesChanged(int FloorID, [MarshalAs(UnmanagedType.BStr)] string FloorName, short FloorActive, short FloorVisible);
        
        [DispId(3)]
        void SelectedFloorChanging(int FloorID, ref short Cancel);
        
        /// <summary>
        /// Parameter order is FloorID, FloorName, FloorActive, FloorVisible, then Cancel. It must
        /// match _DEcFloorsCmbEvents_FloorPropertiesChangingEventHandler exactly.
        /// </summary>
        [DispId(4)]
        void FloorPropertiesChanging(int FloorID, [MarshalAs(UnmanagedType.BStr)] string FloorName, short FloorActive, short FloorVisible, ref short Cancel);
        
        [DispId(5)]
        void FloorComboListClosed();
    }
    
    [ComImport]
    [Guid("DBBC4CCB-97E9-4D57-A2E5-D5E81E59F413")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DEcFloorsCmb {
        
        [DispId(1)]
        void ResetContent();
        
        [DispId(2)]
        int GetCurSel();
        
        [DispId(3)]
        int SetCurSel(int SelPos);
        
        /// <summary>
        /// AddFloor puts FloorID last, while RemoveFloor, ActivateFloor and ModifyFloorData take it
        /// first, and InsertFloor adds InsertPos ahead of the AddFloor list.
        /// </summary>
        [DispId(4)]
        int AddFloor([MarshalAs(UnmanagedType.BStr)] string FloorName, short FloorActive, short FloorVisible, int FloorID);
        
        [DispId(5)]
        int InsertFloor(int InsertPos, [MarshalAs(UnmanagedType.BStr)] string FloorName, short FloorActive, short FloorVisible, int FloorID);
        
        [DispId(6)]
        int RemoveFloor(int FloorID);
        
        [DispId(7)]
        int ActivateFloor(int FloorID);
        
        /// <summary>
        /// Takes the same name and two short flags as AddFloor, with FloorID moved to the front.
        /// </summary>
        [DispId(8)]
        int ModifyFloorData(int FloorID, [MarshalAs(UnmanagedType.BStr)] string FloorName, short FloorActive, short FloorVisible);
        
        [DispId(9)]
        void SetEnabled(short Enabled);
        
        [DispId(10)]
        void SetIGACtrl([MarshalAs(UnmanagedType.Interface)] EcIGA IGAClass);
        
        [DispId(11)]
        int GetDroppedState();
        
        [DispId(12)]
        void ShowDropDown(short ShowHide, short SaveSelection);
        
        [DispId(13)]
        int GetActiveFloor();
    }
    
    /// <summary>
    /// One delegate for each of the five floor combo events, each repeating the parameters of its
    /// event method in the same order.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcFloorsCmbEvents_SelectedFloorChangedEventHandler(int FloorID);
    
    [ComVisible(false)]
    public delegate void _DEcFloorsCmbEvents_FloorPropertiesChangedEventHandler(int FloorID, [MarshalAs(UnmanagedType.BStr)] string FloorName, short FloorActive, short FloorVisible);
    
    [ComVisible(false)]
    public delegate void _DEcFloorsCmbEvents_SelectedFloorChangingEventHandler(int FloorID, ref short Cancel);
    
    [ComVisible(false)]
    public delegate void _DEcFloorsCmbEvents_FloorPropertiesChangingEventHandler(int FloorID, [MarshalAs(UnmanagedType.BStr)] string FloorName, short FloorActive, short FloorVisible, ref short Cancel);
    
    /// <summary>
    /// Takes no arguments, like FloorComboListClosed and ColorsComboListClosed.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEcFloorsCmbEvents_FloorComboListClosedEventHandler();
}
