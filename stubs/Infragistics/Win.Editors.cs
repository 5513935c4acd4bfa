// Stands in for the Infragistics WinForms controls: editors of Infragistics.Win.UltraWinEditors
// (text, combo, numeric, check, option set, picture, date, track bar) on the WinForms controls.
using System;
using System.Linq;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using System.Collections;
using Infragistics.Win;

namespace Infragistics.Win.UltraWinEditors
{
    public enum NumericType { Integer, Double, Decimal }
    public enum TrackBarViewStyle { Default, Standard, Office2003, Office2007, VisualStudio2005, WindowsXP, WindowsVista }
    public enum TrackClickAction { Default, LargeChange, MoveToMouse, Smooth, None }
    public enum SpinButtonDisplayStyle { None, OnRight, OnLeft }
    public enum CheckedListSettingsItemCheckArea { Default, CheckBox, Item }
    public enum OptionSetBorderStyle { }

    /// <summary>A button beside an editor's text (EditorButtonClick reports it).</summary>
    public class EditorButtonBase
    {
        public EditorButtonBase() { }
        public EditorButtonBase(string key) { Key = key; }
        public string Key { get; set; }
        public string Text { get; set; }
        public object Tag { get; set; }
        public bool Visible { get; set; } = true;
        public bool Enabled { get; set; } = true;
        public int Width { get; set; }
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public UIElementButtonStyle ButtonStyle { get; set; }
        public object Editor { get; internal set; }
        internal Control Shown;
    }
    public class EditorButton : EditorButtonBase
    {
        public EditorButton() { }
        public EditorButton(string key) : base(key) { }
    }

    public class EditorButtonsCollection : KeyedList<EditorButtonBase>
    {
        internal Action Changed;
        public EditorButtonsCollection() : base(b => b.Key) { }
        public EditorButtonBase Add(EditorButtonBase b) { AddItem(b); return b; }
        public EditorButton Add(EditorButton b) { AddItem(b); return b; }
        public void AddRange(EditorButton[] range) { foreach (var b in range) AddItem(b); }
        public EditorButton Add(string key) { var b = new EditorButton(key); AddItem(b); return b; }
        public EditorButton Add(string key, string text) { var b = new EditorButton(key) { Text = text }; AddItem(b); return b; }
        public void AddRange(EditorButtonBase[] range) { foreach (var b in range) AddItem(b); }
        protected override void OnChanged() => Changed?.Invoke();
    }

    /// <summary>Shows an editor's buttons at its right edge (a panel beside it in its parent, kept over the editor's
    /// right end as it moves; Mono does not draw controls placed inside a TextBox).</summary>
    internal sealed class SideButtons
    {
        readonly Control owner; readonly Action<EditorButtonBase> click;
        readonly Panel panel = new Panel { Width = 0, Cursor = Cursors.Default, Visible = false };
        public SideButtons(Control owner, Action<EditorButtonBase> click)
        {
            this.owner = owner; this.click = click;
            owner.ParentChanged += (s, e) => Place(); owner.LocationChanged += (s, e) => Place(); owner.SizeChanged += (s, e) => Place();
            owner.VisibleChanged += (s, e) => Place(); owner.EnabledChanged += (s, e) => { foreach (Control c in panel.Controls) c.Enabled = owner.Enabled && ((EditorButtonBase)c.Tag).Enabled; };
        }
        public void Show(IEnumerable<EditorButtonBase> left, IEnumerable<EditorButtonBase> right)
        {
            panel.Controls.Clear();
            int w = 0;
            var all = new List<EditorButtonBase>(left); all.AddRange(right);
            foreach (var b in all)
            {
                if (!b.Visible) continue;
                b.Editor = owner;
                // a label drawn as a button: Mono draws no text on a Button this low
                var btn = new Label { Text = string.IsNullOrEmpty(b.Text) ? "..." : b.Text, Dock = DockStyle.Right, Width = b.Width > 0 ? b.Width : 22, Enabled = b.Enabled && owner.Enabled, Tag = b, BorderStyle = BorderStyle.FixedSingle, TextAlign = ContentAlignment.MiddleCenter, BackColor = SystemColors.Control, Margin = Padding.Empty };
                if (b.Appearance.Image is Image img) { btn.Image = img; btn.Text = ""; }
                btn.Click += (s, e) => click((EditorButtonBase)((Control)s).Tag);
                b.Shown = btn;
                panel.Controls.Add(btn);
                w += btn.Width;
            }
            panel.Width = w;
            Place();
        }
        void Place()
        {
            var p = owner.Parent;
            if (panel.Parent != p) { panel.Parent?.Controls.Remove(panel); if (p != null) p.Controls.Add(panel); }
            panel.Visible = p != null && owner.Visible && panel.Width > 0;
            if (!panel.Visible) return;
            panel.Bounds = new Rectangle(owner.Right - panel.Width - 2, owner.Top + 2, panel.Width, Math.Max(4, owner.Height - 4));
            panel.Anchor = owner.Anchor;
            panel.BringToFront();
        }
    }

