/*
 * Handler delegate for LType selection changing; Cancel flows back by ref.
 */
namespace ObriMex
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _DEcLTypesCmbEvents_SelectedLTypeChangingEventHandler([In] int LTypeIndex, [In, Out] ref short Cancel);
}
