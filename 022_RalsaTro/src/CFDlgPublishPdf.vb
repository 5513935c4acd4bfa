' Partial class of a Windows Forms dialog. It declares the dialog's controls (Infragistics text
' editors, buttons, group boxes and a list view, plus standard labels, a checkbox and a context
' menu) and the private state the rest of the class works with. That state covers NAS and server
' root paths, each with a default, a current value and a validity flag. It also holds IP and root
' pairs, PDF and drawing file names, two DataTables with their typed sources, and the grid cell,
' row, column, band and header objects kept as context. Dispose releases the component container
' before the base form is disposed.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports MelviBex

Imports Infragistics.Win.UltraWinGrid

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class CFDlgPublishPdf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for non-visual components. Dispose releases it only when it is not Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

#Region "Declaration des variables globale"
    ''' <summary>
    ''' Declaring controls as Friend WithEvents lets Handles clauses bind their events, and
    ''' assigning a new instance to a field moves those handlers to the new control automatically.
    ''' </summary>
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TsRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChpPathDatas As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblPathDatas As System.Windows.Forms.Label
    Friend WithEvents LwLayouts As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents CkIncludeLayoutName As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenuStrip_ListLayouts As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SélectionnerTousToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnDefaultValues As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnCheckCible As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnCheckSource As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpDwgName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblDwgName As System.Windows.Forms.Label
    Friend WithEvents GrpPathPublish As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpRootServerClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblRootServerClient As System.Windows.Forms.Label
    Friend WithEvents GrpPathData As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpIpNasClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblIpNasClient As System.Windows.Forms.Label
    Friend WithEvents ChpIpServerClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblIpServerClient As System.Windows.Forms.Label
    Friend WithEvents ChpRootNasClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblRootNasClient As System.Windows.Forms.Label
    Friend WithEvents BtnApplyValues As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpPathSupport As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblPathSupport As System.Windows.Forms.Label

    ''' <summary>
    ''' Boolean fields start as False and String fields start as Nothing until the class assigns
    ''' them.
    ''' </summary>
    Private m_FormLoaded As Boolean
    Private m_FromAutocad As Boolean

    ''' <summary>
    ''' Each root path has three fields: a default, a current value and a matching IsValid flag.
    ''' </summary>
    Private m_RootPathNasClient_Default As String
    Private m_RootPathServerClient_Default As String
    Private m_RootPathServerTest_Default As String

    Private m_RootPathNasClient As String
    Private m_RootPathNasClientIsValid As Boolean
    Private m_RootPathServerClient As String
    Private m_RootPathServerClientIsValid As Boolean
    Private m_RootPathServerTest As String
    Private m_RootPathServerTestIsValid As Boolean

    Private m_PathsIsValid As Boolean
    Private m_PathServerIsValid As Boolean
    Private m_PathNasIsValid As Boolean

    Private m_PathToPrintPdf As String
    Private m_PathDrawing As String

    Private m_RootNasClient As String
    Private m_IpNasClient As String
    Private m_RootServerClient As String
    Private m_IpServerClient As String

    Private m_SubstitueIP As Boolean
    Private m_FullPdfFileName As String
    Private m_FulldwgFileName As String
    Private m_DwgFileName As String
    Private m_PdfFileName As String

    Private m_PrintDocumentName As String

    Private m_PathEquipement As String

    Private m_FilterKeyTypes As CsPlotFilterKeyTypes
    Private m_FilterKeyTypesDataTable As DataTable

    Private m_FolderTypes As CsPlotFolderTypes
    Private m_FolderTypesDataTable As DataTable

    Private m_LayoutItem As PublishLayoutItem

    Private m_IncludeLayoutName As Boolean

    Private m_DirBrirorenSupport As String

    ''' <summary>
    ''' Grid objects stored as context fields. Each one is Nothing until it is assigned.
    ''' </summary>
    Private m_CellContext As Infragistics.Win.UltraWinGrid.UltraGridCell
    Private m_RowContext As Infragistics.Win.UltraWinGrid.UltraGridRow
    Private m_ColumnContext As Infragistics.Win.UltraWinGrid.UltraGridColumn
    Private m_BandContext As Infragistics.Win.UltraWinGrid.UltraGridBand
    Private m_ColumnHeaderContext As Infragistics.Win.UltraWinGrid.ColumnHeader

#End Region

    ''' <summary>
    ''' The debugger steps over this method, so breakpoints inside it are not hit during stepping.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the component
        ' container throws.
        Try
            ' Components are released only on an explicit Dispose, where disposing is True, not
            ' during finalization. The Nothing check covers a form that has no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
