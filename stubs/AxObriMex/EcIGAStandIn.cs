// Stand-in for the CAD control's drawing area (EcIGA, hosted by AxEcIGA): it keeps the work, view, zoom,
// floor (those of the work's IGA.ini), selection and colour state its callers read back and raises the
// matching events; it draws no plant, so it prints a plain surface and exports empty DXF drawings.
namespace AxObriMex
{
    using System;
    using System.Collections.Generic;
    using System.Drawing;
    using System.IO;
    using ObriMex;

    internal sealed class EcIGAStandIn : StandIn
    {
        // Default colours (OLE BGR) of the named palette entries 0 to 14, see enumIGAColorNum.
        private static readonly int[] NamedColors =
        {
            0x000000, 0x0000FF, 0x00FFFF, 0x00FF00, 0xFFFF00, 0xFF0000, 0xFF00FF, 0x000000,
            0x000080, 0x008080, 0x008000, 0x808000, 0x800000, 0x800080, 0xFFFFFF
        };

        private readonly Dictionary<int, IGAColor> colors = new Dictionary<int, IGAColor>();
        private readonly List<int> floors = new List<int>();
        private readonly List<object> selected = new List<object>();
        private readonly List<string> shownDBNames = new List<string>();
        private readonly List<object> plugins = new List<object>();
        private string workMainFolder;
        private string igaFolderName = "";
        private bool workOpen;
        private bool drawAreaShown = true;
        private bool orbit;
        private enumIGAView activeView = enumIGAView.IGA_3DViewSO;
        private int zoomUndo;
        private short maxUndo = 10;
        private int activeFloor;
        private enumIGANumColors numColors = enumIGANumColors.IGA_NumColors256;
        private int bkColorBlack;

        public EcIGAStandIn(AxHost host) : base(typeof(_DEcIGA), typeof(EcIGA), host)
        {
        }

        public string IGAAppINIFilePath { get; set; }

        public string IGAUnitsFormat { get; set; }

        public string IGAUnitsValue { get; set; }

        public string IGAParentAppName { get; set; }

        public string IGAAppObjsDBName { get; set; }

        public enumIGAWorkType IGAWorkType { get; set; }

        public int IGABkColorBlack
        {
            get { return bkColorBlack; }
            set { bkColorBlack = value; Repaint(); }
        }

        public void IGASetIGAWorkingMode(enumIGAWorkingMode workingMode)
        {
        }

        public void IGASetIGAFolderName(string name)
        {
            igaFolderName = name ?? "";
        }

        public bool IGASetWorkMainFolder(string workFolder)
        {
            workMainFolder = workFolder;
            return Directory.Exists(workFolder);
        }

        public bool IGAOpenWork()
        {
            if (workMainFolder == null || !Directory.Exists(workMainFolder))
            {
                return false;
            }
            workOpen = true;
            zoomUndo = 0;
            ReadFloors();
            Repaint();
            Raise<_DEcIGAEvents>(s => s.IGAWorkStatusChanged((int)enumIGAWorkStatus.IGA_NORMAL_VIEW));
            return true;
        }

        public bool IGAOpenWorkEx(int applyZFactor)
        {
            return IGAOpenWork();
        }

        public bool IGACanEndWork()
        {
            return true;
        }

        public bool IGAEndWork()
        {
            if (workOpen)
            {
                workOpen = false;
                orbit = false;
                zoomUndo = 0;
                floors.Clear();
                selected.Clear();
                Repaint();
                Raise<_DEcIGAEvents>(s => s.IGAWorkStatusChanged((int)enumIGAWorkStatus.IGA_NO_WORK));
            }
            return true;
        }

        public bool IGAEndWorkEx(int discardChanges)
        {
            return IGAEndWork();
        }

        public void IGAShowDrawArea(short show)
        {
            drawAreaShown = show != 0;
            Repaint();
        }

        public void IGAClearDrawArea()
        {
            Repaint();
        }

        public void IGARefreshDrawArea()
        {
            Repaint();
        }

        public void IGASetDBCFocus()
        {
            Host.Focus();
        }

        public enumIGARetVal IGASet3DViewMode(enumIGAStatus enable, enumIGAView viewType)
        {
            if (!workOpen)
            {
                return enumIGARetVal.IGA_ERROR;
            }
            if (viewType == enumIGAView.IGA_3DViewOrbit)
            {
                orbit = enable == enumIGAStatus.IGA_ON;
                Raise<_DEcIGAEvents>(s => s.IGAAction(enumIGAAction.IGA_Action3DOrbit, enable, 0));
            }
            else if (enable == enumIGAStatus.IGA_ON)
            {
                if (orbit)
                {
                    orbit = false;
                    Raise<_DEcIGAEvents>(s => s.IGAAction(enumIGAAction.IGA_Action3DOrbit, enumIGAStatus.IGA_OFF, 0));
                }
                activeView = viewType;
                Raise<_DEcIGAEvents>(s => s.IGAActive3DView(viewType));
            }
            Repaint();
            return enumIGARetVal.IGA_SUCCESS;
        }

