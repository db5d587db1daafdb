/*
 * Declares a COM control as a managed class whose members have no managed bodies. Each call is
 * forwarded by the runtime to the native component through the _DEcIGA and EcIGA interfaces the
 * class implements. The Guid is the class id used when the class is created with new.
 * ClassInterfaceType.None means no class interface is generated, so the implemented interfaces are
 * the only route in. Each method is bound to a dispatch id and marked PreserveSig, so its return
 * value is the component's own result for the caller to check. Data crosses as BSTR strings, typed
 * interface pointers, IDispatch objects, VARIANTs and raw addresses of ints and doubles; the
 * address parameters need caller-owned storage large enough for what the component reads or
 * writes. The class keeps no fields, so all state lives in the component and each read is a fresh
 * call into it.
 */
namespace ObriMex
{
    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
    /// <summary>
    /// A creatable class that is also a control. The runtime does not use these flags to bind calls.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    [Guid("059DDC09-0E91-4B82-BA9B-B566B2E94983")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("ObriMex._DEcIGAEvents\0\0")]
    [ComImport()]
    public class EcIGAClass : _DEcIGA, EcIGA, _DEcIGAEvents_Event
    {
        
        /// <summary>
        /// Read-write BSTR property. The getter builds a new managed string from the BSTR the
        /// component returns, and the marshaler then frees that BSTR. The setter copies the
        /// assigned string into a temporary BSTR for the call. No managed copy is cached, so a
        /// later read reflects whatever the component now holds.
        /// </summary>
        [DispId(1)]
        public virtual extern string IGAAppINIFilePath { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall)] get; [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// Dispatch id 2. Each get or set is a separate call into the component, and nothing on the
        /// managed side links this property to IGAUnitsValue.
        /// </summary>
        [DispId(2)]
        public virtual extern string IGAUnitsFormat { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall)] get; [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// Typed as string, so the component receives and returns text. Any conversion to a number,
        /// and the culture used for it, is up to the caller.
        /// </summary>
        [DispId(3)]
        public virtual extern string IGAUnitsValue { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall)] get; [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// An empty string and null reach the component as different BSTR values: an allocated
        /// zero-length string versus a null pointer.
        /// </summary>
        [DispId(4)]
        public virtual extern string IGAParentAppName { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall)] get; [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// Follows the same BSTR pattern as the properties above. Because the class has no backing
        /// field, setting and then reading this property makes two calls into the component.
        /// </summary>
        [DispId(5)]
        public virtual extern string IGAAppObjsDBName { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall)] get; [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// enumIGAWorkType crosses as its underlying integer. The setter does not check that the
        /// value is a defined member, so a cast from an arbitrary int reaches the component
        /// unchanged.
        /// </summary>
        [DispId(6)]
        public virtual extern enumIGAWorkType IGAWorkType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// Typed as int rather than bool, so any 32-bit value can be assigned and is passed through
        /// as is.
        /// </summary>
        [DispId(7)]
        public virtual extern int IGABkColorBlack { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }

        
        /// <summary>
        /// Each DispId must equal the member's dispatch id in the type library. Late-bound callers
        /// invoke by this number, so a wrong value calls a different method.
        /// </summary>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool IGAOpenWork();
        
        /// <summary>
        /// The bool result uses the default COM marshaling for Boolean, a VARIANT_BOOL. The result
        /// is the only value this call returns.
        /// </summary>
        [DispId(9)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool IGADelWork();
        
        /// <summary>
        /// BStr strings are copied into a newly allocated BSTR for the call and freed after it. A
        /// null string arrives on the native side as a null BSTR.
        /// </summary>
        [DispId(10)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool IGASetWorkMainFolder([MarshalAs(UnmanagedType.BStr)] string WorkFolder);
        
        /// <summary>
        /// Results come back as enumIGARetVal, not as exceptions. A failed switch of view mode only
        /// shows up in this value.
        /// </summary>
        [DispId(11)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGARetVal IGASet3DViewMode(enumIGAStatus Enable, enumIGAView ViewType);
        
        /// <summary>
        /// IGAEndWorkEx (dispatch id 150) has the same bool result and adds an int flag, so code
        /// switching between the two keeps the same result check.
        /// </summary>
        [DispId(12)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool IGAEndWork();
        
        /// <summary>
        /// The floor object crosses as an interface pointer. The returned int is the component's
        /// own result, with no managed check behind it.
        /// </summary>
        [DispId(13)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAAddFloor([MarshalAs(UnmanagedType.Interface)] IGAFloor FloorClass);
        
        /// <summary>
        /// The returned interface pointer is wrapped in a runtime callable wrapper. A null pointer
        /// from the component becomes a null reference.
        /// </summary>
        [DispId(14)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IGAFloor IGAGetFloor(int FloorID);
        
        /// <summary>
        /// Takes the floor by int ID only. An IGAFloor wrapper the caller still holds from
        /// IGAGetFloor is a separate runtime callable wrapper, and this call does not release it on
        /// the managed side.
        /// </summary>
        [DispId(15)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGARetVal IGADelFloor(int FloorID);
        
        /// <summary>
        /// Sends the ID and the floor object together in one call. The returned enumIGARetVal is
        /// the caller's only report of the outcome. Parameter order is ID first, object second, the
        /// same order IGAModifyLayer uses.
        /// </summary>
        [DispId(16)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGARetVal IGAModifyFloor(int FloorID, [MarshalAs(UnmanagedType.Interface)] IGAFloor FloorClass);
        
        /// <summary>
        /// Window handles cross as a 32-bit int, so the caller must narrow an IntPtr handle to int
        /// before passing it.
        /// </summary>
        [DispId(17)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAGestFloors(int hParentWnd);
        
        /// <summary>
        /// Mirrors IGAAddFloor for layers: the typed interface pointer crosses, and the int result
        /// comes back as the component produced it. This class keeps no reference to LayerClass.
        /// </summary>
        [DispId(18)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAAddLayer([MarshalAs(UnmanagedType.Interface)] IGALayer LayerClass);
        
        /// <summary>
        /// Here LayerID is an int, while the selection and data-change methods further down take
        /// LayerID as a BSTR. The two forms are not interchangeable without a conversion. Test the
        /// returned layer for null before using it.
        /// </summary>
        [DispId(19)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IGALayer IGAGetLayer(int LayerID);
        
        /// <summary>
        /// Unlike IGAModifyLayer and IGAModifyFloor, this method takes no ID. Anything that picks
        /// the colour to change can only come from the IGAColor object or from the component's own
        /// state.
        /// </summary>
        [DispId(20)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGARetVal IGAModifyColor([MarshalAs(UnmanagedType.Interface)] IGAColor ColorClass);
        
        /// <summary>
        /// Indexed by ColorNum, an int. The component decides how to handle an index it does not
        /// know, and a null pointer from it arrives as a null reference.
        /// </summary>
        [DispId(21)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IGAColor IGAGetColor(int ColorNum);
        
        /// <summary>
        /// The group crosses as a typed IGAObjectGroup interface rather than as IDispatch, so the
        /// argument must implement that interface or marshaling fails before the call.
        /// </summary>
        [DispId(22)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAAddObjectGroup([MarshalAs(UnmanagedType.Interface)] IGAObjectGroup GroupClass);
        
        /// <summary>
        /// Returns a new runtime callable wrapper for the group. Compare results by content, not by
        /// reference, because two calls for the same ID are not guaranteed by this code to return
        /// the same managed instance.
        /// </summary>
        [DispId(23)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IGAObjectGroup IGAGetObjectGroup(int ObjectGroupID);
        
        /// <summary>
        /// Same ID-then-object order as IGAModifyFloor. Both parameters are required for the single
        /// dispatch call.
        /// </summary>
        [DispId(24)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGARetVal IGAModifyLayer(int LayerID, [MarshalAs(UnmanagedType.Interface)] IGALayer LayerClass);
        
        /// <summary>
        /// Returns the IGADbcad interface and takes no index. IGAGetDbcocxEx (dispatch id 198)
        /// returns the same interface type for a DBC_IDX. IGAGetDbcad (dispatch id 120), despite
        /// its similar name, returns a plain int.
        /// </summary>
        [DispId(25)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IGADbcad IGAGetDbcocx();
        
        /// <summary>
        /// The object crosses as IDispatch. Any argument must be a COM-visible object or a COM
        /// wrapper that exposes IDispatch, or marshaling fails before the call.
        /// </summary>
        [DispId(26)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAAddObject([MarshalAs(UnmanagedType.IDispatch)] object ObjectClass);
        
        /// <summary>
        /// Same IDispatch marshaling as IGAAddObject. At this level the two differ only in dispatch
        /// id, 26 versus 27, so a wrong id would silently call the other one.
        /// </summary>
        [DispId(27)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAAddObjectDrag([MarshalAs(UnmanagedType.IDispatch)] object ObjectClass);
        
        /// <summary>
        /// ShowDBGroup is a plain int. IGAAddShowDBNameEx (dispatch id 181) takes the same two
        /// values plus an UpdateZCoordsAlways int.
        /// </summary>
        [DispId(28)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAAddShowDBName([MarshalAs(UnmanagedType.BStr)] string ShowBDName, int ShowDBGroup);
        
        /// <summary>
        /// Removal is keyed by the string alone. The group int given when adding is not passed
        /// again.
        /// </summary>
        [DispId(29)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGARemoveShowDBName([MarshalAs(UnmanagedType.BStr)] string ShowDBName);
        
        /// <summary>
        /// Status is a 16-bit short, so wider ints must be cast first. An unchecked cast wraps:
        /// 70000 becomes 4464, because 70000 minus 65536 is 4464.
        /// </summary>
        [DispId(30)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGASetShowDBNameStatus([MarshalAs(UnmanagedType.BStr)] string ShowDBName, short Status);
        
        /// <summary>
        /// Returns a plain int and takes nothing in, so the caller cannot narrow or select what is
        /// reported.
        /// </summary>
        [DispId(31)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAGetOCXArea();
        
        /// <summary>
        /// IGASetActiveFloorEx (dispatch id 179) takes the same FloorID plus UpdateCombo and
        /// ShowWaitDlg ints. IGAGetActiveFloorID (dispatch id 116) reads the ID back.
        /// </summary>
        [DispId(32)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGASetActiveFloor(int FloorID);
        
        /// <summary>
        /// Plugins also cross as IDispatch, so the same COM-visibility requirement applies.
        /// </summary>
        [DispId(33)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAAddPlugin([MarshalAs(UnmanagedType.IDispatch)] object PluginClass);
        
        /// <summary>
        /// Returns void under PreserveSig, so the caller gets no result from this call.
        /// enumIGADlgAction crosses as its integer value, unchecked against the defined members.
        /// </summary>
        [DispId(34)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAShowDlgAction(enumIGADlgAction ShowDlg);
        
        /// <summary>
        /// The zoom request is one enum value crossing as an integer, and nothing is returned.
        /// IGAGetNumZoomUndo (dispatch id 84) is the interface's read-back for zoom-related state.
        /// </summary>
        [DispId(35)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAZoom(enumIGAZoom ZoomType);
        
        /// <summary>
        /// Returns int. IGAGetNumUndo returns a short count and IGASetMaxUndo takes a short limit,
        /// so the undo counts on this interface are 16-bit values.
        /// </summary>
        [DispId(36)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAUndo();
        
        /// <summary>
        /// MaxUndo is a short. An unchecked cast of a larger int wraps, for example 40000 becomes
        /// -25536, so clamp the value to 32767 before casting.
        /// </summary>
        [DispId(37)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetMaxUndo(short MaxUndo);
        
        /// <summary>
        /// The short result should be widened to int before arithmetic. Adding to it as a short
        /// needs an explicit cast back and can wrap past 32767.
        /// </summary>
        [DispId(38)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short IGAGetNumUndo();
        
        /// <summary>
        /// The font crosses as a typed IGAFont interface pointer. The int result is returned
        /// unchecked by any managed code.
        /// </summary>
        [DispId(39)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAAddFont([MarshalAs(UnmanagedType.Interface)] IGAFont FontClass);
        
        /// <summary>
        /// IGAGetNextFontID (dispatch id 109) also takes and returns font IDs as int, so its
        /// results have the type this parameter expects. A null result arrives as a null reference.
        /// </summary>
        [DispId(40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IGAFont IGAGetFont(int FontID);
        
        /// <summary>
        /// EcCmdBar crosses as a typed interface pointer, so the argument must implement that
        /// interface. The call returns nothing to show whether the component accepted it.
        /// </summary>
        [DispId(41)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetCmdBarCtrl([MarshalAs(UnmanagedType.Interface)] EcCmdBar CmdBarClass);
        
        /// <summary>
        /// Same pattern as IGASetCmdBarCtrl, for an EcFloorsCmb interface. Together with the later
        /// layer, colour, line-type and dimension setters, five combo-style controls are handed
        /// over by typed interface.
        /// </summary>
        [DispId(42)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetFloorsCmbCtrl([MarshalAs(UnmanagedType.Interface)] EcFloorsCmb FloorsCmbClass);
        
        /// <summary>
        /// Returns void, while its counterpart IGASelectedFloorChanging (dispatch id 52) returns an
        /// int. Only the Changing form can report a result back to the caller.
        /// </summary>
        [DispId(43)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASelectedFloorChanged(int FloorID);
        
        /// <summary>
        /// FloorActive and FloorVisible are shorts, not bools. C# has no implicit bool-to-short
        /// conversion, so a bool must be converted explicitly before the call.
        /// </summary>
        [DispId(44)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAFloorDataChanged(int FloorID, [MarshalAs(UnmanagedType.BStr)] string FloorName, short FloorActive, short FloorVisible);
        
        /// <summary>
        /// Takes two int IDs, folder item first and item second, and returns nothing. Swapping them
        /// still compiles because both are int.
        /// </summary>
        [DispId(45)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGACmdBarItemClicked(int FolderItemID, int ItemID);
        
        /// <summary>
        /// The four ints after GroupID are left, top, right and bottom, in that order. A rectangle
        /// at Left 10, Top 20 with width 100 and height 25 passes 10, 20, 110, 45.
        /// </summary>
        [DispId(46)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGACmdBarGroupItemClicked(int FolderItemID, int GroupID, int GroupItemLeft, int GroupItemTop, int GroupItemRight, int GroupItemBottom);
        
        /// <summary>
        /// Cancel is passed by reference, so the component can write back a value that vetoes the
        /// folder change. Pass a variable, not a copy, and read it after the call.
        /// </summary>
        [DispId(47)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGACmdBarFolderChanging(int CurFolderItemID, int NewFolderItemID, ref short Cancel);
        
        /// <summary>
        /// Has no Cancel parameter, unlike IGACmdBarFolderChanging. Nothing comes back from this
        /// call, so it cannot veto anything.
        /// </summary>
        [DispId(48)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGACmdBarFolderChanged(int FolderItemID);
        
        /// <summary>
        /// Hands over an EcLayersCmb interface pointer. The call returns void, so a rejected
        /// control cannot be detected here.
        /// </summary>
        [DispId(49)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetLayersCmbCtrl([MarshalAs(UnmanagedType.Interface)] EcLayersCmb LayersCmbClass);
        
        /// <summary>
        /// Layer IDs travel as BSTR in this and the other layer notifications, while IGAGetLayer,
        /// IGAModifyLayer and IGAGetNextLayer take LayerID as int.
        /// </summary>
        [DispId(50)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASelectedLayerChanged([MarshalAs(UnmanagedType.BStr)] string LayerID);
        
        /// <summary>
        /// Six arguments in a fixed order, with strings first and two shorts at the end.
        /// IGALayerDataChanging ends with LayerVisible and LayerEnabled instead of LayerVisible and
        /// LayerActive.
        /// </summary>
        [DispId(51)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGALayerDataChanged([MarshalAs(UnmanagedType.BStr)] string LayerID, [MarshalAs(UnmanagedType.BStr)] string LayerName, int LayerColorIdx, int LayerLType, short LayerVisible, short LayerActive);
        
        /// <summary>
        /// The Changing form returns an int, while IGASelectedFloorChanged returns void.
        /// </summary>
        [DispId(52)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGASelectedFloorChanging(int FloorID);
        
        /// <summary>
        /// Same parameter list as IGAFloorDataChanged, and both return int. The two differ only by
        /// dispatch id, 53 versus 44.
        /// </summary>
        [DispId(53)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAFloorDataChanging(int FloorID, [MarshalAs(UnmanagedType.BStr)] string FloorName, short FloorActive, short FloorVisible);
        
        /// <summary>
        /// NewColor is in/out. The component may replace the colour the caller proposed, so read it
        /// again after the call returns.
        /// </summary>
        [DispId(54)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAChangeLayerColor([MarshalAs(UnmanagedType.BStr)] string LayerID, ref int NewColor);
        
        /// <summary>
        /// LayerColorIdx and LayerLType are ints and are easy to swap by mistake, since both
        /// compile in either position.
        /// </summary>
        [DispId(55)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGALayerDataChanging([MarshalAs(UnmanagedType.BStr)] string LayerID, [MarshalAs(UnmanagedType.BStr)] string LayerName, int LayerColorIdx, int LayerLType, short LayerVisible, short LayerEnabled);
        
        /// <summary>
        /// Takes the layer ID as a BSTR, matching IGASelectedLayerChanged. It returns an int, while
        /// the Changed form returns nothing.
        /// </summary>
        [DispId(56)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGASelectedLayerChanging([MarshalAs(UnmanagedType.BStr)] string LayerID);
        
        /// <summary>
        /// Colour combo control handed over as a typed EcColorsCmb interface pointer.
        /// </summary>
        [DispId(57)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetColorsCmbCtrl([MarshalAs(UnmanagedType.Interface)] EcColorsCmb ColorsCmbClass);
        
        /// <summary>
        /// ColorIdx is an int index, while IGAGetColor names its parameter ColorNum. The signatures
        /// themselves do not tie these two numberings together.
        /// </summary>
        [DispId(58)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGASelectedColorChanging(int ColorIdx);
        
        /// <summary>
        /// Void counterpart of IGASelectedColorChanging, with the same single int argument.
        /// </summary>
        [DispId(59)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASelectedColorChanged(int ColorIdx);
        
        /// <summary>
        /// Line-type combo control, passed the same way as the other combo setters.
        /// </summary>
        [DispId(60)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetLTypesCmbCtrl([MarshalAs(UnmanagedType.Interface)] EcLTypesCmb LTypesCmbClass);
        
        /// <summary>
        /// Changing form for line types: it returns an int, and LTypeIdx is a 32-bit index.
        /// </summary>
        [DispId(61)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGASelectedLTypeChanging(int LTypeIdx);
        
        /// <summary>
        /// Void notification that pairs with IGASelectedLTypeChanging. It takes the same index.
        /// </summary>
        [DispId(62)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASelectedLTypeChanged(int LTypeIdx);
        
        /// <summary>
        /// Dimension combo control, handed over as a typed EcLDimsCmb interface pointer.
        /// </summary>
        [DispId(63)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetLDimsCmbCtrl([MarshalAs(UnmanagedType.Interface)] EcLDimsCmb LDimsCmbClass);
        
        /// <summary>
        /// Follows the same Changing pattern as the colour and line-type methods, with an int
        /// result.
        /// </summary>
        [DispId(64)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGASelectedLDimChanging(int LDimIdx);
        
        /// <summary>
        /// Completes the dimension pair. It returns nothing, so only the Changing call above
        /// reports a result.
        /// </summary>
        [DispId(65)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASelectedLDimChanged(int LDimIdx);
        
        /// <summary>
        /// Returns a colour index as int. IGAGetLayerDataFromGroupType also reports colour as an
        /// int through pColor.
        /// </summary>
        [DispId(66)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAGetDefNTTColorIdx();
        
        /// <summary>
        /// Line-type counterpart of IGAGetDefNTTColorIdx, also returned as a plain int.
        /// </summary>
        [DispId(67)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAGetDefNTTLType();
        
        /// <summary>
        /// Unlike the other control setters, the status bar crosses as IDispatch rather than as a
        /// typed interface. Any COM-visible object that exposes IDispatch is accepted at the
        /// boundary.
        /// </summary>
        [DispId(68)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetStatusBarCtrl([MarshalAs(UnmanagedType.IDispatch)] object StatusBarClass);
        
        /// <summary>
        /// The five SBItem mouse methods share the parameter order: item ID, then X, then Y, all
        /// ints. None of them returns a value.
        /// </summary>
        [DispId(69)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASBItemLButtonDblClk(int SBItemID, int ScreenMouseX, int ScreenMouseY);
        
        /// <summary>
        /// Same three-int layout as IGASBItemLButtonDblClk. The button and transition are chosen by
        /// which method is called, not by a parameter.
        /// </summary>
        [DispId(70)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASBItemLButtonDown(int SBItemID, int ScreenMouseX, int ScreenMouseY);
        
        /// <summary>
        /// Left-button release for a status-bar item, using the same item ID and coordinate ints.
        /// </summary>
        [DispId(71)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASBItemLButtonUp(int SBItemID, int ScreenMouseX, int ScreenMouseY);
        
        /// <summary>
        /// Right-button press, with the same signature as the left-button methods.
        /// </summary>
        [DispId(72)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASBItemRButtonDown(int SBItemID, int ScreenMouseX, int ScreenMouseY);
        
        /// <summary>
        /// Right-button release, which completes the five mouse notifications.
        /// </summary>
        [DispId(73)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASBItemRButtonUp(int SBItemID, int ScreenMouseX, int ScreenMouseY);
        
        /// <summary>
        /// Takes no arguments and returns nothing, so it carries no information beyond the fact of
        /// the call.
        /// </summary>
        [DispId(74)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAFloorComboListClosed();

        /// <summary>
        /// Layer-combo counterpart of IGAFloorComboListClosed.
        /// </summary>
        [DispId(75)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGALayersComboListClosed();
        
        /// <summary>
        /// Colour-combo counterpart, also without arguments.
        /// </summary>
        [DispId(76)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAColorsComboListClosed();
        
        /// <summary>
        /// Line-type combo counterpart.
        /// </summary>
        [DispId(77)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGALTypesComboListClosed();
        
        /// <summary>
        /// Dimension combo counterpart. It is the last of the five list-closed notifications.
        /// </summary>
        [DispId(78)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGALDimsComboListClosed();
        
        /// <summary>
        /// Void and argument-free, so the caller cannot learn from this call whether focus moved.
        /// </summary>
        [DispId(79)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetDBCFocus();
        
        /// <summary>
        /// The returned count is what IGAGetAllFloorsID needs for sizing. For example, a result of
        /// 4 means allocating int[4] and passing ref ids[0].
        /// </summary>
        [DispId(80)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAGetNumFloors();
        
        /// <summary>
        /// Acts on the component's current selection, which the caller does not pass in. The
        /// enumIGARetVal result is the outcome report.
        /// </summary>
        [DispId(81)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGARetVal IGACopySelectedNTT();
        
        /// <summary>
        /// Pairs with the copy and cut methods. IGAIsSomethingCopied (dispatch id 91) returns an
        /// enumIGAStatus that can be read before calling this.
        /// </summary>
        [DispId(82)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGARetVal IGAPasteCopiedNTT();
        
        /// <summary>
        /// Returns the same enumIGAView type that IGASet3DViewMode takes, so a value read here can
        /// be passed back there.
        /// </summary>
        [DispId(83)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGAView IGAGetActive3DView();
        
        /// <summary>
        /// Returns an int count, while IGAGetNumUndo returns a short.
        /// </summary>
        [DispId(84)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAGetNumZoomUndo();
        
        /// <summary>
        /// Like the copy and delete methods, this takes no arguments and reports through
        /// enumIGARetVal.
        /// </summary>
        [DispId(85)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGARetVal IGACutSelectedNTT();
        
        /// <summary>
        /// IGACanDeleteSelection (dispatch id 137) returns an enumIGAStatus that can be checked
        /// before this call.
        /// </summary>
        [DispId(86)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGARetVal IGADeleteSelectedNTT();
        
        /// <summary>
        /// Starts from the component's state only, with no parameters, and reports through
        /// enumIGARetVal.
        /// </summary>
        [DispId(87)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGARetVal IGAMeasureDist();
        
        /// <summary>
        /// Same argument-free form as IGAMeasureDist.
        /// </summary>
        [DispId(88)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGARetVal IGAMeasurePath();
        
        /// <summary>
        /// Completes the three measure methods, which share one signature shape.
        /// </summary>
        [DispId(89)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGARetVal IGAMeasureArea();
        
        /// <summary>
        /// Returns enumIGAStatus rather than bool, so compare it against the enum's members instead
        /// of testing for non-zero.
        /// </summary>
        [DispId(90)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGAStatus IGAIsSomethingSelected();
        
        /// <summary>
        /// Same enumIGAStatus result form as IGAIsSomethingSelected.
        /// </summary>
        [DispId(91)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGAStatus IGAIsSomethingCopied();
        
        /// <summary>
        /// Returns a 32-bit int. Any pointer-sized value the component reports here is limited to
        /// 32 bits by this signature.
        /// </summary>
        [DispId(92)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAGetIGAAreaWnd();
        
        /// <summary>
        /// Both flags are ints. IGAStopCurrentActionEx (dispatch id 158) takes the same two plus
        /// SendStopMsg.
        /// </summary>
        [DispId(93)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAStopCurrentAction(int withOk, int LButtonDown);
        
        /// <summary>
        /// lPaintListener and DbcDC are 32-bit ints, so a pointer-sized value passed in loses its
        /// upper half. For example, an unchecked (int)0x100000010L becomes 16.
        /// </summary>
        [DispId(94)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAPrePaintListener(int lPaintListener, int DbcDC);
        
        /// <summary>
        /// Same two-int layout and the same 32-bit limit as IGAPrePaintListener.
        /// </summary>
        [DispId(95)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAPostPaintListener(int lPaintListener, int DbcDC);
        
        /// <summary>
        /// nFlags comes first, then pointX and pointY, all ints. Putting a coordinate first still
        /// compiles.
        /// </summary>
        [DispId(96)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAMouseListenerMouseMove(int nFlags, int pointX, int pointY);
        
        /// <summary>
        /// hMenu is an int, with the same 32-bit narrowing as the paint listener values.
        /// IGAContextMenuOpeningEx (dispatch id 221) adds CanChangeFloor.
        /// </summary>
        [DispId(97)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAContextMenuOpening(int hMenu);
        
        /// <summary>
        /// x and y are doubles here, while the mouse and status-bar methods pass int coordinates.
        /// </summary>
        [DispId(98)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAContextMenuItemChosen(int MenuItemID, double x, double y);
        
        /// <summary>
        /// Only the address of a single double crosses. To hand over several coordinates, pass the
        /// first element of an array so the values sit contiguously in memory for the duration of
        /// the call.
        /// </summary>
        [DispId(99)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAVerticalModeChanged(int VerticalMode,
                                                          ref double pPointCoords);
        
        /// <summary>
        /// IGACloseFloorDB (dispatch id 147) takes the same FloorID and also returns an int.
        /// </summary>
        [DispId(100)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAOpenFloorDB(int FloorID);
        
        /// <summary>
        /// Active is an int flag, and the int result is returned unchecked by managed code.
        /// </summary>
        [DispId(101)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGASetActiveFloorDBStatus(int Active);
        
        /// <summary>
        /// Takes one double. IGAChangeFloorUCS_ZEx (dispatch id 111) adds two short flags.
        /// </summary>
        [DispId(102)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAChangeFloorUCS_Z(double NewUCS_Z);
        
        /// <summary>
        /// The selected object crosses as IDispatch, so it must be COM-visible or a COM wrapper
        /// exposing IDispatch.
        /// </summary>
        [DispId(103)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAAddSelectedNTT([MarshalAs(UnmanagedType.IDispatch)]
                                                    object SelectedNTTClass);
        
        /// <summary>
        /// Takes no arguments. IGARemoveSelectedNTTEx (dispatch id 227) adds an updateAlso int.
        /// </summary>
        [DispId(104)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGARemoveSelectedNTT();
        
        /// <summary>
        /// Void with no arguments, so any failure is not visible to the caller through this call.
        /// </summary>
        [DispId(105)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAReloadDBCFloorDrawings();
        
        /// <summary>
        /// Same single-double address rule as IGAVerticalModeChanged. The point is written by the
        /// component through the pointer.
        /// </summary>
        [DispId(106)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASaveFirstClickPoint(ref double pPtCoords);
        
        /// <summary>
        /// The component writes through this pointer. The managed variable or array behind it must
        /// be large enough for what is read back.
        /// </summary>
        [DispId(107)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAReadFirstClickPoint(ref double pPtCoords);
        
        /// <summary>
        /// pFloorIDs is the start of a block of NumFloors ints. The caller must pass the first
        /// element of an array holding at least NumFloors IDs. A count of 0 passes no IDs.
        /// </summary>
        [DispId(108)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGASaveUndo(ref int pFloorIDs,
                                              int NumFloors);
        
        /// <summary>
        /// Takes one font ID and returns another as an int. This signature defines no end value, so
        /// a loop over it needs the component's convention for stopping.
        /// </summary>
        [DispId(109)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAGetNextFontID(int PrecFontID);
        
        /// <summary>
        /// No inputs and no result. It acts only on state the component already holds.
        /// </summary>
        [DispId(110)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGARecalcSelectedNTT();
        
        /// <summary>
        /// The two extra flags are shorts, while most flags on this interface are ints, so ints
        /// must be cast to short for them.
        /// </summary>
        [DispId(111)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAChangeFloorUCS_ZEx(double NewUCS_Z, 
                                                        short bGrigliaSegue, 
                                                        short bSfondoSegue);
        
        /// <summary>
        /// LayerDESCR is an in/out BSTR. The component may free the string passed in and return a
        /// new one, so the managed string variable is replaced after the call.
        /// </summary>
        [DispId(112)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAGetLayerFromGroupType(int ObjGroupType, 
                                                            [MarshalAs(UnmanagedType.BStr)] ref string LayerDESCR);
        
        /// <summary>
        /// The point crosses as the address of its first coordinate, so pass the first element of a
        /// coordinate array.
        /// </summary>
        [DispId(113)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAPointIsInsideActiveFloorVolume(ref double pointCoords);
        
        /// <summary>
        /// Same single-address rule as the volume test. The strict variants, dispatch ids 183 and
        /// 184, take the same ref double.
        /// </summary>
        [DispId(114)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAPointIsInsideActiveFloorSurface(ref double pointCoords);
        
        /// <summary>
        /// CursorID is a plain int, and nothing is returned.
        /// </summary>
        [DispId(115)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetIGACursor(int CursorID);
        
        /// <summary>
        /// Returns the active floor as an int. This is the ID that IGASetActiveFloor and
        /// IGASetActiveFloorEx take.
        /// </summary>
        [DispId(116)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAGetActiveFloorID();

        /// <summary>
        /// No buffer length crosses the boundary. pNumFloors comes back holding the count written,
        /// and the array behind pFloorsID must already be large enough for every ID the component
        /// writes.
        /// </summary>
        [DispId(117)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAGetFloorsIDAbove(int CurFloorID, 
                                                       ref int pNumFloors, 
                                                       ref int pFloorsID);
        
        /// <summary>
        /// Same buffer rule as IGAGetFloorsIDAbove. Size the array for the largest possible result
        /// before calling.
        /// </summary>
        [DispId(118)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAGetFloorsIDUnder(int CurFloorID,
                                                       ref int pNumFloors,
                                                       ref int pFloorsID);
        
        /// <summary>
        /// The array behind pFloorsID must hold every floor ID. IGAGetNumFloors gives the count to
        /// size it from before the call.
        /// </summary>
        [DispId(119)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAGetAllFloorsID(ref int pNumFloors,
                                                     ref int pFloorsID);
        
        /// <summary>
        /// Returns an int, not the IGADbcad interface that IGAGetDbcocx returns, despite the
        /// similar names.
        /// </summary>
        [DispId(120)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAGetDbcad();
        
        /// <summary>
        /// Returns an int rather than bool, so treat it as a value to compare, not as a checked
        /// true or false.
        /// </summary>
        [DispId(121)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAEscapeSavesAction();
        
        /// <summary>
        /// Int result. Code that needs a bool must compare it itself, for example against zero.
        /// </summary>
        [DispId(122)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAIsWorkModified();
        
        /// <summary>
        /// Setter that matches IGAIsWorkModified. bModified is an int, so a bool must be converted
        /// explicitly.
        /// </summary>
        [DispId(123)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetWorkModified(int bModified);
        
        /// <summary>
        /// hParentWnd follows the same 32-bit narrowing rule as IGAGestFloors.
        /// </summary>
        [DispId(124)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAGestLayers(int hParentWnd);
        
        /// <summary>
        /// Same int window argument and int result as IGAGestLayers.
        /// </summary>
        [DispId(125)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAGestGridSnap(int hParentWnd);
        
        /// <summary>
        /// Completes the Gest methods, which share the single int hParentWnd parameter.
        /// </summary>
        [DispId(126)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAGestOsnap(int hParentWnd);
        
        /// <summary>
        /// Takes nothing and returns an int. IGAEndWorkEx also carries a DiscardChanges flag.
        /// </summary>
        [DispId(127)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGADiscardChanges();
        
        /// <summary>
        /// Void and argument-free.
        /// </summary>
        [DispId(128)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGARefreshDrawArea();
        
        /// <summary>
        /// Returned as an int, not as bool or an enum.
        /// </summary>
        [DispId(129)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAGetOrtho();

        /// <summary>
        /// Returns a double computed by the component from its own state, since the caller passes
        /// nothing in.
        /// </summary>
        [DispId(130)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern double IGAUnitsToMeters();
        
        /// <summary>
        /// Same signature as IGAUnitsToMeters. The two are separate calls, and nothing here ties
        /// their results together.
        /// </summary>
        [DispId(131)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern double IGAMetersToUnits();
        
        /// <summary>
        /// Progress is set per status-bar item. Later IGASetProgressPos and IGAResetProgressState
        /// calls address the same SBItemID.
        /// </summary>
        [DispId(132)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetProgressItem(int SBItemID, 
                                                      int MinProgressValue, 
                                                      int MaxProgressValue, 
                                                      int StartProgressValue,
                                                      [MarshalAs(UnmanagedType.BStr)] string ProgressText);
        
        /// <summary>
        /// Addresses the item set up by IGASetProgressItem. For example, with a range of 0 to 200,
        /// sending 50 marks a quarter of that range.
        /// </summary>
        [DispId(133)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetProgressPos(int SBItemID, 
                                                     int ProgressValue);
        
        /// <summary>
        /// Takes only the item ID, so the range and text given to IGASetProgressItem are not passed
        /// again.
        /// </summary>
        [DispId(134)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAResetProgressState(int SBItemID);
        
        /// <summary>
        /// Property is an in/out BSTR filled by the component. The caller's string is replaced, so
        /// pass the variable that should receive the value.
        /// </summary>
        [DispId(135)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAGetObjProperty(
                                        int PropID, 
                                        [MarshalAs(UnmanagedType.BStr)] 
                                        ref string Property, 
                                        [MarshalAs(UnmanagedType.BStr)] 
                                        string SearchRecord);
        
        /// <summary>
        /// Same PropID and SearchRecord pair as IGAGetObjProperty, but Property is passed in only,
        /// so the caller's string is not changed.
        /// </summary>
        [DispId(136)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetObjProperty(
                                        int PropID, 
                                        [MarshalAs(UnmanagedType.BStr)] 
                                        string Property, 
                                        [MarshalAs(UnmanagedType.BStr)] 
                                        string SearchRecord);
        
        /// <summary>
        /// Returns enumIGAStatus, the same type as the other Is and Can queries that return a
        /// status.
        /// </summary>
        [DispId(137)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGAStatus IGACanDeleteSelection();
        
        /// <summary>
        /// Returns an IGAFloor interface rather than an ID, so each step yields a new wrapper. A
        /// null pointer from the component arrives as null.
        /// </summary>
        [DispId(138)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IGAFloor IGAGetNextFloor(int FloorID);
        
        /// <summary>
        /// Returns a VARIANT_BOOL-marshaled bool, like IGAEndWork and IGAEndWorkEx.
        /// </summary>
        [DispId(139)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool IGACanEndWork();
        
        /// <summary>
        /// DBPath is copied into a BSTR for the call. The int result is returned as produced.
        /// </summary>
        [DispId(140)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAExportFloorData([MarshalAs(UnmanagedType.BStr)] string DBPath);
        
        /// <summary>
        /// pVarValue and pVarValueEx marshal as in/out VARIANTs. Boxed managed values are converted
        /// to VARIANT on entry and back on return, so the objects may come back as different types
        /// or instances.
        /// </summary>
        [DispId(141)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAFirePluginEvent(
                                   int ModuleID, 
                                   int PluginEvtID,
                                   [MarshalAs(UnmanagedType.Struct)] ref object pVarValue,
                                   [MarshalAs(UnmanagedType.Struct)] ref object pVarValueEx,
                                   [MarshalAs(UnmanagedType.IDispatch)] object EvtOwnerObj,
                                   ref int pDataModified);
        
        /// <summary>
        /// A single BSTR argument and no result.
        /// </summary>
        [DispId(142)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetIGAFolderName(
                                [MarshalAs(UnmanagedType.BStr)] string IGAFolderName);
        
        /// <summary>
        /// IGAGetIGAWorkingMode (dispatch id 215) returns the same enum type.
        /// </summary>
        [DispId(143)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetIGAWorkingMode(enumIGAWorkingMode WorkingMode);
        
        /// <summary>
        /// No arguments and no result.
        /// </summary>
        [DispId(144)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAClearDrawArea();
        
        /// <summary>
        /// Show is a short, not a bool, so convert explicitly.
        /// </summary>
        [DispId(145)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAShowDrawArea(short Show);
        
        /// <summary>
        /// Aperture is a short. An unchecked cast from a larger int wraps, as with IGASetMaxUndo.
        /// </summary>
        [DispId(146)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetViewSeekAperture(short Aperture);
        
        /// <summary>
        /// Counterpart of IGAOpenFloorDB, with the same int FloorID.
        /// </summary>
        [DispId(147)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGACloseFloorDB(int FloorID);
        
        /// <summary>
        /// Adds text to the same SBItemID used by IGASetProgressItem. The text is copied into a
        /// BSTR for the call.
        /// </summary>
        [DispId(148)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetProgressItemSubInfo(int SBItemID,
                                                             [MarshalAs(UnmanagedType.BStr)] 
                                                             string ProgressSubInfo);
        
        /// <summary>
        /// Takes nothing and returns an int.
        /// </summary>
        [DispId(149)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAReleasePlugins();
        
        /// <summary>
        /// DiscardChanges is an int flag, not a bool, so 0 and non-zero are the only meaningful
        /// distinction the signature carries.
        /// </summary>
        [DispId(150)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool IGAEndWorkEx(int DiscardChanges);
        
        /// <summary>
        /// IGASendActionMessageEx (dispatch id 156) takes the same string plus MessageType and
        /// ElapseMilliseconds.
        /// </summary>
        [DispId(151)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASendActionMessage([MarshalAs(UnmanagedType.BStr)] 
                                                        string ActionMessage);
        
        /// <summary>
        /// Returns an int, not bool, so compare it explicitly.
        /// </summary>
        [DispId(152)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAFloorExists(int FloorID);
        
        /// <summary>
        /// The returned BSTR becomes a managed string, and the marshaler frees the native copy. A
        /// null BSTR becomes null, so check the result before path operations.
        /// </summary>
        [DispId(153)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string IGAGetAppPath();
        
        /// <summary>
        /// Three strings in the order group, key, value. All are strings, so swapping them
        /// compiles.
        /// </summary>
        [DispId(154)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGASaveUserConfig([MarshalAs(UnmanagedType.BStr)] 
                                                    string ConfigGroup,
                                                    [MarshalAs(UnmanagedType.BStr)] 
                                                    string ConfigKey,
                                                    [MarshalAs(UnmanagedType.BStr)] 
                                                    string ConfigVal);
        
        /// <summary>
        /// Reads using the same group and key pair as IGASaveUserConfig. A null BSTR from the
        /// component comes back as null.
        /// </summary>
        [DispId(155)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string IGAReadUserConfig([MarshalAs(UnmanagedType.BStr)] 
                                                       string ConfigGroup,
                                                       [MarshalAs(UnmanagedType.BStr)] 
                                                       string ConfigKey);
        
        /// <summary>
        /// ElapseMilliseconds is an int, so its largest value is 2147483647 ms, about 24.8 days.
        /// </summary>
        [DispId(156)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASendActionMessageEx([MarshalAs(UnmanagedType.BStr)] 
                                                          string ActionMessage, 
                                                          int MessageType, 
                                                          int ElapseMilliseconds);
        
        /// <summary>
        /// Both ref ints are written by the component as out values alongside the returned int.
        /// </summary>
        [DispId(157)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAGetCurrentAction(ref int pModuleID, ref int pNTTType);
        
        /// <summary>
        /// Adds SendStopMsg to the two flags of IGAStopCurrentAction. All three are ints.
        /// </summary>
        [DispId(158)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAStopCurrentActionEx(int withOk, 
                                                          int LButtonDown, 
                                                          int SendStopMsg);
        
        /// <summary>
        /// pColor and pLineType receive the layer data. The returned int is the only sign of
        /// whether they were filled.
        /// </summary>
        [DispId(159)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAGetLayerDataFromGroupType(int ObjGroupType, 
                                                               ref int pColor, 
                                                               ref int pLineType);
        
        /// <summary>
        /// Its int result has the same type as the ObjGroupType parameter of
        /// IGAGetLayerFromGroupType and IGAGetLayerDataFromGroupType.
        /// </summary>
        [DispId(160)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAGetLayerGroupTypeID(int PluginID, int NTTType);
        
        /// <summary>
        /// Returns an int with no inputs.
        /// </summary>
        [DispId(161)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAPrintDrawing();
        
        /// <summary>
        /// Two BSTR arguments, the folder first and ShowDBSToAdd second.
        /// </summary>
        [DispId(162)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAExportDXFPlants([MarshalAs(UnmanagedType.BStr)] 
                                                     string PlantsFolder, 
                                                     [MarshalAs(UnmanagedType.BStr)] 
                                                     string ShowDBSToAdd);
        
        /// <summary>
        /// Same two-string shape as IGAExportDXFPlants, with a file name first.
        /// </summary>
        [DispId(163)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAExportDXFAsson([MarshalAs(UnmanagedType.BStr)] 
                                                    string AssonFileName, 
                                                    [MarshalAs(UnmanagedType.BStr)] 
                                                    string ShowDBSToAdd);
        
        /// <summary>
        /// A single BSTR argument and no result.
        /// </summary>
        [DispId(164)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetHelpFilePath([MarshalAs(UnmanagedType.BStr)] 
                                                      string HelpFilePath);
        
        /// <summary>
        /// NTTDBCArea and Importance are both ints, and the two strings sit at positions three and
        /// five. Mixing up same-typed arguments compiles without warning.
        /// </summary>
        [DispId(165)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAAddAnalysisError(int PluginID, 
                                                      int NTTType, 
                                                      [MarshalAs(UnmanagedType.BStr)] 
                                                      string NTTDBCId,
                                                      int NTTDBCArea,
                                                      [MarshalAs(UnmanagedType.BStr)] 
                                                      string ErrorDescr,
                                                      int Importance);
        
        /// <summary>
        /// Takes one plugin ID. IGAExportPluginsNTTData takes none.
        /// </summary>
        [DispId(166)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAExportPluginNTTData(int PluginID);
        
        /// <summary>
        /// Argument-free counterpart of IGAExportPluginNTTData.
        /// </summary>
        [DispId(167)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAExportPluginsNTTData();
        
        /// <summary>
        /// Returns int, while IGASet3DViewMode returns enumIGARetVal, so results from the two are
        /// not checked the same way.
        /// </summary>
        [DispId(168)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGASet3DViewModeEx(enumIGAStatus Enable, 
                                                     enumIGAView ViewType, 
                                                     enumIGAStatus RestoreEditor);
        
        /// <summary>
        /// ReadOnly is an int flag, and nothing is returned.
        /// </summary>
        [DispId(169)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetReadOnly(int ReadOnly);
        
        /// <summary>
        /// Area is a plain int. IGARemoveFloorSearchArea takes the same value.
        /// </summary>
        [DispId(170)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAAddFloorSearchArea(int Area);
        
        /// <summary>
        /// Removal by the same int Area used when adding.
        /// </summary>
        [DispId(171)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGARemoveFloorSearchArea(int Area);
        
        /// <summary>
        /// Takes no arguments, unlike the add and remove methods.
        /// </summary>
        [DispId(172)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAResetFloorSearchAreas();
        
        /// <summary>
        /// ResetSelectedNTT is an int flag.
        /// </summary>
        [DispId(173)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGACancelSelection(int ResetSelectedNTT);
        
        /// <summary>
        /// Takes a double and returns an int. IGAGetViewCoordZMultiplier reads the double back.
        /// </summary>
        [DispId(174)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGASetViewCoordZMultiplier(double ZCoordMultiplier);

        /// <summary>
        /// Returns the multiplier as a double.
        /// </summary>
        [DispId(175)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern double IGAGetViewCoordZMultiplier();
        
        /// <summary>
        /// Takes nothing and returns an int.
        /// </summary>
        [DispId(176)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAChooseViewCoordZMultiplier();
        
        /// <summary>
        /// ApplyZFactor is an int flag. The bool result is marshaled like IGAOpenWork's.
        /// </summary>
        [DispId(177)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool IGAOpenWorkEx(int ApplyZFactor);
        
        /// <summary>
        /// Status is an int, unlike the enum statuses used elsewhere.
        /// </summary>
        [DispId(178)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGASetFloorsStatus(int Status);
        
        /// <summary>
        /// UpdateCombo and ShowWaitDlg are int flags that follow FloorID, and all three can be
        /// swapped without a compile error.
        /// </summary>
        [DispId(179)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGASetActiveFloorEx(int FloorID, 
                                                      int UpdateCombo, 
                                                      int ShowWaitDlg);
        
        /// <summary>
        /// IGASaveStateForUNDOEx (dispatch id 223) adds SilentMode.
        /// </summary>
        [DispId(180)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGASaveStateForUNDO();
        
        /// <summary>
        /// Adds UpdateZCoordsAlways to IGAAddShowDBName's two arguments.
        /// </summary>
        [DispId(181)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAAddShowDBNameEx([MarshalAs(UnmanagedType.BStr)] 
                                                     string ShowBDName, 
                                                     int ShowDBGroup, 
                                                     int UpdateZCoordsAlways);

        /// <summary>
        /// Takes an int LayerID, matching IGAGetLayer. A null pointer returns as null.
        /// </summary>
        [DispId(182)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IGALayer IGAGetNextLayer(int LayerID);
        
        /// <summary>
        /// Same single-address rule as IGAPointIsInsideActiveFloorVolume.
        /// </summary>
        [DispId(183)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAPointIsStrictlyInsideActiveFloorVolume(ref double pointCoords);
        
        /// <summary>
        /// Surface form of the strict test, with the same ref double address.
        /// </summary>
        [DispId(184)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAPointIsStrictlyInsideActiveFloorSurface(ref double pointCoords);
        
        /// <summary>
        /// TopicID crosses as its enum integer, and TopicValue is copied into a BSTR.
        /// </summary>
        [DispId(185)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGASetHelpTopic(enumHelpTopic TopicID, [MarshalAs(UnmanagedType.BStr)] string TopicValue);
        
        /// <summary>
        /// Mode is an int and Message a BSTR. Nothing is returned.
        /// </summary>
        [DispId(186)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetWaitMode(int Mode, [MarshalAs(UnmanagedType.BStr)] string Message);
        
        /// <summary>
        /// Void and argument-free.
        /// </summary>
        [DispId(187)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAReloadFloorsBkDrawings();

        /// <summary>
        /// OnOff is an enumIGAStatus value, not a bool.
        /// </summary>
        [DispId(188)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAShowOverview(enumIGAStatus OnOff);
        
        /// <summary>
        /// ShowMode crosses as its enum integer.
        /// </summary>
        [DispId(189)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetShowMode(enumIGAShowMode ShowMode);
        
        /// <summary>
        /// ForceReload is an int flag. Visibility crosses as its enum integer.
        /// </summary>
        [DispId(190)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGASetFloorVisibility(
                                                int FloorID, 
                                                enumIGAFloorVisibility Visibility, 
                                                int ForceReload);
        
        /// <summary>
        /// Returns the same enum type that IGASetFloorVisibility takes.
        /// </summary>
        [DispId(191)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGAFloorVisibility IGAGetFloorVisibility(int FloorID);
        
        /// <summary>
        /// CanDuplicate is an int flag.
        /// </summary>
        [DispId(192)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetCanDuplicateFloorNTTs(int CanDuplicate);
        
        /// <summary>
        /// Visibility is an enumIGAStatus value.
        /// </summary>
        [DispId(193)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetFloatingWindowsVisibility(
                                                enumIGAStatus Visibility);
        
        /// <summary>
        /// IGAGetSecondaryIGAWndStatus reports back the same two enum types.
        /// </summary>
        [DispId(194)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAShowSecondaryIGAWnd(
                                        enumIGAStatus Visibility, 
                                        enumIGADockOption dockSide);
        
        /// <summary>
        /// Returns enumIGAStatus with no inputs.
        /// </summary>
        [DispId(195)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGAStatus IGAGetAcadOrbiterVisibility();
        
        /// <summary>
        /// Both enum parameters are outputs written through the references. Their initial values
        /// are only what the caller passes in.
        /// </summary>
        [DispId(196)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAGetSecondaryIGAWndStatus(
                                                ref enumIGAStatus Visibility, 
                                                ref enumIGADockOption dockSide);
        
        /// <summary>
        /// Returns a 32-bit int, with the same width limit as IGAGetIGAAreaWnd.
        /// </summary>
        [DispId(197)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAGetActiveIGAWnd();
        
        /// <summary>
        /// DBC_IDX is an int. A null pointer from the component arrives as null.
        /// </summary>
        [DispId(198)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IGADbcad IGAGetDbcocxEx(int DBC_IDX);
        
        /// <summary>
        /// IGAGetPropertiesWndStatus reads back the same two enum types.
        /// </summary>
        [DispId(199)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAShowPropertiesWnd(
                                        enumIGAStatus Visibility, 
                                        enumIGADockOption dockSide);
        
        /// <summary>
        /// Outputs written through the references, as in IGAGetSecondaryIGAWndStatus.
        /// </summary>
        [DispId(200)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAGetPropertiesWndStatus(
                                                ref enumIGAStatus Visibility, 
                                                ref enumIGADockOption dockSide);
        
        /// <summary>
        /// NumColors crosses as its enum integer.
        /// </summary>
        [DispId(201)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetNumColors(
                                        enumIGANumColors NumColors);
        
        /// <summary>
        /// Returns the enum type that IGASetNumColors takes.
        /// </summary>
        [DispId(202)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGANumColors IGAGetNumColors();
        
        /// <summary>
        /// EditMode crosses as its enum integer.
        /// </summary>
        [DispId(203)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetNTTEditMode(enumIGANTTEditMode EditMode);

        /// <summary>
        /// Getter that matches IGASetNTTEditMode.
        /// </summary>
        [DispId(204)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGANTTEditMode IGAGetNTTEditMode();
        
        /// <summary>
        /// Paired by name with IGAPostModalDialog. Nothing in the signatures enforces matching
        /// calls.
        /// </summary>
        [DispId(205)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAPreModalDialog();
        
        /// <summary>
        /// Void and argument-free, like IGAPreModalDialog.
        /// </summary>
        [DispId(206)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAPostModalDialog();
        
        /// <summary>
        /// Visible is an int, not bool.
        /// </summary>
        [DispId(207)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAIsParentWndVisible(int Visible);
        
        /// <summary>
        /// Id is an in/out BSTR that receives the ID at position NTTPos. Use IGAGetNumSelectedNTTs
        /// to bound NTTPos.
        /// </summary>
        [DispId(208)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAGetSelectedNTTID(int NTTPos, [MarshalAs(UnmanagedType.BStr)] ref string Id);

        /// <summary>
        /// For example, a result of 3 gives three positions for IGAGetSelectedNTTID. Whether they
        /// run 0 to 2 or 1 to 3 is not fixed by this signature.
        /// </summary>
        [DispId(209)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAGetNumSelectedNTTs();
        
        /// <summary>
        /// A null BSTR from the component comes back as a null string.
        /// </summary>
        [DispId(210)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string IGAGetIGADirPath();
        
        /// <summary>
        /// bReopen is an int flag.
        /// </summary>
        [DispId(211)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGASaveAllUndo(int bReopen);
        
        /// <summary>
        /// SubfolderName is copied into a BSTR.
        /// </summary>
        [DispId(212)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGAAddUndoFolder([MarshalAs(UnmanagedType.BStr)] 
                                                   string SubfolderName);
        
        /// <summary>
        /// Void and argument-free.
        /// </summary>
        [DispId(213)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAReloadDBCFloorOsnaps();
        
        /// <summary>
        /// RepaintFlag is an enumIGAStatus value, and RepaintImmediately is an int.
        /// </summary>
        [DispId(214)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetRepaintFlag(enumIGAStatus RepaintFlag, 
                                                     int RepaintImmediately);
        
        /// <summary>
        /// Returns the enum type that IGASetIGAWorkingMode takes.
        /// </summary>
        [DispId(215)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGAWorkingMode IGAGetIGAWorkingMode();
        
        /// <summary>
        /// LangCode is copied into a BSTR.
        /// </summary>
        [DispId(216)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetLanguageCode([MarshalAs(UnmanagedType.BStr)] 
                                                      string LangCode);
        
        /// <summary>
        /// Uses the same PropID and SearchRecord pair as the get and set property methods.
        /// </summary>
        [DispId(217)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGADelObjProperty(int PropID, 
                                                     [MarshalAs(UnmanagedType.BStr)] 
                                                     string SearchRecord);

        /// <summary>
        /// Same in/out BSTR rule for Property as IGAGetObjProperty. SearchSections is passed in
        /// only.
        /// </summary>
        [DispId(218)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAGetObjPropertyEx(
                                        int PropID, 
                                        [MarshalAs(UnmanagedType.BStr)] 
                                        ref string Property, 
                                        [MarshalAs(UnmanagedType.BStr)] 
                                        string SearchRecord,
                                        [MarshalAs(UnmanagedType.BStr)] 
                                        string SearchSections);
        
        /// <summary>
        /// Property is in only. lCreateIfNew is an int flag that IGASetObjProperty does not have.
        /// </summary>
        [DispId(219)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetObjPropertyEx(
                                        int PropID, 
                                        [MarshalAs(UnmanagedType.BStr)] 
                                        string Property, 
                                        [MarshalAs(UnmanagedType.BStr)] 
                                        string SearchRecord,
                                        int lCreateIfNew);
        
        /// <summary>
        /// ShowMode is an int here, while IGASetShowMode takes an enum.
        /// </summary>
        [DispId(220)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAShowGuidelineSettings(int ShowMode);
        
        /// <summary>
        /// Adds CanChangeFloor to IGAContextMenuOpening's hMenu.
        /// </summary>
        [DispId(221)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAContextMenuOpeningEx(int hMenu, int CanChangeFloor);
        
        /// <summary>
        /// Void and argument-free.
        /// </summary>
        [DispId(222)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAReloadLayersCombo();
        
        /// <summary>
        /// SilentMode is an int flag.
        /// </summary>
        [DispId(223)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int IGASaveStateForUNDOEx(int SilentMode);
        
        /// <summary>
        /// withOk is an int, as in IGAStopCurrentAction.
        /// </summary>
        [DispId(224)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAForceStopWaitingAction(int withOk);
        
        /// <summary>
        /// Same PropID and SearchRecord pair, with no Property string.
        /// </summary>
        [DispId(225)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAFoundObjProperty(int PropID, 
                                     [MarshalAs(UnmanagedType.BStr)] 
                                     string SearchRecord);

        /// <summary>
        /// No inputs and no result.
        /// </summary>
        [DispId(226)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAUpdatePropertiesGrid();
        
        /// <summary>
        /// updateAlso is an int flag.
        /// </summary>
        [DispId(227)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGARemoveSelectedNTTEx(int updateAlso);
        
        /// <summary>
        /// The coordinates cross as the address of the first double, as in IGASaveFirstClickPoint.
        /// </summary>
        [DispId(228)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASaveFirstClickPointEx(ref double pPtCoords, 
                                                            int DragAllowedDirections);
        
        /// <summary>
        /// The component writes both the point and pDragAllowedDirections through the references
        /// passed in.
        /// </summary>
        [DispId(229)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGAReadFirstClickPointEx(ref double pPtCoords, 
                                                            ref int pDragAllowedDirections);
        
        /// <summary>
        /// selectMode is a plain int.
        /// </summary>
        [DispId(230)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetSelectAreas(int selectMode);
        
        /// <summary>
        /// Mode crosses as its enum integer.
        /// </summary>
        [DispId(231)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void IGASetDatabaseMode(enumIGADatabaseMode Mode);
        
        /// <summary>
        /// Returns the enum type that IGASetDatabaseMode takes.
        /// </summary>
        [DispId(232)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern enumIGADatabaseMode IGAGetDatabaseMode();
    }
}
