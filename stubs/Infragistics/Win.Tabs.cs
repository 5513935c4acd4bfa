// Stands in for the Infragistics WinForms controls: Infragistics.Win.UltraWinTabControl on the WinForms TabControl
// (each UltraTabPageControl is a TabPage; UltraTab gives its text, order and visibility).
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Infragistics.Win;

namespace Infragistics.Win.UltraWinTabControl
{
    public enum ViewStyle { Default, Standard, Office2003, Office2007, Office2010, VisualStudio2005, MicrosoftWord, Flat, WindowsVista }
    public enum TabOrientation { Default, TopLeft, TopRight, BottomLeft, BottomRight, LeftTop, LeftBottom, RightTop, RightBottom }
    public enum TabStyle { Default, Flat, PropertyPage, PropertyPage2003, StateButtons, Wizard, VisualStudio2005, Office2007Ribbon }
    public enum TabLayoutStyle { Default, SingleRowAutoSize, SingleRowCompressed, SingleRowFixed, SingleRowSizeToFit, MultiRowAutoSize, MultiRowSizeToFit, MultiRowTabsPerRow }
    public enum TabCloseButtonVisibility { Default, Always, Never, WhenSelectedOrHotTracked }
    public enum TabCloseButtonLocation { Default, None, Tab, HeaderArea }

    /// <summary>A page of the tab control (a TabPage).</summary>
    public class UltraTabPageControl : TabPage
    {
        public UltraTabPageControl() { SetStyle(ControlStyles.SupportsTransparentBackColor, true); }
        public UltraTab Tab { get; internal set; }
        public UltraTabControl TabControl => Parent as UltraTabControl;
    }
    /// <summary>The controls shared by all tabs (kept hidden; the stand-in shows them on no page).</summary>
    public class UltraTabSharedControlsPage : UltraTabPageControl { }

    /// <summary>A tab: its text, page, order and visibility.</summary>
    public class UltraTab
    {
        string text; bool visible = true, enabled = true; UltraTabPageControl page;
        internal UltraTabControl owner;
        public UltraTab() { }
        public UltraTab(string key) { Key = key; }
        public UltraTab(string key, string text) { Key = key; this.text = text; }
        public string Key { get; set; }
        public object Tag { get; set; }
        public string Text { get => text; set { text = value; if (page != null) page.Text = value ?? ""; } }
        public UltraTabPageControl TabPage { get => page; set { page = value; if (page != null) { page.Tab = this; if (text != null) page.Text = text; } owner?.Rebuild(); } }
        public bool Visible { get => visible; set { visible = value; owner?.Rebuild(); } }
        public bool Enabled { get => enabled; set { enabled = value; if (page != null) page.Enabled = value; } }
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public Appearance ActiveAppearance { get => _ActiveAppearance ?? (_ActiveAppearance = new Appearance()); set => _ActiveAppearance = value; } Appearance _ActiveAppearance;
        public Appearance SelectedAppearance { get => _SelectedAppearance ?? (_SelectedAppearance = new Appearance()); set => _SelectedAppearance = value; } Appearance _SelectedAppearance;
        public Appearance ClientAreaAppearance { get => _ClientAreaAppearance ?? (_ClientAreaAppearance = new Appearance()); set => _ClientAreaAppearance = value; } Appearance _ClientAreaAppearance;
        public Appearance HotTrackAppearance { get => _HotTrackAppearance ?? (_HotTrackAppearance = new Appearance()); set => _HotTrackAppearance = value; } Appearance _HotTrackAppearance;
        public string ToolTipText { get => page?.ToolTipText; set { if (page != null) page.ToolTipText = value; } }
        public int Index => owner == null ? -1 : owner.Tabs.IndexOf(this);
        /// <summary>
        /// VisibleIndex returns the same position as Index, so hidden tabs are counted too, whereas
        /// in Infragistics it counts only visible tabs.
        /// </summary>
        public int VisibleIndex => Index;
        public bool Selected { get => owner != null && owner.SelectedTab == this; set { if (value && owner != null) owner.SelectedTab = this; } }
        public bool Active { get => Selected; set => Selected = value; }
        public UltraTabControl TabControl => owner;
        public int FixedWidth { get; set; }
        public DefaultableBoolean AllowMoving { get; set; }
        /// <summary>
        /// Does nothing in this stub, whereas in Infragistics it scrolls the tab strip so that this
        /// tab is in view.
        /// </summary>
        public void EnsureTabInView() { }
        public override string ToString() => Text ?? Key;
    }

