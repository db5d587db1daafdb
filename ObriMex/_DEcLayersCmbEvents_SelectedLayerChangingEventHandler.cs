/*
 * Handler delegate for layer selection changing by LayerID; Cancel flows back by ref.
 */
namespace ObriMex
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _DEcLayersCmbEvents_SelectedLayerChangingEventHandler([MarshalAs(UnmanagedType.BStr), In] string LayerID, [In, Out] ref short Cancel);
}
