// Stand-in for the CAD control's five combos (EcFloorsCmb, EcLayersCmb, EcColorsCmb, EcLTypesCmb,
// EcLDimsCmb): a list with an active entry, painted plainly; activating an entry raises Changing/Changed.
namespace AxObriMex
{
    using System;
    using System.Collections.Generic;
    using System.Drawing;
    using System.Windows.Forms;
    using ObriMex;

    /// <summary>The list every combo keeps: entries by key (an id, an index or a layer id).</summary>
    internal abstract class ComboStandIn : StandIn
    {
        private readonly List<Entry> entries = new List<Entry>();
        private object active;
        private bool enabled = true;

        protected ComboStandIn(Type dispInterface, Type coclass, AxHost host) : base(dispInterface, coclass, host)
        {
        }

        /// <summary>Raises the Changing event of the combo; true when a handler cancelled.</summary>
        protected abstract bool Changing(object key);

        protected abstract void Changed(object key);

        public void ResetContent()
        {
            entries.Clear();
            active = null;
            Repaint();
        }

        public int GetCurSel()
        {
            return entries.FindIndex(e => e.Key.Equals(active));
        }

        public void SetCurSel(int selPos)
        {
            active = selPos >= 0 && selPos < entries.Count ? entries[selPos].Key : null;
            Repaint();
        }

        public int GetDroppedState()
        {
            return 0;
        }

        public void ShowDropDown(short showHide, short saveSelection)
        {
        }

        public void SetEnabled(short value)
        {
            enabled = value != 0;
            Repaint();
        }

        public short IsEnabled()
        {
            return (short)(enabled ? 1 : 0);
        }

        public void SetIGACtrl(EcIGA igaClass)
        {
        }

        protected int Insert(int pos, object key, string name, int rgb, bool activate)
        {
            if (Find(key) != null)
            {
                return 1;
            }
            entries.Insert(pos < 0 || pos > entries.Count ? entries.Count : pos, new Entry { Key = key, Name = name ?? "", Rgb = rgb });
            if (activate || active == null)
            {
                active = key;
            }
            Repaint();
            return 0;
        }

        protected int Modify(object key, string name, int rgb)
        {
            Entry entry = Find(key);
            if (entry == null)
            {
                return 1;
            }
            entry.Name = name ?? "";
            entry.Rgb = rgb;
            Repaint();
            return 0;
        }

        protected int Remove(object key)
        {
            if (!entries.Remove(Find(key)))
            {
                return 1;
            }
            if (key.Equals(active))
            {
                active = entries.Count > 0 ? entries[0].Key : null;
            }
            Repaint();
            return 0;
        }

        /// <summary>Makes the entry active unless a Changing handler cancels; 0 when it became active.</summary>
        protected int Activate(object key)
        {
            if (Find(key) == null || Changing(key))
            {
                return 1;
            }
            active = key;
            Repaint();
            Changed(key);
            return 0;
        }

        protected object Active
        {
            get { return active; }
        }