    public class UltraTabsCollection : KeyedList<UltraTab>
    {
        readonly UltraTabControl owner;
        internal UltraTabsCollection(UltraTabControl owner) : base(t => t.Key ?? t.Text) { this.owner = owner; }
        public UltraTab Add(UltraTab tab) { tab.owner = owner; AddItem(tab); return tab; }
        public UltraTab Add() => Add(new UltraTab());
        public UltraTab Add(string key) => Add(new UltraTab(key));
        public UltraTab Add(string key, string text)
        {
            var t = new UltraTab(key, text);
            var page = new UltraTabPageControl { Name = key };
            t.TabPage = page;
            owner.Controls.Add(page);
            return Add(t);
        }
        public void AddRange(UltraTab[] tabs) { foreach (var t in tabs) { t.owner = owner; items.Add(t); } OnChanged(); }
        public UltraTab Insert(int index, string key, string text) { var t = Add(key, text); items.Remove(t); items.Insert(index, t); OnChanged(); return t; }
        protected override void OnChanged() => owner.Rebuild();
    }

    public class TabEventArgs : EventArgs { public TabEventArgs(UltraTab tab) { Tab = tab; } public UltraTab Tab { get; } }
    public class SelectedTabChangedEventArgs : TabEventArgs { public SelectedTabChangedEventArgs(UltraTab tab, UltraTab previous) : base(tab) { PreviousSelectedTab = previous; } public UltraTab PreviousSelectedTab { get; } }
    public class SelectedTabChangingEventArgs : CancelEventArgs { public SelectedTabChangingEventArgs(UltraTab tab) { Tab = tab; } public UltraTab Tab { get; } }
    public class ActiveTabChangedEventArgs : EventArgs { public ActiveTabChangedEventArgs(UltraTab tab, UltraTab previous) { Tab = tab; PreviousActiveTab = previous; } public UltraTab Tab { get; } public UltraTab PreviousActiveTab { get; } }
    public class ActiveTabChangingEventArgs : CancelEventArgs { public ActiveTabChangingEventArgs(UltraTab tab) { Tab = tab; } public UltraTab Tab { get; } }

    /// <summary>Tab control (a WinForms TabControl whose pages are the tabs' UltraTabPageControls).</summary>
    public class UltraTabControl : TabControl, ISupportInitialize
    {
        int init; bool rebuilding; UltraTab previous;
        public UltraTabControl() { SetStyle(ControlStyles.SupportsTransparentBackColor, true);  Tabs = new UltraTabsCollection(this); }
        public UltraTabsCollection Tabs { get; }
        public UltraTabSharedControlsPage SharedControlsPage { get; set; }
        /// <summary>
        /// The view, orientation, style, layout, close-button, row and appearance settings that
        /// follow are stored only. The headers keep the plain WinForms TabControl look at the top,
        /// whereas Infragistics draws the tabs by these settings, for example along the bottom for
        /// a BottomLeft orientation.
        /// </summary>
        public ViewStyle ViewStyle { get; set; }
        public TabOrientation TabOrientation { get; set; }
        public new TabStyle Style { get; set; }
        public TabLayoutStyle TabLayoutStyle { get; set; }
        public TabCloseButtonVisibility CloseButtonVisibility { get; set; }
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public Appearance ActiveTabAppearance { get => _ActiveTabAppearance ?? (_ActiveTabAppearance = new Appearance()); set => _ActiveTabAppearance = value; } Appearance _ActiveTabAppearance;
        public Appearance SelectedTabAppearance { get => _SelectedTabAppearance ?? (_SelectedTabAppearance = new Appearance()); set => _SelectedTabAppearance = value; } Appearance _SelectedTabAppearance;
        public Appearance ClientAreaAppearance { get => _ClientAreaAppearance ?? (_ClientAreaAppearance = new Appearance()); set => _ClientAreaAppearance = value; } Appearance _ClientAreaAppearance;
        public Appearance TabListButtonAppearance { get => _TabListButtonAppearance ?? (_TabListButtonAppearance = new Appearance()); set => _TabListButtonAppearance = value; } Appearance _TabListButtonAppearance;
        public Appearance HotTrackAppearance { get => _HotTrackAppearance ?? (_HotTrackAppearance = new Appearance()); set => _HotTrackAppearance = value; } Appearance _HotTrackAppearance;
        public Color BackColorInternal { get; set; }
        public bool UseAppStyling { get; set; } = true;
        public DefaultableBoolean UseOsThemes { get; set; }
        public int MinTabWidth { get; set; }
        public DefaultableBoolean ShowTabListButton { get; set; }
        public bool ShowButtonSeparators { get; set; }
        public UIElementBorderStyle TabButtonStyle { get; set; }
        public int InterTabSpacing { get; set; }
        public DefaultableBoolean MultiRow { get; set; }
        public int TabsPerRow { get; set; }
        public Size ImageSize { get; set; }
        public Color BorderColor { get; set; }
        public bool ShowPartialTab { get; set; }
        public bool AutoSelect { get; set; }
        public event EventHandler<SelectedTabChangedEventArgs> SelectedTabChanged;
        public event EventHandler<SelectedTabChangingEventArgs> SelectedTabChanging;
        public event EventHandler<ActiveTabChangedEventArgs> ActiveTabChanged;
        public event EventHandler<ActiveTabChangingEventArgs> ActiveTabChanging;

