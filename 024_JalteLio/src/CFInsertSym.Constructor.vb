' Declares the form's state fields with their default values, and a constructor that only calls
' InitializeComponent to build the controls.
Imports BellaRel
Imports MelviBex
Imports TelreNex
Imports System.Environment

Partial Public Class CFInsertSym
    Inherits System.Windows.Forms.Form

    Public WithEvents CkCtrlDatas As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Both flags start True, so these events count as disabled until code sets the flags to False.
    ''' </summary>
    Private DisabledEvents As Boolean = True
    Private ValueChangedDisabledEvents As Boolean = True

    Dim m_BtnDialogResult As DialogResult = DialogResult.None
    Dim m_GetRef As Boolean = True
    Dim m_CurCFC As String = "SS_S"
    Dim m_CurMateriel As String = ""
    Dim m_CurType As String = ""
    Dim m_CurTypeSymbole As String = ""
    Dim m_CurLinkUrl As String = String.Empty

    Dim ObjDwgThumbnail As New BellaRel.CsDwgThumbnail
    Dim m_LayerColl As New MelviBex.LayerColl
    Dim m_DynBlockList As New MelviBex.DynBlockListColl

    Dim ListEmptyDir As New List(Of String)

    Dim LayerInsItemName As String = String.Empty
    Dim CadNormInsItemName As String = String.Empty
    Dim InsLayerName As String = String.Empty

    ''' <summary>
    ''' The instance is created along with the form, and WithEvents lets Handles clauses receive its
    ''' events.
    ''' </summary>
    Friend WithEvents ObjCFOptInsert As CFOptInsert = New CFOptInsert

    Private WithEvents ObjCatalogueServer As TelreNex.CsCatalogueOleDbServer

    Private _AssociateIcon As New CsGetAssociateIcon

    ''' <summary>
    ''' The file pattern defaults to *.* (all files).
    ''' </summary>
    Private _SpecFile As String = "*.*"
    Private NbFiles As Integer = 0
    Private m_FileExplorerPath As String = ""
    Private m_OldFileExplorerPath As String = ""

    ''' <summary>
    ''' VB runs the field initializers above before InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
