/*
 * Handler delegate receiving the LType index after the selection has changed.
 */
namespace ObriMex
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _DEcLTypesCmbEvents_SelectedLTypeChangedEventHandler([In] int LTypeIndex);
}
