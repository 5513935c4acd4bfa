Partial Public Class CFInsertSym
    Inherits System.Windows.Forms.Form

    Friend WithEvents CtxMenuMateriel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxMatNouv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxMatMod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxMatSup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxMatActualise As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxMatInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxMenuType As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxTypeNouv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxTypeMod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxTypeSup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxTypeActualise As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxTypeInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxMenuTypeSymbole As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxTypeSymboleNouv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxTypeSymboleMod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxTypeSymboleSup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxTypeSymboleActualise As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxTypeSymboleInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxMenuListFiles As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxLstFilesActualise As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxLstFilesOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxLstFilesInsert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImglSymbole As System.Windows.Forms.ImageList
    Friend WithEvents ImglVues As System.Windows.Forms.ImageList
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents ImglReference As System.Windows.Forms.ImageList
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents ImageList_11x11 As System.Windows.Forms.ImageList
    Friend WithEvents CtxFilterRef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxRenommer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxSupprimer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents BtnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GridFiles As Infragistics.Win.UltraWinGrid.UltraGrid
End Class
