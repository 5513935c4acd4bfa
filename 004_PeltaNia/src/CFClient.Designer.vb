<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFClient
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BdnClient As System.Windows.Forms.BindingNavigator
    Friend WithEvents BdnAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BdnDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BdnPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BdnMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SCom_ClientTableAdapter As TelreNex.DsDatasTableAdapters.sCom_ClientTableAdapter
    Friend WithEvents GrpDétail As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents PanelDétail As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents LblEntête As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpNoClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblNoClient As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpAdresse As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblAdresse As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpProfession As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblProfession As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpPrenom As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblPrenom As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpNom As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblNom As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpCanton As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblCanton As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblVille As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpCodePostal As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblCodePostal As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpTel As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblTel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpNatel As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblNatel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpFax As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblFax As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpEmail As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblEmail As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpURL As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblURL As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GridClient As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SCom_ContactTableAdapter As TelreNex.DsDatasTableAdapters.sCom_ContactTableAdapter
    Friend WithEvents BdsClient As System.Windows.Forms.BindingSource
    Friend WithEvents Ds_Datas As TelreNex.DsDatas
    Friend WithEvents BdnEscItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents SCom_ObjetTableAdapter As TelreNex.DsDatasTableAdapters.sCom_ObjetTableAdapter
    Friend WithEvents LkURL As Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpVille As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents SCom_CodePostalTableAdapter As TelreNex.DsDatasTableAdapters.sCom_CodePostalTableAdapter
    Friend WithEvents UltraToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BdnImporte As System.Windows.Forms.ToolStripButton
    Friend WithEvents CbVille As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents CbCodePostal As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents LblCatégorie As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CbCatégorie As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CbEntête As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents BdnImprime As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BdnFdClearAllFilter As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdsCodePays As System.Windows.Forms.BindingSource
    Friend WithEvents CbPays As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblPays As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblAdresse2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpAdresse2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblAdresse1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpAdresse1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTextEditor2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraComboEditor1 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTextEditor3 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraComboEditor2 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraComboEditor3 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraCombo1 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraCombo2 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraFormattedLinkLabel1 As Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
    Friend WithEvents UltraTextEditor4 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTextEditor5 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents Tab As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents CbIndice As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblIndice As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDateModification As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDateSaisie As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCommentaires As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpCommentaires As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpDateModification As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents ChpDateSaisie As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents CtxMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxErase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxEraseFilters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BdsObjet As System.Windows.Forms.BindingSource
    Friend WithEvents BdsContact As System.Windows.Forms.BindingSource
    Friend WithEvents GridObjet As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents GridContacts As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents TsDetailAffaires As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsDetailContactsAffaires As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsContacts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsAffaires As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsOptListClients As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TsDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsDetailContacts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LblDateNaissance As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpDateNaissance As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents UltraPanel2 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraSplitter As Infragistics.Win.Misc.UltraSplitter
    Friend WithEvents UltraPanel1 As Infragistics.Win.Misc.UltraPanel
End Class
