/*
 * Holds the status bar item ID delivered with a button click.
 */
namespace AxObriMex
{
public class _DEcStatusBarEvents_SBButtonClickedEvent
{
    public int sBItemID;
    public _DEcStatusBarEvents_SBButtonClickedEvent(int sBItemID)
    {
        this.sBItemID = sBItemID;
    }
}
}
