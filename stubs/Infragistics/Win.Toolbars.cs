// Stands in for the Infragistics WinForms controls: Infragistics.Win.UltraWinToolbars. The manager's toolbars are
// shown as a MenuStrip/ToolStrip in its top dock area; a click on a tool raises ToolClick.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Infragistics.Win;

namespace Infragistics.Win.UltraWinToolbars
{
    public enum DockedPosition { Top, Bottom, Left, Right, Floating }
    public enum DropDownArrowStyle { Default, None, Standard, Segmented, SegmentedStateButton }
    public enum ToolDisplayStyle { Default, DefaultForToolType, ImageOnlyOnToolbars, ImageAndText, TextOnlyAlways, TextOnlyInMenus }
    public enum ToolbarStyle { Default, Office2000, Office2003, Office2007, Office2010, Office2013, OfficeXP, VisualStudio2005, WindowsVista, Office }
    public enum ToolbarsStyle { Default }

    public class AppearancesSmall { public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance; public Appearance HotTrackAppearance { get => _HotTrackAppearance ?? (_HotTrackAppearance = new Appearance()); set => _HotTrackAppearance = value; } Appearance _HotTrackAppearance; public Appearance PressedAppearance { get => _PressedAppearance ?? (_PressedAppearance = new Appearance()); set => _PressedAppearance = value; } Appearance _PressedAppearance; }
    public class AppearancesLarge : AppearancesSmall { }

    /// <summary>Settings shared by all instances of a tool (caption, image, enabled...).</summary>
    public class SharedProps
    {
        internal Action Changed;
        string caption, toolTip, status; bool enabled = true, visible = true;
        public string Caption { get => caption; set { caption = value; Changed?.Invoke(); } }
        public string ToolTipText { get => toolTip; set { toolTip = value; Changed?.Invoke(); } }
        public string StatusText { get => status; set { status = value; Changed?.Invoke(); } }
        public bool Enabled { get => enabled; set { enabled = value; Changed?.Invoke(); } }
        public bool Visible { get => visible; set { visible = value; Changed?.Invoke(); } }
        public ToolDisplayStyle DisplayStyle { get; set; }
        public AppearancesSmall AppearancesSmall { get; } = new AppearancesSmall();
        public AppearancesLarge AppearancesLarge { get; } = new AppearancesLarge();
        /// <summary>
        /// The shortcut is only stored. Pressing it does not click the tool here, while
        /// Infragistics runs the tool's click for it.
        /// </summary>
        public Shortcut Shortcut { get; set; }
        public string Category { get; set; }
        public string CustomizerCaption { get; set; }
        public object Tag { get; set; }
        public int Width { get; set; }
    }
    public class InstanceProps { public bool IsFirstInGroup { get; set; } public string Caption { get; set; } public ToolDisplayStyle DisplayStyle { get; set; } public int Width { get; set; } }

    /// <summary>A tool (button, state button, popup menu).</summary>
    public abstract class ToolBase
    {
        internal UltraToolbarsManager manager;
        protected ToolBase(string key) { Key = key; SharedPropsInternal = new SharedProps(); InstanceProps = new InstanceProps(); }
        public string Key { get; set; }
        public object Tag { get; set; }
        public SharedProps SharedPropsInternal { get; }
        /// <summary>The shared settings (those of the manager's tool of the same key).</summary>
        public SharedProps SharedProps => (manager?.Tools.Find(Key) ?? this).SharedPropsInternal;
        public InstanceProps InstanceProps { get; }
        public bool EnabledResolved => SharedProps.Enabled;
        public bool VisibleResolved => SharedProps.Visible;
        public string CaptionResolved => SharedProps.Caption ?? Key;
        public UltraToolbarsManager ToolbarsManager => manager;
        public bool IsRootTool => manager != null && manager.Tools.Contains(this);
        public ToolBase OwningTool { get; internal set; }
        public UltraToolbar OwningToolbar { get; internal set; }
        public override string ToString() => Key;
    }
    public class ButtonTool : ToolBase { public ButtonTool(string key) : base(key) { } }
    public class LabelTool : ToolBase { public LabelTool(string key) : base(key) { } }
    public class StateButtonTool : ToolBase
    {
        bool chk;
        public StateButtonTool(string key) : base(key) { }
        public bool Checked { get => (manager?.Tools.Find(Key) as StateButtonTool ?? this).chk; set { (manager?.Tools.Find(Key) as StateButtonTool ?? this).chk = value; manager?.Render(); } }
        public int MenuDisplayStyle { get; set; }
    }
    public class OptionSet { }
    public class PopupMenuTool : ToolBase
    {
        public PopupMenuTool(string key) : base(key) { Tools = new ToolsCollection(null); }
        public ToolsCollection Tools { get; }
        public DropDownArrowStyle DropDownArrowStyle { get; set; }
        public ToolsCollection NonInheritedTools => Tools;
        public void ShowPopup() { manager?.ShowPopup(this, Cursor.Position); }
        public void ShowPopup(Point p) { manager?.ShowPopup(this, p); }
        public void ShowPopup(Control c) { manager?.ShowPopup(this, Cursor.Position); }
    }

