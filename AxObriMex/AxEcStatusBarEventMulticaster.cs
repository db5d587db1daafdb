/*
 * Receives status bar events through the implemented event interface and hands each one to the
 * owning AxEcStatusBar. Every callback packs its arguments into a matching event object and calls
 * the parent's corresponding Raise method. The only state is the parent reference, set in the
 * constructor and read by every callback.
 */
using System.Runtime.InteropServices;
using System.Windows.Forms;
namespace AxObriMex
{
/// <summary>
/// With ClassInterfaceType.None no class interface is generated, so COM callers reach this object
/// only through the interfaces it implements.
/// </summary>
[System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
public class AxEcStatusBarEventMulticaster : ObriMex._DEcStatusBarEvents
{
    /// <summary>
    /// Never reassigned; a null parent would make every callback throw.
    /// </summary>
    AxEcStatusBar parent;
    public AxEcStatusBarEventMulticaster(AxEcStatusBar parent)
    {
        this.parent = parent;
    }
    public virtual void SBItemLButtonDblClk(int sBItemID, int screenMouseX, int screenMouseY)
    {
        _DEcStatusBarEvents_SBItemLButtonDblClkEvent e = new _DEcStatusBarEvents_SBItemLButtonDblClkEvent(sBItemID, screenMouseX, screenMouseY);
        // The parent, not this multicaster, is passed as sender, so handlers see the owning
        // control.
        this.parent.RaiseOnSBItemLButtonDblClk(this.parent, e);
    }
    public virtual void SBItemLButtonDown(int sBItemID, int screenMouseX, int screenMouseY)
    {
        _DEcStatusBarEvents_SBItemLButtonDownEvent e = new _DEcStatusBarEvents_SBItemLButtonDownEvent(sBItemID, screenMouseX, screenMouseY);
        this.parent.RaiseOnSBItemLButtonDown(this.parent, e);
    }
    public virtual void SBItemLButtonUp(int sBItemID, int screenMouseX, int screenMouseY)
    {
        _DEcStatusBarEvents_SBItemLButtonUpEvent e = new _DEcStatusBarEvents_SBItemLButtonUpEvent(sBItemID, screenMouseX, screenMouseY);
        this.parent.RaiseOnSBItemLButtonUp(this.parent, e);
    }
    public virtual void SBItemRButtonDown(int sBItemID, int screenMouseX, int screenMouseY)
    {
        _DEcStatusBarEvents_SBItemRButtonDownEvent e = new _DEcStatusBarEvents_SBItemRButtonDownEvent(sBItemID, screenMouseX, screenMouseY);
        this.parent.RaiseOnSBItemRButtonDown(this.parent, e);
    }
    public virtual void SBItemRButtonUp(int sBItemID, int screenMouseX, int screenMouseY)
    {
        _DEcStatusBarEvents_SBItemRButtonUpEvent e = new _DEcStatusBarEvents_SBItemRButtonUpEvent(sBItemID, screenMouseX, screenMouseY);
        this.parent.RaiseOnSBItemRButtonUp(this.parent, e);
    }
    public virtual void SBButtonClicked(int sBItemID)
    {
        // This event carries only the item ID, with no mouse coordinates.
        _DEcStatusBarEvents_SBButtonClickedEvent e = new _DEcStatusBarEvents_SBButtonClickedEvent(sBItemID);
        this.parent.RaiseOnSBButtonClicked(this.parent, e);
    }
}
}
