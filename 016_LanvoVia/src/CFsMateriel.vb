' Holds the state of a Windows Forms form that shows materiel data in Infragistics grids: binding
' sources, the current exit, affair and client keys, grid elements kept for later use, tooltip
' helpers, two OLE DB connections and change flags.
#Region "Imports"
Imports System.Data.OleDb
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports MelviBex
Imports ObnoTia
Imports TelreNex
Imports TelreNex.DsDatas
#End Region
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CFsMateriel
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents, so methods with Handles clauses on these objects stay attached even
    ''' when a new instance is assigned to the field.
    ''' </summary>
    Friend WithEvents BdsMateriel As BindingSource
    Friend WithEvents BdsAcReference As BindingSource
    Friend WithEvents GridDebitageRegroup As UltraWinGrid.UltraGrid
    Friend WithEvents BdsDebitageRegroup As BindingSource

#Region "Constantes formulaire"
    Private Const REG_SECTION_MATERIEL As String = "SSMATERIEL"
#End Region
#Region "Declaration variables"
    Private m_ActiveGrid As UltraGrid
    Private m_PrintMatPrix As Boolean
    ''' <summary>
    ''' Both flags start False, so until they are set the form counts as neither loaded nor failed.
    ''' </summary>
    Private m_FormLoaded As Boolean
    Private m_FormLoadError As Boolean
    Private m_FormShowMode As frmShowMode
    Private m_CurNoSortie As String
    Private m_CurNoAffaire As String
    Private m_CurNoClient As Integer
    Private m_CurEnteteRow As sMat_EnteteRow
    Private m_Select As Boolean
    Private uToolTipGridAcReference As ToolTipGridsMateriel
    Private uToolTipGridMateriel As ToolTipGridsMateriel
    Private uToolTipGridPrefab As ToolTipGridsMateriel
    Private uToolTipCbEntete As ToolTipComboMateriel
    Private uToolTipCbAffaire As ToolTipComboMateriel
    Private uToolTipChpDwg As ToolTipComboMateriel
    ''' <summary>
    ''' Reference fields like these start as Nothing, so each must be checked or assigned before its
    ''' members are read.
    ''' </summary>
    Private m_CellContext As UltraGridCell
    Private m_RowContext As UltraGridRow
    Private m_ColumnContext As UltraGridColumn
    Private m_BandContext As UltraGridBand
    Private m_ColumnHeaderContext As Infragistics.Win.UltraWinGrid.ColumnHeader
    Private CollRowSel As SelectedRowsCollection
    Private CurHandle As Long
    Private ObjCatalogueList As CFCatalogueList
    Private m_CurNoSortieChanged As Boolean
    Private m_TypeSelect As SelMatType
    Private m_ModeWindows As Boolean
    Private m_DwgName As String
    Private NewRecord As Boolean
    Private DeleteButton As ToolStripItem
    Private m_PreviousActiveTabKey As String
    ''' <summary>
    ''' Starts at 0.0, so any amount multiplied by it before assignment, such as 12.5 times the
    ''' factor, gives 0.
    ''' </summary>
    Private m_Facteur As Double
    Private FmMaterielCliked As Boolean
    Private FmPrefabricationCliked As Boolean
    Private ObjImportData As CFImportDatas
    Private m_BaseName As String
    Private m_CnDatas As OleDbConnection
    Private CnCatalogue As OleDbConnection
    Private m_DefTarif As String
    Private m_DataChanged As Boolean
    Private m_DataUpdated As Boolean
    Private m_CtrlDatasDeleted As Integer
    Private CbDefTarifRowSelected As UltraGridRow
#End Region

    Private m_ArticleTexteRow As TelreNex.DsCatalogue.Article_TexteRow
    ''' <summary>
    ''' Nothing until assigned, which differs from an empty array: a For Each over it then throws a
    ''' NullReferenceException.
    ''' </summary>
    Private m_ArticlePrixRows() As TelreNex.DsCatalogue.Article_PrixRow

    Private NewNoSortieRegroup As String
End Class
