/*
 * Declares managed wrappers for four COM controls: three drop-down selectors whose entries are
 * named LDim, LType and layer, and a status bar whose items take text, colours and progress
 * values. Each class is a ComImport type, so constructing it asks the runtime to activate the COM
 * object registered under its Guid. None of its members has a managed body; the runtime forwards
 * every call to that object, and each DispId gives the dispatch number late-bound callers use.
 * Every class accepts an EcIGA object through SetIGACtrl and names an event source interface
 * through ComSourceInterfaces. Strings cross the boundary as BSTRs and flags as 16-bit shorts.
 */
namespace ObriMex;

/// <summary>
/// With ComImport and Guid, `new EcLDimsCmbClass()` creates the COM object registered under this
/// CLSID. ClassInterfaceType.None exposes no automatic class interface, so callers work through the
/// three interfaces the class implements. The ComSourceInterfaces string lists event interface
/// names separated by null characters and ends with a double null. FControl marks the coclass as a
/// control and FCanCreate as creatable.
/// </summary>
[global::System.Runtime.InteropServices.ComImport]
[global::System.Runtime.InteropServices.Guid("09C7A9F0-1E24-4D61-9646-DF4FA2271E1F")]
[global::System.Runtime.InteropServices.ClassInterface(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
[global::System.Runtime.InteropServices.ComSourceInterfaces("ObriMex._DEcLDimsCmbEvents\0\0")]
[global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | global::System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
public class EcLDimsCmbClass : global::ObriMex._DEcLDimsCmb, global::ObriMex.EcLDimsCmb, global::ObriMex._DEcLDimsCmbEvents_Event {
    /// <summary>
    /// InternalCall on a ComImport class means the runtime supplies the body and routes the call to
    /// the COM object. PreserveSig keeps the declared signature as the native one. DispId 1 is the
    /// number a late-bound caller must use for this member.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(1)]
    public extern virtual void ResetContent();

    /// <summary>
    /// The int result is handed back as the control gives it; nothing in this class assigns meaning
    /// to particular values. DispId 2 matches the same member in the other two combo classes.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(2)]
    public extern virtual int GetCurSel();

    /// <summary>
    /// Takes an int position and returns nothing here, whereas EcLayersCmbClass declares the same
    /// DispId 3 member with an int result, so code written against one combo cannot assume the
    /// other's signature.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(3)]
    public extern virtual void SetCurSel(int SelPos);

    /// <summary>
    /// The EcIGA argument is marshalled as an interface pointer, so the control receives a
    /// reference to the object rather than a copy. Every class here has SetIGACtrl, but its DispId
    /// differs: 4 here and in EcLTypesCmbClass, 10 in EcLayersCmbClass, 1 in EcStatusBarClass.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(4)]
    public extern virtual void SetIGACtrl([global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ObriMex.EcIGA IGAClass);

    /// <summary>
    /// GetDroppedState and ShowDropDown sit at DispIds 5 and 6 here and in EcLTypesCmbClass, but at
    /// 12 and 13 in EcLayersCmbClass, so dispatch numbers cannot be carried from one control to
    /// another.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(5)]
    public extern virtual int GetDroppedState();

    /// <summary>
    /// Both flags cross as 16-bit shorts, so a C# bool has to be converted explicitly before the
    /// call; which values are accepted is up to the control.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(6)]
    public extern virtual void ShowDropDown(short ShowHide, short SaveSelection);

    /// <summary>
    /// Enabled is a short, like the other flag parameters in these classes; SetEnabled sits at
    /// DispId 7 here, 9 in EcLayersCmbClass and 2 in EcStatusBarClass.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(7)]
    public extern virtual void SetEnabled(short Enabled);

    /// <summary>
    /// LDimName is marshalled as a BSTR for the duration of the call and LDimIdx travels beside it
    /// as a separate int, so each added entry is given both a string and an int. The int result is
    /// returned without interpretation.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(8)]
    public extern virtual int AddLDim([global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string LDimName, int LDimIdx);

    /// <summary>
    /// Takes the same arguments as AddLDim with InsertPos in front. InsertPos and LDimIdx are both
    /// ints, so swapping them compiles silently; the argument order is part of the DispId 9
    /// contract.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(9)]
    public extern virtual int InsertLDim(int InsertPos, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string LDimName, int LDimIdx);

    /// <summary>
    /// Takes an int named LDimIdx, the same name as AddLDim's second argument, rather than a
    /// position such as InsertPos or SelPos.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(10)]
    public extern virtual int RemoveLDim(int LDimIdx);

    /// <summary>
    /// Shares the LDimIdx parameter with RemoveLDim and ModifyLDimData; its int result is passed
    /// back unchanged.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(11)]
    public extern virtual int ActivateLDim(int LDimIdx);

    /// <summary>
    /// The index comes first and the name second, the reverse of AddLDim. A mix-up between the two
    /// is caught by the compiler only because their types differ.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(12)]
    public extern virtual int ModifyLDimData(int LDimIdx, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string LDimName);

    /// <summary>
    /// Takes no arguments and returns an int, the same type as LDimIdx, whereas EcLayersCmbClass
    /// reports its active entry as a BSTR string.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(13)]
    public extern virtual int GetActiveLDim();
}

/// <summary>
/// Same shape as EcLDimsCmbClass with LType in place of LDim: the same member kinds in the same
/// DispId order 1 to 13, a different CLSID, and its own event source interface in
/// ComSourceInterfaces.
/// </summary>
[global::System.Runtime.InteropServices.ComImport]
[global::System.Runtime.InteropServices.Guid("85DE91A7-28D6-4B5F-A647-7A30B6C06728")]
[global::System.Runtime.InteropServices.ClassInterface(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
[global::System.Runtime.InteropServices.ComSourceInterfaces("ObriMex._DEcLTypesCmbEvents\0\0")]
[global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | global::System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
public class EcLTypesCmbClass : global::ObriMex._DEcLTypesCmb, global::ObriMex.EcLTypesCmb, global::ObriMex._DEcLTypesCmbEvents_Event {
    /// <summary>
    /// DispId 1, as in the other combos; it takes no arguments and returns nothing.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(1)]
    public extern virtual void ResetContent();

    /// <summary>
    /// Returns the raw int from the control; DispId 2 is shared by all three combo classes.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(2)]
    public extern virtual int GetCurSel();

    /// <summary>
    /// Void result, matching EcLDimsCmbClass but not EcLayersCmbClass, whose SetCurSel returns an
    /// int.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(3)]
    public extern virtual void SetCurSel(int SelPos);

    /// <summary>
    /// The interface pointer is handed over as in EcLDimsCmbClass, at the same DispId 4.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(4)]
    public extern virtual void SetIGACtrl([global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ObriMex.EcIGA IGAClass);

    /// <summary>
    /// Int result passed through with no conversion, at DispId 5.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(5)]
    public extern virtual int GetDroppedState();

    /// <summary>
    /// Two short flags in the order ShowHide, then SaveSelection; swapping them compiles because
    /// both have the same type.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(6)]
    public extern virtual void ShowDropDown(short ShowHide, short SaveSelection);

    /// <summary>
    /// Single short flag at DispId 7, the same slot as in EcLDimsCmbClass.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(7)]
    public extern virtual void SetEnabled(short Enabled);

    /// <summary>
    /// LTypeName crosses as a BSTR and LTypeIdx as an int. InsertLType takes the same pair, and
    /// ModifyLTypeData takes it in reverse order.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(8)]
    public extern virtual int AddLType([global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string LTypeName, int LTypeIdx);

    /// <summary>
    /// InsertPos comes first and is separate from LTypeIdx, so two distinct ints are supplied;
    /// confusing them compiles silently because both are int.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(9)]
    public extern virtual int InsertLType(int InsertPos, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string LTypeName, int LTypeIdx);

    /// <summary>
    /// Takes an LTypeIdx int, the name used by AddLType, not a list position.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(10)]
    public extern virtual int RemoveLType(int LTypeIdx);

    /// <summary>
    /// Takes the same int parameter as RemoveLType; the result is returned as the control gives it.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(11)]
    public extern virtual int ActivateLType(int LTypeIdx);

    /// <summary>
    /// Index first, then name, opposite to AddLType's order.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(12)]
    public extern virtual int ModifyLTypeData(int LTypeIdx, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string LTypeName);

    /// <summary>
    /// Returns an int, the type of LTypeIdx, not a string as in EcLayersCmbClass.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(13)]
    public extern virtual int GetActiveLType();
}

/// <summary>
/// Unlike the other two combos, this one addresses entries by a LayerID string rather than an int.
/// Each entry also takes LayerColorIdx and LayerLType ints and two short flags. Its DispId order
/// differs, with SetEnabled, SetIGACtrl, GetDroppedState and ShowDropDown placed after the entry
/// members. SetDBCColorValue and IsEnabled appear only here.
/// </summary>
[global::System.Runtime.InteropServices.ComImport]
[global::System.Runtime.InteropServices.Guid("D32E8078-93C5-410E-99BF-EBB3A7051F65")]
[global::System.Runtime.InteropServices.ClassInterface(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
[global::System.Runtime.InteropServices.ComSourceInterfaces("ObriMex._DEcLayersCmbEvents\0\0")]
[global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | global::System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
public class EcLayersCmbClass : global::ObriMex._DEcLayersCmb, global::ObriMex.EcLayersCmb, global::ObriMex._DEcLayersCmbEvents_Event {
    /// <summary>
    /// DispIds 1 to 3 carry the same member names as in the other combos; from DispId 4 on, the
    /// numbering departs from them.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(1)]
    public extern virtual void ResetContent();

    /// <summary>
    /// Int result passed through unchanged.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(2)]
    public extern virtual int GetCurSel();

    /// <summary>
    /// Unlike the other two combos, this SetCurSel returns an int, so callers of this class get a
    /// value the others do not provide.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(3)]
    public extern virtual int SetCurSel(int SelPos);

    /// <summary>
    /// LayerID and LayerName are each marshalled as a BSTR, followed by two ints and two shorts.
    /// All six are positional, so the two strings, or the two ints, can be swapped without a
    /// compiler error.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(4)]
    public extern virtual int AddLayer([global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string LayerID, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string LayerName, int LayerColorIdx, int LayerLType, short LayerVisible, short LayerEnabled);

    /// <summary>
    /// Takes the same six arguments as AddLayer, preceded by the int InsertPos.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(5)]
    public extern virtual int InsertLayer(int InsertPos, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string LayerID, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string LayerName, int LayerColorIdx, int LayerLType, short LayerVisible, short LayerEnabled);

    /// <summary>
    /// Keyed by a LayerID BSTR, the same parameter name AddLayer takes, rather than by an int as in
    /// the other combos.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(6)]
    public extern virtual int RemoveLayer([global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string LayerID);

    /// <summary>
    /// Takes a LayerID BSTR; GetActiveLayer at DispId 14 returns a string of the same kind.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(7)]
    public extern virtual int ActivateLayer([global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string LayerID);

    /// <summary>
    /// Takes the same six values in the same order as AddLayer, so an argument list built for
    /// AddLayer fits here unchanged.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(8)]
    public extern virtual int ModifyLayerData([global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string LayerID, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string LayerName, int LayerColorIdx, int LayerLType, short LayerVisible, short LayerEnabled);

    /// <summary>
    /// Sits at DispId 9 here, not 7 as in the other combos.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(9)]
    public extern virtual void SetEnabled(short Enabled);

    /// <summary>
    /// Interface pointer argument as in the other classes, at DispId 10.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(10)]
    public extern virtual void SetIGACtrl([global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ObriMex.EcIGA IGAClass);

    /// <summary>
    /// Only this class declares this member. ColorIdx is a short while AddLayer's LayerColorIdx is
    /// an int, so a value taken from one needs a cast, and a value above short.MaxValue (32767)
    /// does not fit.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(11)]
    public extern virtual void SetDBCColorValue(short ColorIdx, int ColorValue);

    /// <summary>
    /// Int result at DispId 12, against 5 in the other combos.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(12)]
    public extern virtual int GetDroppedState();

    /// <summary>
    /// Two short flags at DispId 13, against 6 in the other combos.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(13)]
    public extern virtual void ShowDropDown(short ShowHide, short SaveSelection);

    /// <summary>
    /// The marshaller turns the returned BSTR into a managed string and frees the native copy. The
    /// result has LayerID's type, not an int as in GetActiveLDim and GetActiveLType.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(14)]
    [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
    public extern virtual string GetActiveLayer();

    /// <summary>
    /// Returns a short, the same type passed to SetEnabled; among the combos, only this class
    /// declares this member.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(15)]
    public extern virtual short IsEnabled();
}

/// <summary>
/// Status bar wrapper whose items are named by an int SBItemID that the caller supplies to
/// AddSBItem. Most members take that id first and return an int from the control. SetIGACtrl,
/// SetEnabled and SetItemEnabled return nothing.
/// </summary>
[global::System.Runtime.InteropServices.ComImport]
[global::System.Runtime.InteropServices.Guid("EAA6E0B1-80FF-480E-996A-ADC3DBD1B1D1")]
[global::System.Runtime.InteropServices.ClassInterface(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
[global::System.Runtime.InteropServices.ComSourceInterfaces("ObriMex._DEcStatusBarEvents\0\0")]
[global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | global::System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
public class EcStatusBarClass : global::ObriMex._DEcStatusBar, global::ObriMex.EcStatusBar, global::ObriMex._DEcStatusBarEvents_Event {
    /// <summary>
    /// DispId 1 here, unlike the combos, which place this member at 4 or 10.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(1)]
    public extern virtual void SetIGACtrl([global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ObriMex.EcIGA IGAClass);

    /// <summary>
    /// A short flag for the whole bar; SetItemEnabled at the next DispId takes the same kind of
    /// flag together with an item id.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(2)]
    public extern virtual void SetEnabled(short Enabled);

    /// <summary>
    /// Void, unlike the other members that take an item id, so this call gives the caller no result
    /// to check.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(3)]
    public extern virtual void SetItemEnabled(int SBItemID, short Enabled);

    /// <summary>
    /// The caller supplies SBItemID along with a short type, an int format, a short position and an
    /// int width; later members take an SBItemID of the same name. SBItemType and SBItemPos are
    /// shorts, so a value above 32767 has to be narrowed before the call.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(4)]
    public extern virtual int AddSBItem(int SBItemID, short SBItemType, int SBItemFormat, short SBItemPos, int SBItemWidth);

    /// <summary>
    /// Takes only the item id and returns an int.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(5)]
    public extern virtual int RemoveSBItem(int SBItemID);

    /// <summary>
    /// FGColor and BKColor are plain ints passed together in one call, so any colour encoding is
    /// defined by the control.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(6)]
    public extern virtual int ConfigureSBItem(int SBItemID, int FGColor, int BKColor);

    /// <summary>
    /// SBItemText is marshalled as a BSTR; SetSBItemTextEx at DispId 15 takes the same two
    /// arguments plus two ints.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(7)]
    public extern virtual int SetSBItemText(int SBItemID, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string SBItemText);

    /// <summary>
    /// ExtData is a plain int; GetSBItemExtData at DispId 9 takes only the id and returns an int of
    /// the same type.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(8)]
    public extern virtual int SetSBItemExtData(int SBItemID, int ExtData);

    /// <summary>
    /// Returns an int of the same type as the ExtData passed to SetSBItemExtData.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(9)]
    public extern virtual int GetSBItemExtData(int SBItemID);

    /// <summary>
    /// After the id come three ints in the order minimum, maximum, start, then a BSTR text;
    /// SetProgressItemBtn repeats this list and adds ButtonText. An out-of-order call still
    /// compiles, since (id, 0, 100, 10, text) and (id, 10, 100, 0, text) have the same types.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(10)]
    public extern virtual int SetProgressItem(int SBItemID, int MinProgressValue, int MaxProgressValue, int StartProgressValue, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string ProgressText);

    /// <summary>
    /// ProgressValue is a single int. Nothing in this class checks it against the minimum and
    /// maximum given to SetProgressItem, so any bounds handling belongs to the control.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(11)]
    public extern virtual int SetProgressPos(int SBItemID, int ProgressValue);

    /// <summary>
    /// Takes only the item id and returns an int.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(12)]
    public extern virtual int ResetProgressState(int SBItemID);

    /// <summary>
    /// pProgressValue is passed by reference, so the control can write into the caller's variable,
    /// separately from the int return. C# requires the variable to be definitely assigned before it
    /// is passed by ref.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(13)]
    public extern virtual int GetProgressPos(int SBItemID, ref int pProgressValue);

    /// <summary>
    /// ProgressSubInfo crosses as a BSTR alongside the item id.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(14)]
    public extern virtual int SetProgressItemSubInfo(int SBItemID, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string ProgressSubInfo);

    /// <summary>
    /// Extends SetSBItemText's arguments with the ints SBTextType and SBTextElapse, whose meanings
    /// are defined by the control.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(15)]
    public extern virtual int SetSBItemTextEx(int SBItemID, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string SBItemText, int SBTextType, int SBTextElapse);

    /// <summary>
    /// Takes the same five leading arguments as SetProgressItem plus a second BSTR, ButtonText.
    /// Both strings are positional, so swapping ProgressText and ButtonText compiles without
    /// complaint.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [global::System.Runtime.InteropServices.DispId(16)]
    public extern virtual int SetProgressItemBtn(int SBItemID, int MinProgressValue, int MaxProgressValue, int StartProgressValue, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string ProgressText, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string ButtonText);
}
