' Declares the designer-managed part of a Windows Forms dialog: its label, text box, button, group
' box and status bar controls, plus private fields for dimension values, point arrays, drawing
' options and change-tracking flags. The constructor builds the controls through
' InitializeComponent, and Dispose releases the component container before handing off to the base
' form.
Imports TelreNex

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CFEmbranchement
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents, so any handler written with a Handles clause on these controls is
    ''' attached automatically whenever the field is assigned.
    ''' </summary>
    Friend WithEvents LblAngle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpX3 As GaldaNex.TextBoxPlus
    Friend WithEvents ChpDiamètre1 As GaldaNex.TextBoxPlus
    Friend WithEvents ChpHauteur As GaldaNex.TextBoxPlus
    Friend WithEvents ChpX2 As GaldaNex.TextBoxPlus
    Friend WithEvents LblX2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lbld1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblD As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblH As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblX3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblX1 As Infragistics.Win.Misc.UltraLabel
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

#Region "Declarations"
    ' Connection BD
    Private CnDatas As CsDatasOleDbConnection

    ''' <summary>
    ''' Being Public and Const, this key can be read by other classes without creating the form.
    ''' </summary>
    Public Const REGNET_SECTION_V_COUDE As String = "SSCONSTRUCTION/EMBRANCHEMENT"
    Private Const TE_CATEGORIE As String = "TE"

    'données Déclarations
    ' Données du contour extérieur
    '   données du contour extérieur
    Private m_H0 As Double
    Private m_D As Double
    Private m_D1 As Double
    Private m_Angle As Double
    Private m_X1 As Double
    Private m_X2 As Double
    Private m_X3 As Double
    ''' <summary>
    ''' Single rather than Double, matching the Single coordinates of the PointF arrays below.
    ''' </summary>
    Private m_Scale As Single
    ''' <summary>
    ''' Arrays declared without bounds stay Nothing until assigned, so code must check before
    ''' indexing them.
    ''' </summary>
    Private m_PtContour() As System.Drawing.PointF
    Private m_PtAxe() As System.Drawing.PointF

    ' Données du contour de l'axe
    '   données de l'axe
    Private m_PtInsert As System.Drawing.PointF

    ' Options
    Private m_OptCentreExt As Boolean
    Private m_OptFermé As Boolean
    Private m_OptMarques As Boolean
    Private m_OptBloc As Boolean

    Private m_EchTlAxe As Double

    Private m_DefMateriel As String = ""
    Private m_DefType As String = ""

    ''' <summary>
    ''' Starts at PkeButton.None, so no pick button counts as active when the form opens.
    ''' </summary>
    Private m_PickButton As PkeButton = PkeButton.None
    Private m_PickHoldValue As Double

    ''' <summary>
    ''' This flag and the flags below all start False until code sets them.
    ''' </summary>
    Private m_FormIsLoaded As Boolean

    Private m_TbValueChanged As Boolean
    Private m_ChpValidatedEvent As Boolean
    Private m_OptSetAValueChanged As Boolean

    Private m_DataChanged As Boolean

#End Region

    ''' <summary>
    ''' InitializeComponent must run first; until it does, every control field is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the container
        ' throws.
        Try
            ' Skipped when Dispose comes from the finalizer path (disposing False) or when no
            ' container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