    public class EditorButtonEventArgs : EventArgs
    {
        public EditorButtonEventArgs(EditorButtonBase button, object context) { Button = button; Context = context; }
        public EditorButtonBase Button { get; }
        public object Context { get; }
    }
    public delegate void EditorButtonEventHandler(object sender, EditorButtonEventArgs e);
    public class EditorWithTextUIElement : UIElement
    {
        public EditorWithTextUIElement(UIElement parent, Control control, Rectangle rect, object context) : base(parent, control, rect, context) { }
    }
    public class EditorButtonUIElement : UIElement
    {
        public EditorButtonUIElement(UIElement parent, Control control, EditorButtonBase button) : base(parent, control, control.ClientRectangle, button) { Button = button; }
        public EditorButtonBase Button { get; }
    }

    public class ValidationErrorEventArgs : EventArgs
    {
        public ValidationErrorEventArgs(object lastValidValue, string errorMessage) { LastValidValue = lastValidValue; ErrorMessage = errorMessage; }
        public object LastValidValue { get; }
        public string ErrorMessage { get; set; }
        public bool RetainFocus { get; set; }
        public bool Beep { get; set; }
        public object InvalidText { get; set; }
    }
    public delegate void ValidationErrorEventHandler(object sender, ValidationErrorEventArgs e);

    /// <summary>Base of the text editors: a TextBox with optional side buttons, holding Value and Text.</summary>
    public class TextEditorControlBase : TextBox, ISupportInitialize, UltraControlBase, IUltraControlElement
    {
        /// <summary>The text area; the side buttons are controls of their own.</summary>
        public UIElement MainUIElement => new EditorWithTextUIElement(null, this, ClientRectangle, null);
        Appearance appearance;
        public TextEditorControlBase()
        { SetStyle(ControlStyles.SupportsTransparentBackColor, true); 
            ButtonsRight = new EditorButtonsCollection { Changed = LayoutButtons };
            ButtonsLeft = new EditorButtonsCollection { Changed = LayoutButtons };
        }
        public Appearance Appearance { get { if (appearance == null) Appearance = new Appearance(); return appearance; } set { appearance = AppearanceBase.Bind(this, appearance, value, ApplyAppearance); } }
        void ApplyAppearance() => appearance?.ApplyTo(this);
        public EditorButtonsCollection ButtonsRight { get; }
        public EditorButtonsCollection ButtonsLeft { get; }
        public bool UseAppStyling { get; set; } = true;
        public DefaultableBoolean UseOsThemes { get; set; }
        public bool AlwaysInEditMode { get; set; }
        public EmbeddableElementDisplayStyle DisplayStyle { get; set; }
        UIElementBorderStyle borderStyle;
        /// <summary>Border of the editor: None, Solid (a line) or a 3D border.</summary>
        public new UIElementBorderStyle BorderStyle
        {
            get => borderStyle;
            set { borderStyle = value; base.BorderStyle = value == UIElementBorderStyle.None ? System.Windows.Forms.BorderStyle.None : value == UIElementBorderStyle.Solid || value == UIElementBorderStyle.Dotted || value == UIElementBorderStyle.Dashed || value == UIElementBorderStyle.Rounded1 || value == UIElementBorderStyle.Rounded3 || value == UIElementBorderStyle.Rounded4 ? System.Windows.Forms.BorderStyle.FixedSingle : System.Windows.Forms.BorderStyle.Fixed3D; }
        }
        public bool IsInEditMode => Focused;
        /// <summary>
        /// NullText is only stored: an empty editor shows an empty box here, while Infragistics'
        /// editors draw NullText when the value is empty.
        /// </summary>
        public string NullText { get; set; }
        public bool Nullable { get; set; } = true;
        public object Editor => this;
        public object FormatProvider { get; set; }
        /// <summary>
        /// FormatString and FormatProvider are only stored, so the text is shown exactly as set;
        /// Infragistics' editors format the value with them while the editor is not in edit mode.
        /// </summary>
        public string FormatString { get; set; }
        public Color ImageTransparentColor { get; set; }
        public Appearance NullTextAppearance { get => _NullTextAppearance ?? (_NullTextAppearance = new Appearance()); set => _NullTextAppearance = value; } Appearance _NullTextAppearance;
        /// <summary>Converts the Value between the editor's text and its owner.</summary>
        public IEditorDataFilter DataFilter { get; set; }
        public UIElement UIElement => uiElement ?? (uiElement = new UIElement(null, this, ClientRectangle, this));
        UIElement uiElement;
        public event EventHandler<UIElementEventArgs> MouseEnterElement;
        public event EventHandler<UIElementEventArgs> MouseLeaveElement;
        public event EventHandler<Infragistics.Win.BeforeExitEditModeEventArgs> BeforeExitEditMode;
        protected override void OnMouseEnter(EventArgs e) { base.OnMouseEnter(e); UIElement.LastElementEntered = UIElement; MouseEnterElement?.Invoke(this, new UIElementEventArgs(UIElement)); }
        protected override void OnMouseLeave(EventArgs e) { base.OnMouseLeave(e); MouseLeaveElement?.Invoke(this, new UIElementEventArgs(UIElement)); }
        /// <summary>BeforeExitEditMode as the editor leaves the edit mode that its focus began (Mono's Select of a hidden editor
        /// makes it the active control, validated as the focus moves on, without its ever getting the focus).</summary>
        protected override void OnValidating(CancelEventArgs e)
        {
            if (CloseValidation.Skips(this)) return;
            if (editing && BeforeExitEditMode != null) { var a = new Infragistics.Win.BeforeExitEditModeEventArgs(false, false); BeforeExitEditMode(this, a); if (a.Cancel) { e.Cancel = true; return; } }
            // .NET's binding writes back only a value that the control changed; Mono's writes back every value, and the row
            // raises ItemChanged, which the screens count as an edit: a binding whose value is the row's is held meanwhile
            var same = DataBindings.Cast<Binding>().Where(b => b.IsBinding && b.DataSourceUpdateMode == DataSourceUpdateMode.OnValidation && b.BindingManagerBase.Position >= 0
                && Convert.ToString(b.BindingManagerBase.GetItemProperties().Find(b.BindingMemberInfo.BindingField, true)?.GetValue(b.BindingManagerBase.Current)) == Convert.ToString(TypeDescriptor.GetProperties(this)[b.PropertyName]?.GetValue(this))).ToList();
            same.ForEach(b => b.DataSourceUpdateMode = DataSourceUpdateMode.Never);
            try { base.OnValidating(e); } finally { same.ForEach(b => b.DataSourceUpdateMode = DataSourceUpdateMode.OnValidation); }
        }
        bool editing;
        protected override void OnGotFocus(EventArgs e) { editing = true; base.OnGotFocus(e); }
        protected override void OnValidated(EventArgs e) { editing = false; base.OnValidated(e); }
        public event EditorButtonEventHandler EditorButtonClick;
        public event EventHandler ValueChanged;
        public event EventHandler BeforeEditorButtonCheckStateChanged;
        public event CancelEventHandler BeforeEnterEditMode;
        public event EventHandler AfterEnterEditMode;
        public event EventHandler AfterExitEditMode;

