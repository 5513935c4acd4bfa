' Declares the designer-side part of a Windows Forms form: the grid context-menu items, binding
' sources, tooltip manager and dataset it owns, plus private state such as load flags, the grid
' cell, row, column and band last targeted, tariff strings and current data rows. The constructor
' builds the controls through InitializeComponent, and Dispose releases the components container
' before the base form tears itself down.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolTip

Imports ObnoTia
Imports TelreNex
Imports TelreNex.CsCatalogueOleDbServer

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CFRefArticles
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class bind to these members, and Friend makes them
    ''' reachable from anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents Ds_Catalogue As TelreNex.DsCatalogue
    Friend WithEvents MnuStripGridArticle As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxNewRef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxDelRef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxSetNoPrincipal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxSetDefTarif As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxActualise As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuStripGridCatalogue As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxCatAddArticle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxCatActualise As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BdsTarifToTexte As System.Windows.Forms.BindingSource
    Friend WithEvents BdsTarif As System.Windows.Forms.BindingSource
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager

    Private m_FormLoaded As Boolean
    Private m_FormLoadError As Boolean
    Private m_FormShowMode As MelviBex.frmShowMode

    Private uToolTip As ToolTipGridSym = Nothing

    ''' <summary>
    ''' Grid context references start as Nothing, so code that reads them must allow for that until
    ''' they are assigned.
    ''' </summary>
    Private m_CellContext As UltraGridCell
    Private m_RowContext As UltraGridRow
    Private m_ColumnContext As UltraGridColumn
    Private m_BandContext As UltraGridBand
    Private m_ColumnHeaderContext As Infragistics.Win.UltraWinGrid.ColumnHeader

    Private CollRowSel As SelectedRowsCollection
    Private CurHandle As Long

    Private m_PreviousActiveTabKey As String

    Private m_FilterRow As Boolean
    Private ObjCatalogue As CFCatalogue

    ''' <summary>
    ''' As a Const, this section path is fixed at compile time and shared by every instance of the
    ''' form.
    ''' </summary>
    Private Const REG_SECTION_REFERENCE As String = "SSINSERT\SSREFERENCE"

    Private CkSetNoPrincipalCliked As Boolean

    ''' <summary>
    ''' If no handler is subscribed, RaiseEvent on this event does nothing, so raising it never
    ''' requires a listener.
    ''' </summary>
    Public Event FilterRef As FilterRefEventHandler
    Private m_DataChanged As Boolean
    Private m_DataUpdated As Boolean
    Private m_DataLoaded As Boolean
    Private m_BaseName As String

    ''' <summary>
    ''' Both tariff strings start as String.Empty rather than Nothing.
    ''' </summary>
    Private m_DefTarif As String = String.Empty
    Private m_CurTarif As String = String.Empty

    Private m_CurListInsertRow As DsPinsert.Pins_ListInsertRow
    Private m_CurArticleRow As DsPinsert.pIns_Reference_ArticleRow

    Public Event DataUpdated As DataUpdatedEventHandler
    Public Event LoadCatalogue As LoadCatalogueEventHandler

    ''' <summary>
    ''' Field initializers run before the constructor body, so each form instance already has its
    ''' own table adapter before InitializeComponent is called.
    ''' </summary>
    Private DapIns_Reference_Article As New DsPinsertTableAdapters.pIns_Reference_ArticleTableAdapter

    Private CbDefTarifRowSelected As UltraGridRow
    Private m_ArticleTexteRow As DsCatalogue.Article_TexteRow
    Private m_ArticlePrixRows() As DsCatalogue.Article_PrixRow

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' AndAlso short-circuits, so the container is released only on an explicit dispose and
            ' never dereferenced when it was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes sure the base form is disposed even if releasing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
