' Declares the fields of a Windows Forms window built from Infragistics grids, combos, editors and
' a status bar, plus standard binding sources, a binding navigator and a typed table adapter from
' DsCatalogue. The designer-created controls are held in Friend WithEvents fields, so event
' handlers in other parts of this partial class can attach with Handles clauses. Private fields
' hold the form's own state: load flags, current article values, dialog instances, grid element
' references, a layout file name, an OleDb connection and change flags. Dispose releases the
' designer container before the base form tears down its handle and child controls.
Imports System.Data.OleDb

Imports Infragistics.Shared     'Pour DataErrorinfo
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win.UltraWinEditors

Imports Infragistics.Win.UltraWinStatusBar

Imports TelreNex.DsCatalogueTableAdapters
Imports TelreNex.DsCatalogue

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CFCatalogue
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing is True only for an explicit Dispose call, not finalization, so managed
        ' components are released only then; components stays Nothing when the designer added
        ' nothing that needs a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case, so the base Form still frees its window handle and child controls
        ' even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents makes each assignment to these fields rewire any Handles-clause handlers, and
    ''' Friend lets other code in the same assembly reach the controls.
    ''' </summary>
    Friend WithEvents OptListe As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents GridArticlePrix As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents MnuStripCommun As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxActualise As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxSep0 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxSelAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxSelNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CbTarif As Infragistics.Win.UltraWinGrid.UltraCombo
    ''' <summary>
    ''' Each BindingSource sits between data and bound controls and tracks a current position, so
    ''' controls bound through the same source move together when that position changes.
    ''' </summary>
    Friend WithEvents BdsTexteToPrix As System.Windows.Forms.BindingSource
    Friend WithEvents BdsTarifToSettings As System.Windows.Forms.BindingSource
    Friend WithEvents ChpDefNoEDV As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpDefNoUnité As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents LblDefNoUnité As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CbDefNoTabelle As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents MnuNewTarif As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuSaveColumnChooser As System.Windows.Forms.ToolStripButton
    Friend WithEvents MnuClearGridFilter As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Typed TableAdapter that moves rows of the Article_Tarifs_Settings table of DsCatalogue
    ''' between the database and the dataset.
    ''' </summary>
    Friend WithEvents DaArticleTarifsSettings As TelreNex.DsCatalogueTableAdapters.Article_Tarifs_SettingsTableAdapter
    Friend WithEvents MnuNewCatalogue As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GrpDétail As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CkArticlePercent As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents LblDésignation As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpDésignation As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblLibellé As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpLibellé As Infragistics.Win.UltraWinEditors.UltraTextEditor
    ''' <summary>
    ''' A BindingNavigator's move, add and delete buttons act on whatever BindingSource is assigned
    ''' to it, and its count and position items show that source's state.
    ''' </summary>
    Friend WithEvents BdnTarifToTexte As System.Windows.Forms.BindingNavigator
    Friend WithEvents BdnAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BdnDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BdnSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnEscItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents CbUnité As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents LblUnité As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblTarifCAN As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpTarifCAN As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblNoCAN As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpNoCAN As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblNoFabriquant As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpNoFabriquant As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblNoArticle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpNoArticle As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents GridArticleDétailPrix As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents MnuDeleteTarif As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GrpRecalculePrix As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CbRecalculePrix As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ChpRecalculePrix_NoEDV As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnRecalculePrix As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CkSetEDV As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CkSetNoTabelle As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CbTarifToDimension As Infragistics.Win.UltraWinEditors.UltraComboEditor

#Region " Membres de Form "
    ''' <summary>
    ''' Declared with no initializer, so both flags start False until other code sets them.
    ''' </summary>
    Private m_FormLoaded As Boolean
    Private m_FormLoadError As Boolean
    Private m_FormShowMode As MelviBex.frmShowMode

    ''' <summary>
    ''' String fields start as Nothing, not an empty string, until assigned.
    ''' </summary>
    Private m_BaseName As String

    ''' <summary>
    ''' These string fields start as Nothing rather than an empty string, so code reading them must
    ''' allow for that before the first assignment.
    ''' </summary>
    Private m_Tarif As String
    Private m_NoArticle As String
    Private m_CurNoArticle As String
    Private m_Désignation As String
    Private m_Libellé As String
    Private m_Unité As String
    ''' <summary>
    ''' Holds a typed Article_Texte row from DsCatalogue and stays Nothing until a row is assigned.
    ''' </summary>
    Private m_CurArticleTexteRow As Article_TexteRow

    Private m_ModeDialogue As Boolean
    ''' <summary>
    ''' Starts False; DeleteButton is typed as ToolStripItem, so it can refer to any toolstrip item,
    ''' including a button on the navigator.
    ''' </summary>
    Private NewRecord As Boolean
    Private DeleteButton As ToolStripItem

    ''' <summary>
    ''' The three dialog forms are not created by these declarations and stay Nothing until
    ''' instantiated.
    ''' </summary>
    Private DlgUnité As CFDlgUnité
    Private DlgDimension As CFDlgDimension
    Private DlgTabelle As CFDlgTabelle

    ''' <summary>
    ''' One reference per kind of grid element, namely cell, row, column, band and column header,
    ''' each Nothing until assigned, so code using one must test it first.
    ''' </summary>
    Private m_CellContext As UltraGridCell
    Private m_RowContext As UltraGridRow
    Private m_ColumnContext As UltraGridColumn
    Private m_BandContext As UltraGridBand
    Private m_ColumnHeaderContext As Infragistics.Win.UltraWinGrid.ColumnHeader
    ''' <summary>
    ''' Holds a SelectedRowsCollection reference of a grid rather than a copy of its rows.
    ''' </summary>
    Private CollRowSel As SelectedRowsCollection

    Private DisplayLayoutFile As String
    ''' <summary>
    ''' The connection object is not created by this declaration and stays Nothing until assigned.
    ''' </summary>
    Private CnCatalogue As OleDbConnection

    ''' <summary>
    ''' Both Boolean flags start False until other code sets them.
    ''' </summary>
    Private m_DataChanged As Boolean
    Private m_DataUpdated As Boolean
#End Region

End Class
