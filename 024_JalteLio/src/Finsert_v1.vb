' Holds the data passed with insert and block-list events and supplies tooltip text for editor
' buttons. InsertEventArgs and DynBlockListEventArgs are plain carriers: each property reads or
' writes one backing field with no checks or conversions, so consumers see exactly what the raiser
' stored. InsEditorButtonToolTipProvider looks up the editor button under the mouse and fills in a
' French tooltip chosen by the button's key. Option Compare Text makes string comparisons in this
' file case-insensitive, which includes the Select Case on button keys.
Option Compare Text
Option Explicit On

Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors

Imports MelviBex
Imports MelviBex.mCommonUtils


''' <summary>
''' Carries all parameters of one symbol insertion from the sender to the handler; nothing is
''' computed, so every field keeps the language default (Nothing, False or 0) until set, except
''' POLARANG.
''' </summary>
Public Class InsertEventArgs
    Inherits System.EventArgs
    Private m_AppName As String
    Private m_AppVersion As String
    Private m_AppGroupe As String
    Private m_AppModule As String
    Private m_AppMacro As String
    Private m_ObjectType As String
    Private m_FileShortPath As String
    Private m_FilePath As String
    Private m_FileName As String
    Private m_DynBlockName As String
    Private m_IsDynamic As Boolean
    ''' <summary>
    ''' OpenDwg and the other Boolean flags are independent; no property changes another field when
    ''' set.
    ''' </summary>
    Private m_OpenDwg As Boolean
    'Insertion de l'élément dans un calque
    Private m_InsLayerName As String
    Private m_InsItemName As String
    Private m_InsItemUse As cTypeList
    Private m_InsToLayer As Boolean
    Private m_Vue As MelviBex.TypeView
    'Insertion du bloc pinsert
    Private m_Tarif As String
    Private m_NoArticle As String
    Private m_Désignation As String
    Private m_BaseName As String
    Private m_Qte As Double

    Private m_Rotate As Boolean
    Private m_Mirror As Boolean
    Private m_Move As Boolean
    Private m_MoveRef As Boolean
    ''' <summary>
    ''' XRef and YRef default to 0, so an unset reference point reads as the origin.
    ''' </summary>
    Private m_XRef As Double
    Private m_YRef As Double
    Private m_Explode As Boolean
    Private m_AcOsmode As Boolean
    Private m_AcPTSmode As Boolean
    ''' <summary>
    ''' Stored as a plain Integer with no range check, separate from the AcOsmode flag.
    ''' </summary>
    Private m_OSMODE As Integer
    Private m_AcPolarAng As Boolean
    ''' <summary>
    ''' The only field with an explicit initial value: POLARANG reads 90 until assigned, while every
    ''' other numeric field reads 0.
    ''' </summary>
    Private m_POLARANG As Double = 90
    'Infos
    Private m_SymInformations As MelviBex.InformationItem
    Private m_AsInformations As Boolean
    Private m_InsReferences As MelviBex.ReferenceColl
    Private m_AsReference As Boolean
    Private m_RedefinirBloc As Boolean
    Private m_BtnName As String
    ''' <summary>
    ''' The setter stores the caller's list reference, so later changes to that list by the caller
    ''' are visible through this property.
    ''' </summary>
    Private m_SelectedDwgFiles As List(Of String)
    Private m_EnabledPosZ As Boolean


    Public Property SymInformations() As MelviBex.InformationItem
        Get
            Return m_SymInformations
        End Get
        Set(ByVal Value As MelviBex.InformationItem)
            m_SymInformations = Value
        End Set
    End Property

    Public Property AppName() As String
        Get
            Return m_AppName
        End Get
        Set(ByVal Value As String)
            m_AppName = Value
        End Set
    End Property
    Public Property AppVersion() As String
        Get
            Return m_AppVersion
        End Get
        Set(ByVal Value As String)
            m_AppVersion = Value
        End Set
    End Property
    Public Property AppGroupe() As String
        Get
            Return m_AppGroupe
        End Get
        Set(ByVal Value As String)
            m_AppGroupe = Value
        End Set
    End Property
    Public Property AppModule() As String
        Get
            Return m_AppModule
        End Get
        Set(ByVal Value As String)
            m_AppModule = Value
        End Set
    End Property
    Public Property AppMacro() As String
        Get
            Return m_AppMacro
        End Get
        Set(ByVal Value As String)
            m_AppMacro = Value
        End Set
    End Property
    Public Property ObjectType() As String
        Get
            Return m_ObjectType
        End Get
        Set(ByVal Value As String)
            m_ObjectType = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter copies the field to a local before returning it; this has no effect on the value,
    ''' and the same pattern is repeated in many properties below.
    ''' </summary>
    Public Property FileShortPath() As String
        Get
            Dim RetStr As String = m_FileShortPath
            Return RetStr
        End Get
        Set(ByVal Value As String)
            m_FileShortPath = Value
        End Set
    End Property
    Public Property FilePath() As String
        Get
            Dim RetStr As String = m_FilePath
            Return RetStr
        End Get
        Set(ByVal Value As String)
            m_FilePath = Value
        End Set
    End Property
    Public Property FileName() As String
        Get
            Dim RetStr As String = m_FileName
            Return RetStr
        End Get
        Set(ByVal Value As String)
            m_FileName = Value
        End Set
    End Property
    ''' <summary>
    ''' Paired with IsDynamic but not tied to it: setting one does not change the other.
    ''' </summary>
    Public Property DynBlockName() As String
        Get
            Return m_DynBlockName
        End Get
        Set(ByVal Value As String)
            m_DynBlockName = Value
        End Set
    End Property
    Public Property IsDynamic() As Boolean
        Get
            Return m_IsDynamic
        End Get
        Set(ByVal Value As Boolean)
            m_IsDynamic = Value
        End Set
    End Property

    Public Property OpenDwg() As Boolean
        Get
            Dim Ret As Boolean = m_OpenDwg
            Return Ret
        End Get
        Set(ByVal Value As Boolean)
            m_OpenDwg = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the TypeView value exactly as stored, with no default other than the enum's zero
    ''' value.
    ''' </summary>
    Public Property Vue() As MelviBex.TypeView
        Get
            Dim Ret As MelviBex.TypeView = m_Vue
            Return Ret
        End Get
        Set(ByVal Value As MelviBex.TypeView)
            m_Vue = Value
        End Set
    End Property

    ''' <summary>
    ''' AsReference and InsReferences are independent; setting the flag does not create or clear the
    ''' collection.
    ''' </summary>
    Public Property AsReference() As Boolean
        Get
            Dim Ret As Boolean = m_AsReference
            Return Ret
        End Get
        Set(ByVal Value As Boolean)
            m_AsReference = Value
        End Set
    End Property
    ''' <summary>
    ''' AsInformations and SymInformations are likewise set separately.
    ''' </summary>
    Public Property AsInformations() As Boolean
        Get
            Return m_AsInformations
        End Get
        Set(ByVal Value As Boolean)
            m_AsInformations = Value
        End Set
    End Property
    Public Property SelectedDwgFiles() As List(Of String)
        Get
            Return m_SelectedDwgFiles
        End Get
        Set(ByVal Value As List(Of String))
            m_SelectedDwgFiles = Value
        End Set
    End Property

    'Insertion de l'élément dans un calque
    Public Property InsToLayer() As Boolean
        Get
            Dim RetBool As Boolean = m_InsToLayer
            Return RetBool
        End Get
        Set(ByVal Value As Boolean)
            m_InsToLayer = Value
        End Set
    End Property
    Public Property InsLayerName() As String
        Get
            Dim RetStr As String = m_InsLayerName
            Return RetStr
        End Get
        Set(ByVal Value As String)
            m_InsLayerName = Value
        End Set
    End Property
    Public Property InsItemName() As String
        Get
            Dim RetStr As String = m_InsItemName
            Return RetStr
        End Get
        Set(ByVal Value As String)
            m_InsItemName = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the same cTypeList reference that was stored, not a copy.
    ''' </summary>
    Public Property InsItemUse() As cTypeList
        Get
            Dim RetRef As cTypeList = m_InsItemUse
            Return RetRef
        End Get
        Set(ByVal Value As cTypeList)
            m_InsItemUse = Value
        End Set
    End Property
    Public Property Tarif() As String
        Get
            Dim RetStr As String = m_Tarif
            Return RetStr
        End Get
        Set(ByVal Value As String)
            m_Tarif = Value
        End Set
    End Property
    Public Property NoArticle() As String
        Get
            Dim RetStr As String = m_NoArticle
            Return RetStr
        End Get
        Set(ByVal Value As String)
            m_NoArticle = Value
        End Set
    End Property
    Public Property Désignation() As String
        Get
            Dim RetStr As String = m_Désignation
            Return RetStr
        End Get
        Set(ByVal Value As String)
            m_Désignation = Value
        End Set
    End Property
    Public Property BaseName() As String
        Get
            Dim RetStr As String = m_BaseName
            Return RetStr
        End Get
        Set(ByVal Value As String)
            m_BaseName = Value
        End Set
    End Property
    Public Property Qte() As Double
        Get
            Dim RetDouble As Double = m_Qte
            Return RetDouble
        End Get
        Set(ByVal Value As Double)
            m_Qte = Value
        End Set
    End Property
    ''' <summary>
    ''' RotateSym, MirrorSym, MoveSym and MoveRefSym map to m_Rotate, m_Mirror, m_Move and
    ''' m_MoveRef; the property names differ from the field names.
    ''' </summary>
    Public Property RotateSym() As Boolean
        Get
            Dim RetBool As Boolean = m_Rotate
            Return RetBool
        End Get
        Set(ByVal Value As Boolean)
            m_Rotate = Value
        End Set
    End Property
    Public Property MirrorSym() As Boolean
        Get
            Dim RetBool As Boolean = m_Mirror
            Return RetBool
        End Get
        Set(ByVal Value As Boolean)
            m_Mirror = Value
        End Set
    End Property
    Public Property MoveSym() As Boolean
        Get
            Dim RetBool As Boolean = m_Move
            Return RetBool
        End Get
        Set(ByVal Value As Boolean)
            m_Move = Value
        End Set
    End Property
    Public Property MoveRefSym() As Boolean
        Get
            Dim RetBool As Boolean = m_MoveRef
            Return RetBool
        End Get
        Set(ByVal Value As Boolean)
            m_MoveRef = Value
        End Set
    End Property
    ''' <summary>
    ''' Read together with YRef as one point; each coordinate is set independently.
    ''' </summary>
    Public Property XRef() As Double
        Get
            Dim RetDouble As Double = m_XRef
            Return RetDouble
        End Get
        Set(ByVal Value As Double)
            m_XRef = Value
        End Set
    End Property
    Public Property YRef() As Double
        Get
            Dim RetDouble As Double = m_YRef
            Return RetDouble
        End Get
        Set(ByVal Value As Double)
            m_YRef = Value
        End Set
    End Property
    Public Property Explode() As Boolean
        Get
            Dim RetBool As Boolean = m_Explode
            Return RetBool
        End Get
        Set(ByVal Value As Boolean)
            m_Explode = Value
        End Set
    End Property
    Public Property RedefinirBloc() As Boolean
        Get
            Dim RetBool As Boolean = m_RedefinirBloc
            Return RetBool
        End Get
        Set(ByVal Value As Boolean)
            m_RedefinirBloc = Value
        End Set
    End Property
    Public Property BtnName() As String
        Get
            Return m_BtnName
        End Get
        Set(ByVal Value As String)
            m_BtnName = Value
        End Set
    End Property
    Public Property AcOsmode() As Boolean
        Get
            Dim RetBool As Boolean = m_AcOsmode
            Return RetBool
        End Get
        Set(ByVal Value As Boolean)
            m_AcOsmode = Value
        End Set
    End Property
    Public Property AcPTSmode() As Boolean
        Get
            Dim RetBool As Boolean = m_AcPTSmode
            Return RetBool
        End Get
        Set(ByVal Value As Boolean)
            m_AcPTSmode = Value
        End Set
    End Property
    ''' <summary>
    ''' Despite the local being named RetBool, this is an Integer value returned unchanged.
    ''' </summary>
    Public Property OSMODE() As Integer
        Get
            Dim RetBool As Integer = m_OSMODE
            Return RetBool
        End Get
        Set(ByVal Value As Integer)
            m_OSMODE = Value
        End Set
    End Property
    Public Property AcPolarAng() As Boolean
        Get
            Dim RetBool As Boolean = m_AcPolarAng
            Return RetBool
        End Get
        Set(ByVal Value As Boolean)
            m_AcPolarAng = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns 90 until set; the local named RetBool holds a Double.
    ''' </summary>
    Public Property POLARANG() As Double
        Get
            Dim RetBool As Double = m_POLARANG
            Return RetBool
        End Get
        Set(ByVal Value As Double)
            m_POLARANG = Value
        End Set
    End Property
    ''' <summary>
    ''' Hands back the stored collection reference itself, so a handler adding to it changes the
    ''' sender's collection.
    ''' </summary>
    Public Property InsReferences() As ReferenceColl
        Get
            Dim RetRef As ReferenceColl = m_InsReferences
            Return RetRef
        End Get
        Set(ByVal Value As ReferenceColl)
            m_InsReferences = Value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to False like every other Boolean here.
    ''' </summary>
    Public Property EnabledPosZ() As Boolean
        Get
            Return m_EnabledPosZ
        End Get
        Set(ByVal Value As Boolean)
            m_EnabledPosZ = Value
        End Set
    End Property
