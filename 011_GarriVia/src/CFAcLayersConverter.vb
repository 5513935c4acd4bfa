' Holds the designer-declared parts of a Windows Forms window for converting drawing layers. It
' declares a BindingNavigator toolbar, context-menu items (selection, find/replace, colour, line
' type and weight) and Infragistics option controls. Private fields track load state, two layer
' collections, the chosen line type and weight, model names, import location and data-change
' flags, while events pass toolbar actions and data updates to whoever holds the form. The
' constructor must run InitializeComponent before any control is touched, and Dispose releases the
' component container before the base form.
Imports System.ComponentModel
Imports RenteNor
Imports TelreNex.DsAcCadNorm
Imports TelreNex.DsAcLyConvert
Imports TelreNex.sTypeDatas
Imports TelreNex

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class CFAcLayersConverter
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Context-menu entries, all declared WithEvents so Handles clauses can bind their Click
    ''' events.
    ''' </summary>
    Friend WithEvents CtxNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxSelAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxSelNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxSelInverse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxFindReplace As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Buttons hosted on the BdnLayers navigator strip, alongside the standard
    ''' first/previous/next/last and position items.
    ''' </summary>
    Friend WithEvents BdnRefreshItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnMapLayersItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BdnCancelUpdateItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnFindReplaceItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnClearFilterItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnUpdateItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnImportLayersItem As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Its count label and position box only track a list once a BindingSource is assigned to the
    ''' navigator.
    ''' </summary>
    Friend WithEvents BdnLayers As System.Windows.Forms.BindingNavigator
    Friend WithEvents BdnAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BdnDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BdnMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BdnOpenFileItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BdnSaveFileItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BdnAffichage As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents BdnDisplayReduced As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Infragistics drop-down, a grid-embeddable list control.
    ''' </summary>
    Friend WithEvents DropDownAlias As Infragistics.Win.UltraWinGrid.UltraDropDown
    Friend WithEvents GrpDiversOptions As Infragistics.Win.Misc.UltraGroupBox
    ''' <summary>
    ''' Option check boxes grouped in GrpDiversOptions and applied through BtnSetOptions.
    ''' </summary>
    Friend WithEvents CkMajLayers As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CkPugeLayers As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CtxChangeColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxChangeLineType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxChangeLineWeigth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnSetOptions As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CkInclude_0 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BdnClearLayersItem As System.Windows.Forms.ToolStripButton

#Region "Déclaration des Variables"

    ''' <summary>
    ''' Both flags start False until set explicitly.
    ''' </summary>
    Private FormLoaded As Boolean
    Private FormLoadError As Boolean

    ' cochez pour afficher le CFAcLayersConverter avec le statut de l'objet m.doc.visible = true et ShowDialog("ACAD")
    Private FormAcadShowMode As Boolean

    ''' <summary>
    ''' Created together with the form, so one find/replace dialog object is reused for the form's
    ''' lifetime.
    ''' </summary>
    Private ObjFindReplace As New RenteNor.CFCadNormReplace
    Private uToolTipGridLayers As ToolTipGridLyConvert = Nothing
    ''' <summary>
    ''' Two independent collections, each instantiated empty at construction, so neither starts as
    ''' Nothing.
    ''' </summary>
    Private m_LayerColl As New MelviBex.LayerColl
    Private m_cLayerColl As New MelviBex.LayerColl
    Private ObjCFACIColor As CFAciColor

    ''' <summary>
    ''' Starts empty and the weight starts at 0 until a line type or weight is chosen.
    ''' </summary>
    Private m_LineTypeName As String = String.Empty
    Private m_LineWeight As Integer

    ''' <summary>
    ''' Both model names start empty rather than with DEF_LYCONVERT_MODELNAME, so an empty value and
    ''' the "- Aucun -" entry are distinct states.
    ''' </summary>
    Private m_CurModelName As String = String.Empty
    Private m_NewModelName As String = String.Empty

    Private m_ModelAdded As Boolean
    Private m_ModelToLayerAdded As Boolean

    ''' <summary>
    ''' These strings stay Nothing until assigned.
    ''' </summary>
    Private m_ImportePath As String
    Private m_ImporteFile As String
    Private m_OwnerIdent As String
    Private m_CellOriginalValue As String

    ''' <summary>
    ''' Keys.None means no key recorded yet.
    ''' </summary>
    Private LastKeyPressed As System.Windows.Forms.Keys = System.Windows.Forms.Keys.None

    ' Variables gérant les mises à jour dans la BDD
    Private m_Test As Boolean

    ''' <summary>
    ''' These option flags default to False.
    ''' </summary>
    Private m_MajLayers As Boolean
    Private m_PurgeLayers As Boolean
    Private m_IncludeLayer_0 As Boolean

    '-------------------------------------------
    ' évènements de la classe :   
    ' son rôle est de remonter les actions de la barre
    '-------------------------------------------
    Public Event BtnTypeLine As BtnTypeLineEventHandler              ' récupère les types de ligne
    Public Event Appliquer As AppliquerEventHandler                  ' Applique et/ou met À jour
    Public Event SetSelectedLayers As SetSelectedLayersEventHandler

    ''' <summary>
    ''' These status flags start False.
    ''' </summary>
    Private m_MajLayerSucess As Boolean
    Private m_DataLoaded As Boolean
    Private m_DataChanged As Boolean
    Private m_DataUpdated As Boolean

    ''' <summary>
    ''' The typed dataset is created with the form, so it exists even if no XML file or connection
    ''' is ever supplied.
    ''' </summary>
    Private m_HldDataSet As New DsAcLyConvert
    Private m_DataXmlFile As String = String.Empty
    Private m_DataLyConvertType As sTypeDatas
    Private m_VersionDataBase As String

    ''' <summary>
    ''' Nothing until assigned, so any use must first open or receive a connection.
    ''' </summary>
    Private m_CnDatas As OleDb.OleDbConnection
    Public Event DataUpdated As DataUpdatedEventHandler

#End Region

#Region "Déclaration des Property"

    ''' <summary>Collection de layers dont il faut faire la conversion</summary>
    ''' <value>Objet LayerColl</value>
    ''' <returns>Objet LayerColl</returns>
    ''' <remarks></remarks>
    Public Property LayerColl() As MelviBex.LayerColl

#End Region

#Region "Déclaration des constantes"

    ''' <summary>
    ''' Display text for a "no model" choice.
    ''' </summary>
    Private Const DEF_LYCONVERT_MODELNAME As String = "- Aucun -"

#End Region

    ''' <summary>
    ''' InitializeComponent creates the WithEvents controls, so nothing that reads a control may run
    ''' before it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees MyBase.Dispose runs even if disposing the container throws.
        Try
            ' When disposing is False (finaliser path), managed components are left alone. AndAlso
            ' also skips the call when no container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