        public virtual object Value { get => Text; set => Text = value == null || value is DBNull ? "" : Convert.ToString(value); }
        /// <summary>A text set by the program (a binding's refresh too) clears Modified, as on Windows; Mono's TextBox keeps it.</summary>
        public new string Text { get => base.Text; set { base.Text = value ?? ""; Modified = false; } }
        public bool ShouldSerializeValue() => false;
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); ValueChanged?.Invoke(this, EventArgs.Empty); }
        protected override void OnEnter(EventArgs e) { base.OnEnter(e); AfterEnterEditMode?.Invoke(this, EventArgs.Empty); }
        protected override void OnLeave(EventArgs e) { base.OnLeave(e); AfterExitEditMode?.Invoke(this, EventArgs.Empty); }
        public void PerformEditorButtonClick(EditorButtonBase b) => EditorButtonClick?.Invoke(this, new EditorButtonEventArgs(b, null));
        public void SelectAll2() => SelectAll();

        SideButtons side;
        void LayoutButtons()
        {
            if (side == null) side = new SideButtons(this, b => EditorButtonClick?.Invoke(this, new EditorButtonEventArgs(b, null)));
            side.Show(ButtonsLeft, ButtonsRight);
        }
        public virtual void BeginInit() { }
        public virtual void EndInit() { LayoutButtons(); }
        /// <summary>A text editor view of another editor: its Appearance is that editor's.</summary>
        internal sealed class Proxy : TextEditorControlBase { public Proxy(Appearance a) { appearance = a; } }
    }

    /// <summary>Text editor (TextBox): Value is its text.</summary>
    public class UltraTextEditor : TextEditorControlBase
    {
        public DefaultableBoolean AutoSizeEdit { get; set; }
    }

    /// <summary>Masked editor stand-in of the numeric editor: a TextBox whose Value is the number typed.</summary>
    public class UltraNumericEditor : TextEditorControlBase
    {
        object min, max;
        public NumericType NumericType { get; set; }
        /// <summary>
        /// No mask is applied here; the character filter in OnKeyPress is all that limits input,
        /// whereas Infragistics' numeric editor enforces MaskInput as the user types.
        /// </summary>
        public string MaskInput { get; set; }
        /// <summary>
        /// MinValue and MaxValue are only stored: Value is neither clamped nor checked against
        /// them, unlike Infragistics' numeric editor, which rejects a value outside the range.
        /// </summary>
        public object MinValue { get => min; set => min = value; }
        public object MaxValue { get => max; set => max = value; }
        /// <summary>
        /// No spin buttons are drawn whatever this says, and SpinIncrement and SpinWrap are
        /// likewise only stored; Infragistics' numeric editor shows spin buttons on the chosen
        /// side.
        /// </summary>
        public SpinButtonDisplayStyle SpinButtonDisplayStyle { get; set; }
        public object SpinIncrement { get; set; }
        public bool SpinWrap { get; set; }
        public char PromptChar { get; set; } = '_';
        public Infragistics.Win.UltraWinMaskedEdit.MaskMode MaskDisplayMode { get; set; }
        public Infragistics.Win.UltraWinMaskedEdit.MaskMode MaskClipMode { get; set; }
        public bool AllowNull { get; set; }
        public new bool Nullable { get; set; }
        public object ValueObject { get => Value; set => Value = value; }
        public UltraNumericEditor() { TextAlign = HorizontalAlignment.Right; }

        public override object Value
        {
            get
            {
                string t = Text.Trim();
                if (t.Length == 0) return Nullable ? (object)DBNull.Value : Zero();
                if (double.TryParse(t.Replace(',', '.'), NumberStyles.Float, CultureInfo.InvariantCulture, out double d))
                {
                    switch (NumericType)
                    {
                        case NumericType.Integer: return (int)Math.Round(d);
                        case NumericType.Decimal: return (decimal)d;
                        default: return d;
                    }
                }
                return Zero();
            }
            set
            {
                if (value == null || value is DBNull) { Text = ""; return; }
                try
                {
                    double d = Convert.ToDouble(value, CultureInfo.CurrentCulture);
                    Text = NumericType == NumericType.Integer ? ((long)Math.Round(d)).ToString(CultureInfo.CurrentCulture) : d.ToString(CultureInfo.CurrentCulture);
                }
                catch (FormatException) { Text = Convert.ToString(value); }
            }
        }
        object Zero() => NumericType == NumericType.Integer ? (object)0 : NumericType == NumericType.Decimal ? (object)0m : 0.0;
        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && "-+.,eE".IndexOf(e.KeyChar) < 0) e.Handled = true;
            base.OnKeyPress(e);
        }
    }

    /// <summary>Combo editor (ComboBox) showing ValueListItems, or the items of a bound list (DataSource, DataMember,
    /// DisplayMember, ValueMember); Value is the chosen item's value.</summary>
    public class UltraComboEditor : ComboBox, ISupportInitialize
    {
        readonly ValueList valueList = new ValueList();
        Appearance appearance;
        bool syncing; int init;
        object dataSource; string dataMember = "", displayMember = "", valueMember = "";
        CurrencyManager manager; IBindingList hooked;
        public UltraComboEditor()
        { SetStyle(ControlStyles.SupportsTransparentBackColor, true); 
            valueList.ValueListItems.Changed += (s, e) => RefreshShownItems();
            base.DropDownStyle = ComboBoxStyle.DropDown;
            ButtonsRight = new EditorButtonsCollection { Changed = ShowButtons };
            ButtonsLeft = new EditorButtonsCollection { Changed = ShowButtons };
            DrawMode = DrawMode.OwnerDrawFixed;
        }
        public Appearance Appearance { get { if (appearance == null) Appearance = new Appearance(); return appearance; } set { appearance = AppearanceBase.Bind(this, appearance, value, ApplyAppearance); } }
        void ApplyAppearance() => appearance?.ApplyTo(this);
        /// <summary>Seen as a text editor (its appearance is the combo's).</summary>
        public static explicit operator TextEditorControlBase(UltraComboEditor c) => new TextEditorControlBase.Proxy(c.Appearance);
        public new ValueListItemsCollection Items => valueList.ValueListItems;
        public ValueList ValueList { get => valueList; set { Items.Clear(); if (value != null) foreach (var i in value.ValueListItems) Items.Add(i.DataValue, i.DisplayText); } }
        public ValueListSortStyle SortStyle { get => valueList.SortStyle; set { valueList.SortStyle = value; valueList.Sort(); } }
        public new DropDownStyle DropDownStyle
        {
            get => base.DropDownStyle == ComboBoxStyle.DropDownList ? DropDownStyle.DropDownList : DropDownStyle.DropDown;
            set => base.DropDownStyle = value == DropDownStyle.DropDownList ? ComboBoxStyle.DropDownList : ComboBoxStyle.DropDown;
        }
        /// <summary>
        /// Stored only and never passed to the ComboBox, so no completion happens; in Infragistics'
        /// combo editor this turns on suggesting or appending matching items.
        /// </summary>
        public new AutoCompleteMode AutoCompleteMode { get; set; }
        public ButtonDisplayStyle DropDownButtonDisplayStyle { get; set; }
        public UIElementButtonStyle ButtonStyle { get; set; }
        public bool LimitToList { get; set; }
        public string NullText { get; set; }
        public bool Nullable { get; set; } = true;
        public bool HideSelection { get; set; }
        public bool UseAppStyling { get; set; } = true;
        public DefaultableBoolean UseOsThemes { get; set; }
        public EmbeddableElementDisplayStyle DisplayStyle { get; set; }
        public UIElementBorderStyle BorderStyle { get; set; }
        public ImageList ImageList { get; set; }
        public Color ImageTransparentColor { get; set; }
        public int MaxMRUItems { get; set; }
        /// <summary>
        /// Reads as the inverse of Enabled and ignores the value set, so setting it leaves the
        /// combo as editable as before; Infragistics' ReadOnly blocks changes while leaving the
        /// editor enabled.
        /// </summary>
        public bool ReadOnly { get => !Enabled; set { } }
        public bool AlwaysInEditMode { get; set; }
        public EditorButtonsCollection ButtonsRight { get; }
        public EditorButtonsCollection ButtonsLeft { get; }
        public bool IsInEditMode => Focused;
        SideButtons side;
        void ShowButtons() { if (side == null) side = new SideButtons(this, b => EditorButtonClick?.Invoke(this, new EditorButtonEventArgs(b, null))); side.Show(ButtonsLeft, ButtonsRight); }
        public bool HasItems => Items.Count > 0;
        public event EventHandler ValueChanged;
        public event EventHandler SelectionChanged;
        public event CancelEventHandler BeforeDropDown;
        public event EventHandler AfterDropDown;
        public event EventHandler AfterCloseUp;
        public event EditorButtonEventHandler EditorButtonClick;
        public event ValidationErrorEventHandler ItemNotInList;
        public event EventHandler<InitializeDataItemEventArgs> InitializeDataItem;
        public event EventHandler<UIElementEventArgs> MouseEnterElement;
        public event EventHandler<UIElementEventArgs> MouseLeaveElement;
        protected override void OnMouseEnter(EventArgs e) { base.OnMouseEnter(e); MouseEnterElement?.Invoke(this, new UIElementEventArgs(new UIElement(null, this, ClientRectangle, this))); }
        protected override void OnMouseLeave(EventArgs e) { base.OnMouseLeave(e); MouseLeaveElement?.Invoke(this, new UIElementEventArgs(new UIElement(null, this, ClientRectangle, this))); }

        // ----- bound list -----
        public new object DataSource { get => dataSource; set { dataSource = value; Rebind(); } }
        public string DataMember { get => dataMember; set { dataMember = value ?? ""; Rebind(); } }
        public new string DisplayMember { get => displayMember; set { displayMember = value ?? ""; RefreshList(); } }
        public new string ValueMember { get => valueMember; set { valueMember = value ?? ""; RefreshList(); } }
        protected override void OnBindingContextChanged(EventArgs e) { base.OnBindingContextChanged(e); if (dataSource != null) Rebind(); }
        void Rebind()
        {
            if (hooked != null) { hooked.ListChanged -= OnListChanged; hooked = null; }
            manager = null;
            if (dataSource != null && init == 0)
            {
                var ctx = BindingContext ?? new BindingContext();
                try { manager = (CurrencyManager)ctx[dataSource, dataMember]; } catch (ArgumentException) { }
                hooked = manager?.List as IBindingList;
                if (hooked != null) hooked.ListChanged += OnListChanged;
            }
            RefreshList();
        }
        void OnListChanged(object sender, ListChangedEventArgs e) { if (e.ListChangedType != ListChangedType.ItemChanged || !syncing) RefreshList(); }
        /// <summary>Remakes the items from the bound list (one item per list row, InitializeDataItem for each).</summary>
        public void RefreshList()
        {
            if (manager == null) return;
            var props = manager.GetItemProperties();
            var vp = string.IsNullOrEmpty(valueMember) ? null : props.Find(valueMember, true);
            var dp = string.IsNullOrEmpty(displayMember) ? vp : props.Find(displayMember, true);
            var v = Value;
            var list = new List<ValueListItem>();
            foreach (var o in manager.List)
            {
                var it = new ValueListItem(vp == null ? o : vp.GetValue(o), Convert.ToString(dp == null ? o : dp.GetValue(o), CultureInfo.CurrentCulture)) { ListObject = o };
                list.Add(it);
            }
            bool s = syncing; syncing = true;
            try
            {
                Items.Clear(); Items.AddRange(list);
                foreach (var it in list) InitializeDataItem?.Invoke(this, new InitializeDataItemEventArgs(it));
                if (v != null) SetValue(v);
            }
            finally { syncing = s; }
        }
        public void Clear() { if (manager == null) Items.Clear(); base.Text = ""; }

        void RefreshShownItems()
        {
            object v = base.SelectedItem;
            bool s = syncing; syncing = true;
            try
            {
                base.BeginUpdate();
                base.Items.Clear();
                foreach (var i in valueList.ValueListItems) base.Items.Add(i);
                base.EndUpdate();
                if (v != null && base.Items.Contains(v)) base.SelectedItem = v;
            }
            finally { syncing = s; }
        }
        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            e.DrawBackground();
            if (e.Index >= 0 && e.Index < base.Items.Count)
            {
                var it = base.Items[e.Index] as ValueListItem;
                int x = e.Bounds.X + 1;
                var img = it != null && it.HasAppearance ? it.Appearance.Image : null;
                Image im = img as Image ?? (img is int ix && ImageList != null && ix >= 0 && ix < ImageList.Images.Count ? ImageList.Images[ix] : null);
                if (im != null) { int h = e.Bounds.Height - 2; e.Graphics.DrawImage(im, new Rectangle(x, e.Bounds.Y + 1, h * im.Width / Math.Max(1, im.Height), h)); x += h * im.Width / Math.Max(1, im.Height) + 3; }
                TextRenderer.DrawText(e.Graphics, Convert.ToString(base.Items[e.Index]), e.Font, new Rectangle(x, e.Bounds.Y, e.Bounds.Right - x, e.Bounds.Height), e.ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.NoPrefix);
            }
            e.DrawFocusRectangle();
            base.OnDrawItem(e);
        }

        public new ValueListItem SelectedItem { get => base.SelectedItem as ValueListItem; set => base.SelectedItem = value; }

        /// <summary>The chosen item's value; the typed text where it is no item.</summary>
        public object Value
        {
            get
            {
                if (base.SelectedItem is ValueListItem i) return i.DataValue;
                var byText = valueList.GetValue(base.Text);
                if (byText != null) return byText;
                return string.IsNullOrEmpty(base.Text) ? null : base.Text;
            }
            set => SetValue(value);
        }
        void SetValue(object value)
        {
            var item = value == null || value is DBNull ? null : valueList.FindByDataValue(value);
            if (item != null) base.SelectedItem = item;
            else
            {
                SelectedIndex = -1;
                if (base.DropDownStyle != ComboBoxStyle.DropDownList) base.Text = value == null || value is DBNull ? "" : Convert.ToString(value);
            }
        }
        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            base.OnSelectedIndexChanged(e);
            if (syncing) return;
            SelectionChanged?.Invoke(this, EventArgs.Empty);
        }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); if (!syncing) ValueChanged?.Invoke(this, EventArgs.Empty); }
        protected override void OnDropDown(EventArgs e) { var c = new CancelEventArgs(); BeforeDropDown?.Invoke(this, c); base.OnDropDown(e); AfterDropDown?.Invoke(this, EventArgs.Empty); }
        protected override void OnDropDownClosed(EventArgs e) { base.OnDropDownClosed(e); AfterCloseUp?.Invoke(this, EventArgs.Empty); }
        /// <summary>LimitToList: the editor left with a text that is no item of its list keeps the focus, unless ItemNotInList
        /// lets it go (only an editor entered: Mono's form, as it closes, also validates those never entered).</summary>
        protected override void OnValidating(CancelEventArgs e)
        {
            if (CloseValidation.Skips(this)) return;
            base.OnValidating(e);
            if (entered && LimitToList && SelectedIndex < 0 && base.Text.Length > 0 && valueList.GetValue(base.Text) == null)
            { var a = new ValidationErrorEventArgs(null, "") { InvalidText = base.Text, RetainFocus = true }; ItemNotInList?.Invoke(this, a); if (a.RetainFocus) e.Cancel = true; }
        }
        bool entered;
        protected override void OnEnter(EventArgs e) { entered = true; base.OnEnter(e); }
        protected override void OnValidated(EventArgs e) { entered = false; base.OnValidated(e); }
        public bool IsItemInList() => SelectedIndex >= 0;
        public bool IsItemInList(string text) => FindStringExact(text) >= 0;
        /// <summary>An index set while the list is still empty is ignored (the ComboBox would throw).</summary>
        public override int SelectedIndex { get => base.SelectedIndex; set { if (value >= 0 && base.Items.Count == 0) return; base.SelectedIndex = value; } }
        public void BeginInit() { init++; }
        public void EndInit() { if (init > 0) init--; if (init == 0) { if (dataSource != null) Rebind(); else RefreshShownItems(); } }
        public void ToggleDropdown() => DroppedDown = !DroppedDown;
    }

    /// <summary>Check box editor: Checked/CheckState, Value (True/False/Nothing).</summary>
    public class UltraCheckEditor : CheckBox, ISupportInitialize
    {
        public UltraCheckEditor() { SetStyle(ControlStyles.SupportsTransparentBackColor, true); AutoCheck = false; }
        /// <summary>A click is raised before the check state changes (the screens mark a user's click in Click and act on it in CheckedChanged).</summary>
        protected override void OnClick(EventArgs e) { base.OnClick(e); Checked = !Checked; }
        Appearance appearance;
        public Appearance Appearance { get { if (appearance == null) Appearance = new Appearance(); return appearance; } set { appearance = AppearanceBase.Bind(this, appearance, value, ApplyAppearance); } }
        void ApplyAppearance() => appearance?.ApplyTo(this);
        public new EditCheckStyle Style { get; set; }
        public Appearance CheckedAppearance { get => _CheckedAppearance ?? (_CheckedAppearance = new Appearance()); set => _CheckedAppearance = value; } Appearance _CheckedAppearance;
        public Appearance HotTrackAppearance { get => _HotTrackAppearance ?? (_HotTrackAppearance = new Appearance()); set => _HotTrackAppearance = value; } Appearance _HotTrackAppearance;
        public bool UseAppStyling { get; set; } = true;
        public DefaultableBoolean UseOsThemes { get; set; }
        public UIElementButtonStyle ButtonStyle { get; set; }
        public EmbeddableElementDisplayStyle GlyphInfo { get; set; }
        public bool HideSelection { get; set; }
        public new UIElementBorderStyle BorderStyle { get; set; }
        public Color BackColorInternal { get => BackColor; set { try { BackColor = value; } catch (ArgumentException) { } } }
        public event EventHandler ValueChanged;
        public event EventHandler CheckedValueChanged;
        /// <summary>The checked state as a bindable value (a DBNull or non-True value unchecks).</summary>
        public object CheckedValue { get => Checked; set => Checked = value is bool b && b; }
        public event EventHandler AfterCheckStateChanged;
        protected override void OnCheckedChanged(EventArgs e) { base.OnCheckedChanged(e); CheckedValueChanged?.Invoke(this, e); }
        protected override void OnValidating(CancelEventArgs e) { if (!CloseValidation.Skips(this)) base.OnValidating(e); }
        public object Value
        {
            get => CheckState == CheckState.Indeterminate ? null : (object)Checked;
            set { if (value == null || value is DBNull) CheckState = ThreeState ? CheckState.Indeterminate : CheckState.Unchecked; else Checked = Convert.ToBoolean(value); }
        }
        protected override void OnCheckStateChanged(EventArgs e) { base.OnCheckStateChanged(e); ValueChanged?.Invoke(this, EventArgs.Empty); AfterCheckStateChanged?.Invoke(this, EventArgs.Empty); }
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>A group of option buttons from ValueListItems (a Panel of RadioButtons); CheckedIndex/Value give the chosen one.</summary>
    public class UltraOptionSet : Panel, ISupportInitialize
    {
        readonly ValueList valueList = new ValueList();
        readonly List<RadioButton> buttons = new List<RadioButton>();
        int checkedIndex = -1;
        Appearance appearance;
        bool building;
        public UltraOptionSet() { SetStyle(ControlStyles.SupportsTransparentBackColor, true);  valueList.ValueListItems.Changed += (s, e) => Build(); }
        public Appearance Appearance { get { if (appearance == null) Appearance = new Appearance(); return appearance; } set { appearance = AppearanceBase.Bind(this, appearance, value, ApplyAppearance); } }
        void ApplyAppearance() => appearance?.ApplyTo(this);
        public Appearance ItemAppearance { get => _ItemAppearance ?? (_ItemAppearance = new Appearance()); set => _ItemAppearance = value; } Appearance _ItemAppearance;
        public ValueListItemsCollection Items => valueList.ValueListItems;
        public new UIElementBorderStyle BorderStyle { get; set; }
        public Point ItemOrigin { get; set; }
        public int ItemSpacingVertical { get; set; }
        public int ItemSpacingHorizontal { get; set; }
        public int ItemSpacing { get => ItemSpacingVertical; set => ItemSpacingVertical = value; }
        public bool UseAppStyling { get; set; } = true;
        public DefaultableBoolean UseOsThemes { get; set; }
        public EmbeddableElementDisplayStyle GlyphInfo { get; set; }
        public HAlign CheckAlign { get; set; }
        public bool HorizontalItems { get; set; }
        public int RowsPerColumn { get; set; }
        /// <summary>
        /// Only stored: the radio buttons still take clicks and change CheckedIndex, while
        /// Infragistics' option set ignores user changes when it is read-only.
        /// </summary>
        public bool ReadOnly { get; set; }
        public UIElementButtonStyle ButtonStyle { get; set; }
        public int TextIndentation { get; set; }
        public Color BackColorInternal { get => BackColor; set { try { BackColor = value; } catch (ArgumentException) { } } }
        public event EventHandler ValueChanged;
        public event EventHandler ItemCheckStateChanged;

        void Build()
        {
            building = true;
            try
            {
                foreach (var b in buttons) Controls.Remove(b);
                buttons.Clear();
                int x = ItemOrigin.X + 2, y = ItemOrigin.Y + 2;
                for (int i = 0; i < Items.Count; i++)
                {
                    var rb = new RadioButton { Text = Items[i].DisplayText, AutoSize = true, Location = new Point(x, y), Tag = i, Checked = i == checkedIndex, Enabled = Items[i].Enabled };
                    rb.CheckedChanged += (s, e) => { var r = (RadioButton)s; if (r.Checked && !building) CheckedIndex = (int)r.Tag; };
                    buttons.Add(rb); Controls.Add(rb);
                    int h = Math.Max(rb.PreferredSize.Height, 17);
                    if (HorizontalItems || (RowsPerColumn == 0 && Height < 2 * h + 4 && Items.Count > 1 && Width > Height * 3)) x += rb.PreferredSize.Width + 6 + ItemSpacingHorizontal;
                    else y += h + ItemSpacingVertical;
                }
            }
            finally { building = false; }
        }
        public int CheckedIndex
        {
            get => checkedIndex;
            set
            {
                if (value == checkedIndex) return;
                checkedIndex = value;
                building = true;
                for (int i = 0; i < buttons.Count; i++) buttons[i].Checked = i == value;
                building = false;
                ValueChanged?.Invoke(this, EventArgs.Empty);
                ItemCheckStateChanged?.Invoke(this, EventArgs.Empty);
            }
        }
        public ValueListItem CheckedItem { get => checkedIndex >= 0 && checkedIndex < Items.Count ? Items[checkedIndex] : null; set => CheckedIndex = value == null ? -1 : Items.IndexOf(value); }
        public object Value
        {
            get => CheckedItem?.DataValue;
            set { var i = valueList.FindByDataValue(value); CheckedIndex = i == null ? -1 : Items.IndexOf(i); }
        }
        public override string Text { get => CheckedItem?.DisplayText ?? ""; set { } }
        public void BeginInit() { }
        public void EndInit() { Build(); }
    }

    /// <summary>Picture box; Image takes an image object.</summary>
    public class UltraPictureBox : PictureBox, ISupportInitialize
    {
        public UltraPictureBox() { SetStyle(ControlStyles.SupportsTransparentBackColor, true); }
        Appearance appearance;
        public Appearance Appearance { get { if (appearance == null) Appearance = new Appearance(); return appearance; } set { appearance = AppearanceBase.Bind(this, appearance, value, ApplyAppearance); } }
        void ApplyAppearance() => appearance?.ApplyTo(this);
        public new object Image { get => base.Image; set => base.Image = value as Image; }
        public Color BorderShadowColor { get; set; }
        public TextRenderingMode TextRenderingMode { get; set; }
        public Color BackColorInternal { get => BackColor; set { try { BackColor = value; } catch (ArgumentException) { } } }
        public new UIElementBorderStyle BorderStyle { get; set; }
        /// <summary>Horizontal and vertical padding as a Size (the radiator dialog's hover sets it).</summary>
        public new Size Padding { get => new Size(base.Padding.Left, base.Padding.Top); set => base.Padding = new Padding(value.Width, value.Height, value.Width, value.Height); }
        public ScaleImage ScaleImage { get => SizeMode == PictureBoxSizeMode.Zoom ? ScaleImage.Always : ScaleImage.Never; set => SizeMode = value == ScaleImage.Never ? PictureBoxSizeMode.CenterImage : PictureBoxSizeMode.Zoom; }
        public bool MaintainAspectRatio { get; set; }
        public bool UseAppStyling { get; set; } = true;
        public object DefaultImage { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>Date editor on DateTimePicker; Value may be Nothing.</summary>
    public class UltraDateTimeEditor : DateTimePicker, ISupportInitialize
    {
        public UltraDateTimeEditor() { SetStyle(ControlStyles.SupportsTransparentBackColor, true); }
        bool isNull;
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public new object Value
        {
            get => isNull ? null : (object)base.Value;
            // A null value only sets the flag and leaves base.Value alone, so the picker keeps
            // showing its last date and NullText is never drawn; Infragistics' date editor shows
            // the null text (empty by default) for a null value.
            set { isNull = value == null || value is DBNull; if (!isNull) base.Value = Convert.ToDateTime(value); }
        }
        public DateTime DateTime { get => base.Value; set { isNull = false; base.Value = value; } }
        /// <summary>
        /// MaskInput and FormatString are only stored; the picker shows dates in its own Format,
        /// whereas Infragistics' date editor edits and displays through them.
        /// </summary>
        public string MaskInput { get; set; }
        public string FormatString { get; set; }
        public string NullText { get; set; }
        public bool UseAppStyling { get; set; } = true;
        public ButtonDisplayStyle DropDownButtonDisplayStyle { get; set; }
        /// <summary>
        /// Maps to Enabled, so a read-only editor is also greyed out and cannot take the focus;
        /// Infragistics' date editor stays enabled and only refuses changes.
        /// </summary>
        public bool ReadOnly { get => !Enabled; set => Enabled = !value; }
        protected override void OnValueChanged(EventArgs e) { isNull = false; base.OnValueChanged(e); }
        protected override void OnValidating(CancelEventArgs e) { if (!CloseValidation.Skips(this)) base.OnValidating(e); }
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>Track bar on the WinForms TrackBar.</summary>
    public class UltraTrackBar : TrackBar, ISupportInitialize
    {
        public UltraTrackBar() { SetStyle(ControlStyles.SupportsTransparentBackColor, true); }
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public TrackBarViewStyle ViewStyle { get; set; }
        public TrackClickAction TrackClickAction { get; set; }
        public new int MaxValue { get => Maximum; set => Maximum = value; }
        public new int MinValue { get => Minimum; set => Minimum = value; }
        public object ValueObject { get => Value; set => Value = Convert.ToInt32(value); }
        public DefaultableBoolean UseOsThemes { get; set; }
        public Color BackColorInternal { get => BackColor; set { try { BackColor = value; } catch (ArgumentException) { } } }
        public bool UseAppStyling { get; set; } = true;
        public void BeginInit() { }
        public void EndInit() { }
    }
}
