Imports Infragistics.Win.UltraWinToolTip
Imports TelreNex
Imports Infragistics.Win
Imports MelviBex
Imports Infragistics.Win.UltraWinGrid
Imports GaldaNex
Imports Infragistics.Win.UltraWinEditors

Partial Class CFAcLayersConverter
    Inherits System.Windows.Forms.Form

    Friend WithEvents Ds_AcLyConvert As DsAcLyConvert
    Friend WithEvents BdsModelToListLayers As System.Windows.Forms.BindingSource
    Friend WithEvents BdsModel As System.Windows.Forms.BindingSource
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents TabMain As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents LblListModel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GridLayers As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents BtnDeleteModel As Infragistics.Win.Misc.UltraButton
    Private WithEvents CbModel As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents BtnAddModel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnUpdateModel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GrpFileXmlData As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpFileXmlData As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblFileXmlData As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnFileXmlData As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents DaLayers As TelreNex.DsAcLyConvertTableAdapters.CadNorm_LyConvertTableAdapter
    Friend WithEvents DaModel As TelreNex.DsAcLyConvertTableAdapters.CadNorm_LyConvert_ModelTableAdapter
    Friend WithEvents CbLineWeight As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Private WithEvents ACIColorList As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CheckLocked As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CheckFreeze As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CheckActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CbLayers As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents TypeLineEditor As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents UltraToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents CbAliasName As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CbItemUse As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents BtnEditModel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Ds_AcCadNorm As DsAcCadNorm
    Friend WithEvents CbAlias As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents BdnDuplicateLayersItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContextMenuGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxActualise As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxSep0 As System.Windows.Forms.ToolStripSeparator

End Class
