/*
 * Handler delegate receiving the string LayerID of the newly selected layer.
 */
namespace ObriMex
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _DEcLayersCmbEvents_SelectedLayerChangedEventHandler([MarshalAs(UnmanagedType.BStr), In] string LayerID);
}
