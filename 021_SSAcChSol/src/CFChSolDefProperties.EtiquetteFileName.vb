' Colours the label field by whether the file named in DwgEtiFileName exists: light green with the
' path as tooltip and the open button enabled, otherwise light red with a not-found tooltip and
' the button disabled.
Imports System.Drawing
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Partial Public Class CFChSolDefProperties
    Inherits System.Windows.Forms.Form

#Region "Evènements"

    Public Delegate Sub DataUpdatedEventHandler(ByVal sender As Object, ByVal cDataSet As TelreNex.DsDatas)

#End Region 'Evènements

#Region "Methodes privées"

#Region "Etiquette"

    Private Sub SetChpEtiFileName()
        ' File.Exists returns False instead of throwing for a Nothing, empty or invalid path, so
        ' all of these show red.
        If System.IO.File.Exists(Me.DwgEtiFileName) Then
            Me.ChpEtiquette.Appearance.BackColor = Color.FromArgb(192, 255, 192)
            Me.ToolTip.SetToolTip(Me.ChpEtiquette, Me.DwgEtiFileName)
            Me.BtnOpenFile.Enabled = True
        Else
            Me.ChpEtiquette.Appearance.BackColor = Color.FromArgb(255, 128, 128)
            Me.ToolTip.SetToolTip(Me.ChpEtiquette, "Fichier introuvable")
            Me.BtnOpenFile.Enabled = False
        End If
    End Sub

#End Region 'Etiquette

#End Region 'Methodes privées

End Class
