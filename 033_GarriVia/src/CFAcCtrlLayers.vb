' Once shown, the form runs a fixed layer clean-up on the drawing: it renames layers, optionally
' applies a prefix, purges unused layers, then merges and synchronises with CadNorm.
' ProgressBarStatus tracks the four overall stages, while ProgressBar follows StatusBar events
' raised by CsLayers and CsAcPurge. The form closes itself after the sequence, whether it
' finishes, stops early or fails.
Option Compare Text

Imports LorbeNia
Imports MelviBex
Imports RenteNor

Public Class CFAcCtrlLayers

	Public Sub New()
		MyBase.New()
		InitializeComponent()
		AddHandler CsLayers.StatusBar, AddressOf StatusBarEvent
		AddHandler CsAcPurge.StatusBar, AddressOf StatusBarEvent
	End Sub

	Private Sub Form_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
		Me.ProgressBar.Value = 0
	End Sub

	Private Sub Form_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
		System.Windows.Forms.Application.DoEvents()
		Dim UsePreFixLayer As Boolean
		UsePreFixLayer = CsRegistre.GetRegBOOL(RegRootKey.HKEY_USER, "SSCADNORM", "UsePreFixLayer", True)
		Dim PreFixLayer As String = CsXrdVariable.DwgGetVar(Of String)("DwgPrefix", String.Empty)
		' The drawing's DwgPrefix variable wins; the registry default is read only when it is
		' empty.
		If PreFixLayer = String.Empty Then PreFixLayer = CsRegistre.GetRegSZ(RegRootKey.HKEY_USER, "SSCADNORM", "DefaultPreFixLayer", String.Empty, False)

		Try
			LblStatus.Text = "Début du Traitement..."
			With ProgressBarStatus
				.Value = 1
				.Minimum = 0
				.Maximum = 4
				.Step = 1
				Me.Refresh()
			End With

			' A False result from either rename leaves the Try through Exit Try, which skips the
			' purge and the CadNorm steps, and the form then closes.
			If CsLayers.RenameLayers("SSCHASSIS", "BRIROREN_CHASSIS", "") = False Then Exit Try
			If UsePreFixLayer AndAlso CsLayers.RenameLayers("SS", PreFixLayer, "") = False Then Exit Try

			'Purge tous les calques non utilises'
			CsAcPurge.PurgeLayers()

			'Fusionne Cad avec CadNorm
			LblStatus.Text = "Fusionne les calques avec CadNorm..."
			ProgressBarStatus.Value = 2
			Me.Refresh()
			CsAcCadNormes.MergeDbToDwg()

			'Synchronise dwg selon CadNorm
			ProgressBarStatus.Value = 3
			LblStatus.Text = "Synchronise les calques avec CadNorm..."
			' Clears the detail bar left over from the earlier event-driven steps.
			ProgressBar.Value = 0
			Me.Refresh()
			CsAcCadNormes.SyncDbLayersCadNorm()

			ProgressBarStatus.Value = 4
			LblStatus.Text = "Traitement terminé..."
			Me.Refresh()

		Catch ex As Exception
			LblStatus.Text = ex.Message
			System.Windows.Forms.MessageBox.Show(ex.Message, Me.Text, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
		End Try
		Me.Close()
	End Sub

	Private Sub StatusBarEvent(ByVal sender As Object, ByVal e As LayerStatusBarEventArgs)
		If e.Start = True Then 'begin
			With Me.ProgressBar
				.Value = e.Value
				.Minimum = e.Min
				.Maximum = e.Max
				Me.LblStatus.Text = e.Message
			End With
		Else
			With Me.ProgressBar
				' A progress event is applied only while the current value is still below the
				' event's Max.
				If .Value < e.Max Then
					.Value = e.Value
				End If
			End With
		End If
		Me.Refresh()
	End Sub

End Class
