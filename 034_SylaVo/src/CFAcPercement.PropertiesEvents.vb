' A partial WinForms dialog class for creating, editing or configuring "percements" (openings),
' plus the event handlers that drive it. The caller sets the designer-hidden properties before
' showing the form and reads them back after it closes; each property is backed by a private
' field, except UseCadNorm, which reads and writes a checkbox directly. Form_Shown chooses its
' setup from m_ShowStatus and m_BtnResult. The first show does a full load of paths, registry
' values, label values and layer lists, while a return from a pick button only refills the fields
' and revalidates. Three flags (m_EnabledEvents, m_OptGenreEnEvents and
' m_EnabledTranparencyEvents) stop handlers from reacting while code itself changes controls.
' Option Compare Text makes the string Select Case matches below case-insensitive.
Option Compare Text

Imports LorbeNia
Imports GarriVia
Imports ZalbeTra

Imports MelviBex
Imports MelviBexmand
Imports Autodesk.AutoCAD.DatabaseServices


Partial Public Class CFAcPercement
	Inherits System.Windows.Forms.Form

#Region "----- INPUT / OUTPUT Parameters -----"

#Region "----- Percement Properties -----"


	''' <summary>
	''' Marking a property DesignerSerializationVisibility.Hidden keeps the Forms designer from
	''' writing its runtime value into generated code; every property here that carries the
	''' attribute is meant to be set in code only.
	''' </summary>
	<System.ComponentModel.DesignerSerializationVisibility(
	System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property RefSolTexte() As String
		Get
			Return m_RefSolText
		End Get
		Set(Value As String)
			m_RefSolText = Value
		End Set
	End Property

	<System.ComponentModel.DesignerSerializationVisibility(
	System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property PrefixRefSol() As String
		Get
			Return m_PrefixRefSol
		End Get
		Set(Value As String)
			m_PrefixRefSol = Value
		End Set
	End Property

#End Region

	<System.ComponentModel.DesignerSerializationVisibility(
	System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property DwgLayerColl() As LayerColl
		Get
			Return m_DwgLayerColl
		End Get
		Set(Value As LayerColl)
			m_DwgLayerColl = Value
		End Set
	End Property

	''' <summary>
	''' Btn_Click sets this to the pick a button asked for, or to None for OK and Apply. Form_Shown
	''' branches on it: None means a full load, and any pick value means only refilling the fields
	''' and revalidating.
	''' </summary>
	<System.ComponentModel.DesignerSerializationVisibility(
	System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property BtnResult() As PbtnResult
		Get
			Return m_BtnResult
		End Get
		Set(Value As PbtnResult)
			m_BtnResult = Value
		End Set
	End Property

#Region "----- Percement Layers Properties -----"

	<System.ComponentModel.DesignerSerializationVisibility(
System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property OptionInsEtiquette() As Boolean
		Get
			Return m_OptInsEtiquette
		End Get
		Set(Value As Boolean)
			m_OptInsEtiquette = Value
		End Set
	End Property

	<System.ComponentModel.DesignerSerializationVisibility(
	System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property AliasPerName() As String
		Get
			Return m_AliasNamePer
		End Get
		Set(Value As String)
			m_AliasNamePer = Value
		End Set
	End Property


	<System.ComponentModel.DesignerSerializationVisibility(
	System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property AliasEtiName() As String
		Get
			Return m_AliasNameEti
		End Get
		Set(Value As String)
			m_AliasNameEti = Value
		End Set
	End Property

	<System.ComponentModel.DesignerSerializationVisibility(
System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property AliasCotName() As String
		Get
			Return m_AliasNameCot
		End Get
		Set(Value As String)
			m_AliasNameCot = Value
		End Set
	End Property

	<System.ComponentModel.DesignerSerializationVisibility(
System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property LayerPerName() As String
		Get
			Return m_LayerNamePer
		End Get
		Set(Value As String)
			m_LayerNamePer = Value
		End Set
	End Property

	<System.ComponentModel.DesignerSerializationVisibility(
System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property LayerEtiName() As String
		Get
			Return m_LayerNameEti
		End Get
		Set(Value As String)
			m_LayerNameEti = Value
		End Set
	End Property

	<System.ComponentModel.DesignerSerializationVisibility(
System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property LayerCotName() As String
		Get
			Return m_LayerNameCot
		End Get
		Set(Value As String)
			m_LayerNameCot = Value
		End Set
	End Property

	<System.ComponentModel.DesignerSerializationVisibility(
System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property LayerPerColor() As Short
		Get
			Return m_LayerColorPer
		End Get
		Set(Value As Short)
			m_LayerColorPer = Value
		End Set
	End Property

	<System.ComponentModel.DesignerSerializationVisibility(
	System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property LayerEtiColor() As Short
		Get
			Return m_LayerColorEti
		End Get
		Set(Value As Short)
			m_LayerColorEti = Value
		End Set
	End Property

	<System.ComponentModel.DesignerSerializationVisibility(
	System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property LayerCotColor() As Short
		Get
			Return m_LayerColorCot
		End Get
		Set(Value As Short)
			m_LayerColorCot = Value
		End Set
	End Property

	<System.ComponentModel.DesignerSerializationVisibility(
System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property OptionsHVLayers() As Boolean
		Get
			Return m_OptHVLayers
		End Get
		Set(value As Boolean)
			m_OptHVLayers = value
		End Set
	End Property

	<System.ComponentModel.DesignerSerializationVisibility(
	System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property InsLayerPer() As Boolean
		Get
			Return m_OptInsLayerPer
		End Get
		Set(Value As Boolean)
			m_OptInsLayerPer = Value
		End Set
	End Property

	<System.ComponentModel.DesignerSerializationVisibility(
System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property InsLayerEti() As Boolean
		Get
			Return m_OptInsLayerEti
		End Get
		Set(Value As Boolean)
			m_OptInsLayerEti = Value
		End Set
	End Property


	''' <summary>
	''' No field backs this property; it reads and writes the OptUseCadNorm checkbox. Its state
	''' decides whether the CadNorm alias lists or the standard layer lists are loaded and updated.
	''' </summary>
	<System.ComponentModel.DesignerSerializationVisibility(
	System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property UseCadNorm() As Boolean
		Get
			Return OptUseCadNorm.Checked
		End Get
		Set(Value As Boolean)
			OptUseCadNorm.Checked = Value
		End Set
	End Property

	<System.ComponentModel.DesignerSerializationVisibility(
	System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property LayerSetColor() As Boolean
		Get
			Return m_OptSetColor
		End Get
		Set(Value As Boolean)
			m_OptSetColor = Value
		End Set
	End Property

	<System.ComponentModel.DesignerSerializationVisibility(
	System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property FilePercement() As String
		Get
			Return m_FileDefaut
		End Get
		Set(Value As String)
			m_FileDefaut = Value
		End Set
	End Property
#End Region

	''' <summary>
	''' TransparencyPer_H and TransparencyPer_V copy this value when they are given -1, so it must
	''' be set before them. Changing it later does not update a copy they have already made.
	''' </summary>
	<System.ComponentModel.DesignerSerializationVisibility(
	System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property TransparencyDefault() As Short
		Get
			Return m_TransparencyDefault
		End Get
		Set(Value As Short)
			m_TransparencyDefault = Value
		End Set
	End Property

	<System.ComponentModel.DesignerSerializationVisibility(
	System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property TransparencyPer_H() As Short
		Get
			Return m_Transparency_H
		End Get
		Set(Value As Short)
			' -1 is the only sentinel. With a default of 50, assigning -1 stores 50, while any
			' other value, including other negatives, is stored as given.
			If (Value = -1) Then
				m_Transparency_H = m_TransparencyDefault
			Else
				m_Transparency_H = Value
			End If
		End Set
	End Property

	<System.ComponentModel.DesignerSerializationVisibility(
	System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property TransparencyPer_V() As Short
		Get
			Return m_Transparency_V
		End Get
		Set(Value As Short)
			If (Value = -1) Then
				m_Transparency_V = m_TransparencyDefault
			Else
				m_Transparency_V = Value
			End If
		End Set
	End Property

	''' <summary>
	''' Form_Shown resets this to False at the end of a successful initialisation.
	''' </summary>
	Public ReadOnly Property OpenDwg As Boolean
		Get
			Return m_OpenDwg
		End Get
	End Property

	Public ReadOnly Property OpenDwgFileName As String
		Get
			Return m_OpenDwgFileName
		End Get
	End Property

	Public ReadOnly Property MajStyleEti As Boolean
		Get
			Return m_MajStyleEti
		End Get
	End Property

	''' <summary>
	''' Only the field changes here. The ChpTransparencyCurrent editor is set separately, in
	''' OptGenre_ValueChanged, from the per-type value.
	''' </summary>
	<System.ComponentModel.DesignerSerializationVisibility(
	System.ComponentModel.DesignerSerializationVisibility.Hidden)>
	Public Property TransparencyCurrent() As Short
		Get
			Return m_TransparencyCurrent
		End Get
		Set(Value As Short)
			m_TransparencyCurrent = Value
		End Set
	End Property


#End Region

#Region "-------------------- FORM PROPERTIES EVENEMENTS --------------------"

	''' <summary>
	''' Settings are written to the registry only for an OK result or for a close through the
	''' window's close box. Every other DialogResult closes the form without saving.
	''' </summary>
	Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Mono reports a close by a button's DialogResult as UserClosing (the .NET Framework: None); only the window's close box leaves it None.
		Select Case If(e.CloseReason = CloseReason.UserClosing AndAlso Me.DialogResult <> System.Windows.Forms.DialogResult.None, CloseReason.None, e.CloseReason)
			Case CloseReason.None
				Select Case Me.DialogResult
					Case System.Windows.Forms.DialogResult.Abort
					Case System.Windows.Forms.DialogResult.Cancel
					Case System.Windows.Forms.DialogResult.Ignore
					Case System.Windows.Forms.DialogResult.No
					Case System.Windows.Forms.DialogResult.OK
						SetRegValues()
					Case System.Windows.Forms.DialogResult.Retry
					Case System.Windows.Forms.DialogResult.Yes
				End Select
			Case CloseReason.UserClosing
				' A close-box close is reported to the caller as Cancel, yet the current values
				' are still saved.
				Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
				SetRegValues()
		End Select
	End Sub
	''' <summary>
	''' The title is set only before the first successful Shown, and Form_Shown then overwrites it
	''' in each of its three status branches.
	''' </summary>
	Private Sub Form_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
		If FormLoaded = False Then
			Me.Text = " Création de Percements"
		End If
	End Sub
	''' <summary>
	''' Builds the dialog for the mode held in m_ShowStatus: Edit, Normal (create) or Options.
	''' Mode-independent steps follow the Select. Any exception is reported in a message box instead
	''' of being allowed to escape the Shown event.
	''' </summary>
	Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
		' Handles pending window messages so the form is painted before the heavier initialisation
		' below runs.
		Application.DoEvents()
		Try
			Select Case m_ShowStatus
				' Edit mode allows only the first tab and disables the type groups and the
				' combined option, so the type of the item being edited cannot be changed.
				Case PshowStatus.Edit
					m_EditMode = True
					Me.Text = "Edition d'un Percement"
					Tab.Tabs(0).Enabled = True
					Tab.Tabs(1).Enabled = False
					Tab.Tabs(0).Selected = True
					OptCombiné.Enabled = False

					GrpOptType_H.Enabled = False
					GrpOptType_V.Enabled = False

					' The tab for the item's type is selected and the other tab is disabled; a
					' type of None is treated like Horizontal.
					Select Case InfosItem.TypePer
						Case SylaVo.TypePer.Vertical
							TabType.Tabs(1).Selected = True
							TabType.Tabs(1).Enabled = True
							TabType.Tabs(0).Enabled = False
						Case SylaVo.TypePer.None, SylaVo.TypePer.Horizontal
							TabType.Tabs(0).Selected = True
							TabType.Tabs(0).Enabled = True
							TabType.Tabs(1).Enabled = False
					End Select

					' The stored style string sets the SIA and colour flags and checkboxes. A
					' style that matches none of the three cases leaves them unchanged.
					Select Case m_Style
						Case "SIA_C"
							m_OptSIA = True
							m_OptColor = True
							OptSIA.Checked = True

							'Colored

							OptColor.Enabled = True
							OptColor.Checked = True
						Case "SIA_NC"
							m_OptSIA = True
							m_OptColor = False
							OptSIA.Checked = True

							'Not Colored

							OptColor.Enabled = True
							OptColor.Checked = False
						Case "NO_SIA"
							m_OptSIA = False
							m_OptColor = True
							OptSIA.Checked = False

							OptColor.Enabled = False
					End Select

					' None means this is the first show, so everything is loaded; a pick value
					' means the form is being reshown after a pick in the drawing, so the held
					' values are pushed back into the fields and revalidated without reloading the
					' registry.
					Select Case m_BtnResult
						Case PbtnResult.None
							InitPaths()
							' m_EnabledEvents is True during loading, which makes
							' Opt_CheckedChanged exit early, so the checkbox changes made by the
							' loaders do not trigger redraws.
							m_EnabledEvents = True
							GetRegValues()
							GetEtiValues()

							If OptUseCadNorm.Checked Then
								InitLstAliasCadNorm()
							Else
								InitLstLayers()
							End If

							' In edit mode both the CadNorm and the standard layer sets are
							' refreshed whatever the option is, while the Normal and Options modes
							' refresh only the one selected.
							MajCadNormLayers(False)
							MajStandardLayers(False)

							GetEditValues()

							SetChpValues()
							SetValues()
							m_EnabledEvents = False
						Case PbtnResult.PickFenêtre
							SetChpValues()
							ValidateValues()
						Case PbtnResult.PickPointBase
							SetChpValues()
							ValidateValues()
						Case PbtnResult.PickLongueur, PbtnResult.PickLargueur, PbtnResult.PickHauteur
							SetChpValues()
							ValidateValues()
					End Select
				' Create mode enables both tabs, both type groups and the combined option, then
				' loads or refills values exactly as in edit mode but without GetEditValues.
				Case PshowStatus.Normal
					m_EditMode = False
					Me.Text = "Création d'un Percement"

					GrpOptType_H.Enabled = True
					GrpOptType_V.Enabled = True
					TabType.Tabs(1).Enabled = True
					TabType.Tabs(0).Enabled = True
					Tab.Tabs(0).Enabled = True
					Tab.Tabs(1).Enabled = True
					Tab.Tabs(0).Selected = True
					OptCombiné.Enabled = True

					Select Case m_BtnResult
						Case PbtnResult.None
							InitPaths()
							m_EnabledEvents = True
							GetRegValues()
							GetEtiValues()
							SetEtiValues()
							If OptUseCadNorm.Checked Then
								InitLstAliasCadNorm()
								MajCadNormLayers(False)
							Else
								InitLstLayers()
								MajStandardLayers(False)
							End If
							m_EnabledEvents = False
						Case PbtnResult.PickFenêtre
							SetChpValues()
							ValidateValues()
						Case PbtnResult.PickPointBase
							SetChpValues()
							ValidateValues()
						Case PbtnResult.PickLongueur, PbtnResult.PickLargueur, PbtnResult.PickHauteur
							SetChpValues()
							ValidateValues()
					End Select

					OptCE.TabStop = False

					CbTMStyle.Top = 28
					CbTMStyle.Left = 10
					CbTMStyle.Width = 100

					' The diameter combo takes the place and width of the height field and starts
					' hidden.
					CbPbox.Location = ChpHauteur.Location
					CbPbox.Width = ChpHauteur.Width
					CbPbox.Visible = False
				' Options mode shows only the second tab and always does a full load; m_BtnResult
				' is not checked here.
				Case PshowStatus.Options
					Me.Text = "Options de percements"
					Tab.Tabs(1).Enabled = True
					Tab.Tabs(0).Enabled = False
					Tab.Tabs(1).Selected = True

					m_EnabledEvents = True
					InitPaths()
					GetRegValues()
					GetEtiValues()
					SetEtiValues()

					If OptUseCadNorm.Checked Then
						InitLstAliasCadNorm()
						MajCadNormLayers(False)
					Else
						InitLstLayers()
						MajStandardLayers(False)
					End If

					m_EnabledEvents = False
			End Select


			' These steps run after every mode. The Apply buttons for labels start disabled, and
			' the drawing is rebuilt from the state loaded above.
			OptHVLayers.Checked = m_OptHVLayers
			BtnAppliquerEti_H.Enabled = False
			BtnAppliquerEti_V.Enabled = False
			SetOptHVLayers()

			SetGenre()
			DrawGraphique()

			' FormLoaded becomes True only after a run with no exception, so the Load handler's
			' default title is skipped on later shows.
			m_OpenDwg = False
			FormLoaded = True
		Catch ex As Exception
			' The events flag is cleared so the handlers it guards do not stay blocked after a
			' failed initialisation.
			m_EnabledEvents = False
			MessageBox.Show("Une Erreur c'est produite lors de l'initialisation des percements !.", "Initialisation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

	End Sub

	''' <summary>
	''' Loads the application, support, library and percement paths. The percement path is turned
	''' into prefix form and back, which rebases it on the support path: with an application path A,
	''' "A\Per" becomes FD_PREFIXNAME &amp; "\Per", then support path &amp; "\Per".
	''' </summary>
	Private Sub InitPaths()
		m_AppPath = MelviBex.CsFileFolder.GetAppPath
		m_SupportPath = CsFileFolder.GetCurrentSupportPath()
		m_BiblioPath = MelviBex.CsFileFolder.GetBiblioPath
		m_SupportPath = CsFileFolder.GetCurrentSupportPath()

		m_PercementPath = CsFileFolder.GetPercementPath()
		m_PercementPathShort = PathToPrefix(m_PercementPath)
		m_PercementPath = PrefixToPath(m_PercementPathShort)


	End Sub

	''' <summary>
	''' The test is made on m_PercementPath, not on the argument. String.Replace is case-sensitive
	''' whatever Option Compare says, and it replaces every occurrence of the base path, not only
	''' the leading one.
	''' </summary>
	Private Function PathToPrefix(ByVal PathName As String) As String
		If m_PercementPath.StartsWith(m_AppPath) Then
			Return PathName.Replace(m_AppPath, FD_PREFIXNAME)
		Else
			Return PathName.Replace(m_SupportPath, FD_PREFIXNAME)
		End If
	End Function

	''' <summary>
	''' A path that does not start with the prefix is returned unchanged, so plain absolute paths
	''' pass through.
	''' </summary>
	Private Function PrefixToPath(ByVal PathName As String) As String
		Dim RetStr As String = PathName

		If PathName.StartsWith(FD_PREFIXNAME) Then
			RetStr = PathName.Replace(FD_PREFIXNAME, m_SupportPath)
		End If
		Return RetStr
	End Function
#End Region

#Region "-------------------- Chp PROPERTIES EVENEMENTS --------------------"

	''' <summary>
	''' The wheel first snaps the stored value to a multiple of 10, then steps it by 10 and never
	''' lets it go below 0. Math.Round rounds half to even: 47 becomes 50, then 60 on a wheel-up; 45
	''' becomes 40, then 30 on a wheel-down. The stored value is unscaled, and the text shows it
	''' multiplied by m_ScaleFactor.
	''' </summary>
	Private Sub ChpHauteur_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ChpHauteur.MouseWheel,
		ChpLongueur.MouseWheel, ChpLargeur.MouseWheel, ChpRefSolValue.MouseWheel
		With CType(sender, GaldaNex.TextBoxPlus)
			Select Case .Name
				Case "ChpHauteur"
					m_Hauteur = (Math.Round(m_Hauteur / 10)) * 10
					If (e.Delta > 0) Then
						m_Hauteur += 10
					Else
						m_Hauteur -= 10
						If (m_Hauteur) < 0 Then m_Hauteur = 0
					End If
					ChpHauteur.Text = (m_Hauteur * m_ScaleFactor).ToString
				Case "ChpLongueur"
					m_Longueur = (Math.Round(m_Longueur / 10)) * 10
					If (e.Delta > 0) Then
						m_Longueur += 10
					Else
						m_Longueur -= 10
						If (m_Longueur) < 0 Then m_Longueur = 0
					End If
					ChpLongueur.Text = (m_Longueur * m_ScaleFactor).ToString
				Case "ChpLargeur"
					m_Largeur = (Math.Round(m_Largeur / 10)) * 10
					If (e.Delta > 0) Then
						m_Largeur += 10
					Else
						m_Largeur -= 10
						If (m_Largeur) < 0 Then m_Largeur = 0
					End If
					ChpLargeur.Text = (m_Largeur * m_ScaleFactor).ToString
				Case "ChpRefSolValue"
					m_RefSolValue = (Math.Round(m_RefSolValue / 10)) * 10
					If (e.Delta > 0) Then
						m_RefSolValue += 10
					Else
						m_RefSolValue -= 10
						If (m_RefSolValue) < 0 Then m_RefSolValue = 0
					End If
					ChpRefSolValue.Text = (m_RefSolValue * m_ScaleFactor).ToString
			End Select
			ValidateValues()
		End With

	End Sub

	''' <summary>
	''' The reference-level field is not listed here, so it is revalidated only through its
	''' mouse-wheel handler.
	''' </summary>
	Private Sub Chp_Validated(sender As Object, e As EventArgs) Handles ChpHauteur.Validated,
		ChpLongueur.Validated, ChpLargeur.Validated
		ValidateValues()
	End Sub



	''' <summary>
	''' m_BtnResult is reset first, so OK and Apply leave it at None while each pick button records
	''' its pick for Form_Shown to handle on the next show. OK and Apply run the same
	''' save-and-update steps here.
	''' </summary>
	Private Sub Btn_Click(sender As Object, e As System.EventArgs) Handles BtnOk.Click,
		BtnAppliquer.Click, BtnPickLongueur.Click, BtnPickLargeur.Click, BtnPickHauteur.Click,
		BtnPickPointBase.Click, BtnFenêtre.Click
		With CType(sender, Infragistics.Win.Misc.UltraButton)
			m_BtnResult = PbtnResult.None

			Select Case .Name
				Case "BtnAppliquer"
					GetValues()
					SetRegValues()
					SetEtiRegValues()
					If OptUseCadNorm.Checked Then
						MajCadNormLayers(True)
					Else
						MajStandardLayers(True)
					End If
				Case "BtnOk"
					GetValues()
					SetRegValues()
					SetEtiRegValues()
					If OptUseCadNorm.Checked Then
						MajCadNormLayers(True)
					Else
						MajStandardLayers(True)
					End If
				Case "BtnPickLongueur"
					m_BtnResult = PbtnResult.PickLongueur
				Case "BtnPickLargeur"
					m_BtnResult = PbtnResult.PickLargueur
				Case "BtnPickHauteur"
					m_BtnResult = PbtnResult.PickHauteur
				Case "BtnPickPointBase"
					m_BtnResult = PbtnResult.PickPointBase
				Case "BtnFenêtre"
					m_BtnResult = PbtnResult.PickFenêtre
			End Select
		End With

	End Sub

	''' <summary>
	''' Each toggle refills X, Y and Z from the stored base point. When the option is checked, the
	''' coordinates and the pick button are locked.
	''' </summary>
	Private Sub OptInsBase_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles OptInsBase.CheckedChanged
		m_OptInsBase = OptInsBase.Checked
		ChpX.Text = m_PtBaseX.ToString
		ChpY.Text = m_PtBaseY.ToString
		ChpZ.Text = m_PtBaseZ.ToString

		ChpX.Enabled = Not m_OptInsBase
		ChpY.Enabled = Not m_OptInsBase
		ChpZ.Enabled = Not m_OptInsBase
		BtnPickPointBase.Enabled = Not m_OptInsBase
	End Sub

	''' <summary>
	''' Sets the opening type and the current transparency from whichever option set raised the
	''' event, then redraws. The reentry flag is cleared before SetGenre, so events raised inside
	''' SetGenre are handled normally.
	''' </summary>
	Private Sub OptGenre_ValueChanged(sender As Object, e As EventArgs) Handles OptTypeSIA_H.ValueChanged,
		OptTypeSIA_V.ValueChanged
		Dim Opt As Infragistics.Win.UltraWinEditors.UltraOptionSet
		Opt = CType(sender, Infragistics.Win.UltraWinEditors.UltraOptionSet)

		Try
			If (m_OptGenreEnEvents) Then Exit Sub
			' With no item checked, CheckedItem would be Nothing, so the handler returns before
			' reading it.
			If Opt.CheckedIndex = -1 Then Exit Sub

			m_TypeSIA = Opt.CheckedItem.DataValue.ToString
			m_OptGenreEnEvents = True
			With Opt
				Select Case .Name
					Case "OptTypeSIA_H"
						m_TypePer = SylaVo.TypePer.Horizontal
						ChpTransparencyCurrent.Value = m_Transparency_H
					Case "OptTypeSIA_V"
						m_TypePer = SylaVo.TypePer.Vertical
						ChpTransparencyCurrent.Value = m_Transparency_V
				End Select
				m_OptGenreEnEvents = False
				SetGenre()
				DrawPanel.Refresh()
				DrawGraphique()
			End With
		Catch ex As Exception
			MessageBox.Show("Une Erreur c'est produite !." & vbNewLine & vbNewLine &
							"Détail : " & ex.Message, "OptGenre_ValueChanged Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' The colour option is only meaningful with SIA, so it is enabled only while SIA is checked.
	''' </summary>
	Private Sub Opt_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles OptSIA.CheckedChanged,
		OptColor.CheckedChanged
		If (m_EnabledEvents) Then Exit Sub

		m_OptSIA = OptSIA.Checked
		m_OptColor = OptColor.Checked

		OptColor.Enabled = m_OptSIA

		DrawPanel.Refresh()
		DrawGraphique()
	End Sub

	''' <summary>
	''' A Nothing value (no selection) is ignored. SetDiamPbox is given the selected index, not the
	''' value.
	''' </summary>
	Private Sub CbPbox_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbPbox.ValueChanged
		If (CbPbox.Value) Is Nothing Then Exit Sub
		SetDiamPbox(CbPbox.SelectedIndex)
		DrawPanel.Refresh()
		DrawGraphique()
		SetGenreDim()
	End Sub

	Private Sub CbTMStyle_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbTMStyle.ValueChanged
		If (CbTMStyle.Value) Is Nothing Then Exit Sub
		m_Style = CbTMStyle.Value.ToString

		DrawPanel.Refresh()
		DrawGraphique()
	End Sub

	Private Sub OptCombiné_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles OptCombiné.CheckedChanged
		m_OptCombiné = OptCombiné.Checked

		DrawPanel.Refresh()
		DrawGraphique()
	End Sub

#End Region

#Region "-------------------- Etiquette PROPERTIES EVENEMENTS --------------------"

	''' <summary>
	''' A tab change replays the option handler for that tab's option set, so the opening type and
	''' current transparency follow the tab: index 0 is horizontal and index 1 is vertical. The
	''' event arguments are passed as Nothing because that handler does not use them.
	''' </summary>
	Private Sub TabType_SelectedTabChanged(sender As Object, e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles TabType.SelectedTabChanged
		Select Case DirectCast(e, Infragistics.Win.UltraWinTabControl.TabEventArgs).Tab.Index
			Case 0
				OptGenre_ValueChanged(OptTypeSIA_H, Nothing)
			Case 1
				OptGenre_ValueChanged(OptTypeSIA_V, Nothing)
		End Select
	End Sub

	''' <summary>
	''' The insertion point is recomputed only for the listed SIA types; any other type ignores
	''' position changes.
	''' </summary>
	Private Sub OptMH_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles OptMB.CheckedChanged,
		OptMD.CheckedChanged, OptMG.CheckedChanged, OptMH.CheckedChanged, OptBD.CheckedChanged,
		OptBG.CheckedChanged, OptHG.CheckedChanged, OptHD.CheckedChanged, OptCE.CheckedChanged

		Select Case m_TypeSIA
			Case "OD", "OS", "OF", "ED", "ES", "EF", "OP", "EP", "PBOX_H"
				m_HldInsertPoint = GetInsPoint()
		End Select
	End Sub

	Private Sub OptInsEtiquette_CheckedChanged(sender As Object, e As EventArgs) Handles OptInsEtiquette.CheckedChanged
		m_OptInsEtiquette = OptInsEtiquette.Checked
	End Sub

	''' <summary>
	''' The layer fields are refilled from the CadNorm or the standard source, matching the current
	''' option, before the H/V layer controls are updated.
	''' </summary>
	Private Sub OptHVLayers_CheckedChanged(sender As Object, e As EventArgs) Handles OptHVLayers.CheckedChanged
		m_OptHVLayers = OptHVLayers.Checked

		If OptUseCadNorm.Checked Then
			SetCadNormValues()
		Else
			SetLayersValues()
		End If
		SetOptHVLayers()
	End Sub

	''' <summary>
	''' Zero and negative values are rejected by setting Cancel, so "0" fails and "0.5" passes.
	''' </summary>
	Private Sub Chp_OnValidated(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ChpEtiScale.OnValidated,
		ChpEtiArrowSize.OnValidated, ChpEtiBreakSize.OnValidated, ChpEtiDoglegLength.OnValidated
		With CType(sender, GaldaNex.TextBoxPlus)
			Select Case .Name
				Case "ChpEtiScale", "ChpEtiArrowSize", "ChpEtiBreakSize", "ChpEtiDoglegLength"
					If CDbl(.Text) <= 0 Then
						MessageBox.Show("La valeur doît être plus grande que 0 !.", "Valeur incorrect", MessageBoxButtons.OK, MessageBoxIcon.Error)
						e.Cancel = True
					End If
			End Select
		End With
	End Sub

#End Region

#Region "-------------------- Transparency PROPERTIES EVENEMENTS --------------------"

	''' <summary>
	''' Keeps the default-transparency trackbar and its numeric editor in step through
	''' m_TransparencyDefault. The flag stops the value each control sets on the other from coming
	''' back into this handler.
	''' </summary>
	Private Sub TrbRef_ValueChanged(sender As Object, e As EventArgs) Handles TrbTransparencyDefault.ValueChanged,
		ChpTransparencyDefault.ValueChanged

		If m_EnabledTranparencyEvents Then Exit Sub

		Dim Ctl As Control = CType(sender, Control)

		Try
			' Only the numeric editor passes this type test, so any other sender is treated as the
			' trackbar.
			If TypeOf Ctl Is Infragistics.Win.UltraWinEditors.UltraNumericEditor Then
				' Ctl vient de ChpTransparencyDefault

				m_EnabledTranparencyEvents = True

				' MAJ m_TransparencyDefault à partir de ChpTransparencyDefault
				m_TransparencyDefault = CShort(ChpTransparencyDefault.Value)

				' MAJ TrbTransparencyDefault à partir de m_TransparencyDefault
				If m_TransparencyDefault <= TrbTransparencyDefault.MaxValue Then
					' The value is copied to the other control only when it is within that
					' control's maximum. Otherwise the field still changes but the other control
					' keeps its old value: with a trackbar maximum of 90, entering 95 stores 95
					' and leaves the trackbar where it was.
					TrbTransparencyDefault.Value = CInt(ChpTransparencyDefault.Value)
				End If

				m_EnabledTranparencyEvents = False
			Else
				' Ctl vient de TrbTransparencyDefault

				m_EnabledTranparencyEvents = True

				' MAJ m_TransparencyDefault à partir de TrbTransparencyDefault
				m_TransparencyDefault = CShort(TrbTransparencyDefault.Value)

				' MAJ ChpTransparencyDefault à partir de m_TransparencyDefault
				If m_TransparencyDefault <= CInt(ChpTransparencyDefault.MaxValue) Then
					ChpTransparencyDefault.Value = TrbTransparencyDefault.Value
				End If

				m_EnabledTranparencyEvents = False
			End If
		Catch ex As Exception
			MessageBox.Show(ex.Message)
		Finally
			' Clearing the flag again here means an exception cannot leave transparency events
			' blocked.
			m_EnabledTranparencyEvents = False
		End Try

	End Sub

#End Region

End Class
