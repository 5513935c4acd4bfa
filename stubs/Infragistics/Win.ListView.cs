// Stands in for the Infragistics WinForms controls: Infragistics.Win.UltraWinListView on the WinForms ListView
// (items with sub-items by column key, check boxes, selection, details/list views).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Infragistics.Win;

namespace Infragistics.Win.UltraWinListView
{
    /// <summary>
    /// Imitates an Infragistics-style list view on top of the WinForms ListView. Each wrapper item
    /// keeps its own ListViewItem in `lvi`, and that ListViewItem's Tag points back to the wrapper;
    /// mouse, check and selection handlers use that Tag to find the wrapper. Adding an item
    /// attaches it, which creates the ListViewItem and fills its text, sub-item texts, image and
    /// colours through `Show`. Changing the sub-item columns rebuilds the WinForms headers and
    /// refreshes every row. The `building` flag stops the check and selection events while the stub
    /// itself is changing the control, so only user-driven changes raise them.
    /// </summary>
    public enum UltraListViewStyle { Details, List, Icons, Thumbnails, Tiles }
    public enum AutoFitColumns { None, ResizeAllColumns, ResizeFirstColumn, HeadersAndItems }
    public enum CheckBoxStyle { None, CheckBox, RadioButton }
    public enum ColumnAutoSizeMode { None, Header, VisibleItems, AllItems, AutoSize = 7 }
    public enum SelectionType { Default, None, Single, Extended }
    public enum Sorting { Default, None, Ascending, Descending }
    public enum ColumnHeaderStyle { Default, Standard, Button, Flat, WindowsXPCommand, WindowsVista }

    public abstract class UltraListViewColumnBase
    {
        internal UltraListView owner; internal ColumnHeader header;
        string text; int width = 100;
        public string Key { get; set; }
        public string Text { get => text ?? Key; set { text = value; if (header != null) header.Text = Text; } }
        public int Width { get => header?.Width ?? width; set { width = value; if (header != null) header.Width = value; } }
        public Type DataType { get; set; } = typeof(string);
        public Sorting Sorting { get; set; }
        public int VisiblePositionInDetailsView { get; set; }
        public ColumnAutoSizeMode AutoSizeMode { get; set; }
        public DefaultableBoolean AllowSizing { get; set; }
        public DefaultableBoolean AllowMoving { get; set; }
        public DefaultableBoolean AllowSorting { get; set; }
        public Appearance HeaderAppearance { get => _HeaderAppearance ?? (_HeaderAppearance = new Appearance()); set => _HeaderAppearance = value; } Appearance _HeaderAppearance;
        public Appearance ItemAppearance { get => _ItemAppearance ?? (_ItemAppearance = new Appearance()); set => _ItemAppearance = value; } Appearance _ItemAppearance;
        public string Format { get; set; }
        public object Tag { get; set; }
        /// <summary>
        /// The mode argument is ignored: the width is always set to -2, which makes WinForms size
        /// the column to fit its header. The library's method sizes the column according to the
        /// mode it is given.
        /// </summary>
        public void PerformAutoResize(ColumnAutoSizeMode mode) { if (header != null) header.Width = -2; }
    }
    public class UltraListViewMainColumn : UltraListViewColumnBase { }
    public class UltraListViewSubItemColumn : UltraListViewColumnBase
    {
        bool hidden;
        public UltraListViewSubItemColumn() { }
        public UltraListViewSubItemColumn(string key) { Key = key; }
        public bool Hidden { get => hidden; set { hidden = value; owner?.RebuildColumns(); } }
        public object EditorComponent { get; set; }
        public DefaultableBoolean VisibleInDetailsView { get; set; }
        public int Index => owner?.SubItemColumns.IndexOf(this) ?? -1;
    }
    public class UltraListViewSubItemColumnsCollection : KeyedList<UltraListViewSubItemColumn>
    {
        readonly UltraListView owner;
        internal UltraListViewSubItemColumnsCollection(UltraListView o) : base(c => c.Key) { owner = o; }
        public UltraListViewSubItemColumn Add(string key) => Add(new UltraListViewSubItemColumn(key));
        public UltraListViewSubItemColumn Add(UltraListViewSubItemColumn c) { c.owner = owner; AddItem(c); return c; }
        public void AddRange(UltraListViewSubItemColumn[] cs) { foreach (var c in cs) { c.owner = owner; items.Add(c); } OnChanged(); }
        protected override void OnChanged() => owner.RebuildColumns();
    }

