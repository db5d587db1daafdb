// Stand-in for the CAD control's command bar (EcCmdBar, hosted by AxEcCmdBar): folders of clickable items,
// painted plainly; a click raises the bar's events.
namespace AxObriMex
{
    using System;
    using System.Collections.Generic;
    using System.Drawing;
    using System.Windows.Forms;
    using ObriMex;

    internal sealed class EcCmdBarStandIn : StandIn
    {
        private const int HeaderHeight = 22;
        private const int ItemHeight = 24;

        private readonly List<Folder> folders = new List<Folder>();
        private int openFolder;
        private int selFolder;
        private int selItem;
        private int startColor = 0xC0C0C0;
        private int endColor = 0x808080;
        private string caption = "";

        public EcCmdBarStandIn(AxHost host) : base(typeof(_DEcCmdBar), typeof(EcCmdBar), host)
        {
            // The real bar brings its folders in its saved state; these are the graphic-input
            // folders and items of the program (mdlGlobals IGA_CmdBar_*).
            AddItemsFolder("Edificio", 3000, 1);
            AddItem(3000, "Perimetro edificio", 1001);
            AddItem(3000, "Zona", 1002);
            AddItem(3000, "Unità di sbarramento", 1003);
            AddItemsFolder("Rete", 3001, 1);
            AddItem(3001, "Centrale", 1101);
            AddItem(3001, "Tratto comune", 1102);
            AddItem(3001, "Mandata", 1103);
            AddItem(3001, "Ritorno", 1104);
            AddItem(3001, "Collegamento", 1105);
            AddItemsFolder("Grafica", 3005, 1);
            AddItem(3005, "Nodo", 1200);
            AddItem(3005, "Linea", 1201);
            AddItem(3005, "Blocco", 1202);
            AddItem(3005, "Testo", 1203);
            openFolder = 3000;
        }

        public int AddItemsFolder(string folderName, int folderItemID, short igaFolder)
        {
            if (Find(folderItemID) != null)
            {
                return 1;
            }
            folders.Add(new Folder { Id = folderItemID, Name = folderName });
            if (openFolder == 0)
            {
                openFolder = folderItemID;
            }
            Repaint();
            return 0;
        }

        public int InsertFolderItem(int parentFolderID, short itemIndex, string itemText, short itemImgPos, int itemDisImgPos, int itemID)
        {
            Folder folder = Find(parentFolderID);
            if (folder == null)
            {
                return 1;
            }
            folder.Items.Insert(Math.Max(0, Math.Min(itemIndex, folder.Items.Count)), new Item { Id = itemID, Text = itemText });
            Repaint();
            return 0;
        }

        public int RemoveItemsFolder(int folderItemID, short removeAlsoImages)
        {
            return folders.Remove(Find(folderItemID)) ? Done() : 1;
        }

        public int RemoveFolderItem(int parentFolderID, int itemID)
        {
            Folder folder = Find(parentFolderID);
            return folder != null && folder.Items.Remove(FindItem(folder, itemID)) ? Done() : 1;
        }

        public void RemoveAll()
        {
            folders.Clear();
            openFolder = selFolder = selItem = 0;
            Repaint();
        }

        public int EnableFolder(int folderItemID, short enable, short redraw)
        {
            Folder folder = Find(folderItemID);
            if (folder == null)
            {
                return 1;
            }
            folder.Enabled = enable != 0;
            return Done();
        }

        public int EnableItem(int folderItemID, int itemID, short enable, short redraw)
        {
            Item item = FindItem(Find(folderItemID), itemID);
            if (item == null)
            {
                return 1;
            }
            item.Enabled = enable != 0;
            return Done();
        }

        public int IsItemEnabled(int parentFolderID, int itemID)
        {
            Folder folder = Find(parentFolderID);
            Item item = FindItem(folder, itemID);
            return item != null && item.Enabled && folder.Enabled ? 1 : 0;
        }

        public int SetSelFolder(int folderItemID)
        {
            if (Find(folderItemID) == null)
            {
                return 1;
            }
            openFolder = folderItemID;
            return Done();
        }

        public int SetSelItem(int folderItemID, int itemID, short selected)
        {
            if (FindItem(Find(folderItemID), itemID) == null)
            {
                return 1;
            }
            if (selected != 0)
            {
                selFolder = folderItemID;
                selItem = itemID;
            }
            else if (selFolder == folderItemID && selItem == itemID)
            {
                selFolder = selItem = 0;
            }
            return Done();
        }

        public void GetSelItem(ref int pFolderItemID, ref int pItemID)
        {
            pFolderItemID = selFolder;
            pItemID = selItem;
        }

        public int GetItemRect(int folderItemID, int itemID, ref int left, ref int top, ref int right, ref int bottom)
        {
            foreach (KeyValuePair<Rectangle, int[]> part in Layout())
            {
                if (part.Value[0] == folderItemID && part.Value[1] == itemID)
                {
                    left = part.Key.Left;
                    top = part.Key.Top;
                    right = part.Key.Right;
                    bottom = part.Key.Bottom;
                    return 0;
                }
            }
            return 1;
        }

        public int GetFolderPos(int folderID)
        {
            return folders.IndexOf(Find(folderID));
        }

        public int GetFolderItemPos(int folderID, int itemID)
        {
            Folder folder = Find(folderID);
            return folder == null ? -1 : folder.Items.IndexOf(FindItem(folder, itemID));
        }

