// Stands in for the Infragistics WPF editors (Infragistics.Controls.Editors: ValueInput, XamMaskedInput)
// used by 037 and 038: a TextBox whose Value follows its Text; the mask is kept but not drawn.
using System.Windows;
using System.Windows.Controls;
using System.Windows.Markup;

[assembly: XmlnsDefinition("http://schemas.infragistics.com/xaml", "Infragistics.Controls.Editors")]

namespace Infragistics.Controls.Editors
{
    public class ValueInput : TextBox
    {
        public static readonly DependencyProperty ValueProperty = DependencyProperty.Register(
            "Value", typeof(object), typeof(ValueInput),
            new FrameworkPropertyMetadata(null, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault,
                (d, e) => { var t = (ValueInput)d; var s = e.NewValue?.ToString() ?? ""; if (t.Text != s) t.Text = s; }));

        public object Value
        {
            get => GetValue(ValueProperty);
            set => SetValue(ValueProperty, value);
        }

        protected override void OnTextChanged(TextChangedEventArgs e)
        {
            base.OnTextChanged(e);
            if ((Value?.ToString() ?? "") != Text) Value = Text;
        }
    }

    public class XamMaskedInput : ValueInput
    {
        public string Mask { get; set; }
    }
}
