' A progress dialog whose bar range is copied from Min and Max when the form loads. Callers then
' advance it one step per SetProgress call while updating the folder and status labels. The cancel
' button only raises a flag, which the caller must poll through Canceled between steps.
Imports System.Text

Public Class CFProgressForm

    Private m_Min As Integer
    Private m_Max As Integer
    Private m_Status As String
    Private m_Canceled As Boolean

    Public Sub New()

        InitializeComponent()

        ' The text is kept as a template with the literal placeholders [Value] and [Maximum];
        ' nothing in this class replaces them.
        Dim sb As StringBuilder = New StringBuilder
        sb.Append("Etape : ")
        sb.Append("[Value]")
        sb.Append(" / ")
        sb.Append("[Maximum]")

        Me.ProgressBar.Text = sb.ToString
    End Sub

    Public Property Min() As Integer
        Get
            Return m_Min
        End Get
        Set(ByVal Value As Integer)
            m_Min = Value
        End Set
    End Property
    Public Property Max() As Integer
        Get
            Return m_Max
        End Get
        Set(ByVal Value As Integer)
            m_Max = Value
        End Set
    End Property
    Public Property Status() As String
        Get
            Return m_Status
        End Get
        Set(ByVal Value As String)
            m_Status = Value
        End Set
    End Property
    Public Property Canceled() As Boolean
        Get
            Return m_Canceled
        End Get
        Set(ByVal Value As Boolean)
            m_Canceled = Value
        End Set
    End Property

    ''' <summary>
    ''' Min and Max must be set before the form is shown, because they reach the bar only here;
    ''' later changes to them do not affect it.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me.ProgressBar
            .Minimum = m_Min
            .Maximum = m_Max
            .Value = 0
        End With
    End Sub

    ''' <summary>
    ''' Each call advances the bar by exactly one step. A caller stepping past Maximum makes
    ''' ProgressBar.Value throw. DoEvents lets a pending cancel click run during a long loop.
    ''' </summary>
    Public Sub SetProgress(ByVal Percent As Integer, ByVal Folder As String, ByVal Status As String)
        With Me.ProgressBar
            .Value += 1
            .Refresh()
        End With

        Me.LblFolder.Text = "Dossier : " & Folder
        Me.LblStatus.Refresh()
        Me.LblStatus.Text = Status
        Me.LblFolder.Refresh()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The form stays open; only the flag changes, so work stops only if the caller checks
    ''' Canceled.
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        m_Canceled = True
        Application.DoEvents()
    End Sub

End Class
