/*
 * Declares managed bindings for a COM component: one event sink class and two creatable COM
 * control classes. The sink is the object the COM side calls back into for floor-combo events.
 * Each of its callbacks checks its own delegate field and invokes it only when one has been set,
 * so events nobody subscribed to end without effect. The two control classes keep no managed
 * state: every member is an extern declaration whose call the runtime forwards to the underlying
 * COM object under that member's DispId. No order of calls between members is checked on the
 * managed side; any rule of that kind lives in the COM object.
 */
namespace ObriMex {
    
    
    /// <summary>
    /// With ClassInterfaceType.None no class interface is produced, so COM reaches an instance only
    /// through _DEcFloorsCmbEvents, whose five methods this class implements. FHidden marks the
    /// type as hidden in the type library. The constructor is internal, so only code in this
    /// assembly can create a sink.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class _DEcFloorsCmbEvents_SinkHelper : _DEcFloorsCmbEvents {
        /// <summary>
        /// Each of the five public delegate fields belongs to exactly one callback below and is
        /// read only there. Because they are plain fields, assigning one replaces any handler
        /// already stored. Combining delegates with += makes every combined handler run, in order,
        /// when the callback fires.
        /// </summary>
        public _DEcFloorsCmbEvents_SelectedFloorChangedEventHandler m_SelectedFloorChangedDelegate;
        
        public _DEcFloorsCmbEvents_FloorPropertiesChangedEventHandler m_FloorPropertiesChangedDelegate;
        
        public _DEcFloorsCmbEvents_SelectedFloorChangingEventHandler m_SelectedFloorChangingDelegate;
        
        public _DEcFloorsCmbEvents_FloorPropertiesChangingEventHandler m_FloorPropertiesChangingDelegate;
        
        public _DEcFloorsCmbEvents_FloorComboListClosedEventHandler m_FloorComboListClosedDelegate;
        
        /// <summary>
        /// Set to zero by the constructor; no method of this class reads or changes it.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Passes the single argument through unchanged. If no handler is set, the call returns
        /// without doing anything and the value is dropped.
        /// </summary>
        public void SelectedFloorChanged(int a) {
            if ((m_SelectedFloorChangedDelegate != null)) {
                m_SelectedFloorChangedDelegate(a);
                return;
            }
        }
        
        /// <summary>
        /// Forwards all four arguments in the order received. The string is handed on as it
        /// arrived, so a handler should be ready for it to be null or empty.
        /// </summary>
        public void FloorPropertiesChanged(int a, string b, short c, short d) {
            if ((m_FloorPropertiesChangedDelegate != null)) {
                m_FloorPropertiesChangedDelegate(a, b, c, d);
                return;
            }
        }
        
        /// <summary>
        /// The handler receives b by reference, so any value it stores in b flows back through this
        /// method to the COM caller. When no handler is set, b goes back holding the value it came
        /// in with, so the caller sees its own input again.
        /// </summary>
        public void SelectedFloorChanging(int a, ref short b) {
            if ((m_SelectedFloorChangingDelegate != null)) {
                m_SelectedFloorChangingDelegate(a, ref b);
                return;
            }
        }
        
        /// <summary>
        /// Same pattern as SelectedFloorChanging: the first four arguments are passed by value and
        /// e by reference. A handler's write to e is therefore the only result this callback can
        /// return to the COM side; with no handler, e is returned as received.
        /// </summary>
        public void FloorPropertiesChanging(int a, string b, short c, short d, ref short e) {
            if ((m_FloorPropertiesChangingDelegate != null)) {
                m_FloorPropertiesChangingDelegate(a, b, c, d, ref e);
                return;
            }
        }
        
        /// <summary>
        /// Takes no arguments, so the only thing a handler learns is that the callback happened.
        /// </summary>
        public void FloorComboListClosed() {
            if ((m_FloorComboListClosedDelegate != null)) {
                m_FloorComboListClosedDelegate();
                return;
            }
        }
        
