/*
 * Passes the three notifications of the _DEcLDimsCmbEvents interface to the matching public
 * delegate fields and does nothing for any field that is null; the class attributes limit COM
 * access to that interface and hide the type.
 */
#pragma warning disable CS1591

namespace ObriMex
{
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class _DEcLDimsCmbEvents_SinkHelper : _DEcLDimsCmbEvents
    {
        public _DEcLDimsCmbEvents_SelectedLDimChangedEventHandler m_SelectedLDimChangedDelegate;
        public _DEcLDimsCmbEvents_SelectedLDimChangingEventHandler m_SelectedLDimChangingDelegate;
        public _DEcLDimsCmbEvents_LDimsComboListClosedEventHandler m_LDimsComboListClosedDelegate;
        /// <summary>
        /// Set to 0 by the constructor and not used anywhere else here.
        /// </summary>
        public int m_dwCookie;
        public void SelectedLDimChanged(int a)
        {
            if ((this.m_SelectedLDimChangedDelegate != null))
            {
                this.m_SelectedLDimChangedDelegate(a);
            }
        }
        /// <summary>
        /// b is passed by ref, so a handler's write to it reaches the caller of
        /// SelectedLDimChanging; if no handler is set, b stays as given.
        /// </summary>
        public void SelectedLDimChanging(int a, ref short b)
        {
            if ((this.m_SelectedLDimChangingDelegate != null))
            {
                this.m_SelectedLDimChangingDelegate(a, ref b);
            }
        }
        public void LDimsComboListClosed()
        {
            if ((this.m_LDimsComboListClosedDelegate != null))
            {
                this.m_LDimsComboListClosedDelegate();
            }
        }
        /// <summary>
        /// Internal, and every delegate starts null until one is assigned.
        /// </summary>
        internal _DEcLDimsCmbEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_SelectedLDimChangedDelegate = null;
            this.m_SelectedLDimChangingDelegate = null;
            this.m_LDimsComboListClosedDelegate = null;
        }
    }
}
