Partial Class CFInsertSym
    Inherits System.Windows.Forms.Form

    Friend WithEvents CbInsItemName As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents BtnOpenDwg As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnInsertSym As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnRazFiltre As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnReference As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblDésignation As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ExpGrpOptFiltre As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel1 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents BtnAdvanceFiltre As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpFiltre3 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpFiltre2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpFiltre1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents LblFiltre As Label
    Friend WithEvents OptGetRef As CheckBox
    Friend WithEvents BtnActualise As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnVT As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnVD As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnVC As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnVA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CkInsToLayer As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChpDirMateriel As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblCFC As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnSS_T As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnSS_O As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnSS_E As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnSS_V As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnSS_C As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnSS_S As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GridTypeSymbole As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents GridType As Infragistics.Win.UltraWinGrid.UltraGrid
End Class