        /// <summary>
        /// The explicit assignments match the defaults that fields get anyway. A new sink therefore
        /// starts with a zero cookie and every event unsubscribed, and stays that way until its
        /// delegate fields are set.
        /// </summary>
        internal _DEcFloorsCmbEvents_SinkHelper() {
            m_dwCookie = 0;
            m_SelectedFloorChangedDelegate = null;
            m_FloorPropertiesChangedDelegate = null;
            m_SelectedFloorChangingDelegate = null;
            m_FloorPropertiesChangingDelegate = null;
            m_FloorComboListClosedDelegate = null;
        }
    }
    
    /// <summary>
    /// Because the class is ComImport with a Guid, constructing it with new asks COM to create the
    /// object registered under that class identifier, and each extern member calls into that
    /// object. ComSourceInterfaces lists _DEcCmdBarEvents as the object's event source; the list
    /// string ends with two null characters. FCanCreate and FControl mark the coclass as creatable
    /// and as a control in the type library.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("ObriMex._DEcCmdBarEvents\0\0")]
    [System.Runtime.InteropServices.GuidAttribute("C9718100-14D9-4121-A519-89CF4F6F22F6")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class EcCmdBarClass : _DEcCmdBar, EcCmdBar, _DEcCmdBarEvents_Event {
        
        /// <summary>
        /// InternalCall with no C# body means the runtime supplies the call. DispId 1 is the
        /// dispatch identifier used to reach the COM member, so the numbers here must match the
        /// object's type library. Renumbering them would send calls to the wrong member.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void CreateFolderImages(int FolderItemID, short ImgWidth, int BackColor);
        
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void AddFolderImage(int FolderItemID, int HIcon);
        
        /// <summary>
        /// FolderName is marshalled as a BSTR, the COM string type; every string parameter in both
        /// control classes is marked the same way. The int result comes straight from the COM
        /// object and is not interpreted here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int AddItemsFolder([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FolderName, int FolderItemID, short IGAFolder);
        
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetBackColors(int StartColor, int EndColor);
        
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetBackCaption([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Caption);
        
        /// <summary>
        /// Arguments are marshalled exactly as declared: ItemIndex and ItemImgPos cross as 16-bit
        /// values, while ItemDisImgPos and the ids cross as 32-bit values. Callers must match these
        /// widths.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int InsertFolderItem(int ParentFolderID, short ItemIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ItemText, short ItemImgPos, int ItemDisImgPos, int ItemID);
        
        /// <summary>
        /// This has the same parameter list as InsertFolderItem. Only DispId 7 rather than 6
        /// decides which COM member runs, so swapping the two attributes would silently swap the
        /// two behaviours.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int InsertFolderItemGroup(int ParentFolderID, short ItemIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ItemText, short ItemImgPos, int ItemDisImgPos, int ItemID);
        
        /// <summary>
        /// Enable and Redraw are 16-bit flags, as in EnableItem below. The int result is returned
        /// unchanged.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int EnableFolder(int FolderItemID, short Enable, short Redraw);
        
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int EnableItem(int FolderItemID, int ItemID, short Enable, short Redraw);
        
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetAnimationTickCount(int value);
        
        /// <summary>
        /// The enum value crosses to COM as its underlying integer, so any combination of its
        /// members is passed through without checking.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetControlFlags(enumCMDBARCtlFlag dwFlags);
        
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int SetSelFolder(int FolderItemID);
        
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int SetSelItem(int FolderItemID, int ItemID, short Selected);
        
        /// <summary>
        /// All four coordinates are passed by reference, so the COM object can write values back
        /// into the caller's variables. Their starting values also travel to the object on the way
        /// in.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int GetItemRect(int FolderItemID, int ItemID, ref int ItemRectLeft, ref int ItemRectTop, ref int ItemRectRight, ref int ItemRectBottom);
        
        /// <summary>
        /// The argument is marshalled as a COM interface pointer. EcColorsCmbClass.SetIGACtrl takes
        /// the same EcIGA type.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetIGACtrl([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] EcIGA IGAClass);
        
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int RemoveItemsFolder(int FolderItemID, short RemoveAlsoImages);
        
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int RemoveFolderItem(int ParentFolderID, int ItemID);
        
        /// <summary>
        /// Both ids come back through ref arguments rather than a return value; the method itself
        /// returns nothing.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetSelItem(ref int pFolderItemID, ref int pItemID);
        
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Redraw();
        
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int GetFolderPos(int FolderID);
        
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int GetFolderItemPos(int FolderID, int ItemID);
        
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetBackCaptionHeight(int CaptionHeight);
        
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetSmallIcons(int bSmallIcons);
        
        /// <summary>
        /// Mirrors SetBackColors: the two colours come back through ref arguments in the same
        /// start-then-end order.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetBackColors(ref int pStartColor, ref int pEndColor);
        
        /// <summary>
        /// The COM member's BSTR result is turned into a managed string by the marshaller. The same
        /// caption can be set with SetBackCaption.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetBackCaption();
        
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int IsItemEnabled(int ParentFolderID, int ItemID);
        
        /// <summary>
        /// DispId 27 is the highest number this class uses; the identifiers run from 1 to 27
        /// without gaps.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void RemoveAll();
    }
    
    /// <summary>
    /// Like EcCmdBarClass, this is a ComImport coclass. new creates the COM object registered under
    /// its Guid, events come from _DEcColorsCmbEvents, and each extern member is dispatched by its
    /// DispId, here 1 through 13.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("ObriMex._DEcColorsCmbEvents\0\0")]
    [System.Runtime.InteropServices.GuidAttribute("9F0F9AEE-9DB1-4E93-8AB8-426CED573921")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class EcColorsCmbClass : _DEcColorsCmb, EcColorsCmb, _DEcColorsCmbEvents_Event {
        
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void ResetContent();
        
        /// <summary>
        /// Read together with SetCurSel, which takes a position as an int; the int returned here is
        /// passed back without interpretation.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int GetCurSel();
        
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetCurSel(int SelPos);
        
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetIGACtrl([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] EcIGA IGAClass);
        
        /// <summary>
        /// Returns the COM object's int unchanged; no conversion to bool is done here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int GetDroppedState();
        
        /// <summary>
        /// Both flags are 16-bit values passed in the order shown.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void ShowDropDown(short ShowHide, short SaveSelection);
        
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetEnabled(short Enabled);
        
        /// <summary>
        /// ColorName crosses as a BSTR; the index and the colour value cross as plain 32-bit ints
        /// with no checking.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int AddColor([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ColorName, int ColorIdx, int ColorRGB);
        
        /// <summary>
        /// Same arguments as AddColor, preceded by InsertPos; the two members differ only in that
        /// leading position and their DispIds.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int InsertColor(int InsertPos, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ColorName, int ColorIdx, int ColorRGB);
        
        /// <summary>
        /// Selects the colour to remove by ColorIdx, the same kind of index AddColor and
        /// InsertColor take, rather than by list position.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int RemoveColor(int ColorIdx);
        
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int ActivateColor(int ColorIdx);
        
        /// <summary>
        /// The argument order differs from AddColor: the index comes first and the name second, so
        /// positional calls must follow this declaration.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int ModifyColorData(int ColorIdx, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ColorName, int ColorRGB);
        
        /// <summary>
        /// Can be read after ActivateColor; both work with a ColorIdx-style int, and the value is
        /// returned as the COM object gives it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int GetActiveColor();
    }
}
