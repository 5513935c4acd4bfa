' Option Compare Text makes string comparisons here case-insensitive, so the Select Case tests on
' m_TypeSIA also match lower-case codes. The code adjusts the percement form to the chosen type
' code and fills, selects and applies drawing layer lists. SetGenre restores the held dimensions,
' sets the insertion point and style, starts from a default enable state and then applies per-type
' overrides. It finishes with SetChpValues and SetGenreDim, which read the values just set.
' InitLstLayers fills six layer lists from m_DwgLayerColl and selects the stored names.
' MajStandardLayers writes the chosen layers to the drawing and then reloads m_DwgLayerColl.
Option Compare Text

Imports System.ComponentModel
Imports System.IO
Imports System.Math

Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors

Imports ZalbeTra
Imports MelviBex
Imports ObnoTia
Imports LorbeNia
Imports GarriVia
Imports SylaVo.CsAcPercement

Partial Public Class CFAcPercement
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Draws a 2-pixel outline of Rect in rColor on DrawPanel. When AsColor is True it also fills
	''' the rectangle and gives OptCE the same colour; otherwise OptCE takes the panel's background.
	''' A Graphics from CreateGraphics is not kept by the control, so the next repaint of DrawPanel
	''' erases this drawing unless it is drawn again.
	''' </summary>
	Private Sub DrawTP(ByVal Rect As Rectangle, ByVal rColor As Color, ByVal AsColor As Boolean)
		Dim LGrphGraphics As Graphics
		LGrphGraphics = Me.DrawPanel.CreateGraphics
		Dim LGrphPens As New Pen(rColor, 2)
		LGrphGraphics.DrawRectangle(LGrphPens, Rect)
		' OptCE is reset before the fill branch, so it keeps rColor only when the rectangle is
		' filled.
		Me.OptCE.BackColor = Me.DrawPanel.BackColor
		If AsColor Then
			Dim LGrphSolidBursh As New SolidBrush(rColor)
			LGrphGraphics.FillRectangle(LGrphSolidBursh, Rect)
			Me.OptCE.BackColor = rColor
			LGrphSolidBursh.Dispose()
		End If
		LGrphPens.Dispose()
		LGrphGraphics.Dispose()
	End Sub

	''' <summary>
	''' Fills Rect with light gray and then outlines it in 1-pixel black. The fill comes first so
	''' that the border stays visible. OptCE always takes the panel background here.
	''' </summary>
	Private Sub DrawPbox_V(ByVal Rect As Rectangle)
		Dim LGrphGraphics As Graphics
		LGrphGraphics = Me.DrawPanel.CreateGraphics
		Dim LGrphSolidBursh As New SolidBrush(Color.LightGray)
		LGrphGraphics.FillRectangle(LGrphSolidBursh, Rect)
		Dim LGrphPens As New Pen(Color.Black, 1)
		LGrphGraphics.DrawRectangle(LGrphPens, Rect)
		Me.OptCE.BackColor = Me.DrawPanel.BackColor
		LGrphPens.Dispose()
		LGrphSolidBursh.Dispose()
		LGrphGraphics.Dispose()
	End Sub

	''' <summary>
	''' Refresh repaints the panel at once, which raises Paint and runs DrawGraphique. DrawGraphique
	''' is then called a second time directly.
	''' </summary>
	Private Sub DrawPanel_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrawPanel.DoubleClick
		'--------------------------------------------------------------------
		Me.DrawPanel.Refresh()
		Me.DrawGraphique()
	End Sub

	''' <summary>
	''' The PaintEventArgs graphics are not used; all drawing goes through DrawGraphique.
	''' </summary>
	Private Sub DrawPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles DrawPanel.Paint
		'--------------------------------------------------------------------
		Me.DrawGraphique()
	End Sub

#Region "GENRE - STYLE"

	''' <summary>
	''' Builds the summary text for ChpGenreDim from the current type. Rectangle types divide
	''' millimetre values by 10 to show centimetres: for "OD" with m_Longueur 1200 and m_Largeur
	''' 600, the text is "OD 120/60cm". Tube types show the diameter in mm without conversion, and
	''' PBOX types show the combo text. An unlisted type leaves the field empty. ToString uses the
	''' current culture, so 1255 gives "125.5" or "125,5".
	''' </summary>
	Private Sub SetGenreDim()
		'---------------------
		Dim LDimension As String = ""
		Dim LMmPerCm As Double = 10

		Select Case m_TypeSIA
			Case "OD", "OS", "OF", "ED", "ES", "EF"
				LDimension = m_TypeSIA & " " & (m_Longueur / LMmPerCm).ToString & "/" & (m_Largeur / LMmPerCm).ToString & "cm"
			Case "OP", "EP"
				LDimension = m_TypeSIA & " " & (m_Longueur / LMmPerCm).ToString & "/" & (m_Hauteur / LMmPerCm).ToString & "cm"
			Case "TM", "TD", "TS", "TF"
				LDimension = m_TypeSIA & " " & m_Diametre.ToString & "mm"
			Case "TP"
				LDimension = m_TypeSIA & " " & m_Diametre.ToString & "mm"
			Case "PBOX_H"
				LDimension = "PBOX " & Me.CbPbox.Text
			Case "PBOX_V"
				LDimension = "PBOX " & Me.CbPbox.Text
		End Select

		Me.ChpGenreDim.Text = LDimension

	End Sub

	''' <summary>
	''' The order of steps matters. The held insertion point is restored first, then the style is
	''' set. Next, SetTypeVertical(False), EnableInsPoint(True) and the lines after them set a
	''' default enable state that the Select Case then overrides per type.
	''' </summary>
	Private Sub SetGenre()
		'-----------------
		m_InsertPoint = m_HldInsertPoint
		SetInsPoint()

		'STYLE LIST
		SetTypeStyle()

		SetTypeVertical(False)
		EnableInsPoint(True)

		Me.LblLongueur.Text = "Longueur"
		Me.ChpLongueur.Enabled = True
		Me.OptSIA.Enabled = True
		Me.OptColor.Enabled = True
		Me.OptSIA.Visible = True
		Me.OptColor.Visible = True

		Me.CbTMStyle.Visible = False

		Me.ChpHauteur.Visible = True
		Me.CbPbox.Visible = False

		Me.OptCombiné.Enabled = True

		' Rectangle types restore the held length, width and height; OP and EP also enable the
		' height fields. Tube types fix the insertion point and take the diameter from
		' m_HldDiamTM. The PBOX types take their diameter from CbPbox.
		Select Case m_TypeSIA
			Case "OD", "OS", "OF", "ED", "ES", "EF"

				m_Longueur = m_HldLongueur
				m_Largeur = m_HldLargeur
				m_Hauteur = m_HldHauteur
				Me.LkURL.Value = m_UrlSIA

			Case "OP", "EP"

				m_Longueur = m_HldLongueur
				m_Largeur = m_HldLargeur
				m_Hauteur = m_HldHauteur
				SetTypeVertical(True)
				Me.LkURL.Value = m_UrlSIA

			Case "TM", "TD", "TS", "TF"

				' The insertion-point options are disabled as a group, and only OptCE is enabled
				' again, so the centre is the single choice for these tubes.
				EnableInsPoint(False)
				Me.OptCE.Enabled = True
				m_InsertPoint = PtInsertPoint.PtCentre
				SetInsPoint()

				m_Diametre = m_HldDiamTM
				SetTubeManchon_H(True)

				Me.OptCombiné.Enabled = False
				Me.OptSIA.Enabled = False
				Me.OptColor.Enabled = False
				Me.OptSIA.Visible = False
				Me.OptColor.Visible = False

				Me.CbTMStyle.Visible = True
				Me.LkURL.Value = m_UrlSIA

			Case "TP"

				EnableInsPoint(False)
				Me.OptMG.Enabled = True
				' TP fixes the insertion point to middle-left and restores the held tube length as
				' well as the diameter.
				m_InsertPoint = PtInsertPoint.PtMillieuGauche
				SetInsPoint()

				m_Diametre = m_HldDiamTM
				m_Longueur = m_HldLongueurTM
				SetTubeManchon_V(True)

				Me.OptCombiné.Enabled = False
				Me.OptSIA.Enabled = False
				Me.OptColor.Enabled = False
				Me.OptSIA.Visible = False
				Me.OptColor.Visible = False

				Me.CbTMStyle.Visible = True
				Me.LkURL.Value = m_UrlSIA

			Case "PBOX_H"

				' PBOX_H uses a fixed 200 by 200 footprint.
				m_Longueur = 200
				m_Largeur = 200

				SetDiamPbox(Me.CbPbox.SelectedIndex)
				SetTubeManchon_H(True)

				Me.OptCombiné.Enabled = False
				' SetTubeManchon_H(True) enabled ChpHauteur; it is disabled again here, so the
				' PBOX diameter can only be changed through CbPbox.
				Me.ChpHauteur.Enabled = False
				Me.BtnPickHauteur.Enabled = False
				Me.OptSIA.Enabled = False
				Me.OptColor.Enabled = False
				Me.ChpHauteur.Visible = False
				Me.CbPbox.Visible = True
				Me.LkURL.Value = m_UrlPBOX

			Case "PBOX_V"

				' PBOX_V keeps its own held length, and its width is fixed at 200.
				m_Longueur = m_HldLongueurPbox
				m_Largeur = 200

				EnableInsPoint(False)
				Me.OptMG.Enabled = True
				m_InsertPoint = PtInsertPoint.PtMillieuGauche
				SetInsPoint()

				SetDiamPbox(Me.CbPbox.SelectedIndex)
				SetTubeManchon_V(True)

				Me.OptCombiné.Enabled = False
				Me.ChpHauteur.Enabled = False
				Me.BtnPickHauteur.Enabled = False
				Me.OptSIA.Enabled = False
				Me.OptColor.Enabled = False
				Me.ChpHauteur.Visible = False
				Me.CbPbox.Visible = True
				Me.LkURL.Value = m_UrlPBOX

		End Select

		' The pick buttons copy the final enabled state of their fields, so they are read only
		' after every case has run. BtnFenêtre follows the length field.
		Me.BtnPickLongueur.Enabled = Me.ChpLongueur.Enabled
		Me.BtnPickLargeur.Enabled = Me.ChpLargeur.Enabled
		Me.BtnPickHauteur.Enabled = Me.ChpHauteur.Enabled
		Me.BtnFenêtre.Enabled = Me.ChpLongueur.Enabled

		' SetChpValues runs after the switch so the fields show the restored values. SetGenreDim
		' runs last because it reads those values and CbPbox.Text.
		SetChpValues()
		SetGenreDim()

	End Sub

	''' <summary>
	''' With Value True, only the diameter field (relabelled from Hauteur) and the prefix field are
	''' editable. Length, width and the two ref-sol fields are disabled.
	''' </summary>
	Private Sub SetTubeManchon_H(ByVal Value As Boolean)
		'-----------------------------------------------
		Me.LblHauteur.Text = "Diamètre"
		Me.ChpHauteur.Enabled = Value
		Me.ChpLongueur.Enabled = Not Value
		Me.ChpLargeur.Enabled = Not Value
		Me.ChpRefSolValue.Enabled = Not Value
		Me.ChpRefSolText.Enabled = Not Value
		Me.ChpPrefixRefSol.Enabled = Value
		Me.LblReference.Enabled = Not Value
	End Sub

	''' <summary>
	''' With Value True, diameter, length, the ref-sol fields and the prefix are editable; only the
	''' width and LblReference are disabled.
	''' </summary>
	Private Sub SetTubeManchon_V(ByVal Value As Boolean)
		'-----------------------------------------------
		Me.LblHauteur.Text = "Diamètre"
		Me.ChpHauteur.Enabled = Value
		Me.ChpLongueur.Enabled = Value
		Me.ChpRefSolValue.Enabled = Value
		Me.ChpRefSolText.Enabled = Value
		Me.ChpPrefixRefSol.Enabled = Value
		Me.ChpLargeur.Enabled = Not Value
		Me.LblReference.Enabled = Not Value
	End Sub

	''' <summary>
	''' Resets the label to "Hauteur", which undoes the "Diamètre" label set by the tube modes.
	''' Width is always enabled, while height and the ref-sol controls follow Value. SetGenre calls
	''' this with False first to set the baseline for every type.
	''' </summary>
	Private Sub SetTypeVertical(ByVal Value As Boolean)
		'----------------------------------------------
		Me.LblHauteur.Text = "Hauteur"
		Me.ChpLargeur.Enabled = True
		Me.ChpHauteur.Enabled = Value
		Me.ChpRefSolValue.Enabled = Value
		Me.ChpRefSolText.Enabled = Value
		Me.ChpPrefixRefSol.Enabled = Value
		Me.LblReference.Enabled = Value
	End Sub

	''' <summary>
	''' CDbl converts the combo's value to the diameter. A value that is not numeric raises
	''' InvalidCastException. The result is also cached in m_HldDiamPbox.
	''' </summary>
	Private Sub SetDiamPbox(ByVal SelectedIndex As Integer)
		'-------------------------------------------------
		m_Diametre = CDbl(CbPbox.Value)
		m_HldDiamPbox = m_Diametre
	End Sub

	Private Sub SetTypeStyle()
		'-------------------
		' Ne pas bloquer la liste des styles SSAS en mode DICO
		' car besoin en création (en mode édition il n'y a pas besoin)
		'-------------------------------------------------------
		If m_EditMode Then Exit Sub


		' For the rectangle types the two flags give three styles: "SIA_C" when both are set,
		' "SIA_NC" when only m_OptSIA is set, and "NO_SIA" whenever m_OptSIA is off, whatever the
		' colour flag. These cases assign through Style, while the others write m_Style directly.
		Select Case m_TypeSIA
			Case "OD", "ED", "OS", "ES", "OF", "EF"

				If m_OptSIA Then
					If m_OptColor Then
						Style = "SIA_C"
					Else
						Style = "SIA_NC"
					End If
				Else
					Style = "NO_SIA"
				End If

			Case "OP", "EP"

				If m_OptSIA Then
					If m_OptColor Then
						Style = "SIA_C"
					Else
						Style = "SIA_NC"
					End If
				Else
					Style = "NO_SIA"
				End If

			Case "TM", "TD", "TS", "TF"

				' CbTMStyle must hold a value; if Value is Nothing, ToString raises
				' NullReferenceException before m_Style changes.
				m_Style = Me.CbTMStyle.Value.ToString

			Case "TP"

				m_Style = Me.CbTMStyle.Value.ToString

			Case "PBOX_H"

				m_Style = "PBOX_H"

			Case "PBOX_V"

				m_Style = "PBOX_V"

		End Select

	End Sub

	''' <summary>
	''' Opens the folder search of CsFileFolder.FindPath, starting at m_PercementPath. The new path
	''' is stored and shown only when the returned flag is False.
	''' </summary>
	Private Sub BtnDirClick(sender As Object, e As EventArgs) Handles BtnDirPercement.Click
		'-------------------------------------------------------------------------------
		Dim oSender As UltraButton = CType(sender, UltraButton)
		If oSender.Name = "BtnDirPercement" Then Me.ChpDirPercement.Select()
		Dim LPathChanged As Boolean
		Dim LNewPath As String = CsFileFolder.FindPath(LPathChanged, "Recherche de Dossiers SELREVEL", m_PercementPath)

		' When the flag comes back True, neither m_PercementPath nor the text box is changed.
		If LPathChanged Then Exit Sub
		If oSender.Name = "BtnDirPercement" Then
			m_PercementPath = LNewPath
			Me.ChpDirPercement.Text = m_PercementPath

		End If
	End Sub

	''' <summary>
	''' Cancelling keeps the focus on the control while ChpDirPercement's text names no existing
	''' folder; an empty text also fails Directory.Exists.
	''' </summary>
	Private Sub ChpDirRecherche_Validating(sender As Object, e As CancelEventArgs)
		'---------------------------------------------------------------------------
		If Not Directory.Exists(Me.ChpDirPercement.Text) Then
			e.Cancel = True
			Exit Sub
		End If

	End Sub

	''' <summary>
	''' The dialog opens in the typed folder if it exists, otherwise in m_PercementPath. FilterIndex
	''' 1 preselects the dwg filter, and RestoreDirectory puts the process's current directory back
	''' after the dialog closes.
	''' </summary>
	Private Sub BtnFileDialogue_ETI(sender As Object, e As System.EventArgs) Handles BtnFilePercement.Click
		'---------------------------------------------------------------------------------

		Dim LFilter As String
		Dim LPath As String

		Dim oSender As UltraButton = CType(sender, UltraButton)
		Dim LOpenDialog As New OpenFileDialog

		LFilter = "dwg files (*.dwg)|*.dwg|" & "All files (*.*)|*.*"

		If Directory.Exists(Me.ChpDirPercement.Text) Then
			LPath = Me.ChpDirPercement.Text
		Else
			LPath = m_PercementPath
		End If
		With LOpenDialog
			.InitialDirectory = LPath
			.Filter = LFilter
			.FilterIndex = 1
			.RestoreDirectory = True
			If .ShowDialog = DialogResult.OK Then
				If oSender.Name = "BtnFilePercement" Then
					' Only the file name is passed, and CtrlPerFile looks it up under
					' m_PercementPath, set first to the folder chosen in the dialog.
					Dim LOldPath As String = m_PercementPath
					m_PercementPath = Path.GetDirectoryName(.FileName)
					If Me.CtrlPerFile(Path.GetFileName(.FileName)) Then
						Me.ChpDirPercement.Text = m_PercementPath
						m_FileDefaut = Path.GetFileNameWithoutExtension(.FileName)
						Me.ChpFilePercement.Text = m_FileDefaut
						Me.SetChpFilePercement()
					Else
						' On rejection the previous folder is restored, so a file without the
						' blocks leaves the path and both text boxes unchanged.
						m_PercementPath = LOldPath
					End If
				End If
			End If
		End With
		LOpenDialog.Dispose()

	End Sub

	''' <summary>
	''' Accepts the file only if GetDynBlocExt finds a valid "SSPERDYN_H" block in FileName under
	''' m_PercementPath; otherwise it warns and returns False. Callers must therefore set
	''' m_PercementPath before calling.
	''' </summary>
	Private Function CtrlPerFile(ByVal FileName As String) As Boolean
		'-------------------------------------------------------------

		If LorbeNia.CsDynBlocks.GetDynBlocExt(m_PercementPath, FileName, "SSPERDYN_H", False, False).IsValid Then
			Return True
		Else
			MessageBox.Show("Le fichier <" & FileName & "> ne contient pas les blocs de percements !.",
			   "Fichier Percement Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Return False
		End If

	End Function

	''' <summary>
	''' All six lists get the same layers in the same order. On an exception the lists are emptied
	''' and the error is shown; the remaining steps, including SetLayersValues, are skipped.
	''' </summary>
	Private Sub InitLstLayers()
		'---------------------
		Try
			' ajout des calques
			'-------------------
			Me.ClearList()

			' Items.Item(i) addresses the item just added only if the list started empty, which is
			' why ClearList runs first.
			Dim LayerItemShp As LayerItem
			' With a null or empty collection the lists stay empty, but the selected names and the
			' group state are still applied below.
			If m_DwgLayerColl IsNot Nothing AndAlso m_DwgLayerColl.Count > 0 Then
				With Me.LstLayerPer_H
					For i = 0 To m_DwgLayerColl.Count - 1
						LayerItemShp = m_DwgLayerColl.item(i)
						.Items.Add(LayerItemShp.LayerName)
						.Items.Item(i).Appearance.Image = LayerItemShp.ColorBitmap
					Next
				End With
				With Me.LstLayerEti_H
					For i = 0 To m_DwgLayerColl.Count - 1
						LayerItemShp = m_DwgLayerColl.item(i)
						.Items.Add(LayerItemShp.LayerName)
						.Items.Item(i).Appearance.Image = LayerItemShp.ColorBitmap
					Next
				End With
				With Me.LstLayerCot_H
					For i = 0 To m_DwgLayerColl.Count - 1
						LayerItemShp = m_DwgLayerColl.item(i)
						.Items.Add(LayerItemShp.LayerName)
						.Items.Item(i).Appearance.Image = LayerItemShp.ColorBitmap
					Next
				End With
				With Me.LstLayerPer_V
					For i = 0 To m_DwgLayerColl.Count - 1
						LayerItemShp = m_DwgLayerColl.item(i)
						.Items.Add(LayerItemShp.LayerName)
						.Items.Item(i).Appearance.Image = LayerItemShp.ColorBitmap
					Next
				End With
				With Me.LstLayerEti_V
					For i = 0 To m_DwgLayerColl.Count - 1
						LayerItemShp = m_DwgLayerColl.item(i)
						.Items.Add(LayerItemShp.LayerName)
						.Items.Item(i).Appearance.Image = LayerItemShp.ColorBitmap
					Next
				End With
				With Me.LstLayerCot_V
					For i = 0 To m_DwgLayerColl.Count - 1
						LayerItemShp = m_DwgLayerColl.item(i)
						.Items.Add(LayerItemShp.LayerName)
						.Items.Item(i).Appearance.Image = LayerItemShp.ColorBitmap
					Next
				End With
			End If

			Me.SetLayersValues()
			Me.SetOptHVLayers()

		Catch ex As Exception
			Me.ClearList()
			MessageBox.Show(ex.Message, "Liste des calques", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

	End Sub

	''' <summary>
	''' This runs only when FormAcadShowMode is set. MajLayers_HV and MajLayers_H both target the
	''' layers named in the _H lists, so only the one matching m_OptHVLayers is applied.
	''' </summary>
	Private Sub MajStandardLayers(ByVal MajLayers As Boolean)
		'----------------------------------------------------

		If FormAcadShowMode Then
			' A True flag writes separate colours for the horizontal layers; a False flag writes
			' the HV colours to the same _H list names. The vertical layers are written in both
			' cases.
			If m_OptHVLayers Then
				Me.MajLayers_H(MajLayers)
			Else
				Me.MajLayers_HV(MajLayers)
			End If
			Me.MajLayers_V(MajLayers)

			' The collection is reloaded after the updates so that it reflects the drawing's
			' layers as they now stand.
			m_DwgLayerColl = LorbeNia.CsLayers.LstLayers(False, False)
		End If
	End Sub

	''' <summary>
	''' Builds three layer definitions named from the _H lists' text: thawed, on, unlocked,
	''' Continuous, with the HV colours. Count is 3 here, so only MajLayers decides whether
	''' CsLayers.SetLayers applies them. OptSetColor.Checked is passed along to it.
	''' </summary>
	Private Sub MajLayers_HV(ByVal MajLayers As Boolean)
		'-----------------------------------------------
		Dim LayerColl As New LayerColl
		Dim LayerItem As LayerItem

		LayerItem = New LayerItem
		With LayerItem
			.LayerName = Me.LstLayerPer_H.Text
			.Freeze = False
			.LayerOn = True
			.Lock = False
			.ColorIndex = m_LayerColorPer_HV
			.LineType = "Continuous"
			.ColorBitmap = Nothing
		End With
		LayerColl.add(LayerItem)

		LayerItem = New LayerItem
		With LayerItem
			.LayerName = Me.LstLayerEti_H.Text
			.Freeze = False
			.LayerOn = True
			.Lock = False

			.ColorIndex = m_LayerColorEti_HV
			.LineType = "Continuous"
			.ColorBitmap = Nothing
		End With
		LayerColl.add(LayerItem)

		LayerItem = New LayerItem
		With LayerItem
			.LayerName = Me.LstLayerCot_H.Text
			.Freeze = False
			.LayerOn = True
			.Lock = False

			.ColorIndex = m_LayerColorCot_HV
			.LineType = "Continuous"
			.ColorBitmap = Nothing
		End With
		LayerColl.add(LayerItem)

		If LayerColl.Count > 0 Then
			If MajLayers Then
				CsLayers.SetLayers(LayerColl, Me.OptSetColor.Checked)
			End If
		End If

	End Sub

	''' <summary>
	''' Same three _H-named layers as MajLayers_HV, but with the separate horizontal colours.
	''' </summary>
	Private Sub MajLayers_H(ByVal MajLayers As Boolean)
		'-----------------------------------------------
		Dim LayerColl As New LayerColl
		Dim LayerItem As LayerItem

		LayerItem = New LayerItem
		With LayerItem
			.LayerName = Me.LstLayerPer_H.Text
			.Freeze = False
			.LayerOn = True
			.Lock = False

			.ColorIndex = m_LayerColorPer_H
			.LineType = "Continuous"
			.ColorBitmap = Nothing
		End With
		LayerColl.add(LayerItem)

		LayerItem = New LayerItem
		With LayerItem
			.LayerName = Me.LstLayerEti_H.Text
			.Freeze = False
			.LayerOn = True
			.Lock = False

			.ColorIndex = m_LayerColorEti_H
			.LineType = "Continuous"
			.ColorBitmap = Nothing
		End With
		LayerColl.add(LayerItem)

		LayerItem = New LayerItem
		With LayerItem
			.LayerName = Me.LstLayerCot_H.Text
			.Freeze = False
			.LayerOn = True
			.Lock = False

			.ColorIndex = m_LayerColorCot_H
			.LineType = "Continuous"
			.ColorBitmap = Nothing
		End With
		LayerColl.add(LayerItem)

		If LayerColl.Count > 0 Then
			If MajLayers Then

				CsLayers.SetLayers(LayerColl, Me.OptSetColor.Checked)

			End If
		End If

	End Sub

	''' <summary>
	''' Same pattern for the three _V lists, using the vertical colours.
	''' </summary>
	Private Sub MajLayers_V(ByVal MajLayers As Boolean)
		'-----------------------------------------------
		Dim LayerColl As New LayerColl
		Dim LayerItem As LayerItem

		LayerItem = New LayerItem
		With LayerItem
			.LayerName = Me.LstLayerPer_V.Text
			.Freeze = False
			.LayerOn = True
			.Lock = False

			.ColorIndex = m_LayerColorPer_V
			.LineType = "Continuous"
			.ColorBitmap = Nothing
		End With
		LayerColl.add(LayerItem)

		LayerItem = New LayerItem
		With LayerItem
			.LayerName = Me.LstLayerEti_V.Text
			.Freeze = False
			.LayerOn = True
			.Lock = False

			.ColorIndex = m_LayerColorEti_V
			.LineType = "Continuous"
			.ColorBitmap = Nothing
		End With
		LayerColl.add(LayerItem)

		LayerItem = New LayerItem
		With LayerItem
			.LayerName = Me.LstLayerCot_V.Text
			.Freeze = False
			.LayerOn = True
			.Lock = False

			.ColorIndex = m_LayerColorCot_V
			.LineType = "Continuous"
			.ColorBitmap = Nothing
		End With
		LayerColl.add(LayerItem)

		If LayerColl.Count > 0 Then
			If MajLayers Then

				CsLayers.SetLayers(LayerColl, Me.OptSetColor.Checked)

			End If
		End If

	End Sub

	''' <summary>
	''' The horizontal group always stays enabled. In separate mode its header is yellow and the
	''' vertical group is usable; otherwise the header is gray, its title says it covers both
	''' orientations, and the vertical group is disabled.
	''' </summary>
	Private Sub SetOptHVLayers()
		'-----------------------

		If m_OptHVLayers Then
			Me.GrpLayers_H.Enabled = True
			Me.GrpLayers_H.HeaderAppearance.BackColor = Color.Yellow
			Me.GrpLayers_H.Text = "Calques Percements Horizontaux"
			Me.GrpLayers_V.Enabled = True
		Else
			Me.GrpLayers_H.Enabled = True
			Me.GrpLayers_H.HeaderAppearance.BackColor = Color.LightGray
			Me.GrpLayers_H.Text = "Calques Percements Horizontaux et Verticaux"
			Me.GrpLayers_V.Enabled = False
		End If

	End Sub

	''' <summary>
	''' The flag chooses whether the _H lists show the separate horizontal names and colours or the
	''' combined HV ones; the _V lists always take the vertical fields. ACIToSysColor turns each
	''' stored colour index into the swatch colour of its label.
	''' </summary>
	Private Sub SetLayersValues()
		'------------------------
		If m_OptHVLayers Then
			Me.LstLayerPer_H.Text = m_LayerNamePer_H
			Me.LstLayerEti_H.Text = m_LayerNameEti_H
			Me.LstLayerCot_H.Text = m_LayerNameCot_H

			Me.LblColorPer_H.BackColor = CsAcColor.ACIToSysColor(m_LayerColorPer_H)
			Me.LblColorEti_H.BackColor = CsAcColor.ACIToSysColor(m_LayerColorEti_H)
			Me.LblColorCot_H.BackColor = CsAcColor.ACIToSysColor(m_LayerColorCot_H)

		Else
			Me.LstLayerPer_H.Text = m_LayerNamePer_HV
			Me.LstLayerEti_H.Text = m_LayerNameEti_HV
			Me.LstLayerCot_H.Text = m_LayerNameCot_HV

			Me.LblColorPer_H.BackColor = CsAcColor.ACIToSysColor(m_LayerColorPer_HV)
			Me.LblColorEti_H.BackColor = CsAcColor.ACIToSysColor(m_LayerColorEti_HV)
			Me.LblColorCot_H.BackColor = CsAcColor.ACIToSysColor(m_LayerColorCot_HV)
		End If

		Me.LstLayerPer_V.Text = m_LayerNamePer_V
		Me.LstLayerEti_V.Text = m_LayerNameEti_V
		Me.LstLayerCot_V.Text = m_LayerNameCot_V

		Me.LblColorPer_V.BackColor = CsAcColor.ACIToSysColor(m_LayerColorPer_V)
		Me.LblColorEti_V.BackColor = CsAcColor.ACIToSysColor(m_LayerColorEti_V)
		Me.LblColorCot_V.BackColor = CsAcColor.ACIToSysColor(m_LayerColorCot_V)

		' The colour option is restored last, after the list texts and swatches.
		Me.OptSetColor.Checked = m_OptSetColor

	End Sub

#End Region

End Class
