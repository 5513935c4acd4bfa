' Keeps this form's dimension, insertion-point, style and layer controls in step with the selected
' type code m_TypeSIA and with the layer fields. SetGenre is the main path: it restores held
' values, resets every control to a default state, and applies the overrides for each type. It
' then calls SetChpValues and SetGenreDim so the fields and the summary text show the values it
' has just restored. The directory and file pickers update m_PercementPath, and a drawing is
' accepted only if it contains the block being tested for. The layer routines move names and
' colours between the m_ fields, six combo lists and CL.SetLayers, depending on m_OptHVLayers.
' Option Compare Text makes every string comparison here case-insensitive, including the Select
' Case on type codes and the button name checks.
Option Compare Text

#Region "Imports"

Imports System.IO
Imports System.ComponentModel
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices

Imports CDC = SSAcShared.CsDynBlocks
Imports CCADC = SSAcShared.CsDynBlocksConstantes
Imports CCADU = SSAcShared.CsDynBlocksUtils
Imports CPER = SSAcShared.CsDynBlocksFormulas
Imports CL = SSAcShared.CsLayers
Imports CFD = MelviBex.CsFileFolder
Imports CI = MelviBex.Inits
Imports MelviBex

Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors

#End Region

Partial Public Class CFAcPercement
	Inherits System.Windows.Forms.Form

#Region "Routines de mises à jour"