        public int IGASet3DViewModeEx(enumIGAStatus enable, enumIGAView viewType, enumIGAStatus restoreEditor)
        {
            return (int)IGASet3DViewMode(enable, viewType);
        }

        public enumIGAView IGAGetActive3DView()
        {
            return activeView;
        }

        public void IGASetMaxUndo(short value)
        {
            maxUndo = value;
        }

        public void IGAZoom(enumIGAZoom zoomType)
        {
            if (!workOpen)
            {
                return;
            }
            if (zoomType == enumIGAZoom.IGA_ZoomUNDO)
            {
                zoomUndo = Math.Max(0, zoomUndo - 1);
            }
            else
            {
                zoomUndo = Math.Min(zoomUndo + 1, Math.Max((int)maxUndo, 1));
            }
            Repaint();
            Raise<_DEcIGAEvents>(s => s.IGAEndZoom());
        }

        public int IGAGetNumZoomUndo()
        {
            return zoomUndo;
        }

        public int IGAAddFloor(IGAFloor floorClass)
        {
            int id = floors.Count == 0 ? 1 : floors[floors.Count - 1] + 1;
            floors.Add(id);
            return id;
        }

        public enumIGARetVal IGADelFloor(int floorID)
        {
            return floors.Remove(floorID) ? enumIGARetVal.IGA_SUCCESS : enumIGARetVal.IGA_ERROR;
        }

        public int IGAGetNumFloors()
        {
            return floors.Count;
        }

        public int IGAFloorExists(int floorID)
        {
            return floors.Contains(floorID) ? 1 : 0;
        }

        public int IGASetActiveFloor(int floorID)
        {
            if (!floors.Contains(floorID))
            {
                return 1;
            }
            activeFloor = floorID;
            Raise<_DEcIGAEvents>(s => s.IGAActiveFloorChanged(floorID));
            return 0;
        }

        public int IGAGetActiveFloorID()
        {
            return activeFloor;
        }

        /// <summary>Registers a plug-in module; its id is what the control's events carry as pluginID.</summary>
        public int IGAAddPlugin(object pluginClass)
        {
            int id = plugins.IndexOf(pluginClass);
            if (id < 0)
            {
                plugins.Add(pluginClass);
                id = plugins.Count - 1;
            }
            return id + 1;
        }

        public int IGAReleasePlugins()
        {
            plugins.Clear();
            return 0;
        }

        public int IGAAddShowDBName(string showDBName, int showDBGroup)
        {
            if (!shownDBNames.Contains(showDBName))
            {
                shownDBNames.Add(showDBName);
            }
            return 0;
        }

        public int IGARemoveShowDBName(string showDBName)
        {
            return shownDBNames.Remove(showDBName) ? 0 : 1;
        }

        public int IGAAddSelectedNTT(object selectedNTTClass)
        {
            selected.Add(selectedNTTClass);
            Repaint();
            return 0;
        }

        public void IGARemoveSelectedNTT()
        {
            selected.Clear();
            Repaint();
        }

        public void IGARemoveSelectedNTTEx(int updateAlso)
        {
            IGARemoveSelectedNTT();
        }

        public void IGACancelSelection(int resetSelectedNTT)
        {
            IGARemoveSelectedNTT();
        }

        public int IGAGetNumSelectedNTTs()
        {
            return selected.Count;
        }

        public void IGAGetSelectedNTTID(int nttPos, ref string id)
        {
            id = nttPos >= 0 && nttPos < selected.Count ? Convert.ToString(selected[nttPos]) : "";
        }

        public enumIGAStatus IGAIsSomethingSelected()
        {
            return selected.Count > 0 ? enumIGAStatus.IGA_ON : enumIGAStatus.IGA_OFF;
        }

        public enumIGAStatus IGACanDeleteSelection()
        {
            return IGAIsSomethingSelected();
        }

        public void IGASetNumColors(enumIGANumColors value)
        {
            numColors = value;
        }

        public enumIGANumColors IGAGetNumColors()
        {
            return numColors;
        }

        public IGAColor IGAGetColor(int colorNum)
        {
            if (colorNum < 0 || colorNum > (int)numColors)
            {
                return null;
            }
            IGAColor kept;
            if (colors.TryGetValue(colorNum, out kept))
            {
                return new PaletteColor(kept.ColorNum, kept.ColorDescr, kept.ColorRGBValue);
            }
            return new PaletteColor(colorNum, colorNum < NamedColors.Length ? ((enumIGAColorNum)colorNum).ToString() : "", colorNum < NamedColors.Length ? NamedColors[colorNum] : 0xC0C0C0);
        }

