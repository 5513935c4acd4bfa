' Declares a Windows Forms dialog's controls: text boxes, labels, pick buttons, a group box, a
' save button and a status bar. It also holds private state: seven Double values, a scale and
' PointF arrays, option flags, a pick in progress and change-tracking flags. The constructor runs
' InitializeComponent, and Dispose releases the component container before the base form's
' cleanup.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports TelreNex
Imports GaldaNex
Imports MelviBex
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CFDEmbranchement
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses attach to these controls, and reassigning a
    ''' field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents LblAngle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpX3 As GaldaNex.TextBoxPlus
    Friend WithEvents ChpDiamètre1 As GaldaNex.TextBoxPlus
    Friend WithEvents ChpHauteur As GaldaNex.TextBoxPlus
    Friend WithEvents ChpX2 As GaldaNex.TextBoxPlus
    Friend WithEvents LblX2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lbld1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lbld As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GrpValeurs As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnPickD As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Lbl_D As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lbl_H As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnPickH As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Lbl_d1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnPickd1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Lbl_X3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnPickX3 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Lbl_X2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnPickX2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Lbl_X1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnPickX1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnSaveCotes As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraStatusBar1 As Infragistics.Win.UltraWinStatusBar.UltraStatusBar

#Region " Déclaration des variables "
    Private CnDatas As CsDatasOleDbConnection

    ''' <summary>
    ''' A Public Const's value is copied into any compiled caller, so changing it means rebuilding
    ''' those callers too.
    ''' </summary>
    Public Const REGNET_SECTION_V_COUDE = "SSCONSTRUCTION/EMBRANCHEMENT"

    Private m_H0 As Double
    Private m_D As Double
    Private m_D1 As Double
    Private m_Angle As Double
    Private m_X1 As Double
    Private m_X2 As Double
    Private m_X3 As Double

    ''' <summary>
    ''' Single matches the Single coordinates of PointF, while the values above are Double and need
    ''' a conversion to combine with these.
    ''' </summary>
    Private m_Scale As Single
    Private m_PtContour() As PointF
    Private m_PtAxe() As PointF
    Private m_PtInsert As PointF

    Private m_OptCentreExt As Boolean
    Private m_OptFermé As Boolean
    Private m_OptMarques As Boolean
    Private m_OptBloc As Boolean
    Private m_OptX2Angle As Integer
    Private m_EchTlAxe As Double

    Private m_DefMateriel As String = ""
    Private m_DefType As String = ""

    ''' <summary>
    ''' Starts at PkdButton.None, and m_PickHoldValue below starts at 0.
    ''' </summary>
    Private m_PickButton As PkdButton = PkdButton.None
    Private m_PickHoldValue As Double

    Private m_FormIsLoaded As Boolean
    Private m_TbValueChanged As Boolean
    Private m_ChpValidatedEvent As Boolean
    Private m_DataChanged As Boolean
#End Region

    ''' <summary>
    ''' Code that touches controls must come after InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' Only an explicit Dispose call releases the container, and the Nothing check covers a
            ' form that registered no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