        public void SetBackColors(int start, int end)
        {
            startColor = start;
            endColor = end;
            Repaint();
        }

        public void GetBackColors(ref int pStartColor, ref int pEndColor)
        {
            pStartColor = startColor;
            pEndColor = endColor;
        }

        public void SetBackCaption(string value)
        {
            caption = value ?? "";
        }

        public string GetBackCaption()
        {
            return caption;
        }

        public void Redraw()
        {
            Repaint();
        }

        internal override void Paint(Graphics g, Rectangle bounds)
        {
            if (bounds.Width <= 0 || bounds.Height <= 0)
            {
                return;
            }
            using (var back = new System.Drawing.Drawing2D.LinearGradientBrush(bounds, ColorTranslator.FromOle(startColor), ColorTranslator.FromOle(endColor), 90f))
            {
                g.FillRectangle(back, bounds);
            }
            foreach (KeyValuePair<Rectangle, int[]> part in Layout())
            {
                Folder folder = Find(part.Value[0]);
                Item item = FindItem(folder, part.Value[1]);
                bool enabled = folder.Enabled && (item == null || item.Enabled);
                Rectangle r = part.Key;
                if (item == null)
                {
                    g.FillRectangle(SystemBrushes.Control, r);
                    ControlPaint.DrawBorder3D(g, r, Border3DStyle.Raised);
                }
                else if (part.Value[0] == selFolder && part.Value[1] == selItem)
                {
                    g.FillRectangle(SystemBrushes.Highlight, r);
                }
                TextRenderer.DrawText(g, item == null ? folder.Name : item.Text, Host.Font, r, enabled ? SystemColors.ControlText : SystemColors.GrayText,
                    TextFormatFlags.VerticalCenter | (item == null ? TextFormatFlags.HorizontalCenter : TextFormatFlags.Left) | TextFormatFlags.EndEllipsis);
            }
        }

        internal override void MouseDown(MouseEventArgs e)
        {
            if (e.Button != MouseButtons.Left)
            {
                return;
            }
            foreach (KeyValuePair<Rectangle, int[]> part in Layout())
            {
                if (!part.Key.Contains(e.Location))
                {
                    continue;
                }
                int folderId = part.Value[0];
                int itemId = part.Value[1];
                Item item = FindItem(Find(folderId), itemId);
                short cancel = 0;
                if (item == null)
                {
                    if (folderId != openFolder && Find(folderId).Enabled)
                    {
                        Raise<_DEcCmdBarEvents>(s => s.CmdBarFolderChanging(openFolder, folderId, ref cancel));
                        if (cancel == 0)
                        {
                            openFolder = folderId;
                            Repaint();
                            Raise<_DEcCmdBarEvents>(s => s.CmdBarFolderChanged(folderId));
                        }
                    }
                }
                else if (IsItemEnabled(folderId, itemId) != 0)
                {
                    Raise<_DEcCmdBarEvents>(s => s.CmdBarItemChanging(selFolder, selItem, ref cancel));
                    if (cancel == 0)
                    {
                        selFolder = folderId;
                        selItem = itemId;
                        Repaint();
                        Raise<_DEcCmdBarEvents>(s => s.CmdBarItemClicked(folderId, itemId));
                    }
                }
                return;
            }
        }

        /// <summary>
        /// Outlook-bar layout: the folder headers from the top down to the open one, its items, then
        /// the other headers at the bottom. Each rectangle maps to {folder id, item id (0 = header)}.
        /// </summary>
        private List<KeyValuePair<Rectangle, int[]>> Layout()
        {
            var parts = new List<KeyValuePair<Rectangle, int[]>>();
            Rectangle client = Host.ClientRectangle;
            int open = Math.Max(0, folders.IndexOf(Find(openFolder)));
            for (int i = 0; i < folders.Count; i++)
            {
                int top = i <= open ? i * HeaderHeight : client.Bottom - (folders.Count - i) * HeaderHeight;
                parts.Add(Part(new Rectangle(0, top, client.Width, HeaderHeight), folders[i].Id, 0));
            }
            if (open < folders.Count)
            {
                int top = (open + 1) * HeaderHeight + 4;
                foreach (Item item in folders[open].Items)
                {
                    parts.Add(Part(new Rectangle(4, top, client.Width - 8, ItemHeight), folders[open].Id, item.Id));
                    top += ItemHeight + 2;
                }
            }
            return parts;
        }

        private static KeyValuePair<Rectangle, int[]> Part(Rectangle r, int folderId, int itemId)
        {
            return new KeyValuePair<Rectangle, int[]>(r, new[] { folderId, itemId });
        }

        private void AddItem(int folderId, string text, int itemId)
        {
            InsertFolderItem(folderId, short.MaxValue, text, 0, 0, itemId);
        }

        private Folder Find(int id)
        {
            return folders.Find(f => f.Id == id);
        }

        private static Item FindItem(Folder folder, int id)
        {
            return folder == null ? null : folder.Items.Find(i => i.Id == id);
        }

        private int Done()
        {
            Repaint();
            return 0;
        }

        private sealed class Folder
        {
            public int Id;
            public string Name;
            public bool Enabled = true;
            public readonly List<Item> Items = new List<Item>();
        }

        private sealed class Item
        {
            public int Id;
            public string Text;
            public bool Enabled = true;
        }
    }
}
