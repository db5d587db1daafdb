/*
 * Declares the COM dispatch contract that .NET code uses to drive the line-types drop-down list:
 * fill it with AddLType or InsertLType, change or remove entries, set the selection and open or
 * close the list. Each call becomes an IDispatch invocation keyed by its DispId, so the control
 * acts on the attribute numbers and not on the order in which members are declared.
 */
namespace ObriMex
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Dispatch interface of the line-types list. It matches the line-dimensions list member for
    /// member, DispIds included, apart from the names.
    /// </summary>
    [ComImport, Guid("9F3A0268-BD15-4657-8464-0A27BF455D8B"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    public interface _DEcLTypesCmb
    {
        /// <summary>
        /// AddLType takes the name and index, while InsertLType (DispId 9) takes an extra InsertPos
        /// ahead of them. Both send the name as a BSTR and hand back the control's int result
        /// unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(8)]
        int AddLType([MarshalAs(UnmanagedType.BStr), In] string LTypeName, [In] int LTypeIdx);
        [DispId(11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int ActivateLType([In] int LTypeIdx);
        [DispId(13), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int GetActiveLType();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
        int GetCurSel();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(5)]
        int GetDroppedState();
        [DispId(9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int InsertLType([In] int InsertPos, [MarshalAs(UnmanagedType.BStr), In] string LTypeName, [In] int LTypeIdx);
        [DispId(12), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int ModifyLTypeData([In] int LTypeIdx, [In, MarshalAs(UnmanagedType.BStr)] string LTypeName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        void ResetContent();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
        int RemoveLType([In] int LTypeIdx);
        /// <summary>
        /// Enabled here and the two ShowDropDown flags are 16-bit integers, not bool, so the caller
        /// picks the exact numbers the control receives.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(7)]
        void SetEnabled([In] short Enabled);
        /// <summary>
        /// The EcIGA object is marshaled as a COM interface pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)]
        void SetIGACtrl([MarshalAs(UnmanagedType.Interface), In] EcIGA IGAClass);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        void SetCurSel([In] int SelPos);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(6)]
        void ShowDropDown([In] short ShowHide, [In] short SaveSelection);
    }
}
