' Declares the controls and the state of a Windows Forms dialog built from Infragistics grids,
' combo editors, buttons and a binding navigator, with two typed datasets and four BindingSources
' declared beside them. Flags record whether the form and its data have loaded, changed or been
' updated. The constructor must run InitializeComponent before any control, dataset or binding
' source field is used, because those fields start as Nothing. Public events pass filtering,
' turning layers on and data updates to whichever object subscribes.
Option Explicit On
Option Strict On


Imports MelviBex.frmShowMode
Imports MelviBex.SetCtrlFocus

Imports TypeFilterObject = System.Int16
Imports TypeFilterObjectData = System.Object
Imports EtatFilterObject = System.Int16

Imports Infragistics.Win.UltraWinGrid

Imports RenteNor.ToolTipGridLyIsol.enumActionToolTip
Imports TelreNex.CsAcDatasOleDbServer
Imports TelreNex.DsAcLyIsol
Imports TelreNex.sTypeDatas

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CFLayerIsol
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class attach to these controls, and it rebinds those
    ''' handlers whenever a field is assigned.
    ''' </summary>
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpGroupe As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GridLayers As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents GridGroupe As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents BtnImpLayers As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CbLayers As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents GridCtxMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnAppliquerFiltre As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblFiltre As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpFiltre As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents OptAddListe As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BtnLayerOn As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CtxRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents CbAliasName As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CbAliasGroupe As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CbItemUse As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CtxRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents BdnGroupe As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BdnMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BdnMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BdnAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnUpdateItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BdnCancelUpdateItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BdnSaveFileItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnOpenFileItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BdnRefreshItem As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Both datasets are form-level WithEvents fields, so they live as long as the form.
    ''' </summary>
    Friend WithEvents Ds_AcLyIsol As TelreNex.DsAcLyIsol
    Friend WithEvents Ds_CadNorm As TelreNex.DsAcCadNorm
    ''' <summary>
    ''' There are four BindingSources, one per data view, so each view keeps its own current
    ''' position.
    ''' </summary>
    Friend WithEvents BdsGroupIsol As System.Windows.Forms.BindingSource
    Friend WithEvents BdsLayerIsol As System.Windows.Forms.BindingSource
    Friend WithEvents BdsAliasName As System.Windows.Forms.BindingSource
    Friend WithEvents BdsAliasGroupeName As System.Windows.Forms.BindingSource

    ''' <summary>
    ''' These three start as False, False and the enum's zero value until code assigns them.
    ''' </summary>
    Private m_FormLoaded As Boolean
    Private m_FormLoadError As Boolean
    Private m_FormShowMode As MelviBex.frmShowMode

    ''' <summary>
    ''' Setting these to Nothing explicitly matches the default for reference fields.
    ''' </summary>
    Private uToolTipGridLyIsol As ToolTipGridLyIsol = Nothing
    Private uToolTipGridLyIsolGroupe As ToolTipGridLyIsolGroupe = Nothing

    ''' <summary>
    ''' This collection is created by a field initializer, so it already exists when the constructor
    ''' body calls InitializeComponent.
    ''' </summary>
    Private m_LayerColl As MelviBex.LayerColl = New MelviBex.LayerColl

    ''' <summary>
    ''' CurGroupeName is a plain String with no initializer, so it is Nothing until it is assigned.
    ''' </summary>
    Private CurGroupeName As String

    ''' <summary>
    ''' There are five separate references, one for each grid element type, so each can be set or
    ''' cleared on its own. All of them start as Nothing.
    ''' </summary>
    Private m_CellContext As UltraGridCell
    Private m_RowContext As UltraGridRow
    Private m_ColumnContext As UltraGridColumn
    Private m_BandContext As UltraGridBand
    Private m_ColumnHeaderContext As Infragistics.Win.UltraWinGrid.ColumnHeader

    ''' <summary>
    ''' Raised for the host, which applies the filter or turns the layers on in the drawing.
    ''' </summary>
    Public Event SetFilter As SetFilterEventHandler
    ''' <summary>
    ''' If no handler is attached, RaiseEvent on SetLayerOn or on the other events does nothing.
    ''' </summary>
    Public Event SetLayerOn As SetLayerOnEventHandler

    ''' <summary>
    ''' m_DialogOnly starts as False, and both strings start as Nothing.
    ''' </summary>
    Private m_DialogOnly As Boolean
    Private m_GroupeSelected As String
    Private m_OwnerIdent As String

    ''' <summary>
    ''' These three flags are independent Booleans, so setting one does not set the others.
    ''' </summary>
    Private m_DataLoaded As Boolean
    Private m_DataChanged As Boolean
    Private m_DataUpdated As Boolean

    ''' <summary>
    ''' This typed row reference stays Nothing until a group row is assigned to it.
    ''' </summary>
    Private m_CurGroupeRow As LyIsol_GroupeNameRow

    Public Event DataUpdated As DataUpdatedEventHandler

    Private m_BaseName As String

    ''' <summary>
    ''' The connection is typed as OleDbConnection, so data access through this field uses the OLE
    ''' DB provider.
    ''' </summary>
    Private m_CnDatas As OleDb.OleDbConnection
    Private m_VersionDataBase As String
    Private m_DataType As TelreNex.sTypeDatas

    ''' <summary>
    ''' Unlike the other String fields, this one is initialized explicitly, so it is never Nothing
    ''' before its first assignment.
    ''' </summary>
    Private m_DataXmlFile As String = String.Empty

    ''' <summary>
    ''' InitializeComponent must be the first call, because the controls and datasets declared above
    ''' stay Nothing until it runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is disposed only when disposing is True and it exists, so a
        ' finalizer call never touches managed objects.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on every path, so the form's own cleanup happens even when components
        ' is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
