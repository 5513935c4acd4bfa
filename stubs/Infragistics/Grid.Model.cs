// Stands in for the Infragistics WinForms controls: the grid model of Infragistics.Win.UltraWinGrid
// (layout, bands, columns, rows, cells, selection, event arguments) shared by UltraGrid, UltraCombo and UltraDropDown.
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
    /// <summary>
    /// Models an UltraWinGrid in memory. A layout holds bands. Each band holds its columns, an
    /// override, sorted columns, summaries and column filters. Rows wrap items of a bound list.
    /// Rows and cells pass selection, activation, editing, invalidation and events to the grid they
    /// belong to. Many setters report changes to the layout's LayoutChanged, either through the
    /// override's Changed action, the band's layout or the column's Changed method, and the layout
    /// forwards the call once a grid is attached. A cell reads and writes the list item through its
    /// column's PropertyDescriptor, or keeps an unbound value in its row. Many settings are only
    /// stored, and the group-by, template-add, filter and summary row flags are fixed.
    /// </summary>
    public enum Activation { AllowEdit, ActivateOnly, NoEdit, Disabled }
    public enum AllowAddNew { Default, Yes, No, TemplateOnBottom, TemplateOnTop, TemplateOnTopWithTabRepeat, FixedAddRowOnBottom, FixedAddRowOnTop }
    public enum AllowColMoving { Default, NotAllowed, WithinBand, WithinGroup }
    public enum AllowColSizing { Default, None, Free, Synchronized }
    public enum AllowColSwapping { Default, NotAllowed, WithinBand, WithinGroup }
    public enum AutoFitStyle { None, ResizeAllColumns, ExtendLastColumn }
    public enum ButtonDisplayStyle { Always, OnMouseEnter, OnRowActivate, OnCellActivate }
    public enum CellClickAction { Default, Edit, RowSelect, CellSelect, EditAndSelectText, ActivateOnly }
    public enum ColumnAutoSizeMode { Default, None, VisibleRows, SiblingRowsOnly, AllRowsInBand }
    public enum ColumnChooserStyle { Default, AllColumnsWithCheckBoxes, HiddenColumnsOnly, AllColumnsAndChildBandsWithCheckBoxes }
    public enum ColumnDisplayOrder { Alphabetical, SameAsGrid }
    public enum ColumnStyle { Default, Edit, EditButton, CheckBox, TriStateCheckBox, DropDown, DropDownList, DropDownValidate, Button, DropDownCalendar, Date, DateTime, DateWithoutDropDown, Time, URL, Integer, Double, Currency, Image, Color, Font, FormattedText, TimeWithSpin, IntegerNonNegative, DoubleNonNegative, Default2 }
    public enum DataErrorSource { Unspecified, Unknown, CellUpdate, CellUpdating, RowAdd, RowAdding, RowDelete, RowDeleting, RowUpdate, RowUpdating }
    public enum ErrorType { Generic, Data, Mask, Conversion, Printing, Export }
    public enum FilterComparisionOperator { Equals, NotEquals, LessThan, LessThanOrEqualTo, GreaterThan, GreaterThanOrEqualTo, Like, Match, NotLike, DoesNotMatch, StartsWith, DoesNotStartWith, EndsWith, DoesNotEndWith, Contains, DoesNotContain, Custom }
    public enum FilterEvaluationTrigger { Default, OnCellValueChange, OnEnterKey, OnEnterKeyOrLeaveCell, OnEnterKeyOrLeaveRow, OnLeaveCell, OnLeaveRow }
    public enum FilterLogicalOperator { And, Or }
    public enum FilterOperandStyle { Default, None, Edit, Combo, DropDownList, UseColumnEditor, Display, EditorWithFilterOperators }
    public enum FilterOperatorDefaultValue { Custom = 100, Default, Equals, NotEquals, LessThan, LessThanOrEqualTo, GreaterThan, GreaterThanOrEqualTo, Like, Match, NotLike, DoesNotMatch, StartsWith, DoesNotStartWith, EndsWith, DoesNotEndWith, Contains, DoesNotContain }
    [Flags] public enum FilterOperatorDropDownItems { Default = 0, None = 1, Equals = 2, NotEquals = 4, LessThan = 8, LessThanOrEqualTo = 16, GreaterThan = 32, GreaterThanOrEqualTo = 64, Like = 128, Match = 256, NotLike = 512, DoesNotMatch = 1024, StartsWith = 2048, DoesNotStartWith = 4096, EndsWith = 8192, DoesNotEndWith = 16384, Contains = 32768, DoesNotContain = 65536, All = 131071 }
    public enum FilterOperatorLocation { Default, WithOperand, AboveOperand, Hidden, Inline }
    public enum FilterUIType { Default, HeaderIcons, FilterRow }
    public enum HeaderClickAction { Default, Select, SortSingle, SortMulti, ExternalSortSingle, ExternalSortMulti }
    public enum InvalidValueBehavior { Default, RetainValueAndFocus, RevertValue, RevertValueAndRetainFocus, RevertValueAndRetainSelection }
    public enum MultipleBandSupport { Default, SingleBandOnly, DisplayColumnsFromAllBands, Hierarchical, ShowBandSelectionUI }
    public enum Nullable { Automatic, Null, EmptyString, Nothing, Disallow }
    public enum RefreshRow { FireInitializeRow, RefreshDisplay, ReloadData }
    public enum RowArea { Cell, RowSelectorArea, PreRowArea, Other }
    public enum RowConnectorStyle { Default, None, Dotted, Dashed, Solid, Inset, Raised }
    public enum RowFilterAction { Default, HideFilteredOutRows, DisableFilteredOutRows, AppearancesOnly }
    public enum RowFilterMode { Default, AllRowsInBand, SiblingRowsOnly }
    public enum RowSelectorHeaderStyle { Default, None, ExtendFirstColumn, SeparateElement, ColumnChooserButton, ColumnChooserButtonFixedSize }
    public enum RowSizing { Default, Fixed, Free, Sychronized, AutoFixed, AutoFree }
    public enum RowUpdateCancelAction { CancelUpdate, RetainDataAndActivation }
    public enum ScrollBounds { ScrollToLastItem, ScrollToFill }
    public enum ScrollStyle { Default, Immediate, Deferred }
    public enum SelectType { Default, None, Single, Extended, ExtendedAutoDrag, SingleAutoDrag }
    public enum SortIndicator { Default, None, Ascending, Descending, Disabled }
    public enum SpecialRowSeparator { Default = 0, None = 1, TemplateAddRow = 2, FixedRows = 4, FilterRow = 8, SummaryRow = 16, HeadersInfo = 32, RowIndicator = 64, ActiveRowAppearance = 128, All = 255 }
    public enum SummaryPosition { Default, Left, Center, Right, UseSummaryPositionColumn }
    public enum SummaryType { Average, Count, Custom, Formula, Maximum, Minimum, Sum }
    public enum TabNavigation { NextCell, NextControl, NextControlOnLastCell }
    public enum UltraComboAction { FirstRowSelect = 100, CloseDropdown, Dropdown, ToggleDropdown, NextRow, PrevRow, FirstRow, LastRow }
    public enum UltraComboStyle { DropDown, DropDownList }
    public enum UltraGridAction { ToggleCellSel = 100, EnterEditMode, ExitEditMode, NextRow, PrevRow, FirstRowInGrid, LastRowInGrid, NextCell, PrevCell, ActivateCell, ToggleCheckbox, UndoCell, UndoRow, CommitRow, DeleteRows, NextCellByTab, PrevCellByTab, BelowCell, AboveCell, EnterEditModeAndDropdown, ToggleDropdown, CloseDropdown, ToggleRowExpansion, ExitEditMode2 }
    public enum UpdateMode { OnRowChange, OnCellChange, OnUpdate, OnRowChangeOrLostFocus, OnCellChangeOrLostFocus }
    public enum ViewStyle { SingleBand, MultiBand }
    public enum ViewStyleBand { Vertical, Horizontal, OutlookGroupBy }
    public enum ExcludeFromColumnChooser { Default, True, False }
    public enum MergedCellStyle { Default, Never, Always, OnlyWhenSorted }
    public enum LabelPosition { Default, Top, Bottom, Left, Right, None, LabelOnly }
    public enum ShowExpansionIndicator { Default, Always, Never, CheckOnDisplay, CheckOnExpand }
    public enum AllowGroupBy { Default, True, False }
    public enum CellDisplayStyle { Default, FullEditorDisplay, FormattedText, PlainText }
    public enum ColumnSizingArea { Default, HeadersOnly, EntireColumn }
    public enum RowLayoutStyle { None, ColumnLayout, GroupLayout }
    public enum BorderStyleTemplateAddRow { }

    public class Resources { public static Infragistics.Shared.ResourceCustomizer Customizer { get; } = new Infragistics.Shared.ResourceCustomizer(); }

    /// <summary>Default settings for bands, rows, columns and cells (kept; the grid applies those WinForms has).</summary>
    public class UltraGridOverride
    {
        internal Action Changed;
        void C() => Changed?.Invoke();
        Appearance A(ref Appearance f) { if (f == null) { f = new Appearance(); Hook(f); } return f; }
        void Hook(Appearance a) { if (a != null) { a.Changed -= OnAppearanceChanged; a.Changed += OnAppearanceChanged; } }
        void OnAppearanceChanged(object sender, EventArgs e) => C();
        DefaultableBoolean allowDelete, allowUpdate, rowSelectors, cellMultiLine, allowRowFiltering;
        AllowAddNew allowAddNew; CellClickAction cellClickAction; SelectType selectTypeRow, selectTypeCell, selectTypeCol; HeaderClickAction headerClickAction;
        Appearance rowAlt;
        public AllowAddNew AllowAddNew { get => allowAddNew; set { allowAddNew = value; C(); } }
        public DefaultableBoolean AllowDelete { get => allowDelete; set { allowDelete = value; C(); } }
        public DefaultableBoolean AllowUpdate { get => allowUpdate; set { allowUpdate = value; C(); } }
        public DefaultableBoolean RowSelectors { get => rowSelectors; set { rowSelectors = value; C(); } }
        public DefaultableBoolean CellMultiLine { get => cellMultiLine; set { cellMultiLine = value; C(); } }
        public DefaultableBoolean AllowRowFiltering { get => allowRowFiltering; set { allowRowFiltering = value; C(); } }
        public CellClickAction CellClickAction { get => cellClickAction; set { cellClickAction = value; C(); } }
        public SelectType SelectTypeRow { get => selectTypeRow; set { selectTypeRow = value; C(); } }
        public SelectType SelectTypeCell { get => selectTypeCell; set { selectTypeCell = value; C(); } }
        public SelectType SelectTypeCol { get => selectTypeCol; set { selectTypeCol = value; C(); } }
        public HeaderClickAction HeaderClickAction { get => headerClickAction; set { headerClickAction = value; C(); } }
        public Appearance RowAlternateAppearance { get => rowAlt ?? (rowAlt = new Appearance()); set { rowAlt = value; C(); } }
        public Appearance ActiveCellAppearance { get => A(ref _ActiveCellAppearance); set { _ActiveCellAppearance = value; Hook(value); C(); } } Appearance _ActiveCellAppearance;
        public Appearance ActiveRowAppearance { get => A(ref _ActiveRowAppearance); set { _ActiveRowAppearance = value; Hook(value); C(); } } Appearance _ActiveRowAppearance;
        public Appearance ActiveRowCellAppearance { get => A(ref _ActiveRowCellAppearance); set { _ActiveRowCellAppearance = value; Hook(value); C(); } } Appearance _ActiveRowCellAppearance;
        public Appearance AddRowAppearance { get => A(ref _AddRowAppearance); set { _AddRowAppearance = value; Hook(value); C(); } } Appearance _AddRowAppearance;
        public Appearance CardAreaAppearance { get => A(ref _CardAreaAppearance); set { _CardAreaAppearance = value; Hook(value); C(); } } Appearance _CardAreaAppearance;
        public Appearance CellAppearance { get => A(ref _CellAppearance); set { _CellAppearance = value; Hook(value); C(); } } Appearance _CellAppearance;
        public Appearance EditCellAppearance { get => A(ref _EditCellAppearance); set { _EditCellAppearance = value; Hook(value); C(); } } Appearance _EditCellAppearance;
        public Appearance FilterRowAppearance { get => A(ref _FilterRowAppearance); set { _FilterRowAppearance = value; Hook(value); C(); } } Appearance _FilterRowAppearance;
        public Appearance FilterCellAppearance { get => A(ref _FilterCellAppearance); set { _FilterCellAppearance = value; Hook(value); C(); } } Appearance _FilterCellAppearance;
        public Appearance FilterRowPromptAppearance { get => A(ref _FilterRowPromptAppearance); set { _FilterRowPromptAppearance = value; Hook(value); C(); } } Appearance _FilterRowPromptAppearance;
        public Appearance FilteredInRowAppearance { get => A(ref _FilteredInRowAppearance); set { _FilteredInRowAppearance = value; Hook(value); C(); } } Appearance _FilteredInRowAppearance;
        public Appearance FilteredOutRowAppearance { get => A(ref _FilteredOutRowAppearance); set { _FilteredOutRowAppearance = value; Hook(value); C(); } } Appearance _FilteredOutRowAppearance;
        public Appearance FixedHeaderAppearance { get => A(ref _FixedHeaderAppearance); set { _FixedHeaderAppearance = value; Hook(value); C(); } } Appearance _FixedHeaderAppearance;
        public Appearance GroupByRowAppearance { get => A(ref _GroupByRowAppearance); set { _GroupByRowAppearance = value; Hook(value); C(); } } Appearance _GroupByRowAppearance;
        public Appearance GroupByColumnHeaderAppearance { get => A(ref _GroupByColumnHeaderAppearance); set { _GroupByColumnHeaderAppearance = value; Hook(value); C(); } } Appearance _GroupByColumnHeaderAppearance;
        public Appearance HeaderAppearance { get => A(ref _HeaderAppearance); set { _HeaderAppearance = value; Hook(value); C(); } } Appearance _HeaderAppearance;
        public Appearance HotTrackCellAppearance { get => A(ref _HotTrackCellAppearance); set { _HotTrackCellAppearance = value; Hook(value); C(); } } Appearance _HotTrackCellAppearance;
        public Appearance HotTrackRowAppearance { get => A(ref _HotTrackRowAppearance); set { _HotTrackRowAppearance = value; Hook(value); C(); } } Appearance _HotTrackRowAppearance;
        public Appearance RowAppearance { get => A(ref _RowAppearance); set { _RowAppearance = value; Hook(value); C(); } } Appearance _RowAppearance;
        public Appearance RowSelectorAppearance { get => A(ref _RowSelectorAppearance); set { _RowSelectorAppearance = value; Hook(value); C(); } } Appearance _RowSelectorAppearance;
        public Appearance RowSelectorHeaderAppearance { get => A(ref _RowSelectorHeaderAppearance); set { _RowSelectorHeaderAppearance = value; Hook(value); C(); } } Appearance _RowSelectorHeaderAppearance;
        public Appearance SelectedCellAppearance { get => A(ref _SelectedCellAppearance); set { _SelectedCellAppearance = value; Hook(value); C(); } } Appearance _SelectedCellAppearance;
        public Appearance SelectedRowAppearance { get => A(ref _SelectedRowAppearance); set { _SelectedRowAppearance = value; Hook(value); C(); } } Appearance _SelectedRowAppearance;
        public Appearance SummaryFooterAppearance { get => A(ref _SummaryFooterAppearance); set { _SummaryFooterAppearance = value; Hook(value); C(); } } Appearance _SummaryFooterAppearance;
        public Appearance SummaryFooterCaptionAppearance { get => A(ref _SummaryFooterCaptionAppearance); set { _SummaryFooterCaptionAppearance = value; Hook(value); C(); } } Appearance _SummaryFooterCaptionAppearance;
        public Appearance SummaryValueAppearance { get => A(ref _SummaryValueAppearance); set { _SummaryValueAppearance = value; Hook(value); C(); } } Appearance _SummaryValueAppearance;
        public Appearance TemplateAddRowAppearance { get => A(ref _TemplateAddRowAppearance); set { _TemplateAddRowAppearance = value; Hook(value); C(); } } Appearance _TemplateAddRowAppearance;
        public Appearance TemplateAddRowPromptAppearance { get => A(ref _TemplateAddRowPromptAppearance); set { _TemplateAddRowPromptAppearance = value; Hook(value); C(); } } Appearance _TemplateAddRowPromptAppearance;
        public Appearance ActiveRowSelectorAppearance { get => A(ref _ActiveRowSelectorAppearance); set { _ActiveRowSelectorAppearance = value; Hook(value); C(); } } Appearance _ActiveRowSelectorAppearance;
        public Appearance ReadOnlyCellAppearance { get => A(ref _ReadOnlyCellAppearance); set { _ReadOnlyCellAppearance = value; Hook(value); C(); } } Appearance _ReadOnlyCellAppearance;
        public Appearance RowPreviewAppearance { get => A(ref _RowPreviewAppearance); set { _RowPreviewAppearance = value; Hook(value); C(); } } Appearance _RowPreviewAppearance;
        public Appearance DataErrorCellAppearance { get => A(ref _DataErrorCellAppearance); set { _DataErrorCellAppearance = value; Hook(value); C(); } } Appearance _DataErrorCellAppearance;
        public AllowColMoving AllowColMoving { get; set; }
        public AllowColSizing AllowColSizing { get; set; }
        public AllowColSwapping AllowColSwapping { get; set; }
        public DefaultableBoolean AllowGroupBy { get; set; }
        public DefaultableBoolean AllowMultiCellOperations { get; set; }
        public UIElementBorderStyle BorderStyleCell { get; set; }
        public UIElementBorderStyle BorderStyleRow { get; set; }
        public UIElementBorderStyle BorderStyleHeader { get; set; }
        public UIElementBorderStyle BorderStyleSummaryFooter { get; set; }
        public UIElementBorderStyle BorderStyleSummaryValue { get; set; }
        public UIElementBorderStyle BorderStyleTemplateAddRow { get; set; }
        public UIElementBorderStyle BorderStyleFilterRow { get; set; }
        public UIElementBorderStyle BorderStyleRowSelector { get; set; }
        public int CellPadding { get; set; }
        public int CellSpacing { get; set; }
        public int DefaultRowHeight { get; set; }
        public int DefaultColWidth { get; set; }
        public int MinRowHeight { get; set; }
        public HeaderStyle HeaderStyle { get; set; }
        public HeaderStyle RowSelectorStyle { get; set; }
        public RowSelectorHeaderStyle RowSelectorHeaderStyle { get; set; }
        public int RowSelectorWidth { get; set; }
        public RowSizing RowSizing { get; set; }
        public FilterUIType FilterUIType { get; set; }
        public FilterOperandStyle FilterOperandStyle { get; set; }
        public FilterOperatorLocation FilterOperatorLocation { get; set; }
        public FilterOperatorDefaultValue FilterOperatorDefaultValue { get; set; }
        public FilterOperatorDropDownItems FilterOperatorDropDownItems { get; set; }
        public FilterEvaluationTrigger FilterEvaluationTrigger { get; set; }
        public RowFilterAction RowFilterAction { get; set; }
        public RowFilterMode RowFilterMode { get; set; }
        public DefaultableBoolean FilterClearButtonLocation { get; set; }
        public SpecialRowSeparator SpecialRowSeparator { get; set; }
        public DefaultableBoolean SummaryFooterCaptionVisible { get; set; }
        public SummaryPosition SummaryDisplayArea { get; set; }
        public ButtonDisplayStyle ButtonStyle { get; set; }
        public ShowExpansionIndicator ExpansionIndicator { get; set; }
        public MergedCellStyle MergedCellStyle { get; set; }
        public InvalidValueBehavior InvalidValueBehavior { get; set; }
        public DefaultableBoolean WrapHeaderText { get; set; }
        public ColumnAutoSizeMode ColumnAutoSizeMode { get; set; }
        public ColumnSizingArea ColumnSizingArea { get; set; }
        public Nullable NullableOverride { get; set; }
        public DefaultableBoolean AllowAddNewFirst { get; set; }
        public DefaultableBoolean ActiveAppearancesEnabled { get; set; }
        public DefaultableBoolean SelectedAppearancesEnabled { get; set; }
        public object TemplateAddRowPrompt { get; set; }
        public object RowSpacingAfter { get; set; }
        public object GroupByColumnsHidden { get; set; }
        public DefaultableBoolean RowSelectorNumberStyle { get; set; }
        public UIElementBorderStyle BorderStyleSummaryFooterCaption { get; set; }
        public string FilterRowPrompt { get; set; }
        public int FilterRowSpacingAfter { get; set; }
        public int FilterRowSpacingBefore { get; set; }
        public int RowSizingAutoMaxLines { get; set; }
        public Appearance SpecialRowSeparatorAppearance { get => A(ref _SpecialRowSeparatorAppearance); set { _SpecialRowSeparatorAppearance = value; Hook(value); C(); } } Appearance _SpecialRowSeparatorAppearance;
        public int TemplateAddRowSpacingBefore { get; set; }
        public int TemplateAddRowSpacingAfter { get; set; }
    }

    /// <summary>The group-by box above the grid (not shown; settings kept).</summary>
    public class GroupByBox
    {
        public DefaultableBoolean Hidden { get; set; } = DefaultableBoolean.True;
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public Appearance BandLabelAppearance { get => _BandLabelAppearance ?? (_BandLabelAppearance = new Appearance()); set => _BandLabelAppearance = value; } Appearance _BandLabelAppearance;
        public Appearance PromptAppearance { get => _PromptAppearance ?? (_PromptAppearance = new Appearance()); set => _PromptAppearance = value; } Appearance _PromptAppearance;
        public UIElementBorderStyle BorderStyle { get; set; }
        public string Prompt { get; set; }
    }

    public class EmptyRowSettings { public bool ShowEmptyRows { get; set; } public int Style { get; set; } }

    /// <summary>The grid's whole layout: bands with their columns, overrides, appearances.</summary>
    public class UltraGridLayout
    {
        internal UltraGridBase grid;
        public UltraGridLayout() { B = new BandsCollection(this); Override = new UltraGridOverride { Changed = LayoutChanged }; }
        internal void LayoutChanged() => grid?.LayoutChanged();
        public UltraGridBase Grid => grid;
        /// <summary>The bands (reading them binds a grid whose binding waits).</summary>
        public BandsCollection Bands { get { grid?.EnsureBound(); return B; } }
        internal BandsCollection B { get; }
        public BandsCollection BandsSerializer => B;
        public UltraGridOverride Override { get; }
        Appearance appearance;
        public Appearance Appearance { get => appearance ?? (appearance = new Appearance()); set { appearance = value; LayoutChanged(); } }
        public Appearance CaptionAppearance { get => _CaptionAppearance ?? (_CaptionAppearance = new Appearance()); set => _CaptionAppearance = value; } Appearance _CaptionAppearance;
        public GroupByBox GroupByBox { get; } = new GroupByBox();
        public ValueListsCollection ValueLists { get; } = new ValueListsCollection();
        public AppearancesCollection Appearances { get; } = new AppearancesCollection();
        AutoFitStyle autoFit;
        public AutoFitStyle AutoFitStyle { get => autoFit; set { autoFit = value; LayoutChanged(); } }
        public DefaultableBoolean CaptionVisible { get; set; }
        public UIElementBorderStyle BorderStyle { get; set; }
        public UIElementBorderStyle BorderStyleCaption { get; set; }
        public ViewStyle ViewStyle { get; set; }
        public ViewStyleBand ViewStyleBand { get; set; }
        public ScrollStyle ScrollStyle { get; set; }
        public ScrollBounds ScrollBounds { get; set; }
        public int MaxColScrollRegions { get; set; }
        public int MaxRowScrollRegions { get; set; }
        public int InterBandSpacing { get; set; }
        public TabNavigation TabNavigation { get; set; }
        public RowConnectorStyle RowConnectorStyle { get; set; }
        public Color RowConnectorColor { get; set; }
        public Color DefaultSelectedBackColor { get; set; }
        public Color DefaultSelectedForeColor { get; set; }
        public bool UseFixedHeaders { get; set; }
        public EmptyRowSettings EmptyRowSettings { get; } = new EmptyRowSettings();
        public UltraGridRow ActiveRow { get => grid?.ActiveRowInternal; set { if (grid != null) grid.ActiveRowInternal = value; } }
        public UIElement UIElement => grid?.GridUIElement;
        public Infragistics.Win.UltraWinScrollBar.ScrollBarLook ScrollBarLook { get; } = new Infragistics.Win.UltraWinScrollBar.ScrollBarLook();
        public DefaultableBoolean LoadStyle { get; set; }
        /// <summary>
        /// Both arguments are ignored in this stub, and the grid's general column auto-resize runs
        /// instead. In Infragistics, the arguments choose whether hidden columns are sized and
        /// which rows are measured.
        /// </summary>
        public void PerformAutoResizeColumns(bool sizeHiddenColumns, PerformAutoSizeType type) => grid?.AutoResizeColumns();
        /// <summary>
        /// Reset, ClearChildren, Save and Load have empty bodies in this stub, so nothing is
        /// restored, cleared, written or read. In Infragistics, Reset restores the layout's
        /// defaults, and Save and Load persist the layout through the stream.
        /// </summary>
        public void Reset() { }
        public void ClearChildren() { }
        public void RefreshFilters() => grid?.ApplyFilters();
        public void Save(System.IO.Stream s) { }
        public void Load(System.IO.Stream s) { }
    }
    public enum PerformAutoSizeType { None, VisibleRows, AllRowsInBand }

    public class BandEnumerator : IEnumerator<UltraGridBand>
    {
        readonly IEnumerator<UltraGridBand> inner;
        internal BandEnumerator(IEnumerator<UltraGridBand> inner) { this.inner = inner; }
        public UltraGridBand Current => inner.Current; object IEnumerator.Current => inner.Current;
        public bool MoveNext() => inner.MoveNext(); public void Reset() => inner.Reset(); public void Dispose() { }
    }

    /// <summary>The bands of a layout; Bands(0) is the root band of the bound list.</summary>
    public class BandsCollection : KeyedList<UltraGridBand>
    {
        readonly UltraGridLayout layout;
        internal BandsCollection(UltraGridLayout layout) : base(b => b.Key) { this.layout = layout; }
        public UltraGridLayout Layout => layout;
        /// <summary>
        /// Reading past the end adds placeholder bands instead of throwing as the Infragistics
        /// collection does. For example, reading index 2 of an empty collection adds "Band 0"
        /// (parent -1), "Band 1" (parent 0) and "Band 2" (parent 1), then returns the last one.
        /// </summary>
        public override UltraGridBand this[int index] { get { while (items.Count <= index) Add(new UltraGridBand(items.Count == 0 ? "Band 0" : "Band " + items.Count, items.Count - 1) { Placeholder = true }); return items[index]; } }
        public UltraGridBand Add(UltraGridBand band)
        {
            band.layout = layout;
            // A band the designer adds takes the place of an empty one made by an earlier Bands(i) read
            // (a Resize handler during InitializeComponent, say), so it keeps its index.
            int i = band.Placeholder ? -1 : items.FindIndex(b => b.Placeholder);
            if (i >= 0) { band.Index = i; items[i] = band; OnChanged(); return band; }
            band.Index = items.Count; AddItem(band); return band;
        }
        public void AddRange(UltraGridBand[] bands) { foreach (var b in bands) Add(b); }
        public new BandEnumerator GetEnumerator() => new BandEnumerator(items.GetEnumerator());
        internal UltraGridBand Root => this[0];
    }

    /// <summary>A band: one level of the bound data with its columns.</summary>
    public class UltraGridBand
    {
        internal UltraGridLayout layout;
        internal bool Placeholder;
        public UltraGridBand() : this("Band", -1) { }
        public UltraGridBand(string key, int parentIndex)
        {
            Key = key; ParentIndex = parentIndex;
            Columns = new ColumnsCollection(this);
            Override = new UltraGridOverride { Changed = () => layout?.LayoutChanged() };
            SortedColumns = new SortedColumnsCollection(this);
            Summaries = new SummarySettingsCollection(this);
        }
        public string Key { get; set; }
        public int Index { get; internal set; }
        internal int ParentIndex;
        public UltraGridLayout Layout => layout;
        public ColumnsCollection Columns { get; }
        public UltraGridOverride Override { get; }
        public SortedColumnsCollection SortedColumns { get; }
        public SummarySettingsCollection Summaries { get; }
        bool hidden;
        public bool Hidden { get => hidden; set { hidden = value; layout?.LayoutChanged(); } }
        bool colHeadersVisible = true;
        public bool ColHeadersVisible { get => colHeadersVisible; set { colHeadersVisible = value; layout?.LayoutChanged(); } }
        public string SummaryFooterCaption { get; set; }
        public BandHeader Header { get; } = new BandHeader();
        public int ColHeaderLines { get; set; } = 1;
        public bool Expandable { get; set; } = true;
        public bool HeaderVisible { get; set; }
        public UltraGridBand ParentBand => layout != null && ParentIndex >= 0 && ParentIndex < layout.B.Count ? layout.B[ParentIndex] : null;
        /// <summary>
        /// Always null in this stub. In Infragistics, a child band's parent column is the chaptered
        /// column of the parent band that supplies its rows.
        /// </summary>
        public UltraGridColumn ParentColumn => null;
        public int Indentation { get; set; }
        public bool CardView { get; set; }
        public RowLayoutStyle RowLayoutStyle { get; set; }
        public bool UseRowLayout { get; set; }
        public string ColumnFilterString { get; set; }
        public ColumnFiltersCollection ColumnFilters { get; } = new ColumnFiltersCollection();
        public int GetExtent() { int w = 0; foreach (var c in Columns) if (!c.Hidden) w += c.Width; return w; }
        /// <summary>
        /// The origin is ignored, and the width is only the sum of the visible columns' widths.
        /// Infragistics measures from the given origin, which can take in the row selector and
        /// pre-row area.
        /// </summary>
        public int GetExtent(BandOrigin origin) => GetExtent();
        /// <summary>Adds a new row to the bound list and makes it the active row.</summary>
        public UltraGridRow AddNew() => layout?.grid?.AddNewRow();
        public void PerformAutoResizeColumns(bool sizeHiddenColumns, PerformAutoSizeType type) => layout?.grid?.AutoResizeColumns();
        /// <summary>
        /// Empty in this stub, so no group-by columns are removed, unlike Infragistics.
        /// </summary>
        public void ClearGroupByColumns() { }
        internal void SortChanged() => layout?.grid?.ApplySort();
    }
    public enum BandOrigin { PreRowArea, RowSelector, RowCellArea }
    /// <summary>Caption above a band's rows (kept).</summary>
    public class BandHeader { public string Caption { get; set; } public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance; public bool Enabled { get; set; } = true; public int Height { get; set; } public string ToolTipText { get; set; } public HeaderStyle HeaderStyle { get; set; } }

    public class ColumnEnumerator : IEnumerator<UltraGridColumn>
    {
        readonly IEnumerator<UltraGridColumn> inner;
        internal ColumnEnumerator(IEnumerator<UltraGridColumn> inner) { this.inner = inner; }
        public UltraGridColumn Current => inner.Current; object IEnumerator.Current => inner.Current;
        public bool MoveNext() => inner.MoveNext(); public void Reset() => inner.Reset(); public void Dispose() { }
    }

    /// <summary>The columns of a band, by index or key.</summary>
    public class ColumnsCollection : KeyedList<UltraGridColumn>
    {
        readonly UltraGridBand band;
        internal ColumnsCollection(UltraGridBand band) : base(c => c.Key) { this.band = band; }
        public UltraGridBand Band => band;
        public UltraGridColumn this[UltraGridColumn column] => column;
        internal UltraGridColumn AddColumn(UltraGridColumn c) { c.band = band; c.Index = items.Count; AddItem(c); return c; }
        /// <summary>Adds an unbound column.</summary>
        public UltraGridColumn Add(string key) => Add(key, key);
        public UltraGridColumn Add(string key, string caption) { var c = new UltraGridColumn(key) { IsUnbound = true }; c.Header.Caption = caption; AddColumn(c); band.layout?.LayoutChanged(); return c; }
        public UltraGridColumn Add() => Add("Column" + items.Count);
        public void AddRange(object[] columns) { foreach (var o in columns) if (o is UltraGridColumn c) AddColumn(c); }
        public override void Remove(UltraGridColumn item) { base.Remove(item); band.layout?.LayoutChanged(); }
        public bool Exists(UltraGridColumn c) => items.Contains(c);
        public new ColumnEnumerator GetEnumerator() => new ColumnEnumerator(items.GetEnumerator());
        public void ClearUnbound() { items.RemoveAll(c => c.IsUnbound); band.layout?.LayoutChanged(); }
        internal void Reindex() { for (int i = 0; i < items.Count; i++) items[i].Index = i; }
        internal List<UltraGridColumn> List => items;
    }

    public class SortedColumnsCollection : IEnumerable<UltraGridColumn>
    {
        readonly UltraGridBand band;
        readonly List<UltraGridColumn> list = new List<UltraGridColumn>();
        internal SortedColumnsCollection(UltraGridBand band) { this.band = band; }
        public int Count => list.Count;
        public UltraGridColumn this[int i] => list[i];
        public UltraGridColumn this[string key] => list.Find(c => string.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase));
        internal void Put(UltraGridColumn c) { if (!list.Contains(c)) list.Add(c); }
        internal void Drop(UltraGridColumn c) { list.Remove(c); }
        public int Add(UltraGridColumn column, bool descending) { return Add(column, descending, false); }
        /// <summary>
        /// The groupBy argument is ignored, so the column is only sorted and never becomes a
        /// group-by column. In Infragistics, passing true also groups the rows by that column.
        /// </summary>
        public int Add(UltraGridColumn column, bool descending, bool groupBy) { column.SetSort(descending ? SortIndicator.Descending : SortIndicator.Ascending, false); Put(column); band.SortChanged(); return list.IndexOf(column); }
        public int Add(string key, bool descending) => Add(band.Columns[key], descending);
        public void Clear() { foreach (var c in list.ToArray()) c.SetSort(SortIndicator.None, false); list.Clear(); band.SortChanged(); }
        public void Remove(UltraGridColumn c) { c.SetSort(SortIndicator.None, false); list.Remove(c); band.SortChanged(); }
        public void RefreshSort(bool regroup) => band.SortChanged();
        public bool Exists(string key) => this[key] != null;
        public IEnumerator<UltraGridColumn> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    /// <summary>Summaries of a band (Sum...); the values are computed over the band's rows.</summary>
    public class SummarySettings
    {
        internal UltraGridBand band;
        public string Key { get; set; }
        public SummaryType SummaryType { get; set; }
        public UltraGridColumn SourceColumn { get; set; }
        public string Formula { get; set; }
        public string DisplayFormat { get; set; }
        public SummaryPosition SummaryPosition { get; set; }
        public UltraGridColumn SummaryPositionColumn { get; set; }
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public int SummaryDisplayArea { get; set; }
        public bool Hidden { get; set; }
        public object Value => band?.layout?.grid?.ComputeSummary(this);
    }
    public class SummarySettingsCollection : KeyedList<SummarySettings>
    {
        readonly UltraGridBand band;
        internal SummarySettingsCollection(UltraGridBand band) : base(s => s.Key) { this.band = band; }
        public SummarySettings Add(string key, SummaryType type, UltraGridColumn source) { var s = new SummarySettings { band = band, Key = key, SummaryType = type, SourceColumn = source }; AddItem(s); return s; }
        public SummarySettings Add(SummaryType type, UltraGridColumn source) => Add(source?.Key, type, source);
        public SummarySettings Add(string key, SummaryType type, UltraGridColumn source, SummaryPosition position) { var s = Add(key, type, source); s.SummaryPosition = position; return s; }
        public SummarySettings Add(string key, string formula, SummaryPosition position, UltraGridColumn positionColumn) { var s = Add(key, SummaryType.Formula, null); s.Formula = formula; s.SummaryPosition = position; s.SummaryPositionColumn = positionColumn; return s; }
        public SummarySettings Add(string key, SummaryType type, string formula, UltraGridColumn source, SummaryPosition position, UltraGridColumn positionColumn) { var s = Add(key, type, source); s.Formula = formula; s.SummaryPosition = position; s.SummaryPositionColumn = positionColumn; return s; }
    }

    /// <summary>Column header (caption, position, tool tip).</summary>
    /// <summary>Base of the headers (the stand-in has column headers only).</summary>
    public abstract class HeaderBase { public abstract string Caption { get; set; } }
    public class ColumnHeader : HeaderBase
    {
        internal UltraGridColumn column;
        string caption;
        int visiblePosition = -1;
        public UltraGridColumn Column => column;
        public override string Caption { get => caption ?? column?.Key; set { caption = value; column?.Changed(); } }
        public int VisiblePosition { get => visiblePosition; set { visiblePosition = value; column?.Changed(); } }
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public string ToolTipText { get; set; }
        public object Editor { get; set; }
        public bool Enabled { get; set; } = true;
        public bool Fixed { get; set; }
        public bool Selected { get; set; }
        public UltraGridBand Band => column?.Band;
        public DefaultableBoolean FixedHeaderIndicator { get; set; }
        public bool Hidden { get => column != null && column.Hidden; set { if (column != null) column.Hidden = value; } }
        /// <summary>
        /// Fixed at 20 in this stub, whatever the header lines, font or style. Infragistics reports
        /// the height the header is laid out with.
        /// </summary>
        public int Height => 20;
        public int Width => column?.Width ?? 0;
        public string Key => column?.Key;
    }

    public class RowLayoutColumnInfo
    {
        public int OriginX { get; set; } public int OriginY { get; set; } public int SpanX { get; set; } public int SpanY { get; set; }
        public object ParentGroup { get; set; } public Size PreferredCellSize { get; set; } public Size PreferredLabelSize { get; set; } public LabelPosition LabelPosition { get; set; }
    }

    /// <summary>A column of a band: bound to a property of the list items, or unbound.</summary>
    public class UltraGridColumn
    {
        internal UltraGridBand band;
        bool hidden; int width; Activation activation; ColumnStyle style; object valueList; string format; SortIndicator sortIndicator;
        Appearance cellAppearance; CellClickAction cellClickAction;
        public UltraGridColumn() : this("Column") { }
        public UltraGridColumn(string key) { Key = key; Header = new ColumnHeader { column = this }; }
        public UltraGridColumn(string key, int index) : this(key) { }
        public UltraGridColumn(string key, int index, object valueList, int sortPriority, SortIndicator sortIndicator, bool hidden) : this(key)
        { this.valueList = valueList; this.sortIndicator = sortIndicator; this.hidden = hidden; }
        internal void Changed() => band?.layout?.LayoutChanged();
        public string Key { get; set; }
        public int Index { get; internal set; }
        public UltraGridBand Band => band;
        public ColumnHeader Header { get; }
        public PropertyDescriptor PropertyDescriptor { get; internal set; }
        public bool IsBound => PropertyDescriptor != null;
        internal bool IsUnbound, FromData;
        /// <summary>
        /// Always false in this stub. In Infragistics, it is true for a column that holds child
        /// rows.
        /// </summary>
        public bool IsChaptered => false;
        Type dataType;
        public Type DataType { get => dataType ?? PropertyDescriptor?.PropertyType ?? typeof(string); set => dataType = value; }
        public bool Hidden { get => hidden; set { hidden = value; Changed(); } }
        public int Width { get => width; set { width = value; Changed(); } }
        public int MinWidth { get; set; }
        public int MaxWidth { get; set; }
        public bool LockedWidth { get; set; }
        public Activation CellActivation { get => activation; set { activation = value; Changed(); } }
        public CellClickAction CellClickAction { get => cellClickAction; set { cellClickAction = value; Changed(); } }
        public ColumnStyle Style { get => style; set { style = value; Changed(); } }
        /// <summary>A ValueList or an UltraDropDown whose items give the cell texts.</summary>
        public object ValueList { get => valueList; set { valueList = value; Changed(); } }
        public string Format { get => format; set { format = value; Changed(); } }
        public string MaskInput { get; set; }
        public Nullable Nullable { get; set; }
        public object DefaultCellValue { get; set; }
        public string NullText { get; set; }
        public CharacterCasing CharacterCasing { get; set; }
        public Appearance CellAppearance { get => cellAppearance ?? (cellAppearance = new Appearance()); set { cellAppearance = value; Changed(); } }
        internal Appearance CellAppearanceIfAny => cellAppearance;
        public Appearance CellButtonAppearance { get => _CellButtonAppearance ?? (_CellButtonAppearance = new Appearance()); set => _CellButtonAppearance = value; } Appearance _CellButtonAppearance;
        public Appearance MergedCellAppearance { get => _MergedCellAppearance ?? (_MergedCellAppearance = new Appearance()); set => _MergedCellAppearance = value; } Appearance _MergedCellAppearance;
        public ButtonDisplayStyle ButtonDisplayStyle { get; set; }
        public ColumnAutoSizeMode AutoSizeMode { get; set; }
        public AutoCompleteMode AutoCompleteMode { get; set; }
        public MergedCellStyle MergedCellStyle { get; set; }
        public ExcludeFromColumnChooser ExcludeFromColumnChooser { get; set; }
        public DefaultableBoolean AllowRowFiltering { get; set; }
        public DefaultableBoolean AllowGroupBy { get; set; }
        public DefaultableBoolean CellMultiLine { get; set; }
        public DefaultableBoolean AllowRowSummaries { get; set; }
        public FilterOperandStyle FilterOperandStyle { get; set; }
        public FilterOperatorLocation FilterOperatorLocation { get; set; }
        public FilterOperatorDefaultValue FilterOperatorDefaultValue { get; set; }
        public FilterOperatorDropDownItems FilterOperatorDropDownItems { get; set; }
        public FilterEvaluationTrigger FilterEvaluationTrigger { get; set; }
        public RowLayoutColumnInfo RowLayoutColumnInfo { get; } = new RowLayoutColumnInfo();
        public object Editor { get; set; }
        public object EditorComponent { get; set; }
        public object EditorControl { get => EditorComponent; set => EditorComponent = value; }
        public bool TabStop { get; set; } = true;
        public bool AutoEdit { get; set; }
        public int FieldLen { get; set; }
        public object Tag { get; set; }
        public InvalidValueBehavior InvalidValueBehavior { get; set; }
        public string Formula { get; set; }
        public DefaultableBoolean SupportDataErrorInfo { get; set; }
        public CellDisplayStyle CellDisplayStyle { get; set; }
        public bool IsVisibleInLayout => !hidden;
        public bool IsReadOnly => activation != Activation.AllowEdit || (PropertyDescriptor != null && PropertyDescriptor.IsReadOnly);
        public int Level { get; set; }
        public SortIndicator SortIndicator { get => sortIndicator; set => SetSort(value, true); }
        internal void SetSort(SortIndicator value, bool apply)
        {
            sortIndicator = value;
            if (band == null) return;
            if (value == SortIndicator.Ascending || value == SortIndicator.Descending) band.SortedColumns.Put(this); else band.SortedColumns.Drop(this);
            if (apply) band.SortChanged();
        }
        public void PerformAutoResize() => band?.layout?.grid?.AutoResizeColumns();
        /// <summary>
        /// The type argument is ignored. CalculateAutoResizeWidth measures nothing and returns the
        /// column's current width, whereas Infragistics computes the width the header and cell
        /// contents need.
        /// </summary>
        public void PerformAutoResize(PerformAutoSizeType type) => PerformAutoResize();
        public int CalculateAutoResizeWidth(PerformAutoSizeType type, bool includeHeader) => width;
        /// <summary>Text shown for a value: the value list's text, else the formatted value.</summary>
        public string GetText(object value)
        {
            if (valueList is IValueList vl) return vl.GetText(value);
            if (value == null || value is DBNull) return NullText ?? "";
            if (!string.IsNullOrEmpty(format) && value is IFormattable f) return f.ToString(format, CultureInfo.CurrentCulture);
            return Convert.ToString(value, CultureInfo.CurrentCulture);
        }
        public override string ToString() => Key;
    }

    public class CellEnumerator : IEnumerator<UltraGridCell>
    {
        readonly IEnumerator<UltraGridCell> inner;
        internal CellEnumerator(IEnumerator<UltraGridCell> inner) { this.inner = inner; }
        public UltraGridCell Current => inner.Current; object IEnumerator.Current => inner.Current;
        public bool MoveNext() => inner.MoveNext(); public void Reset() => inner.Reset(); public void Dispose() { }
    }

    /// <summary>The cells of a row, by column key, index or column.</summary>
    public class CellsCollection : IEnumerable<UltraGridCell>
    {
        readonly UltraGridRow row;
        readonly Dictionary<UltraGridColumn, UltraGridCell> cells = new Dictionary<UltraGridColumn, UltraGridCell>();
        internal CellsCollection(UltraGridRow row) { this.row = row; }
        public UltraGridCell this[UltraGridColumn column] { get { if (!cells.TryGetValue(column, out var c)) { c = new UltraGridCell(row, column); cells[column] = c; } return c; } }
        public UltraGridCell this[string key] => this[row.Band.Columns[key]];
        public UltraGridCell this[int index] => this[row.Band.Columns[index]];
        public int Count => row.Band.Columns.Count;
        public bool Exists(string key) => row.Band.Columns.Exists(key);
        public CellEnumerator GetEnumerator() { var l = new List<UltraGridCell>(); foreach (var c in row.Band.Columns) l.Add(this[c]); return new CellEnumerator(l.GetEnumerator()); }
        IEnumerator<UltraGridCell> IEnumerable<UltraGridCell>.GetEnumerator() => GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
        internal bool TryGet(UltraGridColumn column, out UltraGridCell cell) => cells.TryGetValue(column, out cell);
    }

    /// <summary>A cell: reads and writes the bound item's property (or the row's unbound value).</summary>
    public class UltraGridCell
    {
        Appearance appearance;
        internal UltraGridCell(UltraGridRow row, UltraGridColumn column) { Row = row; Column = column; }
        public UltraGridRow Row { get; }
        public UltraGridColumn Column { get; }
        public UltraGridBand Band => Column.Band;
        public object Tag { get; set; }
        public Appearance Appearance { get => appearance ?? (appearance = new Appearance()); set { appearance = value; Row.Grid?.InvalidateRow(Row); } }
        internal Appearance AppearanceIfAny => appearance;
        public Appearance ButtonAppearance { get => _ButtonAppearance ?? (_ButtonAppearance = new Appearance()); set => _ButtonAppearance = value; } Appearance _ButtonAppearance;
        public Appearance SelectedAppearance { get => _SelectedAppearance ?? (_SelectedAppearance = new Appearance()); set => _SelectedAppearance = value; } Appearance _SelectedAppearance;
        public Activation Activation { get => activation ?? Activation.AllowEdit; set { activation = value; } }
        internal Activation? activation;
        public object ValueListResolved => Column.ValueList;
        public object ValueList { get => valueList ?? Column.ValueList; set { valueList = value; } }
        internal object valueList;
        public ColumnStyle Style { get; set; }
        public ColumnStyle StyleResolved => Style != ColumnStyle.Default ? Style : Column.Style;
        /// <summary>The cell's editor: its Value is the value being typed while the cell is edited.</summary>
        public CellEditor EditorResolved => new CellEditor(this);
        public object Editor { get; set; }
        public object EditorComponent { get; set; }
        public string ToolTipText { get; set; }
        public bool IsDataCell => true;
        public bool IsFilterRowCell => false;
        public bool IsInEditMode => Row.Grid != null && Row.Grid.IsCellInEditMode(this);
        public bool Activated => IsActiveCell;
        public bool IsActiveCell => Row.Grid != null && Row.Grid.ActiveCellInternal == this;
        public bool DataChanged { get; internal set; }
        public object OriginalValue { get; internal set; }
        public bool Selected { get => Row.Grid != null && Row.Grid.IsCellSelected(this); set => Row.Grid?.SelectCell(this, value); }
        bool cellHidden;
        public bool Hidden { get => cellHidden || Column.Hidden || Row.Hidden; set => cellHidden = value; }
        public Activation ActivationResolved => Row.Grid?.ResolveActivation(this) ?? Activation;
        public bool CanEnterEditMode => ActivationResolved == Activation.AllowEdit;
        public int SelStart { get; set; }
        public int SelLength { get; set; }
        /// <summary>
        /// Reading SelText gives the whole text, not the selected part, and setting it does
        /// nothing. SelStart and SelLength are only stored, and SelectAll has an empty body. In
        /// Infragistics, these act on the editor's selection while the cell is in edit mode.
        /// </summary>
        public string SelText { get => Text; set { } }
        public object Value { get => Row.GetCellValue(Column); set => Row.SetCellValue(Column, value, true); }
        public string Text { get => Row.Grid?.GetCellEditText(this) ?? Column.GetText(Value); }
        /// <summary>
        /// The mask mode is ignored, and the plain cell text is returned whatever the mode.
        /// Infragistics includes or leaves out literals and prompt characters as the mode asks.
        /// </summary>
        public string GetText(MaskMode mode) => Text;
        public void Activate() => Row.Grid?.ActivateCell(this);
        public void Refresh() => Row.Grid?.InvalidateRow(Row);
        /// <summary>
        /// Empty in this stub, so the cell's value is not reverted. In Infragistics, this cancels
        /// the pending change and restores the cell's original value.
        /// </summary>
        public void CancelUpdate() { }
        public void SetValue(object value, bool storeInUndo) => Value = value;
        public void SelectAll() { }
        public bool DroppedDown { get; set; }
        /// <summary>
        /// Gives the grid's root element rather than an element for this cell. Infragistics returns
        /// the cell's own element, or null when the cell is not in view.
        /// </summary>
        public UIElement GetUIElement() => Row.Grid?.GridUIElement;
        public UIElement GetUIElement(bool verifyElements) => GetUIElement();
        public override string ToString() => Text;
    }
    public enum MaskMode { Raw, IncludeLiterals, IncludePromptChars, IncludeBoth }
    /// <summary>The editor of a cell.</summary>
    public class CellEditor
    {
        readonly UltraGridCell cell;
        internal CellEditor(UltraGridCell cell) { this.cell = cell; }
        public object Value => cell.Row.Grid?.GetCellEditValue(cell) ?? cell.Value;
        public string CurrentEditText => cell.Text;
        public bool IsInEditMode => cell.IsInEditMode;
        public IEditorDataFilter DataFilter { get; set; }
    }

    public class ChildBandsCollection : IEnumerable<UltraGridChildBand>
    {
        readonly List<UltraGridChildBand> list = new List<UltraGridChildBand>();
        public int Count => list.Count;
        public UltraGridChildBand this[int i] => list[i];
        public UltraGridChildBand this[string key] => list.Find(b => b.Key == key);
        public UltraGridChildBand this[UltraGridBand band] => list.Find(b => b.Band == band);
        internal void Add(UltraGridChildBand b) => list.Add(b);
        public IEnumerator<UltraGridChildBand> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }
    public class UltraGridChildBand
    {
        public string Key => Band?.Key;
        public UltraGridBand Band { get; internal set; }
        public RowsCollection Rows { get; internal set; }
    }

    /// <summary>A row: the bound list item (ListObject) with its cells.</summary>
    public class UltraGridRow
    {
        internal readonly UltraGridBase grid;
        readonly Dictionary<UltraGridColumn, object> unbound = new Dictionary<UltraGridColumn, object>();
        Appearance appearance;
        bool hidden;
        internal UltraGridRow(UltraGridBase grid, UltraGridBand band, object listObject) { this.grid = grid; Band = band; ListObject = listObject; Cells = new CellsCollection(this); }
        internal UltraGridBase Grid => grid;
        public UltraGridBand Band { get; }
        public object ListObject { get; internal set; }
        public CellsCollection Cells { get; }
        public int Index => grid?.IndexOfRow(this) ?? -1;
        /// <summary>
        /// ListIndex and VisibleIndex return Index unchanged. In Infragistics, VisibleIndex counts
        /// only visible rows, and ListIndex is the item's position in the bound list, which can
        /// differ from Index after sorting.
        /// </summary>
        public int ListIndex => Index;
        public int VisibleIndex => Index;
        public object Tag { get; set; }
        public string Description { get; set; }
        public string ToolTipText { get; set; }
        public Appearance Appearance { get => appearance ?? (appearance = new Appearance()); set { appearance = value; grid?.InvalidateRow(this); } }
        internal Appearance AppearanceIfAny => appearance;
        public Appearance CellAppearance { get => Appearance; set => Appearance = value; }
        public Appearance RowSelectorAppearance { get => _RowSelectorAppearance ?? (_RowSelectorAppearance = new Appearance()); set => _RowSelectorAppearance = value; } Appearance _RowSelectorAppearance;
        public Appearance PreviewAppearance { get => _PreviewAppearance ?? (_PreviewAppearance = new Appearance()); set => _PreviewAppearance = value; } Appearance _PreviewAppearance;
        Activation? activation;
        public Activation Activation { get => activation ?? Activation.AllowEdit; set { activation = value; } }
        internal bool HasActivation => activation.HasValue;
        public bool Hidden { get => hidden; set { hidden = value; grid?.ShowRowHidden(this); } }
        public bool HiddenResolved => hidden || IsFilteredOut;
        internal bool filteredOut;
        public bool IsFilteredOut => filteredOut;
        public bool Selected { get => grid != null && grid.IsRowSelected(this); set => grid?.SelectRow(this, value); }
        public bool IsActiveRow => grid != null && grid.ActiveRowInternal == this;
        public bool IsAddRow => grid != null && grid.IsAddRow(this);
        /// <summary>
        /// These flags are fixed in this stub: a row is always a data row, and never a
        /// template-add, group-by, filter or summary row. In Infragistics, they depend on the kind
        /// of row.
        /// </summary>
        public bool IsTemplateAddRow => false;
        public bool IsUnmodifiedTemplateAddRow => false;
        public bool IsDataRow => true;
        public bool IsGroupByRow => false;
        public bool IsFilterRow => false;
        public bool IsSummaryRow => false;
        public bool IsDeleted => ListObject is DataRowView v ? v.Row.RowState == DataRowState.Deleted || v.Row.RowState == DataRowState.Detached && !IsAddRow : false;
        public bool DataChanged { get; internal set; }
        public bool Expanded { get; set; }
        public bool HasChild() => ChildBands.Count > 0;
        /// <summary>
        /// The excludeHidden argument is ignored, so hidden child bands still count. Infragistics
        /// skips them when the argument is true.
        /// </summary>
        public bool HasChild(bool excludeHidden) => HasChild();
        public bool HasParent() => ParentRow != null;
        public UltraGridRow ParentRow { get; internal set; }
        public ChildBandsCollection ChildBands => grid?.GetChildBands(this) ?? new ChildBandsCollection();
        public UltraGridRow GetChild(ChildRow which) { var cb = ChildBands; return cb.Count > 0 && cb[0].Rows.Count > 0 ? (which == ChildRow.Last ? cb[0].Rows[cb[0].Rows.Count - 1] : cb[0].Rows[0]) : null; }
        public int Height { get; set; } = 20;
        public bool Fixed { get; set; }
        public RowsCollection ParentCollection => grid?.Rows;
        public object GetCellValue(string key) => GetCellValue(Band.Columns[key]);
        public object GetCellValue(UltraGridColumn column)
        {
            if (column.PropertyDescriptor != null && ListObject != null)
            {
                try { var v = column.PropertyDescriptor.GetValue(ListObject); return v; }
                catch (Exception) { return DBNull.Value; }
            }
            return unbound.TryGetValue(column, out var u) ? u : column.DefaultCellValue;
        }
        public string GetCellText(UltraGridColumn column) => column.GetText(GetCellValue(column));
        internal bool SetCellValue(UltraGridColumn column, object value, bool fireEvents)
        {
            var cell = Cells[column];
            if (fireEvents && grid != null && !grid.FireBeforeCellUpdate(cell, value)) return false;
            object old = GetCellValue(column);
            if (column.PropertyDescriptor != null && ListObject != null)
            {
                object v = value;
                if (ListObject is DataRowView)
                {
                    if (v == null || (v is string s0 && s0.Length == 0 && column.DataType != typeof(string))) v = DBNull.Value;
                }
                else if (v is DBNull) v = null;
                if (v != null && !(v is DBNull) && column.DataType != typeof(object))
                {
                    Type t = System.Nullable.GetUnderlyingType(column.DataType) ?? column.DataType;
                    if (!t.IsInstanceOfType(v) && v is IConvertible) { try { v = Convert.ChangeType(v, t, CultureInfo.CurrentCulture); } catch (Exception) { } }
                }
                column.PropertyDescriptor.SetValue(ListObject, v);
                // a value of a row being added stays in that add row until Update (or leaving it) commits it
                if (ListObject is DataRowView drv && drv.IsEdit && !drv.IsNew) { try { drv.EndEdit(); } catch (Exception) { } }
            }
            else unbound[column] = value;
            if (!cell.DataChanged) { cell.OriginalValue = old; }
            cell.DataChanged = true; DataChanged = true;
            grid?.InvalidateRow(this);
            if (fireEvents) grid?.FireAfterCellUpdate(cell);
            return true;
        }
        internal void SetUnbound(UltraGridColumn column, object value) { unbound[column] = value; }
        /// <summary>Deletes the row from the bound list (asks first when displayPrompt is True).</summary>
        public bool Delete() => Delete(true);
        public bool Delete(bool displayPrompt) => grid != null && grid.DeleteRows(new[] { this }, displayPrompt);
        /// <summary>Commits the row's edits; a row that had changes raises AfterRowUpdate.</summary>
        public bool Update() { if (ListObject is IEditableObject e) { try { e.EndEdit(); } catch (Exception) { return false; } } grid?.EndCurrentEdit(); bool changed = DataChanged; DataChanged = false; if (changed) grid?.FireAfterRowUpdate(this); return true; }
        public void CancelUpdate() { if (ListObject is IEditableObject e) e.CancelEdit(); DataChanged = false; grid?.InvalidateRow(this); }
        public void Refresh() => grid?.InvalidateRow(this);
        public void Refresh(RefreshRow action) { if (action == RefreshRow.FireInitializeRow || action == RefreshRow.ReloadData) grid?.FireInitializeRow(this, true); grid?.InvalidateRow(this); }
        public bool Activate() { if (grid == null) return false; grid.ActiveRowInternal = this; return true; }
        public void RefreshSortPosition() => grid?.ApplySort();
        /// <summary>
        /// Only this row's Expanded flag is set or cleared here. In Infragistics, ExpandAll and
        /// CollapseAll also expand or collapse every descendant row.
        /// </summary>
        public void ExpandAll() { Expanded = true; }
        public void CollapseAll() { Expanded = false; }
        public void Select() => Selected = true;
        public UltraGridRow GetSibling(SiblingRow which) => grid?.GetSibling(this, which);
        public UIElement GetUIElement() => grid?.GridUIElement;
        public override string ToString() => ListObject?.ToString() ?? base.ToString();
    }
    public enum ChildRow { First, Last }
    public enum SiblingRow { First, Last, Next, Previous }

    public class UltraGridGroupByRow : UltraGridRow
    {
        internal UltraGridGroupByRow(UltraGridBase grid, UltraGridBand band) : base(grid, band, null) { }
        public object Value { get; internal set; }
        public UltraGridColumn Column { get; internal set; }
        public RowsCollection Rows { get; internal set; }
    }

    public class RowEnumerator : IEnumerator<UltraGridRow>
    {
        readonly IEnumerator<UltraGridRow> inner;
        internal RowEnumerator(IEnumerator<UltraGridRow> inner) { this.inner = inner; }
        public UltraGridRow Current => inner.Current; object IEnumerator.Current => inner.Current;
        public bool MoveNext() => inner.MoveNext(); public void Reset() => inner.Reset(); public void Dispose() { }
    }

    /// <summary>Column filters of a band or rows collection (conditions on cell values; rows not matching are hidden).</summary>
    public class FilterCondition
    {
        public FilterCondition() { }
        public FilterCondition(FilterComparisionOperator op, object value) { ComparisionOperator = op; CompareValue = value; }
        public FilterCondition(UltraGridColumn column, FilterComparisionOperator op, object value) : this(op, value) { Column = column; }
        public FilterComparisionOperator ComparisionOperator { get; set; }
        public object CompareValue { get; set; }
        public UltraGridColumn Column { get; set; }
        public bool MeetsCriteria(UltraGridRow row)
        {
            object v = row.GetCellValue(Column);
            string a = v == null || v is DBNull ? "" : Convert.ToString(v, CultureInfo.CurrentCulture);
            string b = CompareValue == null || CompareValue is DBNull ? "" : Convert.ToString(CompareValue, CultureInfo.CurrentCulture);
            int cmp;
            if (double.TryParse(a, NumberStyles.Float, CultureInfo.CurrentCulture, out double da) && double.TryParse(b, NumberStyles.Float, CultureInfo.CurrentCulture, out double db)) cmp = da.CompareTo(db);
            else cmp = string.Compare(a, b, StringComparison.CurrentCultureIgnoreCase);
            switch (ComparisionOperator)
            {
                case FilterComparisionOperator.Equals: return cmp == 0;
                case FilterComparisionOperator.NotEquals: return cmp != 0;
                case FilterComparisionOperator.LessThan: return cmp < 0;
                case FilterComparisionOperator.LessThanOrEqualTo: return cmp <= 0;
                case FilterComparisionOperator.GreaterThan: return cmp > 0;
                case FilterComparisionOperator.GreaterThanOrEqualTo: return cmp >= 0;
                case FilterComparisionOperator.StartsWith: return a.StartsWith(b, StringComparison.CurrentCultureIgnoreCase);
                case FilterComparisionOperator.DoesNotStartWith: return !a.StartsWith(b, StringComparison.CurrentCultureIgnoreCase);
                case FilterComparisionOperator.EndsWith: return a.EndsWith(b, StringComparison.CurrentCultureIgnoreCase);
                case FilterComparisionOperator.DoesNotEndWith: return !a.EndsWith(b, StringComparison.CurrentCultureIgnoreCase);
                case FilterComparisionOperator.Contains: return a.IndexOf(b, StringComparison.CurrentCultureIgnoreCase) >= 0;
                case FilterComparisionOperator.DoesNotContain: return a.IndexOf(b, StringComparison.CurrentCultureIgnoreCase) < 0;
                case FilterComparisionOperator.Like: return Microsoft.VisualBasic.CompilerServices.LikeOperator.LikeString(a, b, Microsoft.VisualBasic.CompareMethod.Text);
                case FilterComparisionOperator.NotLike: return !Microsoft.VisualBasic.CompilerServices.LikeOperator.LikeString(a, b, Microsoft.VisualBasic.CompareMethod.Text);
                case FilterComparisionOperator.Match: return System.Text.RegularExpressions.Regex.IsMatch(a, b);
                case FilterComparisionOperator.DoesNotMatch: return !System.Text.RegularExpressions.Regex.IsMatch(a, b);
                default: return true;
            }
        }
    }
    public class FilterConditionsCollection : List<FilterCondition>
    {
        internal ColumnFilter owner;
        public FilterCondition Add(FilterComparisionOperator op, object value) { var f = new FilterCondition(owner?.Column, op, value); Add(f); owner?.Changed(); return f; }
        public new void Clear() { base.Clear(); owner?.Changed(); }
    }
    public class ColumnFilter
    {
        internal ColumnFiltersCollection owner;
        public ColumnFilter() { FilterConditions = new FilterConditionsCollection { owner = this }; }
        public UltraGridColumn Column { get; internal set; }
        public FilterConditionsCollection FilterConditions { get; }
        public FilterLogicalOperator LogicalOperator { get; set; }
        public void ClearFilterConditions() { FilterConditions.Clear(); }
        internal void Changed() => owner?.Changed?.Invoke();
        public bool MeetsCriteria(UltraGridRow row)
        {
            if (FilterConditions.Count == 0) return true;
            foreach (var c in FilterConditions) { c.Column = c.Column ?? Column; bool m = c.MeetsCriteria(row); if (LogicalOperator == FilterLogicalOperator.Or && m) return true; if (LogicalOperator == FilterLogicalOperator.And && !m) return false; }
            return LogicalOperator == FilterLogicalOperator.And;
        }
    }
    public class ColumnFiltersCollection : IEnumerable<ColumnFilter>
    {
        readonly Dictionary<string, ColumnFilter> filters = new Dictionary<string, ColumnFilter>(StringComparer.OrdinalIgnoreCase);
        internal Action Changed;
        internal UltraGridBand band;
        public ColumnFilter this[string key] { get { if (!filters.TryGetValue(key, out var f)) { f = new ColumnFilter { owner = this, Column = band?.Columns.Find(key) }; filters[key] = f; } return f; } }
        public ColumnFilter this[UltraGridColumn column] { get { var f = this[column.Key]; f.Column = column; return f; } }
        public int Count => filters.Count;
        public FilterLogicalOperator LogicalOperator { get; set; }
        public void ClearAllFilters() { foreach (var f in filters.Values) f.FilterConditions.Clear(); Changed?.Invoke(); }
        public bool MeetsCriteria(UltraGridRow row) { foreach (var f in filters.Values) { if (f.Column == null) f.Column = row.Band.Columns.Find(f.FilterConditions.Count > 0 ? f.FilterConditions[0].Column?.Key : null); if (f.Column != null && !f.MeetsCriteria(row)) return false; } return true; }
        public IEnumerator<ColumnFilter> GetEnumerator() => filters.Values.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => filters.Values.GetEnumerator();
    }

    /// <summary>The rows of a band (the bound list's items, in the list's order).</summary>
    public class RowsCollection : IEnumerable<UltraGridRow>
    {
        readonly UltraGridBase grid;
        readonly Func<IList> list;
        readonly UltraGridBand band;
        internal RowsCollection(UltraGridBase grid, UltraGridBand band, Func<IList> list) { this.grid = grid; this.band = band; this.list = list; ColumnFilters = new ColumnFiltersCollection { band = band, Changed = () => grid?.ApplyFilters() }; }
        public UltraGridBand Band => band;
        public int Count { get { var l = list(); return l == null ? 0 : l.Count; } }
        public UltraGridRow this[int index] { get { var l = list(); if (l == null || index < 0 || index >= l.Count) throw new ArgumentOutOfRangeException(nameof(index)); return grid.RowFor(band, l[index]); } }
        public UltraGridRow GetRowWithListIndex(int listIndex) => listIndex >= 0 && listIndex < Count ? this[listIndex] : null;
        /// <summary>
        /// The index is used as a list index, so hidden and filtered-out rows are not skipped. In
        /// Infragistics, the index counts visible rows only.
        /// </summary>
        public UltraGridRow GetRowAtVisibleIndex(int index) => GetRowWithListIndex(index);
        public UltraGridRow[] All { get { var r = new UltraGridRow[Count]; for (int i = 0; i < r.Length; i++) r[i] = this[i]; return r; } }
        public UltraGridRow[] GetAllNonGroupByRows() => All;
        public UltraGridRow[] GetFilteredInNonGroupByRows() { var l = new List<UltraGridRow>(); foreach (var r in this) if (!r.IsFilteredOut) l.Add(r); return l.ToArray(); }
        public UltraGridRow[] GetFilteredOutNonGroupByRows() { var l = new List<UltraGridRow>(); foreach (var r in this) if (r.IsFilteredOut) l.Add(r); return l.ToArray(); }
        /// <summary>
        /// The row type and both bands are ignored, and only this collection's own rows are
        /// returned. Infragistics enumerates rows of the given type across the band range.
        /// </summary>
        public IEnumerable<UltraGridRow> GetRowEnumerator(GridRowType rowType, UltraGridBand b, UltraGridBand lowest) => All;
        public int FilteredInRowCount { get { int n = 0; foreach (var r in this) if (!r.IsFilteredOut) n++; return n; } }
        public int VisibleRowCount { get { int n = 0; foreach (var r in this) if (!r.HiddenResolved) n++; return n; } }
        public int FilteredInNonGroupByRowCount => FilteredInRowCount;
        public ColumnFiltersCollection ColumnFilters { get; }
        public bool Contains(UltraGridRow row) { var l = list(); return l != null && row != null && l.Contains(row.ListObject); }
        public int IndexOf(UltraGridRow row) { var l = list(); return l == null || row == null ? -1 : l.IndexOf(row.ListObject); }
        /// <summary>
        /// FilterRow, TemplateAddRow and ParentRow are always null in this stub, and IsGroupByRows
        /// is always false, whatever the grid settings.
        /// </summary>
        public UltraGridRow FilterRow => null;
        public UltraGridRow TemplateAddRow => null;
        public bool IsGroupByRows => false;
        public UltraGridRow ParentRow => null;
        public void Refresh(RefreshRow action) => grid?.RefreshRows(action);
        /// <summary>
        /// The recursive flag is ignored. ExpandAll and CollapseAll below have empty bodies, so no
        /// rows are expanded or collapsed, unlike Infragistics.
        /// </summary>
        public void Refresh(RefreshRow action, bool recursive) => Refresh(action);
        public void ExpandAll(bool recursive) { }
        public void CollapseAll(bool recursive) { }
        public UltraGridRow GetRowWithListObject(object o) { var l = list(); return l != null && l.Contains(o) ? grid.RowFor(band, o) : null; }
        public RowEnumerator GetEnumerator() => new RowEnumerator(((IEnumerable<UltraGridRow>)All).GetEnumerator());
        IEnumerator<UltraGridRow> IEnumerable<UltraGridRow>.GetEnumerator() => GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }
    public enum GridRowType { DataRow, GroupByRow }

    public class SelectedRowsCollection : IEnumerable<UltraGridRow>
    {
        readonly UltraGridBase grid;
        internal SelectedRowsCollection(UltraGridBase grid) { this.grid = grid; }
        List<UltraGridRow> L => grid.GetSelectedRows();
        public int Count => L.Count;
        public UltraGridRow this[int i] => L[i];
        public void Add(UltraGridRow row) => grid.SelectRow(row, true);
        public void AddRange(UltraGridRow[] rows) { foreach (var r in rows) Add(r); }
        public void Remove(UltraGridRow row) => grid.SelectRow(row, false);
        public void Clear() => grid.ClearSelectedRows();
        public bool Contains(UltraGridRow row) => L.Contains(row);
        public UltraGridRow[] All => L.ToArray();
        /// <summary>
        /// Empty in this stub, so the selected rows keep the order the grid gives them.
        /// Infragistics sorts them into the order they appear in the grid.
        /// </summary>
        public void Sort() { }
        public RowEnumerator GetEnumerator() => new RowEnumerator(L.GetEnumerator());
        IEnumerator<UltraGridRow> IEnumerable<UltraGridRow>.GetEnumerator() => L.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => L.GetEnumerator();
    }
    public class SelectedCellsCollection : IEnumerable<UltraGridCell>
    {
        readonly UltraGridBase grid;
        internal SelectedCellsCollection(UltraGridBase grid) { this.grid = grid; }
        List<UltraGridCell> L => grid.GetSelectedCells();
        public int Count => L.Count;
        public UltraGridCell this[int i] => L[i];
        public void Clear() => grid.ClearSelectedCells();
        public void Add(UltraGridCell cell) => grid.SelectCell(cell, true);
        public IEnumerator<UltraGridCell> GetEnumerator() => L.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => L.GetEnumerator();
    }
    public class SelectedColsCollection : List<ColumnHeader> { }

    /// <summary>What is selected in a grid (rows, cells, columns).</summary>
    public class Selected
    {
        internal Selected(UltraGridBase grid) { Rows = new SelectedRowsCollection(grid); Cells = new SelectedCellsCollection(grid); }
        public SelectedRowsCollection Rows { get; }
        public SelectedCellsCollection Cells { get; }
        public SelectedColsCollection Columns { get; } = new SelectedColsCollection();
    }

    // ----- event arguments -----
    public class InitializeLayoutEventArgs : EventArgs { public InitializeLayoutEventArgs(UltraGridLayout layout) { Layout = layout; } public UltraGridLayout Layout { get; } }
    public class InitializeRowEventArgs : EventArgs { public InitializeRowEventArgs(UltraGridRow row, bool reInitialize) { Row = row; ReInitialize = reInitialize; } public UltraGridRow Row { get; } public bool ReInitialize { get; } }
    public class CellEventArgs : EventArgs { public CellEventArgs(UltraGridCell cell) { Cell = cell; } public UltraGridCell Cell { get; } }
    public class CancelableCellEventArgs : CancelEventArgs { public CancelableCellEventArgs(UltraGridCell cell) { Cell = cell; } public UltraGridCell Cell { get; } }
    public class BeforeCellUpdateEventArgs : CancelableCellEventArgs { public BeforeCellUpdateEventArgs(UltraGridCell cell, object newValue) : base(cell) { NewValue = newValue; } public object NewValue { get; } }
    public class ClickCellEventArgs : CellEventArgs { public ClickCellEventArgs(UltraGridCell cell) : base(cell) { } }
    public class DoubleClickCellEventArgs : CellEventArgs { public DoubleClickCellEventArgs(UltraGridCell cell) : base(cell) { } }
    public class RowEventArgs : EventArgs { public RowEventArgs(UltraGridRow row) { Row = row; } public UltraGridRow Row { get; } }
    public class CancelableRowEventArgs : CancelEventArgs { public CancelableRowEventArgs(UltraGridRow row) { Row = row; } public UltraGridRow Row { get; } }
    public class DoubleClickRowEventArgs : RowEventArgs { public DoubleClickRowEventArgs(UltraGridRow row, RowArea area) : base(row) { RowArea = area; } public RowArea RowArea { get; } public bool Cancel { get; set; } }
    public class RowSelectedEventArgs : EventArgs { public RowSelectedEventArgs(UltraGridRow row) { Row = row; } public UltraGridRow Row { get; } }
    public class AfterSelectChangeEventArgs : EventArgs { public AfterSelectChangeEventArgs(Type type) { Type = type; } public Type Type { get; } }
    public class BeforeSelectChangeEventArgs : CancelEventArgs { public BeforeSelectChangeEventArgs(Type type, Selected newSelections) { Type = type; NewSelections = newSelections; } public Type Type { get; } public Selected NewSelections { get; } }
    public class BeforeRowsDeletedEventArgs : CancelEventArgs { public BeforeRowsDeletedEventArgs(UltraGridRow[] rows, bool displayPromptMsg) { Rows = rows; DisplayPromptMsg = displayPromptMsg; } public UltraGridRow[] Rows { get; } public bool DisplayPromptMsg { get; set; } }
    public class BeforeRowInsertEventArgs : CancelEventArgs { public BeforeRowInsertEventArgs(UltraGridBand band, UltraGridRow parentRow) { Band = band; ParentRow = parentRow; } public UltraGridBand Band { get; } public UltraGridRow ParentRow { get; } }
    public class BeforeExitEditModeEventArgs : Infragistics.Win.BeforeExitEditModeEventArgs { public BeforeExitEditModeEventArgs(bool forceExit, bool cancellingEditOperation) : base(forceExit, cancellingEditOperation) { } }
    public class DataErrorInfo { public DataErrorInfo(Exception e, object value, UltraGridRow row, UltraGridCell cell, DataErrorSource source, string text) { Exception = e; InvalidValue = value; Row = row; Cell = cell; Source = source; ErrorText = text; } public Exception Exception { get; } public object InvalidValue { get; } public UltraGridRow Row { get; } public UltraGridCell Cell { get; } public DataErrorSource Source { get; } public string ErrorText { get; set; } }
    public class MaskErrorInfo { public string InvalidText { get; set; } public int StartPosition { get; set; } public int StartPos => StartPosition; public bool CancelBeep { get; set; } }
    public class ErrorEventArgs : CancelEventArgs { public ErrorEventArgs(ErrorType type, string text, DataErrorInfo info) { ErrorType = type; ErrorText = text; DataErrorInfo = info; } public ErrorType ErrorType { get; } public string ErrorText { get; set; } public DataErrorInfo DataErrorInfo { get; } public MaskErrorInfo MaskErrorInfo { get; } = new MaskErrorInfo(); public Exception Exception => DataErrorInfo?.Exception; }
    public class CellDataErrorEventArgs : EventArgs { public CellDataErrorEventArgs(bool forceExit) { ForceExit = forceExit; } public bool ForceExit { get; } public bool RaiseErrorEvent { get; set; } = true; public bool RestoreOriginalValue { get; set; } = true; public bool StayInEditMode { get; set; } }
    public class AfterRowFilterChangedEventArgs : EventArgs { public AfterRowFilterChangedEventArgs(UltraGridColumn column, ColumnFilter filter) { Column = column; NewColumnFilter = filter; } public UltraGridColumn Column { get; } public ColumnFilter NewColumnFilter { get; } public RowsCollection Rows { get; internal set; } }
    public class BeforeRowFilterDropDownEventArgs : CancelEventArgs { public BeforeRowFilterDropDownEventArgs(UltraGridColumn column, ValueList list) { Column = column; ValueList = list; } public UltraGridColumn Column { get; } public ValueList ValueList { get; } public RowsCollection Rows { get; internal set; } }
    public class BeforeCustomRowFilterDialogEventArgs : CancelEventArgs { public BeforeCustomRowFilterDialogEventArgs(UltraGridColumn column) { Column = column; } public UltraGridColumn Column { get; } public object CustomRowFiltersDialog { get; internal set; } public RowsCollection Rows { get; internal set; } }
    public class BeforeColumnChooserDisplayedEventArgs : CancelEventArgs { public ColumnChooserDialog Dialog { get; } = new ColumnChooserDialog(); }
    public class BeforeSortChangeEventArgs : CancelEventArgs { public BeforeSortChangeEventArgs(UltraGridBand band, SortedColumnsCollection cols) { Band = band; SortedColumns = cols; } public UltraGridBand Band { get; } public SortedColumnsCollection SortedColumns { get; } }
    public class BandEventArgs : EventArgs { public BandEventArgs(UltraGridBand band) { Band = band; } public UltraGridBand Band { get; } }
    public class BeforeColPosChangedEventArgs : CancelEventArgs { }
    public class AfterColPosChangedEventArgs : EventArgs { }
    public class CancelableAutoSizeEditEventArgs : CancelEventArgs { }
    /// <summary>The column list shown in the column chooser dialog: its options.</summary>
    public class UltraGridColumnChooser : Control { public MultipleBandSupport MultipleBandSupport { get; set; } public ColumnChooserStyle Style { get; set; } public bool SyncLookWithSourceGrid { get; set; } public UltraGridLayout DisplayLayout { get; } = new UltraGridLayout(); public ColumnDisplayOrder ColumnDisplayOrder { get; set; } }
    public class ColumnChooserDialog : Form { public DefaultableBoolean DisposeOnClose { get; set; } public object ColumnChooserControl { get; set; } = new UltraGridColumnChooser(); public ColumnDisplayOrder ColumnDisplayOrder { get; set; } public ColumnChooserStyle Style { get; set; } }

    // ----- UI elements (what lies under a point of the grid) -----
    public class UltraGridUIElement : UIElement { public UltraGridUIElement(Control c, Rectangle r) : base(null, c, r, null) { } }
    public class CellUIElement : UIElement { public CellUIElement(UIElement parent, UltraGridCell cell) : base(parent, parent?.Control, Rectangle.Empty, cell) { } public UltraGridCell Cell => Context as UltraGridCell; }
    public class RowUIElement : UIElement { public RowUIElement(UIElement parent, UltraGridRow row) : base(parent, parent?.Control, Rectangle.Empty, row) { } public UltraGridRow Row => Context as UltraGridRow; }
    public class HeaderUIElement : UIElement { public HeaderUIElement(UIElement parent, ColumnHeader header) : base(parent, parent?.Control, Rectangle.Empty, header) { } public ColumnHeader Header => Context as ColumnHeader; }
    public class RowSelectorUIElement : UIElement { public RowSelectorUIElement(UIElement parent, UltraGridRow row) : base(parent, parent?.Control, Rectangle.Empty, row) { } public UltraGridRow Row => Context as UltraGridRow; }
    public class RowSelectorHeaderUIElement : UIElement { public RowSelectorHeaderUIElement(UIElement parent) : base(parent, parent?.Control, Rectangle.Empty, null) { } }
    public class RowScrollbarUIElement : UIElement { public RowScrollbarUIElement(UIElement parent) : base(parent, parent?.Control, Rectangle.Empty, null) { } }
    public class GroupByRowUIElement : UIElement { }
    public class DataErrorIconUIElement : UIElement { }
    public class EditButtonUIElement : Infragistics.Win.ButtonWithStyleUIElement { public EditButtonUIElement(UIElement parent, UltraGridCell cell) : base(parent, cell) { } public UltraGridCell Cell => Context as UltraGridCell; public UltraGridRow Row => Cell?.Row; }
    /// <summary>Turns a grid's events off while AllEventsEnabled is False.</summary>
    public class GridEventManager : EventManagerBase { public bool IsEnabled(GridEventIds id) => AllEventsEnabled; public void SetEnabled(GridEventIds id, bool enabled) { } }
    public enum GridEventIds { AfterCellUpdate, BeforeCellUpdate, InitializeRow, InitializeLayout, AfterRowActivate, AfterSelectChange, CellChange }
    public enum RowScrollAction { LineUp, LineDown, PageUp, PageDown, Top, Bottom }
    /// <summary>The rows' scroll area of a grid.</summary>
    public class RowScrollRegion
    {
        readonly Action<RowScrollAction> scroll;
        internal RowScrollRegion(Action<RowScrollAction> scroll) { this.scroll = scroll; }
        public void Scroll(RowScrollAction action) => scroll(action);
    }
}
