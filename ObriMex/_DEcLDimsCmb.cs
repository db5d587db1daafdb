/*
 * Declares a dispatch-only COM interface that lets managed code drive an external combo control
 * holding LDim entries, with each call routed through IDispatch by the DispId on the member. No
 * body exists here: the runtime builds the calls from the attributes. Entries carry a string name
 * and an integer LDimIdx; AddLDim and InsertLDim supply both, while ModifyLDimData, RemoveLDim and
 * ActivateLDim look entries up by that LDimIdx. Selection is read and set by list position
 * instead.
 */
namespace ObriMex
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Casting a COM object to this type queries for this Guid, so the cast fails if the object
    /// does not expose it.
    /// </summary>
    [ComImport, Guid("468162D1-52A5-4836-BFB2-1DE1C0ED6B12"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    public interface _DEcLDimsCmb
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(11)]
        int ActivateLDim([In] int LDimIdx);
        [DispId(8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int AddLDim([MarshalAs(UnmanagedType.BStr), In] string LDimName, [In] int LDimIdx);
        [DispId(13), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int GetActiveLDim();
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int GetCurSel();
        [DispId(5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int GetDroppedState();
        /// <summary>
        /// InsertPos is a place in the list and LDimIdx is the caller's own key, so the two numbers
        /// can differ.
        /// </summary>
        [DispId(9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int InsertLDim([In] int InsertPos, [In, MarshalAs(UnmanagedType.BStr)] string LDimName, [In] int LDimIdx);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(12)]
        int ModifyLDimData([In] int LDimIdx, [In, MarshalAs(UnmanagedType.BStr)] string LDimName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        void ResetContent();
        [DispId(10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int RemoveLDim([In] int LDimIdx);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        void SetCurSel([In] int SelPos);
        /// <summary>
        /// Flags cross COM as 16-bit shorts, not as bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(7)]
        void SetEnabled([In] short Enabled);
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetIGACtrl([In, MarshalAs(UnmanagedType.Interface)] EcIGA IGAClass);
        [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ShowDropDown([In] short ShowHide, [In] short SaveSelection);
    }
}
