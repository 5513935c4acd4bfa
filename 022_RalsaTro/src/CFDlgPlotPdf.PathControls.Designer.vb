Partial Class CFDlgPlotPdf
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TsRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnDefaultValues As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnCheckCible As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnCheckSource As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpDwgFileName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblDwgName As System.Windows.Forms.Label
    Friend WithEvents GrpFilesTest As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnTest As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblFullNasPdfName As System.Windows.Forms.Label
    Friend WithEvents ChpFullNasPdfName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents GrpPathPublish As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpIpNasClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblIpNasClient As System.Windows.Forms.Label
    Friend WithEvents ChpIpServerClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblIpServerClient As System.Windows.Forms.Label
    Friend WithEvents ChpRootNasClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblRootNasClient As System.Windows.Forms.Label
    Friend WithEvents ChpRootServerClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblRootServerClient As System.Windows.Forms.Label
    Friend WithEvents GrpPathData As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpPathDatas As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblPathDatas As System.Windows.Forms.Label
    Friend WithEvents BtnApplyValues As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnApplyDefault As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpPathSupport As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblPathSupport As System.Windows.Forms.Label
End Class
