/*
 * Receives five kinds of command-bar notifications through the _DEcCmdBarEvents interface and
 * passes each one, with its arguments unchanged, to the matching public delegate field. A field
 * left null turns its notification into a no-op, so whoever creates the helper sets only the
 * handlers it needs.
 */
#pragma warning disable CS1591

namespace ObriMex
{
    /// <summary>
    /// ClassInterfaceType.None stops COM interop from generating a class interface, so COM callers
    /// reach this object only through the event interface it implements; FHidden marks the type as
    /// hidden in type-library browsers.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class _DEcCmdBarEvents_SinkHelper : _DEcCmdBarEvents
    {
        /// <summary>
        /// The delegate fields are public and are assigned directly by the code that owns the
        /// helper.
        /// </summary>
        public _DEcCmdBarEvents_CmdBarItemClickedEventHandler m_CmdBarItemClickedDelegate;
        public _DEcCmdBarEvents_CmdBarGroupItemClickedEventHandler m_CmdBarGroupItemClickedDelegate;
        public _DEcCmdBarEvents_CmdBarFolderChangingEventHandler m_CmdBarFolderChangingDelegate;
        public _DEcCmdBarEvents_CmdBarFolderChangedEventHandler m_CmdBarFolderChangedDelegate;
        public _DEcCmdBarEvents_CmdBarItemChangingEventHandler m_CmdBarItemChangingDelegate;
        /// <summary>
        /// Starts at 0 and is not read anywhere in this class.
        /// </summary>
        public int m_dwCookie;
        public void CmdBarItemClicked(int a, int b)
        {
            if ((this.m_CmdBarItemClickedDelegate != null))
            {
                this.m_CmdBarItemClickedDelegate(a, b);
            }
        }
        public void CmdBarGroupItemClicked(int a, int b, int c, int d, int e, int f)
        {
            if ((this.m_CmdBarGroupItemClickedDelegate != null))
            {
                this.m_CmdBarGroupItemClickedDelegate(a, b, c, d, e, f);
            }
        }
        /// <summary>
        /// c is passed by ref to the delegate, so a value the handler writes into it goes back to
        /// the caller of CmdBarFolderChanging; with no handler, c comes back unchanged.
        /// </summary>
        public void CmdBarFolderChanging(int a, int b, ref short c)
        {
            if ((this.m_CmdBarFolderChangingDelegate != null))
            {
                this.m_CmdBarFolderChangingDelegate(a, b, ref c);
            }
        }
        public void CmdBarFolderChanged(int a)
        {
            if ((this.m_CmdBarFolderChangedDelegate != null))
            {
                this.m_CmdBarFolderChangedDelegate(a);
            }
        }
        public void CmdBarItemChanging(int a, int b, ref short c)
        {
            if ((this.m_CmdBarItemChangingDelegate != null))
            {
                this.m_CmdBarItemChangingDelegate(a, b, ref c);
            }
        }
        /// <summary>
        /// Being internal, the helper can only be created inside this assembly; every field starts
        /// at 0 or null, so nothing is forwarded until a delegate is assigned.
        /// </summary>
        internal _DEcCmdBarEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_CmdBarItemClickedDelegate = null;
            this.m_CmdBarGroupItemClickedDelegate = null;
            this.m_CmdBarFolderChangingDelegate = null;
            this.m_CmdBarFolderChangedDelegate = null;
            this.m_CmdBarItemChangingDelegate = null;
        }
    }
}
