// Stands in for the Infragistics WinForms controls: Infragistics.Win.Misc (button, label, group boxes,
// panel, splitter, validator), masked edit, progress bar, tool tips and formatted link label.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Infragistics.Win;

namespace Infragistics.Win.Misc
{
    /// <summary>
    /// Imitates Infragistics controls by subclassing the matching WinForms controls and storing
    /// most of their settings as plain properties. The button, label and group box bind their
    /// Appearance through AppearanceBase.Bind, the panel applies its Appearance at EndInit, and
    /// most other appearance objects are only stored. The tool tip manager keeps one info per
    /// control and pushes each change of it to a WinForms ToolTip.
    /// </summary>
    public enum GroupBoxViewStyle { Default, Standard, Office2000, Office2003, Office2007, Office2010, VisualStudio, VisualStudio2005, WindowsVista, XP, Style3D, OutlookGroup, OutlookGroupBox, ListBox }
    public enum GroupBoxBorderStyle { Default, None, Rectangle3D, RectangleSolid, RectangleInset, RectangleRaised, RoundedInset, RoundedRaised, RoundedShadow, RoundedSoft, RoundedSoftRectangle, RoundedSolid, HeaderBottom, HeaderDoubleSolid, HeaderSolid, Office2007RibbonGroupInner }
    public enum GroupBoxCaptionAlignment { Default, Near, Center, Far, Left, Justified }
    public enum GroupBoxHeaderPosition { Default, TopInsideBorder, TopOnBorder, LeftInsideBorder, LeftOnBorder, LeftTop, BottomInsideBorder, RightInsideBorder }
    public enum GroupBoxExpansionIndicator { Default, None, CheckBox, PlusMinus, Chevron }
    public enum ShowFocusRect { }

