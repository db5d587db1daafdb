/*
 * Lets .NET code drive the layers drop-down list through IDispatch. Besides its string ID, each
 * entry carries a name, a colour index, a line-type number and two 16-bit flags. AddLayer,
 * InsertLayer and ModifyLayerData take those six values in the same order, so a change to one
 * signature has to be weighed against the other two. SetDBCColorValue takes its ColorIdx as a
 * 16-bit value, while the per-layer colour travels as an int.
 */
namespace ObriMex
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Dispatch interface of the layers list. Layers are identified by a string LayerID, unlike the
    /// two other lists, which use integer indexes.
    /// </summary>
    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("A2F0A76F-718E-4D15-9F46-DAF7D4F4D0C7"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    public interface _DEcLayersCmb
    {
        /// <summary>
        /// The int returned by AddLayer and InsertLayer comes straight from the control, so the
        /// caller has to read that number itself to learn whether the entry was added.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int AddLayer([In, MarshalAs(UnmanagedType.BStr)] string LayerID, [In, MarshalAs(UnmanagedType.BStr)] string LayerName, [In] int LayerColorIdx, [In] int LayerLType, [In] short LayerVisible, [In] short LayerEnabled);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(7)]
        int ActivateLayer([In, MarshalAs(UnmanagedType.BStr)] string LayerID);
        /// <summary>
        /// The active layer comes back as its string ID, marshaled from a BSTR, which is the same
        /// key the other layer calls take. The other two lists answer the matching call with an int
        /// index instead.
        /// </summary>
        [DispId(14), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetActiveLayer();
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int GetCurSel();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(12)]
        int GetDroppedState();
        [DispId(5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int InsertLayer([In] int InsertPos, [MarshalAs(UnmanagedType.BStr), In] string LayerID, [In, MarshalAs(UnmanagedType.BStr)] string LayerName, [In] int LayerColorIdx, [In] int LayerLType, [In] short LayerVisible, [In] short LayerEnabled);
        /// <summary>
        /// Of the three list interfaces, only this one exposes an enabled-state getter, and it
        /// reports the state as a 16-bit value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(15)]
        short IsEnabled();
        [DispId(8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int ModifyLayerData([In, MarshalAs(UnmanagedType.BStr)] string LayerID, [In, MarshalAs(UnmanagedType.BStr)] string LayerName, [In] int LayerColorIdx, [In] int LayerLType, [In] short LayerVisible, [In] short LayerEnabled);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        void ResetContent();
        [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int RemoveLayer([MarshalAs(UnmanagedType.BStr), In] string LayerID);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(9)]
        void SetEnabled([In] short Enabled);
        [DispId(11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetDBCColorValue([In] short ColorIdx, [In] int ColorValue);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
        void SetIGACtrl([MarshalAs(UnmanagedType.Interface), In] EcIGA IGAClass);
        [DispId(13), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ShowDropDown([In] short ShowHide, [In] short SaveSelection);
        /// <summary>
        /// Unlike the other two lists, SetCurSel here returns an int. Its DispId 3 still follows
        /// GetCurSel's 2, and the control matches that number, not the declaration order.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        int SetCurSel([In] int SelPos);
    }
}