#Region "Combo Genre"

	''' <summary>
	''' Builds the summary text from the m_ dimensions, which are stored in mm. Most types show
	''' length and width or height divided by 10, so "OD" with m_Longueur 300 and m_Largeur 150
	''' gives "OD 30/15cm". Tube types show the diameter in mm, and the PBOX types show the combo
	''' text. An unmatched code clears the field, and ToString follows the current culture, so 155
	''' mm may show as "15.5" or "15,5".
	''' </summary>
	Private Sub SetGenreDim()
		Dim mGenreDim As String = ""
		Dim mMmPerCm As Double = 10

		Select Case m_TypeSIA
			Case "OD", "OS", "OF", "ED", "ES", "EF"
				mGenreDim = m_TypeSIA & " " & (m_Longueur / mMmPerCm).ToString & "/" & (m_Largeur / mMmPerCm).ToString & "cm"
			Case "OP", "EP"
				mGenreDim = m_TypeSIA & " " & (m_Longueur / mMmPerCm).ToString & "/" & (m_Hauteur / mMmPerCm).ToString & "cm"
			Case "TM", "TD", "TS", "TF"
				mGenreDim = m_TypeSIA & " " & m_Diametre.ToString & "mm"
			Case "TP"
				mGenreDim = m_TypeSIA & " " & m_Diametre.ToString & "mm"
			Case "PBOX_H"
				mGenreDim = "PBOX " & CbPbox.Text
			Case "PBOX_V"
				mGenreDim = "PBOX " & CbPbox.Text
		End Select

		ChpGenreDim.Text = mGenreDim

	End Sub

	''' <summary>
	''' Order matters here. The first block resets the insertion point, the style and every control
	''' to a default state. The Select then overrides that state for each type. The Pick buttons and
	''' BtnFenêtre copy the Enabled state of their fields only after the Select, and SetGenreDim
	''' runs last so the summary shows the values just restored.
	''' </summary>
	Private Sub SetGenre()

        ' Every type starts from the held insertion point; tube, TP and PBOX_V cases then replace
        ' it with a fixed point and call SetInsPoint again.
        m_InsertPoint = m_HldInsertPoint
        SetInsPoint()

		SetTypeStyle()
		' Sets the default horizontal layout: the label reads "Hauteur" and the height and
		' level-reference fields are disabled. The OP/EP case calls it again with True.
		SetTypeVertical(False)
		EnableInsPoint(True)
        LblLongueur.Text = "Longueur"

        ChpLongueur.Enabled = True
        OptSIA.Enabled = True
        OptColor.Enabled = True

        OptSIA.Visible = True
        OptColor.Visible = True

        CbTMStyle.Visible = False
        ChpHauteur.Visible = True
        CbPbox.Visible = False

        OptCombiné.Enabled = True

        Select Case m_TypeSIA

			' Dimensions come back from the held copies, so values set by an earlier type such as
			' PBOX_H's 200 do not carry over.
			Case "OD", "OS", "OF", "ED", "ES", "EF"
				m_Longueur = m_HldLongueur
                m_Largeur = m_HldLargeur
                m_Hauteur = m_HldHauteur
                LkURL.Value = m_UrlSIA

            Case "OP", "EP"
				m_Longueur = m_HldLongueur
                m_Largeur = m_HldLargeur
                m_Hauteur = m_HldHauteur
                SetTypeVertical(True)
                LkURL.Value = m_UrlSIA

            ' Tube types disable all insertion-point choices, re-enable only OptCE and force the
            ' centre point. SetTubeManchon_H leaves ChpHauteur, relabelled "Diamètre", as the only
            ' editable dimension.
            Case "TM", "TD", "TS", "TF"
                EnableInsPoint(False)
                OptCE.Enabled = True
                m_InsertPoint = CsAcPercement.PtInsertPoint.PtCentre
                SetInsPoint()
                m_Diametre = m_HldDiamTM
                SetTubeManchon_H(True)
                OptCombiné.Enabled = False
                OptSIA.Enabled = False
                OptColor.Enabled = False
                OptSIA.Visible = False
                OptColor.Visible = False
                CbTMStyle.Visible = True
                LkURL.Value = m_UrlSIA

            ' TP uses the middle-left point and SetTubeManchon_V. Length and the level reference
            ' therefore stay editable along with the diameter, and length is restored from the
            ' tube-specific held value.
            Case "TP"
                EnableInsPoint(False)
                OptMG.Enabled = True
                m_InsertPoint = CsAcPercement.PtInsertPoint.PtMillieuGauche
                SetInsPoint()
                m_Diametre = m_HldDiamTM
                m_Longueur = m_HldLongueurTM
                SetTubeManchon_V(True)
                OptCombiné.Enabled = False
                OptSIA.Enabled = False
                OptColor.Enabled = False
                OptSIA.Visible = False
                OptColor.Visible = False
                CbTMStyle.Visible = True
                LkURL.Value = m_UrlSIA

            ' PBOX_H forces 200 by 200 whatever was held. SetTubeManchon_H enables ChpHauteur, and
            ' the lines below disable it again, so no dimension field stays editable and
            ' BtnFenêtre ends up disabled.
            Case "PBOX_H"
                m_Longueur = 200
                m_Largeur = 200
                SetDiamPbox(CbPbox.SelectedIndex)
                SetTubeManchon_H(True)

                OptCombiné.Enabled = False
                ChpHauteur.Enabled = False
                BtnPickHauteur.Enabled = False

                OptSIA.Enabled = False
                OptColor.Enabled = False

                ChpHauteur.Visible = False
                CbPbox.Visible = True

                LkURL.Value = m_UrlPBOX

            ' PBOX_V keeps its own held length and fixes the width at 200. Unlike the tube cases,
            ' OptSIA and OptColor stay visible but are disabled.
            Case "PBOX_V"
                m_Longueur = m_HldLongueurPbox
                m_Largeur = 200
				EnableInsPoint(False)
				OptMG.Enabled = True
                m_InsertPoint = CsAcPercement.PtInsertPoint.PtMillieuGauche
                SetInsPoint()
                SetDiamPbox(CbPbox.SelectedIndex)
				SetTubeManchon_V(True)
                OptCombiné.Enabled = False
                ChpHauteur.Enabled = False
                BtnPickHauteur.Enabled = False
                OptSIA.Enabled = False
                OptColor.Enabled = False
                ChpHauteur.Visible = False
                CbPbox.Visible = True
                LkURL.Value = m_UrlPBOX
        End Select

        ' These copy the final Enabled state of each field, so they must stay after the Select.
        BtnPickLongueur.Enabled = ChpLongueur.Enabled
        BtnPickLargeur.Enabled = ChpLargeur.Enabled
        BtnPickHauteur.Enabled = ChpHauteur.Enabled

        BtnFenêtre.Enabled = ChpLongueur.Enabled

		SetChpValues()
		SetGenreDim()

	End Sub

#End Region

#Region "Routines de mises à jour Tube et Manchon"


	''' <summary>
	''' True leaves only the diameter and the reference prefix editable, and False gives the
	''' inverse. The prefix follows Value while the reference value and text follow Not Value.
	''' </summary>
	Private Sub SetTubeManchon_H(ByVal Value As Boolean)

        LblHauteur.Text = "Diamètre"
        ChpHauteur.Enabled = Value
        ChpLongueur.Enabled = Not Value
        ChpLargeur.Enabled = Not Value
        ChpRefSolValue.Enabled = Not Value
		ChpRefSolText.Enabled = Not Value
		ChpPrefixRefSol.Enabled = Value
        LblReference.Enabled = Not Value

	End Sub

	''' <summary>
	''' True enables diameter, length and all three reference fields together, and disables width
	''' and the reference label.
	''' </summary>
	Private Sub SetTubeManchon_V(ByVal Value As Boolean)

		LblHauteur.Text = "Diamètre"
        ChpHauteur.Enabled = Value
        ChpLongueur.Enabled = Value
        ChpRefSolValue.Enabled = Value
		ChpRefSolText.Enabled = Value
		ChpPrefixRefSol.Enabled = Value

		ChpLargeur.Enabled = Not Value
        LblReference.Enabled = Not Value

    End Sub

#End Region

#Region "Routines de mises à jour Percement vertical"

    ''' <summary>
    ''' Always relabels the field to "Hauteur" and enables width. Value switches the height field
    ''' and the whole level-reference group together.
    ''' </summary>
    Private Sub SetTypeVertical(ByVal Value As Boolean)

        LblHauteur.Text = "Hauteur"
        ChpLargeur.Enabled = True
        ChpHauteur.Enabled = Value
        ChpRefSolValue.Enabled = Value
		ChpRefSolText.Enabled = Value
		ChpPrefixRefSol.Enabled = Value
		LblReference.Enabled = Value

	End Sub

#End Region

#Region "Routines de mises à jour Pbox"

	''' <summary>
	''' Reads the diameter from the combo's Value with CDbl. It also copies it into m_HldDiamPbox so
	''' the choice is kept when the type changes.
	''' </summary>
	Private Sub SetDiamPbox(ByVal SelectedIndex As Int32)

        m_Diametre = CDbl(CbPbox.Value)
		m_HldDiamPbox = m_Diametre

	End Sub


#End Region

#Region "Routine de mise à jour Type Percement"

    ''' <summary>
    ''' Returns at once in edit mode, so an existing style is not overwritten. For the opening
    ''' types, SIA off gives "NO_SIA" whatever the colour flag, and SIA on gives "SIA_C" or "SIA_NC"
    ''' by m_OptColor. Those branches assign the Style property, while the rest write m_Style
    ''' directly, so anything the property setter does runs only for the former.
    ''' </summary>
    Private Sub SetTypeStyle()

		If m_EditMode Then Exit Sub
        Select Case m_TypeSIA
            Case "OD", "ED", "OS", "ES", "OF", "EF"
                Select Case m_OptSIA
                    Case True
                        Select Case m_OptColor
                            Case True
                                Style = "SIA_C"
                            Case False
                                Style = "SIA_NC"
                        End Select
                    Case False
                        Style = "NO_SIA"
                End Select

            Case "OP", "EP"
                Select Case m_OptSIA
                    Case True
                        Select Case m_OptColor
                            Case True
                                Style = "SIA_C"
                            Case False
                                Style = "SIA_NC"
                        End Select
                    Case False
                        Style = "NO_SIA"
                End Select

            Case "TM", "TD", "TS", "TF"
                m_Style = CbTMStyle.Value.ToString

            Case "TP"
                m_Style = CbTMStyle.Value.ToString

            Case "PBOX_H"
                m_Style = "PBOX_H"

            Case "PBOX_V"
                m_Style = "PBOX_V"

        End Select

	End Sub

#End Region

#Region "Boutons Directory et File Dialogue"

	''' <summary>
	''' Sélection du répertoire de sauvegarde des blocs de percement
	''' </summary>
	''' <param name="sender"></param>
	''' <param name="e"></param>
    ''' <remarks></remarks>
	Private Sub BtnDirClick(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDirPercement.Click

        Dim mButton As UltraButton = sender

        ' Moves focus to the path box before the dialog opens.
        If mButton.Name = "BtnDirPercement" Then ChpDirPercement.Select()

		Dim mCancel As Boolean
		Dim mDir As String = m_PercementPath
		Dim mDialogTitle As String = "Recherche de Dossiers SELREVEL"
		Dim mNewDir As String = String.Empty

		'Affiche la boite de dialogue et retourne le repertoire
		mNewDir = CFD.FindPath(mCancel, mDialogTitle, mDir)

		' The field and the text box change only when FindPath did not report a cancel; otherwise
		' the previous path stays.
		If Not mCancel Then
            If mButton.Name = "BtnDirPercement" Then
                m_PercementPath = mNewDir
                ChpDirPercement.Text = m_PercementPath
            End If
        End If

    End Sub

    ''' <summary>
    ''' Validation du répertoire par le Browse à l'aide la fonction framework Exists de la classe Directory
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>        
    ''' <remarks></remarks>
    Private Sub ChpDirRecherche_Validating(ByVal sender As Object, ByVal e As CancelEventArgs)
        ' Cancelling the event keeps focus in the box until it names an existing directory.
        If Not Directory.Exists(ChpDirPercement.Text) Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the dialog in the directory typed in the box if that directory exists, and otherwise
    ''' in the stored m_PercementPath.
    ''' </summary>
    Private Sub BtnFileDialogue_ETI(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFilePercement.Click
        'Créer la boite de dialogue .Net
        Dim mStrFileFilter As String
        'Choix du répertoire d'ouverture
        Dim mStrDirDialogOpen As String
        'Sélection du bouton 
        Dim mButton As UltraButton = sender
        Dim mOpenFile As New OpenFileDialog

        mStrFileFilter = "dwg files (*.dwg)|*.dwg|All files (*.*)|*.*"

        If Directory.Exists(ChpDirPercement.Text) Then
            mStrDirDialogOpen = ChpDirPercement.Text
        Else
            mStrDirDialogOpen = m_PercementPath
        End If

        With mOpenFile
            .InitialDirectory = mStrDirDialogOpen
            .Filter = mStrFileFilter
            .FilterIndex = 1
            ' Restores the process's current directory once the dialog closes.
            .RestoreDirectory = True

            If .ShowDialog = DialogResult.OK Then

                If mButton.Name = "BtnFilePercement" Then
                    ' m_PercementPath is switched to the chosen folder before CtrlPerFile because
                    ' that check reads it. It goes back to mOldPath if the file is rejected.
                    Dim mOldPath As String = m_PercementPath
                    m_PercementPath = Path.GetDirectoryName(.FileName)
                    If CtrlPerFile(Path.GetFileName(.FileName)) Then
                        ChpDirPercement.Text = m_PercementPath
                        m_FileDefaut = Path.GetFileNameWithoutExtension(.FileName)
                        ChpFilePercement.Text = m_FileDefaut
                        SetChpFilePercement()
                    Else
                        m_PercementPath = mOldPath
                    End If
                End If

            End If
        End With
        mOpenFile.Dispose()

    End Sub

    ''' <summary>
    ''' Contrôle présence des blocs de perement dans le fichier Dwg de Percement
    ''' </summary>    
    ''' <param name="FileName"></param>    
    ''' <remarks></remarks>
    Private Function CtrlPerFile(ByVal FileName As String) As Boolean

        ' Accepts the file only if CDC.GetDynBlocExt finds the block "SSPERDYN_H" in it; no other
        ' block is checked. On failure it warns the user and returns False.
        Dim mContinue As Boolean

        Const mTestedDynBloc As String = "SSPERDYN_H"
        Const mKeepOpen As Boolean = False

        If CDC.GetDynBlocExt(m_PercementPath, FileName, mTestedDynBloc, mKeepOpen, False).IsValid Then
            mContinue = True
        Else
            MessageBox.Show("Le fichier <" & FileName & "> ne contient pas les blocs de percements !.", _
            "Fichier Percement Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            mContinue = False
        End If

        Return mContinue

    End Function

#End Region

#Region "Routines Layers"

    ''' <summary>
    ''' Fills all six layer combos with the same names in the same order. Setting the image at index
    ''' i relies on ClearList leaving each list empty, so that item i is the one just added. An
    ''' empty or Nothing collection still leads to SetLayersValues and SetOptHVLayers. An exception
    ''' clears the lists again and skips those two calls.
    ''' </summary>
    Private Sub InitLstLayers()

        Try
			ClearList()
			If m_DwgLayerColl IsNot Nothing AndAlso m_DwgLayerColl.Count > 0 Then

                Dim i As Int32
                Dim mLayer As LayerItem

				Dim mLstLayerItems As UltraComboEditor = LstLayerPer_H
				For i = 0 To m_DwgLayerColl.Count - 1
                    mLayer = m_DwgLayerColl.Item(i)
					mLstLayerItems.Items.Add(mLayer.LayerName)
                    mLstLayerItems.Items(i).Appearance.Image = mLayer.ColorBitmap
                Next

				mLstLayerItems = LstLayerEti_H
				For i = 0 To m_DwgLayerColl.Count - 1
					mLayer = m_DwgLayerColl.Item(i)
					mLstLayerItems.Items.Add(mLayer.LayerName)
                    mLstLayerItems.Items(i).Appearance.Image = mLayer.ColorBitmap
				Next

				mLstLayerItems = LstLayerCot_H
				For i = 0 To m_DwgLayerColl.Count - 1
                    mLayer = m_DwgLayerColl.Item(i)
					mLstLayerItems.Items.Add(mLayer.LayerName)
                    mLstLayerItems.Items(i).Appearance.Image = mLayer.ColorBitmap
                Next

				mLstLayerItems = LstLayerPer_V
				For i = 0 To m_DwgLayerColl.Count - 1
                    mLayer = m_DwgLayerColl.Item(i)
					mLstLayerItems.Items.Add(mLayer.LayerName)
                    mLstLayerItems.Items(i).Appearance.Image = mLayer.ColorBitmap
                Next

				mLstLayerItems = LstLayerEti_V
				For i = 0 To m_DwgLayerColl.Count - 1
					mLayer = m_DwgLayerColl.Item(i)
					mLstLayerItems.Items.Add(mLayer.LayerName)
                    mLstLayerItems.Items(i).Appearance.Image = mLayer.ColorBitmap
				Next

				mLstLayerItems = LstLayerCot_V
				For i = 0 To m_DwgLayerColl.Count - 1
                    mLayer = m_DwgLayerColl.Item(i)
					mLstLayerItems.Items.Add(mLayer.LayerName)
                    mLstLayerItems.Items(i).Appearance.Image = mLayer.ColorBitmap
                Next

			End If

            SetLayersValues()
            SetOptHVLayers()

        Catch ex As Exception
            ClearList()
            MessageBox.Show(ex.Message, "Liste des calques", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#Region "Set Layers Value"

	''' <summary>
	''' Initie la collection de layers autocad pour dessiner et stocke les layers utilisés
	''' Les layers sont créer dans la base dwg si nécessaire si OptSetColor.Checked est à True
	''' </summary>
	Private Sub MajStandardLayers(ByVal MajLayers As Boolean)

		' Does nothing unless FormAcadShowMode is set. In separate mode the horizontal set uses
		' the _H colours, and in shared mode it uses the _HV colours; both take their names from
		' the _H combos. The vertical set is always built. m_DwgLayerColl is reloaded afterwards
		' even when MajLayers is False.
		If FormAcadShowMode Then
			If m_OptHVLayers Then
				MajLayers_H(MajLayers)
			Else
				MajLayers_HV(MajLayers)
			End If
			MajLayers_V(MajLayers)
			m_DwgLayerColl = CL.LstLayers(False, False)
		End If

	End Sub

	''' <summary>
	''' Builds the three shared layers from the _H combo names and the _HV colours, each thawed, on,
	''' unlocked and Continuous. They are sent to CL.SetLayers with OptSetColor.Checked only when
	''' MajLayers is True.
	''' </summary>
	Private Sub MajLayers_HV(ByVal MajLayers As Boolean)

		Dim mLayerColl As New LayerColl
		Dim mLayerItem As LayerItem

		mLayerItem = New LayerItem
		mLayerItem.LayerName = LstLayerPer_H.Text
		mLayerItem.Freeze = False
		mLayerItem.LayerOn = True
		mLayerItem.Lock = False
		mLayerItem.ColorIndex = m_LayerColorPer_HV
		mLayerItem.LineType = "Continuous"
		mLayerItem.ColorBitmap = Nothing
		mLayerColl.add(mLayerItem)

		mLayerItem = New LayerItem
		mLayerItem.LayerName = LstLayerEti_H.Text
		mLayerItem.Freeze = False
		mLayerItem.LayerOn = True
		mLayerItem.Lock = False
		mLayerItem.ColorIndex = m_LayerColorEti_HV
		mLayerItem.LineType = "Continuous"
		mLayerItem.ColorBitmap = Nothing
		mLayerColl.add(mLayerItem)

		mLayerItem = New LayerItem
		mLayerItem.LayerName = LstLayerCot_H.Text
		mLayerItem.Freeze = False
		mLayerItem.LayerOn = True
		mLayerItem.Lock = False
		mLayerItem.ColorIndex = m_LayerColorCot_HV
		mLayerItem.LineType = "Continuous"
		mLayerItem.ColorBitmap = Nothing
		mLayerColl.add(mLayerItem)

		If mLayerColl.Count > 0 Then
			If MajLayers Then CL.SetLayers(mLayerColl, OptSetColor.Checked)
		End If

	End Sub

	''' <summary>
	''' Same layout as MajLayers_HV, but with the separate horizontal colours.
	''' </summary>
	Private Sub MajLayers_H(ByVal MajLayers As Boolean)

		Dim mLayerColl As New LayerColl
		Dim mLayerItem As LayerItem

		mLayerItem = New LayerItem
		mLayerItem.LayerName = LstLayerPer_H.Text
		mLayerItem.Freeze = False
		mLayerItem.LayerOn = True
		mLayerItem.Lock = False
		mLayerItem.ColorIndex = m_LayerColorPer_H
		mLayerItem.LineType = "Continuous"
		mLayerItem.ColorBitmap = Nothing
		mLayerColl.add(mLayerItem)

		mLayerItem = New LayerItem
		mLayerItem.LayerName = LstLayerEti_H.Text
		mLayerItem.Freeze = False
		mLayerItem.LayerOn = True
		mLayerItem.Lock = False
		mLayerItem.ColorIndex = m_LayerColorEti_H
		mLayerItem.LineType = "Continuous"
		mLayerItem.ColorBitmap = Nothing
		mLayerColl.add(mLayerItem)

		mLayerItem = New LayerItem
		mLayerItem.LayerName = LstLayerCot_H.Text
		mLayerItem.Freeze = False
		mLayerItem.LayerOn = True
		mLayerItem.Lock = False
		mLayerItem.ColorIndex = m_LayerColorCot_H
		mLayerItem.LineType = "Continuous"
		mLayerItem.ColorBitmap = Nothing
		mLayerColl.add(mLayerItem)

		If mLayerColl.Count > 0 Then
			If MajLayers Then CL.SetLayers(mLayerColl, OptSetColor.Checked)
		End If

	End Sub

	''' <summary>
	''' Same layout, using the _V combos and the _V colours.
	''' </summary>
	Private Sub MajLayers_V(ByVal MajLayers As Boolean)

		Dim mLayerColl As New LayerColl
		Dim mLayerItem As LayerItem

		mLayerItem = New LayerItem
		mLayerItem.LayerName = LstLayerPer_V.Text
		mLayerItem.Freeze = False
		mLayerItem.LayerOn = True
		mLayerItem.Lock = False
		mLayerItem.ColorIndex = m_LayerColorPer_V
		mLayerItem.LineType = "Continuous"
		mLayerItem.ColorBitmap = Nothing
		mLayerColl.add(mLayerItem)

		mLayerItem = New LayerItem
		mLayerItem.LayerName = LstLayerEti_V.Text
		mLayerItem.Freeze = False
		mLayerItem.LayerOn = True
		mLayerItem.Lock = False
		mLayerItem.ColorIndex = m_LayerColorEti_V
		mLayerItem.LineType = "Continuous"
		mLayerItem.ColorBitmap = Nothing
		mLayerColl.add(mLayerItem)

		mLayerItem = New LayerItem
		mLayerItem.LayerName = LstLayerCot_V.Text
		mLayerItem.Freeze = False
		mLayerItem.LayerOn = True
		mLayerItem.Lock = False
		mLayerItem.ColorIndex = m_LayerColorCot_V
		mLayerItem.LineType = "Continuous"
		mLayerItem.ColorBitmap = Nothing
		mLayerColl.add(mLayerItem)

		If mLayerColl.Count > 0 Then
			If MajLayers Then CL.SetLayers(mLayerColl, OptSetColor.Checked)
		End If

	End Sub

#End Region

	''' <summary>
	''' Active/desactive les panels de configuration des calques
	''' </summary>
	''' <remarks></remarks>
	Private Sub SetOptHVLayers()

		' In shared mode the _H group serves both directions, so its title says so and the _V
		' group is disabled. A yellow header marks separate mode.
		If m_OptHVLayers Then
			GrpLayers_H.Enabled = True
			GrpLayers_H.HeaderAppearance.BackColor = Color.Yellow
			GrpLayers_H.Text = "Calques Percements Horizontaux"
			GrpLayers_V.Enabled = True
		Else
			GrpLayers_H.Enabled = True
			GrpLayers_H.HeaderAppearance.BackColor = Color.LightGray
			GrpLayers_H.Text = "Calques Percements Horizontaux et Verticaux"
			GrpLayers_V.Enabled = False
		End If

	End Sub

	''' <summary>
	''' Affichage des valeurs des layers dans les contrôles
	''' </summary>
	''' <remarks></remarks>
	Private Sub SetLayersValues()

		' The _H controls show either the _H or the _HV set, depending on the mode. The _V
		' controls always show the vertical set. Colours are ACI indexes converted with
		' CsAcColor.ACIToSysColor.
		If m_OptHVLayers Then
			LstLayerPer_H.Text = m_LayerNamePer_H
			LstLayerEti_H.Text = m_LayerNameEti_H
			LstLayerCot_H.Text = m_LayerNameCot_H

			LblColorPer_H.BackColor = CsAcColor.ACIToSysColor(m_LayerColorPer_H)
			LblColorEti_H.BackColor = CsAcColor.ACIToSysColor(m_LayerColorEti_H)
			LblColorCot_H.BackColor = CsAcColor.ACIToSysColor(m_LayerColorCot_H)

		Else
			LstLayerPer_H.Text = m_LayerNamePer_HV
			LstLayerEti_H.Text = m_LayerNameEti_HV
			LstLayerCot_H.Text = m_LayerNameCot_HV

			LblColorPer_H.BackColor = CsAcColor.ACIToSysColor(m_LayerColorPer_HV)
			LblColorEti_H.BackColor = CsAcColor.ACIToSysColor(m_LayerColorEti_HV)
			LblColorCot_H.BackColor = CsAcColor.ACIToSysColor(m_LayerColorCot_HV)

		End If


		LstLayerPer_V.Text = m_LayerNamePer_V
		LstLayerEti_V.Text = m_LayerNameEti_V
		LstLayerCot_V.Text = m_LayerNameCot_V

		LblColorPer_V.BackColor = CsAcColor.ACIToSysColor(m_LayerColorPer_V)
		LblColorEti_V.BackColor = CsAcColor.ACIToSysColor(m_LayerColorEti_V)
		LblColorCot_V.BackColor = CsAcColor.ACIToSysColor(m_LayerColorCot_V)

		OptSetColor.Checked = m_OptSetColor

	End Sub

	''' <summary>
	''' Lecture des valeurs des layers dans les contrôles
	''' </summary>
	''' <remarks></remarks>
	Private Sub GetLayersValues()

		' The mode is read from the checkbox first because everything below depends on it. In
		' separate mode the active names follow m_TypePer, and None counts as horizontal. In
		' shared mode the active names always come from the _H combos. A m_TypePer value outside
		' the three cases leaves the active names unchanged.
		m_OptHVLayers = OptHVLayers.Checked
		If m_OptHVLayers Then
			Select Case m_TypePer
				Case SylaVo.TypePer.None, SylaVo.TypePer.Horizontal
					m_LayerNamePer = LstLayerPer_H.Text
					m_LayerNameEti = LstLayerEti_H.Text
					m_LayerNameCot = LstLayerCot_H.Text
				Case SylaVo.TypePer.Vertical
					m_LayerNamePer = LstLayerPer_V.Text
					m_LayerNameEti = LstLayerEti_V.Text
					m_LayerNameCot = LstLayerCot_V.Text
			End Select
		Else
			m_LayerNamePer = LstLayerPer_H.Text
			m_LayerNameEti = LstLayerEti_H.Text
			m_LayerNameCot = LstLayerCot_H.Text
		End If

		' The _H combos are saved only into the set for the current mode, so the other set keeps
		' its earlier names. The vertical names are saved in both modes.
		If m_OptHVLayers Then
			m_LayerNamePer_H = LstLayerPer_H.Text
			m_LayerNameEti_H = LstLayerEti_H.Text
			m_LayerNameCot_H = LstLayerCot_H.Text
		Else
			m_LayerNamePer_HV = LstLayerPer_H.Text
			m_LayerNameEti_HV = LstLayerEti_H.Text
			m_LayerNameCot_HV = LstLayerCot_H.Text
		End If

		m_LayerNamePer_V = LstLayerPer_V.Text
		m_LayerNameEti_V = LstLayerEti_V.Text
		m_LayerNameCot_V = LstLayerCot_V.Text

		m_OptSetColor = OptSetColor.Checked

	End Sub

#End Region

#End Region


	End Class
