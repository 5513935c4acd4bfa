' Holds the private state of a designer-generated Windows Forms dialog, declared as a partial
' class. The state covers a save folder and item details, numeric values and bounds, label file
' paths, insertion units and scale, a catalogue object, two OLE DB connections, layer items from
' the CAD norm, and data-state flags. A DataUpdated event is exposed for subscribers. Dispose
' releases the designer's component container before the base form.
Imports System.Data.OleDb
Imports System.Windows.Forms.MessageBox
Imports SSAcTools24r3.CuToolsString
Imports RenteNor
Imports ObnoTia
Imports MelviBex
Imports TelreNex
Imports SSAcShared24r3
Imports SSAcTools24r3.CuFiles
Imports DorriRia.ClsAppReg
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CFChSolDefProperties
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the components
        ' throws.
        Try
            ' Components are released only on an explicit Dispose call (disposing True), not from
            ' the finalizer, and only when the designer created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ChpEcartExt As Infragistics.Win.UltraWinEditors.UltraNumericEditor

    ''' <summary>
    ''' Like every Boolean field here, this starts as False until code sets it.
    ''' </summary>
    Private FormLoaded As Boolean

#Region "Properties - chemin de fichier/répertoire"

    Private m_FolderPath As String        'Répertoire de sauvegarde
    Private m_TypeName As String     'Nom de l'élément
    Private m_Tarif As String        'Prix
    Private m_NoArticle As String       'Référence article

#End Region

#Region "Objet - Scs-Properties"

    'Propriétés Scs
    Private m_Diametre As Double

    '*************************************
    '*************************************

    '*************************************
    Private m_MinValue As Double
    Private m_MaxValue As Double

    '*************************************

    Private m_LocalName As String
    Private m_NoBoucle As Integer
    Private m_Debit As Double
    Private m_Reglage As Double
    Private m_NoColonne As Integer
    Private m_NoCollecteur As Integer
    Private m_LongueurDepart As Double
    Private m_LongueurFin As Double

    '**************************************
    Private m_AdjustLzone As Double
    Private m_AdjustValue As Double
    Private m_AdjustMinValue As Double

#End Region

#Region "Objects - Propriétés Composants "

    Private m_EtiPathName As String
    Private m_EtiFileName As String
    Private m_DwgEtiFileName As String
    Private m_EtiquetteInsert As Boolean

#End Region

#Region "Object - "

    'Objet de gestion des unités d'insertion
    Private m_InsUnits As SSInsUnits

    Private m_ScaleFactor As Double

    Private m_LyIsolGroupeName As String

#End Region

#Region "Object - CsDatas"

    Private ObjCatalogue As CFCatalogue

#End Region

    ''' <summary>
    ''' The four data-state flags start as False, so a fresh form counts as not loaded, unchanged,
    ''' not updated and not shared.
    ''' </summary>
    Private m_DataLoaded As Boolean
    Private m_DataChanged As Boolean
    Private m_DataUpdated As Boolean
    Private m_DataShared As Boolean
    ''' <summary>
    ''' Subscribers attach with AddHandler or Handles, and the event is raised with RaiseEvent.
    ''' </summary>
    Public Event DataUpdated As DataUpdatedEventHandler

#Region "Objects - SSAcDatasOleDbServer"

    ''' <summary>
    ''' The connections are only declared here, so they stay Nothing until assigned and opened.
    ''' </summary>
    Private CnCatalogue As System.Data.OleDb.OleDbConnection
    Private CnAcDatas As System.Data.OleDb.OleDbConnection

#End Region

#Region "Constantes"

    ''' <summary>
    ''' The constants form Min/Max bounds, for example 5 to 25 for EcartExt against 5 to 50 for
    ''' EcartInt. Rayon has only a lower bound of 1.
    ''' </summary>
    Private Const DistanceMur_Min As Double = 5
    Private Const DistanceMur_Max As Double = 50

    Private Const EcartInt_Min As Double = 5
    Private Const EcartInt_Max As Double = 50

    Private Const EcartExt_Min As Double = 5
    Private Const EcartExt_Max As Double = 25

    Private Const NbExt_Min As Double = 0
    Private Const NbExt_Max As Double = 10

    Private Const Rayon_Min As Double = 1

#End Region

    Private m_TypeCadNorm As TypeCadNorm

    Private m_InsLayerName As String      'Nom du calque associé à l'objet
    Private m_InsLayerItem As LayerItem 'Item Layer à utiliser pour l'objet dans la norme CADNORM courante (ensemble nom/couleur)
    Private m_InsAliasName As String      'Objet d'insertion associé à layername doit provenir de la norme CADNORM

    Private m_InsCadNormLayerItem As LayerItem 'Item (object) de la collection standard couleur choisie

    ''' <summary>
    ''' Both CAD norm flags start as False.
    ''' </summary>
    Private m_UseCadNorm As Boolean
    Private m_OptUseCadNormClicked As Boolean

End Class
