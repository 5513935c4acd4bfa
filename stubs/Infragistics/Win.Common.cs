// Stands in for the Infragistics WinForms controls: shared types of Infragistics.Win
// (Appearance, ValueList, enums, control base), kept as plain values where WinForms has no equivalent.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win
{
    /// <summary>
    /// Enums, appearance, value-list, keyed-collection and element types mimic Infragistics shapes
    /// over WinForms controls. Appearance colours and font reach a control through ApplyTo, and
    /// Bind re-runs it on each Changed. ValueListItemsCollection renumbers its items and raises
    /// Changed after every edit. UIElement and its subclasses carry a single control and context
    /// instead of a hit-tested tree.
    /// </summary>
    public enum DefaultableBoolean { Default = 0, True = 1, False = 2 }
    public enum HAlign { Default, Left, Center, Right }
    public enum VAlign { Default, Top, Middle, Bottom }
    public enum Alpha { Default, Opaque, Transparent, UseAlphaLevel }
    public enum AutoCompleteMode { Default, None, Append, Suggest, SuggestAppend }
    public enum ButtonDisplayStyle { Always, OnMouseEnter, OnMouseHover, OnFocus, OnMouseEnterOrFocus, Never }
    public enum DropDownStyle { Default, DropDown, DropDownList }
    public enum EditCheckStyle { Default, Check, Button, Custom }
    public enum EmbeddableElementDisplayStyle { Default, Standard, Office2003, Office2007, VisualStudio2005, WindowsVista, Office2010, Office2013, Standard2013 }
    public enum GradientAlignment { Default, Element, Client, Container, Form }
    public enum GradientStyle { GlassTop20Bright = 100, Default, None, Vertical, Horizontal, BackwardDiagonal, ForwardDiagonal, Elliptical, Rectangular, Circular, VerticalBump, HorizontalBump, HorizontalWithGlassLeft50, VerticalWithGlassBottom50, VerticalWithGlassTop50, VerticalWithGlassLeft50, VerticalWithGlassRight50, GlassTop20, GlassTop37, GlassTop37Bright, GlassTop50, GlassTop75, GlassBottom20, GlassBottom37, GlassBottom50, GlassLeft20, GlassLeft37, GlassLeft50, GlassRight20, GlassRight37, GlassRight50, Rounded, DiagonalUpward, DiagonalDownward, SignaturePlate, VertBumpy }
    public enum HeaderStyle { Default, Standard, WindowsXPCommand, WindowsXPCommandButton, XPThemed, WindowsVista }
    public enum ImageBackgroundStyle { Default, Centered, Stretched, Tiled }
    public enum ScaleImage { Default, Always, Never, OnlyWhenNeeded }
    public enum TextRenderingMode { Default, GDI, GDIPlus }
    public enum TextTrimming { Default, None, Character, Word, EllipsisCharacter, EllipsisWord, EllipsisPath }
    public enum ToolTipImage { None, Default, Error, Info, Warning, Custom }
    public enum UIElementBorderStyle { Default, None, Solid, Inset, Raised, Dashed, Dotted, InsetSoft, RaisedSoft, Etched, Rounded1, Rounded1Etched, Rounded3, Rounded4, Rounded4Thick, TwoColor, WindowsVista, Button }
    public enum UIElementButtonStyle { Default, Button, Button3D, ButtonSoft, Flat, FlatBorderless, Borderless, Boxed, ButtonFlat, HotTrackControl, HotTrackFlat, Office2003, Office2003Button, Office2003ToolbarButton, Office2007Button, Office2007CommandButton, Office2007RibbonButton, Office2010BackstageNavigationPane, Office2010Button, Office2010QuickAccessButton, Office2013, Office2013Button, OfficeXPScrollbar, ThemedSilverFlatThin, VisualStudio2005AnchorTab, VisualStudio2005Button, VisualStudio2005Toolbar, WindowsVista, WindowsVistaButton, WindowsVistaButtonControl, WindowsVistaToolbarButton, WindowsXPButton, WindowsXPCommandButton, Office2000ButtonSquareOverlapping, Automatic, ButtonSoftExtended, PopupBorderless, PopupSoft, ScenicRibbonButton }
    public enum ValueListSortStyle { None, Ascending, Descending, AscendingByValue, DescendingByValue }
    public enum ValueListDisplayStyle { Default, DisplayText, DataValue, DisplayTextAndPicture, DataValueAndPicture, Picture }
    public enum EmbeddableElementDisplayStyleNone { None }
    public enum ShowInkButton { Default, Always, Never, WhenInkAvailable }
    public enum AppearancePropFlags : long { None = 0, AllRender = -1 }
    public enum ImageTransparentColor { }

    /// <summary>Font settings of an Appearance, applied to the control's Font where one is shown.</summary>
    public class FontData
    {
        internal Action Changed;
        DefaultableBoolean bold, italic, underline, strikeout; string name; float size;
        public DefaultableBoolean Bold { get => bold; set { bold = value; Changed?.Invoke(); } }
        public DefaultableBoolean Italic { get => italic; set { italic = value; Changed?.Invoke(); } }
        public DefaultableBoolean Underline { get => underline; set { underline = value; Changed?.Invoke(); } }
        public DefaultableBoolean Strikeout { get => strikeout; set { strikeout = value; Changed?.Invoke(); } }
        public string Name { get => name; set { name = value; Changed?.Invoke(); } }
        public float SizeInPoints { get => size; set { size = value; Changed?.Invoke(); } }
        public string BoldAsString { get => bold.ToString(); set => Bold = (DefaultableBoolean)Enum.Parse(typeof(DefaultableBoolean), value, true); }
        public string ItalicAsString { get => italic.ToString(); set => Italic = (DefaultableBoolean)Enum.Parse(typeof(DefaultableBoolean), value, true); }
        public string UnderlineAsString { get => underline.ToString(); set => Underline = (DefaultableBoolean)Enum.Parse(typeof(DefaultableBoolean), value, true); }
        public void Reset() { bold = italic = underline = strikeout = DefaultableBoolean.Default; name = null; size = 0; Changed?.Invoke(); }

        /// <summary>The font this data gives on top of <paramref name="baseFont"/> (the base font when nothing is set).</summary>
        public Font Apply(Font baseFont)
        {
            if (baseFont == null) return null;
            FontStyle style = baseFont.Style;
            style = Flag(style, FontStyle.Bold, Bold); style = Flag(style, FontStyle.Italic, Italic);
            style = Flag(style, FontStyle.Underline, Underline); style = Flag(style, FontStyle.Strikeout, Strikeout);
            string n = string.IsNullOrEmpty(Name) ? baseFont.FontFamily.Name : Name;
            float sz = SizeInPoints > 0 ? SizeInPoints : baseFont.SizeInPoints;
            if (style == baseFont.Style && n == baseFont.FontFamily.Name && sz == baseFont.SizeInPoints) return baseFont;
            try { return new Font(n, sz, style, GraphicsUnit.Point); } catch { return baseFont; }
        }
        static FontStyle Flag(FontStyle s, FontStyle f, DefaultableBoolean b)
        { return b == DefaultableBoolean.True ? s | f : b == DefaultableBoolean.False ? s & ~f : s; }
        public bool IsSet => Bold != 0 || Italic != 0 || Underline != 0 || Strikeout != 0 || !string.IsNullOrEmpty(Name) || SizeInPoints > 0;
    }

    /// <summary>Look of an element (colours, font, image, alignment); the stand-in applies colours, font and image,
    /// also when they change after the appearance was given to a control.</summary>
    public abstract class AppearanceBase
    {
        Color backColor = Color.Empty, foreColor = Color.Empty;
        object image;
        protected AppearanceBase() { FontData = new FontData { Changed = OnChanged }; }
        public event EventHandler Changed;
        protected void OnChanged() { Changed?.Invoke(this, EventArgs.Empty); }
        public string Key { get; set; }
        public object Tag { get; set; }
        public Color BackColor { get => backColor; set { backColor = value; OnChanged(); } }
        public Color ForeColor { get => foreColor; set { foreColor = value; OnChanged(); } }
        public object Image { get => image; set { image = value; OnChanged(); } }
        public Color BackColor2 { get; set; }
        public Color BackColorDisabled { get; set; }
        public Color BackColorDisabled2 { get; set; }
        public Color ForeColorDisabled { get; set; }
        public Color BorderColor { get; set; }
        public Color BorderColor2 { get; set; }
        public Color BorderColor3DBase { get; set; }
        public Alpha BackColorAlpha { get; set; }
        public Alpha BorderAlpha { get; set; }
        public Alpha ImageAlpha { get; set; }
        public Alpha ForegroundAlpha { get; set; }
        public int AlphaLevel { get; set; }
        public GradientStyle BackGradientStyle { get; set; }
        public GradientAlignment BackGradientAlignment { get; set; }
        public System.Drawing.Drawing2D.HatchStyle BackHatchStyle { get; set; }
        public FontData FontData { get; }
        public HAlign ImageHAlign { get; set; }
        public VAlign ImageVAlign { get; set; }
        HAlign textH; VAlign textV;
        public HAlign TextHAlign { get => textH; set { textH = value; OnChanged(); } }
        public VAlign TextVAlign { get => textV; set { textV = value; OnChanged(); } }
        public string TextHAlignAsString { get => textH.ToString(); set => TextHAlign = (HAlign)Enum.Parse(typeof(HAlign), value, true); }
        public string TextVAlignAsString { get => textV.ToString(); set => TextVAlign = (VAlign)Enum.Parse(typeof(VAlign), value, true); }
        public TextTrimming TextTrimming { get; set; }
        public Image ImageBackground { get; set; }
        public ImageBackgroundStyle ImageBackgroundStyle { get; set; }
        public Color ImageBackgroundDisabled { get; set; }
        public Cursor Cursor { get; set; }
        public Alpha ThemedElementAlpha { get; set; }
        public bool HasFontData => FontData.IsSet;
        public void Reset() { backColor = foreColor = Color.Empty; image = null; FontData.Reset(); OnChanged(); }

        sealed class Applied { public Color Back = Color.Empty, Fore = Color.Empty; public Font BaseFont; }
        static readonly System.Runtime.CompilerServices.ConditionalWeakTable<Control, Applied> applied = new System.Runtime.CompilerServices.ConditionalWeakTable<Control, Applied>();
        /// <summary>Puts the colours and font of this appearance on a control; colours it put there before and no longer has are taken off.</summary>
        public void ApplyTo(Control c)
        {
            if (c == null) return;
            var a = applied.GetOrCreateValue(c);
            if (!backColor.IsEmpty) { try { c.BackColor = backColor; a.Back = backColor; } catch (ArgumentException) { } }
            else if (!a.Back.IsEmpty && c.BackColor == a.Back) { c.ResetBackColor(); a.Back = Color.Empty; }
            if (!foreColor.IsEmpty) { c.ForeColor = foreColor; a.Fore = foreColor; }
            else if (!a.Fore.IsEmpty && c.ForeColor == a.Fore) { c.ResetForeColor(); a.Fore = Color.Empty; }
            if (FontData.IsSet) { if (a.BaseFont == null) a.BaseFont = c.Font; c.Font = FontData.Apply(a.BaseFont); }
            else if (a.BaseFont != null) { c.Font = a.BaseFont; a.BaseFont = null; }
        }
        /// <summary>Keeps a control's look in step with an appearance: applies it now and whenever it changes.</summary>
        public static Appearance Bind(Control c, Appearance old, Appearance value, Action apply)
        {
            if (old != null) old.Changed -= (EventHandler)GetHandler(c, apply);
            if (value != null) { value.Changed += (EventHandler)GetHandler(c, apply); apply(); }
            return value;
        }
        static readonly System.Runtime.CompilerServices.ConditionalWeakTable<Control, EventHandler> handlers = new System.Runtime.CompilerServices.ConditionalWeakTable<Control, EventHandler>();
        static Delegate GetHandler(Control c, Action apply) => handlers.GetValue(c, k => (s, e) => apply());
    }

    public class Appearance : AppearanceBase, ICloneable
    {
        public Appearance() { }
        public Appearance(string key) { Key = key; }
        public Appearance(string key, int id) : this(key) { }
        /// <summary>
        /// Clone copies only the key, back and fore colour, image, BackColor2, gradient style, text
        /// alignment, and the bold, italic, name and size of the font. Underline, strikeout, border
        /// colours, alpha and the other settings keep their defaults in the copy.
        /// </summary>
        public object Clone() { var a = new Appearance(Key); a.BackColor = BackColor; a.ForeColor = ForeColor; a.Image = Image; a.BackColor2 = BackColor2; a.BackGradientStyle = BackGradientStyle; a.TextHAlign = TextHAlign; a.TextVAlign = TextVAlign; a.FontData.Bold = FontData.Bold; a.FontData.Italic = FontData.Italic; a.FontData.Name = FontData.Name; a.FontData.SizeInPoints = FontData.SizeInPoints; return a; }
        internal static Image AsImage(object o) => o as Image;
    }

    /// <summary>Named appearances of a layout (Appearances.Add("key")).</summary>
    public class AppearancesCollection : List<Appearance>
    {
        public Appearance Add(string key) { var a = new Appearance(key); Add(a); return a; }
        public new int Add(Appearance appearance) { base.Add(appearance); return Count - 1; }
        public Appearance this[string key] => Find(a => a.Key == key);
        public bool Exists(string key) => Find(a => a.Key == key) != null;
    }

    /// <summary>Generic list of items reachable by index or key (Infragistics keyed collections).</summary>
    public class KeyedList<T> : IEnumerable<T> where T : class
    {
        protected readonly List<T> items = new List<T>();
        readonly Func<T, string> keyOf;
        public KeyedList(Func<T, string> keyOf) { this.keyOf = keyOf; }
        public int Count => items.Count;
        public virtual T this[int index] => items[index];
        public virtual T this[string key] => Find(key) ?? throw new ArgumentException("Key not found: " + key);
        public T Find(string key) { foreach (var i in items) if (string.Equals(keyOf(i), key, StringComparison.OrdinalIgnoreCase)) return i; return null; }
        public bool Exists(string key) => Find(key) != null;
        public bool Contains(T item) => items.Contains(item);
        public bool Contains(string key) => Find(key) != null;
        public int IndexOf(T item) => items.IndexOf(item);
        public int IndexOf(string key) { var f = Find(key); return f == null ? -1 : items.IndexOf(f); }
        public IEnumerator<T> GetEnumerator() => items.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => items.GetEnumerator();
        public T[] All => items.ToArray();
        protected virtual void OnChanged() { }
        protected void AddItem(T item) { items.Add(item); OnChanged(); }
        protected void InsertItem(int index, T item) { items.Insert(index, item); OnChanged(); }
        public virtual void Remove(T item) { items.Remove(item); OnChanged(); }
        public void Remove(string key) { var i = Find(key); if (i != null) Remove(i); }
        public void RemoveAt(int index) => Remove(items[index]);
        public virtual void Clear() { items.Clear(); OnChanged(); }
    }

    /// <summary>An entry of a value list: the stored value and the text shown for it.</summary>
    public class ValueListItem
    {
        public ValueListItem() { }
        public ValueListItem(object dataValue) { DataValue = dataValue; }
        public ValueListItem(object dataValue, string displayText) { DataValue = dataValue; DisplayText = displayText; }
        public object DataValue { get; set; }
        string displayText;
        public string DisplayText { get => displayText ?? (DataValue == null ? "" : Convert.ToString(DataValue)); set => displayText = value; }
        public object Tag { get; set; }
        public bool Visible { get; set; } = true;
        public bool Enabled { get; set; } = true;
        Appearance appearance;
        public Appearance Appearance { get => appearance ?? (appearance = new Appearance()); set => appearance = value; }
        public bool HasAppearance => appearance != null;
        public int Index => idx;
        public int ListIndex => idx;
        internal int idx = -1;
        /// <summary>The list item this entry was made from (combo bound to a list).</summary>
        public object ListObject { get; internal set; }
        public ValueList ValueList { get; internal set; }
        public CheckState CheckState { get; set; }
        public override string ToString() => DisplayText;
    }

    public class ValueListItemEnumerator : IEnumerator<ValueListItem>
    {
        readonly IEnumerator<ValueListItem> inner;
        public ValueListItemEnumerator(IEnumerator<ValueListItem> inner) { this.inner = inner; }
        public ValueListItem Current => inner.Current;
        object IEnumerator.Current => inner.Current;
        public bool MoveNext() => inner.MoveNext();
        public void Reset() => inner.Reset();
        public void Dispose() => inner.Dispose();
    }

    /// <summary>The items of a value list (combo entries, option set entries, grid column lists).</summary>
    public class ValueListItemsCollection : IEnumerable<ValueListItem>, IList
    {
        readonly List<ValueListItem> items = new List<ValueListItem>();
        internal ValueList Owner;
        public event EventHandler Changed;
        void Renumber() { for (int i = 0; i < items.Count; i++) { items[i].idx = i; items[i].ValueList = Owner; } Changed?.Invoke(this, EventArgs.Empty); }
        public int Count => items.Count;
        public ValueListItem this[int index] { get => items[index]; set { items[index] = value; Renumber(); } }
        object IList.this[int index] { get => items[index]; set => this[index] = (ValueListItem)value; }
        public ValueListItem Add(object dataValue) => Add(new ValueListItem(dataValue));
        public ValueListItem Add(object dataValue, string displayText) => Add(new ValueListItem(dataValue, displayText));
        public ValueListItem Add(ValueListItem item) { items.Add(item); Renumber(); return item; }
        public void AddRange(ValueListItem[] range) { items.AddRange(range); Renumber(); }
        public void AddRange(IEnumerable<ValueListItem> range) { items.AddRange(range); Renumber(); }
        public ValueListItem Insert(int index, object dataValue, string displayText) { var it = new ValueListItem(dataValue, displayText); items.Insert(index, it); Renumber(); return it; }
        public void Insert(int index, ValueListItem item) { items.Insert(index, item); Renumber(); }
        public void Remove(ValueListItem item) { items.Remove(item); Renumber(); }
        public void Remove(object item) { if (item is ValueListItem v) Remove(v); }
        public void RemoveAt(int index) { items.RemoveAt(index); Renumber(); }
        public void Clear() { items.Clear(); Renumber(); }
        public bool Contains(ValueListItem item) => items.Contains(item);
        public bool Contains(object dataValue) => dataValue is ValueListItem v ? items.Contains(v) : ValueListItemFromValue(dataValue) != null;
        public int IndexOf(ValueListItem item) => items.IndexOf(item);
        public ValueListItem[] All => items.ToArray();
        public ValueListItem ValueListItemFromValue(object value) { foreach (var i in items) if (Same(i.DataValue, value)) return i; return null; }
        internal static bool Same(object a, object b)
        {
            if (a == null || a is DBNull) return b == null || b is DBNull;
            if (b == null || b is DBNull) return false;
            if (a.Equals(b)) return true;
            try { if (a is IConvertible && b is IConvertible && !(a is string) && !(b is string)) return Convert.ToDouble(a) == Convert.ToDouble(b); } catch { }
            return string.Equals(Convert.ToString(a), Convert.ToString(b));
        }
        public void Sort(ValueListSortStyle style)
        {
            Comparison<ValueListItem> c = null;
            switch (style)
            {
                case ValueListSortStyle.Ascending: c = (x, y) => string.Compare(x.DisplayText, y.DisplayText, StringComparison.CurrentCultureIgnoreCase); break;
                case ValueListSortStyle.Descending: c = (x, y) => -string.Compare(x.DisplayText, y.DisplayText, StringComparison.CurrentCultureIgnoreCase); break;
                case ValueListSortStyle.AscendingByValue: c = (x, y) => Comparer.Default.Compare(x.DataValue, y.DataValue); break;
                case ValueListSortStyle.DescendingByValue: c = (x, y) => -Comparer.Default.Compare(x.DataValue, y.DataValue); break;
            }
            if (c != null) { items.Sort(c); Renumber(); }
        }
        public ValueListItemEnumerator GetEnumerator() => new ValueListItemEnumerator(items.GetEnumerator());
        IEnumerator<ValueListItem> IEnumerable<ValueListItem>.GetEnumerator() => items.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => items.GetEnumerator();
        // IList for data binding (a DataGridView combo column lists them)
        int IList.Add(object value) { Add(value as ValueListItem ?? new ValueListItem(value)); return items.Count - 1; }
        bool IList.Contains(object value) => value is ValueListItem v && items.Contains(v);
        int IList.IndexOf(object value) => value is ValueListItem v ? items.IndexOf(v) : -1;
        void IList.Insert(int index, object value) => Insert(index, value as ValueListItem ?? new ValueListItem(value));
        bool IList.IsFixedSize => false;
        bool IList.IsReadOnly => false;
        void ICollection.CopyTo(Array array, int index) => ((ICollection)items).CopyTo(array, index);
        bool ICollection.IsSynchronized => false;
        object ICollection.SyncRoot => this;
    }

    /// <summary>Converts values between an editor and its owner (a column or a control's Value).</summary>
    public interface IEditorDataFilter { object Convert(EditorDataFilterConvertArgs conversionArgs); }
    public enum ConversionDirection { EditorToOwner, OwnerToEditor, EditorToDisplay, DisplayToEditor }
    public class EditorDataFilterConvertArgs
    {
        public EditorDataFilterConvertArgs(ConversionDirection direction, object value, Type targetType) { Direction = direction; Value = value; TargetType = targetType; }
        public ConversionDirection Direction { get; }
        public object Value { get; }
        public Type TargetType { get; }
        public bool Handled { get; set; }
        public bool IsValid { get; set; } = true;
        /// <summary>Runs a filter; the value unchanged when the filter does not handle it.</summary>
        public static object Run(IEditorDataFilter f, ConversionDirection d, object value, Type target)
        {
            if (f == null) return value;
            var a = new EditorDataFilterConvertArgs(d, value, target);
            var r = f.Convert(a);
            return a.Handled ? r : value;
        }
    }
    public enum DrawPhase { None = 0, BeforeDrawElement = 1, BeforeDrawBackColor = 2, BeforeDrawImageBackground = 4, BeforeDrawBorders = 8, BeforeDrawForeground = 16, BeforeDrawImage = 32, AfterDrawElement = 64 }
    /// <summary>Parameters of one element's drawing.</summary>
    public struct UIElementDrawParams
    {
        public UIElementDrawParams(UIElement element, Graphics graphics) { Element = element; Graphics = graphics; }
        public UIElement Element { get; }
        public Graphics Graphics { get; }
    }
    /// <summary>Draws elements in the owner's place (kept; the stand-in's list view calls it for its item images).</summary>
    public interface IUIElementDrawFilter
    {
        DrawPhase GetPhasesToFilter(ref UIElementDrawParams drawParams);
        bool DrawElement(DrawPhase drawPhase, ref UIElementDrawParams drawParams);
    }

    /// <summary>Turns off a control's events while AllEventsEnabled is False.</summary>
    public class EventManagerBase
    {
        /// <summary>
        /// AllEventsEnabled only stores a value here, and nothing in this class holds back any
        /// event when it is false. Infragistics' event managers stop raising the control's events
        /// while it is false.
        /// </summary>
        public bool AllEventsEnabled { get; set; } = true;
    }

    public interface IValueList
    {
        string GetText(object dataValue);
        object GetValue(string text);
    }

    /// <summary>A list of value/text pairs (grid column drop-downs, combo editors).</summary>
    public class ValueList : IValueList
    {
        public ValueList() { ValueListItems = new ValueListItemsCollection { Owner = this }; Appearance = new Appearance(); ItemSettings = new ValueListItemSettings(); }
        public ValueList(int id) : this() { }
        public ValueList(int id, string key) : this() { Key = key; }
        public string Key { get; set; }
        public object Tag { get; set; }
        public ValueListItemsCollection ValueListItems { get; }
        public ValueListSortStyle SortStyle { get; set; }
        public ValueListDisplayStyle DisplayStyle { get; set; }
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public int MaxDropDownItems { get; set; } = 8;
        public int SelectedIndex { get; set; } = -1;
        public int SelectedItemIndex { get => SelectedIndex; set => SelectedIndex = value; }
        public ValueListItem SelectedItem => SelectedIndex >= 0 && SelectedIndex < ValueListItems.Count ? ValueListItems[SelectedIndex] : null;
        public ScaleImage ScaleItemImage { get; set; }
        public DropDownListAlignment DropDownListAlignment { get; set; }
        public int DropDownListMinWidth { get; set; }
        public ValueListItemSettings ItemSettings { get; }
        public ValueListItem FindByDataValue(object value) => ValueListItems.ValueListItemFromValue(value);
        public string GetText(object dataValue) { var i = FindByDataValue(dataValue); return i != null ? i.DisplayText : (dataValue == null || dataValue is DBNull ? "" : Convert.ToString(dataValue)); }
        public string GetText(int index) => ValueListItems[index].DisplayText;
        public object GetValue(string text) { foreach (var i in ValueListItems) if (string.Equals(i.DisplayText, text, StringComparison.CurrentCultureIgnoreCase)) return i.DataValue; return null; }
        public object GetValue(string text, ref int index) { for (int k = 0; k < ValueListItems.Count; k++) if (string.Equals(ValueListItems[k].DisplayText, text, StringComparison.CurrentCultureIgnoreCase)) { index = k; return ValueListItems[k].DataValue; } index = -1; return null; }
        public ValueList Clone() { var v = new ValueList { Key = Key, SortStyle = SortStyle, DisplayStyle = DisplayStyle }; foreach (var i in ValueListItems) v.ValueListItems.Add(i.DataValue, i.DisplayText); return v; }
        public void Sort() => ValueListItems.Sort(SortStyle);
    }

    public enum DropDownListAlignment { Default, Left, Right, Center }
    public class ValueListItemSettings { public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance; public Appearance HotTrackAppearance { get => _HotTrackAppearance ?? (_HotTrackAppearance = new Appearance()); set => _HotTrackAppearance = value; } Appearance _HotTrackAppearance; public bool HideItemImages { get; set; } }

    /// <summary>The value lists of a grid layout, reachable by key.</summary>
    public class ValueListsCollection : KeyedList<ValueList>
    {
        public ValueListsCollection() : base(v => v.Key) { }
        public ValueList Add(string key) { var v = new ValueList { Key = key }; AddItem(v); return v; }
        public ValueList Add(ValueList v) { AddItem(v); return v; }
        public void AddRange(object[] lists) { foreach (var o in lists) if (o is ValueList v) AddItem(v); }
    }

    /// <summary>What the controls have in common, as code that takes "any control" sees it (an
    /// interface here: the stand-ins derive from different WinForms controls).</summary>
    public interface UltraControlBase { }

    /// <summary>Mono's form, as it closes, validates every control (its WmClose runs ValidateChildren); .NET's validates only
    /// the one the user is in. A stand-in control the user is not in skips that validation: its Validating handlers and its
    /// bindings' write-back run only as on .NET.</summary>
    internal static class CloseValidation
    {
        internal static bool Skips(Control c) => !c.ContainsFocus && Array.Exists(new System.Diagnostics.StackTrace().GetFrames(), f => f.GetMethod()?.Name == "WmClose");
    }

    /// <summary>A control's element tree, from its main element.</summary>
    public interface IUltraControlElement { UIElement MainUIElement { get; } }

    /// <summary>Tool tip text shown for an element.</summary>
    public class ToolTipInfo
    {
        string text, title; DefaultableBoolean enabled;
        internal Action Changed;
        public string ToolTipText { get => text; set { text = value; Changed?.Invoke(); } }
        public string ToolTipTitle { get => title; set { title = value; Changed?.Invoke(); } }
        public ToolTipImage ToolTipImage { get; set; }
        public DefaultableBoolean Enabled { get => enabled; set { enabled = value; Changed?.Invoke(); } }
    }

    /// <summary>Drawing helpers.</summary>
    public static class DrawUtility { public static Bitmap IconToBitmap(Icon icon) => icon?.ToBitmap(); }
    public interface IToolTipItem { ToolTipInfo GetToolTipInfo(Point mousePosition, UIElement element, UIElement previousToolTipElement, ToolTipInfo toolTipInfoDefault); }
    public interface ISelectionManager { void SelectItem(object item, bool clearExistingSelection); }

    /// <summary>A part of a control under a point (stands for the Infragistics element tree: the control and, for grids, the cell or row there).</summary>
    /// <summary>A button element (base of the grid's cell edit button); Column is the column of the cell it sits in.</summary>
    public class ButtonWithStyleUIElement : UIElement { public ButtonWithStyleUIElement(UIElement parent, object context) : base(parent, parent?.Control, Rectangle.Empty, context) { } public UltraWinGrid.UltraGridColumn Column => (Context as UltraWinGrid.UltraGridCell)?.Column; }
    public class UIElement
    {
        public UIElement() { }
        public UIElement(UIElement parent, Control control, Rectangle rect, object context) { Parent = parent; Control = control; Rect = rect; Context = context; }
        public UIElement Parent { get; }
        public Control Control { get; }
        public Rectangle Rect { get; }
        public Rectangle RectInvalid => Rect;
        public Rectangle ClipRect => Rect;
        public object Context { get; }
        public bool Enabled => Control == null || Control.Enabled;
        public virtual object GetContext(Type type) => GetContext(type, true);
        public virtual object GetContext(Type type, bool checkParentElementContexts)
        {
            for (UIElement e = this; e != null; e = checkParentElementContexts ? e.Parent : null)
            {
                if (e.Context != null && (type == null || type.IsInstanceOfType(e.Context))) return e.Context;
                if (!checkParentElementContexts) break;
            }
            return null;
        }
        public object GetContext() => Context;
        /// <summary>
        /// The point is ignored, and the element itself always comes back. In Infragistics the
        /// deepest child element whose rectangle holds the point is returned.
        /// </summary>
        public virtual UIElement ElementFromPoint(Point p) => this;
        public virtual UIElement GetAncestor(Type type) { for (UIElement e = this; e != null; e = e.Parent) if (type.IsInstanceOfType(e)) return e; return null; }
        /// <summary>
        /// Only this element is tested against the type; ChildElements is never searched.
        /// Infragistics looks through the descendant elements for a match.
        /// </summary>
        public virtual UIElement GetDescendant(Type type) => type.IsInstanceOfType(this) ? this : null;
        public UIElementsCollection ChildElements { get; } = new UIElementsCollection();
        /// <summary>Gives the tool tip of this element (asked when the mouse rests on it).</summary>
        public IToolTipItem ToolTipItem { get; set; }
        /// <summary>The element the mouse last entered.</summary>
        public UIElement LastElementEntered { get; internal set; }
        public void Invalidate() => Control?.Invalidate();
    }
    public class UIElementsCollection : List<UIElement> { }

    public class UIElementEventArgs : EventArgs
    {
        public UIElementEventArgs(UIElement element) { Element = element; }
        public UIElement Element { get; }
    }

    public class BeforeExitEditModeEventArgs : CancelEventArgs
    {
        public BeforeExitEditModeEventArgs(bool forceExit, bool cancellingEditOperation) { ForceExit = forceExit; CancellingEditOperation = cancellingEditOperation; }
        public bool ForceExit { get; }
        public bool CancellingEditOperation { get; set; }
    }

    public class InitializeDataItemEventArgs : EventArgs
    {
        public InitializeDataItemEventArgs(ValueListItem item) { ValueListItem = item; }
        public ValueListItem ValueListItem { get; }
        public object Item => ValueListItem;
    }

    /// <summary>The message box of the suite (shown as a WinForms MessageBox).</summary>
    public class UltraMessageBoxManager : Component
    {
        public DialogResult ShowMessageBox(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => MessageBox.Show(text, caption, buttons, icon);
    }

    /// <summary>
    /// These are fixed values: the theme name is always empty and themes are always reported as
    /// unsupported. Infragistics reports the operating system's current visual-style state.
    /// </summary>
    public static class XPThemes { public static string CurrentThemeName => ""; public static bool ThemesSupported => false; }

    public class CalcEngine { }
}

namespace Infragistics.Shared
{
    /// <summary>Replaces the text of the controls' built-in strings (kept, applied where the stand-in shows such a string).</summary>
    public class ResourceCustomizer
    {
        readonly Dictionary<string, string> strings = new Dictionary<string, string>();
        public void SetCustomizedString(string name, string value) { strings[name] = value; }
        public string GetCustomizedString(string name) => strings.TryGetValue(name, out var v) ? v : null;
        public void ResetCustomizedString(string name) { strings.Remove(name); }
        public void ResetAllCustomizedStrings() { strings.Clear(); }
    }
    public class SubObjectBase { public object Tag { get; set; } }
}
