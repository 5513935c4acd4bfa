// Stands in for AutoCAD: Autodesk.AutoCAD.Windows (status bar panes, colour/linetype dialogs, file dialogs, palettes),
// the dialogs shown as plain WinForms windows.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Autodesk.AutoCAD.DatabaseServices;

namespace Autodesk.AutoCAD.Windows
{
    [Flags] public enum PaneStyles { Normal = 1, NoBorders = 2, PopOut = 4, Command = 8, Stretch = 16, ShowInApplicationStatusBar = 32, ShowInStatusBar = 64 }
    public enum StatusBarMouseButton { Left = 0, Right = 1, Middle = 2 }

    public class StatusBarMouseDownEventArgs : EventArgs
    {
        public StatusBarMouseDownEventArgs(MouseButtons button, int x, int y, bool doubleClick) { Button = button; X = x; Y = y; DoubleClick = doubleClick; }
        public MouseButtons Button { get; }
        public int X { get; }
        public int Y { get; }
        public bool DoubleClick { get; }
        public Point Location => new Point(X, Y);
    }
    public delegate void StatusBarMouseDownEventHandler(object sender, StatusBarMouseDownEventArgs e);

    public class StatusBarItem
    {
        public string ToolTipText { get; set; } = "";
        public Icon Icon { get; set; }
        public bool Visible { get; set; } = true;
        public bool Enabled { get; set; } = true;
        public event StatusBarMouseDownEventHandler MouseDown;
        /// <summary>
        /// Does nothing in this stub, unlike AutoCAD, which opens the given menu at that point on
        /// its status bar.
        /// </summary>
        public void DisplayContextMenu(ContextMenu m, Point p) { }
        public void DisplayContextMenu(ContextMenuStrip m, Point p) { }
        internal void RaiseMouseDown(StatusBarMouseDownEventArgs e) => MouseDown?.Invoke(this, e);
    }

    public class Pane : StatusBarItem
    {
        public string Text { get; set; } = "";
        public PaneStyles Style { get; set; } = PaneStyles.Normal;
        public int MinimumWidth { get; set; }
        public int MaximumWidth { get; set; }
    }
    /// <summary>
    /// ShowBubbleWindow does nothing here, unlike AutoCAD, which pops up the bubble notification by
    /// the tray item.
    /// </summary>
    public class TrayItem : StatusBarItem { public void ShowBubbleWindow(TrayItemBubbleWindow w) { } public TrayItem() { } }
    public class TrayItemBubbleWindow { public string Title { get; set; } public string Text { get; set; } public string HyperText { get; set; } public string HyperLink { get; set; } }

    public class PaneCollection : IEnumerable
    {
        readonly List<Pane> panes = new List<Pane>();
        public int Count => panes.Count;
        public Pane this[int i] => panes[i];
        public int Add(Pane p) { panes.Add(p); return panes.Count - 1; }
        public void Insert(int i, Pane p) => panes.Insert(Math.Max(0, Math.Min(panes.Count, i)), p);
        public void Remove(Pane p) => panes.Remove(p);
        public void RemoveAt(int i) => panes.RemoveAt(i);
        public bool Contains(Pane p) => panes.Contains(p);
        public int IndexOf(Pane p) => panes.IndexOf(p);
        public void Clear() => panes.Clear();
        public IEnumerator GetEnumerator() => panes.ToList().GetEnumerator();
    }
    public class TrayItemCollection : IEnumerable
    {
        readonly List<TrayItem> items = new List<TrayItem>();
        public int Count => items.Count;
        public TrayItem this[int i] => items[i];
        public int Add(TrayItem t) { items.Add(t); return items.Count - 1; }
        public void Remove(TrayItem t) => items.Remove(t);
        public IEnumerator GetEnumerator() => items.ToList().GetEnumerator();
    }

