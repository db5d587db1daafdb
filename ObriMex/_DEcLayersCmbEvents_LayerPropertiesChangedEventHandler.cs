/*
 * Handler delegate for a layer properties change, receiving the layer's ID, name, color index,
 * line type, and its visible and enabled flags as shorts.
 */
namespace ObriMex
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _DEcLayersCmbEvents_LayerPropertiesChangedEventHandler([MarshalAs(UnmanagedType.BStr), In] string LayerID, [In, MarshalAs(UnmanagedType.BStr)] string LayerName, [In] int LayerColorIdx, [In] int LayerLType, [In] short LayerVisible, [In] short LayerEnabled);
}
