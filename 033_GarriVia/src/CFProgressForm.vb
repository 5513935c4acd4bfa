Imports System.Text
''' <summary>
''' Fenetre modal de progression.
''' </summary>
Public Class CFProgressForm

#Region "Variables"
    Private m_Min As Integer
    Private m_Max As Integer
    Private m_Status As String
    Private m_Canceled As Boolean
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Constructeur par défaut
    ''' </summary>
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Dim s As New System.Text.StringBuilder
        s.Append("Etape : ")
        ' "[Value]" and "[Maximum]" are tokens the progress bar replaces with its own numbers, so
        ' the text reads for example "Etape : 3 / 10". They must keep this exact spelling.
        s.Append("[Value]")
        s.Append(" / ")
        s.Append("[Maximum]")
        ProgressBar.Text = s.ToString

    End Sub
#End Region

#Region "Propriétés"
    ''' <summary>
    ''' Valeur minimum de la progression.
    ''' </summary>
    ''' <returns>Entier >= 0</returns>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property Min() As Integer
        Get
            Return m_Min
        End Get
        Set(ByVal Value As Integer)
            m_Min = Value
        End Set
    End Property
    ''' <summary>
    ''' Valeur maximum de la progression.
    ''' </summary>
    ''' <value>Entier</value>
    ''' <returns>Entier >= 1</returns>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property Max() As Integer
        Get
            Return m_Max
        End Get
        Set(ByVal Value As Integer)
            m_Max = Value
        End Set
    End Property
    ''' <summary>
    ''' Status de la progression.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property Status() As String
        Get
            Return m_Status
        End Get
        Set(ByVal Value As String)
            m_Status = Value
        End Set
    End Property
    ''' <summary>
    ''' Détermine si la progression a été annulée.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property Canceled() As Boolean
        Get
            Return m_Canceled
        End Get
        Set(ByVal value As Boolean)
            m_Canceled = value
        End Set
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' Evènement après le chargement de la fenêtre
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.Load

        ' Min and Max reach the bar only here, so they must be set before the form is shown. Later
        ' changes are not displayed.
        With ProgressBar
            .Minimum = m_Min
            .Maximum = m_Max
            .Value = 0
        End With

    End Sub
    ''' <summary>
    ''' Affiche la progression
    ''' </summary>
    Public Sub SetProgress(ByVal Percent As Integer, ByVal Folder As String, ByVal Status As String)

        With ProgressBar
            ' Percent is ignored and each call advances exactly one step. Max should therefore
            ' equal the number of calls for the counter to end on Max / Max.
            .Value += 1
            .Refresh()
        End With

        LblFolder.Text = "Dossier : " + Folder

        LblStatus.Refresh()
        LblStatus.Text = Status
        LblFolder.Refresh()

        ' Pumping messages here is what lets a Cancel click be handled while the caller's loop
        ' keeps the UI thread busy.
        System.Windows.Forms.Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Annule la progression
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles BtnCancel.Click
        ' This only raises the flag and leaves the form open. The caller must read Canceled
        ' between steps and stop on its own.
        m_Canceled = True
        System.Windows.Forms.Application.DoEvents()
    End Sub
#End Region

End Class
