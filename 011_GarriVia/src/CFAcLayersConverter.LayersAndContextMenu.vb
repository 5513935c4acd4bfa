' Maintains the layer-conversion table for the model chosen in CbModel. It imports drawing layers
' into Ds_AcLyConvert.CadNorm_LyConvert, copies or clears those rows, renames LayerName cells in
' GridLayers by find/replace, and runs a grid context menu that selects rows or sets color, line
' type or line weight on many rows at once. Before rows are read or added, GridLayers.UpdateData
' and BdsModelToListLayers.EndEdit commit pending edits. Bulk edits turn off grid events during
' the loop and then call RefreshGridLayers(False). Option Compare Text makes every "=" string test
' here case-insensitive, but StartsWith, EndsWith and Replace stay case-sensitive.
Option Compare Text

#Region "Imports"

Imports System.Drawing.Color
Imports System.ComponentModel

Imports Microsoft
Imports Microsoft.VisualBasic.ControlChars

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Shared
Imports System.Text.RegularExpressions

Imports ACDB = Autodesk.AutoCAD.DatabaseServices
Imports ACGEOM = Autodesk.AutoCAD.Geometry
Imports ACAPP = Autodesk.AutoCAD.ApplicationServices
Imports ACEDAI = Autodesk.AutoCAD.EditorInput
Imports ACR = Autodesk.AutoCAD.Runtime
Imports acadApp = Autodesk.AutoCAD.ApplicationServices.Application

Imports MelviBex
Imports LorbeNia
Imports TelreNex

Imports RenteNor
Imports BelnoTia

#End Region

Partial Public Class CFAcLayersConverter
	Inherits System.Windows.Forms.Form

