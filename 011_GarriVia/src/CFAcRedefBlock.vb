' Holds the designer half of a Windows Forms dialog hosted in AutoCAD and built with Infragistics
' controls. It declares registry section and prefix constants, lists of excluded blocks, excluded
' files and search folders, and the XML file paths that sit beside them. It also keeps the flags
' that follow a running search. Disposal releases the designer component container before the base
' form.
Imports Autodesk.AutoCAD.ApplicationServices.Application
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports SSAcTools.modMain
Imports SSAcTools.modApi
Imports System.Runtime.InteropServices
Imports SSAcTools.modGeneral
Imports SSAcTools.AcApDoc
Imports SSAcTools.modRedbk
Imports SSAcTools.modXML
Imports SSAcTools.modFile
Imports SSAcTools.Divers
Imports SSAcTools.LwMain
Imports SSAcTools.modBlock
Imports Autodesk.AutoCAD.Colors
Imports System.Drawing
Imports SSAcTools.modDwg
Imports ACSMCMPNLib
Imports ACCOCOREINTERFACES
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CFAcRedefBlock
    Inherits System.Windows.Forms.Form

#Region " Préfixe pour le stockage en base registre et nom des sections de la base registre "

    Private Const REG_SECTION_APPLICATION As String = "SSAPPLICATION"
    Private Const REG_SECTION_REDEFBLOCKS As String = "SSREDEFBLOCKS"

    Private Const PREFIX_APP_PATH As String = "AppPath.."
    Private Const PREFIX_FOLDER_PATH As String = ".."
#End Region

#Region " Définition des variables privées à la classe "

    Private m_FormLoaded As Boolean

    Private m_PathBlockFiles As String
    Private m_ExistPathBlockFiles As Boolean

    Private m_AppPath As String

    ''' <summary>
    ''' Each list, and m_FindBlockColl, has a matching XML file path field below, so keep each pair
    ''' in step when adding or renaming one.
    ''' </summary>
    Private m_ExcludeBlocklist As List(Of String)
    Private m_ExcludeFilelist As List(Of String)
    Private m_SearchFolderlist As List(Of SearchFolderItem)

    Private m_XmlExcludeBlocksFilePath As String
    Private m_XmlExcludeFilesFilePath As String
    Private m_XmlFindBlockCollFilePath As String
    Private m_XmlSearchFolderFilePath As String

    Private m_FindBlockColl As FindBlockCollection

    ''' <summary>
    ''' These are form-level fields, so the list view item and subitems they reference stay live
    ''' between method calls.
    ''' </summary>
    Private m_Item As Infragistics.Win.UltraWinListView.UltraListViewItem
    Private m_SubItemArray() As Infragistics.Win.UltraWinListView.UltraListViewSubItem

    Private DwgNameFind As String

    'Indique que le processus de recherche a lieu (true) ou s'il a été stoppé (false)
    Private m_MajBlocks As Boolean

    'Initialise à false - Si l'utilisateur clique sur le bouton Stop
    Private m_FindStop As Boolean

    Private m_FindError As Boolean
    Private m_MapFileError As Boolean
#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is still disposed if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so the managed component
            ' container is left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach to these controls through Handles clauses, so renaming a
    ''' field breaks the handlers bound to it.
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

End Class
