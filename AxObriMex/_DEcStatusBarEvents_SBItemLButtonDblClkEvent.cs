/*
 * Holds the data for SBItemLButtonDblClk. The constructor copies the item ID, screenMouseX and
 * screenMouseY into public fields, which RaiseOnSBItemLButtonDblClk passes to handlers.
 */
using System.Windows.Forms;

namespace AxObriMex
{
    public class _DEcStatusBarEvents_SBItemLButtonDblClkEvent
    {
    
        public int sBItemID;
        
        public int screenMouseX;
        
        public int screenMouseY;
        
        public _DEcStatusBarEvents_SBItemLButtonDblClkEvent(int sBItemID, int screenMouseX, int screenMouseY)
        {
            this.sBItemID = sBItemID;
            this.screenMouseX = screenMouseX;
            this.screenMouseY = screenMouseY;
        }
    }
}
