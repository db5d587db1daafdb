/*
 * Declares the callbacks the layers list raises: selection events, property events and a notice
 * when the list closes. In each Changing and Changed pair the arguments are the same, except that
 * the Changing form adds a trailing by-reference Cancel.
 */
namespace ObriMex
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Events from the layers list; DispIds 1 to 5 must match the control.
    /// </summary>
    [ComImport, Guid("A59546F9-5BB9-4B60-926A-2CCCDCC0B8C9"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DEcLayersCmbEvents
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(5)]
        void LayersComboListClosed();
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void LayerPropertiesChanged([In, MarshalAs(UnmanagedType.BStr)] string LayerID, [In, MarshalAs(UnmanagedType.BStr)] string LayerName, [In] int LayerColorIdx, [In] int LayerLType, [In] short LayerVisible, [In] short LayerEnabled);
        /// <summary>
        /// Receives the proposed ID, name, colour index, line type and both flags, in the same
        /// order as ModifyLayerData. Cancel comes last and is passed by reference, so a value the
        /// handler writes into it goes back to the control.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void LayerPropertiesChanging([In, MarshalAs(UnmanagedType.BStr)] string LayerID, [In, MarshalAs(UnmanagedType.BStr)] string LayerName, [In] int LayerColorIdx, [In] int LayerLType, [In] short LayerVisible, [In] short LayerEnabled, [In, Out] ref short Cancel);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        void SelectedLayerChanged([MarshalAs(UnmanagedType.BStr), In] string LayerID);
        [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SelectedLayerChanging([MarshalAs(UnmanagedType.BStr), In] string LayerID, [In, Out] ref short Cancel);
    }
}