End Class
''' <summary>
''' Carries the location and identity of one block file; FullFolderPath, FilePath and FileName are
''' stored separately and none is derived from the others.
''' </summary>
Public Class DynBlockListEventArgs
    Inherits System.EventArgs
    Private m_FullFolderPath As String
    Private m_FilePath As String
    Private m_FileName As String
    Private m_BlockName As String
    Private m_IsDynamic As Boolean
    Public Property FullFolderPath() As String
        Get
            Dim RetStr As String = m_FullFolderPath
            Return RetStr
        End Get
        Set(ByVal Value As String)
            m_FullFolderPath = Value
        End Set
    End Property

    Public Property FilePath() As String
        Get
            Dim RetStr As String = m_FilePath
            Return RetStr
        End Get
        Set(ByVal Value As String)
            m_FilePath = Value
        End Set
    End Property
    Public Property FileName() As String
        Get
            Dim RetStr As String = m_FileName
            Return RetStr
        End Get
        Set(ByVal Value As String)
            m_FileName = Value
        End Set
    End Property
    Public Property BlockName() As String
        Get
            Dim RetStr As String = m_BlockName
            Return RetStr
        End Get
        Set(ByVal Value As String)
            m_BlockName = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False, so a sender that never sets it reports a non-dynamic block.
    ''' </summary>
    Public Property IsDynamic() As Boolean
        Get
            Return m_IsDynamic
        End Get
        Set(ByVal Value As Boolean)
            m_IsDynamic = Value
        End Set
    End Property
End Class

''' <summary>
''' Gives per-button tooltips for editor buttons by implementing IToolTipItem; it holds no state.
''' </summary>
Friend Class InsEditorButtonToolTipProvider
    Implements IToolTipItem

    ''' <summary>
    ''' Takes no arguments, so one instance can serve any number of buttons.
    ''' </summary>
    Public Sub New()
    End Sub

    Private Function IToolTipItem_GetToolTipInfo(ByVal mousePosition As System.Drawing.Point, ByVal element As Infragistics.Win.UIElement, ByVal previousToolTipElement As Infragistics.Win.UIElement, ByVal toolTipInfoDefault As Infragistics.Win.ToolTipInfo) As Infragistics.Win.ToolTipInfo Implements Infragistics.Win.IToolTipItem.GetToolTipInfo
        'The following code will provide the tool tip text information    
        ' This can be as complicated or as simple as determined by the logic
        Dim embeddableEditorButton As EditorButton = TryCast(element.GetContext(GetType(EditorButton), False), EditorButton)
        ' TryCast gives Nothing when the element has no EditorButton context, and TypeOf on
        ' Nothing is False, so such elements skip the lookup.
        If (TypeOf (embeddableEditorButton) Is EditorButton) Then
            ' Because of Option Compare Text, a key such as "folder" also matches "Folder"; keys
            ' not listed leave the tooltip text unchanged.
            Select Case embeddableEditorButton.Key
                Case "OptInsMateriel"
                    toolTipInfoDefault.ToolTipText = "Pressez sur le bouton pour les options d'insertion de Symbole..."
                Case "InsItemRefresh"
                    toolTipInfoDefault.ToolTipText = "Pressez sur le bouton pour Actualiser la liste..."
                Case "Folder"
                    toolTipInfoDefault.ToolTipText = "Pressez sur le bouton pour Rechercher un dossier..."
                Case "Explorer"
                    toolTipInfoDefault.ToolTipText = "Pressez sur le bouton pour afficher le dossier dans l'explorer..."
            End Select
        End If
        ' The default info object is changed in place and returned, so unknown buttons keep
        ' whatever text it already had.
        Return toolTipInfoDefault
    End Function
End Class
