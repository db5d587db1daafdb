/*
 * Holds the data for the two selection events of AxEcLDimsCmb. Each constructor copies its
 * parameters into public fields, and the Raise methods pass these objects unchanged to handlers.
 */
using System.Windows.Forms;

namespace AxObriMex
{
    public class _DEcLDimsCmbEvents_SelectedLDimChangedEvent
    {
    
        public int lDimIndex;
        
        public _DEcLDimsCmbEvents_SelectedLDimChangedEvent(int lDimIndex)
        {
            this.lDimIndex = lDimIndex;
        }
    }

    public class _DEcLDimsCmbEvents_SelectedLDimChangingEvent
    {
    
        public int lDimIndex;
        
        /// <summary>
        /// This is a short, not a bool. The class stores whatever value it is given and never
        /// checks it.
        /// </summary>
        public short cancel;
        
        public _DEcLDimsCmbEvents_SelectedLDimChangingEvent(int lDimIndex, short cancel)
        {
            this.lDimIndex = lDimIndex;
            this.cancel = cancel;
        }
    }
}
