<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcDwgConfigure
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Tab As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpDialogues As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CbFILEDIA As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CbCMDDIA As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CbATTDIA As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents GrpUnits As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CbAUPREC As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CbLUPREC As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CbAUNITS As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CbLUNITS As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CbCOORDS As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpGrille As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblY1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpGRIDUNITY As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblX1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpGRIDUNITX As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblGRIDUNIT As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCoords As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblAUPREC As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblLUPREC As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblAUNITS As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblLUNITS As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblFILEDIA As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCMDDIA As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblATTDIA As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpLIMMAXY As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpLIMMAXX As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblLIMMAX As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpLIMMINY As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpLIMMINX As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblLIMMIN As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpSNAPUNITY As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpSNAPUNITX As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblSNAPUNIT As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblRemarques As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GrpInsbase As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel17 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpINSBASEY As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel18 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpINSBASEX As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblINSBASE As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblZ As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpINSBASEZ As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents GrpTypeLine As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpLTSCALE As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblLTSCALE As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GrpNodal As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CbPDMODE As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblPDMODE As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ImageList_Nodal As System.Windows.Forms.ImageList
    Friend WithEvents LblPDSIZE As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents OptPDSIZE As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents GrpLayers As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblLayers As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents OptLayers As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraComboEditor1 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GrpVarTexte As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpTEXTQLTY As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblTEXTQLTY As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblMIRRTEXT As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblQTEXTMODE As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblTEXTFILL As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CbMIRRTEXT As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CbQTEXTMODE As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CbTEXTFILL As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents GrpPolice As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpTextSize As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblHauteurTexte As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblPoliceStyle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblPoliceName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblStyleName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CbPoliceStyle As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CbPoliceNames As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CbTextStyles As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents GrpEffets As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpTextAngleOblique As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblAngleOblique As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpTextExpension As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblExpension As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents OptVertical As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptReflet As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptReverse As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents LblRemaques As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents GrpOptions As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnDefCfg As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblFicDefaut As System.Windows.Forms.Label
    Friend WithEvents ChpFileXML As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ChpPDSIZE As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ImageList_Fonts As System.Windows.Forms.ImageList
    Friend WithEvents LblPDSIZEUNIT As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents BtnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnClearInsBase As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BtnDefault As Infragistics.Win.Misc.UltraButton
End Class
