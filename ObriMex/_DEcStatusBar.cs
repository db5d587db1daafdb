/*
 * Lets .NET code manage status-bar items by integer ID: AddSBItem creates an item, and its text,
 * colours, extra data and progress state are then set or read through calls that take the same
 * SBItemID first. Progress items are set up with SetProgressItem or SetProgressItemBtn, moved with
 * SetProgressPos, read with GetProgressPos and reset with ResetProgressState. Every call returns
 * an int directly, apart from SetEnabled, SetIGACtrl and SetItemEnabled, which return nothing.
 */
namespace ObriMex
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Dispatch interface of the status bar. Every item call is keyed by the SBItemID given to
    /// AddSBItem, so that ID must be unique and stay in use until RemoveSBItem.
    /// </summary>
    [ComImport, Guid("B734F74E-3562-4B91-B6B2-955858D2D75F"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    public interface _DEcStatusBar
    {
        /// <summary>
        /// SBItemType and SBItemPos are 16-bit, while SBItemFormat and SBItemWidth are 32-bit. A
        /// short passed into an int slot still compiles, so keep the argument order exact.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int AddSBItem([In] int SBItemID, [In] short SBItemType, [In] int SBItemFormat, [In] short SBItemPos, [In] int SBItemWidth);
        /// <summary>
        /// Both colours travel as plain 32-bit ints, and the declaration imposes no colour format
        /// on them.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(6)]
        int ConfigureSBItem([In] int SBItemID, [In] int FGColor, [In] int BKColor);
        [DispId(9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int GetSBItemExtData([In] int SBItemID);
        /// <summary>
        /// The position comes back through the by-reference pProgressValue, which is copied back
        /// after the call. The int return is a separate result, so read both.
        /// </summary>
        [DispId(13), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int GetProgressPos([In] int SBItemID, ref int pProgressValue);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(5)]
        int RemoveSBItem([In] int SBItemID);
        [DispId(12), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int ResetProgressState([In] int SBItemID);
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetEnabled([In] short Enabled);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        void SetIGACtrl([MarshalAs(UnmanagedType.Interface), In] EcIGA IGAClass);
        /// <summary>
        /// Takes the same range, start value and progress text as SetProgressItem (DispId 10), plus
        /// a ButtonText string. Every string is sent as a BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(16)]
        int SetProgressItemBtn([In] int SBItemID, [In] int MinProgressValue, [In] int MaxProgressValue, [In] int StartProgressValue, [In, MarshalAs(UnmanagedType.BStr)] string ProgressText, [In, MarshalAs(UnmanagedType.BStr)] string ButtonText);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(14)]
        int SetProgressItemSubInfo([In] int SBItemID, [MarshalAs(UnmanagedType.BStr), In] string ProgressSubInfo);
        /// <summary>
        /// ProgressValue is a plain int and the declaration does no range check, so any clamping to
        /// the minimum and maximum set earlier is left to the control.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(11)]
        int SetProgressPos([In] int SBItemID, [In] int ProgressValue);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
        int SetProgressItem([In] int SBItemID, [In] int MinProgressValue, [In] int MaxProgressValue, [In] int StartProgressValue, [In, MarshalAs(UnmanagedType.BStr)] string ProgressText);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        void SetItemEnabled([In] int SBItemID, [In] short Enabled);
        [DispId(8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int SetSBItemExtData([In] int SBItemID, [In] int ExtData);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(7)]
        int SetSBItemText([In] int SBItemID, [MarshalAs(UnmanagedType.BStr), In] string SBItemText);
        /// <summary>
        /// Adds two ints, SBTextType and SBTextElapse, to the SetSBItemText call, and both are
        /// passed to the control unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(15)]
        int SetSBItemTextEx([In] int SBItemID, [MarshalAs(UnmanagedType.BStr), In] string SBItemText, [In] int SBTextType, [In] int SBTextElapse);
    }
}
