/*
 * Handler delegate for layer properties changing, with the same values as the changed event plus a
 * Cancel short that the handler can write back by ref.
 */
namespace ObriMex
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _DEcLayersCmbEvents_LayerPropertiesChangingEventHandler([MarshalAs(UnmanagedType.BStr), In] string LayerID, [MarshalAs(UnmanagedType.BStr), In] string LayerName, [In] int LayerColorIdx, [In] int LayerLType, [In] short LayerVisible, [In] short LayerEnabled, [In, Out] ref short Cancel);
}