        protected override Control.ControlCollection CreateControlsInstance() => new PageCollection(this);
        sealed class PageCollection : ControlCollection
        {
            readonly UltraTabControl owner;
            public PageCollection(UltraTabControl owner) : base(owner) { this.owner = owner; }
            public override void Add(Control value)
            {
                if (value is UltraTabSharedControlsPage || !(value is TabPage)) { owner.loose.Add(value); return; }
                if (owner.rebuilding || owner.init == 0 && owner.Tabs.Count == 0) base.Add(value);
                else if (!owner.loose.Contains(value)) { owner.loose.Add(value); owner.Rebuild(); }
            }
        }
        readonly List<Control> loose = new List<Control>();

        /// <summary>Shows the pages of the visible tabs in the tabs' order.</summary>
        internal void Rebuild()
        {
            if (init > 0 || rebuilding) return;
            rebuilding = true;
            try
            {
                var sel = SelectedTab;
                var pages = new List<TabPage>();
                foreach (var t in Tabs)
                {
                    if (t.TabPage == null) { t.TabPage = new UltraTabPageControl { Name = t.Key ?? "" }; }
                    if (t.Text != null) t.TabPage.Text = t.Text;
                    if (t.Visible) pages.Add(t.TabPage);
                }
                bool same = TabPages.Count == pages.Count;
                for (int i = 0; same && i < pages.Count; i++) same = TabPages[i] == pages[i];
                if (!same)
                {
                    SuspendLayout();
                    TabPages.Clear();
                    foreach (var p in pages) TabPages.Add(p);
                    ResumeLayout();
                    if (sel != null && sel.Visible && pages.Contains(sel.TabPage)) base.SelectedTab = sel.TabPage;
                }
            }
            finally { rebuilding = false; }
        }
        public new UltraTab SelectedTab
        {
            get => (base.SelectedTab as UltraTabPageControl)?.Tab;
            set { if (value?.TabPage != null && TabPages.Contains(value.TabPage)) base.SelectedTab = value.TabPage; }
        }
        public UltraTab ActiveTab { get => SelectedTab; set => SelectedTab = value; }
        public new int SelectedIndex { get => SelectedTab?.Index ?? -1; set { if (value >= 0 && value < Tabs.Count) SelectedTab = Tabs[value]; } }
        protected override void OnSelecting(TabControlCancelEventArgs e)
        {
            base.OnSelecting(e);
            if (rebuilding) return;
            var t = (e.TabPage as UltraTabPageControl)?.Tab;
            if (t == null) return;
            if (!t.Enabled) { e.Cancel = true; return; }
            var a = new SelectedTabChangingEventArgs(t); SelectedTabChanging?.Invoke(this, a);
            var b = new ActiveTabChangingEventArgs(t); ActiveTabChanging?.Invoke(this, b);
            e.Cancel = a.Cancel || b.Cancel;
        }
        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            base.OnSelectedIndexChanged(e);
            if (rebuilding) return;
            var t = SelectedTab;
            SelectedTabChanged?.Invoke(this, new SelectedTabChangedEventArgs(t, previous));
            ActiveTabChanged?.Invoke(this, new ActiveTabChangedEventArgs(t, previous));
            previous = t;
        }
        /// <summary>
        /// Only SelectNextTab and SelectPreviousTab act here. SelectFirstTab and SelectLastTab are
        /// ignored, whereas Infragistics selects the first or the last tab for them.
        /// </summary>
        public void PerformAction(UltraTabControlAction action)
        {
            int i = SelectedIndex;
            if (action == UltraTabControlAction.SelectNextTab && i + 1 < Tabs.Count) SelectedIndex = i + 1;
            else if (action == UltraTabControlAction.SelectPreviousTab && i > 0) SelectedIndex = i - 1;
        }
        public void BeginInit() { init++; }
        public void EndInit()
        {
            if (init > 0) init--;
            if (init == 0) { Rebuild(); previous = SelectedTab; }
        }
    }
    public enum UltraTabControlAction { SelectNextTab, SelectPreviousTab, SelectFirstTab, SelectLastTab }
}