#Region "Events"

	'#################################################################################################
	'Evènements sur la grille des Alias du dictionnaire 		
	'	- Initialisation et Formatage de la grille
	'#################################################################################################

	Private Sub DropDownAlias_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles DropDownAlias.InitializeLayout
		' Only band 0 is configured; each column is looked up by key, so these keys must match the
		' column names of the bound table.
		Dim cBand As Infragistics.Win.UltraWinGrid.UltraGridBand = e.Layout.Bands(0)
		Dim cColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn

		cColumn = cBand.Columns("AliasName")
		cColumn.Header.Caption = "Alias CVS"
		cColumn.Header.ToolTipText = "Nom de l'Alias"
		cColumn.Hidden = False
		cColumn.AllowRowFiltering = DefaultableBoolean.True
		cColumn.SortIndicator = SortIndicator.Ascending
		cColumn.Width = 150

		cColumn = cBand.Columns("LayerName")
		cColumn.Header.Caption = "Nom du calque"
		cColumn.Header.ToolTipText = "Nom du calque correspondant à l'Alias"
		cColumn.Hidden = False
		cColumn.AllowRowFiltering = DefaultableBoolean.True
		cColumn.Width = 200
		' LayerName is edited through CbLayers behind an edit button that shows on mouse-over, so
		' a target layer can be picked from that combo.
		cColumn.Style = ColumnStyle.EditButton
		cColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnMouseEnter
		cColumn.EditorComponent = CbLayers

		' cLayerName holds the imported source layer name; it stays hidden, and MapLayers copies
		' it into LayerName.
		cColumn = cBand.Columns("cLayerName")
		cColumn.Header.Caption = "Convertir calque"
		cColumn.Header.ToolTipText = "Nom du calque à convertir"
		cColumn.Hidden = True

		cColumn = cBand.Columns("CadNorm")
		cColumn.Header.Caption = "CadNorm"
		cColumn.Header.ToolTipText = "Nom du calque CadNorm SIA"
		cColumn.Hidden = True
		cColumn.AllowRowFiltering = DefaultableBoolean.True
		cColumn.Width = 150

		cColumn = cBand.Columns("Description")
		cColumn.Header.Caption = "Description"
		cColumn.Header.ToolTipText = "Description"
		cColumn.Hidden = False
		cColumn.AllowRowFiltering = DefaultableBoolean.True
		cColumn.Width = 150

		cColumn = cBand.Columns("Categorie")
		cColumn.Header.Caption = "Catégorie CVS"
		cColumn.Header.ToolTipText = "Nom de la Catégorie CVS"
		cColumn.Hidden = False
		cColumn.AllowRowFiltering = DefaultableBoolean.True
		cColumn.Width = 75

		cColumn = cBand.Columns("ColorIndex")
		cColumn.Header.Caption = "Couleur"
		cColumn.Header.ToolTipText = "Couleur du calque de l'Alias"
		cColumn.Hidden = True
		cColumn.AllowRowFiltering = DefaultableBoolean.True
		cColumn.Width = 75
		cColumn.LockedWidth = True

		cColumn = cBand.Columns("CeColorIndex")
		cColumn.Header.Caption = "Couleur courante"
		cColumn.Header.ToolTipText = "Couleur courante du dessin"
		cColumn.Hidden = True
		cColumn.AllowRowFiltering = DefaultableBoolean.True
		cColumn.Width = 100
		cColumn.LockedWidth = True

		cColumn = cBand.Columns("Freeze")
		cColumn.Header.Caption = "Geler"
		cColumn.Header.ToolTipText = "Geler"
		cColumn.Hidden = True
		cColumn.AllowRowFiltering = DefaultableBoolean.True
		cColumn.Width = 50
		cColumn.LockedWidth = True

		cColumn = cBand.Columns("Lock")
		cColumn.Header.Caption = "Verrouillé"
		cColumn.Header.ToolTipText = "Verrouillé"
		cColumn.Hidden = True
		cColumn.AllowRowFiltering = DefaultableBoolean.True
		cColumn.Width = 50
		cColumn.EditorComponent = CheckLocked
		cColumn.LockedWidth = True

		cColumn = cBand.Columns("LayerOn")
		cColumn.Header.Caption = "Activé"
		cColumn.Header.ToolTipText = "Activé"
		cColumn.Hidden = True
		cColumn.AllowRowFiltering = DefaultableBoolean.True
		cColumn.Width = 50
		cColumn.LockedWidth = True

		cColumn = cBand.Columns("LineType")
		cColumn.Header.Caption = "Type de ligne"
		cColumn.Header.ToolTipText = "Type de ligne"
		cColumn.Hidden = True
		cColumn.AllowRowFiltering = DefaultableBoolean.True
		cColumn.Width = 120
		cColumn.LockedWidth = True

		cColumn = cBand.Columns("LineWeight")
		cColumn.Header.Caption = "Epaisseur de ligne"
		cColumn.Header.ToolTipText = "Epaisseur de ligne"
		cColumn.Hidden = True
		cColumn.AllowRowFiltering = DefaultableBoolean.True
		cColumn.Width = 120
		cColumn.EditorComponent = CbLineWeight
		cColumn.DefaultCellValue = -3

		cColumn = cBand.Columns("Modified")
		cColumn.Header.Caption = "Mofifié"
		cColumn.Hidden = True
		cColumn.Width = 60
		cColumn.LockedWidth = True
		cColumn.ExcludeFromColumnChooser = ExcludeFromColumnChooser.True

		cColumn = cBand.Columns("Create")
		cColumn.Header.Caption = "Create"
		cColumn.Hidden = True
		cColumn.AllowRowFiltering = DefaultableBoolean.False
		cColumn.Width = 60
		cColumn.LockedWidth = True
		cColumn.ExcludeFromColumnChooser = ExcludeFromColumnChooser.True

		cColumn = cBand.Columns("Id")
		cColumn.Header.Caption = "Id"
		cColumn.Hidden = True
		cColumn.AllowRowFiltering = DefaultableBoolean.False
		cColumn.Width = 60
		cColumn.LockedWidth = True
		cColumn.ExcludeFromColumnChooser = ExcludeFromColumnChooser.True

		cColumn = cBand.Columns("Owner")
		cColumn.Header.Caption = "Owner"
		cColumn.Hidden = True
		cColumn.AllowRowFiltering = DefaultableBoolean.False
		cColumn.Width = 60
		cColumn.LockedWidth = True
		cColumn.ExcludeFromColumnChooser = ExcludeFromColumnChooser.True

		cColumn = cBand.Columns("DoNotDelete")
		cColumn.Header.Caption = "DoNotDelete"
		cColumn.Hidden = True
		cColumn.AllowRowFiltering = DefaultableBoolean.False
		cColumn.Width = 60
		cColumn.ExcludeFromColumnChooser = ExcludeFromColumnChooser.True

		cColumn = cBand.Columns("DoNotModify")
		cColumn.Header.Caption = "DoNotModify"
		cColumn.Hidden = True
		cColumn.AllowRowFiltering = DefaultableBoolean.False
		cColumn.Width = 60
		cColumn.ExcludeFromColumnChooser = ExcludeFromColumnChooser.True

		' These overrides keep the dropdown read-only for rows (no add, no delete) and give it a
		' filter row whose default operator is StartsWith, re-evaluated on each cell value change.
		With e.Layout.Override
			.AllowDelete = DefaultableBoolean.False
			.AllowAddNew = AllowAddNew.No
			.AllowColMoving = AllowColMoving.NotAllowed
			.AllowColSizing = AllowColSizing.Free
			.AllowColSwapping = AllowColSwapping.NotAllowed
			.RowSizing = RowSizing.AutoFree
			.RowSizingAutoMaxLines = 5
			.RowSelectors = DefaultableBoolean.True
			.RowSelectorStyle = HeaderStyle.XPThemed
			.RowSizing = RowSizing.AutoFree
			.RowSelectorHeaderStyle = RowSelectorHeaderStyle.ColumnChooserButton
			.SelectedRowAppearance.BackColor = FromArgb(0, 192, 0)
			.SelectedRowAppearance.ForeColor = White
			.RowAlternateAppearance.BackColor = FromArgb(224, 224, 224)
			.RowAlternateAppearance.ForeColor = Black
			.AllowRowFiltering = DefaultableBoolean.True
			.FilterUIType = FilterUIType.FilterRow
			.FilterOperandStyle = FilterOperandStyle.Edit
			.FilterEvaluationTrigger = FilterEvaluationTrigger.OnCellValueChange
			.FilterOperatorLocation = FilterOperatorLocation.WithOperand
			.FilterOperatorDropDownItems = FilterOperatorDropDownItems.Equals
			.FilterOperatorDefaultValue = FilterOperatorDefaultValue.StartsWith
			.FilterRowPrompt = String.Empty
			.FilterRowAppearance.BackColor = LightYellow
			.AllowRowFiltering = DefaultableBoolean.True
			.DefaultColWidth = 200
			.FilterUIType = FilterUIType.FilterRow
		End With

	End Sub

