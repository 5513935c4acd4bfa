Partial Class CFAcPercement
	Inherits System.Windows.Forms.Form

    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Tab As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents TabPagePercement As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents TabPageOptions As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GrpRectangle As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptCE As System.Windows.Forms.RadioButton
    Friend WithEvents OptMD As System.Windows.Forms.RadioButton
    Friend WithEvents DrawPanel As System.Windows.Forms.Panel
    Friend WithEvents OptBG As System.Windows.Forms.RadioButton
    Friend WithEvents OptBD As System.Windows.Forms.RadioButton
    Friend WithEvents OptHD As System.Windows.Forms.RadioButton
    Friend WithEvents OptHG As System.Windows.Forms.RadioButton
    Friend WithEvents BtnFenêtre As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OptMG As System.Windows.Forms.RadioButton
    Friend WithEvents OptMB As System.Windows.Forms.RadioButton
    Friend WithEvents OptMH As System.Windows.Forms.RadioButton
    Friend WithEvents BtnPickLargeur As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpLargeur As GaldaNex.TextBoxPlus
    Friend WithEvents LblLargeur As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnPickLongueur As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpLongueur As GaldaNex.TextBoxPlus
    Friend WithEvents LblLongueur As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblPanel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GrpApparence As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptColor As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChpRefSolValue As GaldaNex.TextBoxPlus
    Friend WithEvents LblReference As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents OptSIA As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents GrpOptPointBase As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpZ As GaldaNex.TextBoxPlus
    Friend WithEvents LblZ As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpY As GaldaNex.TextBoxPlus
    Friend WithEvents LblY As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpX As GaldaNex.TextBoxPlus
    Friend WithEvents LblX As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents OptInsBase As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BtnPickPointBase As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpGenreDim As GaldaNex.TextBoxPlus
    Friend WithEvents LblGenre As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnPickHauteur As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpHauteur As GaldaNex.TextBoxPlus
    Friend WithEvents LblHauteur As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GrpLayers_H As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptSetColor As System.Windows.Forms.CheckBox
    Friend WithEvents LblColorCot_H As System.Windows.Forms.Label
    Friend WithEvents LblColorEti_H As System.Windows.Forms.Label

End Class
