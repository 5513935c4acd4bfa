' Declares the controls and working state of a Windows Form built with Infragistics and GaldaNex
' controls. The form has three TextBoxPlus inputs, labels, pick buttons, a save button and a
' status bar. The constructor builds these controls through InitializeComponent. Dispose releases
' the component container before the base form cleans up. Option Strict Off allows implicit
' narrowing conversions throughout the class.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Imports System.Drawing
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class CFReduction
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The TextBoxPlus fields are the form's editable inputs, declared WithEvents so handlers can
    ''' bind to their events.
    ''' </summary>
    Friend WithEvents ChpDiamètre1 As GaldaNex.TextBoxPlus
    Friend WithEvents ChpH0 As GaldaNex.TextBoxPlus
    Friend WithEvents Lbld1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblD As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lblh As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblA As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lblh1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GrpValeurs As Infragistics.Win.Misc.UltraGroupBox
    ''' <summary>
    ''' Each BtnPick button is declared WithEvents, so its click can be handled by name.
    ''' </summary>
    Friend WithEvents BtnPickD As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Lbl_D As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lbl_H0 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lbl_d1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnPickd1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Lbl_HO As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnPickH0 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Lbl_h1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnPickh1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Lbl_h As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnPickh As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Chph As GaldaNex.TextBoxPlus
    Friend WithEvents BtnSaveCotes As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblH0 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraStatusBar1 As Infragistics.Win.UltraWinStatusBar.UltraStatusBar

#Region " Déclaration des variables membres "
    Private CnDatas As TelreNex.CsDatasOleDbConnection

    Public Const REGNET_SECTION_V_COUDE As String = "SSCONSTRUCTION/REDUCTION"

    Dim m_H0 As Double
    Dim m_Diamètre As Double
    Dim m_Diamètre1 As Double
    Dim m_h As Double
    Dim m_h1 As Double
    Dim m_A As Double
    Dim m_Scale As Single
    ''' <summary>
    ''' Both point arrays are Nothing until first assigned, so any reader must check before
    ''' indexing.
    ''' </summary>
    Dim m_PtContour() As PointF
    Dim m_PtAxe() As PointF
    Dim m_PtInsert As PointF
    Dim m_OptCentreExt As Boolean
    Dim m_OptFermé As Boolean
    Dim m_OptMarques As Boolean
    Dim m_OptBloc As Boolean
    Dim m_EchTlAxe As Double
    ''' <summary>
    ''' Starting these strings at "" keeps them from being Nothing before any assignment.
    ''' </summary>
    Dim m_DefMateriel As String = ""
    Dim m_DefType As String = ""

    ''' <summary>
    ''' Starts at PkrButton.None, so no pick is active when the form opens.
    ''' </summary>
    Private m_PickButton As PkrButton = PkrButton.None
    Private m_PickHoldValue As Double
    ''' <summary>
    ''' These Boolean flags start as False, as Visual Basic initialises Boolean fields.
    ''' </summary>
    Private m_FormIsLoaded As Boolean

    Private m_TbValueChanged As Boolean
    Private m_ChpValidatedEvent As Boolean
    Private m_OptSetAValueChanged As Boolean

    Private m_DataChanged As Boolean

#End Region

#Region " Initialisation du formulaire "

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the container
        ' throws.
        Try
            ' The container is released only on an explicit dispose, and only if one was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

End Class
