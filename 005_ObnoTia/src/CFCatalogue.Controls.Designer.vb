Partial Class CFCatalogue
    Inherits System.Windows.Forms.Form

    Friend WithEvents TbMatériel As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents TbReference As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents BtnActualiseTarif As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GridArticleTexte As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents Tab As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents GrpEntête As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Ds_Catalogue As TelreNex.DsCatalogue
    Friend WithEvents BdsTarif As System.Windows.Forms.BindingSource
    Friend WithEvents DpdDimension As Infragistics.Win.UltraWinGrid.UltraDropDown
    Friend WithEvents UltraCalcManager1 As Infragistics.Win.UltraWinCalcManager.UltraCalcManager
    Friend WithEvents DpdUnité As Infragistics.Win.UltraWinGrid.UltraDropDown
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuDlgUnité As System.Windows.Forms.ToolStripButton
    Friend WithEvents MnuDlgDimension As System.Windows.Forms.ToolStripButton
    Friend WithEvents MnuSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GrpOptions As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblDefTarifCAN As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpDefTarifCAN As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblDefNoTabelle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents OptMultiLine As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents LblDefNoEDV As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BdsTarifToTexte As System.Windows.Forms.BindingSource
    Friend WithEvents BdsTarifToDimension As System.Windows.Forms.BindingSource
    Friend WithEvents DaArticleTarif As TelreNex.DsCatalogueTableAdapters.Article_TarifsTableAdapter
    Friend WithEvents DaArticleTexte As TelreNex.DsCatalogueTableAdapters.Article_TexteTableAdapter
    Friend WithEvents DaArticlePrix As TelreNex.DsCatalogueTableAdapters.Article_PrixTableAdapter
    Friend WithEvents DaArticleUnité As TelreNex.DsCatalogueTableAdapters.Article_UnitéTableAdapter
    Friend WithEvents DaArticleDimension As TelreNex.DsCatalogueTableAdapters.Article_DimensionTableAdapter
    Friend WithEvents DaArticleTabelles As TelreNex.DsCatalogueTableAdapters.Article_TabellesTableAdapter
    Friend WithEvents MnuDlgTabelles As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdsTabelles As System.Windows.Forms.BindingSource
    Friend WithEvents GrpAddPrix As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnAddPrix As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblListTabelle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblNoEDV As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpNoEDV As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CbTarifToTabelles As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CbTabelleAddPrix As Infragistics.Win.UltraWinEditors.UltraComboEditor
End Class
