/*
 * Declares the dispatch interface for events raised by the LType combo: list closed, selection
 * changed, and selection changing. Cancel in the changing event is passed by ref, so a handler's
 * value returns to the control.
 */
namespace ObriMex
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("39F8794C-14F8-46C4-9607-9C293C60D937"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _DEcLTypesCmbEvents
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        void LTypesComboListClosed();
        [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SelectedLTypeChanged([In] int LTypeIndex);
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SelectedLTypeChanging([In] int LTypeIndex, [In, Out] ref short Cancel);
    }
}
