Partial Class CFsMateriel
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnActualiseObjet As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnImportObjet As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GridObjets As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Divers As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents LblRemLstPref As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblRemLstMat As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpRemLstPref As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpRemLstMat As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GridClients As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents LblDefTarif As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GridCatalogue As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents OptDebitageRegroup As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents GrpDebitageSort As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptDebitageSort As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents GrpOptDebitageTotal As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptDebitageTotal As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents GrpDebitageCols As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptDColPrixPrefab As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptDColPrixBrut As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptDColPrixNet As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptDcolCAN As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BtnImpDebitage As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnActualiseDébitage As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GridDebitage As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents GrpEntête As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CbTarif As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents CbAdresse As Infragistics.Win.UltraWinGrid.UltraCombo

End Class
