/*
 * Handler delegate receiving the LDim index after the selection has changed.
 */
namespace ObriMex
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _DEcLDimsCmbEvents_SelectedLDimChangedEventHandler([In] int LDimIndex);
}
