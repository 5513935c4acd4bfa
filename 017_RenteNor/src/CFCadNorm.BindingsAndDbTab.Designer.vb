Partial Class CFCadNorm
    Inherits System.Windows.Forms.Form

    Friend WithEvents OptTypeCadNorm As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents Ds_DwgCadNorm As TelreNex.DsAcCadNorm
    Friend WithEvents CbAlias As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents DaDbGroupe_Alias As TelreNex.DsAcCadNormTableAdapters.CadNorm_Groupe_AliasTableAdapter
    Friend WithEvents BdsDbGroupeToAlias As System.Windows.Forms.BindingSource
    Friend WithEvents BdsDbAlias As System.Windows.Forms.BindingSource
    Friend WithEvents BdsDbGroupe As System.Windows.Forms.BindingSource
    Friend WithEvents CbLayers As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents BdsDwgAlias As System.Windows.Forms.BindingSource
    Friend WithEvents BdsDwgGroupe As System.Windows.Forms.BindingSource
    Friend WithEvents BdsDwgGroupeToAlias As System.Windows.Forms.BindingSource
    Friend WithEvents Ds_DbCadNorm As TelreNex.DsAcCadNorm
    Friend WithEvents TabPageMainDbAlias As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents LblDbListAlias As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnDbDeleteAlias As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnDbAddNewAlias As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnDbUpdateAlias As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GridDbAlias As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents BtnActualiseDb As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpExporteToDwg As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnExporteToDwg As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OptExporteToDwg As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabDwg As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents BtnDbUsePrefixe As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpDbPrfGrpCadNorm As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpDbPrfGrpCadNorm As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents GrpDbPrfGrpLayer As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpDbPrfGrpLayer As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents GrpDbPrfGrpAlias As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpDbPrfGrpAlias As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
