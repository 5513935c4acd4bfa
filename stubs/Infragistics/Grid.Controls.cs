// Stands in for the Infragistics WinForms controls: UltraGrid (on DataGridView), UltraCombo (on ComboBox)
// and UltraDropDown of Infragistics.Win.UltraWinGrid, bound to a DataTable/DataView/DataSet+DataMember/BindingSource.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using Infragistics.Win;

namespace Infragistics.Win.UltraWinGrid
{
    /// <summary>Common part of the grid controls: the bound list, its bands, columns and row objects.</summary>
    public abstract class UltraGridBase : Control, ISupportInitialize, UltraControlBase, IUltraControlElement
    {
        /// <summary>The grid's element tree: ElementFromPoint gives the cell, row or header under a point.</summary>
        public UIElement MainUIElement => GridUIElement;
        protected override void OnValidating(CancelEventArgs e) { if (!CloseValidation.Skips(this)) base.OnValidating(e); }
        object dataSource; string dataMember = "";
        int initCount; bool bindPending; BindingContext ownContext;
        protected CurrencyManager manager;
        readonly Dictionary<object, UltraGridRow> rowCache = new Dictionary<object, UltraGridRow>();
        internal int suspendSync;
        RowsCollection rows;

        protected UltraGridBase()
        { SetStyle(ControlStyles.SupportsTransparentBackColor, true); 
            DisplayLayout = new UltraGridLayout { grid = this };
            Selected = new Selected(this);
        }
        public UltraGridLayout DisplayLayout { get; }
        public Selected Selected { get; }
        /// <summary>Events are raised only while EventManager.AllEventsEnabled is True.</summary>
        public GridEventManager EventManager { get; } = new GridEventManager();
        protected bool EventsOn => EventManager.AllEventsEnabled;
        protected void Raise<T>(EventHandler<T> h, T e) { if (h != null && EventsOn) h(this, e); }
        protected void Raise(EventHandler h, EventArgs e) { if (h != null && EventsOn) h(this, e); }
        protected void Raise(CancelEventHandler h, CancelEventArgs e) { if (h != null && EventsOn) h(this, e); }
        public object CalcManager { get; set; }
        public bool UseAppStyling { get; set; } = true;
        public DefaultableBoolean UseOsThemes { get; set; }
        public bool UseFlatMode { get; set; }
        public UpdateMode UpdateMode { get; set; } = UpdateMode.OnRowChangeOrLostFocus;
        public bool SyncWithCurrencyManager { get; set; } = true;
        public object DataSource { get => dataSource; set { dataSource = value; Watch(); RequestBind(); } }
        public string DataMember { get => dataMember; set { dataMember = value ?? ""; RequestBind(); } }
        public bool IsInitializing => initCount > 0;
        public void SetDataBinding(object dataSource, string dataMember) { this.dataSource = dataSource; this.dataMember = dataMember ?? ""; Watch(); RequestBind(); }
        public void SetDataBinding(object dataSource, string dataMember, bool hideNewColumns) => SetDataBinding(dataSource, dataMember);
        public void SetDataBinding(object dataSource, string dataMember, bool hideNewColumns, bool hideNewBands) => SetDataBinding(dataSource, dataMember);
        public void DataBind() => Bind();
        public void ResetDisplayLayout() { }
        public UltraGridBand[] BandsInUse => new[] { DisplayLayout.B[0] };

        public event EventHandler<InitializeLayoutEventArgs> InitializeLayout;
        public event EventHandler<InitializeRowEventArgs> InitializeRow;

        /// <summary>The rows of the root band.</summary>
        public RowsCollection Rows { get { EnsureBound(); return rows ?? (rows = new RowsCollection(this, DisplayLayout.B[0], () => List)); } }
        internal IList List => manager?.List;
        public CurrencyManager CurrencyManager => manager;

        public virtual void BeginInit() { initCount++; }
        public virtual void EndInit() { if (initCount > 0) initCount--; if (initCount == 0 && bindPending && IsHandleCreated) Bind(); }

