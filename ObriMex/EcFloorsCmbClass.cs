/*
 * Wraps a creatable COM control that shows a list of floors in a combo box. Every member is an
 * extern method that the runtime forwards to the COM object created from the class GUID, so this
 * class has no managed logic. Event handlers attach through the events interface, which the
 * runtime ties to the control's source interface.
 */
namespace ObriMex {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// FCanCreate marks the type as creatable through COM, and FControl marks it as a control.
    /// ClassInterfaceType.None exposes only the listed interfaces, with no generated class
    /// interface.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("ObriMex._DEcFloorsCmbEvents\0\0")]
    [Guid("D1A2A576-EA8F-4BAB-8FC8-E3A07AE7F039")]
    [ComImport()]
    public class EcFloorsCmbClass : _DEcFloorsCmb, EcFloorsCmb, _DEcFloorsCmbEvents_Event {
        
        /// <summary>
        /// Each DispId must match the control's own dispatch numbering. PreserveSig keeps the
        /// native signature as declared, so int results pass back to callers unchanged.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void ResetContent();

        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int GetCurSel();

        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int SetCurSel(int SelPos);

        /// <summary>
        /// FloorName is marshaled as a BSTR. FloorID is the same identifier that RemoveFloor,
        /// ActivateFloor and ModifyFloorData take.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int AddFloor([MarshalAs(UnmanagedType.BStr)] string FloorName, short FloorActive, short FloorVisible, int FloorID);

        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int InsertFloor(int InsertPos, [MarshalAs(UnmanagedType.BStr)] string FloorName, short FloorActive, short FloorVisible, int FloorID);

        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int RemoveFloor(int FloorID);

        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ActivateFloor(int FloorID);

        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ModifyFloorData(int FloorID, [MarshalAs(UnmanagedType.BStr)] string FloorName, short FloorActive, short FloorVisible);

        [DispId(9)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void SetEnabled(short Enabled);

        /// <summary>
        /// The argument is marshaled as a COM interface pointer for the control to use.
        /// </summary>
        [DispId(10)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void SetIGACtrl([MarshalAs(UnmanagedType.Interface)] EcIGA IGAClass);

        [DispId(11)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int GetDroppedState();

        [DispId(12)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void ShowDropDown(short ShowHide, short SaveSelection);

        [DispId(13)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int GetActiveFloor();
    }
}
