Partial Class CFRefArticles
    Inherits System.Windows.Forms.Form

    Friend WithEvents BdnListInsert As System.Windows.Forms.BindingNavigator
    Friend WithEvents BdnCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BdnMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BdnPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BdnSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BdnMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BdnSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BdnRef_All As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnRef_No As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnRef_As As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabMain As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GrpListFiles As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GridFilesList As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents GrpReference As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblCurNoArticle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CkSetNoPrincipal As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CbTarif As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents LblTextEti As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpTextEti As System.Windows.Forms.TextBox
    Friend WithEvents LblTarif As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GridArticle As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents CkStayInCatalogue As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CbDefTarif As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents GridCatalogue As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents BtnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BdsListInsert As System.Windows.Forms.BindingSource
    Friend WithEvents Ds_Pinsert As TelreNex.DsPinsert
    Friend WithEvents BdsInsertToReference As System.Windows.Forms.BindingSource
End Class
