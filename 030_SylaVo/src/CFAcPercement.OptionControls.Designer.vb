Partial Class CFAcPercement
    Inherits System.Windows.Forms.Form

    Friend WithEvents LblColorPer_H As System.Windows.Forms.Label
    Friend WithEvents LblLayerCot_H As System.Windows.Forms.Label
    Friend WithEvents LstLayerCot_H As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblLayerEti_H As System.Windows.Forms.Label
    Friend WithEvents LstLayerEti_H As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents OptInsLayerEti As System.Windows.Forms.CheckBox
    Friend WithEvents LblLayerPer_H As System.Windows.Forms.Label
    Friend WithEvents LstLayerPer_H As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents OptInsLayerPer As System.Windows.Forms.CheckBox
    Friend WithEvents GrpDossier As Infragistics.Win.Misc.UltraGroupBox

    Friend WithEvents BtnDirPercement As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblDirPercement As System.Windows.Forms.Label
    Friend WithEvents ImgPBOX As System.Windows.Forms.ImageList
    Friend WithEvents CbGenre As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ChpRefSolText As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CbTMStyle As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents TabType As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GrpOptType_H As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptTypeSIA_H As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GrpOptType_V As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptTypeSIA_V As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents OptCombiné As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CbPbox As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LkURL As Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
    Friend WithEvents GrpLayers_V As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblColorCot_V As System.Windows.Forms.Label
    Friend WithEvents LblColorEti_V As System.Windows.Forms.Label
    Friend WithEvents LblColorPer_V As System.Windows.Forms.Label
    Friend WithEvents LblLayerCot_V As System.Windows.Forms.Label
    Friend WithEvents LstLayerCot_V As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblLayerEti_V As System.Windows.Forms.Label
    Friend WithEvents LstLayerEti_V As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblLayerPer_V As System.Windows.Forms.Label
    Friend WithEvents LstLayerPer_V As Infragistics.Win.UltraWinEditors.UltraComboEditor

    Friend WithEvents BtnFilePercement As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblFilePercement As System.Windows.Forms.Label
    Friend WithEvents GrpOptLayers As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptHVLayers As System.Windows.Forms.CheckBox
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents OptInsEtiquette As System.Windows.Forms.CheckBox
    Friend WithEvents GrpEtiDivers As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpEtiArrowSize As GaldaNex.TextBoxPlus
    Friend WithEvents LblEtiArrowSize As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpEtiScale As GaldaNex.TextBoxPlus
    Friend WithEvents LblEtiScale As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpEtiBreakSize As GaldaNex.TextBoxPlus
    Friend WithEvents LblEtiBreakSize As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpEtiDoglegLength As GaldaNex.TextBoxPlus
    Friend WithEvents LblEtiDoglegLength As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpPrefixRefSol As GaldaNex.TextBoxPlus
    Friend WithEvents GrpTransparency As Infragistics.Win.Misc.UltraGroupBox
End Class
