Imports TelreNex
Imports MelviBex

''' <summary>
''' Written for the tree: CFAwElevation, the Windows-mode editor of the elevation list (Prp_Elevation)
''' that CFMDI opens (TsElevation), is not in the first commit. It is the twin of 030's CFAcElevation
''' (same grid with its add-row, columns DisplayTexte / DataValue, same Ok / Appliquer / Annuler
''' buttons), built the way 009's CFAwCalibrage hands its edits to the host: the rows come in through
''' DataSet_Datas, and a save raises DataUpdated with the changes; the host writes them
''' (Update_Prp_Elevation).
''' </summary>
Public Class CFAwElevation
    Inherits Form

    Public Event DataUpdated(ByVal sender As Object, ByVal e As UpdateDataEndEventArgs)

    Public Property FormShowMode As frmShowMode

    Private ReadOnly Ds_AcDatas As New DsAcDatas
    Private WithEvents GridElevation As New Infragistics.Win.UltraWinGrid.UltraGrid With {.Name = "GridElevation", .Dock = DockStyle.Fill}
    Private WithEvents BtnOk As New Button With {.Name = "BtnOk", .Text = "Ok", .Dock = DockStyle.Right}
    Private WithEvents BtnAppliquer As New Button With {.Name = "BtnAppliquer", .Text = "Appliquer", .Dock = DockStyle.Right}
    Private WithEvents BtnAnnuler As New Button With {.Name = "BtnAnnuler", .Text = "Annuler", .Dock = DockStyle.Right}

    Public Sub New()
        Name = "CFAwElevation"
        Text = " Elévations"
        GridElevation.DataSource = Ds_AcDatas.Prp_Elevation
        Dim PnlButtons As New Panel With {.Dock = DockStyle.Bottom, .Height = 30}
        PnlButtons.Controls.AddRange(New Control() {BtnAppliquer, BtnOk, BtnAnnuler})
        Controls.Add(GridElevation)
        Controls.Add(PnlButtons)
    End Sub

    Private Sub GridElevation_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridElevation.InitializeLayout
        With e.Layout.Bands(0)
            .Columns("DisplayTexte").Header.Caption = "Texte"
            .Columns("DisplayTexte").Width = 175
            .Columns("DataValue").Header.Caption = "Valeur"
            .Columns("DataValue").Width = 100
            .Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
        End With
    End Sub

    ''' <summary>
    ''' The rows are merged into the form's own DsAcDatas, as CFAwCalibrage does; the getter returns
    ''' that copy.
    ''' </summary>
    Public Property DataSet_Datas As DsAcDatas
        Get
            Return Ds_AcDatas
        End Get
        Set(ByVal Value As DsAcDatas)
            Ds_AcDatas.Clear()
            Ds_AcDatas.Merge(Value)
            Ds_AcDatas.AcceptChanges()
        End Set
    End Property

    Private Sub BtnEvents(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click, BtnAppliquer.Click, BtnAnnuler.Click
        Select Case CType(sender, Button).Name
            Case "BtnOk"
                If UpdateDatas() Then Close()
            Case "BtnAppliquer"
                UpdateDatas()
            Case "BtnAnnuler"
                Close()
        End Select
    End Sub

    ''' <summary>
    ''' Hands the changed rows to the host; they are accepted only when the host reports no error.
    ''' </summary>
    Private Function UpdateDatas() As Boolean
        Validate()
        GridElevation.UpdateData()
        If Not Ds_AcDatas.HasChanges Then Return True
        Dim UpdateState As New UpdateDataEndEventArgs(Ds_AcDatas, Ds_AcDatas.GetChanges, 0, 0, 0, False)
        RaiseEvent DataUpdated(Me, UpdateState)
        If Not UpdateState.UpdateError Then Ds_AcDatas.AcceptChanges()
        Return Not UpdateState.UpdateError
    End Function

End Class