        /// <summary>Binding waits until the control is created (its form shown) or until the code reads the rows
        /// or bands: a form's designer code sets DataSource before the BindingSource it names is set up.</summary>
        void RequestBind() { if (initCount > 0 || !IsHandleCreated) { bindPending = true; return; } Bind(); }
        internal void EnsureBound() { if (bindPending && initCount == 0) Bind(); }
        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); if (bindPending && initCount == 0) Bind(); }
        protected override void OnBindingContextChanged(EventArgs e)
        {
            base.OnBindingContextChanged(e);
            if (ownContext != null && base.BindingContext != null && base.BindingContext != ownContext && dataSource != null && initCount == 0) Bind();
        }

        IBindingList hooked;
        /// <summary>Mono's BindingSource drops a DataMember that its parent source does not list yet (a relation of a parent
        /// that has no row, or that is initializing; .NET keeps it): the last one the bound source had is kept here.</summary>
        BindingSource watched; string watchedMember = "";
        void Watch()
        {
            if (watched != null) watched.DataMemberChanged -= OnWatchedMember;
            watched = dataSource as BindingSource; watchedMember = watched?.DataMember ?? "";
            if (watched != null) watched.DataMemberChanged += OnWatchedMember;
        }
        void OnWatchedMember(object sender, EventArgs e) { if (watched.DataMember.Length > 0) watchedMember = watched.DataMember; }
        readonly List<BindingSource> chain = new List<BindingSource>();
        void OnChainCurrent(object sender, EventArgs e)
        {
            // a parent's new current row gives the grid another list (Mono's BindingSource below it follows after this):
            // the grid leaves its edit mode first, the cell committed to the row it was edited in
            if (sender != null && sender != dataSource) ExitCellEdit();
            foreach (var b in chain) if (b.Position == -1 && b.Count > 0 && !b.IsBindingSuspended) b.Position = 0;
        }
        // Mono's BindingSource raises no CurrentChanged when the first row of its list becomes current (a row added to an empty
        // list): the BindingSource below it keeps the empty list it holds while there is no current row, which takes no new
        // rows. It is given its parent's current row then, as Mono does on a CurrentChanged (its ResetList).
        static readonly System.Reflection.MethodInfo resetList = typeof(BindingSource).GetMethod("ResetList", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance);
        void OnChainPosition(object sender, EventArgs e)
        {
            int i = chain.IndexOf((BindingSource)sender);
            if (i < 0 || i + 1 >= chain.Count || chain[i].Position < 0 || chain[i + 1].DataMember.Length == 0 || chain[i + 1].Count > 0 || chain[i + 1].List is ITypedList) return;
            resetList?.Invoke(chain[i + 1], null);
        }
        /// <summary>Binds to (DataSource, DataMember): builds the band's columns from the list's properties, raises InitializeLayout and InitializeRow.</summary>
        protected void Bind()
        {
            bindPending = false;
            if (hooked != null) { hooked.ListChanged -= OnListChanged; hooked = null; }
            if (manager != null) { manager.PositionChanged -= OnPositionChanged; manager.MetaDataChanged -= OnMetaDataChanged; }
            manager = null;
            rowCache.Clear();
            // Mono's CurrencyManager leaves the position at -1 when a list filled while its binding was suspended
            // (.NET's ResumeBinding moves it to the first row): the bound BindingSources, outermost first, get it back,
            // here and as a parent's current row changes (before Mono's sources below it read their current row).
            foreach (var b in chain) { b.CurrentChanged -= OnChainCurrent; b.PositionChanged -= OnChainPosition; }
            chain.Clear();
            for (var b = dataSource as BindingSource; b != null; b = b.DataSource as BindingSource) chain.Insert(0, b);
            OnChainCurrent(null, EventArgs.Empty);
            foreach (var b in chain) { b.CurrentChanged += OnChainCurrent; b.PositionChanged += OnChainPosition; }
            // Mono's BindingSource forgets a DataMember set before its DataSource (designer order; .NET keeps it while
            // initializing): the designer's root band still names the list, so the BindingSource gets it back. While the
            // parent's list is being reset (a DataSet merge), Mono can't read its current row: the bind waits until the
            // rows are read or the control is shown.
            if (dataSource is BindingSource bs && bs.DataMember.Length == 0 && bs.DataSource is BindingSource parent)
                foreach (var key in new[] { DisplayLayout.B[0].Key, watchedMember })
                    if (key != null && parent.GetItemProperties(null).Find(key, false) is PropertyDescriptor rel && typeof(IList).IsAssignableFrom(rel.PropertyType))
                    {
                        try { bs.DataMember = key; } catch (IndexOutOfRangeException) { bindPending = true; return; }
                        break;
                    }
            if (dataSource != null)
            {
                var ctx = base.BindingContext;
                if (ctx == null) ctx = ownContext ?? (ownContext = new BindingContext()); else ownContext = null;
                // a DataSet without a member binds to its first table (its relations give the child bands)
                boundMember = dataMember.Length == 0 && dataSource is DataSet ds && ds.Tables.Count > 0 ? ds.Tables[0].TableName : dataMember;
                try { manager = (CurrencyManager)ctx[dataSource, boundMember]; }
                catch (ArgumentException) { manager = null; }
            }
            var band = DisplayLayout.B[0];
            band.Placeholder = false; // the bound list's band: a child band added below must not take its place
            if (manager != null)
            {
                hooked = manager.List as IBindingList;
                if (hooked != null) hooked.ListChanged += OnListChanged;
                manager.PositionChanged += OnPositionChanged;
                manager.MetaDataChanged += OnMetaDataChanged;
                var props = ItemProperties(manager, watchedMember);
                foreach (UltraGridColumn c in band.Columns) if (!c.IsUnbound) c.PropertyDescriptor = null;
                // columns that came from a former list and are not in this one go (designer and unbound columns stay)
                foreach (var c in new List<UltraGridColumn>(band.Columns)) if (c.FromData && props.Find(c.Key, false) == null) band.Columns.List.Remove(c);
                band.Columns.Reindex();
                int bandIndex = 1;
                // a designer's child band that names no relation of the bound list goes, as the list's relations make the bands
                var relations = new List<string>();
                foreach (PropertyDescriptor pd in props) if (typeof(IList).IsAssignableFrom(pd.PropertyType) && pd.PropertyType != typeof(byte[])) relations.Add(pd.Name);
                if (relations.Count > 0)
                    foreach (var b in new List<UltraGridBand>(DisplayLayout.B))
                        if (b != band && !b.Placeholder && !relations.Exists(r => string.Equals(r, b.Key, StringComparison.OrdinalIgnoreCase))) DisplayLayout.B.Remove(b);
                foreach (PropertyDescriptor pd in props)
                {
                    if (relations.Contains(pd.Name))
                    {
                        var child = DisplayLayout.B.Find(pd.Name) ?? DisplayLayout.B.Add(new UltraGridBand(pd.Name, 0));
                        child.Index = Math.Max(child.Index, bandIndex++);
                        // the child band's columns are those of the relation's child list, before any row is read
                        if (manager.List is DataView typed)
                            foreach (PropertyDescriptor cp in ((ITypedList)typed).GetItemProperties(new[] { pd }))
                                if (!typeof(IList).IsAssignableFrom(cp.PropertyType) && child.Columns.Find(cp.Name) == null) child.Columns.AddColumn(new UltraGridColumn(cp.Name));
                        continue;
                    }
                    var col = band.Columns.Find(pd.Name);
                    if (col == null) { col = new UltraGridColumn(pd.Name) { FromData = true }; col.Header.VisiblePosition = band.Columns.Count; band.Columns.AddColumn(col); }
                    col.PropertyDescriptor = pd;
                    col.Key = pd.Name;
                }
                ChildProperties = new List<PropertyDescriptor>();
                foreach (PropertyDescriptor pd in props) if (typeof(IList).IsAssignableFrom(pd.PropertyType) && pd.PropertyType != typeof(byte[])) ChildProperties.Add(pd);
            }
            suspendSync++;
            try { Raise(InitializeLayout, new InitializeLayoutEventArgs(DisplayLayout)); }
            finally { suspendSync--; }
            OnBound();
            if (manager != null) { suspendSync++; try { foreach (var r in Rows) FireInitializeRow(r, false); } finally { suspendSync--; } }
            ApplyFilters();
            ApplySort();
            SyncView();
        }
        internal List<PropertyDescriptor> ChildProperties = new List<PropertyDescriptor>();
        /// <summary>The member the list was bound with.</summary>
        protected string boundMember = "";
        /// <summary>The properties of the list's items. A BindingSource on a relation whose parent list has no current row
        /// holds a stand-in list on Mono (of the relation's IBindingList type), and so do the sources below it; one whose
        /// DataMember Mono dropped lists its parent: the table that the chain of sources and relations names gives them then.</summary>
        static PropertyDescriptorCollection ItemProperties(CurrencyManager cm, string dropped)
        {
            if (cm.List is BindingSource bs && (!(bs.List is ITypedList) || bs.List is BindingSource && bs.DataMember.Length == 0 && dropped.Length > 0)
                && TableOf(bs.DataSource, bs.DataMember.Length > 0 ? bs.DataMember : dropped) is DataTable t)
                return ((ITypedList)t.DefaultView).GetItemProperties(null);
            return cm.GetItemProperties();
        }
        /// <summary>The table of (source, member): a table of a DataSet, or the child table of a relation of the source's table.</summary>
        static DataTable TableOf(object source, string member)
        {
            var table = source is BindingSource b ? TableOf(b.DataSource, b.DataMember) : source is DataView v ? v.Table : source as DataTable;
            if (string.IsNullOrEmpty(member)) return table;
            if (source is DataSet ds) return ds.Tables.Contains(member) ? ds.Tables[member] : null;
            return table != null && table.ChildRelations.Contains(member) ? table.ChildRelations[member].ChildTable : null;
        }

        internal ChildBandsCollection GetChildBands(UltraGridRow row)
        {
            var cbs = new ChildBandsCollection();
            if (row.ListObject == null) return cbs;
            foreach (var pd in ChildProperties)
            {
                var band = DisplayLayout.B.Find(pd.Name); if (band == null) continue;
                IList childList = null;
                try { childList = pd.GetValue(row.ListObject) as IList; } catch (Exception) { }
                if (childList == null) continue;
                var childProps = ListBindingHelper.GetListItemProperties(childList);
                foreach (PropertyDescriptor cp in childProps)
                {
                    var col = band.Columns.Find(cp.Name);
                    if (col == null) { col = new UltraGridColumn(cp.Name); band.Columns.AddColumn(col); }
                    col.PropertyDescriptor = cp;
                }
                var captured = childList;
                var rc = new RowsCollection(this, band, () => captured);
                cbs.Add(new UltraGridChildBand { Band = band, Rows = rc });
            }
            return cbs;
        }

        void OnListChanged(object sender, ListChangedEventArgs e)
        {
            switch (e.ListChangedType)
            {
                case ListChangedType.ItemAdded:
                    if (e.NewIndex >= 0 && e.NewIndex < List.Count) FireInitializeRow(RowFor(DisplayLayout.B[0], List[e.NewIndex]), false);
                    break;
                case ListChangedType.ItemChanged:
                    if (e.NewIndex >= 0 && e.NewIndex < List.Count && suspendSync == 0) FireInitializeRow(RowFor(DisplayLayout.B[0], List[e.NewIndex]), true);
                    break;
                case ListChangedType.Reset:
                    PruneCache();
                    if (suspendSync == 0) foreach (var r in Rows) FireInitializeRow(r, true);
                    break;
                case ListChangedType.PropertyDescriptorAdded:
                case ListChangedType.PropertyDescriptorDeleted:
                case ListChangedType.PropertyDescriptorChanged:
                    BeginInvokeIfCreated(Bind);
                    break;
            }
            OnListChangedView(e);
        }
        /// <summary>A BindingSource given a new list (its parent's row changed) tells of its new columns first, and Mono's
        /// CurrencyManager passes that on at the old list's position, past the end of a shorter list (the grid underneath moves
        /// there); .NET's is within the list by then. The manager is refreshed first, which puts it there.</summary>
        void OnMetaDataChanged(object sender, EventArgs e) { if (manager.Position >= manager.Count) manager.Refresh(); }
        void BeginInvokeIfCreated(Action a) { if (IsHandleCreated) BeginInvoke(a); else a(); }
        void PruneCache()
        {
            var l = List; if (l == null) { rowCache.Clear(); return; }
            var keep = new HashSet<object>();
            foreach (var o in l) keep.Add(KeyOf(o));
            foreach (var k in new List<object>(rowCache.Keys)) if (!keep.Contains(k)) rowCache.Remove(k);
        }
        protected virtual void OnListChangedView(ListChangedEventArgs e) { }
        protected virtual void OnPositionChanged(object sender, EventArgs e) { }
        protected virtual void OnBound() { }

        static object KeyOf(object item) => item is DataRowView v ? v.Row : item;
        /// <summary>The one row object of a list item.</summary>
        internal UltraGridRow RowFor(UltraGridBand band, object item)
        {
            if (item == null) return null;
            var key = KeyOf(item);
            if (!rowCache.TryGetValue(key, out var r)) { r = new UltraGridRow(this, band, item); rowCache[key] = r; }
            else r.ListObject = item;
            return r;
        }
        internal virtual int IndexOfRow(UltraGridRow row)
        {
            if (row.Band != null && row.Band.Index > 0 && row.ParentRow == null)
            {
                foreach (var p in Rows) foreach (var cb in p.ChildBands) { int k = cb.Rows.IndexOf(row); if (k >= 0) return k; }
            }
            var l = List; if (l == null || row.ListObject == null) return -1;
            int i = l.IndexOf(row.ListObject);
            if (i < 0 && row.ListObject is DataRowView v) for (int k = 0; k < l.Count; k++) if (l[k] is DataRowView w && w.Row == v.Row) return k;
            return i;
        }
        internal UltraGridRow GetSibling(UltraGridRow row, SiblingRow which)
        {
            int i = row.Index, n = Rows.Count;
            switch (which)
            {
                case SiblingRow.First: return n > 0 ? Rows[0] : null;
                case SiblingRow.Last: return n > 0 ? Rows[n - 1] : null;
                case SiblingRow.Next: return i >= 0 && i + 1 < n ? Rows[i + 1] : null;
                default: return i > 0 ? Rows[i - 1] : null;
            }
        }

        internal void FireInitializeRow(UltraGridRow row, bool reInitialize) { if (row != null) Raise(InitializeRow, new InitializeRowEventArgs(row, reInitialize)); }
        internal virtual bool FireBeforeCellUpdate(UltraGridCell cell, object newValue) => true;
        internal virtual void FireAfterCellUpdate(UltraGridCell cell) { }
        internal virtual void FireAfterRowUpdate(UltraGridRow row) { }

        internal void LayoutChanged() { if (suspendSync == 0 && initCount == 0) SyncView(); }
        /// <summary>Puts the layout (columns, overrides) on the shown control.</summary>
        protected virtual void SyncView() { }
        internal virtual void InvalidateRow(UltraGridRow row) { }
        internal virtual void ShowRowHidden(UltraGridRow row) { }
        internal virtual void AutoResizeColumns() { }
        internal virtual UIElement GridUIElement => new UltraGridUIElement(this, ClientRectangle);
        internal virtual UltraGridRow ActiveRowInternal
        {
            get { if (manager == null || manager.Position < 0 || manager.Position >= manager.Count) return null; return RowFor(DisplayLayout.B[0], manager.Current); }
            set { if (manager != null && value != null) { int i = value.Index; if (i >= 0) manager.Position = i; } }
        }
        internal virtual UltraGridCell ActiveCellInternal { get => null; set { } }
        internal virtual bool IsCellInEditMode(UltraGridCell cell) => false;
        internal virtual bool IsCellSelected(UltraGridCell cell) => false;
        internal virtual void SelectCell(UltraGridCell cell, bool selected) { }
        internal virtual List<UltraGridCell> GetSelectedCells() => new List<UltraGridCell>();
        internal virtual void ClearSelectedCells() { }
        internal virtual bool IsRowSelected(UltraGridRow row) => row == ActiveRowInternal;
        internal virtual void SelectRow(UltraGridRow row, bool selected) { if (selected) ActiveRowInternal = row; }
        internal virtual List<UltraGridRow> GetSelectedRows() { var l = new List<UltraGridRow>(); var a = ActiveRowInternal; if (a != null) l.Add(a); return l; }
        internal virtual void ClearSelectedRows() { }
        internal virtual void ActivateCell(UltraGridCell cell) { ActiveRowInternal = cell.Row; }
        internal virtual string GetCellEditText(UltraGridCell cell) => null;
        internal virtual object GetCellEditValue(UltraGridCell cell) => null;
        internal virtual bool IsAddRow(UltraGridRow row) => row.ListObject is DataRowView v && v.IsNew;
        internal virtual Activation ResolveActivation(UltraGridCell cell)
        {
            var a = cell.Column.CellActivation;
            if (cell.Row.HasActivation && cell.Row.Activation > a) a = cell.Row.Activation;
            if (cell.activation.HasValue && cell.activation.Value > a) a = cell.activation.Value;
            return a;
        }
        /// <summary>Ends the list's current edit as .NET's CurrencyManager does: a text typed in a text box bound to the list (still
        /// focused: a toolbar's save) is pulled into the row first; Mono's ends the row's edit without it.</summary>
        internal virtual void EndCurrentEdit() { try { if (manager == null) return; foreach (Binding b in manager.Bindings) if (b.Control is TextBoxBase t && t.Modified) b.WriteValue(); manager.EndCurrentEdit(); } catch (Exception) { } }

        internal virtual bool DeleteRows(UltraGridRow[] rowsToDelete, bool displayPrompt)
        {
            foreach (var r in rowsToDelete)
            {
                if (r.ListObject is DataRowView v) v.Delete();
                else { var l = List; int i = l?.IndexOf(r.ListObject) ?? -1; if (i >= 0) l.RemoveAt(i); }
            }
            return true;
        }
        internal virtual UltraGridRow AddNewRow()
        {
            if (manager == null) return null;
            manager.AddNew();
            var row = ActiveRowInternal;
            if (row != null) foreach (var c in row.Band.Columns) if (c.DefaultCellValue != null && c.PropertyDescriptor != null) row.SetCellValue(c, c.DefaultCellValue, false);
            return row;
        }
        internal void RefreshRows(RefreshRow action)
        {
            if (action == RefreshRow.ReloadData) { manager?.Refresh(); }
            if (action == RefreshRow.FireInitializeRow || action == RefreshRow.ReloadData) foreach (var r in Rows) FireInitializeRow(r, true);
            Invalidate(true);
        }
        /// <summary>Hides the rows that the rows' column filters leave out.</summary>
        internal void ApplyFilters()
        {
            if (manager == null) return;
            var f = Rows.ColumnFilters;
            foreach (var r in Rows) { bool o = !f.MeetsCriteria(r); if (o != r.filteredOut) { r.filteredOut = o; ShowRowHidden(r); } }
        }
        /// <summary>Sorts the bound list by the band's sorted columns.</summary>
        internal void ApplySort()
        {
            if (manager == null) return;
            var band = DisplayLayout.B[0];
            if (band.SortedColumns.Count == 0) return;
            var descs = new List<ListSortDescription>();
            foreach (var c in band.SortedColumns) if (c.PropertyDescriptor != null) descs.Add(new ListSortDescription(c.PropertyDescriptor, c.SortIndicator == SortIndicator.Descending ? ListSortDirection.Descending : ListSortDirection.Ascending));
            if (descs.Count == 0) return;
            ExitCellEdit();
            try
            {
                if (manager.List is IBindingListView blv && blv.SupportsAdvancedSorting) blv.ApplySort(new ListSortDescriptionCollection(descs.ToArray()));
                else if (manager.List is IBindingList bl && bl.SupportsSorting) bl.ApplySort(descs[0].PropertyDescriptor, descs[0].SortDirection);
            }
            catch (Exception) { }
            AfterSort();
        }
        protected virtual void AfterSort() { }
        /// <summary>Ends the cell's edit, the cell committed to its row (before a sort, or a parent's new row).</summary>
        internal virtual void ExitCellEdit() { }
        internal object ComputeSummary(SummarySettings s)
        {
            if (s.SourceColumn == null) return null;
            double sum = 0, min = double.MaxValue, max = double.MinValue; int n = 0;
            foreach (var r in Rows)
            {
                if (r.IsFilteredOut) continue;
                var v = r.GetCellValue(s.SourceColumn);
                if (v == null || v is DBNull) continue;
                n++;
                double d; try { d = Convert.ToDouble(v, CultureInfo.CurrentCulture); } catch (Exception) { continue; }
                sum += d; min = Math.Min(min, d); max = Math.Max(max, d);
            }
            switch (s.SummaryType)
            {
                case SummaryType.Count: return n;
                case SummaryType.Average: return n == 0 ? 0 : sum / n;
                case SummaryType.Minimum: return n == 0 ? (object)null : min;
                case SummaryType.Maximum: return n == 0 ? (object)null : max;
                default: return sum;
            }
        }
        public void BeginUpdate() { suspendSync++; }
        public void EndUpdate() { EndUpdate(true); }
        public void EndUpdate(bool invalidate) { if (suspendSync > 0) suspendSync--; if (suspendSync == 0) SyncView(); }
        public void UpdateData() { EndCurrentEdit(); }
    }

    /// <summary>Data grid on a DataGridView: shows the bound list's rows and the band's columns, edits through the cells.</summary>
    public class UltraGrid : UltraGridBase
    {
        internal readonly GridView view;
        bool syncing, editOnClick;
        /// <summary>Set during AfterSelectChange: the grid's selection follows the current cell, and a row that the handler
        /// activates raises no AfterSelectChange again.</summary>
        bool selectChanging;
        public UltraGrid()
        {
            view = new GridView(this) { ShowCellToolTips = false, Dock = DockStyle.Fill, AutoGenerateColumns = false, AllowUserToAddRows = false, AllowUserToResizeRows = false, RowHeadersWidth = 24, BackgroundColor = SystemColors.Window, BorderStyle = BorderStyle.None };
            Controls.Add(view);
            view.CellFormatting += View_CellFormatting;
            view.CellBeginEdit += View_CellBeginEdit;
            view.CellParsing += (s, e) =>
            {
                // a combo cell's text back to its value (Mono's combo cell parses the text as the value)
                if (e.ColumnIndex >= 0 && view.Columns[e.ColumnIndex] is DataGridViewComboBoxColumn cbc && cbc.DataSource is List<Entry> entries)
                {
                    string t = Convert.ToString(e.Value);
                    var en = entries.Find(x => x.Text == t);
                    if (en != null) { e.Value = en.Value ?? DBNull.Value; e.ParsingApplied = true; }
                    else if (t.Length == 0) { e.Value = DBNull.Value; e.ParsingApplied = true; }
                }
            };
            view.CellEndEdit += (s, e) => { editing = false; };
            view.CellEndEdit += (s, e) => { if (Ok(e.RowIndex, e.ColumnIndex)) Raise(AfterExitEditMode, EventArgs.Empty); };
            view.CellValidating += View_CellValidating;
            view.CellValueChanged += View_CellValueChanged;
            view.CurrentCellDirtyStateChanged += (s, e) => { if (!syncing && view.IsCurrentCellDirty && ActiveCell != null) { if (view.CurrentCell is DataGridViewCheckBoxCell) view.CommitEdit(DataGridViewDataErrorContexts.Commit); Raise(CellChange, new CellEventArgs(ActiveCell)); } };
            view.EditingControlShowing += (s, e) => { var c = ActiveCell; if (c == null) return; e.Control.TextChanged -= EditText_Changed; e.Control.TextChanged += EditText_Changed; };
            view.CurrentCellChanged += View_CurrentCellChanged;
            view.SelectionChanged += (s, e) => { if (!syncing && !selectChanging) { selectChanging = true; try { Raise(AfterSelectChange, new AfterSelectChangeEventArgs(typeof(UltraGridRow))); } finally { selectChanging = false; } } };
            view.CellContentClick += View_CellContentClick;
            // An EditButton cell shows a button at its right end (as wide as its row is high); a click on it raises ClickCellButton.
            view.CellPainting += (s, e) => { var c = Ok(e.RowIndex, e.ColumnIndex) ? CellAt(e.RowIndex, e.ColumnIndex) : null; if (c == null || c.StyleResolved != ColumnStyle.EditButton) return; e.Paint(e.CellBounds, DataGridViewPaintParts.All); var b = new Rectangle(e.CellBounds.Right - e.CellBounds.Height, e.CellBounds.Top, e.CellBounds.Height, e.CellBounds.Height); ControlPaint.DrawButton(e.Graphics, b, ButtonState.Normal); TextRenderer.DrawText(e.Graphics, "...", view.Font, b, SystemColors.ControlText); e.Handled = true; };
            view.CellMouseClick += (s, e) => { var c = e.Button == MouseButtons.Left && Ok(e.RowIndex, e.ColumnIndex) ? CellAt(e.RowIndex, e.ColumnIndex) : null; if (c != null && c.StyleResolved == ColumnStyle.EditButton && e.X >= view.Columns[e.ColumnIndex].Width - view.Rows[e.RowIndex].Height) Raise(ClickCellButton, new CellEventArgs(c)); };
            view.CellClick += (s, e) => { if (editOnClick && Ok(e.RowIndex, e.ColumnIndex) && !view.Columns[e.ColumnIndex].ReadOnly && !(view.Columns[e.ColumnIndex] is DataGridViewCheckBoxColumn) && !(view.Columns[e.ColumnIndex] is DataGridViewButtonColumn)) view.BeginEdit(true); };
            view.CellClick += (s, e) => { if (!syncing && Ok(e.RowIndex, e.ColumnIndex)) Raise(ClickCell, new ClickCellEventArgs(CellAt(e.RowIndex, e.ColumnIndex))); };
            view.CellDoubleClick += View_CellDoubleClick;
            view.RowHeaderMouseDoubleClick += (s, e) => { var r = RowAt(e.RowIndex); if (r != null) Raise(DoubleClickRow, new DoubleClickRowEventArgs(r, RowArea.RowSelectorArea)); };
            view.UserDeletingRow += View_UserDeletingRow;
            view.UserDeletedRow += (s, e) => Raise(AfterRowsDeleted, EventArgs.Empty);
            view.DataError += View_DataError;
            view.ColumnHeaderMouseClick += (s, e) => { if (view.Columns[e.ColumnIndex].SortMode == DataGridViewColumnSortMode.Automatic) BeginInvoke((Action)SortFromView); };
            view.DataBindingComplete += (s, e) => { if (!syncing) RestoreRowStates(); };
            // a row added by AddNew while the grid is hidden stays the active row when it is shown (Mono's grid drops its current cell then)
            view.VisibleChanged += (s, e) => { var r = hiddenAddRow; if (!view.Visible || r == null) return; hiddenAddRow = null; if (view.CurrentCell == null && r.IsAddRow) ActiveRowInternal = r; };
            // the grid's own mouse and key events come from the view
            view.MouseDown += (s, e) => OnMouseDown(Translate(e));
            // the grid's context menu opens on the grid itself (its handlers read the grid as the menu's SourceControl)
            view.MouseUp += (s, e) => { var t = Translate(e); OnMouseUp(t); if (e.Button == MouseButtons.Right) ContextMenuStrip?.Show(this, t.Location); };
            view.MouseMove += (s, e) => OnMouseMove(Translate(e));
            view.MouseClick += (s, e) => OnMouseClick(Translate(e));
            view.MouseDoubleClick += (s, e) => OnMouseDoubleClick(Translate(e));
            view.Click += (s, e) => OnClick(e);
            view.DoubleClick += (s, e) => OnDoubleClick(e);
            view.KeyDown += (s, e) => OnKeyDown(e);
            view.KeyUp += (s, e) => OnKeyUp(e);
            view.KeyPress += (s, e) => OnKeyPress(e);
            view.MouseEnter += (s, e) => OnMouseEnter(e);
            view.MouseLeave += (s, e) => OnMouseLeave(e);
            view.MouseHover += (s, e) => OnMouseHover(e);
            view.Enter += (s, e) => OnEnter(e);
            view.Leave += (s, e) => OnLeave(e);
            view.Validating += (s, e) => OnValidating(e);
            view.Validated += (s, e) => OnValidated(e);
            view.DragDrop += (s, e) => OnDragDrop(e);
            view.DragOver += (s, e) => OnDragOver(e);
            view.DragEnter += (s, e) => OnDragEnter(e);
            view.AllowDrop = false;
        }
        MouseEventArgs Translate(MouseEventArgs e) { var p = PointToClient(view.PointToScreen(e.Location)); return new MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta); }
        public override bool AllowDrop { get => base.AllowDrop; set { base.AllowDrop = value; view.AllowDrop = value; } }
        public override Font Font { get => base.Font; set { base.Font = value; view.Font = value; } }
        public new bool Focus() => view.Focus();
        public new bool Focused => view.ContainsFocus;
        public override string Text { get => base.Text; set => base.Text = value; }

        public event EventHandler<CellEventArgs> AfterCellUpdate;
        public event EventHandler<BeforeCellUpdateEventArgs> BeforeCellUpdate;
        public event EventHandler<CellEventArgs> CellChange;
        public event EventHandler<CellEventArgs> AfterCellActivate;
        public event EventHandler<CancelableCellEventArgs> BeforeCellActivate;
        public event EventHandler<CellEventArgs> ClickCellButton;
        public event EventHandler<ClickCellEventArgs> ClickCell;
        public event EventHandler<DoubleClickCellEventArgs> DoubleClickCell;
        public event EventHandler<DoubleClickRowEventArgs> DoubleClickRow;
        public event EventHandler AfterRowActivate;
        public event EventHandler<RowEventArgs> BeforeRowActivate;
        public event EventHandler<CancelableCellEventArgs> BeforeCellCancelUpdate;
        public RowUpdateCancelAction RowUpdateCancelAction { get; set; }
        /// <summary>The rows' scroll area (scrolls the view one line or page).</summary>
        public RowScrollRegion ActiveRowScrollRegion => new RowScrollRegion(a =>
        {
            int first = view.FirstDisplayedScrollingRowIndex; if (first < 0) return;
            int page = Math.Max(1, view.DisplayedRowCount(false));
            int to = a == RowScrollAction.LineUp ? first - 1 : a == RowScrollAction.LineDown ? first + 1 : a == RowScrollAction.PageUp ? first - page : a == RowScrollAction.PageDown ? first + page : a == RowScrollAction.Top ? 0 : view.Rows.Count - 1;
            to = Math.Max(0, Math.Min(view.Rows.Count - 1, to));
            try { view.FirstDisplayedScrollingRowIndex = to; } catch (Exception) { }
        });
        public event EventHandler<CancelableRowEventArgs> BeforeRowDeactivate;
        public event EventHandler<AfterSelectChangeEventArgs> AfterSelectChange;
        public event EventHandler<BeforeSelectChangeEventArgs> BeforeSelectChange;
        public event EventHandler<BeforeRowsDeletedEventArgs> BeforeRowsDeleted;
        public event EventHandler AfterRowsDeleted;
        public event EventHandler<BeforeRowInsertEventArgs> BeforeRowInsert;
        public event EventHandler<RowEventArgs> AfterRowInsert;
        public event EventHandler<CancelableRowEventArgs> BeforeRowUpdate;
        public event EventHandler<RowEventArgs> AfterRowUpdate;
        public event EventHandler<RowEventArgs> AfterRowCancelUpdate;
        public event EventHandler<CancelableRowEventArgs> BeforeRowCancelUpdate;
        public event CancelEventHandler BeforeEnterEditMode;
        public event EventHandler AfterEnterEditMode;
        public event EventHandler<BeforeExitEditModeEventArgs> BeforeExitEditMode;
        public event EventHandler AfterExitEditMode;
        public event EventHandler<ErrorEventArgs> Error;
        public event EventHandler<CellDataErrorEventArgs> CellDataError;
        public event EventHandler<CancelableCellEventArgs> BeforeCellListDropDown;
        public event EventHandler<CellEventArgs> AfterCellListCloseUp;
        public event EventHandler<CellEventArgs> CellListSelect;
        public event EventHandler<BeforeSortChangeEventArgs> BeforeSortChange;
        public event EventHandler<BandEventArgs> AfterSortChange;
        public event EventHandler<AfterRowFilterChangedEventArgs> AfterRowFilterChanged;
        public event EventHandler<BeforeRowFilterDropDownEventArgs> BeforeRowFilterDropDown;
        public event EventHandler<BeforeCustomRowFilterDialogEventArgs> BeforeCustomRowFilterDialog;
        public event EventHandler<BeforeColumnChooserDisplayedEventArgs> BeforeColumnChooserDisplayed;
        public event EventHandler<CancelableRowEventArgs> BeforeRowExpanded;
        public event EventHandler<RowEventArgs> AfterRowExpanded;
        public event EventHandler<CancelableRowEventArgs> BeforeRowCollapsed;
        public event EventHandler<RowEventArgs> AfterRowCollapsed;
        public event EventHandler<UIElementEventArgs> MouseEnterElement;
        public event EventHandler<UIElementEventArgs> MouseLeaveElement;
        public event EventHandler<InitializeRowEventArgs> InitializeTemplateAddRow;
        public event EventHandler<BeforeColPosChangedEventArgs> BeforeColPosChanged;
        public event EventHandler<AfterColPosChangedEventArgs> AfterColPosChanged;

        bool Ok(int r, int c) => r >= 0 && c >= 0 && r < view.Rows.Count && c < view.Columns.Count && !(view.AllowUserToAddRows && r == view.NewRowIndex);
        internal UltraGridRow RowAt(int rowIndex) { var l = List; if (l == null || rowIndex < 0 || rowIndex >= l.Count) return null; return RowFor(DisplayLayout.B[0], l[rowIndex]); }
        internal UltraGridColumn ColumnOf(DataGridViewColumn c) => c?.Tag as UltraGridColumn;
        internal UltraGridCell CellAt(int rowIndex, int colIndex) { var r = RowAt(rowIndex); var c = colIndex >= 0 && colIndex < view.Columns.Count ? ColumnOf(view.Columns[colIndex]) : null; return r == null || c == null ? null : r.Cells[c]; }
        DataGridViewColumn ViewColumn(UltraGridColumn c) { foreach (DataGridViewColumn v in view.Columns) if (v.Tag == c) return v; return null; }

        public UltraGridRow ActiveRow { get => ActiveRowInternal; set => ActiveRowInternal = value; }
        public UltraGridCell ActiveCell { get => ActiveCellInternal; set => ActiveCellInternal = value; }
        internal override UltraGridRow ActiveRowInternal
        {
            get { var cr = view.CurrentCell; return cr == null ? null : RowAt(cr.RowIndex); }
            set
            {
                if (value == null) { try { view.CurrentCell = null; } catch (Exception) { } return; }
                int i = value.Index; if (i < 0 || i >= view.Rows.Count) return;
                var col = view.CurrentCell != null && view.Columns[view.CurrentCell.ColumnIndex].Visible ? view.CurrentCell.ColumnIndex : FirstVisibleColumn();
                if (col < 0) { base.ActiveRowInternal = value; return; }
                try { if (view.Rows[i].Visible) view.CurrentCell = view.Rows[i].Cells[col]; } catch (Exception) { }
            }
        }
        // (Mono's column State reports Visible also for hidden columns, and GetFirstColumn then finds none: Visible is read.)
        int FirstVisibleColumn() { DataGridViewColumn f = null; foreach (DataGridViewColumn c in view.Columns) if (c.Visible && (f == null || c.DisplayIndex < f.DisplayIndex)) f = c; return f?.Index ?? -1; }
        internal override UltraGridCell ActiveCellInternal
        {
            get { var cr = view.CurrentCell; return cr == null ? null : CellAt(cr.RowIndex, cr.ColumnIndex); }
            set { if (value == null) { try { view.CurrentCell = null; } catch (Exception) { } return; } ActivateCell(value); }
        }
        internal override void ActivateCell(UltraGridCell cell)
        {
            int i = cell.Row.Index; var vc = ViewColumn(cell.Column);
            if (i < 0 || i >= view.Rows.Count || vc == null || !vc.Visible) { ActiveRowInternal = cell.Row; return; }
            try { view.CurrentCell = view.Rows[i].Cells[vc.Index]; } catch (Exception) { }
        }
        internal override bool IsCellInEditMode(UltraGridCell cell) => view.IsCurrentCellInEditMode && ActiveCellInternal == cell;
        internal override bool IsRowSelected(UltraGridRow row) { int i = row.Index; return i >= 0 && i < view.Rows.Count && view.Rows[i].Selected; }
        internal override void SelectRow(UltraGridRow row, bool selected) { int i = row.Index; if (i >= 0 && i < view.Rows.Count) view.Rows[i].Selected = selected; }
        internal override List<UltraGridRow> GetSelectedRows()
        {
            var l = new List<UltraGridRow>(); var seen = new HashSet<int>();
            foreach (DataGridViewRow r in view.SelectedRows) if (seen.Add(r.Index)) { var u = RowAt(r.Index); if (u != null) l.Add(u); }
            if (view.SelectionMode != DataGridViewSelectionMode.FullRowSelect && view.SelectionMode != DataGridViewSelectionMode.RowHeaderSelect) { }
            l.Sort((a, b) => a.Index.CompareTo(b.Index));
            return l;
        }
        internal override void ClearSelectedRows() { foreach (DataGridViewRow r in view.SelectedRows) r.Selected = false; }
        internal override bool IsCellSelected(UltraGridCell cell) { int i = cell.Row.Index; var vc = ViewColumn(cell.Column); return vc != null && i >= 0 && i < view.Rows.Count && view.Rows[i].Cells[vc.Index].Selected; }
        internal override void SelectCell(UltraGridCell cell, bool selected) { int i = cell.Row.Index; var vc = ViewColumn(cell.Column); if (vc != null && i >= 0 && i < view.Rows.Count) view.Rows[i].Cells[vc.Index].Selected = selected; }
        internal override List<UltraGridCell> GetSelectedCells() { var l = new List<UltraGridCell>(); foreach (DataGridViewCell c in view.SelectedCells) { var u = CellAt(c.RowIndex, c.ColumnIndex); if (u != null) l.Add(u); } return l; }
        internal override void ClearSelectedCells() => view.ClearSelection();
        internal override string GetCellEditText(UltraGridCell cell)
        {
            if (IsCellInEditMode(cell) && view.EditingControl != null) return view.EditingControl.Text;
            return null;
        }
        internal override bool IsAddRow(UltraGridRow row) => base.IsAddRow(row);
        /// <summary>The value being typed in the cell, as the column's type (DBNull when empty).</summary>
        internal override object GetCellEditValue(UltraGridCell cell)
        {
            if (!IsCellInEditMode(cell)) return null;
            var cur = view.CurrentCell; object v = cur.EditedFormattedValue;
            if (cur is DataGridViewComboBoxCell && view.Columns[cur.ColumnIndex] is DataGridViewComboBoxColumn cb && cb.DataSource is List<Entry> entries) { var en = entries.Find(x => x.Text == Convert.ToString(v)); return en != null ? en.Value : DBNull.Value; }
            if (cur is DataGridViewCheckBoxCell) return v is CheckState cs ? cs == CheckState.Checked : v;
            string s = Convert.ToString(v);
            var t = System.Nullable.GetUnderlyingType(cell.Column.DataType) ?? cell.Column.DataType;
            if (s.Length == 0) return t == typeof(string) ? (object)"" : DBNull.Value;
            try { return t == typeof(object) ? s : Convert.ChangeType(s, t, CultureInfo.CurrentCulture); } catch (Exception) { return s; }
        }
        internal override void InvalidateRow(UltraGridRow row) { int i = row.Index; if (i >= 0 && i < view.Rows.Count) view.InvalidateRow(i); }
        internal override void ShowRowHidden(UltraGridRow row)
        {
            int i = row.Index; if (i < 0 || i >= view.Rows.Count) return;
            bool vis = !row.HiddenResolved;
            if (view.Rows[i].Visible == vis) return;
            try
            {
                if (!vis && view.CurrentCell != null && view.CurrentCell.RowIndex == i) view.CurrentCell = null;
                var cm = manager; bool suspend = !vis && cm != null && cm.Position == i;
                if (suspend) cm.SuspendBinding();
                view.Rows[i].Visible = vis;
                if (suspend) cm.ResumeBinding();
            }
            catch (Exception) { }
        }
        void RestoreRowStates() { if (manager == null) return; foreach (var r in Rows) if (r.HiddenResolved) ShowRowHidden(r); }
        internal override void AutoResizeColumns() { try { view.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells); } catch (Exception) { } }
        internal override void EndCurrentEdit() { try { view.EndEdit(); } catch (Exception) { } base.EndCurrentEdit(); }
        internal override UIElement GridUIElement => gridElement ?? (gridElement = new GridElement(this, null));
        GridElement gridElement;

        public new UltraGridLayout DisplayLayout => base.DisplayLayout;
        public void DeleteSelectedRows() => DeleteSelectedRows(true);
        public void DeleteSelectedRows(bool displayPrompt) { var sel = GetSelectedRows(); if (sel.Count == 0 && ActiveRow != null) sel.Add(ActiveRow); if (sel.Count > 0) DeleteRows(sel.ToArray(), displayPrompt); }
        internal override bool DeleteRows(UltraGridRow[] rowsToDelete, bool displayPrompt)
        {
            var e = new BeforeRowsDeletedEventArgs(rowsToDelete, displayPrompt);
            Raise(BeforeRowsDeleted, e);
            if (e.Cancel) return false;
            if (e.DisplayPromptMsg && MessageBox.Show(string.Format(CultureInfo.CurrentCulture, "Supprimer {0} ligne(s) ?", rowsToDelete.Length), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes) return false;
            syncing = true;
            try { base.DeleteRows(rowsToDelete, false); } finally { syncing = false; }
            Raise(AfterRowsDeleted, EventArgs.Empty);
            return true;
        }
        internal override UltraGridRow AddNewRow()
        {
            var e = new BeforeRowInsertEventArgs(DisplayLayout.B[0], null);
            Raise(BeforeRowInsert, e);
            if (e.Cancel) return null;
            var r = base.AddNewRow();
            if (r != null) { ActiveRowInternal = r; if (!view.Visible) hiddenAddRow = r; Raise(AfterRowInsert, new RowEventArgs(r)); }
            return r;
        }
        /// <summary>Performs a keyboard action of the grid (edit mode, row moves, undo...).</summary>
        public bool PerformAction(UltraGridAction action) => PerformAction(action, false, false);
        public bool PerformAction(UltraGridAction action, bool shift, bool control)
        {
            var cur = view.CurrentCell;
            try
            {
                switch (action)
                {
                    case UltraGridAction.EnterEditMode: case UltraGridAction.EnterEditModeAndDropdown: return view.BeginEdit(true);
                    case UltraGridAction.ExitEditMode: return view.EndEdit();
                    case UltraGridAction.CommitRow: view.EndEdit(); EndCurrentEdit(); return true;
                    case UltraGridAction.UndoCell: return view.CancelEdit();
                    case UltraGridAction.UndoRow: view.CancelEdit(); ActiveRow?.CancelUpdate(); return true;
                    case UltraGridAction.DeleteRows: DeleteSelectedRows(); return true;
                    case UltraGridAction.ToggleCellSel: if (ActiveCell != null) ActiveCell.Selected = !ActiveCell.Selected; return true;
                    case UltraGridAction.ToggleCheckbox: if (ActiveCell != null && ActiveCell.Value is bool b) ActiveCell.Value = !b; return true;
                    case UltraGridAction.NextRow: case UltraGridAction.BelowCell: return MoveRow(cur, +1);
                    case UltraGridAction.PrevRow: case UltraGridAction.AboveCell: return MoveRow(cur, -1);
                    case UltraGridAction.FirstRowInGrid: if (Rows.Count > 0) ActiveRow = Rows[0]; return true;
                    case UltraGridAction.LastRowInGrid: if (Rows.Count > 0) ActiveRow = Rows[Rows.Count - 1]; return true;
                    case UltraGridAction.NextCell: case UltraGridAction.NextCellByTab: return MoveCell(cur, +1);
                    case UltraGridAction.PrevCell: case UltraGridAction.PrevCellByTab: return MoveCell(cur, -1);
                    default: return false;
                }
            }
            catch (Exception) { return false; }
        }
        bool MoveRow(DataGridViewCell cur, int d)
        {
            if (cur == null) return false;
            for (int i = cur.RowIndex + d; i >= 0 && i < view.Rows.Count; i += d)
                if (view.Rows[i].Visible && i != view.NewRowIndex) { view.CurrentCell = view.Rows[i].Cells[cur.ColumnIndex]; return true; }
            return false;
        }
        bool MoveCell(DataGridViewCell cur, int d)
        {
            if (cur == null) return false;
            var c = d > 0 ? view.Columns.GetNextColumn(view.Columns[cur.ColumnIndex], DataGridViewElementStates.Visible, DataGridViewElementStates.None)
                          : view.Columns.GetPreviousColumn(view.Columns[cur.ColumnIndex], DataGridViewElementStates.Visible, DataGridViewElementStates.None);
            if (c == null) return false;
            view.CurrentCell = view.Rows[cur.RowIndex].Cells[c.Index]; return true;
        }
        public new void Refresh() { base.Refresh(); view.Refresh(); }
        public bool IsInEditMode => view.IsCurrentCellInEditMode;
        public UltraGridRow GetRow(ChildRow which) => Rows.Count == 0 ? null : which == ChildRow.Last ? Rows[Rows.Count - 1] : Rows[0];
        public bool ShowColumnChooser() => ShowColumnChooser(null, false);
        public bool ShowColumnChooser(string caption) => ShowColumnChooser(caption, false);
        /// <summary>A dialog with a check box per column of the root band: unchecked columns are hidden.</summary>
        public bool ShowColumnChooser(string caption, bool showBandSelector)
        {
            var e = new BeforeColumnChooserDisplayedEventArgs();
            Raise(BeforeColumnChooserDisplayed, e);
            if (e.Cancel) return false;
            using (var f = new Form { Text = caption ?? "Colonnes", FormBorderStyle = FormBorderStyle.SizableToolWindow, StartPosition = FormStartPosition.CenterParent, Size = new Size(240, 320) })
            {
                var list = new CheckedListBox { Dock = DockStyle.Fill, CheckOnClick = true };
                var cols = new List<UltraGridColumn>();
                foreach (var c in DisplayLayout.B[0].Columns) if (c.ExcludeFromColumnChooser != ExcludeFromColumnChooser.True) { cols.Add(c); list.Items.Add(c.Header.Caption, !c.Hidden); }
                list.ItemCheck += (s, a) => { cols[a.Index].Hidden = a.NewValue != CheckState.Checked; };
                f.Controls.Add(list);
                f.ShowDialog(FindForm());
            }
            return true;
        }

        protected override void OnBound()
        {
            syncing = true;
            try
            {
                view.DataSource = null;
                SyncColumns();
                if (manager != null)
                {
                    // (Mono's grid forgets a member given before its data source, and keeps its add-row when given one
                    // after: the add-row is shown again by the layout once bound)
                    view.AllowUserToAddRows = false; view.DataSource = DataSource; view.DataMember = boundMember;
                    // UltraGrid shows no row active or selected once bound (the grid underneath makes its first cell current,
                    // and a click on that row then changed nothing)
                    view.CurrentCell = null; view.ClearSelection();
                    // after the inner grid has seen a row added with AddNew, that row stays the list's current one
                    if (manager.List is IBindingList bl) { bl.ListChanged -= KeepNewRowCurrent; bl.ListChanged += KeepNewRowCurrent; }
                }
            }
            finally { syncing = false; }
        }
        protected override void SyncView() { if (syncing) return; syncing = true; try { SyncColumns(); RestoreRowStates(); } finally { syncing = false; } }
        internal override void ExitCellEdit() { try { if (view.IsCurrentCellInEditMode) view.EndEdit(); } catch (Exception) { } }
        protected override void AfterSort() { syncing = true; try { foreach (DataGridViewColumn c in view.Columns) { var u = ColumnOf(c); if (u == null || c.SortMode == DataGridViewColumnSortMode.NotSortable) continue; c.HeaderCell.SortGlyphDirection = u.SortIndicator == SortIndicator.Ascending ? SortOrder.Ascending : u.SortIndicator == SortIndicator.Descending ? SortOrder.Descending : SortOrder.None; } } finally { syncing = false; } RestoreRowStates(); }
        void SortFromView()
        {
            var sc = view.SortedColumn; var u = ColumnOf(sc); if (u == null) return;
            var band = DisplayLayout.B[0];
            foreach (var c in new List<UltraGridColumn>(band.SortedColumns)) if (c != u) c.SetSort(SortIndicator.None, false);
            u.SetSort(view.SortOrder == SortOrder.Descending ? SortIndicator.Descending : SortIndicator.Ascending, false);
            Raise(AfterSortChange, new BandEventArgs(band));
            RestoreRowStates();
        }

        enum Kind { Text, Check, Combo, Button }
        Kind KindOf(UltraGridColumn c)
        {
            switch (c.Style)
            {
                case ColumnStyle.CheckBox: case ColumnStyle.TriStateCheckBox: return Kind.Check;
                case ColumnStyle.Button: return Kind.Button;
                case ColumnStyle.DropDown: case ColumnStyle.DropDownList: case ColumnStyle.DropDownValidate: if (c.ValueList != null) return Kind.Combo; break;
            }
            if (c.ValueList is IValueList && c.Style != ColumnStyle.Edit) return Kind.Combo;
            var t = System.Nullable.GetUnderlyingType(c.DataType) ?? c.DataType;
            if (t == typeof(bool) && c.Style == ColumnStyle.Default) return Kind.Check;
            return Kind.Text;
        }
        DataGridViewColumn Make(Kind k)
        {
            switch (k)
            {
                case Kind.Check: return new DataGridViewCheckBoxColumn { ThreeState = false };
                case Kind.Combo: return new DataGridViewComboBoxColumn { CellTemplate = new ValueListCell(), DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing, FlatStyle = FlatStyle.Flat };
                case Kind.Button: return new DataGridViewButtonColumn { UseColumnTextForButtonValue = false };
                default: return new DataGridViewTextBoxColumn { CellTemplate = new EditedTextCell() };
            }
        }
        static Kind KindOfView(DataGridViewColumn v) => v is DataGridViewCheckBoxColumn ? Kind.Check : v is DataGridViewComboBoxColumn ? Kind.Combo : v is DataGridViewButtonColumn ? Kind.Button : Kind.Text;

        /// <summary>Text cell whose edit, left unchanged, keeps the cell's value, as the grid's editor does (Mono's grid commits
        /// the editor's text at every end of edit, and a Format's text, such as 0 shown blank, is no value of the column's type).</summary>
        sealed class EditedTextCell : DataGridViewTextBoxCell
        {
            public override object ParseFormattedValue(object formattedValue, DataGridViewCellStyle cellStyle, System.ComponentModel.TypeConverter formattedValueTypeConverter, System.ComponentModel.TypeConverter valueTypeConverter)
                => IsInEditMode && DataGridView is GridView g && !g.IsCurrentCellDirty ? GetValue(RowIndex) : base.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter);
        }
        /// <summary>Combo cell that turns the chosen text back into its value list value.</summary>
        sealed class ValueListCell : DataGridViewComboBoxCell
        {
            public override object ParseFormattedValue(object formattedValue, DataGridViewCellStyle cellStyle, System.ComponentModel.TypeConverter formattedValueTypeConverter, System.ComponentModel.TypeConverter valueTypeConverter)
            {
                if (OwningColumn is DataGridViewComboBoxColumn c && c.DataSource is List<Entry> entries)
                {
                    string t = Convert.ToString(formattedValue);
                    var en = entries.Find(x => x.Text == t);
                    if (en != null) return en.Value ?? DBNull.Value;
                    if (t.Length == 0) return DBNull.Value;
                }
                return base.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter);
            }
        }
        /// <summary>Entries of a combo column: the value list's values (as the column's type) and texts.</summary>
        public sealed class Entry { public object Value { get; set; } public string Text { get; set; } }
        List<Entry> EntriesOf(UltraGridColumn c)
        {
            var l = new List<Entry>();
            var t = System.Nullable.GetUnderlyingType(c.DataType) ?? c.DataType;
            IEnumerable<KeyValuePair<object, string>> src = c.ValueList is ValueList vl ? Pairs(vl) : c.ValueList is UltraDropDown dd ? dd.Pairs() : new KeyValuePair<object, string>[0];
            foreach (var p in src)
            {
                object v = p.Key;
                if (v != null && !(v is DBNull) && t != typeof(object) && !t.IsInstanceOfType(v)) { try { v = Convert.ChangeType(v, t, CultureInfo.CurrentCulture); } catch (Exception) { } }
                l.Add(new Entry { Value = v, Text = p.Value });
            }
            return l;
        }
        static IEnumerable<KeyValuePair<object, string>> Pairs(ValueList vl) { foreach (var i in vl.ValueListItems) yield return new KeyValuePair<object, string>(i.DataValue, i.DisplayText); }

        void SyncColumns()
        {
            var band = DisplayLayout.B[0];
            var ov = DisplayLayout.Override; var bo = band.Override;
            bool bound = manager != null;
            var wanted = new List<UltraGridColumn>();
            foreach (var c in band.Columns) if (c.PropertyDescriptor != null || c.IsUnbound || (!bound)) wanted.Add(c);
            if (bound) foreach (var c in band.Columns) if (c.PropertyDescriptor == null && !c.IsUnbound && !wanted.Contains(c)) { }
            // drop columns no longer wanted
            for (int i = view.Columns.Count - 1; i >= 0; i--) { var u = ColumnOf(view.Columns[i]); if (u == null || !wanted.Contains(u) || KindOfView(view.Columns[i]) != KindOf(u)) view.Columns.RemoveAt(i); }
            var ordered = new List<UltraGridColumn>(wanted);
            ordered.Sort((a, b) => { int pa = a.Header.VisiblePosition < 0 ? 10000 + a.Index : a.Header.VisiblePosition, pb = b.Header.VisiblePosition < 0 ? 10000 + b.Index : b.Header.VisiblePosition; return pa != pb ? pa.CompareTo(pb) : band.Columns.IndexOf(a).CompareTo(band.Columns.IndexOf(b)); });
            bool allowUpdate = ov.AllowUpdate != DefaultableBoolean.False && bo.AllowUpdate != DefaultableBoolean.False;
            var click = bo.CellClickAction != CellClickAction.Default ? bo.CellClickAction : ov.CellClickAction;
            UltraGridColumn lastVisible = null;
            foreach (var u in ordered)
            {
                var v = ViewColumn(u);
                if (v == null)
                {
                    v = Make(KindOf(u)); v.Tag = u; v.Name = u.Key;
                    view.Columns.Add(v);
                }
                // (also a designer's column shown before the grid was bound: it shows and takes its field once it is)
                if (u.PropertyDescriptor != null) v.DataPropertyName = u.Key;
                v.HeaderText = u.Header.Caption;
                v.Visible = !u.Hidden && !band.Hidden;
                if (u.MinWidth > 0) v.MinimumWidth = Math.Min(u.MinWidth, 500);
                if (u.Width > 0) v.Width = Math.Max(u.Width, Math.Max(v.MinimumWidth, 5)); // (as UltraGrid, no narrower than its MinWidth)
                v.ReadOnly = !allowUpdate || u.CellActivation != Activation.AllowEdit || (u.PropertyDescriptor != null && u.PropertyDescriptor.IsReadOnly) || u.CellClickAction == CellClickAction.RowSelect || u.CellClickAction == CellClickAction.CellSelect;
                v.SortMode = ov.HeaderClickAction == HeaderClickAction.SortSingle || ov.HeaderClickAction == HeaderClickAction.SortMulti || bo.HeaderClickAction == HeaderClickAction.SortSingle || bo.HeaderClickAction == HeaderClickAction.SortMulti ? DataGridViewColumnSortMode.Automatic : DataGridViewColumnSortMode.NotSortable;
                if (!string.IsNullOrEmpty(u.Format)) v.DefaultCellStyle.Format = u.Format;
                var ca = u.CellAppearanceIfAny;
                if (ca != null)
                {
                    if (!ca.BackColor.IsEmpty) v.DefaultCellStyle.BackColor = ca.BackColor;
                    if (!ca.ForeColor.IsEmpty) v.DefaultCellStyle.ForeColor = ca.ForeColor;
                    if (ca.TextHAlign == HAlign.Right) v.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight;
                    else if (ca.TextHAlign == HAlign.Center) v.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                }
                if (v is DataGridViewComboBoxColumn cb)
                {
                    cb.DataSource = null; cb.ValueMember = "Value"; cb.DisplayMember = "Text"; cb.DataSource = EntriesOf(u);
                }
                if (v is DataGridViewButtonColumn bc && u.PropertyDescriptor == null) { bc.UseColumnTextForButtonValue = true; bc.Text = u.Header.Caption; }
                if (v.Visible) lastVisible = u;
            }
            for (int i = 0; i < ordered.Count; i++) { var v = ViewColumn(ordered[i]); if (v != null && v.DisplayIndex != i && i < view.Columns.Count) { try { v.DisplayIndex = i; } catch (Exception) { } } }
            // band and grid wide settings
            var fit = DisplayLayout.AutoFitStyle;
            foreach (DataGridViewColumn v in view.Columns)
            {
                var u = ColumnOf(v);
                v.AutoSizeMode = fit == AutoFitStyle.ResizeAllColumns ? DataGridViewAutoSizeColumnMode.Fill : fit == AutoFitStyle.ExtendLastColumn && u == lastVisible ? DataGridViewAutoSizeColumnMode.Fill : DataGridViewAutoSizeColumnMode.None;
                if (v.AutoSizeMode == DataGridViewAutoSizeColumnMode.Fill && u != null && u.Width > 0) v.FillWeight = Math.Max(1, u.Width);
            }
            view.ColumnHeadersVisible = band.ColHeadersVisible;
            view.RowHeadersVisible = ov.RowSelectors != DefaultableBoolean.False && bo.RowSelectors != DefaultableBoolean.False;
            var add = bo.AllowAddNew != AllowAddNew.Default ? bo.AllowAddNew : ov.AllowAddNew;
            view.AllowUserToAddRows = bound && allowUpdate && add != AllowAddNew.Default && add != AllowAddNew.No && (manager.List as IBindingList)?.AllowNew != false;
            view.AllowUserToDeleteRows = ov.AllowDelete != DefaultableBoolean.False && bo.AllowDelete != DefaultableBoolean.False && allowUpdate;
            view.AllowUserToResizeColumns = ov.AllowColSizing != AllowColSizing.None;
            view.AllowUserToOrderColumns = ov.AllowColMoving != AllowColMoving.NotAllowed && ov.AllowColMoving != AllowColMoving.Default;
            view.ReadOnly = !allowUpdate;
            var selRow = bo.SelectTypeRow != SelectType.Default ? bo.SelectTypeRow : ov.SelectTypeRow;
            view.MultiSelect = selRow != SelectType.Single && selRow != SelectType.SingleAutoDrag && selRow != SelectType.None;
            view.SelectionMode = click == CellClickAction.RowSelect || selRow == SelectType.Single || selRow == SelectType.Extended ? DataGridViewSelectionMode.FullRowSelect : DataGridViewSelectionMode.RowHeaderSelect;
            // (no EditOnEnter: Mono's grid writes the shown editor's text back into whatever row is current when the list resets)
            view.EditMode = click == CellClickAction.RowSelect || click == CellClickAction.CellSelect ? DataGridViewEditMode.EditProgrammatically : DataGridViewEditMode.EditOnKeystrokeOrF2;
            editOnClick = click == CellClickAction.Edit || click == CellClickAction.EditAndSelectText || click == CellClickAction.Default;
            var la = DisplayLayout.Appearance;
            // a transparent grid shows the colour of what is under it (the grid underneath paints a transparent one black)
            var back = la.BackColor;
            for (Control p = this; !back.IsEmpty && back.A < 255 && p != null; p = p.Parent) back = p.BackColor;
            if (!back.IsEmpty) view.BackgroundColor = back.A < 255 ? SystemColors.Control : back;
            if (ov.RowAlternateAppearance != null && !ov.RowAlternateAppearance.BackColor.IsEmpty) view.AlternatingRowsDefaultCellStyle.BackColor = ov.RowAlternateAppearance.BackColor;
            if (ov.CellAppearance != null && !ov.CellAppearance.ForeColor.IsEmpty) view.DefaultCellStyle.ForeColor = ov.CellAppearance.ForeColor;
            if (ov.SelectedRowAppearance != null && !ov.SelectedRowAppearance.BackColor.IsEmpty) view.DefaultCellStyle.SelectionBackColor = ov.SelectedRowAppearance.BackColor;
            if (ov.SelectedRowAppearance != null && !ov.SelectedRowAppearance.ForeColor.IsEmpty) view.DefaultCellStyle.SelectionForeColor = ov.SelectedRowAppearance.ForeColor;
            if (ov.CellMultiLine == DefaultableBoolean.True) view.DefaultCellStyle.WrapMode = DataGridViewTriState.True;
        }

        void View_CellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
        {
            if (e.RowIndex < 0 || e.ColumnIndex < 0) return;
            var u = ColumnOf(view.Columns[e.ColumnIndex]);
            var row = RowAt(e.RowIndex);
            if (u == null || row == null) return;
            if (u.PropertyDescriptor == null)
            {
                var val = row.GetCellValue(u);
                if (view.Columns[e.ColumnIndex] is DataGridViewCheckBoxColumn) e.Value = val is bool b ? b : (object)false;
                else if (view.Columns[e.ColumnIndex] is DataGridViewButtonColumn) { if (val != null) e.Value = u.GetText(val); else return; }
                else if (!(view.Columns[e.ColumnIndex] is DataGridViewComboBoxColumn)) e.Value = u.GetText(val);
                e.FormattingApplied = !(view.Columns[e.ColumnIndex] is DataGridViewComboBoxColumn);
            }
            else if (view.Columns[e.ColumnIndex] is DataGridViewComboBoxColumn cbc && cbc.DataSource is List<Entry> entries)
            {
                // the shown text of a value (Mono's combo cell shows the raw value otherwise)
                var en = entries.Find(x => ValueListItemsCollection.Same(x.Value, e.Value));
                e.Value = en != null ? en.Text : e.Value == null || e.Value is DBNull ? "" : Convert.ToString(e.Value, CultureInfo.CurrentCulture);
                e.FormattingApplied = true;
            }
            else if ((e.Value == null || e.Value is DBNull) && !string.IsNullOrEmpty(u.NullText) && view.Columns[e.ColumnIndex] is DataGridViewTextBoxColumn) { e.Value = u.NullText; e.FormattingApplied = true; }
            ApplyAppearance(row.AppearanceIfAny, e.CellStyle);
            if (row.Cells.TryGet(u, out var cell)) ApplyAppearance(cell.AppearanceIfAny, e.CellStyle);
        }
        static void ApplyAppearance(Appearance a, DataGridViewCellStyle s)
        {
            if (a == null) return;
            if (!a.BackColor.IsEmpty) s.BackColor = a.BackColor;
            if (!a.ForeColor.IsEmpty) s.ForeColor = a.ForeColor;
            if (a.FontData.IsSet && s.Font != null) s.Font = a.FontData.Apply(s.Font);
        }
        void View_CellBeginEdit(object sender, DataGridViewCellCancelEventArgs e)
        {
            var cell = CellAt(e.RowIndex, e.ColumnIndex); if (cell == null) return;
            if (ResolveActivation(cell) != Activation.AllowEdit) { e.Cancel = true; return; }
            var a = new CancelEventArgs(); Raise(BeforeEnterEditMode, a);
            if (a.Cancel) { e.Cancel = true; return; }
            editOriginal = cell.Value; editing = true;
            // the row's item is edited as a whole, as the grid does: what is typed is the list's once the row is committed
            // (an item being added is so already)
            if (!cell.Row.IsAddRow) (cell.Row.ListObject as IEditableObject)?.BeginEdit();
            Raise(AfterEnterEditMode, EventArgs.Empty);
        }
        object editOriginal; bool editing;
        void View_CellValidating(object sender, DataGridViewCellValidatingEventArgs e)
        {
            if (syncing || !view.IsCurrentCellDirty) return;
            var cell = CellAt(e.RowIndex, e.ColumnIndex); if (cell == null) return;
            var bx = new BeforeExitEditModeEventArgs(false, false); Raise(BeforeExitEditMode, bx);
            if (bx.Cancel) { e.Cancel = true; return; }
            object nv = e.FormattedValue;
            if (view.Columns[e.ColumnIndex] is DataGridViewComboBoxColumn cb && cb.DataSource is List<Entry> entries) { var en = entries.Find(x => x.Text == Convert.ToString(nv)); if (en != null) nv = en.Value; }
            else if (view.Columns[e.ColumnIndex] is DataGridViewTextBoxColumn)
            {
                var t = System.Nullable.GetUnderlyingType(cell.Column.DataType) ?? cell.Column.DataType;
                string s = Convert.ToString(nv);
                if (s.Length == 0 && t != typeof(string)) nv = DBNull.Value;
                else if (t != typeof(string) && t != typeof(object))
                {
                    try { nv = Convert.ChangeType(s, t, CultureInfo.CurrentCulture); }
                    catch (Exception ex)
                    {
                        var info = new DataErrorInfo(ex, s, cell.Row, cell, DataErrorSource.CellUpdate, ex.Message);
                        var err = new ErrorEventArgs(ErrorType.Data, ex.Message, info);
                        var cde = new CellDataErrorEventArgs(false); Raise(CellDataError, cde);
                        if (cde.RaiseErrorEvent) Raise(Error, err);
                        if (!err.Cancel && cde.RaiseErrorEvent) MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                        if (cde.StayInEditMode) e.Cancel = true; else view.CancelEdit();
                        return;
                    }
                }
            }
            // a refused value: the cell keeps its value (Mono's grid writes the value it parsed before this event unless the
            // commit is cancelled)
            if (!FireBeforeCellUpdate(cell, nv)) { e.Cancel = true; view.Undo(); }
        }
        /// <summary>A value typed in the add-row (which holds no item) is committed: the data row is added (AddNew, with the
        /// columns' default values) and the value goes into its cell through the cell's editor, as typed.</summary>
        internal void AddRowFromTemplate(int colIndex, object text)
        {
            var r = AddNewRow(); int i = r?.Index ?? -1;
            if (i < 0 || i >= view.Rows.Count) return;
            view.CurrentCell = view.Rows[i].Cells[colIndex];
            if (view.BeginEdit(false) && view.EditingControl != null) { view.EditingControl.Text = Convert.ToString(text); view.EndEdit(); }
            else r.SetCellValue(ColumnOf(view.Columns[colIndex]), text, true);
        }
        void View_CellValueChanged(object sender, DataGridViewCellEventArgs e)
        {
            if (syncing) return;
            var cell = CellAt(e.RowIndex, e.ColumnIndex); if (cell == null) return;
            if (cell.Column.PropertyDescriptor == null) cell.Row.SetUnbound(cell.Column, view.Rows[e.RowIndex].Cells[e.ColumnIndex].Value);
            // the grid underneath also writes back unchanged editor texts: only a new value is an update
            if (editing && ValueListItemsCollection.Same(editOriginal, cell.Value) && !(view.Columns[e.ColumnIndex] is DataGridViewCheckBoxColumn)) return;
            cell.DataChanged = true; cell.Row.DataChanged = true;
            // the grid underneath writes the value while its cell is still being edited: an UpdateData or Row.Update of a
            // handler then ends no edit (it would write the same value again, and raise AfterCellUpdate again, endlessly)
            committing = view.IsCurrentCellInEditMode;
            try { FireAfterCellUpdate(cell); } finally { committing = false; }
        }
        internal bool committing;
        /// <summary>Commits the current row of the list, as the row update of the grid does (Mono's grid raises no row
        /// validation): a changed row raises BeforeRowUpdate and AfterRowUpdate; a row the list refuses (a key already
        /// present...) raises Error and stays current.</summary>
        internal bool CommitRow()
        {
            var r = base.ActiveRowInternal;
            if (r != null && r.DataChanged && BeforeRowUpdate != null && EventsOn) { var b = new CancelableRowEventArgs(r); BeforeRowUpdate(this, b); if (b.Cancel) return false; }
            try { manager?.EndCurrentEdit(); }
            catch (Exception ex)
            {
                var a = new ErrorEventArgs(ErrorType.Data, ex.Message, new DataErrorInfo(ex, null, r, null, DataErrorSource.RowUpdate, ex.Message));
                Raise(Error, a);
                if (!a.Cancel) MessageBox.Show(a.ErrorText ?? "", "", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return false;
            }
            if (r != null && r.DataChanged) { r.DataChanged = false; Raise(AfterRowUpdate, new RowEventArgs(r)); }
            return true;
        }
        void EditText_Changed(object sender, EventArgs e) { if (!syncing && view.IsCurrentCellInEditMode && ActiveCell != null) Raise(CellChange, new CellEventArgs(ActiveCell)); }
        internal override bool FireBeforeCellUpdate(UltraGridCell cell, object newValue)
        {
            if (BeforeCellUpdate == null || !EventsOn) return true;
            var a = new BeforeCellUpdateEventArgs(cell, newValue); BeforeCellUpdate(this, a); return !a.Cancel;
        }
        internal override void FireAfterCellUpdate(UltraGridCell cell) => Raise(AfterCellUpdate, new CellEventArgs(cell));
        internal override void FireAfterRowUpdate(UltraGridRow row) => Raise(AfterRowUpdate, new RowEventArgs(row));
        UltraGridRow lastActive; UltraGridCell lastCell;
        void View_CurrentCellChanged(object sender, EventArgs e)
        {
            if (syncing) return;
            var r = ActiveRowInternal; var c = ActiveCellInternal;
            if (c != lastCell) { lastCell = c; if (c != null) Raise(AfterCellActivate, new CellEventArgs(c)); }
            if (r != lastActive) { lastActive = r; if (r != null) Raise(AfterRowActivate, EventArgs.Empty); }
        }
        void View_CellContentClick(object sender, DataGridViewCellEventArgs e)
        {
            if (!Ok(e.RowIndex, e.ColumnIndex)) return;
            if (view.Columns[e.ColumnIndex] is DataGridViewButtonColumn) Raise(ClickCellButton, new CellEventArgs(CellAt(e.RowIndex, e.ColumnIndex)));
            else if (view.Columns[e.ColumnIndex] is DataGridViewCheckBoxColumn && view.IsCurrentCellDirty) view.CommitEdit(DataGridViewDataErrorContexts.Commit);
        }
        void View_CellDoubleClick(object sender, DataGridViewCellEventArgs e)
        {
            if (!Ok(e.RowIndex, Math.Max(0, e.ColumnIndex))) return;
            var row = RowAt(e.RowIndex); if (row == null) return;
            if (e.ColumnIndex >= 0) Raise(DoubleClickCell, new DoubleClickCellEventArgs(CellAt(e.RowIndex, e.ColumnIndex)));
            Raise(DoubleClickRow, new DoubleClickRowEventArgs(row, e.ColumnIndex >= 0 ? RowArea.Cell : RowArea.RowSelectorArea));
        }
        void View_UserDeletingRow(object sender, DataGridViewRowCancelEventArgs e)
        {
            var r = RowAt(e.Row.Index); if (r == null) return;
            var sel = GetSelectedRows(); if (sel.Count == 0) sel.Add(r);
            var a = new BeforeRowsDeletedEventArgs(sel.ToArray(), true);
            Raise(BeforeRowsDeleted, a);
            if (a.Cancel) { e.Cancel = true; return; }
            if (a.DisplayPromptMsg && r == sel[0] && MessageBox.Show(string.Format(CultureInfo.CurrentCulture, "Supprimer {0} ligne(s) ?", sel.Count), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes) e.Cancel = true;
        }
        void View_DataError(object sender, DataGridViewDataErrorEventArgs e)
        {
            e.ThrowException = false;
            if ((e.Context & DataGridViewDataErrorContexts.Formatting) != 0 || (e.Context & DataGridViewDataErrorContexts.Display) != 0 || (e.Context & DataGridViewDataErrorContexts.PreferredSize) != 0) return;
            var cell = CellAt(e.RowIndex, e.ColumnIndex);
            var info = new DataErrorInfo(e.Exception, null, cell?.Row, cell, DataErrorSource.CellUpdate, e.Exception?.Message);
            var a = new ErrorEventArgs(ErrorType.Data, e.Exception?.Message, info);
            Raise(Error, a);
            if (!a.Cancel) MessageBox.Show(a.ErrorText ?? "", "", MessageBoxButtons.OK, MessageBoxIcon.Warning);
        }
        /// <summary>Follows the bound list's position (a row added through the BindingSource becomes the current one,
        /// as the list expects; Mono's grid keeps its old row and so the list's EndEdit would commit another row).</summary>
        protected override void OnPositionChanged(object sender, EventArgs e)
        {
            if (manager == null || following) return;
            int p = manager.Position;
            if (p < 0 || p >= view.Rows.Count || view.CurrentCell?.RowIndex == p) return;
            following = true;
            try
            {
                int col = view.CurrentCell != null && view.Columns[view.CurrentCell.ColumnIndex].Visible ? view.CurrentCell.ColumnIndex : FirstVisibleColumn();
                if (col >= 0 && view.Rows[p].Visible) view.CurrentCell = view.Rows[p].Cells[col];
            }
            catch (Exception) { }
            finally { following = false; }
        }
        bool following;
        UltraGridRow hiddenAddRow;
        void KeepNewRowCurrent(object sender, ListChangedEventArgs e)
        {
            if (e.ListChangedType != ListChangedType.ItemAdded || manager == null || sender != manager.List) return;
            if (e.NewIndex < 0 || e.NewIndex >= manager.Count) return;
            if (!(manager.List[e.NewIndex] is DataRowView v) || !v.IsNew)
            {
                // a DataView reports its new item once more when the item is committed: Mono's grid takes it for another item
                if (view.Rows.Count - (view.AllowUserToAddRows ? 1 : 0) > manager.Count) manager.Refresh();
                return;
            }
            if (manager.Position != e.NewIndex) { try { manager.Position = e.NewIndex; } catch (Exception) { } }
            OnPositionChanged(manager, EventArgs.Empty);
        }

        /// <summary>The grid element under a point: its row, cell or column header.</summary>
        sealed class GridElement : UltraGridUIElement
        {
            readonly UltraGrid g;
            public GridElement(UltraGrid g, object ctx) : base(g, g.ClientRectangle) { this.g = g; }
            // one element object per row, cell and header, so that the same place gives the same element
            readonly Dictionary<object, UIElement> cache = new Dictionary<object, UIElement>();
            T Get<T>(object key, Func<T> make) where T : UIElement { if (!cache.TryGetValue(key, out var e) || !(e is T)) { if (cache.Count > 5000) cache.Clear(); e = make(); cache[key] = e; } return (T)e; }
            /// <summary>The vertical scroll bar's element while the grid shows one (else Nothing).</summary>
            public override UIElement GetDescendant(Type type)
            {
                if (type == typeof(RowScrollbarUIElement)) return g.view.VScrollVisible ? Get("vscroll", () => new RowScrollbarUIElement(this)) : null;
                return base.GetDescendant(type);
            }
            public override UIElement ElementFromPoint(Point p)
            {
                var vp = g.view.PointToClient(g.PointToScreen(p));
                var hit = g.view.HitTest(vp.X, vp.Y);
                if (hit.Type == DataGridViewHitTestType.Cell)
                {
                    var cell = g.CellAt(hit.RowIndex, hit.ColumnIndex);
                    if (cell != null)
                    {
                        var rowEl = Get(cell.Row, () => new RowUIElement(this, cell.Row));
                        var cellEl = Get(cell, () => new CellUIElement(rowEl, cell));
                        if (g.view.Columns[hit.ColumnIndex] is DataGridViewButtonColumn || cell.StyleResolved == ColumnStyle.EditButton) return Get(Tuple.Create("button", cell), () => new EditButtonUIElement(cellEl, cell));
                        return cellEl;
                    }
                }
                if (hit.Type == DataGridViewHitTestType.RowHeader) { var r = g.RowAt(hit.RowIndex); if (r != null) { var rowEl = Get(r, () => new RowUIElement(this, r)); return Get(Tuple.Create("selector", r), () => new RowSelectorUIElement(rowEl, r)); } }
                if (hit.Type == DataGridViewHitTestType.ColumnHeader && hit.ColumnIndex >= 0) { var u = g.ColumnOf(g.view.Columns[hit.ColumnIndex]); if (u != null) return Get(u.Header, () => new HeaderUIElement(this, u.Header)); }
                if (hit.Type == DataGridViewHitTestType.TopLeftHeader) return Get("topleft", () => new RowSelectorHeaderUIElement(this));
                if (hit.Type == DataGridViewHitTestType.VerticalScrollBar) return Get("vscroll", () => new RowScrollbarUIElement(this));
                return this;
            }
        }

        /// <summary>The DataGridView underneath.</summary>
        internal sealed class GridView : DataGridView
        {
            readonly UltraGrid owner;
            public GridView(UltraGrid owner) { this.owner = owner; }
            internal bool VScrollVisible => VerticalScrollBar != null && VerticalScrollBar.Visible;
            /// <summary>Mono's grid can't move its current row while it shows no full row (its scroll code reads the row before
            /// the first): it is laid out at least a row high, the grid around it showing what fits.</summary>
            protected override void SetBoundsCore(int x, int y, int width, int height, BoundsSpecified specified)
                => base.SetBoundsCore(x, y, width, Math.Max(height, ColumnHeadersHeight + RowTemplate.Height + SystemInformation.HorizontalScrollBarHeight), specified);
            /// <summary>Mono's grid never sets IsCurrentCellDirty (its editors tell it nothing): the editor's own flag says
            /// whether its value was changed.</summary>
            internal new bool IsCurrentCellDirty => base.IsCurrentCellDirty || IsCurrentCellInEditMode && EditingControl is IDataGridViewEditingControl ec && ec.EditingControlValueChanged;
            // Mono's DataGridView adds an item to the bound list (OnUserAddedRow -> AddNew) as soon as its current cell
            // lands on the add-row, and again when the list position then moves there (the first, blank, item is
            // committed); Infragistics' add-row adds the data row only when a value typed in it is committed. So the
            // value typed in the add-row is committed by the grid (CommitAddRow) before the grid underneath ends the edit
            // (it would write it to an item the add-row does not have); the add-row becomes current only by a click or a
            // key of the user (not on a list reset).
            protected override void OnUserAddedRow(DataGridViewRowEventArgs e) { }
            void CommitAddRow()
            {
                var c = CurrentCell;
                if (c == null || !AllowUserToAddRows || c.RowIndex != NewRowIndex || !c.IsInEditMode && !IsCurrentCellDirty) return;
                object text = c.EditedFormattedValue;
                CancelEdit();
                if (!string.IsNullOrEmpty(Convert.ToString(text))) owner.AddRowFromTemplate(c.ColumnIndex, text);
            }
            /// <summary>The value typed in the current cell is committed alone first: Mono's grid, when its EndEdit can't commit
            /// it (refused, or not of the column's type), commits the list's current row under the open editor (a new row too,
            /// which the grid then shows twice, the editor left over). Such a value keeps the cell in edit mode, its editor
            /// focused; one that a handler refused was undone.</summary>
            bool CommitCell()
            {
                if (!IsCurrentCellInEditMode || !IsCurrentCellDirty) return true;
                if (!CommitEdit(DataGridViewDataErrorContexts.Commit)) { EditingControl?.Focus(); return !IsCurrentCellInEditMode; }
                if (EditingControl is IDataGridViewEditingControl ec) ec.EditingControlValueChanged = false;
                return true;
            }
            public new bool EndEdit() { if (owner.committing) return true; CommitAddRow(); return CommitCell() && base.EndEdit(); }
            protected override void OnLeave(EventArgs e) { CommitAddRow(); base.OnLeave(e); if (owner.UpdateMode == UpdateMode.OnRowChangeOrLostFocus || owner.UpdateMode == UpdateMode.OnCellChangeOrLostFocus) owner.CommitRow(); }
            protected override void OnMouseDown(MouseEventArgs e) { CommitAddRow(); if (CommitCell()) base.OnMouseDown(e); }
            /// <summary>The cell's edit is undone; the grid keeps the focus that its editor had (Mono's grid drops it).</summary>
            internal void Undo() { bool focus = EditingControl?.ContainsFocus == true; CancelEdit(); if (focus) Focus(); }
            /// <summary>Escape, as the grid's: it undoes the cell's edit; out of edit mode, it drops a row being added (its item
            /// not yet committed to the list), as the add-row does.</summary>
            bool Escape()
            {
                var m = owner.CurrencyManager;
                if (IsCurrentCellInEditMode) Undo();
                else if (m != null && CurrentCell?.RowIndex == m.Position && m.Current is DataRowView v && v.IsNew) m.CancelCurrentEdit();
                else return false;
                return true;
            }
            int keying;
            protected override bool ProcessDataGridViewKey(KeyEventArgs e) { keying++; try { if (e.KeyCode == Keys.Enter) { CommitAddRow(); if (!CommitCell()) return true; } if (e.KeyCode == Keys.Escape && Escape()) return true; return base.ProcessDataGridViewKey(e); } finally { keying--; } }
            protected override bool ProcessDialogKey(Keys keyData) { keying++; try { if ((keyData & Keys.KeyCode) == Keys.Enter) CommitAddRow(); return base.ProcessDialogKey(keyData); } finally { keying--; } }
            protected override bool SetCurrentCellAddressCore(int columnIndex, int rowIndex, bool setAnchorCellAddress, bool validateCurrentCell, bool throughMouseClick)
            {
                bool toAddRow = AllowUserToAddRows && rowIndex >= 0 && rowIndex == NewRowIndex;
                if (toAddRow && !throughMouseClick && keying == 0) return false;
                var c = CurrentCell;
                if (c != null && rowIndex >= 0 && (c.RowIndex != rowIndex || c.ColumnIndex != columnIndex))
                {
                    // The edit, and the row when it is left (or the cell, as the update mode says), are committed before the
                    // grid underneath moves: a sorted list moves the row then and the grid rebuilds its rows, which it cannot
                    // do while it moves its current cell (ArgumentOutOfRangeException). (A row that the list has left already,
                    // when code moves it, was committed by the list.) A cell of the add-row asked for from the add-row is on
                    // the row its value added; from another row, it stays on the add-row.
                    bool fromAddRow = AllowUserToAddRows && c.RowIndex == NewRowIndex;
                    bool commit = !fromAddRow && owner.CurrencyManager?.Position == c.RowIndex && (c.RowIndex != rowIndex || owner.UpdateMode == UpdateMode.OnCellChange || owner.UpdateMode == UpdateMode.OnCellChangeOrLostFocus);
                    if (!EndEdit() || commit && !owner.CommitRow()) return false;
                    if (toAddRow) rowIndex = fromAddRow ? CurrentCell.RowIndex : NewRowIndex;
                    if (rowIndex >= Rows.Count) return false;
                }
                // Mono's grid puts the list at the add-row's index, past its end: the list takes its last row, and the grid
                // follows it there. The list is put on its last row first, its current row committed first when the grid is not
                // on it (a row being added that the grid left by Tab out of its last cell: Mono's grid then drops its current
                // cell): the add-row's CancelEdit (CommitAddRow) would cancel it as the list's current edit.
                var m = owner.CurrencyManager;
                if (toAddRow && m != null && m.Count > 0) { if (CurrentCell?.RowIndex != m.Position && !owner.CommitRow()) return false; m.Position = m.Count - 1; }
                return base.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick);
            }
        }
    }

    /// <summary>Drop-down list for grid columns (ValueList of a column): rows of a bound list, ValueMember/DisplayMember.</summary>
    public class UltraDropDown : UltraGridBase, IValueList
    {
        public UltraDropDown() { Visible = false; }
        public string ValueMember { get; set; }
        public string DisplayMember { get; set; }
        public int MaxDropDownItems { get; set; } = 8;
        public int DropDownWidth { get; set; }
        public UltraGridRow SelectedRow { get; set; }
        public event EventHandler<RowSelectedEventArgs> RowSelected;
        internal IEnumerable<KeyValuePair<object, string>> Pairs()
        {
            EnsureBound();
            var l = List; if (l == null) yield break;
            var props = manager.GetItemProperties();
            var vp = string.IsNullOrEmpty(ValueMember) ? null : props.Find(ValueMember, true);
            var dp = string.IsNullOrEmpty(DisplayMember) ? vp : props.Find(DisplayMember, true);
            foreach (var o in l) yield return new KeyValuePair<object, string>(vp == null ? o : vp.GetValue(o), Convert.ToString(dp == null ? o : dp.GetValue(o), CultureInfo.CurrentCulture));
        }
        public string GetText(object dataValue) { foreach (var p in Pairs()) if (ValueListItemsCollection.Same(p.Key, dataValue)) return p.Value; return dataValue == null || dataValue is DBNull ? "" : Convert.ToString(dataValue); }
        public object GetValue(string text) { foreach (var p in Pairs()) if (string.Equals(p.Value, text, StringComparison.CurrentCultureIgnoreCase)) return p.Key; return null; }
    }

    /// <summary>Combo with a grid list (on a ComboBox showing DisplayMember): Value is the chosen row's ValueMember.</summary>
    public class UltraCombo : UltraGridBase
    {
        readonly ComboBox box = new ComboBox { Dock = DockStyle.Fill, DropDownStyle = ComboBoxStyle.DropDown };
        bool syncing;
        string valueMember, displayMember;
        public UltraCombo()
        {
            Controls.Add(box);
            Height = box.PreferredHeight;
            ButtonsRight = new Infragistics.Win.UltraWinEditors.EditorButtonsCollection { Changed = ShowButtons };
            box.SelectedIndexChanged += (s, e) => { if (syncing) return; var r = SelectedRow; Follow(); Raise(RowSelected, new RowSelectedEventArgs(r)); Raise(ValueChanged, EventArgs.Empty); };
            box.TextChanged += (s, e) => { if (!syncing) { OnTextChanged(e); if (box.SelectedIndex < 0) Raise(ValueChanged, EventArgs.Empty); } };
            box.DropDown += (s, e) => { Raise(BeforeDropDown, new CancelEventArgs()); Raise(AfterDropDown, EventArgs.Empty); };
            box.DropDownClosed += (s, e) => Raise(AfterCloseUp, EventArgs.Empty);
            box.KeyDown += (s, e) => OnKeyDown(e);
            box.KeyPress += (s, e) => OnKeyPress(e);
            box.KeyUp += (s, e) => OnKeyUp(e);
            box.Enter += (s, e) => OnEnter(e);
            box.Leave += (s, e) => OnLeave(e);
            box.MouseEnter += (s, e) => Raise(MouseEnterElement, new UIElementEventArgs(new UIElement(null, this, ClientRectangle, this)));
            box.MouseLeave += (s, e) => Raise(MouseLeaveElement, new UIElementEventArgs(new UIElement(null, this, ClientRectangle, this)));
            box.Validating += (s, e) => OnValidating(e);
            box.Validated += (s, e) => OnValidated(e);
            box.Click += (s, e) => OnClick(e);
            box.MouseDown += (s, e) => OnMouseDown(e);
        }
        public string ValueMember { get => valueMember; set { valueMember = value; Fill(); } }
        public string DisplayMember { get => displayMember; set { displayMember = value; Fill(); } }
        public UltraComboStyle DropDownStyle { get => box.DropDownStyle == ComboBoxStyle.DropDownList ? UltraComboStyle.DropDownList : UltraComboStyle.DropDown; set => box.DropDownStyle = value == UltraComboStyle.DropDownList ? ComboBoxStyle.DropDownList : ComboBoxStyle.DropDown; }
        public AutoCompleteMode AutoCompleteMode { get; set; }
        public Infragistics.Win.ButtonDisplayStyle DropDownButtonDisplayStyle { get; set; }
        public bool LimitToList { get; set; }
        public string NullText { get; set; }
        public Nullable Nullable { get; set; }
        public int MaxDropDownItems { get => box.MaxDropDownItems; set => box.MaxDropDownItems = Math.Max(1, Math.Min(100, value)); }
        public int DropDownWidth { get => box.DropDownWidth; set { if (value > 0) box.DropDownWidth = value; } }
        public bool ReadOnly { get; set; }
        public bool HideSelection { get; set; }
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public UIElementBorderStyle BorderStyle { get; set; }
        public EmbeddableElementDisplayStyle DisplayStyle { get; set; }
        public Infragistics.Win.UltraWinEditors.EditorButtonsCollection ButtonsRight { get; }
        Infragistics.Win.UltraWinEditors.SideButtons side;
        void ShowButtons() { if (side == null) side = new Infragistics.Win.UltraWinEditors.SideButtons(this, b => Raise(EditorButtonClick, new Infragistics.Win.UltraWinEditors.EditorButtonEventArgs(b, null))); side.Show(ButtonsLeft, ButtonsRight); }
        public Infragistics.Win.UltraWinEditors.EditorButtonsCollection ButtonsLeft { get; } = new Infragistics.Win.UltraWinEditors.EditorButtonsCollection();
        public bool IsDroppedDown => box.DroppedDown;
        public bool DroppedDown { get => box.DroppedDown; set => box.DroppedDown = value; }
        public bool IsItemInList() => box.SelectedIndex >= 0;
        public bool IsItemInList(string text) => box.FindStringExact(text) >= 0;
        public event EventHandler<RowSelectedEventArgs> RowSelected;
        public event EventHandler<UIElementEventArgs> MouseEnterElement;
        public event EventHandler<UIElementEventArgs> MouseLeaveElement;
        public event EventHandler ValueChanged;
        public event CancelEventHandler BeforeDropDown;
        public event EventHandler AfterDropDown;
        public event EventHandler AfterCloseUp;
        public event EventHandler<Infragistics.Win.UltraWinEditors.EditorButtonEventArgs> EditorButtonClick;
        public event EventHandler<Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs> ItemNotInList;
        public DefaultableBoolean AllowNull { get; set; }
        public override string Text { get => box.Text; set { box.Text = value; } }
        public int SelectedIndex { get => box.SelectedIndex; set => box.SelectedIndex = value; }
        public int SelectionStart { get => box.SelectionStart; set => box.SelectionStart = value; }
        public int SelectionLength { get => box.SelectionLength; set => box.SelectionLength = value; }
        public string SelectedText { get => box.SelectedText; set => box.SelectedText = value; }
        public void SelectAll() => box.SelectAll();
        public void PerformAction(UltraComboAction action) { if (action == UltraComboAction.FirstRowSelect) { if (box.Items.Count > 0) box.SelectedIndex = 0; } else if (action == UltraComboAction.CloseDropdown) box.DroppedDown = false; else if (action == UltraComboAction.Dropdown) box.DroppedDown = true; else if (action == UltraComboAction.ToggleDropdown) box.DroppedDown = !box.DroppedDown; }
        public void ToggleDropdown() => box.DroppedDown = !box.DroppedDown;
        public new bool Focus() => box.Focus();
        public new bool Focused => box.Focused;
        public override Font Font { get => base.Font; set { base.Font = value; box.Font = value; } }

        sealed class Item { public UltraGridRow Row; public string Text; public override string ToString() => Text; }
        protected override void OnBound() => Fill();
        protected override void OnListChangedView(ListChangedEventArgs e) { if (!syncing) Fill(); }
        PropertyDescriptor Prop(string name) => manager == null || string.IsNullOrEmpty(name) ? null : manager.GetItemProperties().Find(name, true);
        void Fill()
        {
            if (manager == null) { box.Items.Clear(); return; }
            var v = Value; string t = box.Text;
            syncing = true;
            try
            {
                box.BeginUpdate(); box.Items.Clear();
                var dp = Prop(displayMember) ?? Prop(valueMember);
                foreach (var r in Rows) box.Items.Add(new Item { Row = r, Text = dp == null ? Convert.ToString(r.ListObject) : Convert.ToString(dp.GetValue(r.ListObject), CultureInfo.CurrentCulture) });
                box.EndUpdate();
                SetValue(v, t);
            }
            finally { syncing = false; }
        }
        /// <summary>The chosen row.</summary>
        public UltraGridRow SelectedRow { get => (box.SelectedItem as Item)?.Row; set { var i = IndexOf(value); box.SelectedIndex = i; Follow(); } }
        /// <summary>With SyncWithCurrencyManager, the picked row becomes the current one of the bound list (a child list bound to it follows).</summary>
        void Follow() { var r = SelectedRow; if (SyncWithCurrencyManager && manager != null && r != null && r.Index >= 0 && manager.Position != r.Index) manager.Position = r.Index; }
        public UltraGridRow ActiveRow { get => SelectedRow; set => SelectedRow = value; }
        internal override UltraGridRow ActiveRowInternal { get => SelectedRow; set => SelectedRow = value; }
        int IndexOf(UltraGridRow r) { for (int i = 0; i < box.Items.Count; i++) if (((Item)box.Items[i]).Row == r) return i; return -1; }
        /// <summary>The ValueMember of the chosen row (the text typed where no row is chosen).</summary>
        public object Value
        {
            get
            {
                var r = SelectedRow;
                if (r == null) return string.IsNullOrEmpty(box.Text) || box.DropDownStyle == ComboBoxStyle.DropDownList ? null : box.Text;
                var vp = Prop(valueMember);
                return vp == null ? r.ListObject : vp.GetValue(r.ListObject);
            }
            set { bool s = syncing; syncing = true; try { SetValue(value, null); } finally { syncing = s; } if (!s) { Raise(RowSelected, new RowSelectedEventArgs(SelectedRow)); Raise(ValueChanged, EventArgs.Empty); } }
        }
        void SetValue(object value, string fallbackText)
        {
            if (value == null || value is DBNull) { box.SelectedIndex = -1; if (box.DropDownStyle != ComboBoxStyle.DropDownList) box.Text = fallbackText ?? ""; return; }
            var vp = Prop(valueMember);
            for (int i = 0; i < box.Items.Count; i++)
            {
                var o = ((Item)box.Items[i]).Row.ListObject;
                if (ValueListItemsCollection.Same(vp == null ? o : vp.GetValue(o), value)) { box.SelectedIndex = i; return; }
            }
            box.SelectedIndex = -1;
            if (box.DropDownStyle != ComboBoxStyle.DropDownList) box.Text = Convert.ToString(value);
        }
    }
}
