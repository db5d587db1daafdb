/*
 * Handler delegate matching the LDim combo's list-closed event, hidden from COM.
 */
namespace ObriMex
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _DEcLDimsCmbEvents_LDimsComboListClosedEventHandler();
}
