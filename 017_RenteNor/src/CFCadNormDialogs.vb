''' <summary>
''' Yes/No question of the CadNorm editor with a "do not show again" box (renaming an alias that
''' another owner made).
''' </summary>
Public Class CFCadNormMsgBox
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The label holds the question text and is sized for several lines, so a long message wraps
    ''' instead of widening the dialog.
    ''' </summary>
    Private ReadOnly LblMessage As New Label With {.Location = New Point(12, 12), .Size = New Size(400, 80)}
    Private ReadOnly CkDoNotShow As New CheckBox With {.Location = New Point(12, 100), .Size = New Size(400, 22), .Text = "Ne plus afficher ce message"}
    ''' <summary>
    ''' Each button's DialogResult closes the dialog when it is shown with ShowDialog, and that
    ''' value is what ShowDialog returns.
    ''' </summary>
    Private ReadOnly BtnYes As New Button With {.Location = New Point(236, 130), .Size = New Size(85, 28), .Text = "&Oui", .DialogResult = DialogResult.Yes}
    Private ReadOnly BtnNo As New Button With {.Location = New Point(327, 130), .Size = New Size(85, 28), .Text = "&Non", .DialogResult = DialogResult.No}

    Public Sub New()
        Text = "CadNorm"
        ClientSize = New Size(424, 170)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        Controls.AddRange(New Control() {LblMessage, CkDoNotShow, BtnYes, BtnNo})
        ' Enter answers Yes and Esc answers No.
        AcceptButton = BtnYes : CancelButton = BtnNo
    End Sub

    Public Property Message As String
        Get
            Return LblMessage.Text
        End Get
        Set(value As String)
            LblMessage.Text = value
        End Set
    End Property

    ''' <summary>
    ''' The caller reads the box after the dialog closes. Setting it before showing pre-checks the
    ''' box.
    ''' </summary>
    Public Property DoNotShow As Boolean
        Get
            Return CkDoNotShow.Checked
        End Get
        Set(value As Boolean)
            CkDoNotShow.Checked = value
        End Set
    End Property
End Class

''' <summary>
''' Where the selected aliases go (other alias list, drawing, file) and whether existing aliases
''' are replaced.
''' </summary>
Public Class CFAcCadNormExporteDlg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order of these options is the mapping to CadNormExportTo: index 0, 1 and 2 are the enum
    ''' values the ExportTo property reads and writes.
    ''' </summary>
    Private ReadOnly OptTargets As RadioButton() = {
        New RadioButton With {.Text = "Vers l'autre liste d'alias", .Location = New Point(12, 12), .Size = New Size(300, 22)},
        New RadioButton With {.Text = "Vers le dessin (calques)", .Location = New Point(12, 36), .Size = New Size(300, 22)},
        New RadioButton With {.Text = "Vers un fichier (*.cdm)", .Location = New Point(12, 60), .Size = New Size(300, 22)}}
    Private ReadOnly CkReplace As New CheckBox With {.Text = "Remplacer les alias existants", .Location = New Point(12, 92), .Size = New Size(300, 22)}
    Private ReadOnly BtnOk As New Button With {.Text = "O&k", .Location = New Point(146, 124), .Size = New Size(85, 28), .DialogResult = DialogResult.OK}
    Private ReadOnly BtnAnnuler As New Button With {.Text = "&Annuler", .Location = New Point(237, 124), .Size = New Size(85, 28), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "Exporter la sélection"
        ClientSize = New Size(334, 164)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ' All options sit directly on the form, so they form one radio group and checking one
        ' unchecks the others.
        Controls.AddRange(OptTargets)
        Controls.AddRange(New Control() {CkReplace, BtnOk, BtnAnnuler})
        AcceptButton = BtnOk : CancelButton = BtnAnnuler
        ' The first target is checked from the start, so ExportTo gives value 0 until the user
        ' picks another.
        OptTargets(0).Checked = True
    End Sub

    Public Property ExportTo As CadNormExportTo
        Get
            ' FindIndex gives the position of the checked option, or -1 when none is checked, and
            ' that number is cast to the enum as it is.
            Return CType(Array.FindIndex(OptTargets, Function(Opt) Opt.Checked), CadNormExportTo)
        End Get
        Set(value As CadNormExportTo)
            ' The value is used as an array index, so only 0 to 2 select an option and anything
            ' else throws.
            OptTargets(CInt(value)).Checked = True
        End Set
    End Property

    Public Property ExporteReplace As Boolean
        Get
            Return CkReplace.Checked
        End Get
        Set(value As Boolean)
            CkReplace.Checked = value
        End Set
    End Property
End Class
