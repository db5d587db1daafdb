// Stand-in for the CAD control's status bar (EcStatusBar, hosted by AxEcStatusBar): items with text or a
// progress bar, painted plainly; mouse buttons on an item raise the bar's item events.
namespace AxObriMex
{
    using System;
    using System.Collections.Generic;
    using System.Drawing;
    using System.Windows.Forms;
    using ObriMex;

    internal sealed class EcStatusBarStandIn : StandIn
    {
        private readonly List<SBItem> items = new List<SBItem>();
        private bool enabled = true;

        public EcStatusBarStandIn(AxHost host) : base(typeof(_DEcStatusBar), typeof(EcStatusBar), host)
        {
        }

        public int AddSBItem(int sBItemID, short sBItemType, int sBItemFormat, short sBItemPos, int sBItemWidth)
        {
            items.Remove(Find(sBItemID));
            items.Add(new SBItem { Id = sBItemID, Pos = sBItemPos, Width = sBItemWidth });
            items.Sort((a, b) => a.Pos.CompareTo(b.Pos));
            return Done();
        }

        public int RemoveSBItem(int sBItemID)
        {
            return items.Remove(Find(sBItemID)) ? Done() : 1;
        }

        public int SetSBItemText(int sBItemID, string sBItemText)
        {
            SBItem item = Find(sBItemID);
            if (item == null)
            {
                return 1;
            }
            item.Text = sBItemText ?? "";
            return Done();
        }

        public int SetSBItemTextEx(int sBItemID, string sBItemText, int sBTextType, int sBTextElapse)
        {
            return SetSBItemText(sBItemID, sBItemText);
        }

        public int ConfigureSBItem(int sBItemID, int fGColor, int bKColor)
        {
            SBItem item = Find(sBItemID);
            if (item == null)
            {
                return 1;
            }
            item.Fore = ColorTranslator.FromOle(fGColor);
            item.Back = ColorTranslator.FromOle(bKColor);
            return Done();
        }

        public int SetSBItemExtData(int sBItemID, int extData)
        {
            SBItem item = Find(sBItemID);
            if (item == null)
            {
                return 1;
            }
            item.ExtData = extData;
            return 0;
        }

        public int GetSBItemExtData(int sBItemID)
        {
            SBItem item = Find(sBItemID);
            return item == null ? 0 : item.ExtData;
        }

        public void SetItemEnabled(int sBItemID, short value)
        {
            SBItem item = Find(sBItemID);
            if (item != null)
            {
                item.Enabled = value != 0;
                Repaint();
            }
        }

        public void SetEnabled(short value)
        {
            enabled = value != 0;
            Repaint();
        }

        public int SetProgressItem(int sBItemID, int minProgressValue, int maxProgressValue, int startProgressValue, string progressText)
        {
            SBItem item = Find(sBItemID);
            if (item == null)
            {
                return 1;
            }
            item.Progress = true;
            item.Min = minProgressValue;
            item.Max = maxProgressValue;
            item.Value = startProgressValue;
            item.ProgressText = progressText ?? "";
            item.SubInfo = "";
            return Done();
        }

        public int SetProgressItemBtn(int sBItemID, int minProgressValue, int maxProgressValue, int startProgressValue, string progressText, string buttonText)
        {
            return SetProgressItem(sBItemID, minProgressValue, maxProgressValue, startProgressValue, progressText);
        }

        public int SetProgressItemSubInfo(int sBItemID, string progressSubInfo)
        {
            SBItem item = Find(sBItemID);
            if (item == null)
            {
                return 1;
            }
            item.SubInfo = progressSubInfo ?? "";
            return Done();
        }

        public int SetProgressPos(int sBItemID, int progressValue)
        {
            SBItem item = Find(sBItemID);
            if (item == null)
            {
                return 1;
            }
            item.Value = progressValue;
            return Done();
        }

        public int GetProgressPos(int sBItemID, ref int pProgressValue)
        {
            SBItem item = Find(sBItemID);
            if (item == null)
            {
                return 1;
            }
            pProgressValue = item.Value;
            return 0;
        }

