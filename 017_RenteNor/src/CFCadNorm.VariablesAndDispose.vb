Option Strict Off
Option Explicit On

Imports MelviBex.Outils
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports RenteNor.Delegue

Partial Public Class CFCadNorm
    Inherits System.Windows.Forms.Form

    Private ObjFindReplace As New CFCadNormReplace

#Region "Declaration Variables"

    'Objet de type ToolTipGridCadNorm pour la grille DB ou base
    'Objet de type ToolTipGridCadNorm pour la grille Dwg ou équivalence
    'Objet de type ToolTipGridGroupeCadNorm pour la grille des groupes

    Private m_LayerColl As New MelviBex.LayerColl
    ''' <summary>
    ''' These strings start as String.Empty rather than Nothing, so they can be compared or
    ''' concatenated without a null check.
    ''' </summary>
    Private m_LineTypeName As String = String.Empty
    Private m_TempAliasName As String = String.Empty
    Private m_DbGroupeName As String = String.Empty
    Private m_DwgGroupeName As String = String.Empty
    Private m_DefDbPreFixAlias As String = String.Empty
    Private m_DefDbPreFixLayer As String = String.Empty
    Private m_DefDbPreFixCadNorm As String = String.Empty
    Private m_DefDbCategorie As String = String.Empty
    Private m_DefDwgPreFixAlias As String = String.Empty
    Private m_DefDwgPreFixLayer As String = String.Empty
    Private m_DefDwgPreFixCadNorm As String = String.Empty
    Private m_NewGroupeName As String = String.Empty
    Private m_NewGroupeDescription As String = String.Empty
    Private m_NewPrefixAlias As String = String.Empty
    Private m_NewPrefixLayer As String = String.Empty
    Private m_NewPrefixCadNorm As String = String.Empty
    Private m_NewFilterCategorie As String = String.Empty
    Private m_PrefixAliasTemp As String = String.Empty
    Private m_PrefixLayerTemp As String = String.Empty
    Private m_PrefixCadNormTemp As String = String.Empty
    Private m_DefaultPreFixLayer As String = String.Empty
    Private m_DwgPreFixLayer As String = String.Empty
    Private m_FilterCategorieTemp As String = String.Empty
    Private m_FilterCategorie As String = String.Empty

    ''' <summary>
    ''' The form starts in DessinEnCours mode until another type is set.
    ''' </summary>
    Private m_TypeCadNorm As MelviBex.TypeCadNorm = MelviBex.TypeCadNorm.DessinEnCours
    ''' <summary>
    ''' Keys.None means no key has been recorded yet.
    ''' </summary>
    Private LastKeyPressed As System.Windows.Forms.Keys = Keys.None 'Dernière touches

    'Variables utilisées pour le choix dans l'onglet groupe.
    Private m_CurDbGroupeName As String = String.Empty
    Private m_NewDbGroupeName As String = String.Empty
    Private m_CurDwgGroupeName As String = String.Empty
    Private m_NewDwgGroupeName As String = String.Empty

    'Déclaration de la variable du chemin du fichier DataXML
    Private m_DataXmlFile As String = String.Empty

#End Region

    ''' <summary>
    ''' Field initializers such as ObjFindReplace and m_LayerColl have already run before
    ''' InitializeComponent, so designer code can rely on them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Dispose"
    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs if disposing the designer components
        ' throws.
        Try
            ' Components are released only on an explicit Dispose call, not from the finalizer,
            ' and components stays Nothing when the designer added none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
#End Region

End Class
