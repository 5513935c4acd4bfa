Partial Class CFRadiateur
    Inherits System.Windows.Forms.Form

    Friend WithEvents Pb89 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb69 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb88 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb66 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb86 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb68 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb75 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox38 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb57 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox40 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb98 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb96 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox44 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb99 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Pb108 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb106 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb104 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox3 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb102 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox4 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox9 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb129 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox10 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb128 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb126 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox12 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb41 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb23 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents ChpDésignation As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpPrefix As GaldaNex.TextBoxPlus
    Friend WithEvents CbRtype As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ChpDimension As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
