' Collects find text, replace text, a position option and a selected-rows flag, and its properties
' read and write the controls directly. On OK, each text joins its combo's drop-down history,
' which rotates once full. The OK button is disabled when the whole-field option is chosen with
' empty find text.
Option Compare Text
Imports Infragistics
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Public Class CFCadNormReplace

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Next history slot to overwrite once the combo holds MaxDropDownItems entries; it starts at
    ''' 0, so the first overwritten entry is the oldest.
    ''' </summary>
    Private CurIndexFind As Integer
    Private CurIndexReplace As Integer

    ''' <summary>
    ''' The values of Options: replace at the start, in the whole field, or at the end.
    ''' </summary>
    Public Enum SearchOptions
        cFirstChar = 0
        [cAll] = 1
        cLastChar = 2
    End Enum

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Property FindText() As String
        Set(ByVal Value As String)
            CbFindText.Text = Value
        End Set
        Get
            Return CbFindText.Text
        End Get
    End Property

    Public Property ReplaceText() As String
        Set(ByVal Value As String)
            CbReplaceText.Text = Value
        End Set
        Get
            Return CbReplaceText.Text
        End Get
    End Property

    ''' <summary>
    ''' CheckedIndex of the option set, read as a SearchOptions value (0 to 2).
    ''' </summary>
    Public Property Options() As Integer
        Set(ByVal Value As Integer)
            OptReplace.CheckedIndex = Value
        End Set
        Get
            Return OptReplace.CheckedIndex
        End Get
    End Property
    Public Property OptionText() As String
        Set(ByVal Value As String)
            CkSelectedRows.Text = Value
        End Set
        Get
            Return CkSelectedRows.Text
        End Get
    End Property
    Public Property SelectedRows() As Boolean
        Set(ByVal Value As Boolean)
            CkSelectedRows.Checked = Value
        End Set
        Get
            Return CkSelectedRows.Checked
        End Get
    End Property

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click

        ' A full list overwrites a slot in rotation instead of growing; with MaxDropDownItems 3
        ' and CurIndexFind 2, item 2 is overwritten and the index wraps to 0.
        If CbFindText.Items.Count = CbFindText.MaxDropDownItems Then
            CbFindText.Items.Item(CurIndexFind).DisplayText = CbFindText.Text
            CurIndexFind += 1
            If CurIndexFind >= CbFindText.MaxDropDownItems Then
                CurIndexFind = 0
            End If
        Else
            CbFindText.Items.Add(CbFindText.Text)
        End If

        ' Same rotation as the find history, with its own index.
        If CbReplaceText.Items.Count = CbReplaceText.MaxDropDownItems Then
            CbReplaceText.Items.Item(CurIndexReplace).DisplayText = CbReplaceText.Text
            CurIndexReplace += 1
            If CurIndexReplace >= CbReplaceText.MaxDropDownItems Then
                CurIndexReplace = 0
            End If
        Else
            CbReplaceText.Items.Add(CbReplaceText.Text)
        End If
    End Sub

    Private Sub OptReplace_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptReplace.ValueChanged
        ' Because of Option Compare Text, this comparison ignores case, and an empty find text
        ' blocks only the whole-field option.
        BtnOk.Enabled = Not (OptReplace.CheckedIndex = SearchOptions.cAll And CbFindText.Text = String.Empty)
    End Sub
End Class