        internal override void Paint(Graphics g, Rectangle bounds)
        {
            g.Clear(enabled ? SystemColors.Window : SystemColors.Control);
            ControlPaint.DrawBorder3D(g, bounds, Border3DStyle.Sunken);
            Entry entry = Find(active);
            Rectangle text = new Rectangle(bounds.Left + 4, bounds.Top, bounds.Width - 8 - bounds.Height, bounds.Height);
            if (entry != null && entry.Rgb >= 0)
            {
                using (Brush swatch = new SolidBrush(ColorTranslator.FromOle(entry.Rgb)))
                {
                    g.FillRectangle(swatch, text.Left, bounds.Top + 4, bounds.Height - 8, bounds.Height - 8);
                }
                text = new Rectangle(text.Left + bounds.Height - 4, text.Top, text.Width - bounds.Height + 4, text.Height);
            }
            TextRenderer.DrawText(g, entry == null ? "" : entry.Name, Host.Font, text, enabled ? SystemColors.WindowText : SystemColors.GrayText,
                TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
            ControlPaint.DrawComboButton(g, bounds.Right - bounds.Height, bounds.Top, bounds.Height, bounds.Height, enabled ? ButtonState.Normal : ButtonState.Inactive);
        }

        /// <summary>A click drops the list down; choosing an entry activates it.</summary>
        internal override void MouseDown(MouseEventArgs e)
        {
            if (!enabled || e.Button != MouseButtons.Left || entries.Count == 0)
            {
                return;
            }
            var list = new ContextMenuStrip();
            foreach (Entry entry in entries)
            {
                object key = entry.Key;
                var choice = new ToolStripMenuItem(entry.Name) { Checked = key.Equals(active) };
                choice.Click += (sender, args) => Activate(key);
                list.Items.Add(choice);
            }
            list.Closed += (sender, args) => list.BeginInvoke(new MethodInvoker(list.Dispose));
            list.Show(Host, new Point(0, Host.Height));
        }

        private Entry Find(object key)
        {
            return key == null ? null : entries.Find(e => e.Key.Equals(key));
        }

        private sealed class Entry
        {
            public object Key;
            public string Name;
            public int Rgb = -1;
        }
    }

    internal sealed class EcFloorsCmbStandIn : ComboStandIn
    {
        public EcFloorsCmbStandIn(AxHost host) : base(typeof(_DEcFloorsCmb), typeof(EcFloorsCmb), host)
        {
        }

        public int AddFloor(string floorName, short floorActive, short floorVisible, int floorID)
        {
            return Insert(-1, floorID, floorName, -1, floorActive != 0);
        }

        public int InsertFloor(int insertPos, string floorName, short floorActive, short floorVisible, int floorID)
        {
            return Insert(insertPos, floorID, floorName, -1, floorActive != 0);
        }

        public int ModifyFloorData(int floorID, string floorName, short floorActive, short floorVisible)
        {
            return Modify(floorID, floorName, -1);
        }

        public int RemoveFloor(int floorID)
        {
            return Remove(floorID);
        }

        public int ActivateFloor(int floorID)
        {
            return Activate(floorID);
        }

        public int GetActiveFloor()
        {
            return Active == null ? 0 : (int)Active;
        }

        protected override bool Changing(object key)
        {
            short cancel = 0;
            Raise<_DEcFloorsCmbEvents>(s => s.SelectedFloorChanging((int)key, ref cancel));
            return cancel != 0;
        }

        protected override void Changed(object key)
        {
            Raise<_DEcFloorsCmbEvents>(s => s.SelectedFloorChanged((int)key));
        }
    }

    internal sealed class EcLayersCmbStandIn : ComboStandIn
    {
        public EcLayersCmbStandIn(AxHost host) : base(typeof(_DEcLayersCmb), typeof(EcLayersCmb), host)
        {
        }

        public int AddLayer(string layerID, string layerName, int layerColorIdx, int layerLType, short layerVisible, short layerEnabled)
        {
            return Insert(-1, layerID, layerName, -1, false);
        }

        public int InsertLayer(int insertPos, string layerID, string layerName, int layerColorIdx, int layerLType, short layerVisible, short layerEnabled)
        {
            return Insert(insertPos, layerID, layerName, -1, false);
        }

        public int ModifyLayerData(string layerID, string layerName, int layerColorIdx, int layerLType, short layerVisible, short layerEnabled)
        {
            return Modify(layerID, layerName, -1);
        }

        public int RemoveLayer(string layerID)
        {
            return Remove(layerID);
        }

        public int ActivateLayer(string layerID)
        {
            return Activate(layerID);
        }

        public string GetActiveLayer()
        {
            return (string)Active ?? "";
        }

        protected override bool Changing(object key)
        {
            short cancel = 0;
            Raise<_DEcLayersCmbEvents>(s => s.SelectedLayerChanging((string)key, ref cancel));
            return cancel != 0;
        }

        protected override void Changed(object key)
        {
            Raise<_DEcLayersCmbEvents>(s => s.SelectedLayerChanged((string)key));
        }
    }

