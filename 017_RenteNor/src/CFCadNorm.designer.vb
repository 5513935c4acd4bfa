Partial Class CFCadNorm
    Inherits System.Windows.Forms.Form

#Region "Déclarations liées au TabPage1"
    Friend WithEvents TabMain As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents TabPageMainDwgAlias As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents LblDwgListAlias As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CheckLocked As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CheckActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CheckFreeze As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BtnDwgDeleteAlias As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnDwgAddNewAlias As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnDwgUpdateAlias As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnActualiseDwg As Infragistics.Win.Misc.UltraButton
    Private WithEvents ACIDwgColorList As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents GridDwgAlias As Infragistics.Win.UltraWinGrid.UltraGrid

    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton

    Friend WithEvents DaDbGroupe As TelreNex.DsAcCadNormTableAdapters.CadNorm_GroupeTableAdapter
    Friend WithEvents DaDbAlias As TelreNex.DsAcCadNormTableAdapters.CadNorm_AliasTableAdapter
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents ContextMenuGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxActualise As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxSep0 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxSelAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxSelNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxSelInverse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TypeLineEditor As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CbLineWeight As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
#End Region
    Friend WithEvents GrpDwgOptions As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GrpTypeCadNorm As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GrpDwgPrefixCadNorm As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpDwgDefPrefixCadNorm As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents GrpDwgPrefixStandard As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CkDwgPrefixLayer As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents GrpDwgPrefixAlias As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CkDwgPrefixAlias As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChpDwgDefPrefixAlias As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