    /// <summary>A sub-item: the value of an item in one sub-item column.</summary>
    public class UltraListViewSubItem
    {
        internal UltraListViewItem item; internal UltraListViewSubItemColumn column;
        object value;
        public UltraListViewSubItem() { }
        internal UltraListViewSubItem(UltraListViewSubItemColumn column, object value) { this.column = column; this.value = value; }
        public UltraListViewSubItem(object value, Appearance appearance) { this.value = value; if (appearance != null) Appearance = appearance; }
        public object Value { get => value; set { this.value = value; item?.Refresh(); } }
        public string Text { get => Convert.ToString(value); set => Value = value; }
        public UltraListViewSubItemColumn Column => column;
        public string Key => column?.Key;
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public object Tag { get; set; }
    }
    public class UltraListViewSubItemsCollection : IEnumerable<UltraListViewSubItem>
    {
        readonly UltraListViewItem item;
        readonly Dictionary<UltraListViewSubItemColumn, UltraListViewSubItem> map = new Dictionary<UltraListViewSubItemColumn, UltraListViewSubItem>();
        internal UltraListViewSubItemsCollection(UltraListViewItem item) { this.item = item; }
        UltraListViewSubItemColumn Col(int i) => item.owner?.SubItemColumns[i];
        public UltraListViewSubItem this[UltraListViewSubItemColumn c] { get { if (!map.TryGetValue(c, out var s)) { s = new UltraListViewSubItem(c, (object)null) { item = item }; map[c] = s; } return s; } }
        public UltraListViewSubItem this[string key] => this[item.owner.SubItemColumns[key]];
        public UltraListViewSubItem this[int index] => item.owner != null ? this[Col(index)] : pending[index];
        internal readonly List<UltraListViewSubItem> pending = new List<UltraListViewSubItem>();
        internal void Attach() { var cols = item.owner.SubItemColumns; for (int i = 0; i < pending.Count && i < cols.Count; i++) { var s = pending[i]; s.item = item; s.column = s.column ?? cols[i]; map[s.column] = s; } pending.Clear(); }
        public int Count => item.owner?.SubItemColumns.Count ?? pending.Count;
        public IEnumerator<UltraListViewSubItem> GetEnumerator() { var l = new List<UltraListViewSubItem>(); if (item.owner != null) foreach (var c in item.owner.SubItemColumns) l.Add(this[c]); return l.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    /// <summary>An item of the list view.</summary>
    public class UltraListViewItem
    {
        internal UltraListView owner; internal ListViewItem lvi;
        object value; Appearance appearance;
        public UltraListViewItem() { SubItems = new UltraListViewSubItemsCollection(this); }
        public UltraListViewItem(object value) : this() { this.value = value; Key = value as string; }
        public UltraListViewItem(object value, object[] subItemValues) : this(value) { if (subItemValues != null) foreach (var v in subItemValues) SubItems.pending.Add(new UltraListViewSubItem(null, v)); }
        public UltraListViewItem(object value, UltraListViewSubItem[] subItems) : this(value) { if (subItems != null) SubItems.pending.AddRange(subItems); }
        public UltraListViewItem(object value, object[] subItemValues, Appearance appearance) : this(value, subItemValues) { this.appearance = appearance; }
        public string Key { get; set; }
        public object Tag { get; set; }
        public object Value { get => value; set { this.value = value; Refresh(); } }
        public string Text { get => Convert.ToString(value); set => Value = value; }
        public string DisplayText => Text;
        public object DataValue => value;
        public UltraListViewSubItemsCollection SubItems { get; }
        public Appearance Appearance { get => appearance ?? (appearance = new Appearance()); set { appearance = value; Refresh(); } }
        CheckState check;
        public CheckState CheckState { get => lvi != null ? (lvi.Checked ? CheckState.Checked : CheckState.Unchecked) : check; set { check = value; if (lvi != null) lvi.Checked = value == CheckState.Checked; } }
        public bool IsSelected => lvi != null && lvi.Selected;
        public bool IsActive => owner != null && owner.ActiveItem == this;
        public int Index => owner?.Items.IndexOf(this) ?? -1;
        UltraListViewGroup group;
        /// <summary>The group the item is shown in (when the list view shows groups).</summary>
        public UltraListViewGroup Group { get => group; set { group = value; if (lvi != null) lvi.Group = value?.lvg; } }
        /// <summary>
        /// Visible and Enabled are only stored and never reach the ListViewItem, so setting them
        /// neither hides nor disables the row. In the library, hiding an item removes it from the
        /// display.
        /// </summary>
        public bool Visible { get; set; } = true;
        public bool Enabled { get; set; } = true;
        public UltraListView Control => owner;
        public void Activate() { if (owner != null) owner.ActiveItem = this; }
        public void BringIntoView() { lvi?.EnsureVisible(); }
        public void Refresh() { owner?.Show(this); owner?.Invalidate(); }
        public override string ToString() => Text;
    }

    public class UltraListViewItemsCollection : IEnumerable<UltraListViewItem>
    {
        readonly UltraListView owner; readonly List<UltraListViewItem> items = new List<UltraListViewItem>();
        internal UltraListViewItemsCollection(UltraListView o) { owner = o; }
        public int Count => items.Count;
        public UltraListViewItem this[int i] => items[i];
        public UltraListViewItem this[string key] => items.Find(x => x.Key == key);
        public UltraListViewItem Add(string key, object value) { var it = new UltraListViewItem(value) { Key = key }; Add(it); return it; }
        /// <summary>Adds the item and gives its index in the list.</summary>
        public int Add(UltraListViewItem it) { items.Add(it); owner.Attach(it); return items.Count - 1; }
        /// <summary>Adds an item whose key and value are the text.</summary>
        public UltraListViewItem Add(string keyAndValue) => Add(keyAndValue, keyAndValue);
        public bool Contains(string key) => this[key] != null;
        public int IndexOf(string key) => items.IndexOf(this[key]);
        public void AddRange(UltraListViewItem[] range) { owner.BeginUpdate(); foreach (var it in range) Add(it); owner.EndUpdate(); }
        public void Remove(UltraListViewItem it) { items.Remove(it); owner.Detach(it); }
        public void RemoveAt(int i) => Remove(items[i]);
        public void Clear() { foreach (var it in items) it.lvi = null; items.Clear(); owner.ClearItems(); }
        public int IndexOf(UltraListViewItem it) => items.IndexOf(it);
        public bool Contains(UltraListViewItem it) => items.Contains(it);
        public bool Exists(string key) => this[key] != null;
        public UltraListViewItem[] All => items.ToArray();
        public UltraListViewItemEnumerator GetEnumerator() => new UltraListViewItemEnumerator(new List<UltraListViewItem>(items));
        IEnumerator<UltraListViewItem> IEnumerable<UltraListViewItem>.GetEnumerator() => GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
        public class UltraListViewItemEnumerator : IEnumerator<UltraListViewItem>
        {
            readonly List<UltraListViewItem> l; int i = -1;
            public UltraListViewItemEnumerator(List<UltraListViewItem> l) { this.l = l; }
            public UltraListViewItem Current => l[i]; object IEnumerator.Current => l[i];
            public bool MoveNext() => ++i < l.Count; public void Reset() => i = -1; public void Dispose() { }
        }
    }
    public abstract class UltraListViewStateSpecificItemsCollectionBase : IEnumerable<UltraListViewItem>
    {
        protected abstract List<UltraListViewItem> L { get; }
        public int Count => L.Count;
        public UltraListViewItem this[int i] => L[i];
        public UltraListViewItem[] All => L.ToArray();
        public bool Contains(UltraListViewItem it) => L.Contains(it);
        public UltraListViewItemEnumerator GetEnumerator() => new UltraListViewItemEnumerator(L);
        IEnumerator<UltraListViewItem> IEnumerable<UltraListViewItem>.GetEnumerator() => GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
        public class UltraListViewItemEnumerator : IEnumerator<UltraListViewItem>
        {
            readonly List<UltraListViewItem> l; int i = -1;
            public UltraListViewItemEnumerator(List<UltraListViewItem> l) { this.l = l; }
            public UltraListViewItem Current => l[i]; object IEnumerator.Current => l[i];
            public bool MoveNext() => ++i < l.Count; public void Reset() => i = -1; public void Dispose() { }
        }
    }
    public class UltraListViewSelectedItemsCollection : UltraListViewStateSpecificItemsCollectionBase
    {
        readonly UltraListView owner; internal UltraListViewSelectedItemsCollection(UltraListView o) { owner = o; }
        protected override List<UltraListViewItem> L { get { var l = new List<UltraListViewItem>(); foreach (var it in owner.Items) if (it.IsSelected) l.Add(it); return l; } }
        public void Clear() { foreach (var it in owner.Items) if (it.lvi != null) it.lvi.Selected = false; }
        public void Add(UltraListViewItem it) { if (it.lvi != null) it.lvi.Selected = true; }
        public void AddRange(UltraListViewItem[] items) { foreach (var i in items) Add(i); }
        public void Remove(UltraListViewItem it) { if (it.lvi != null) it.lvi.Selected = false; }
    }
    public class UltraListViewCheckedItemsCollection : UltraListViewStateSpecificItemsCollectionBase
    {
        readonly UltraListView owner; internal UltraListViewCheckedItemsCollection(UltraListView o) { owner = o; }
        protected override List<UltraListViewItem> L { get { var l = new List<UltraListViewItem>(); foreach (var it in owner.Items) if (it.CheckState == CheckState.Checked) l.Add(it); return l; } }
        public void Clear() { foreach (var it in owner.Items) it.CheckState = CheckState.Unchecked; }
    }

    public class ViewSettingsDetails
    {
        internal UltraListView owner;
        CheckBoxStyle cb;
        public bool FullRowSelect { get; set; } = true;
        public bool AllowColumnMoving { get; set; }
        public bool AllowColumnSizing { get; set; } = true;
        public bool AllowColumnSorting { get; set; }
        public bool ColumnsShowSortIndicators { get; set; }
        public bool ColumnHeadersVisible { get; set; } = true;
        public AutoFitColumns AutoFitColumns { get; set; }
        public CheckBoxStyle CheckBoxStyle { get => cb; set { cb = value; owner?.ApplyViewSettings(); } }
        public ColumnAutoSizeMode ColumnAutoSizeMode { get; set; }
        public ImageList ImageList { get; set; }
        public Size ImageSize { get; set; }
        public HeaderStyle ColumnHeaderStyle { get; set; }
        public Appearance ColumnHeaderAppearance { get => _ColumnHeaderAppearance ?? (_ColumnHeaderAppearance = new Appearance()); set => _ColumnHeaderAppearance = value; } Appearance _ColumnHeaderAppearance;
        public SubItemTipStyle SubItemTipStyle { get; set; }
    }
    public class ViewSettingsList
    {
        internal UltraListView owner;
        CheckBoxStyle cb;
        public bool MultiColumn { get; set; }
        public ImageList ImageList { get; set; }
        public Size ImageSize { get; set; }
        public CheckBoxStyle CheckBoxStyle { get => cb; set { cb = value; owner?.ApplyViewSettings(); } }
        public int ColumnWidth { get; set; }
    }
    public class ViewSettingsIcons { public ImageList ImageList { get; set; } public Size ImageSize { get; set; } public CheckBoxStyle CheckBoxStyle { get; set; } public int MaxLines { get; set; } }
    public enum SubItemTipStyle { Default, Show, Hide, ShowWhenTextIsTruncated }
    public enum ItemTipStyle { Default, Show, Hide, ShowWhenTextIsTruncated }
    public enum UltraListViewAction { SizeLastColumnToFit = 100, SelectFocusedItem, SelectAll2, ToggleFocusedItemCheckState, SelectNextItem, SelectPreviousItem, SelectFirstItem, SelectLastItem }
    public class ToolTipDisplayingEventArgs : CancelEventArgs
    {
        public ToolTipDisplayingEventArgs(UltraListViewItem item, UltraListViewSubItem subItem, string text) { Item = item; SubItem = subItem; ToolTipText = text; }
        public UltraListViewItem Item { get; }
        public UltraListViewSubItem SubItem { get; }
        public bool IsToolTipForSubItem => SubItem != null;
        public string ToolTipText { get; set; }
        public UltraListViewSelectedItemsCollection SelectedItems => Item?.owner?.SelectedItems;
    }
    /// <summary>A group of items (a ListViewGroup).</summary>
    public class UltraListViewGroup
    {
        internal readonly ListViewGroup lvg;
        internal UltraListViewGroup(string key, string text) { lvg = new ListViewGroup(key, text) { Tag = this }; Key = key; }
        public string Key { get; }
        public string Text { get => lvg.Header; set => lvg.Header = value; }
        public object Tag { get; set; }
        /// <summary>
        /// Only stored; setting it to false leaves the group on screen, while in the library a
        /// hidden group is not displayed.
        /// </summary>
        public bool Visible { get; set; } = true;
        public override string ToString() => Text;
    }
    public class UltraListViewGroupsCollection : IEnumerable<UltraListViewGroup>
    {
        readonly UltraListView owner; readonly List<UltraListViewGroup> list = new List<UltraListViewGroup>();
        internal UltraListViewGroupsCollection(UltraListView o) { owner = o; }
        public int Count => list.Count;
        public UltraListViewGroup this[int i] => list[i];
        public UltraListViewGroup this[string key] => list.Find(g => g.Key == key);
        public bool Exists(string key) => this[key] != null;
        public UltraListViewGroup Add(string key) => Add(key, key);
        public UltraListViewGroup Add(string key, string text) { var g = new UltraListViewGroup(key, text); list.Add(g); owner.BaseGroups.Add(g.lvg); return g; }
        public void Remove(UltraListViewGroup g) { list.Remove(g); owner.BaseGroups.Remove(g.lvg); }
        public void Clear() { foreach (var it in owner.Items) it.Group = null; list.Clear(); owner.BaseGroups.Clear(); }
        /// <summary>Orders the groups with the comparer (it receives UltraListViewGroup objects).</summary>
        public void Sort(IComparer comparer)
        {
            list.Sort((a, b) => comparer.Compare(a, b));
            owner.BaseGroups.Clear();
            foreach (var g in list) owner.BaseGroups.Add(g.lvg);
            foreach (var it in owner.Items) if (it.Group != null && it.lvi != null) it.lvi.Group = it.Group.lvg;
        }
        public IEnumerator<UltraListViewGroup> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }
    public class ItemSettings { public Image DefaultImage { get; set; } public bool SubItemsVisibleInToolTipByDefault { get; set; } public SelectionType SelectionType { get; set; } public bool HideSelection { get; set; } public bool HotTracking { get; set; } public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance; public Appearance SelectedAppearance { get => _SelectedAppearance ?? (_SelectedAppearance = new Appearance()); set => _SelectedAppearance = value; } Appearance _SelectedAppearance; public Appearance ActiveAppearance { get => _ActiveAppearance ?? (_ActiveAppearance = new Appearance()); set => _ActiveAppearance = value; } Appearance _ActiveAppearance; public DefaultableBoolean AllowEdit { get; set; } public bool SubItemsVisibleInToolTip { get; set; } public ItemTipStyle TipStyle { get; set; } }

    /// <summary>
    /// The isSubItem argument is ignored and SubItem is never set, so it stays null even after a
    /// double-click on a sub-item; the library's arguments identify the sub-item that was clicked.
    /// </summary>
    public class ItemDoubleClickEventArgs : EventArgs { public ItemDoubleClickEventArgs(UltraListViewItem item, bool isSubItem) { Item = item; } public UltraListViewItem Item { get; } public UltraListViewSubItem SubItem { get; internal set; } }
    public class ItemSelectionChangedEventArgs : EventArgs { public ItemSelectionChangedEventArgs(UltraListViewSelectedItemsCollection selected) { SelectedItems = selected; } public UltraListViewSelectedItemsCollection SelectedItems { get; } }
    public class ItemCheckStateChangedEventArgs : EventArgs { public ItemCheckStateChangedEventArgs(UltraListViewItem item) { Item = item; } public UltraListViewItem Item { get; } }
    public class ItemCheckStateChangingEventArgs : CancelEventArgs { public ItemCheckStateChangingEventArgs(UltraListViewItem item, CheckState newState) { Item = item; NewValue = newState; } public UltraListViewItem Item { get; } public CheckState NewValue { get; } }
    public class ItemActivatedEventArgs : EventArgs { public ItemActivatedEventArgs(UltraListViewItem item) { Item = item; } public UltraListViewItem Item { get; } }
    public class UltraListViewItemUIElement : UIElement { public UltraListViewItemUIElement(UIElement p, UltraListViewItem item) : base(p, p?.Control, Rectangle.Empty, item) { } public UltraListViewItem Item => Context as UltraListViewItem; }
    public class UltraListViewColumnHeaderUIElement : UIElement { public UltraListViewColumnHeaderUIElement(UIElement p, UltraListViewColumnBase column) : base(p, p?.Control, Rectangle.Empty, column) { } public UltraListViewColumnBase Column => Context as UltraListViewColumnBase; }
    public class UltraListViewImageUIElement : UIElement { public UltraListViewImageUIElement(UIElement p, UltraListViewItem item, Image image) : base(p, p?.Control, Rectangle.Empty, item) { Image = image; } public Image Image { get; } }

    /// <summary>List view (WinForms ListView): items with sub-items, check boxes, selection.</summary>
    public class UltraListView : ListView, ISupportInitialize, ISelectionManager
    {
        public EventManagerBase EventManager { get; } = new EventManagerBase();
        public AppearancesCollection Appearances { get; } = new AppearancesCollection();
        public Color ImageTransparentColor { get; set; }
        public ViewSettingsIcons ViewSettingsThumbnails { get; } = new ViewSettingsIcons();
        public ViewSettingsIcons ViewSettingsTiles { get; } = new ViewSettingsIcons();
        public IUIElementDrawFilter DrawFilter { get; set; }
        public new UltraListViewGroupsCollection Groups => groups ?? (groups = new UltraListViewGroupsCollection(this));
        UltraListViewGroupsCollection groups;
        internal ListViewGroupCollection BaseGroups => base.Groups;
        public event EventHandler<ToolTipDisplayingEventArgs> ToolTipDisplaying;
        public event EventHandler ViewChanged;
        void ISelectionManager.SelectItem(object item, bool clearExistingSelection)
        {
            if (clearExistingSelection) SelectedItems.Clear();
            if (item is UltraListViewItem it && it.lvi != null) { it.lvi.Selected = true; it.lvi.Focused = true; }
        }
        /// <summary>Performs a keyboard action of the list.</summary>
        public void PerformAction(UltraListViewAction action)
        {
            var f = FocusedItem;
            switch (action)
            {
                case UltraListViewAction.SelectFocusedItem: if (f != null) f.Selected = true; break;
                case UltraListViewAction.ToggleFocusedItemCheckState: if (f != null) f.Checked = !f.Checked; break;
                case UltraListViewAction.SelectNextItem: if (f != null && f.Index + 1 < base.Items.Count) { base.Items[f.Index + 1].Selected = true; base.Items[f.Index + 1].Focused = true; } break;
                case UltraListViewAction.SelectPreviousItem: if (f != null && f.Index > 0) { base.Items[f.Index - 1].Selected = true; base.Items[f.Index - 1].Focused = true; } break;
                case UltraListViewAction.SelectFirstItem: if (base.Items.Count > 0) { base.Items[0].Selected = true; base.Items[0].Focused = true; } break;
                case UltraListViewAction.SelectLastItem: if (base.Items.Count > 0) { base.Items[base.Items.Count - 1].Selected = true; base.Items[base.Items.Count - 1].Focused = true; } break;
                case UltraListViewAction.SizeLastColumnToFit: if (Columns.Count > 0) Columns[Columns.Count - 1].Width = -2; break;
                case UltraListViewAction.SelectAll2: foreach (ListViewItem i in base.Items) i.Selected = true; break;
            }
        }
        protected override void OnItemMouseHover(ListViewItemMouseHoverEventArgs e)
        {
            base.OnItemMouseHover(e);
            // Raised only when the mouse hovers over a whole item, with SubItem null, so
            // IsToolTipForSubItem is always false here. The library also raises this event for
            // sub-item tips.
            if (ToolTipDisplaying == null || !(e.Item?.Tag is UltraListViewItem it)) return;
            var a = new ToolTipDisplayingEventArgs(it, null, e.Item.ToolTipText);
            ToolTipDisplaying(this, a);
            e.Item.ToolTipText = a.Cancel ? "" : a.ToolTipText;
        }
        UltraListViewStyle style = UltraListViewStyle.Details;
        bool building;
        public UltraListView()
        { SetStyle(ControlStyles.SupportsTransparentBackColor, true); 
            MainColumn = new UltraListViewMainColumn { owner = this, Key = "Main" };
            SubItemColumns = new UltraListViewSubItemColumnsCollection(this);
            Items = new UltraListViewItemsCollection(this);
            SelectedItems = new UltraListViewSelectedItemsCollection(this);
            CheckedItems = new UltraListViewCheckedItemsCollection(this);
            ViewSettingsDetails = new ViewSettingsDetails { owner = this };
            ViewSettingsList = new ViewSettingsList { owner = this };
            base.View = System.Windows.Forms.View.Details; FullRowSelect = true; HideSelection = false; ShowItemToolTips = true;
            RebuildColumns();
        }
        public UltraListViewMainColumn MainColumn { get; }
        public UltraListViewSubItemColumnsCollection SubItemColumns { get; }
        public new UltraListViewItemsCollection Items { get; }
        public new UltraListViewSelectedItemsCollection SelectedItems { get; }
        public new UltraListViewCheckedItemsCollection CheckedItems { get; }
        public ViewSettingsDetails ViewSettingsDetails { get; }
        public ViewSettingsList ViewSettingsList { get; }
        public ViewSettingsIcons ViewSettingsIcons { get; } = new ViewSettingsIcons();
        public ItemSettings ItemSettings { get; } = new ItemSettings();
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public bool UseAppStyling { get; set; } = true;
        public DefaultableBoolean UseOsThemes { get; set; }
        public new UIElementBorderStyle BorderStyle { get; set; }
        public new UltraListViewStyle View { get => style; set { bool changed = style != value; style = value; if (changed) ViewChanged?.Invoke(this, EventArgs.Empty); base.View = value == UltraListViewStyle.Details ? System.Windows.Forms.View.Details : value == UltraListViewStyle.List ? System.Windows.Forms.View.List : value == UltraListViewStyle.Tiles ? System.Windows.Forms.View.Tile : System.Windows.Forms.View.LargeIcon; ApplyViewSettings(); } }
        public UltraListViewItem ActiveItem { get => FocusedItem?.Tag as UltraListViewItem; set { if (value?.lvi != null) { value.lvi.Focused = true; value.lvi.Selected = true; value.lvi.EnsureVisible(); } } }
        public event EventHandler<ItemDoubleClickEventArgs> ItemDoubleClick;
        public new event EventHandler<ItemSelectionChangedEventArgs> ItemSelectionChanged;
        public event EventHandler<ItemCheckStateChangedEventArgs> ItemCheckStateChanged;
        public event EventHandler<ItemCheckStateChangingEventArgs> ItemCheckStateChanging;
        public new event EventHandler<ItemActivatedEventArgs> ItemActivated;
        public event EventHandler<ItemActivatedEventArgs> ItemActivating;

        internal void RebuildColumns()
        {
            building = true;
            Columns.Clear();
            MainColumn.header = Columns.Add(MainColumn.Key, MainColumn.Text, MainColumn.Width);
            foreach (var c in SubItemColumns) { c.header = null; if (!c.Hidden) c.header = Columns.Add(c.Key, c.Text, c.Width); }
            building = false;
            foreach (var it in Items) Show(it);
        }
        internal void ApplyViewSettings()
        {
            var cb = style == UltraListViewStyle.List ? ViewSettingsList.CheckBoxStyle : ViewSettingsDetails.CheckBoxStyle;
            CheckBoxes = cb != CheckBoxStyle.None;
            var il = style == UltraListViewStyle.List ? ViewSettingsList.ImageList : ViewSettingsDetails.ImageList;
            if (il != null) SmallImageList = il;
            FullRowSelect = ViewSettingsDetails.FullRowSelect;
            HeaderStyle = ViewSettingsDetails.ColumnHeadersVisible ? SortingHeaderStyle() : System.Windows.Forms.ColumnHeaderStyle.None;
            MultiSelect = ItemSettings.SelectionType != SelectionType.Single;
        }
        System.Windows.Forms.ColumnHeaderStyle SortingHeaderStyle() => ViewSettingsDetails.AllowColumnSorting ? System.Windows.Forms.ColumnHeaderStyle.Clickable : System.Windows.Forms.ColumnHeaderStyle.Nonclickable;
        internal void Attach(UltraListViewItem it)
        {
            it.owner = this; it.SubItems.Attach();
            var lvi = new ListViewItem { Tag = it, Checked = it.CheckState == CheckState.Checked }; // read before lvi is set: the getter then reads lvi
            it.lvi = lvi;
            building = true; base.Items.Add(lvi); building = false;
            Show(it);
            if (it.CheckState == CheckState.Checked) { building = true; lvi.Checked = true; building = false; }
        }
        internal void Detach(UltraListViewItem it) { if (it.lvi != null) base.Items.Remove(it.lvi); it.lvi = null; it.owner = null; }
        internal void ClearItems() { building = true; base.Items.Clear(); building = false; }
        internal void Show(UltraListViewItem it)
        {
            var lvi = it.lvi; if (lvi == null) return;
            lvi.Text = it.Text;
            while (lvi.SubItems.Count > 1) lvi.SubItems.RemoveAt(1);
            foreach (var c in SubItemColumns) if (!c.Hidden) lvi.SubItems.Add(Convert.ToString(it.SubItems[c].Value));
            var img = it.Appearance.Image;
            if (img is int idx) lvi.ImageIndex = idx;
            else if (img is string key) lvi.ImageKey = key;
            else if (img is Image im && SmallImageList != null) { SmallImageList.Images.Add(im); lvi.ImageIndex = SmallImageList.Images.Count - 1; }
            if (!it.Appearance.ForeColor.IsEmpty) lvi.ForeColor = it.Appearance.ForeColor;
            if (!it.Appearance.BackColor.IsEmpty) lvi.BackColor = it.Appearance.BackColor;
        }
        protected override void OnItemChecked(ItemCheckedEventArgs e)
        {
            base.OnItemChecked(e);
            if (!building && e.Item.Tag is UltraListViewItem it) ItemCheckStateChanged?.Invoke(this, new ItemCheckStateChangedEventArgs(it));
        }
        protected override void OnItemCheck(ItemCheckEventArgs e)
        {
            base.OnItemCheck(e);
            if (building || e.Index < 0 || e.Index >= base.Items.Count) return;
            if (base.Items[e.Index].Tag is UltraListViewItem it && ItemCheckStateChanging != null)
            {
                var a = new ItemCheckStateChangingEventArgs(it, e.NewValue); ItemCheckStateChanging(this, a);
                if (a.Cancel) e.NewValue = e.CurrentValue;
            }
        }
        bool selPending;
        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            base.OnSelectedIndexChanged(e);
            if (building || selPending) return;
            selPending = true;
            if (IsHandleCreated) BeginInvoke((Action)RaiseSelection); else RaiseSelection();
        }
        void RaiseSelection()
        {
            selPending = false;
            var a = new ItemSelectionChangedEventArgs(SelectedItems);
            ItemSelectionChanged?.Invoke(this, a);
            // ItemActivated fires after every selection change whenever an item has focus, even
            // when the focused item is the same as before. The library raises it only when the
            // active item changes.
            var act = ActiveItem; if (act != null) ItemActivated?.Invoke(this, new ItemActivatedEventArgs(act));
        }
        protected override void OnMouseDoubleClick(MouseEventArgs e)
        {
            base.OnMouseDoubleClick(e);
            var hit = HitTest(e.Location);
            if (hit.Item?.Tag is UltraListViewItem it) ItemDoubleClick?.Invoke(this, new ItemDoubleClickEventArgs(it, false));
        }
        public UltraListViewItem ItemFromPoint(Point p) => GetItemAt(p.X, p.Y)?.Tag as UltraListViewItem;
        public UltraListViewItem ItemFromPoint(int x, int y) => ItemFromPoint(new Point(x, y));
        /// <summary>
        /// selectableAreaOnly is ignored, and both overloads taking it hit-test the whole item
        /// bounds the same way.
        /// </summary>
        public UltraListViewItem ItemFromPoint(int x, int y, bool selectableAreaOnly) => ItemFromPoint(new Point(x, y));
        public UltraListViewItem ItemFromPoint(Point p, bool selectableAreaOnly) => ItemFromPoint(p);
        public UIElement UIElement => new ListElement(this);
        sealed class ListElement : UIElement
        {
            readonly UltraListView lv;
            public ListElement(UltraListView lv) : base(null, lv, lv.ClientRectangle, null) { this.lv = lv; }
            public override UIElement ElementFromPoint(Point p) { var it = lv.ItemFromPoint(p); return it == null ? (UIElement)this : new UltraListViewItemUIElement(this, it); }
        }
        /// <summary>
        /// The invalidate argument is ignored; the call only ends the WinForms update.
        /// </summary>
        public void EndUpdate(bool invalidate) { EndUpdate(); }
        /// <summary>
        /// Does nothing, so no changes are batched between BeginInit and EndInit. EndInit then
        /// rebuilds the headers and reapplies the view settings in one step.
        /// </summary>
        public void BeginInit() { }
        public void EndInit() { RebuildColumns(); ApplyViewSettings(); }
    }
}