    /// <summary>Index-colour dialog: a small WinForms window with the colour number and a swatch.</summary>
    public class ColorDialog : IDisposable
    {
        [Flags] public enum ColorTabs { ACITab = 1, TrueColorTab = 2, ColorBookTab = 4 }
        public Colors.Color Color { get; set; } = Colors.Color.FromColorIndex(Colors.ColorMethod.ByLayer, 256);
        public bool IncludeByBlockByLayer { get; set; }
        public ColorTabs Tabs { get; private set; } = ColorTabs.ACITab;
        /// <summary>
        /// Tabs is only stored, so the window always shows just the index-colour number; AutoCAD's
        /// dialog shows the True Color and Color Books tabs that are asked for.
        /// </summary>
        public void SetDialogTabs(ColorTabs tabs) => Tabs = tabs;
        public DialogResult ShowDialog()
        {
            using (var f = new Form { Text = "Select Color", FormBorderStyle = FormBorderStyle.FixedDialog, Width = 300, Height = 170, StartPosition = FormStartPosition.CenterScreen, MinimizeBox = false, MaximizeBox = false })
            {
                var num = new NumericUpDown { Minimum = IncludeByBlockByLayer ? 0 : 1, Maximum = IncludeByBlockByLayer ? 256 : 255, Left = 12, Top = 12, Width = 80, Value = Math.Max(IncludeByBlockByLayer ? 0 : 1, Math.Min(IncludeByBlockByLayer ? 256 : 255, (int)Color.ColorIndex)) };
                var sw = new Panel { Left = 110, Top = 12, Width = 60, Height = 22, BorderStyle = BorderStyle.FixedSingle };
                void Upd() { sw.BackColor = Colors.Color.FromColorIndex(Colors.ColorMethod.ByAci, (short)Math.Max(1, Math.Min(255, (int)num.Value))).ColorValue; }
                num.ValueChanged += (s, e) => Upd(); Upd();
                var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Left = 110, Top = 90, Width = 75 };
                var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Left = 195, Top = 90, Width = 75 };
                f.Controls.AddRange(new Control[] { num, sw, ok, cancel }); f.AcceptButton = ok; f.CancelButton = cancel;
                var r = AcStandIn.HostSession.ShowModal(f, null);
                if (r == DialogResult.OK)
                {
                    int v = (int)num.Value;
                    Color = v == 256 ? Colors.Color.FromColorIndex(Colors.ColorMethod.ByLayer, 256) : v == 0 ? Colors.Color.FromColorIndex(Colors.ColorMethod.ByBlock, 0) : Colors.Color.FromColorIndex(Colors.ColorMethod.ByAci, (short)v);
                }
                return r;
            }
        }
        public bool? ShowModal() { var r = ShowDialog(); return r == DialogResult.OK; }
        public void Dispose() { }
    }

    /// <summary>Linetype dialog: a list of the drawing's linetypes.</summary>
    public class LinetypeDialog : IDisposable
    {
        public ObjectId Linetype { get; set; }
        public bool IncludeByBlockByLayer { get; set; }
        public DialogResult ShowDialog()
        {
            var db = HostApplicationServices.WorkingDatabase;
            var recs = ((SymbolTable)db.LinetypeTableId.Obj).Records<LinetypeTableRecord>().Where(r => IncludeByBlockByLayer || (r.Name != "ByLayer" && r.Name != "ByBlock")).ToList();
            using (var f = new Form { Text = "Select Linetype", FormBorderStyle = FormBorderStyle.FixedDialog, Width = 360, Height = 300, StartPosition = FormStartPosition.CenterScreen })
            {
                var list = new ListBox { Left = 12, Top = 12, Width = 320, Height = 190 };
                foreach (var r in recs) list.Items.Add(r.Name);
                var cur = recs.FindIndex(r => r.ObjectId == Linetype); list.SelectedIndex = cur >= 0 ? cur : (recs.Count > 0 ? 0 : -1);
                var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Left = 176, Top = 215, Width = 75 };
                var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Left = 257, Top = 215, Width = 75 };
                f.Controls.AddRange(new Control[] { list, ok, cancel }); f.AcceptButton = ok; f.CancelButton = cancel;
                var res = AcStandIn.HostSession.ShowModal(f, null);
                if (res == DialogResult.OK && list.SelectedIndex >= 0) Linetype = recs[list.SelectedIndex].ObjectId;
                return res;
            }
        }
        public void Dispose() { }
    }

    public class LineWeightDialog : IDisposable
    {
        public LineWeight LineWeight { get; set; } = LineWeight.ByLayer;
        public bool IncludeByBlockByLayer { get; set; }
        public DialogResult ShowDialog()
        {
            var values = Enum.GetValues(typeof(LineWeight)).Cast<LineWeight>().Where(v => IncludeByBlockByLayer || (int)v >= 0).ToList();
            using (var f = new Form { Text = "Lineweight", Width = 300, Height = 300, StartPosition = FormStartPosition.CenterScreen })
            {
                var list = new ListBox { Left = 12, Top = 12, Width = 260, Height = 190 };
                foreach (var v in values) list.Items.Add(v.ToString()); list.SelectedIndex = Math.Max(0, values.IndexOf(LineWeight));
                var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Left = 116, Top = 215, Width = 75 };
                var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Left = 197, Top = 215, Width = 75 };
                f.Controls.AddRange(new Control[] { list, ok, cancel }); f.AcceptButton = ok; f.CancelButton = cancel;
                var r = AcStandIn.HostSession.ShowModal(f, null);
                if (r == DialogResult.OK) LineWeight = values[list.SelectedIndex];
                return r;
            }
        }
        public void Dispose() { }
    }

    /// <summary>The host's file dialog, on the WinForms one.</summary>
    public class OpenFileDialog : IDisposable
    {
        [Flags]
        public enum OpenFileDialogFlags { NoUrls = 1, DefaultIsFolder = 2, ForceDefaultFolder = 4, SearchPath = 8, AllowAnyExtension = 16, AllowMultiple = 32, NoFtpSites = 64, NoShellExtensions = 128, DoNotTransferRemoteFiles = 256, DoNotWarnIfFileExist = 512 }
        readonly string title, defaultName, extensions; readonly OpenFileDialogFlags flags;
        string[] files = new string[0];
        /// <summary>
        /// The dialog name and every flag except AllowMultiple are ignored here; AutoCAD acts on
        /// flags such as DefaultIsFolder and ForceDefaultFolder.
        /// </summary>
        public OpenFileDialog(string title, string defaultName, string extension, string dialogName, OpenFileDialogFlags flags)
        { this.title = title; this.defaultName = defaultName; extensions = extension; this.flags = flags; }
        public string Filename => files.FirstOrDefault() ?? "";
        public string[] GetFilenames() => files;
        public DialogResult ShowDialog()
        {
            using (var d = new System.Windows.Forms.OpenFileDialog { Title = title, FileName = defaultName ?? "", Multiselect = (flags & OpenFileDialogFlags.AllowMultiple) != 0 })
            {
                var ext = (extensions ?? "").Split(';').Where(x => x.Length > 0).ToArray();
                if (ext.Length > 0) d.Filter = string.Join(";", ext.Select(e => "*." + e)) + "|" + string.Join(";", ext.Select(e => "*." + e));
                var r = AcStandIn.HostSession.ShowCommonDialog(d);
                if (r == DialogResult.OK) files = d.FileNames;
                return r;
            }
        }
        public void Dispose() { }
    }

    public class SaveFileDialog : IDisposable
    {
        [Flags] public enum SaveFileDialogFlags { NoUrls = 1, DefaultIsFolder = 2, ForceDefaultFolder = 4, AllowAnyExtension = 16, DoNotWarnIfFileExist = 512, NoFtpSites = 64, DoNotTransferRemoteFiles = 256 }
        readonly string title, defaultName, extensions;
        /// <summary>
        /// The extension, dialog name and flags are all ignored, so this dialog shows no file-type
        /// filter, unlike AutoCAD, which limits the list to the given extensions.
        /// </summary>
        public SaveFileDialog(string title, string defaultName, string extension, string dialogName, SaveFileDialogFlags flags) { this.title = title; this.defaultName = defaultName; extensions = extension; }
        public string Filename { get; private set; } = "";
        public DialogResult ShowDialog()
        {
            using (var d = new System.Windows.Forms.SaveFileDialog { Title = title, FileName = defaultName ?? "" })
            {
                var r = AcStandIn.HostSession.ShowCommonDialog(d);
                if (r == DialogResult.OK) Filename = d.FileName;
                return r;
            }
        }
        public void Dispose() { }
    }

    public enum DockSides { None = 0, Left = 1, Right = 2, Top = 4, Bottom = 8 }
    [Flags] public enum PaletteSetStyles { ShowPropertiesMenu = 2, ShowAutoHideButton = 4, ShowCloseButton = 8, NameEditable = 16, ShowTabForSingle = 64, UsePaletteNameAsTitleForSingle = 128, Snappable = 256, NotifyOnHiddenOrShown = 512 }

    /// <summary>A palette set: a tool window holding one tab per palette.</summary>
    public class PaletteSet : IDisposable
    {
        readonly Form form; readonly TabControl tabs = new TabControl { Dock = DockStyle.Fill };
        public PaletteSet(string name) : this(name, Guid.Empty) { }
        public PaletteSet(string name, Guid id) { Name = name; form = new Form { Text = name, Width = 320, Height = 480, FormBorderStyle = FormBorderStyle.SizableToolWindow, ShowInTaskbar = false }; form.Controls.Add(tabs); form.FormClosing += (s, e) => { e.Cancel = true; form.Hide(); }; }
        public PaletteSet(string name, string cmd, Guid id) : this(name, id) { }
        public string Name { get => form?.Text ?? name; set { name = value; if (form != null) form.Text = value; } }
        string name;
        public bool Visible { get => form.Visible; set { if (value) AcStandIn.HostSession.ShowModeless(form); else form.Hide(); } }
        public PaletteSetStyles Style { get; set; }
        /// <summary>
        /// Dock, DockEnabled and Style are only stored, so the palette set always stays a floating
        /// tool window, where AutoCAD docks it and applies the chosen style buttons.
        /// </summary>
        public DockSides Dock { get; set; }
        public DockSides DockEnabled { get; set; }
        public Size MinimumSize { get => form.MinimumSize; set => form.MinimumSize = value; }
        public Size Size { get => form.Size; set => form.Size = value; }
        public Point Location { get => form.Location; set => form.Location = value; }
        public double Opacity { get => form.Opacity * 100; set => form.Opacity = value / 100; }
        public bool KeepFocus { get; set; }
        public Icon Icon { get => form.Icon; set => form.Icon = value; }
        public int Count => tabs.TabPages.Count;
        public Palette this[int i] => new Palette(tabs.TabPages[i].Text);
        public Palette Add(string name, Control c) { var p = new TabPage(name); c.Dock = DockStyle.Fill; p.Controls.Add(c); tabs.TabPages.Add(p); return new Palette(name); }
        public void Activate(int i) => tabs.SelectedIndex = i;
        public void Remove(int i) => tabs.TabPages.RemoveAt(i);
        public void Close() => form.Hide();
        public void Dispose() => form.Dispose();
        /// <summary>
        /// Load, Save and StateChanged are never raised in this stub; AutoCAD raises them as the
        /// palette set's settings are loaded and saved and as it is shown or hidden.
        /// </summary>
        public event EventHandler Load;
        public event EventHandler Save;
        public event PaletteSetStateEventHandler StateChanged;
    }
    public class Palette { internal Palette(string n) { Name = n; } public string Name { get; set; } }
    public enum StateEventIndex { Show = 0, Hide = 1 }
    public class PaletteSetStateEventArgs : EventArgs { public StateEventIndex NewState { get; internal set; } }
    public delegate void PaletteSetStateEventHandler(object sender, PaletteSetStateEventArgs e);

    public static class WindowExtension
    {
        public static Size GetSize(this ApplicationServices.Window w) => w.DeviceIndependentSize;
        public static Point GetLocation(this ApplicationServices.Window w) => w.DeviceIndependentLocation;
    }
}
