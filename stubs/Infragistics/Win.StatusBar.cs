// Stands in for the Infragistics WinForms controls: Infragistics.Win.UltraWinStatusBar on the WinForms StatusStrip
// (each UltraStatusPanel is a label, a progress bar or a hosted control of the strip).
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Infragistics.Win;

namespace Infragistics.Win.UltraWinStatusBar
{
    public enum PanelSizingMode { Default, Fixed, Automatic, Spring, Adjustable }
    public enum PanelStyle { Default, Text, AutoStatusText, Button, StateButton, ControlContainer, CursorPosition, CustomDraw, Empty, Image, ImageAndAppearance, NumLock, CapsLock, ScrollLock, Insert, Date, Time, Progress, ProgressBar, StatusLamp, ToolTipText, MDIList, Marquee }
    public enum ViewStyle { Default, Standard, Office2000, Office2003, Office2007, OutlookExpress, VisualStudio2005, XP }

    /// <summary>Progress settings of a panel.</summary>
    public class ProgressBarInfo
    {
        internal Action Changed;
        int value, min, max = 100;
        public int Value { get => value; set { this.value = value; Changed?.Invoke(); } }
        public int Minimum { get => min; set { min = value; Changed?.Invoke(); } }
        public int Maximum { get => max; set { max = value; Changed?.Invoke(); } }
        public Infragistics.Win.UltraWinProgressBar.ProgressBarStyle Style { get; set; }
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public Appearance FillAppearance { get => _FillAppearance ?? (_FillAppearance = new Appearance()); set => _FillAppearance = value; } Appearance _FillAppearance;
        /// <summary>
        /// Label and ShowLabel are only stored, because the panel is drawn as a plain
        /// ToolStripProgressBar with no text, whereas an Infragistics progress panel can show its
        /// label over the bar.
        /// </summary>
        public string Label { get; set; }
        public bool ShowLabel { get; set; }
    }
    public class UIElementMargins { public UIElementMargins() { } public UIElementMargins(int l, int t, int r, int b) { Left = l; Top = t; Right = r; Bottom = b; } public int Left { get; set; } public int Top { get; set; } public int Right { get; set; } public int Bottom { get; set; } }

    /// <summary>A panel of the status bar.</summary>
    public class UltraStatusPanel
    {
        internal UltraStatusBar owner;
        internal ToolStripItem item;
        string text; int width; PanelStyle style; PanelSizingMode sizing; bool visible = true, enabled = true; Control control; Appearance appearance;
        public UltraStatusPanel() { ProgressBarInfo = new ProgressBarInfo { Changed = Refresh }; }
        public UltraStatusPanel(string key) : this() { Key = key; }
        public string Key { get; set; }
        public object Tag { get; set; }
        public string Text { get => text; set { text = value; Refresh(); } }
        public int Width { get => width; set { width = value; Refresh(); } }
        /// <summary>
        /// MinWidth is stored but never applied to the strip item, whereas in Infragistics it sets
        /// how narrow the panel may become.
        /// </summary>
        public int MinWidth { get; set; }
        public PanelStyle Style { get => style; set { style = value; owner?.Rebuild(); } }
        public PanelSizingMode SizingMode { get => sizing; set { sizing = value; Refresh(); } }
        public bool Visible { get => visible; set { visible = value; Refresh(); } }
        public bool Enabled { get => enabled; set { enabled = value; Refresh(); } }
        /// <summary>
        /// Checked is a plain value here: the Click handler built in Rebuild flips it for
        /// StateButton panels, but the ToolStripButton is never shown pressed, whereas Infragistics
        /// draws a checked state button as pressed.
        /// </summary>
        public bool Checked { get; set; }
        public Control Control { get => control; set { control = value; owner?.Rebuild(); } }
        public Appearance Appearance { get => appearance ?? (appearance = new Appearance()); set { appearance = value; Refresh(); } }
        public Appearance PressedAppearance { get => _PressedAppearance ?? (_PressedAppearance = new Appearance()); set => _PressedAppearance = value; } Appearance _PressedAppearance;
        public UIElementBorderStyle BorderStyle { get; set; }
        public Size Padding { get; set; }
        public string ToolTipText { get; set; }
        public ProgressBarInfo ProgressBarInfo { get; }
        public int Index => owner?.Panels.IndexOf(this) ?? -1;
        public string DateTimeFormat { get; set; }
        public DefaultableBoolean WrapText { get; set; }
        internal void Refresh()
        {
            if (item == null) return;
            item.Visible = visible; item.Enabled = enabled; item.ToolTipText = ToolTipText;
            if (item is ToolStripProgressBar pb)
            {
                pb.Minimum = Math.Min(ProgressBarInfo.Minimum, ProgressBarInfo.Maximum); pb.Maximum = Math.Max(ProgressBarInfo.Minimum, ProgressBarInfo.Maximum);
                pb.Value = Math.Max(pb.Minimum, Math.Min(pb.Maximum, ProgressBarInfo.Value));
            }
            else if (!(item is ToolStripControlHost)) item.Text = text ?? "";
            if (item is ToolStripStatusLabel lbl)
            {
                lbl.Spring = sizing == PanelSizingMode.Spring;
                lbl.AutoSize = sizing == PanelSizingMode.Automatic || sizing == PanelSizingMode.Spring || width <= 0;
                lbl.TextAlign = ContentAlignment.MiddleLeft;
                lbl.BorderSides = ToolStripStatusLabelBorderSides.All; lbl.BorderStyle = Border3DStyle.SunkenOuter;
            }
            if (!item.AutoSize && width > 0) item.Width = width;
            if (appearance != null)
            {
                if (!appearance.BackColor.IsEmpty) item.BackColor = appearance.BackColor;
                if (!appearance.ForeColor.IsEmpty) item.ForeColor = appearance.ForeColor;
                if (appearance.Image is Image img) item.Image = img;
            }
        }
    }

