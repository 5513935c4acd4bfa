' Declares the designer-side half of a Windows Forms dialog built on AutoCAD and Infragistics
' controls. It holds the toolbar, navigator, context-menu and option controls, plus the private
' state the dialog keeps about layers, models, import paths and loaded data. It also declares the
' public events through which the dialog signals its host. The constructor builds the controls
' with InitializeComponent, and Dispose releases the component container before handing off to the
' base form.
Imports System.ComponentModel
Imports System.Data.OleDb

Imports Infragistics.Win

Imports Autodesk.AutoCAD.ApplicationServices.Application
Imports Autodesk.AutoCAD.ApplicationServices.Document
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput

Imports RenteNor.CFCadNormTools
Imports MelviBex.CFComTools
Imports TelreNex.CFDatasOleDbTools
Imports JallaVan

Imports SSAcCom = SSAcShared26r0.CFAcComTools
Imports SSmhCAD_Net_SpecificTools = SSAcAppInterop26r0.CFSSmhWithAutoCAD
Imports SSWpfLicence.CFWpfLicenceTools

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CFAcLayersConverter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Overrides the form's disposal so the designer container is released together with the form
    ''' itself.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is True, the call came from an explicit Dispose and managed
            ' components may be released. When it is False, the call came from finalization and
            ' components is left alone. The Nothing check covers a form whose container was never
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, this call always reaches the base form, even when disposing the
            ' container throws, so window handles are still freed.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each WithEvents field lets Handles clauses bind event handlers to the control. Assigning a
    ''' new control to one of these fields moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents CtxNew As ToolStripMenuItem
    Friend WithEvents CtxDel As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents CtxSelAll As ToolStripMenuItem
    Friend WithEvents CtxSelNone As ToolStripMenuItem
    Friend WithEvents CtxSelInverse As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents CtxFindReplace As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents BdnRefreshItem As ToolStripButton
    Friend WithEvents BdnMapLayersItem As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents BdnCancelUpdateItem As ToolStripButton
    Friend WithEvents BdnFindReplaceItem As ToolStripButton
    Friend WithEvents BdnClearFilterItem As ToolStripButton
    Friend WithEvents BdnUpdateItem As ToolStripButton
    Friend WithEvents BdnImportLayersItem As ToolStripButton
    ''' <summary>
    ''' This navigator groups the count label, position box and move-first/previous/next/last
    ''' buttons declared around it.
    ''' </summary>
    Friend WithEvents BdnLayers As BindingNavigator
    Friend WithEvents BdnAddNewItem As ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As ToolStripLabel
    Friend WithEvents BdnDeleteItem As ToolStripButton
    Friend WithEvents BdnMoveFirstItem As ToolStripButton
    Friend WithEvents BdnMovePreviousItem As ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As ToolStripSeparator
    Friend WithEvents BdnMoveNextItem As ToolStripButton
    Friend WithEvents BdnMoveLastItem As ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As ToolStripSeparator
    Friend WithEvents BdnOpenFileItem As ToolStripButton
    Friend WithEvents BdnSaveFileItem As ToolStripButton
    Friend WithEvents toolStripSeparator As ToolStripSeparator
    Friend WithEvents toolStripSeparator1 As ToolStripSeparator
    Friend WithEvents BdnAffichage As ToolStripSplitButton
    Friend WithEvents BdnDisplayReduced As ToolStripMenuItem
    Friend WithEvents DropDownAlias As Infragistics.Win.UltraWinGrid.UltraDropDown
    Friend WithEvents GrpDiversOptions As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CkMajLayers As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CkPugeLayers As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CtxChangeColor As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents CtxChangeLineType As ToolStripMenuItem
    Friend WithEvents CtxChangeLineWeigth As ToolStripMenuItem
    Friend WithEvents BtnSetOptions As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CkInclude_0 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BdnClearLayersItem As ToolStripButton

#Region "Declarations - Proprietes"

    Private FormLoaded As Boolean
    Private FormLoadError As Boolean
    Private FormAcadShowMode As Boolean
    ''' <summary>
    ''' Field initializers such as this one run before the constructor body, so this object and the
    ''' collections and dataset below exist before InitializeComponent is called.
    ''' </summary>
    Dim ObjFindReplace As New RenteNor.CFCadNormReplace
    Private uToolTipGridLayers As ToolTipGridLyConvert = Nothing
    ''' <summary>
    ''' Two separate LayerColl instances are created, so changes made to one are not reflected in
    ''' the other.
    ''' </summary>
    Private m_LayerColl As New MelviBex.LayerColl
    Private m_cLayerColl As New MelviBex.LayerColl
    Private ObjCFACIColor As CFAciColor
    Private m_LineTypeName As String = String.Empty
    Private m_LineWeight As Integer
    Private m_CurModelName As String = String.Empty
    Private m_NewModelName As String = String.Empty
    Private m_ModelAdded As Boolean
    Private m_ModelToLayerAdded As Boolean
    Private m_ImportePath As String
    Private m_ImporteFile As String
    Private m_OwnerIdent As String
    Private m_CellOriginalValue As String
    ''' <summary>
    ''' Assigning Nothing to a Keys value gives the enum's default, Keys.None (zero), not a null
    ''' reference.
    ''' </summary>
    Private LastKeyPressed As System.Windows.Forms.Keys = Nothing
    Private m_HldDataSet As New TelreNex.DsAcLyConvert
    Private m_DataXmlFile As String = String.Empty
    Private m_DataLyConvertType As TelreNex.sTypeDatas
    Private m_Test As Boolean
    Private m_MajLayers As Boolean
    Private m_PurgeLayers As Boolean
    Private m_IncludeLayer_0 As Boolean


    ''' <summary>
    ''' Each public event uses its own delegate type, so any subscriber's handler must match that
    ''' delegate's signature.
    ''' </summary>
    Public Event BtnTypeLine As BtnTypeLineEventHandler

    Public Event Appliquer As AppliquerEventHandler

    Public Event SetSelectedLayers As SetSelectedLayersEventHandler

    Private m_MajLayerSucess As Boolean
    Private m_DataLoaded As Boolean
    Private m_DataChanged As Boolean
    Private m_DataUpdated As Boolean
    Private m_VersionDataBase As String
    ''' <summary>
    ''' The connection is only declared here and stays Nothing until code assigns it, so any use
    ''' must first make sure it exists.
    ''' </summary>
    Private m_CnDatas As OleDbConnection

    Public Event DataUpdated As DataUpdatedEventHandler

    ''' <summary>
    ''' As a Private Const, this model-name text is fixed at compile time and can be read only
    ''' inside this class.
    ''' </summary>
    Private Const DEF_LYCONVERT_MODELNAME As String = "- Aucun -"

#End Region

    ''' <summary>
    ''' InitializeComponent must run before any code reads the WithEvents control fields, because
    ''' until then they are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
