Partial Class CFsMateriel
    Inherits System.Windows.Forms.Form

    Friend WithEvents CkFmMateriel As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BtnActualiseMateriel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpMatCols As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptMColPrixPrefab As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptMColPrixBrut As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptMColPrixNet As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptMcolCAN As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents GrpOptMatTotal As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptMatTotal As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents BtnImpMateriel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GridMateriel As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents CbDefTarif As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents TbPrefabrication As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GrpFmPrefabrication As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CkFmPrefabrication As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents GrpPrefSort As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptPrefSort As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents BtnActualisePrefabrication As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpOptPrefTotal As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptPrefTotal As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents GrpPrefCols As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptPColPrixPrefab As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptPColPrixBrut As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptPColPrixNet As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptPcolCAN As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BtnImpPrefabrication As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GridPrefabrication As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents BtnGroupMat As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnImpObjet As Infragistics.Win.Misc.UltraButton
End Class