    public class ToolsCollection : KeyedList<ToolBase>
    {
        internal UltraToolbarsManager manager;
        internal ToolsCollection(UltraToolbarsManager manager) : base(t => t.Key) { this.manager = manager; }
        public ToolBase Add(ToolBase tool) { Attach(tool); AddItem(tool); return tool; }
        public void AddRange(ToolBase[] tools) { foreach (var t in tools) { Attach(t); items.Add(t); } OnChanged(); }
        /// <summary>
        /// On a toolbar's or popup's collection the manager is null, so this adds a ButtonTool.
        /// AddItem later looks up the root tool by key, so the item still renders as the root's
        /// type. A key with no root tool also gives a plain button here, where Infragistics throws.
        /// </summary>
        public ToolBase AddTool(string key) { var root = manager?.Tools.Find(key); var inst = root == null ? (ToolBase)new ButtonTool(key) : (ToolBase)Activator.CreateInstance(root.GetType(), key); return Add(inst); }
        public void AddToolRange(string[] keys) { foreach (var k in keys) AddTool(k); }
        void Attach(ToolBase t) { if (manager != null) { t.manager = manager; t.SharedPropsInternal.Changed = manager.Render; } }
        protected override void OnChanged() => manager?.Render();
    }

    /// <summary>A toolbar of the manager: the instances of its tools.</summary>
    public class UltraToolbar
    {
        internal UltraToolbarsManager manager;
        public UltraToolbar() : this("Toolbar") { }
        public UltraToolbar(string key) { Key = key; Tools = new ToolsCollection(null); }
        public string Key { get; set; }
        public string Text { get; set; }
        public bool IsMainMenuBar { get; set; }
        public int DockedColumn { get; set; }
        public int DockedRow { get; set; }
        public DockedPosition DockedPosition { get; set; }
        public bool Visible { get; set; } = true;
        public ToolsCollection Tools { get; }
        public ToolsCollection NonInheritedTools => Tools;
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public bool ShowInToolbarList { get; set; } = true;
        public ToolbarSettings Settings { get; } = new ToolbarSettings();
    }
    public class ToolbarSettings { public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance; public Appearance ToolAppearance { get => _ToolAppearance ?? (_ToolAppearance = new Appearance()); set => _ToolAppearance = value; } Appearance _ToolAppearance; }
    public class ToolbarsCollection : KeyedList<UltraToolbar>
    {
        readonly UltraToolbarsManager manager;
        internal ToolbarsCollection(UltraToolbarsManager m) : base(t => t.Key) { manager = m; }
        public UltraToolbar Add(UltraToolbar t) { t.manager = manager; AddItem(t); return t; }
        public UltraToolbar Add(string key) => Add(new UltraToolbar(key));
        public void AddRange(UltraToolbar[] ts) { foreach (var t in ts) { t.manager = manager; items.Add(t); } OnChanged(); }
        protected override void OnChanged() => manager.Render();
    }

    public class ToolClickEventArgs : EventArgs { public ToolClickEventArgs(ToolBase tool, object listToolItem) { Tool = tool; ListToolItem = listToolItem; } public ToolBase Tool { get; } public object ListToolItem { get; } }
    public class ToolEventArgs : EventArgs { public ToolEventArgs(ToolBase tool) { Tool = tool; } public ToolBase Tool { get; } }
    public class BeforeToolDropdownEventArgs : CancelEventArgs { public BeforeToolDropdownEventArgs(ToolBase tool) { Tool = tool; } public ToolBase Tool { get; } }

