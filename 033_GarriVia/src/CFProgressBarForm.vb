Imports System.ComponentModel

''' <summary>
''' Runs the DoWork handler on a BackgroundWorker as soon as the form loads, then closes itself when
''' it finishes. Afterwards DialogResult and Result describe how the run ended.
''' </summary>
Public Class CFProgressBarForm

    Public ReadOnly Property ProgressBar() As ProgressBar
        Get
            Return ProgressBarField
        End Get
    End Property

    Public Property Argument() As Object
        Get
            Return _Argument
        End Get
        Set(ByVal value As Object)
            _Argument = value
        End Set
    End Property

    Public Property Result() As RunWorkerCompletedEventArgs
        Get
            Return _Result
        End Get
        Private Set(ByVal value As RunWorkerCompletedEventArgs)
            _Result = value
        End Set
    End Property

    Public ReadOnly Property CancellationPending() As Boolean
        Get
            ' The DoWork handler must poll this and set e.Cancel for Result.Cancelled to be True.
            ' Clicking Cancel alone does not stop the work.
            Return worker.CancellationPending
        End Get
    End Property

    Public Property CancellingText() As String
        Get
            Return _CancellingText
        End Get
        Set(ByVal value As String)
            _CancellingText = value
        End Set
    End Property

    Public Property DefaultStatusText() As String
        Get
            Return _DefaultStatusText
        End Get
        Set(ByVal value As String)
            _DefaultStatusText = value
        End Set
    End Property

#Region "Public Events"

    ''' <summary>
    ''' The DoWorkEvent that needs to be registered is called from
    ''' here.
    ''' This has been specifically left in the same style as the 
    ''' BackgroundWorker class, so a simple switch to using a
    ''' BackgroundWorker can be swapped in by simply changing the
    ''' inheritance of this class to Component and instantiating
    ''' from the Component Designer.
    ''' </summary>
    Public Event DoWork(ByVal sender As CFProgressBarForm, ByVal e As DoWorkEventArgs)

#End Region

    ''' <summary>
    ''' The results from the DoWork call are stored here from the
    ''' RunWorkerCompleted event.
    ''' </summary>
    Private _Result As RunWorkerCompletedEventArgs

    ''' <summary>
    ''' This Property is to keep compatibility with BackgroundWorker
    ''' </summary>
    ''' <remarks></remarks>
    Private _Argument As Object

    ''' <summary>
    ''' This is the message that is displayed when the Cancel button
    ''' is clicked
    ''' </summary>
    Private _CancellingText As String

    ''' <summary>
    ''' This is the message that is displayed when the form loads
    ''' </summary>
    Private _DefaultStatusText As String

    ''' <summary>
    ''' This is the BackgroundWorker object that does the work of 
    ''' tracking the progress updating the value of our ProgressBar
    ''' </summary>
    Private worker As BackgroundWorker

    ''' <summary>
    ''' Store the last percentage value applied to the progress bar
    ''' so the "Marquee" mode of the progress bar may be smoothly
    ''' switched off when needed.
    ''' </summary>
    Private lastPercent As Integer

    ''' <summary>
    ''' Store the last string value passed in by the DoWork so
    ''' it can be changed programmatically if needed
    ''' </summary>
    Private lastStatus As String

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        DefaultStatusText = "Veuillez patienter..."
        CancellingText = "Annulation de l'opération..."

        ' Initialize the instance of BackgroundWorker to use
        worker = New BackgroundWorker
        ' ReportProgress throws InvalidOperationException unless this is True.
        worker.WorkerReportsProgress = True
        worker.WorkerSupportsCancellation = True

        ' Associate Events
        AddHandler worker.DoWork, AddressOf worker_DoWork
        AddHandler worker.ProgressChanged, AddressOf worker_ProgressChanged
        AddHandler worker.RunWorkerCompleted, AddressOf worker_RunWorkerCompleted
    End Sub

#Region "The Progress Updating Code"

    ''' <summary>
    ''' Sets the progress based on a status message
    ''' </summary>
    ''' <param name="status">The status message to pass back</param>
    ''' <remarks>
    ''' Call this method if you want to update the status for
    ''' your process and display inside the progress dialog.
    ''' </remarks>
    Public Sub SetProgress(ByVal status As String)
        ' Object.Equals also copes with Nothing. Unchanged text is not posted again, and nothing
        ' is posted once cancelling.
        If Not Object.Equals(status, lastStatus) AndAlso Not worker.CancellationPending Then
            lastStatus = status
            ' Minimum - 1 is outside the bar's range (Minimum 0 gives -1), so ProgressChanged
            ' leaves the bar alone and only updates the label.
            Me.worker.ReportProgress(ProgressBarField.Minimum - 1, status)
        End If
    End Sub

    ''' <summary>
    ''' Sets the progress based on a percentage value
    ''' </summary>
    ''' <param name="percent">The percentage done of the 
    ''' background operation</param>
    ''' <remarks>
    ''' Calling this method will set the progress actor to a non-
    ''' marquee style and update the InProgress Bar with the 
    ''' value passed in
    ''' </remarks>
    Public Sub SetProgress(ByVal percent As Integer)
        ' A repeated percentage is not reported again. There is no cancellation check here.
        If percent <> lastPercent Then
            lastPercent = percent
            Me.worker.ReportProgress(percent)
        End If
    End Sub

    ''' <summary>
    ''' Sets the progress based on both a status message and
    ''' a percentage value
    ''' </summary>
    ''' <param name="percent">The percentage you want to set the
    ''' Progress Bar to</param>
    ''' <param name="status">The status message to pass back</param>
    ''' <remarks>
    ''' Use this method to both update the status for your process 
    ''' as well as the percentage value in a single function call 
    ''' rather than calling SetProgress(string) and 
    ''' SetProgress(integer) sequentially
    ''' </remarks>
    Public Sub SetProgress(ByVal percent As Integer, ByVal status As String)
        ' AndAlso binds tighter than OrElse. A changed percent is always reported, and the
        ' cancellation check only applies when the percent is unchanged.
        If percent <> lastPercent OrElse Not Object.Equals(status, lastStatus) AndAlso Not worker.CancellationPending Then
            lastPercent = percent
            lastStatus = status
            Me.worker.ReportProgress(percent, status)
        End If
    End Sub

