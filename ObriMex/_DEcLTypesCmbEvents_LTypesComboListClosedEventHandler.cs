/*
 * Handler delegate matching the LType combo's list-closed event, hidden from COM.
 */
namespace ObriMex
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _DEcLTypesCmbEvents_LTypesComboListClosedEventHandler();
}
