// Stands in for the Infragistics WinForms controls: Infragistics.Win.UltraWinScrollBar settings (kept as plain values).
namespace Infragistics.Win.UltraWinScrollBar
{
    public enum ScrollBarDisplayStyle { Default, Automatic, Always, Never }
    public class ScrollBarLook { public Appearance Appearance { get => _Appearance ?? (_Appearance = new Appearance()); set => _Appearance = value; } Appearance _Appearance; }
}
