/*
 * Declares the dispatch interface for events raised by the LDim combo: list closed, selection
 * changed, and selection changing. In the changing event, Cancel is passed by ref, so the value a
 * handler writes goes back to the control.
 */
namespace ObriMex
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("5E791D38-2F35-4787-88A9-592576EAA388"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _DEcLDimsCmbEvents
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        void LDimsComboListClosed();
        [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SelectedLDimChanged([In] int LDimIndex);
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SelectedLDimChanging([In] int LDimIndex, [In, Out] ref short Cancel);
    }
}
