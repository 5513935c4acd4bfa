// Stands in for Selrevel.WPF.ButtonControls.RoundButton (assembly SSWpfButtonControls), a button
// library that the first commit lacks: a WPF button drawn with rounded corners.
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;

namespace Selrevel.WPF.ButtonControls
{
    public class RoundButton : Button
    {
        public RoundButton()
        {
            var border = new FrameworkElementFactory(typeof(Border));
            border.SetValue(Border.CornerRadiusProperty, new CornerRadius(8));
            border.SetValue(Border.BorderThicknessProperty, new Thickness(1));
            border.SetValue(Border.BorderBrushProperty, Brushes.Gray);
            border.SetValue(Border.BackgroundProperty, new TemplateBindingExtension(BackgroundProperty));
            border.SetValue(Border.PaddingProperty, new Thickness(6, 2, 6, 2));
            var content = new FrameworkElementFactory(typeof(ContentPresenter));
            content.SetValue(HorizontalAlignmentProperty, HorizontalAlignment.Center);
            content.SetValue(VerticalAlignmentProperty, VerticalAlignment.Center);
            border.AppendChild(content);
            Template = new ControlTemplate(typeof(RoundButton)) { VisualTree = border };
        }
    }
}