        public enumIGARetVal IGAModifyColor(IGAColor colorClass)
        {
            if (colorClass == null || colorClass.ColorNum < 0 || colorClass.ColorNum > (int)numColors)
            {
                return enumIGARetVal.IGA_ERROR;
            }
            colors[colorClass.ColorNum] = new PaletteColor(colorClass.ColorNum, colorClass.ColorDescr, colorClass.ColorRGBValue);
            return enumIGARetVal.IGA_SUCCESS;
        }

        // The exports write what is drawn, which is nothing here: a DXF with an empty entities
        // section, one per floor of the work (PIANO<id>.DXF) in the plants folder. 0 when written.
        public int IGAExportDXFPlants(string plantsFolder, string showDBSToAdd)
        {
            if (!workOpen)
            {
                return 1;
            }
            int result = 0;
            foreach (int floor in floors)
            {
                result |= WriteDXF(Path.Combine(plantsFolder, "PIANO" + floor + ".DXF"));
            }
            return result;
        }

        public int IGAExportDXFAsson(string assonFileName, string showDBSToAdd)
        {
            return workOpen ? WriteDXF(assonFileName) : 1;
        }

        // Prints the draw area's surface on the printer the user picks. 0 when printed or cancelled.
        public int IGAPrintDrawing()
        {
            using (var document = new System.Drawing.Printing.PrintDocument())
            using (var dialog = new System.Windows.Forms.PrintDialog())
            {
                dialog.Document = document;
                if (dialog.ShowDialog(Host) != System.Windows.Forms.DialogResult.OK)
                {
                    return 0;
                }
                document.PrintPage += (sender, e) => Paint(e.Graphics, e.MarginBounds);
                try
                {
                    document.Print();
                    return 0;
                }
                catch (Exception)
                {
                    return 1;
                }
            }
        }

        // The control's floor distance dialog is not rebuilt: nothing is chosen (1).
        public int IGAChooseViewCoordZMultiplier()
        {
            return 1;
        }

        private static int WriteDXF(string fileName)
        {
            try
            {
                File.WriteAllText(fileName, "0\nSECTION\n2\nENTITIES\n0\nENDSEC\n0\nEOF\n");
                return 0;
            }
            catch (Exception)
            {
                return 1;
            }
        }

        // The floors of an opened work are those its IGA.ini lists: [IMPOSTAZIONI] PIANI, [PIANOn] ID.
        private void ReadFloors()
        {
            floors.Clear();
            string ini = Path.Combine(Path.Combine(workMainFolder, igaFolderName), "IGA.ini");
            if (!File.Exists(ini))
            {
                return;
            }
            var values = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            string section = "";
            foreach (string raw in File.ReadAllLines(ini))
            {
                string line = raw.Trim();
                int eq = line.IndexOf('=');
                if (line.StartsWith("[") && line.EndsWith("]"))
                {
                    section = line.Substring(1, line.Length - 2);
                }
                else if (eq > 0)
                {
                    values[section + "|" + line.Substring(0, eq).Trim()] = line.Substring(eq + 1).Trim();
                }
            }
            string value;
            int count, id;
            if (!values.TryGetValue("IMPOSTAZIONI|PIANI", out value) || !int.TryParse(value, out count))
            {
                return;
            }
            for (int n = 1; n <= count; n++)
            {
                if (values.TryGetValue("PIANO" + n + "|ID", out value) && int.TryParse(value, out id) && id > 0)
                {
                    floors.Add(id);
                }
            }
        }

        internal override void Paint(Graphics g, Rectangle bounds)
        {
            g.Clear(bkColorBlack != 0 ? Color.Black : Color.White);
            if (!drawAreaShown || !workOpen)
            {
                return;
            }
            string text = Path.Combine(workMainFolder, igaFolderName) + Environment.NewLine
                + (orbit ? "3D orbit" : activeView.ToString().Replace("IGA_3DView", "3D ")) + Environment.NewLine
                + floors.Count + " floor(s), " + selected.Count + " selected";
            using (Brush brush = new SolidBrush(Color.Gray))
            {
                g.DrawString(text, Host.Font, brush, 4, 4);
            }
        }

        private sealed class PaletteColor : IGAColor
        {
            public PaletteColor(int num, string descr, int rgb)
            {
                ColorNum = num;
                ColorDescr = descr;
                ColorRGBValue = rgb;
            }

            public string ColorDescr { get; set; }

            public int ColorNum { get; set; }

            public int ColorRGBValue { get; set; }
        }
    }
}
