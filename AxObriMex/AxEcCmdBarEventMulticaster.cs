/*
 * Relays the ActiveX control's _DEcCmdBarEvents callbacks to the owning AxEcCmdBar wrapper. Each
 * callback packs its arguments into an event-args object and passes it to the matching Raise
 * method on the parent, with the parent as sender. The two "changing" callbacks also carry a
 * cancel flag, which the handler may change before it is returned to the control.
 */
#pragma warning disable 1591

namespace AxObriMex
{
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///A class encapsulating the event multicasting logic for _DEcCmdBarEvents. Used by AxEcCmdBar
    ///</summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxEcCmdBarEventMulticaster : ObriMex._DEcCmdBarEvents {
        
        
        /// <summary>
        /// Wrapper that receives every relayed event; set once in the constructor and used as both
        /// target and sender.
        /// </summary>
        private AxEcCmdBar parent;
        
        public AxEcCmdBarEventMulticaster(AxEcCmdBar parent) {
            this.parent = parent;
        }


        public virtual void CmdBarItemClicked(int folderItemID, int itemID) {
            _DEcCmdBarEvents_CmdBarItemClickedEvent e = new _DEcCmdBarEvents_CmdBarItemClickedEvent(folderItemID, itemID);
            parent.RaiseOnCmdBarItemClicked(parent, e);
        }
        

        public virtual void CmdBarGroupItemClicked(int folderItemID, int groupID, int groupItemLeft, int groupItemTop, int groupItemRight, int groupItemBottom) {
            _DEcCmdBarEvents_CmdBarGroupItemClickedEvent e = new _DEcCmdBarEvents_CmdBarGroupItemClickedEvent(folderItemID, groupID, groupItemLeft, groupItemTop, groupItemRight, groupItemBottom);
            parent.RaiseOnCmdBarGroupItemClicked(parent, e);
        }
        

        public virtual void CmdBarFolderChanging(int curFolderItemID, int newFolderItemID, ref short cancel) {
            _DEcCmdBarEvents_CmdBarFolderChangingEvent e = new _DEcCmdBarEvents_CmdBarFolderChangingEvent(curFolderItemID, newFolderItemID, cancel);
            parent.RaiseOnCmdBarFolderChanging(parent, e);
            // Copies the handler's choice back into the ref parameter, so the control sees a
            // cancel set by a .NET handler.
            cancel = e.cancel;
        }
        

        public virtual void CmdBarFolderChanged(int folderItemID) {
            _DEcCmdBarEvents_CmdBarFolderChangedEvent e = new _DEcCmdBarEvents_CmdBarFolderChangedEvent(folderItemID);
            parent.RaiseOnCmdBarFolderChanged(parent, e);
        }
        
        public virtual void CmdBarItemChanging(int curFolderID, int curItemID, ref short cancel) {
            _DEcCmdBarEvents_CmdBarItemChangingEvent e = new _DEcCmdBarEvents_CmdBarItemChangingEvent(curFolderID, curItemID, cancel);
            parent.RaiseOnCmdBarItemChanging(parent, e);
            // Same write-back as for folder changes, letting a handler veto the item change.
            cancel = e.cancel;
        }
    }
}

#pragma warning restore 1591