    /// <summary>Button (WinForms Button); Appearance.Image becomes its image.</summary>
    public class UltraButton : Button
    {
        Appearance appearance;
        public UltraButton() { SetStyle(ControlStyles.SupportsTransparentBackColor, true);  }
        public Appearance Appearance { get { if (appearance == null) Appearance = new Appearance(); return appearance; } set { appearance = AppearanceBase.Bind(this, appearance, value, ApplyAppearance); } }
        /// <summary>
        /// HotTrackAppearance and PressedAppearance are stored but never applied, so hovering or
        /// pressing shows the plain WinForms button look, unlike Infragistics, which draws these
        /// appearances.
        /// </summary>
        public Appearance HotTrackAppearance { get => _HotTrackAppearance ?? (_HotTrackAppearance = new Appearance()); set => _HotTrackAppearance = value; } Appearance _HotTrackAppearance;
        public Appearance PressedAppearance { get => _PressedAppearance ?? (_PressedAppearance = new Appearance()); set => _PressedAppearance = value; } Appearance _PressedAppearance;
        public UIElementButtonStyle ButtonStyle { get; set; }
        public bool ShowFocusRect { get; set; } = true;
        public bool ShowOutline { get; set; } = true;
        public Size ImageSize { get; set; }
        public bool UseAppStyling { get; set; } = true;
        public DefaultableBoolean UseOsThemes { get; set; }
        public DefaultableBoolean UseHotTracking { get; set; }
        public bool WrapText { get; set; } = true;
        public Color ImageTransparentColor { get; set; }
        public bool AcceptsFocus { get; set; } = true;
        public Color BackColorInternal { get => BackColor; set { try { BackColor = value; } catch (ArgumentException) { } } }
        void ApplyAppearance()
        {
            if (appearance == null) return;
            appearance.ApplyTo(this);
            if (appearance.Image is Image img) { Image = img; if (!string.IsNullOrEmpty(Text)) TextImageRelation = TextImageRelation.ImageBeforeText; }
        }
        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); ApplyAppearance(); }
        // .NET closes a modal form after the click (its modal loop reads the result the button gave); Mono's Button
        // closes it as it gives the result, before the Click handlers: here the handlers run first
        protected override void OnClick(EventArgs e)
        {
            var result = DialogResult; var form = FindForm(); var before = form?.DialogResult ?? DialogResult.None;
            DialogResult = DialogResult.None;
            try { base.OnClick(e); } finally { DialogResult = result; }
            // a result that a handler gave the form stands (in .NET the handler's overrides the button's)
            if (result != DialogResult.None && form != null && form.DialogResult == before) form.DialogResult = result;
        }
    }

    /// <summary>Label (WinForms Label).</summary>
    public class UltraLabel : Label
    {
        public UltraLabel() { SetStyle(ControlStyles.SupportsTransparentBackColor, true); }
        Appearance appearance;
        public Appearance Appearance { get { if (appearance == null) Appearance = new Appearance(); return appearance; } set { appearance = AppearanceBase.Bind(this, appearance, value, ApplyAppearance); } }
        public Appearance HotTrackAppearance { get => _HotTrackAppearance ?? (_HotTrackAppearance = new Appearance()); set => _HotTrackAppearance = value; } Appearance _HotTrackAppearance;
        public new UIElementBorderStyle BorderStyleOuter { get; set; }
        public new UIElementBorderStyle BorderStyleInner { get; set; }
        public bool UseAppStyling { get; set; } = true;
        public DefaultableBoolean UseOsThemes { get; set; }
        public bool WrapText { get; set; } = true;
        public Size ImageSize { get; set; }
        public Color ImageTransparentColor { get; set; }
        public DefaultableBoolean UseFlatMode { get; set; }
        public Color BackColorInternal { get => BackColor; set { try { BackColor = value; } catch (ArgumentException) { } } }
        /// <summary>Horizontal and vertical padding as a Size, as the label's designer sets it.</summary>
        public new Size Padding { get => new Size(base.Padding.Left, base.Padding.Top); set => base.Padding = new Padding(value.Width, value.Height, value.Width, value.Height); }
        void ApplyAppearance()
        {
            if (appearance == null) return;
            appearance.ApplyTo(this);
            if (appearance.Image is Image img) Image = img;
            switch (appearance.TextHAlign)
            {
                case HAlign.Center: TextAlign = appearance.TextVAlign == VAlign.Top ? ContentAlignment.TopCenter : appearance.TextVAlign == VAlign.Bottom ? ContentAlignment.BottomCenter : ContentAlignment.MiddleCenter; break;
                case HAlign.Right: TextAlign = appearance.TextVAlign == VAlign.Top ? ContentAlignment.TopRight : appearance.TextVAlign == VAlign.Bottom ? ContentAlignment.BottomRight : ContentAlignment.MiddleRight; break;
                case HAlign.Left: TextAlign = appearance.TextVAlign == VAlign.Top ? ContentAlignment.TopLeft : appearance.TextVAlign == VAlign.Bottom ? ContentAlignment.BottomLeft : ContentAlignment.MiddleLeft; break;
            }
        }
        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); ApplyAppearance(); }
    }

    /// <summary>Group box (WinForms GroupBox).</summary>
    public class UltraGroupBox : GroupBox, ISupportInitialize
    {
        public UltraGroupBox() { SetStyle(ControlStyles.SupportsTransparentBackColor, true); }
        Appearance appearance;
        public Appearance Appearance { get { if (appearance == null) Appearance = new Appearance(); return appearance; } set { appearance = AppearanceBase.Bind(this, appearance, value, ApplyAppearance); } }
        void ApplyAppearance() => appearance?.ApplyTo(this);
        public Appearance HeaderAppearance { get => _HeaderAppearance ?? (_HeaderAppearance = new Appearance()); set => _HeaderAppearance = value; } Appearance _HeaderAppearance;
        public Appearance ContentAreaAppearance { get => _ContentAreaAppearance ?? (_ContentAreaAppearance = new Appearance()); set => _ContentAreaAppearance = value; } Appearance _ContentAreaAppearance;
        public GroupBoxViewStyle ViewStyle { get; set; }
        public new GroupBoxBorderStyle BorderStyle { get; set; }
        public GroupBoxBorderStyle HeaderBorderStyle { get; set; }
        public GroupBoxCaptionAlignment CaptionAlignment { get; set; }
        public GroupBoxHeaderPosition HeaderPosition { get; set; }
        public bool UseAppStyling { get; set; } = true;
        public DefaultableBoolean UseOsThemes { get; set; }
        public bool SupportThemes { get; set; }
        public Color BorderColor { get; set; }
        public GroupBoxContentPadding ContentPadding { get; } = new GroupBoxContentPadding();
        public Color BackColorInternal { get => BackColor; set { try { BackColor = value; } catch (ArgumentException) { } } }
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>Panel of an expandable group box.</summary>
    public class UltraExpandableGroupBoxPanel : Panel {
        public UltraExpandableGroupBoxPanel() { SetStyle(ControlStyles.SupportsTransparentBackColor, true); } }

    /// <summary>Expandable group box: a GroupBox whose panel folds away when Expanded is False.</summary>
    public class UltraExpandableGroupBox : GroupBox, ISupportInitialize
    {
        public UltraExpandableGroupBox() { SetStyle(ControlStyles.SupportsTransparentBackColor, true); }
        bool expanded = true;
        Size expandedSize;
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public Appearance HeaderAppearance { get => _HeaderAppearance ?? (_HeaderAppearance = new Appearance()); set => _HeaderAppearance = value; } Appearance _HeaderAppearance;
        public GroupBoxViewStyle ViewStyle { get; set; }
        public new GroupBoxBorderStyle BorderStyle { get; set; }
        public GroupBoxHeaderPosition HeaderPosition { get; set; }
        public GroupBoxExpansionIndicator ExpansionIndicator { get; set; }
        public GroupBoxCaptionAlignment CaptionAlignment { get; set; }
        public HeaderClickAction HeaderClickAction { get; set; }
        public bool UseAppStyling { get; set; } = true;
        public DefaultableBoolean UseOsThemes { get; set; }
        public Appearance ContentAreaAppearance { get => _ContentAreaAppearance ?? (_ContentAreaAppearance = new Appearance()); set => _ContentAreaAppearance = value; } Appearance _ContentAreaAppearance;
        public Size ExpandedSize { get => expandedSize; set => expandedSize = value; }
        public event EventHandler ExpandedStateChanged;
        public event CancelEventHandler ExpandedStateChanging;
        public bool Expanded
        {
            get => expanded;
            set
            {
                if (expanded == value) return;
                var c = new CancelEventArgs(); ExpandedStateChanging?.Invoke(this, c); if (c.Cancel) return;
                expanded = value;
                if (!value) { expandedSize = Size; Height = 22; } else if (!expandedSize.IsEmpty) Size = expandedSize;
                foreach (Control ctl in Controls) ctl.Visible = value;
                ExpandedStateChanged?.Invoke(this, EventArgs.Empty);
            }
        }
        /// <summary>
        /// Clicking the header does not toggle Expanded here, whatever HeaderClickAction is set to,
        /// unlike Infragistics, where ToggleExpansion folds or unfolds the box on a header click.
        /// </summary>
        protected override void OnClick(EventArgs e) { base.OnClick(e); }
        public void BeginInit() { }
        public void EndInit() { if (expandedSize.IsEmpty) expandedSize = Size; }
    }
    public enum HeaderClickAction { Default, None, ToggleExpansion }
    /// <summary>Inner margins of a group box (kept).</summary>
    public class GroupBoxContentPadding { public int Left { get; set; } public int Top { get; set; } public int Right { get; set; } public int Bottom { get; set; } }

    /// <summary>Panel; ClientArea is the panel itself.</summary>
    public class UltraPanel : Panel, ISupportInitialize
    {
        public UltraPanel() { SetStyle(ControlStyles.SupportsTransparentBackColor, true); }
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        /// <summary>
        /// Children added through ClientArea land directly on the panel, unlike Infragistics, whose
        /// UltraPanel gives a separate inner client-area control.
        /// </summary>
        public Panel ClientArea => this;
        public new UIElementBorderStyle BorderStyle { get; set; }
        public bool UseAppStyling { get; set; } = true;
        public void BeginInit() { }
        public void EndInit() { Appearance?.ApplyTo(this); }
    }

    /// <summary>Splitter (WinForms Splitter).</summary>
    public class UltraSplitter : Splitter
    {
        public UltraSplitter() { SetStyle(ControlStyles.SupportsTransparentBackColor, true); }
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public int RestoreExtent { get; set; }
        public Appearance ButtonAppearance { get => _ButtonAppearance ?? (_ButtonAppearance = new Appearance()); set => _ButtonAppearance = value; } Appearance _ButtonAppearance;
        public Appearance CollapsedAppearance { get => _CollapsedAppearance ?? (_CollapsedAppearance = new Appearance()); set => _CollapsedAppearance = value; } Appearance _CollapsedAppearance;
        public Appearance CollapsedButtonAppearance { get => _CollapsedButtonAppearance ?? (_CollapsedButtonAppearance = new Appearance()); set => _CollapsedButtonAppearance = value; } Appearance _CollapsedButtonAppearance;
        public Appearance PressedButtonAppearance { get => _PressedButtonAppearance ?? (_PressedButtonAppearance = new Appearance()); set => _PressedButtonAppearance = value; } Appearance _PressedButtonAppearance;
        public Appearance HotTrackButtonAppearance { get => _HotTrackButtonAppearance ?? (_HotTrackButtonAppearance = new Appearance()); set => _HotTrackButtonAppearance = value; } Appearance _HotTrackButtonAppearance;
        public int ButtonExtent { get; set; }
        public new UIElementBorderStyle BorderStyle { get; set; }
        public UIElementButtonStyle ButtonStyle { get; set; }
        public Color DragIndicatorColor { get; set; }
        public bool UseAppStyling { get; set; } = true;
    }

    /// <summary>Validator component (its settings are kept).</summary>
    public class UltraValidator : Component, ISupportInitialize
    {
        public UltraValidator() { }
        public UltraValidator(IContainer container) { container?.Add(this); }
        public Control ContainingControl { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }
}

namespace Infragistics.Win.UltraWinMaskedEdit
{
    public enum MaskMode { Raw, IncludeLiterals, IncludePromptChars, IncludeBoth, IncludeLiteralsWithPadding }
    public enum EditAsType { UseSpecifiedMask, AlphaNumeric, Date, DateTime, Double, Integer, String, Time, Currency }

    public class MaskValidationErrorEventArgs : EventArgs
    {
        public MaskValidationErrorEventArgs(string message) { Message = message; }
        public string Message { get; }
        public bool Beep { get; set; }
        public bool RetainFocus { get; set; }
    }
    public delegate void MaskValidationErrorEventHandler(object sender, MaskValidationErrorEventArgs e);

    /// <summary>Masked editor (a text editor; the mask is kept). IsFullyInput: every mask position
    /// is filled (literals typed or not); leaving a partly filled field raises MaskValidationError.</summary>
    public class UltraMaskedEdit : Infragistics.Win.UltraWinEditors.TextEditorControlBase
    {
        public string InputMask { get; set; }
        public EditAsType EditAs { get; set; }
        public MaskMode DataMode { get; set; }
        public MaskMode DisplayMode { get; set; }
        public MaskMode ClipMode { get; set; }
        public char PromptChar { get; set; } = '_';
        public int NonAutoSizeHeight { get; set; }
        public event MaskValidationErrorEventHandler MaskValidationError;
        /// <summary>True when every mask position holds a character (typed literals and prompt characters aside).</summary>
        public bool IsFullyInput
        {
            get
            {
                string mask = (InputMask ?? "").Replace(">", "").Replace("<", "");
                var literals = new HashSet<char>(); int needed = 0, typed = 0;
                foreach (char c in mask) if ("#09L?Aa&C".IndexOf(c) >= 0) needed++; else literals.Add(c);
                foreach (char c in Text) if (c != PromptChar && !literals.Contains(c)) typed++;
                return needed > 0 && typed == needed;
            }
        }
        protected override void OnValidating(CancelEventArgs e)
        {
            base.OnValidating(e);
            if (Text.Length > 0 && !IsFullyInput && MaskValidationError != null)
            {
                var args = new MaskValidationErrorEventArgs("Input is incomplete.");
                MaskValidationError(this, args);
                e.Cancel = args.RetainFocus;
            }
        }
    }
}

namespace Infragistics.Win.UltraWinProgressBar
{
    public enum ProgressBarStyle { Default, Continuous, Segmented, SegmentedPartial, ColorFadeAnimation, Marquee, Office2007Continuous }

    /// <summary>Progress bar (WinForms ProgressBar); Value, Minimum, Maximum.</summary>
    public class UltraProgressBar : ProgressBar
    {
        public UltraProgressBar() { SetStyle(ControlStyles.SupportsTransparentBackColor, true); }
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public Appearance FillAppearance { get => _FillAppearance ?? (_FillAppearance = new Appearance()); set => _FillAppearance = value; } Appearance _FillAppearance;
        /// <summary>
        /// Only Marquee is kept. Segmented and every other style are set, and read back, as
        /// Continuous, unlike Infragistics, which keeps the style that was set.
        /// </summary>
        public new ProgressBarStyle Style { get => base.Style == System.Windows.Forms.ProgressBarStyle.Marquee ? ProgressBarStyle.Marquee : ProgressBarStyle.Continuous; set => base.Style = value == ProgressBarStyle.Marquee ? System.Windows.Forms.ProgressBarStyle.Marquee : System.Windows.Forms.ProgressBarStyle.Continuous; }
        public UIElementBorderStyle BorderStyle { get; set; }
        public bool UseAppStyling { get; set; } = true;
        public DefaultableBoolean UseOsThemes { get; set; }
        public new int Value { get => base.Value; set => base.Value = Math.Max(Minimum, Math.Min(Maximum, value)); }
        public double Percent => Maximum == Minimum ? 0 : 100.0 * (Value - Minimum) / (Maximum - Minimum);
    }
}

namespace Infragistics.Win.UltraWinToolTip
{
    /// <summary>The tool tip of one control.</summary>
    public class UltraToolTipInfo : ToolTipInfo
    {
        public UltraToolTipInfo() { }
        public UltraToolTipInfo(string toolTipText, ToolTipImage toolTipImage, string toolTipTitle, DefaultableBoolean enabled)
        { ToolTipText = toolTipText; ToolTipImage = toolTipImage; ToolTipTitle = toolTipTitle; Enabled = enabled; }
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public Appearance ToolTipTitleAppearance { get => _ToolTipTitleAppearance ?? (_ToolTipTitleAppearance = new Appearance()); set => _ToolTipTitleAppearance = value; } Appearance _ToolTipTitleAppearance;
        public Appearance ToolTipTextAppearance { get => _ToolTipTextAppearance ?? (_ToolTipTextAppearance = new Appearance()); set => _ToolTipTextAppearance = value; } Appearance _ToolTipTextAppearance;
        public int ToolTipTextStyle { get; set; }
        /// <summary>Formatted (markup) tool tip text, kept as the plain text.</summary>
        public string ToolTipTextFormatted { get => ToolTipText; set => ToolTipText = value; }
        public void Dispose() { }
    }

    /// <summary>Tool tips of controls (WinForms ToolTip underneath).</summary>
    public class UltraToolTipManager : Component, ISupportInitialize
    {
        readonly ToolTip tip = new ToolTip();
        readonly Dictionary<Control, UltraToolTipInfo> infos = new Dictionary<Control, UltraToolTipInfo>();
        public UltraToolTipManager() { }
        public UltraToolTipManager(IContainer container) { container?.Add(this); }
        public Control ContainingControl { get; set; }
        public int InitialDelay { get => tip.InitialDelay; set => tip.InitialDelay = value; }
        public int AutoPopDelay { get => tip.AutoPopDelay; set => tip.AutoPopDelay = value; }
        public bool Enabled { get => tip.Active; set => tip.Active = value; }
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public int DisplayStyle { get; set; }
        public int ToolTipImage { get; set; }
        public UltraToolTipInfo GetUltraToolTip(Control control)
        {
            if (!infos.TryGetValue(control, out var i)) { i = new UltraToolTipInfo(); SetUltraToolTip(control, i); }
            return i;
        }
        /// <summary>Gives a control its tool tip; later changes of the info (text, title, Enabled) show at once.</summary>
        public void SetUltraToolTip(Control control, UltraToolTipInfo info)
        {
            if (control == null) return;
            infos[control] = info;
            if (info != null) info.Changed = () => Apply(control, info);
            Apply(control, info);
        }
        void Apply(Control control, UltraToolTipInfo info)
        {
            string text = info == null || info.Enabled == DefaultableBoolean.False ? null : info.ToolTipText;
            if (info != null && !string.IsNullOrEmpty(info.ToolTipTitle)) tip.ToolTipTitle = info.ToolTipTitle;
            // composite stand-ins (grid, combo) show their tip over their inner controls too
            void Set(Control c) { if (tip.GetToolTip(c) != (text ?? "")) tip.SetToolTip(c, text); foreach (Control k in c.Controls) Set(k); }
            Set(control);
        }
        public void ShowToolTip(Control control) { var i = GetUltraToolTip(control); if (!string.IsNullOrEmpty(i.ToolTipText)) tip.Show(i.ToolTipText, control, 0, control.Height, 3000); }
        public void ShowToolTip(Control control, Point location) { var i = GetUltraToolTip(control); if (!string.IsNullOrEmpty(i.ToolTipText)) tip.Show(i.ToolTipText, control, control.PointToClient(location), 3000); }
        public void HideToolTip() { foreach (var c in infos.Keys) tip.Hide(c); }
        public void BeginInit() { }
        public void EndInit() { foreach (var kv in infos) SetUltraToolTip(kv.Key, kv.Value); }
        protected override void Dispose(bool disposing) { if (disposing) tip.Dispose(); base.Dispose(disposing); }
    }
}

namespace Infragistics.Win.FormattedLinkLabel
{
    public enum TreatValueAs { Auto, FormattedText, Text, URL, Url = URL }

    /// <summary>Link label (WinForms LinkLabel); clicking a URL value opens it.</summary>
    public class UltraFormattedLinkLabel : LinkLabel
    {
        public UltraFormattedLinkLabel() { SetStyle(ControlStyles.SupportsTransparentBackColor, true); }
        public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance;
        public TreatValueAs TreatValueAs { get; set; }
        public object Value { get => Text; set => Text = Convert.ToString(value); }
        public bool UseAppStyling { get; set; } = true;
        public bool ShowTitleToolTips { get; set; }
        public new UIElementBorderStyle BorderStyle { get; set; }
        public Infragistics.Win.UltraWinScrollBar.ScrollBarDisplayStyle ScrollBarDisplayStyle { get; set; }
        protected override void OnLinkClicked(LinkLabelLinkClickedEventArgs e)
        {
            base.OnLinkClicked(e);
            if (TreatValueAs == TreatValueAs.URL && !string.IsNullOrEmpty(Text)) { try { System.Diagnostics.Process.Start(Text); } catch (Exception) { } }
        }
        public Appearance LinkAppearance { get => _LinkAppearance ?? (_LinkAppearance = new Appearance()); set => _LinkAppearance = value; } Appearance _LinkAppearance;
        public Appearance VisitedLinkAppearance { get => _VisitedLinkAppearance ?? (_VisitedLinkAppearance = new Appearance()); set => _VisitedLinkAppearance = value; } Appearance _VisitedLinkAppearance;
        public Appearance ActiveLinkAppearance { get => _ActiveLinkAppearance ?? (_ActiveLinkAppearance = new Appearance()); set => _ActiveLinkAppearance = value; } Appearance _ActiveLinkAppearance;
        public Appearance HotTrackLinkAppearance { get => _HotTrackLinkAppearance ?? (_HotTrackLinkAppearance = new Appearance()); set => _HotTrackLinkAppearance = value; } Appearance _HotTrackLinkAppearance;
    }
}