#End Region

#Region "Worker Event Handlers"

    ''' <summary>
    ''' The Form top level is where the intial settings are configured
    ''' when the form is first loaded and appears.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ProgressForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Result = Nothing
        ButtonCancel.Enabled = True
        ProgressBarField.Value = ProgressBarField.Minimum
        LabelStatus.Text = DefaultStatusText
        lastStatus = DefaultStatusText
        ' lastPercent starts at Minimum, so a first SetProgress(Minimum) is skipped.
        ' RunWorkerAsync throws if the worker is still busy from an earlier show.
        lastPercent = ProgressBarField.Minimum

        ' Go!
        Me.worker.RunWorkerAsync(Argument)
    End Sub

    ''' <summary>
    ''' CancelAsync only sets CancellationPending. The form closes only when DoWork returns.
    ''' </summary>
    Private Sub buttonCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCancel.Click
        ' Set the CancellationPending Property in the worker
        Me.worker.CancelAsync()

        ' Disable the button so it cannot be pressed again
        ' while the worker is on its way to cancelling
        ButtonCancel.Enabled = False

        ' re-Set the status message
        LabelStatus.Text = CancellingText
    End Sub

    ''' <summary>
    ''' Runs on a pool thread, so handlers must not touch controls and should report through
    ''' SetProgress. An exception thrown by a handler ends up in Result.Error, and a value set in
    ''' e.Result ends up in Result.Result.
    ''' </summary>
    Private Sub worker_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        ' Attach the worker to the DoWork event so all we need do 
        ' is call ReportProgress(int %age), 
        ' or ReportProgress(int %age, string Status) at the appropriate
        ' points in our code, to update the Progress Bar and the 
        ' associated Status message

        RaiseEvent DoWork(Me, e)
    End Sub

    ''' <summary>
    ''' Runs on the thread that started the worker, here the UI thread during Load. Values outside
    ''' Minimum..Maximum are ignored because ProgressBar.Value throws for them.
    ''' </summary>
    Private Sub worker_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs)
        ' This method will receive the Progess Changed Events
        ' Put special routines here to handle custom values passed back
        If e.ProgressPercentage >= ProgressBarField.Minimum AndAlso e.ProgressPercentage <= ProgressBarField.Maximum Then
            ProgressBarField.Value = e.ProgressPercentage
        End If

        ' Once cancelling, the label keeps CancellingText.
        If e.UserState IsNot Nothing AndAlso Not worker.CancellationPending Then
            LabelStatus.Text = e.UserState.ToString
        End If
    End Sub

    ''' <summary>
    ''' Error is checked before Cancelled. Reading Result.Result throws when either is set.
    ''' </summary>
    Private Sub worker_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        Result = e

        If e.Error IsNot Nothing Then
            DialogResult = Windows.Forms.DialogResult.Abort
        ElseIf e.Cancelled Then
            DialogResult = Windows.Forms.DialogResult.Cancel
        Else
            DialogResult = Windows.Forms.DialogResult.OK
        End If

        Close()
    End Sub

#End Region

End Class
