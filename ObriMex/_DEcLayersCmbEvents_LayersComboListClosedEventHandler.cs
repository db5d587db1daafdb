/*
 * Handler delegate matching the layers combo's list-closed event, hidden from COM.
 */
namespace ObriMex
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _DEcLayersCmbEvents_LayersComboListClosedEventHandler();
}