    /// <summary>Dock area of the manager on its form (a Panel; the top one holds the toolbars).</summary>
    public class UltraToolbarsDockArea : Panel
    {
        public UltraToolbarsDockArea() { SetStyle(ControlStyles.SupportsTransparentBackColor, true); }
        UltraToolbarsManager manager; DockedPosition pos;
        /// <summary>
        /// Floating docks the panel at the right here. A floating toolbar is drawn only by an area
        /// whose position is also Floating, never in a separate floating window as in Infragistics.
        /// </summary>
        public DockedPosition DockedPosition { get => pos; set { pos = value; Dock = value == DockedPosition.Top ? DockStyle.Top : value == DockedPosition.Bottom ? DockStyle.Bottom : value == DockedPosition.Left ? DockStyle.Left : DockStyle.Right; } }
        public UltraToolbarsManager ToolbarsManager { get => manager; set { manager = value; manager?.AddDockArea(this); } }
    }

    /// <summary>Toolbars and menus of a form.</summary>
    public class UltraToolbarsManager : Component, ISupportInitialize
    {
        int init;
        readonly List<UltraToolbarsDockArea> areas = new List<UltraToolbarsDockArea>();
        readonly Dictionary<UltraToolbarsDockArea, List<ToolStrip>> shown = new Dictionary<UltraToolbarsDockArea, List<ToolStrip>>();
        public UltraToolbarsManager() { Tools = new ToolsCollection(this); Toolbars = new ToolbarsCollection(this); }
        public UltraToolbarsManager(IContainer container) : this() { container?.Add(this); }
        public ToolsCollection Tools { get; }
        public ToolbarsCollection Toolbars { get; }
        public Control DockWithinContainer { get; set; }
        public Type DockWithinContainerBaseType { get; set; }
        public int DesignerFlags { get; set; }
        public ImageList ImageListSmall { get; set; }
        public ImageList ImageListLarge { get; set; }
        public ToolbarStyle Style { get; set; }
        public bool ShowFullMenusDelay { get; set; }
        public bool ShowQuickCustomizeButton { get; set; }
        public DefaultableBoolean AlwaysShowMenusExpanded { get; set; }
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public bool UseAppStyling { get; set; } = true;
        public DefaultableBoolean UseOsThemes { get; set; }
        /// <summary>
        /// Enabled is stored but never read, so tools stay clickable when it is false. Infragistics
        /// disables the toolbars in that case.
        /// </summary>
        public bool Enabled { get; set; } = true;
        /// <summary>The tool last clicked.</summary>
        public ToolBase ActiveTool { get; private set; }
        bool visible = true;
        /// <summary>Shows or hides the toolbars.</summary>
        public bool Visible { get => visible; set { visible = value; foreach (var a in areas) a.Visible = value; } }
        public event EventHandler<ToolClickEventArgs> ToolClick;
        /// <summary>
        /// This stub never raises BeforeToolDropdown, AfterToolCloseup or ToolValueChanged.
        /// Infragistics raises them when a dropdown opens, when it closes and when a tool's value
        /// changes.
        /// </summary>
        public event EventHandler<BeforeToolDropdownEventArgs> BeforeToolDropdown;
        public event EventHandler<ToolEventArgs> AfterToolCloseup;
        public event EventHandler<ToolEventArgs> ToolValueChanged;
        public void BeginInit() { init++; }
        public void EndInit() { if (init > 0) init--; Render(); }
        internal void AddDockArea(UltraToolbarsDockArea a) { if (!areas.Contains(a)) areas.Add(a); Render(); }

