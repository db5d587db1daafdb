/*
 * Handler delegate for LDim selection changing; Cancel flows back by ref.
 */
namespace ObriMex
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _DEcLDimsCmbEvents_SelectedLDimChangingEventHandler([In] int LDimIndex, [In, Out] ref short Cancel);
}
