' Defines the public surface of a Windows Forms dialog. The event lets listeners know when the
' layer list should be refreshed, and the `WithEvents` fields give the other parts of the class
' access to its Infragistics and WinForms controls. Every property is a plain get/set over its own
' backing field, except `ShowModeAc`, which also relabels the OK button, and
' `CadNormLayerColl`/`CadNormValueList`, which share one field. Callers fill these properties
' before showing the form and read them back afterwards.
Imports System.ComponentModel

Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win.UltraWinEditors

Imports Autodesk.AutoCAD.Internal
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.DatabaseServices

Imports CstI = SSAcShared.CstI
Imports CstS = SSAcShared.CstS
Imports CstrIn = SSAcShared.CstrIn
Imports CsAcUtils = SylaVo.CsAcUtils
Imports CsAcPercement = SylaVo.CsAcPercement
Imports A2O = SylaVo.Access2OleDb
Imports CDB = TelreNex.CDatabases

Imports GaldaNex.TextBoxPlus

Partial Public Class CFAcPercement
    Inherits System.Windows.Forms.Form

#Region "Constructeur"
    ''' <summary>
    ''' Raised through the `RefreshLayersListEventHandler` delegate, so each subscriber must match
    ''' that delegate's signature. Nothing in this part of the class raises it.
    ''' </summary>
    Public Event RefreshLayersList As RefreshLayersListEventHandler
#End Region

#Region "Window Form Designer generated code "
    ''' <summary>
    ''' Declaring the controls `WithEvents` lets handler methods bind to them with `Handles` clauses
    ''' instead of manual `AddHandler` calls.
    ''' </summary>
    Friend WithEvents ChpPrefixRefSol As GaldaNex.TextBoxPlus
    ''' <summary>
    ''' The transparency group pairs each `UltraTrackBar` with an `UltraNumericEditor`, for a
    ''' default value and a current value. `TrbTransparency` is a third track bar with no numeric
    ''' editor beside it.
    ''' </summary>
    Friend WithEvents GrpTransparency As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents TrbTransparencyDefault As Infragistics.Win.UltraWinEditors.UltraTrackBar
    Friend WithEvents ChpTransparencyDefault As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents BtnSetTransparency As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' The form has two tooltip providers, this Infragistics manager and the standard `ToolTip`
    ''' field further down, so a control's hint may come from either one.
    ''' </summary>
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents ChpTransparencyCurrent As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents TrbTransparencyCurrent As Infragistics.Win.UltraWinEditors.UltraTrackBar
    Friend WithEvents TrbTransparency As Infragistics.Win.UltraWinEditors.UltraTrackBar
    Friend WithEvents OptUseCadNorm As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The layer-list group holds two buttons, one named for defaults and one for refreshing.
    ''' </summary>
    Friend WithEvents GrpLayersList As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnLayersListDefaut As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnLayerListRefresh As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' `GrpOpt_Eti_H` and `GrpOpt_Eti_V` each hold the same set of controls: open-file, open-folder
    ''' and file-dialog buttons, a picture box and a text editor. Any change to one group's controls
    ''' usually needs the matching change in the other.
    ''' </summary>
    Friend WithEvents GrpOpt_Eti_H As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnOpenFile_Eti_H As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOpenFolder_Eti_H As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PbxDwg_Eti_H As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents ChpEtiquette_Eti_H As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnFileDialogue_Eti_H As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents GrpOptInsertEti As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GrpOpt_Eti_V As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnOpenFile_Eti_V As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOpenFolder_Eti_V As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PbxDwg_Eti_V As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents ChpEtiquette_Eti_V As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnFileDialogue_Eti_V As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' The text editors for the file and the folder sit outside both `_Eti_` groups, so they are
    ''' shared rather than duplicated per side.
    ''' </summary>
    Friend WithEvents ChpFilePercement As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpDirPercement As Infragistics.Win.UltraWinEditors.UltraTextEditor
    ''' <summary>
    ''' The apply and update buttons also come in `_V`/`_H` pairs, one of each per side.
    ''' </summary>
    Friend WithEvents BtnAppliquerEti_V As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAppliquerEti_H As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnMajEti_V As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnMajEti_H As Infragistics.Win.Misc.UltraButton