#End Region

#Region "Events Worksheet Dlg"



#End Region

#Region "Functions Worksheet Dlg"

	'########################################################################################################
	'Description : Retourne la couleur Ac de la couleur cliquée
	'########################################################################################################
	Private Function GetCFAciColor(ByVal ByLayerEnabled As Boolean, ByVal ByBlockEnabled As Boolean) As Integer
		' Returns 0 when the dialog is not closed with OK, so a caller can read any value below 1
		' as a cancel, as the color menu command does.
		Dim ColorIndex As Integer = 0

		' The color dialog is created once and reused, so later calls show the same instance with
		' whatever state it kept; only the ByLayer/ByBlock buttons are reset on each call.
		If ObjCFACIColor Is Nothing Then ObjCFACIColor = New CFAciColor
		With ObjCFACIColor
			.BtnByBlock.Enabled = ByBlockEnabled
			.BtnByLayer.Enabled = ByLayerEnabled
			.ShowDialog(Me)
			Select Case .DialogResult
				Case DialogResult.OK
					ColorIndex = .ACIColor
				Case Else
			End Select
		End With

		Return ColorIndex

	End Function

	''' <summary>
	''' Looks up the pair (ModelName, LayerName) with Rows.Contains, which searches by the table's
	''' primary key values in key-column order. A missing table or an empty table gives False.
	''' </summary>
	Public Function ExistLayer(ByVal ModelName As String, ByVal LayerName As String) As Boolean
		Dim cAliasValues(1) As Object
		Dim boolAliasExist As Boolean

		' Any exception, such as a table with no primary key or a key with a different column
		' count, is swallowed, and the result stays False.
		Try
			If Not Ds_AcLyConvert.CadNorm_LyConvert Is Nothing Then
				If Ds_AcLyConvert.CadNorm_LyConvert.Rows.Count > 0 Then
					cAliasValues(0) = ModelName
					cAliasValues(1) = LayerName
					boolAliasExist = Ds_AcLyConvert.CadNorm_LyConvert.Rows.Contains(cAliasValues)
				End If
			End If

		Catch ex As Exception

		End Try
		Return boolAliasExist
	End Function

	''' <summary>
	''' Procedure qui mettre à jour le dataset lors de la modidication des layers
	''' </summary>
	Private Sub MapLayers()
		' Commits pending grid and binding edits, takes the rows of the current model, saves the
		' dataset, and only then overwrites each LayerName with its cLayerName. The saved state
		' therefore comes before the overwrite, and the cancel button is enabled afterwards. No
		' rows for the model means nothing is saved or changed.
		Dim cRows As DsAcLyConvert.CadNorm_LyConvertRow()

		GridLayers.UpdateData()
		BdsModelToListLayers.EndEdit()

		' Single quotes are doubled for the DataTable filter syntax. For example, model A'B
		' becomes ModelName='A''B'.
		cRows = Ds_AcLyConvert.CadNorm_LyConvert.Select("ModelName='" & Replace(CbModel.Text, "'", "''") & "'")
		If cRows.Length > 0 Then
			SaveDataSet()
			BdnCancelUpdateItem.Enabled = True
			For Each DsRow As DsAcLyConvert.CadNorm_LyConvertRow In cRows
				DsRow.LayerName = DsRow.cLayerName
			Next
		End If

	End Sub

	''' <summary>
	''' Adds one CadNorm_LyConvert row for the current model per layer in m_LayerColl, skipping
	''' ASHADE, layer 0 unless CkInclude_0 is checked, and names ExistLayer already reports. Any
	''' exception, such as a LineWeight outside the Short range in CShort, stops the loop with a
	''' message; rows added before it stay in the table.
	''' </summary>
	Private Sub ImportLayers()
		Dim ExcludeLayer0 As Boolean

		Try
			If Not m_LayerColl Is Nothing Then
				If m_LayerColl.Count > 0 Then
					GridLayers.UpdateData()
					BdsModelToListLayers.EndEdit()
					For Each cLayer As LayerItem In m_LayerColl
						' Example: layer "0" with the box unchecked gives ExcludeLayer0 = True, so
						' it is skipped. With Option Compare Text, "ashade" is skipped too.
						ExcludeLayer0 = (cLayer.LayerName = "0" And Not CkInclude_0.Checked)
						If Not (cLayer.LayerName = "ASHADE") And Not ExcludeLayer0 Then
							If ExistLayer(CbModel.Text, cLayer.LayerName) = False Then
								Dim aNewRow As DsAcLyConvert.CadNorm_LyConvertRow
								aNewRow = Ds_AcLyConvert.CadNorm_LyConvert.NewRow
								aNewRow.ModelName = CbModel.Text
								aNewRow.cLayerName = cLayer.LayerName
								aNewRow.ColorIndex = cLayer.ColorIndex
								aNewRow.LayerOn = cLayer.LayerOn
								aNewRow.Lock = cLayer.Lock
								aNewRow.Freeze = cLayer.Freeze
								aNewRow.LineWeight = CShort(cLayer.LineWeight)
								aNewRow.LineType = cLayer.LineType
								' Tags the new row as a layer-name entry through clType.LayerName;
								' the source name goes into cLayerName, and LayerName is left for
								' MapLayers or the user to fill.
								aNewRow.ItemUse = clType.LayerName
								Ds_AcLyConvert.CadNorm_LyConvert.Rows.Add(aNewRow)
							End If
						End If
					Next
				End If
			End If
		Catch ex As Exception
			MessageBox.Show("Une Erreur c'est produite lors de l'importation de Calques !.", "ImportLayers", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub ClearLayers(ByVal ModelName As String)
		Dim cRows As DsAcLyConvert.CadNorm_LyConvertRow()

		Try

			' Select returns an array, so rows can be deleted while looping over it. Delete drops
			' rows added since the last AcceptChanges outright and marks the others as Deleted.
			cRows = Ds_AcLyConvert.CadNorm_LyConvert.Select("ModelName='" & Replace(ModelName, "'", "''") & "'")
			If cRows.Length > 0 Then
				For Each DsRow As DsAcLyConvert.CadNorm_LyConvertRow In cRows
					DsRow.Delete()
				Next
			End If

		Catch ex As Exception
			MessageBox.Show("Une Erreur c'est produite lors de la suppression de Calques !.", "ClearLayers", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Uses the shared ObjFindReplace dialog. FindText is prefilled only when non-empty, so an
	''' empty argument keeps the dialog's previous search. The function name serves as the
	''' accumulator, starting at 0, and collects the count of renamed rows from the per-row
	''' overload.
	''' </summary>
	Private Function FindReplaceLayers(ByVal FindText As String) As Integer
		Dim ObjFinReplace As CFCadNormReplace = ObjFindReplace
		With ObjFinReplace
			If Not FindText = String.Empty Then
				.FindText = FindText
			End If

			.OptionText = "Seulement les Calques sélectionnés"
			.ShowDialog()
			If .DialogResult = Windows.Forms.DialogResult.OK Then
				' Nothing happens unless at least one of the two texts is filled. SaveDataSet runs
				' before any rename, even if the option-1 check below then stops the operation.
				If Not .FindText = String.Empty Or Not .ReplaceText = String.Empty Then
					SaveDataSet()
					If .Options = 1 And .FindText = String.Empty Then
						MessageBox.Show("Le champ Rechercher ne peut pas être vide !.", "Rechercher/Remplacer", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
					' SelectedRows limits the pass to GridLayers.Selected.Rows; otherwise it walks
					' GridLayers.Rows. The per-row overload skips filtered-out rows in both cases.
					ElseIf .SelectedRows Then
						For Each SelectedRow As UltraGridRow In GridLayers.Selected.Rows
							FindReplaceLayers += FindReplaceLayers(SelectedRow, .FindText, .ReplaceText, .Options)
						Next
					Else
						For Each Row As UltraGridRow In GridLayers.Rows
							FindReplaceLayers += FindReplaceLayers(Row, .FindText, .ReplaceText, .Options)
						Next
					End If
				End If
			End If
		End With

	End Function

	''' <summary>
	''' Option 0 replaces a prefix, 1 replaces every occurrence, and 2 replaces a suffix.
	''' Filtered-out rows are left alone. Example: "OLD_WALL" with find "OLD_", replace "NEW_" and
	''' option 0 becomes "NEW_WALL". "WALL_OLD" with find "_OLD", empty replace and option 2 becomes
	''' "WALL".
	''' </summary>
	Private Function FindReplaceLayers(ByVal cRow As UltraGridRow, ByVal FindText As String, ByVal ReplaceText As String, ByVal ReplaceOption As Integer) As Integer
		Dim LayerName As String
		Dim FindReplaceName As String

		If Not cRow.IsFilteredOut Then
			LayerName = cRow.Cells("LayerName").Text
			FindReplaceName = String.Empty
			'Start, Match, End
			Select Case ReplaceOption
				' An empty FindText still matches here, because StartsWith("") is True. The
				' replace text is then put in front of the whole name, and in case 2 it is put
				' after it.
				Case 0
					If LayerName.StartsWith(FindText) Then
						If ReplaceText = String.Empty Then
							FindReplaceName = ReplaceText & LayerName.Substring(FindText.Length)
						Else
							FindReplaceName = ReplaceText & LayerName.Substring(FindText.Length)
						End If
					End If
				Case 1
					If Not FindText = String.Empty Then
						' String.Replace returns the name unchanged when FindText is absent. That
						' non-empty result is still written and counted below.
						FindReplaceName = LayerName.Replace(FindText, ReplaceText)
					End If
				Case 2
					If LayerName.EndsWith(FindText) Then
						If ReplaceText = String.Empty Then
							FindReplaceName = LayerName.Substring(0, LayerName.Length - FindText.Length) & ReplaceText
						Else
							FindReplaceName = LayerName.Substring(0, LayerName.Length - FindText.Length) & ReplaceText
						End If
					End If
			End Select
			' An empty result counts as no match. For example, "OLD" with prefix "OLD" and empty
			' replace gives "" and leaves the cell as it was. Any other result is trimmed before
			' it is written.
			If Not FindReplaceName = String.Empty Then
				cRow.Cells("LayerName").Value = FindReplaceName.Trim
				FindReplaceLayers += 1
			End If
		End If
	End Function

	Private Sub ContextMenuStrip_Opening(ByVal sender As Object, ByVal e As CancelEventArgs) Handles ContextMenuGrid.Opening
		Dim CtxMenuStrip As System.Windows.Forms.ContextMenuStrip = sender
		' The menu is set up only when it opens over an UltraGrid; over other controls its items
		' keep their earlier state.
		If TypeOf CtxMenuStrip.SourceControl Is UltraGrid Then
			Dim Grid As UltraGrid = CtxMenuStrip.SourceControl
			InitCtxGrid(CtxMenuStrip, Grid)
		End If
	End Sub

	''' <summary>
	''' Captions are reset on every opening. Delete and the selection commands need at least one
	''' row, and the color, line-type and line-weight commands need selected rows. CtxFindReplace is
	''' not set here.
	''' </summary>
	Private Sub InitCtxGrid(ByVal CtxMenu As ContextMenuStrip, ByVal Grid As UltraGrid)
		Dim Item As ToolStripItem

		Item = CtxMenu.Items("CtxActualise")
		Item.Text = "Actualise"
		Item.Visible = True
		Item.Enabled = True

		Item = CtxMenu.Items("CtxNew")
		Item.Text = "Nouveau"
		Item.Visible = True
		Item.Enabled = True

		Item = CtxMenu.Items("CtxDel")
		Item.Text = "Supprimer"
		Item.Enabled = Grid.Rows.Count > 0
		Item.Visible = True

		Item = CtxMenu.Items("CtxSelNone")
		Item.Text = "Aucune Sélection"
		Item.Visible = True
		Item.Enabled = Grid.Rows.Count > 0

		Item = CtxMenu.Items("CtxSelAll")
		Item.Text = "Sélectionner Tout"
		Item.Visible = True
		Item.Enabled = Grid.Rows.Count > 0

		Item = CtxMenu.Items("CtxSelInverse")
		Item.Text = "Sélection Inverse"
		Item.Visible = True
		Item.Enabled = Grid.Rows.Count > 0

		Item = CtxMenu.Items("CtxChangeColor")
		Item.Text = "Change la couleur"
		Item.Visible = True
		Item.Enabled = Grid.Selected.Rows.Count > 0

		Item = CtxMenu.Items("CtxChangeLineType")
		Item.Text = "Change Type de ligne"
		Item.Visible = True
		Item.Enabled = Grid.Selected.Rows.Count > 0

		Item = CtxMenu.Items("CtxChangeLineWeigth")
		Item.Text = "Change l'épaisseur de ligne"
		Item.Visible = True
		Item.Enabled = Grid.Selected.Rows.Count > 0

	End Sub

	Private Sub ContextMenuStrip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CtxActualise.Click, CtxNew.Click, CtxDel.Click, CtxSelAll.Click, CtxSelNone.Click, CtxSelInverse.Click, CtxFindReplace.Click, CtxChangeColor.Click, CtxChangeLineType.Click, CtxChangeLineWeigth.Click
		Dim Item As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
		Dim CtxMenuStrip As ContextMenuStrip = CType(Item.Owner, ContextMenuStrip)

		' The grid is the source control itself, or its parent when the menu opens over a control
		' hosted inside a grid. When both hold, the parent is used, since it is checked second.
		' Items without a branch below do nothing in this handler.
		If TypeOf CtxMenuStrip.SourceControl Is UltraGrid Or TypeOf CtxMenuStrip.SourceControl.Parent Is UltraGrid Then
			Dim Grid As UltraGrid = Nothing
			If TypeOf CtxMenuStrip.SourceControl Is UltraGrid Then
				Grid = CtxMenuStrip.SourceControl
			End If
			If TypeOf CtxMenuStrip.SourceControl.Parent Is UltraGrid Then
				Grid = CType(CtxMenuStrip.SourceControl.Parent, UltraGrid)
			End If
			Select Case Item.Name
				Case "CtxSelNone"
					Grid.Selected.Rows.Clear()
				Case "CtxSelAll"
					Grid.Selected.Rows.AddRange(Grid.Rows.All)
				Case "CtxSelInverse"
					' Events are off while toggling, so selection handlers do not run once per
					' row. Rows hidden by the filter keep their selection.
					Grid.EventManager.AllEventsEnabled = False
					For Each Row As UltraGridRow In Grid.Rows
						If Row.IsFilteredOut Then Continue For
						Row.Selected = Not Row.Selected
					Next
					Grid.EventManager.AllEventsEnabled = True
				Case "CtxChangeColor"
					If Grid.Selected.Rows.Count > 0 Then
						' Both ByLayer and ByBlock are disabled, so only a concrete color or 0
						' (cancel) comes back; the >= 1 test applies nothing on cancel.
						Dim ACIColor As Integer = GetCFAciColor(False, False)
						If ACIColor >= 1 Then
							Grid.EventManager.AllEventsEnabled = False
							For Each GridRow As UltraGridRow In Grid.Selected.Rows
								GridRow.Cells("ColorIndex").Value = ACIColor
							Next
							Grid.EventManager.AllEventsEnabled = True
						End If
						' The refresh runs even when the dialog was cancelled.
						RefreshGridLayers(False)
					End If
				Case "CtxChangeLineType"
					If Grid.Selected.Rows.Count > 0 Then
						' The line type is changed only in FormAcadShowMode. The code raises
						' BtnTypeLine, then reads m_LineTypeName and writes it to every selected
						' row only if it is non-empty.
						If FormAcadShowMode = True Then
							RaiseEvent BtnTypeLine(Me, m_LineTypeName)
							If Not m_LineTypeName = String.Empty Then
								Grid.EventManager.AllEventsEnabled = False
								For Each GridRow As UltraGridRow In Grid.Selected.Rows
									GridRow.Cells("LineType").Value = m_LineTypeName
								Next
								Grid.EventManager.AllEventsEnabled = True
							End If

							RefreshGridLayers(False)
						End If
					End If
				Case "CtxChangeLineWeigth"
					If Grid.Selected.Rows.Count > 0 Then
						' A new line-weight dialog is built each time and preset to
						' ACDB.LineWeight.ByLineWeightDefault. Its value is applied to the
						' selected rows only when it closes with OK.
						Dim CtxDLWeigth As New CFLineWeightDlg
						Dim LineWeigth As Integer = ACDB.LineWeight.ByLineWeightDefault
						With CtxDLWeigth
							.LineWeigth = LineWeigth
							.ShowDialog()
							Select Case .DialogResult
								Case DialogResult.OK
									LineWeigth = .LineWeigth
								Case Else
							End Select
						End With

						If CtxDLWeigth.DialogResult = DialogResult.OK Then
							Grid.EventManager.AllEventsEnabled = False
							For Each GridRow As UltraGridRow In Grid.Selected.Rows
								GridRow.Cells("LineWeight").Value = LineWeigth
							Next
							Grid.EventManager.AllEventsEnabled = True
						End If

						RefreshGridLayers(False)
					End If
				Case "CtxDel"
					' Deletion always acts on GridLayers.Selected.Rows, whichever grid opened the
					' menu, and shows a warning when nothing there is selected.
					If GridLayers.Selected.Rows.Count > 0 Then
						GridLayers.DeleteSelectedRows()
					Else
						Dim cMsg As String = "Aucun Calque sélectionné dans la liste !."
						Dim cCaption As String = "Suppression de Calque"
						MessageBox.Show(cMsg, cCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
					End If
			End Select
		End If
	End Sub
#End Region

	Private Sub LblListModel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblListModel.Click
		' Shows the data source of the shared connection: SqlServer shows placeholder text,
		' AccessToSql shows the database name, and XmlFiles shows the XML file path. Any other
		' type leaves the dialog's fields unset.
		Dim FirstConnection As CsAcDatasOleDbServer = CsAcDatasOleDbServer.SharedAcDatasServer
		Dim ObjInfoDb As New CFInfosDataBase
		With FirstConnection
			Select Case .DataType
				Case sTypeDatas.SqlServer
					ObjInfoDb.FileName = "Aucune information"
					ObjInfoDb.VersionDataBase = "Aucune information"
				Case sTypeDatas.AccessToSql
					ObjInfoDb.FileName = .DataBaseName
					ObjInfoDb.VersionDataBase = .VersionDataBase
				Case sTypeDatas.XmlFiles
					ObjInfoDb.FileName = .AcLyConvertDataXmlFile
					ObjInfoDb.VersionDataBase = .VersionDataBase
				Case Else
			End Select
		End With
		ObjInfoDb.ShowDialog()
	End Sub

End Class