    internal sealed class EcColorsCmbStandIn : ComboStandIn
    {
        public EcColorsCmbStandIn(AxHost host) : base(typeof(_DEcColorsCmb), typeof(EcColorsCmb), host)
        {
        }

        public int AddColor(string colorName, int colorIdx, int colorRGB)
        {
            return Insert(-1, colorIdx, colorName, colorRGB, false);
        }

        public int InsertColor(int insertPos, string colorName, int colorIdx, int colorRGB)
        {
            return Insert(insertPos, colorIdx, colorName, colorRGB, false);
        }

        public int ModifyColorData(int colorIdx, string colorName, int colorRGB)
        {
            return Modify(colorIdx, colorName, colorRGB);
        }

        public int RemoveColor(int colorIdx)
        {
            return Remove(colorIdx);
        }

        public int ActivateColor(int colorIdx)
        {
            return Activate(colorIdx);
        }

        public int GetActiveColor()
        {
            return Active == null ? -1 : (int)Active;
        }

        protected override bool Changing(object key)
        {
            short cancel = 0;
            Raise<_DEcColorsCmbEvents>(s => s.SelectedColorChanging((int)key, ref cancel));
            return cancel != 0;
        }

        protected override void Changed(object key)
        {
            Raise<_DEcColorsCmbEvents>(s => s.SelectedColorChanged((int)key));
        }
    }

    internal sealed class EcLTypesCmbStandIn : ComboStandIn
    {
        public EcLTypesCmbStandIn(AxHost host) : base(typeof(_DEcLTypesCmb), typeof(EcLTypesCmb), host)
        {
        }

        public int AddLType(string lTypeName, int lTypeIdx)
        {
            return Insert(-1, lTypeIdx, lTypeName, -1, false);
        }

        public int InsertLType(int insertPos, string lTypeName, int lTypeIdx)
        {
            return Insert(insertPos, lTypeIdx, lTypeName, -1, false);
        }

        public int ModifyLTypeData(int lTypeIdx, string lTypeName)
        {
            return Modify(lTypeIdx, lTypeName, -1);
        }

        public int RemoveLType(int lTypeIdx)
        {
            return Remove(lTypeIdx);
        }

        public int ActivateLType(int lTypeIdx)
        {
            return Activate(lTypeIdx);
        }

        public int GetActiveLType()
        {
            return Active == null ? -1 : (int)Active;
        }

        protected override bool Changing(object key)
        {
            short cancel = 0;
            Raise<_DEcLTypesCmbEvents>(s => s.SelectedLTypeChanging((int)key, ref cancel));
            return cancel != 0;
        }

        protected override void Changed(object key)
        {
            Raise<_DEcLTypesCmbEvents>(s => s.SelectedLTypeChanged((int)key));
        }
    }

    internal sealed class EcLDimsCmbStandIn : ComboStandIn
    {
        public EcLDimsCmbStandIn(AxHost host) : base(typeof(_DEcLDimsCmb), typeof(EcLDimsCmb), host)
        {
        }

        public int AddLDim(string lDimName, int lDimIdx)
        {
            return Insert(-1, lDimIdx, lDimName, -1, false);
        }

        public int InsertLDim(int insertPos, string lDimName, int lDimIdx)
        {
            return Insert(insertPos, lDimIdx, lDimName, -1, false);
        }

        public int ModifyLDimData(int lDimIdx, string lDimName)
        {
            return Modify(lDimIdx, lDimName, -1);
        }

        public int RemoveLDim(int lDimIdx)
        {
            return Remove(lDimIdx);
        }

        public int ActivateLDim(int lDimIdx)
        {
            return Activate(lDimIdx);
        }

        public int GetActiveLDim()
        {
            return Active == null ? -1 : (int)Active;
        }

        protected override bool Changing(object key)
        {
            short cancel = 0;
            Raise<_DEcLDimsCmbEvents>(s => s.SelectedLDimChanging((int)key, ref cancel));
            return cancel != 0;
        }

        protected override void Changed(object key)
        {
            Raise<_DEcLDimsCmbEvents>(s => s.SelectedLDimChanged((int)key));
        }
    }
}
