' Declares a designer-generated Windows Forms dialog holding an option set, a typed dataset with
' one table adapter, a data connection field, and private values for sizes, text, points and
' change flags. The constructor only builds the designer controls, so all other fields keep their
' defaults until other code sets them.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports MelviBex
Imports MelviBex.CsConstantes
Imports TelreNex
Imports SolreLin.ModCommun
Imports SolreLin.ModConstantes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class CFRadiateur
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents OptDimension As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents Ds_Cotes As TelreNex.DsAcDatas
    Friend WithEvents daCotes As TelreNex.DsAcDatasTableAdapters.mRad_CotesTableAdapter

    '-----------------------------------------------------------------------------
    '   Propriétés
    '-----------------------------------------------------------------------------


#Region "Private Properties"
    Private CnDatas As CsDatasOleDbConnection

#End Region

#Region "Constantes"

    Public Const REGNET_SECTION_RADIATEUR As String = "SSRADIATEUR"

#End Region

    '-----------------------------------------------------------------------------
    '   Varriables Privées
    '-----------------------------------------------------------------------------

#Region "Private Properties"

    ' Valeurs interne
    Private m_DistanceMur As Double
    Private m_Longueur As Double
    Private m_Hauteur As Double
    Private m_Profondeur As Double
    Private m_Modèle As String
    Private m_Préfixe As String

    Private m_Scale As Single
    Private m_TypeRacc As Integer
    Private m_Désignation As String
    Private m_Dimension As String
    Private m_OptDimText As Integer

    ''' <summary>
    ''' These arrays start as Nothing, so code reading them must allocate them or check them first.
    ''' </summary>
    Private m_PtContour() As PointF
    Private m_PtAxe() As PointF
    Private m_PtInsert As PointF

    ''' <summary>
    ''' These two defaults are set at construction, unlike the other value fields, which start
    ''' empty, zero or Nothing.
    ''' </summary>
    Private m_DefModèle As String = "Radiateur"
    Private m_DefTypeRacc As Integer = 12

    Private m_PickButton As PkrButton = PkrButton.None  ' Flag Sur BtnPick Lwindoww Actif
    Private m_PickHoldValue As Double                   ' Value Temporaire Sauvegardée Avant Pick Window


    ' Etat interne
    Private m_FormIsLoaded As Boolean
    Private m_TbValueChanged As Boolean
    Private m_ChpValidatedEvent As Boolean
    Private m_OptSetAValueChanged As Boolean
    Private m_DataChanged As Boolean


#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents controls stay Nothing until it
    ''' creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
