Partial Class CFRadiateur
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnPickd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpDistanceMur As GaldaNex.TextBoxPlus
    Friend WithEvents BtnSaveCotes As Infragistics.Win.Misc.UltraButton
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents Img_LL As System.Windows.Forms.ImageList
    Friend WithEvents Img_LD As System.Windows.Forms.ImageList
    Friend WithEvents Img_DD As System.Windows.Forms.ImageList
    Friend WithEvents Img_DC As System.Windows.Forms.ImageList
    Friend WithEvents TbRaccordements As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Pb12 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb34 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb31 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb13 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb42 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb24 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb32 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb14 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox5 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox6 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox7 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox8 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb38 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb16 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox17 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox18 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox19 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox20 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox21 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox22 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox23 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox24 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox25 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox26 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb76 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb58 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb85 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Pb67 As Infragistics.Win.UltraWinEditors.UltraPictureBox

End Class
