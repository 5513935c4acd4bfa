Partial Class CFAcRedefBlock
    Inherits System.Windows.Forms.Form

    Friend WithEvents LwMain As Infragistics.Win.UltraWinListView.UltraListView

    Friend WithEvents GrpOptions As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton

    Friend WithEvents OptIncludeAppPathFolder As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptIncludeSubFolder As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BtnPathBlockFiles As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblDirRecherche As Label
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ImageList As ImageList
    Friend WithEvents BtnRechercher As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpPathBlockFiles As TextBox
    Friend WithEvents CtxListView As ContextMenuStrip
    Friend WithEvents TsSelAlls As ToolStripMenuItem
    Friend WithEvents TsSelNone As ToolStripMenuItem
    Friend WithEvents TsSelInverse As ToolStripMenuItem
    Friend WithEvents UltraToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents OptIncludeBlockInFile As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents Tabs As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents TsExcludeBloc As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraPanel4 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraPanel6 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents LblExcludde As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LwExcludeFile As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents ExclusionSplitter As Infragistics.Win.Misc.UltraSplitter
    Friend WithEvents UltraPanel5 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnRemoveExcludeBlock As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAddExcludeBlock As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraPanel2 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents LblSearchFileBlocks As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LwSearchFilesAndBlocks As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents UltraPanel1 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents BtnRemoveExcludeFile As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAddExcludeFile As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnFindExtBlocks As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LwExcludeBlock As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents TsExcludeFile As ToolStripMenuItem
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents LwSearchFolderPath As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents UltraPanel3 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents CkIncludeSubFolders As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraPanel7 As Infragistics.Win.Misc.UltraPanel
End Class