    public class StatusPanelsCollection : KeyedList<UltraStatusPanel>
    {
        readonly UltraStatusBar owner;
        internal StatusPanelsCollection(UltraStatusBar owner) : base(p => p.Key) { this.owner = owner; }
        public UltraStatusPanel Add(UltraStatusPanel p) { p.owner = owner; AddItem(p); return p; }
        public UltraStatusPanel Add(string key) => Add(new UltraStatusPanel(key));
        public UltraStatusPanel Add(string key, PanelStyle style) => Add(new UltraStatusPanel(key) { Style = style });
        public void AddRange(UltraStatusPanel[] panels) { foreach (var p in panels) { p.owner = owner; items.Add(p); } OnChanged(); }
        protected override void OnChanged() => owner.Rebuild();
    }

    public class PanelEventArgs : EventArgs { public PanelEventArgs(UltraStatusPanel panel) { Panel = panel; } public UltraStatusPanel Panel { get; } }

    /// <summary>Status bar (a StatusStrip whose items are the panels).</summary>
    public class UltraStatusBar : StatusStrip, ISupportInitialize
    {
        int init;
        public UltraStatusBar() { SetStyle(ControlStyles.SupportsTransparentBackColor, true);  Panels = new StatusPanelsCollection(this); SizingGrip = false; LayoutStyle = ToolStripLayoutStyle.HorizontalStackWithOverflow; }
        public StatusPanelsCollection Panels { get; }
        /// <summary>
        /// ViewStyle, the bar and panel appearances, the border styles and the spacing and wrap
        /// settings are stored only; a panel's own back color, fore color and image are the only
        /// appearance values that reach the screen.
        /// </summary>
        public ViewStyle ViewStyle { get; set; }
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public Appearance PanelAppearance { get => _PanelAppearance ?? (_PanelAppearance = new Appearance()); set => _PanelAppearance = value; } Appearance _PanelAppearance;
        public UIElementBorderStyle BorderStyle { get; set; }
        public UIElementBorderStyle BorderStylePanel { get; set; }
        public bool UseAppStyling { get; set; } = true;
        public DefaultableBoolean UseOsThemes { get; set; }
        public int InterPanelSpacing { get; set; }
        public bool WrapText { get; set; }
        public new string Text { get => base.Text; set => base.Text = value; }
        public bool ShowToolTips { get => ShowItemToolTips; set => ShowItemToolTips = value; }
        public new UIElementMargins Padding { get; set; } = new UIElementMargins();
        readonly Dictionary<Control, string> statusTexts = new Dictionary<Control, string>();
        /// <summary>Text shown in the AutoStatusText panel while the mouse is on the control.</summary>
        public void SetStatusBarText(Control control, string text)
        {
            if (control == null) return;
            if (!statusTexts.ContainsKey(control)) { control.MouseEnter += (s, e) => ShowStatusText(statusTexts[control]); control.MouseLeave += (s, e) => ShowStatusText(""); }
            statusTexts[control] = text;
        }
        public string GetStatusBarText(Control control) => control != null && statusTexts.TryGetValue(control, out var t) ? t : null;
        void ShowStatusText(string t) { foreach (var p in Panels) if (p.Style == PanelStyle.AutoStatusText) p.Text = t; }
        public event EventHandler<PanelEventArgs> PanelClick;
        public event EventHandler<PanelEventArgs> PanelDoubleClick;
        public event EventHandler<PanelEventArgs> ButtonClick;
        internal void Rebuild()
        {
            if (init > 0) return;
            SuspendLayout();
            Items.Clear();
            foreach (var p in Panels)
            {
                ToolStripItem it;
                // Only the progress, control-container and button styles get their own item type.
                // Every other style, including Date, Time and the key-lock styles, becomes a label
                // showing the panel's Text, whereas Infragistics fills those panels with the
                // current date, time or key state itself.
                if (p.Style == PanelStyle.Progress || p.Style == PanelStyle.ProgressBar) it = new ToolStripProgressBar { AutoSize = false, Width = p.Width > 0 ? p.Width : 100 };
                else if (p.Style == PanelStyle.ControlContainer && p.Control != null) it = new ToolStripControlHost(p.Control) { AutoSize = false, Width = p.Width > 0 ? p.Width : p.Control.Width };
                else if (p.Style == PanelStyle.Button || p.Style == PanelStyle.StateButton) it = new ToolStripButton { AutoSize = p.Width <= 0 };
                else it = new ToolStripStatusLabel();
                var panel = p;
                it.Click += (s, e) => { PanelClick?.Invoke(this, new PanelEventArgs(panel)); if (panel.Style == PanelStyle.Button || panel.Style == PanelStyle.StateButton) { if (panel.Style == PanelStyle.StateButton) panel.Checked = !panel.Checked; ButtonClick?.Invoke(this, new PanelEventArgs(panel)); } };
                it.DoubleClick += (s, e) => PanelDoubleClick?.Invoke(this, new PanelEventArgs(panel));
                p.item = it;
                Items.Add(it);
                p.Refresh();
            }
            ResumeLayout();
        }
        public void BeginInit() { init++; }
        public void EndInit() { if (init > 0) init--; if (init == 0) Rebuild(); }
    }
}
