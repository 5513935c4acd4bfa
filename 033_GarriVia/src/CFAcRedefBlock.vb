' Declares the designer half of a Windows Forms dialog: its Dispose override and the fields that
' back its controls and working state. The controls include Infragistics buttons, panels, a check
' editor and a context menu with items to add or remove a folder and to include subfolders. The
' state covers exclusion and search-folder lists, a block collection, the paths of four XML files
' and Boolean flags, all left at their defaults here.
Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinToolTip
Imports Autodesk.AutoCAD.ApplicationServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class CFAcRedefBlock
    Inherits System.Windows.Forms.Form

    'Form existe la bonne pratique la suit et l'ai
    'dans la procedure dispose pour nettoyer la liste
    'des composant.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is still disposed even if releasing the
        ' components container throws.
        Try
            ' The container is released only on an explicit Dispose call (disposing True), and the
            ' Nothing check skips a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bound with Handles receive events from these controls.
    ''' </summary>
    Friend WithEvents BtnAddFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnRemoveFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CtxListFolder As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TsIncludeSubFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TsAddFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsRemoveFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UltraPanel10 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraPanel9 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents OptIncludeSearchList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraPanel8 As Infragistics.Win.Misc.UltraPanel

#Region "Variable du formulaire"
    ''' <summary>
    ''' These Booleans start False and the reference fields start Nothing until something assigns
    ''' them.
    ''' </summary>
    Private m_FormLoaded As Boolean
    Private m_PathBlockFiles As String
    Private m_ExistPathBlockFiles As Boolean

    'Array List Blocks
    Private m_SupportPath As String
    Private m_ExcludeBlocklist As List(Of String)
    Private m_ExcludeFilelist As List(Of String)
    Private m_SearchFolderlist As List(Of SearchFolderItem)

    ' chemin fichiers xml 
    Private m_XmlExcludeBlocksFilePath As String
    Private m_XmlExcludeFilesFilePath As String
    Private m_XmlFindBlockCollFilePath As String
    Private m_XmlSearchFolderFilePath As String

    Private m_FindBlockColl As FindBlockCollection

    'variable ajout Lw
    Private m_Item As Infragistics.Win.UltraWinListView.UltraListViewItem
    Private m_SubItemArray() As Infragistics.Win.UltraWinListView.UltraListViewSubItem

    ' contient tous les blocks de la colonne de recherche
    Private m_ArrBlocks As ArrayList
    Private DwgNameFind As String
    Private BtnFlag As ButtonFlag

    Private m_MajBlocks As Boolean


    Private m_FindStop As Boolean
    Private m_FindError As Boolean
    Private m_MapFileError As Boolean

    ' Regitsry Section APpLication....
    Const REG_SECTION_APPLICATION As String = "SSAPPLICATION"
    ''' <summary>
    ''' Both registry section names are compile-time constants shared by every instance of the form.
    ''' </summary>
    Const REG_SECTION_REDEFBLOCKS As String = "SSREDEFBLOCKS"

#End Region

End Class