        public int ResetProgressState(int sBItemID)
        {
            SBItem item = Find(sBItemID);
            if (item == null)
            {
                return 1;
            }
            item.Progress = false;
            item.Value = item.Min = item.Max = 0;
            return Done();
        }

        internal override void Paint(Graphics g, Rectangle bounds)
        {
            g.Clear(SystemColors.Control);
            foreach (KeyValuePair<Rectangle, SBItem> part in Layout())
            {
                Rectangle r = part.Key;
                SBItem item = part.Value;
                using (Brush back = new SolidBrush(item.Back))
                {
                    g.FillRectangle(back, r);
                }
                ControlPaint.DrawBorder3D(g, r, Border3DStyle.SunkenOuter);
                string text = item.Text;
                if (item.Progress)
                {
                    int span = item.Max - item.Min;
                    int done = span <= 0 ? 0 : (int)((long)(r.Width - 2) * Math.Max(0, Math.Min(span, item.Value - item.Min)) / span);
                    g.FillRectangle(SystemBrushes.Highlight, r.Left + 1, r.Top + 1, done, r.Height - 2);
                    text = item.ProgressText + (item.SubInfo.Length > 0 ? " - " + item.SubInfo : "");
                }
                TextRenderer.DrawText(g, text, Host.Font, r, enabled && item.Enabled ? item.Fore : SystemColors.GrayText,
                    TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
            }
        }

        internal override void MouseDown(MouseEventArgs e)
        {
            Mouse(e, (s, id, p) => { if (e.Button == MouseButtons.Left) s.SBItemLButtonDown(id, p.X, p.Y); else s.SBItemRButtonDown(id, p.X, p.Y); });
        }

        internal override void MouseUp(MouseEventArgs e)
        {
            Mouse(e, (s, id, p) => { if (e.Button == MouseButtons.Left) s.SBItemLButtonUp(id, p.X, p.Y); else s.SBItemRButtonUp(id, p.X, p.Y); });
        }

        internal override void MouseDoubleClick(MouseEventArgs e)
        {
            Mouse(e, (s, id, p) => { if (e.Button == MouseButtons.Left) s.SBItemLButtonDblClk(id, p.X, p.Y); });
        }

        /// <summary>Raises an item event for the item under the mouse, with screen coordinates.</summary>
        private void Mouse(MouseEventArgs e, Action<_DEcStatusBarEvents, int, Point> raise)
        {
            if (!enabled)
            {
                return;
            }
            foreach (KeyValuePair<Rectangle, SBItem> part in Layout())
            {
                if (part.Key.Contains(e.Location) && part.Value.Enabled)
                {
                    Point screen = Host.PointToScreen(e.Location);
                    Raise<_DEcStatusBarEvents>(s => raise(s, part.Value.Id, screen));
                    return;
                }
            }
        }

        /// <summary>Items left to right in the order of their position; the last one takes the rest.</summary>
        private List<KeyValuePair<Rectangle, SBItem>> Layout()
        {
            var parts = new List<KeyValuePair<Rectangle, SBItem>>();
            Rectangle client = Host.ClientRectangle;
            int left = 0;
            for (int i = 0; i < items.Count; i++)
            {
                int width = i == items.Count - 1 ? Math.Max(items[i].Width, client.Width - left) : items[i].Width;
                parts.Add(new KeyValuePair<Rectangle, SBItem>(new Rectangle(left, 0, width, client.Height), items[i]));
                left += width;
            }
            return parts;
        }

        private SBItem Find(int id)
        {
            return items.Find(i => i.Id == id);
        }

        private int Done()
        {
            Repaint();
            return 0;
        }

        private sealed class SBItem
        {
            public int Id;
            public int Pos;
            public int Width;
            public string Text = "";
            public bool Enabled = true;
            public Color Fore = SystemColors.ControlText;
            public Color Back = SystemColors.Control;
            public int ExtData;
            public bool Progress;
            public int Min;
            public int Max;
            public int Value;
            public string ProgressText = "";
            public string SubInfo = "";
        }
    }
}