        ToolBase Root(ToolBase t) => Tools.Find(t.Key) ?? t;
        /// <summary>Builds the shown strips from the toolbars (also after a tool's settings change).</summary>
        internal void Render()
        {
            if (init > 0) return;
            foreach (var t in Tools) { t.manager = this; t.SharedPropsInternal.Changed = Render; }
            foreach (var a in areas)
            {
                if (shown.TryGetValue(a, out var old)) foreach (var s in old) { a.Controls.Remove(s); s.Dispose(); }
                var list = new List<ToolStrip>();
                foreach (var tb in Toolbars)
                {
                    if (!tb.Visible || tb.DockedPosition != a.DockedPosition) continue;
                    ToolStrip strip = tb.IsMainMenuBar ? new MenuStrip() : new ToolStrip { GripStyle = ToolStripGripStyle.Hidden };
                    strip.Dock = a.DockedPosition == DockedPosition.Left || a.DockedPosition == DockedPosition.Right ? DockStyle.Fill : DockStyle.Top;
                    foreach (var inst in tb.Tools) AddItem(strip.Items, inst, tb.IsMainMenuBar, tb);
                    list.Add(strip);
                }
                for (int i = list.Count - 1; i >= 0; i--) a.Controls.Add(list[i]);
                shown[a] = list;
                // each area is as deep as its toolbars (an empty one takes no room)
                bool side = a.DockedPosition == DockedPosition.Left || a.DockedPosition == DockedPosition.Right;
                int h = 0; foreach (var s in list) h += side ? s.PreferredSize.Width : s.PreferredSize.Height;
                if (side) a.Width = h; else a.Height = h;
            }
        }
        void AddItem(ToolStripItemCollection into, ToolBase inst, bool menu, UltraToolbar tb)
        {
            inst.manager = this; inst.OwningToolbar = tb;
            var root = Root(inst);
            var sp = root.SharedPropsInternal;
            if (!sp.Visible) return;
            if (inst.InstanceProps.IsFirstInGroup && into.Count > 0) into.Add(new ToolStripSeparator());
            ToolStripItem item;
            if (root is PopupMenuTool pm)
            {
                var dd = menu ? (ToolStripDropDownItem)new ToolStripMenuItem() : new ToolStripDropDownButton();
                foreach (var child in pm.Tools) { child.OwningTool = pm; AddItem(dd.DropDownItems, child, true, tb); }
                item = dd;
            }
            else if (menu || into.Count > 0 && into[0].Owner is ToolStripDropDown) item = new ToolStripMenuItem { Checked = root is StateButtonTool st && st.Checked, CheckOnClick = false };
            else item = new ToolStripButton { Checked = root is StateButtonTool st2 && st2.Checked };
            item.Text = sp.Caption ?? inst.Key;
            item.ToolTipText = sp.ToolTipText;
            item.Enabled = sp.Enabled;
            if (sp.AppearancesSmall.Appearance.Image is Image img) item.Image = img;
            else if (sp.AppearancesSmall.Appearance.Image is int idx && ImageListSmall != null && idx >= 0 && idx < ImageListSmall.Images.Count) item.Image = ImageListSmall.Images[idx];
            else if (sp.AppearancesSmall.Appearance.Image is string key && ImageListSmall != null && ImageListSmall.Images.ContainsKey(key)) item.Image = ImageListSmall.Images[key];
            item.DisplayStyle = sp.DisplayStyle == ToolDisplayStyle.TextOnlyAlways || item.Image == null ? ToolStripItemDisplayStyle.Text : menu ? ToolStripItemDisplayStyle.ImageAndText : ToolStripItemDisplayStyle.Image;
            if (!(root is PopupMenuTool))
            {
                item.Click += (s, e) =>
                {
                    if (root is StateButtonTool sb) sb.Checked = !sb.Checked;
                    ActiveTool = root;
                    ToolClick?.Invoke(this, new ToolClickEventArgs(root, null));
                };
            }
            into.Add(item);
        }
        internal void ShowPopup(PopupMenuTool pm, Point screen)
        {
            var menu = new ContextMenuStrip();
            foreach (var child in Root(pm) is PopupMenuTool r ? r.Tools : pm.Tools) AddItem(menu.Items, child, true, null);
            menu.Show(screen);
        }
        public void ShowPopup(string key) { if (Tools.Find(key) is PopupMenuTool p) ShowPopup(p, Cursor.Position); }
        public void ShowPopup(string key, Control c) => ShowPopup(key);
        /// <summary>
        /// Each call adds another right-click handler and none is ever removed. A second call for
        /// the same control therefore opens two menus, where Infragistics keeps one popup key per
        /// control and replaces it.
        /// </summary>
        public void SetContextMenuUltra(Control c, string key) { if (c != null) c.MouseUp += (s, e) => { if (e.Button == MouseButtons.Right) ShowPopup(key); }; }
        /// <summary>
        /// This always returns null, while Infragistics returns the popup key set for the control
        /// by SetContextMenuUltra.
        /// </summary>
        public string GetContextMenuUltra(Control c) => null;
    }
}