#End Region

#Region "Interface"
    ''' <summary>
    ''' `Hidden` stops the Windows Forms designer from writing this property's value into generated
    ''' initialisation code, so the value is only set at run time. Every property below carries the
    ''' same attribute for the same reason.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property ShowModeAc() As Boolean
        Get
            ' The getter returns the stored flag directly, so it never re-reads the button text.
            Return FormAcadShowMode
        End Get
        Set(ByVal Value As Boolean)
            FormAcadShowMode = Value
            ' `True` labels the button for confirming and `False` labels it for closing. Setting
            ' the property therefore also changes visible UI, unlike every other property here.
            If FormAcadShowMode Then
                ' The `&` makes the following letter the button's Alt mnemonic: Alt+K here.
                BtnOk.Text = "O&k"
            Else
                ' With this label, Alt+F triggers the button.
                BtnOk.Text = "&Fermer"
            End If
        End Set
    End Property

    ''' <summary>
    ''' `CadNormLayerColl` and `CadNormValueList` both read and write `m_CadNormLayerColl`.
    ''' Assigning either one replaces the value seen through the other.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property CadNormLayerColl() As MelviBex.LayerColl
        Get
            Return m_CadNormLayerColl
        End Get
        Set(ByVal Value As MelviBex.LayerColl)
            m_CadNormLayerColl = Value
        End Set
    End Property

    ''' <summary>
    ''' This is an alias of `CadNormLayerColl`, typed as the same `MelviBex.LayerColl`, so it holds
    ''' no separate list of values.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property CadNormValueList() As MelviBex.LayerColl
        Get
            Return m_CadNormLayerColl
        End Get
        Set(ByVal Value As MelviBex.LayerColl)
            m_CadNormLayerColl = Value
        End Set
    End Property

    ''' <summary>
    ''' The value is stored as given. No range check is made here, so zero or negative factors pass
    ''' through unchanged.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property ScaleFactor() As Double
        Get
            Return m_ScaleFactor
        End Get
        Set(ByVal Value As Double)
            m_ScaleFactor = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property ShowStatus() As PshowStatus
        Get
            Return m_ShowStatus
        End Get

        Set(ByVal value As PshowStatus)
            m_ShowStatus = value
        End Set
    End Property

    ''' <summary>
    ''' This stores the reference it is given, so the form and the caller share the same
    ''' `PerInfosItem` object.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property InfosItem() As PerInfosItem
        Get
            Return m_PerInfosItem
        End Get

        Set(ByVal value As PerInfosItem)
            m_PerInfosItem = value
        End Set
    End Property

    ''' <summary>
    ''' `Largeur`, `Longueur`, `Hauteur` and `Diametre` are independent `Double` fields. No setter
    ''' relates them or rejects zero or negative input.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Largeur() As Double
        Get
            Return m_Largeur
        End Get

        Set(ByVal value As Double)
            m_Largeur = value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Longueur() As Double
        Get
            Return m_Longueur
        End Get

        Set(ByVal value As Double)
            m_Longueur = value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Hauteur() As Double
        Get
            Return m_Hauteur
        End Get

        Set(ByVal value As Double)
            m_Hauteur = value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Diametre() As Double
        Get
            Return m_Diametre
        End Get

        Set(ByVal value As Double)
            m_Diametre = value
        End Set
    End Property

    ''' <summary>
    ''' The backing field name keeps the accented spelling, `m_OptFenêtre`, so edits must match it
    ''' exactly.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property OptionFenêtre() As Boolean
        Get
            Return m_OptFenêtre
        End Get

        Set(ByVal value As Boolean)
            m_OptFenêtre = value
        End Set
    End Property

    ''' <summary>
    ''' The base point is held as three separate coordinates, `PtBaseX`, `PtBaseY` and `PtBaseZ`.
    ''' Each setter changes one axis only, so a caller moving the point must set all three.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property PtBaseX() As Double
        Get
            Return m_PtBaseX
        End Get

        Set(ByVal Value As Double)
            m_PtBaseX = Value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property PtBaseY() As Double
        Get
            Return m_PtBaseY
        End Get

        Set(ByVal Value As Double)
            m_PtBaseY = Value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property PtBaseZ() As Double
        Get
            Return m_PtBaseZ
        End Get

        Set(ByVal Value As Double)
            m_PtBaseZ = Value
        End Set
    End Property

    ''' <summary>
    ''' This flag and the three coordinates above are stored independently, and nothing here ties
    ''' the flag to whether the coordinates are filled in.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property OptionInsBase() As Boolean
        Get
            Return m_OptInsBase
        End Get

        Set(ByVal Value As Boolean)
            m_OptInsBase = Value
        End Set
    End Property

    ''' <summary>
    ''' `InsertPoint` is typed as `CsAcPercement.PtInsertPoint`, imported through the
    ''' `CsAcPercement` alias, and is stored apart from the `PtBase` coordinates.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property InsertPoint() As CsAcPercement.PtInsertPoint
        Get
            Return m_InsertPoint
        End Get

        Set(ByVal value As CsAcPercement.PtInsertPoint)
            m_InsertPoint = value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Style() As String
        Get
            Return m_Style
        End Get

        Set(ByVal Value As String)
            m_Style = Value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property TypePer() As SylaVo.TypePer
        Get
            Return m_TypePer
        End Get

        Set(ByVal Value As SylaVo.TypePer)
            m_TypePer = Value
        End Set
    End Property
    ''' <summary>
    ''' `SIA` is backed by `m_OptSIA`, while `SIAColor` below is backed by `m_OptColor`, so the two
    ''' flags are kept separately.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property SIA() As Boolean
        Get
            Return m_OptSIA
        End Get

        Set(ByVal Value As Boolean)
            m_OptSIA = Value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property SIAColor() As Boolean
        Get
            Return m_OptColor
        End Get

        Set(ByVal Value As Boolean)
            m_OptColor = Value
        End Set
    End Property

    ''' <summary>
    ''' The accented names `Combiné` and `m_OptCombiné` must be written exactly as they are.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Combiné() As Boolean
        Get
            Return m_OptCombiné
        End Get

        Set(ByVal Value As Boolean)
            m_OptCombiné = Value
        End Set
    End Property

    ''' <summary>
    ''' The public name `ScaleETI` maps to the field `m_EtiScale`, so the two names differ in word
    ''' order.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property ScaleETI() As Double
        Get
            Return m_EtiScale
        End Get

        Set(ByVal Value As Double)
            m_EtiScale = Value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property TypeSIA() As String
        Get
            Return m_TypeSIA
        End Get

        Set(ByVal Value As String)
            m_TypeSIA = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Genre() As String
        Get
            Return m_Genre
        End Get

        Set(ByVal Value As String)
            m_Genre = Value
        End Set
    End Property
    ''' <summary>
    ''' `GenreDimension` is stored in `m_GenreDim`, apart from `Genre` above.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property GenreDimension() As String
        Get
            Return m_GenreDim
        End Get

        Set(ByVal Value As String)
            m_GenreDim = Value
        End Set
    End Property

    ''' <summary>
    ''' `RefSolValue` is stored as a `Double`, unchecked.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property RefSolValue() As Double
        Get
            Return m_RefSolValue
        End Get

        Set(ByVal Value As Double)
            m_RefSolValue = Value
        End Set
    End Property
#End Region

End Class
