' Drives the equipment form's buttons, option toggles and grid context menus: it rebuilds or
' extends the Materiel, Prefabrication and Debitage lists from the reference grid, refreshes and
' resizes grids, switches the drawing-object selection mode, and browses for or opens a drawing
' file. The right-button MouseDown handlers store the row under the pointer in m_RowContext, and
' the Opening handlers then read it to decide whether a menu may show and which items it offers.
' The click handlers act on the grid the menu was opened from, found through SourceControl. Option
' Compare Text makes every Select Case on control names below case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports System.IO

Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid

Imports Microsoft.Win32

Imports MelviBex
Imports CalriBexConstantes
Imports CalriBexADOX
Imports CalriBexReferences
Imports CalriBexCalendarLib
Imports CalriBexUserMessages
Imports TelreNex
Imports ObnoTia
Imports CalriBexInfragisticsShared
Imports CalriBexObjets
Imports SelneNo
Imports CalriBexLigDebitage
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports System.Drawing.Color
Imports CalriBexLigComposition


Partial Public Class CFsMateriel
	Inherits System.Windows.Forms.Form


#Region "Gestion des Fonctionalités de la fenêtre"

	''' <summary>
	''' The update button passes False and the add button passes True to the same list builders,
	''' matching the dialog captions "Remplacer" and "Ajouter". With reference rows selected, the
	''' user picks option 0 (SetsMat_ calls) or option 1 (SetSel calls). Cancelling still reaches
	''' the refresh and sets DataChanged.
	''' </summary>
	Private Sub BtnMajRef_Click(ByVal sender As Object,
								ByVal e As System.EventArgs) _
								Handles BtnMajMat.Click,
								BtnAddMat.Click


		' Binding notifications stay off while the lists are rebuilt. The Finally block turns them
		' back on even when a builder throws.
		BdsEntete.RaiseListChangedEvents = False
		BdsEntete.EndEdit()

		Dim Btn As Infragistics.Win.Misc.UltraButton = CType(sender, UltraButton)
		Dim frm As New CFdlgSetMatListe()

		Try
			Select Case Btn.Name
				Case "BtnMajMat"
					' Commits cell edits still pending in both grids, so the builders see values
					' typed but not yet committed.
					GridMateriel.UpdateData()
					GridAcReference.UpdateData()
					BdsEntete.EndEdit()

					'Pour tènir compte des lignes selectionnées on affiche une SetMateriel DialogResult
					If GridAcReference.Selected.Rows.Count > 0 Then
						With frm
							.GrpOption.Text = "Remplacer les Listes par :"
							.ShowDialog()
							If .DialogResult = DialogResult.OK Then
								Select Case .OptSetListe.CheckedIndex
									Case 0
										SetsMat_Materiel(False)
										SetsMat_Prefabrication(False)
										SetsMat_Debitage(False)

									Case 1
										SetSelMateriel(False)
										SetSelPrefabrication(False)
										SetSelDebitage(False)
								End Select
							End If
						End With
					Else
						' With no reference row selected, no dialog appears and the SetsMat_
						' builders run directly.
						SetsMat_Materiel(False)
						SetsMat_Prefabrication(False)
						SetsMat_Debitage(False)
					End If

				Case "BtnAddMat"
					'Pour tènir compte des lignes selectionnées on affiche une SetMateriel DialogResult
					If GridAcReference.Selected.Rows.Count > 0 Then
						With frm
							.GrpOption.Text = "Ajouter aux Listes par :"
							.ShowDialog()
							If .DialogResult = DialogResult.OK Then
								Select Case .OptSetListe.CheckedIndex
									Case 0
										SetsMat_Materiel(True)
										SetsMat_Prefabrication(True)
										SetsMat_Debitage(True)

									Case 1
										SetSelMateriel(True)
										SetSelPrefabrication(True)
										SetSelDebitage(True)
								End Select
							End If
						End With
					Else
						SetsMat_Materiel(True)
						SetsMat_Prefabrication(True)
						SetsMat_Debitage(True)
					End If
			End Select

			BdsEntete.EndEdit()
			GridsMatRefresh()
			DataChanged = True

		Catch ex As Exception
			MessageBox.Show("Erreur lors de la Mise à jour des listes Materiel, Préfabrication, Débitage" & vbCrLf & vbCrLf &
							ex.Message,
							"BtnMajRef_Click",
							MessageBoxButtons.OK,
							MessageBoxIcon.Error)
		Finally
			' Refreshing the CurrencyManager resyncs the bound controls with changes made while
			' notifications were off. The dialog is disposed here because a form shown with
			' ShowDialog is not disposed when it closes.
			BdsEntete.CurrencyManager.Refresh()
			BdsEntete.RaiseListChangedEvents = True
			frm.Dispose()
		End Try

	End Sub

	''' <summary>
	''' Each refresh button maps to one grid. MajArticles reloads that grid's data and GridResize
	''' fits its layout. The Objets button only resizes, and every branch sets DataChanged.
	''' </summary>
	Private Sub BtnActualise_Click(ByVal sender As Object,
								   ByVal e As System.EventArgs) _
								   Handles BtnActualiseReference.Click,
											BtnActualiseMateriel.Click,
											BtnActualisePrefabrication.Click,
											BtnActualiseDébitage.Click,
											BtnActualiseObjet.Click

		Dim Btn As Infragistics.Win.Misc.UltraButton = CType(sender, UltraButton)

		Select Case Btn.Name
			Case "BtnActualiseReference"
				MajArticles("Reference", True)
				GridResize(GridAcReference)

			Case "BtnActualiseMateriel"
				MajArticles("Materiel", True)
				GridResize(GridMateriel)

			Case "BtnActualisePrefabrication"
				MajArticles("Prefabrication", True)
				GridResize(GridPrefabrication)

			' Only the Debitage refresh depends on OptDebitageRegroup. When it is checked, the
			' regrouped grid is rebuilt through SetsMat_DebitageRegroup instead of reloading
			' GridDebitage. The case label keeps the accented name so it matches the control's
			' Name.
			Case "BtnActualiseDébitage"
				If OptDebitageRegroup.Checked Then
					SetsMat_DebitageRegroup()
					GridResize(GridDebitageRegroup)
				Else
					MajArticles("Debitage", True)
					GridResize(GridDebitage)
				End If

			Case "BtnActualiseObjet"
				GridResize(GridObjets)
		End Select
		DataChanged = True

	End Sub


#Region "Controle Infragistics"
#Region "UltraOptionSet"

	''' <summary>
	''' The NoSortie column is visible exactly when the option is checked, on each grid listed here,
	''' and is hidden again when it is unchecked.
	''' </summary>
	Private Sub OptNoSortie_CheckedChanged(ByVal sender As Object,
										   ByVal e As System.EventArgs) _
										   Handles OptNoSortie.CheckedChanged
		GridAcReference.DisplayLayout.Bands(0).Columns("NoSortie").Hidden = Not OptNoSortie.Checked
		GridMateriel.DisplayLayout.Bands(0).Columns("NoSortie").Hidden = Not OptNoSortie.Checked
		GridPrefabrication.DisplayLayout.Bands(0).Columns("NoSortie").Hidden = Not OptNoSortie.Checked
		GridDebitage.DisplayLayout.Bands(0).Columns("NoSortie").Hidden = Not OptNoSortie.Checked

		GridDebitage.DisplayLayout.Bands(0).Columns("NoSortie").Hidden = Not OptNoSortie.Checked

	End Sub

#End Region
#End Region

	''' <summary>
	''' Sets the selection mode and then hides the form, leaving the mode in m_TypeSelect and
	''' m_Select. Both select buttons reset m_SelectedReferences. View-entity keeps it, turns
	''' m_Select off and fills HandleColl from the grid selection instead.
	''' </summary>
	Private Sub BtnSelect_Click(ByVal sender As Object,
								ByVal e As System.EventArgs) _
								Handles BtnSelect.Click,
								BtnAddSelect.Click,
								BtnViewEntity.Click

		Dim sButton As Infragistics.Win.Misc.UltraButton = CType(sender, UltraButton)

		StatusBar.Panels("Status").Text = "Sélection d'objets..."
		EnableLoad(False)
		Select Case sButton.Name
			Case "BtnSelect"
				' Array.Clear resets each element to its default but keeps the array length. The
				' Length test skips the call on an empty array.
				If m_SelectedReferences.Length > 0 Then
					Array.Clear(m_SelectedReferences, 0, m_SelectedReferences.Length)
				End If
				m_TypeSelect = SelMatType.sSelect
				m_Select = True

			Case "BtnAddSelect"
				If m_SelectedReferences.Length > 0 Then
					Array.Clear(m_SelectedReferences, 0, m_SelectedReferences.Length)
				End If
				m_TypeSelect = SelMatType.sAddSelect
				m_Select = True

			Case "BtnViewEntity"
				m_TypeSelect = SelMatType.sViewEntity
				m_Select = False
				SetSelHighlight()

		End Select
		Me.Hide()

	End Sub

	''' <summary>
	''' Copies the Handle cell of each selected GridAcReference row into HandleColl, in the order
	''' the selection enumerator returns them.
	''' </summary>
	Private Sub SetSelHighlight()

		' HandleColl is cleared first, so with no selection it stays empty.
		HandleColl.Clear()
		If GridAcReference.Rows.Count > 0 Then
			If GridAcReference.Selected.Rows.Count > 0 Then
				Dim Row As UltraGridRow
				Dim Rowenumerate As RowEnumerator = GridAcReference.Selected.Rows.GetEnumerator
				Do While Rowenumerate.MoveNext
					Row = Rowenumerate.Current
					HandleColl.Add(Row.Cells("Handle").Value)
				Loop
			End If
		End If

	End Sub


	''' <summary>
	''' The editor's two buttons are told apart by Key. "OpenDwgName" hands the path to
	''' Process.Start, so the file opens with its associated program. Any failure from the dialog or
	''' the launch is reported in a message box rather than propagated.
	''' </summary>
	Private Sub ChpDwgName_EditorButtonClick(ByVal sender As Object,
											 ByVal e As EditorButtonEventArgs) Handles ChpDwgName.EditorButtonClick

		Dim Editor As UltraTextEditor = CType(sender, UltraTextEditor)

		Try
			Select Case e.Button.Key
				Case "FindDwgName"
					OpenFileDialogue(ChpDwgName.Text)
				Case "OpenDwgName"
					If File.Exists(ChpDwgName.Text) Then
						Process.Start(ChpDwgName.Text)
					Else
						MessageBox.Show("Le Fichier >" & ChpDwgName.Text & "> n'existe pas !." & vbCrLf &
										"Veuillez contrôler la source du Fichier.",
										"Ouvrir un dessin",
										MessageBoxButtons.OK,
										MessageBoxIcon.Error)
					End If
			End Select

		Catch ex As Exception
			MessageBox.Show(ex.Message,
							"ChpDwgName_EditorButtonClick",
							MessageBoxButtons.OK,
							MessageBoxIcon.Error)
		End Try

	End Sub

	''' <summary>
	''' The starting folder is chosen in order: the folder of the current field text if that folder
	''' exists, else the DefDwgFolderPath registry value (defaulting to My Documents) if it exists,
	''' else My Documents. For example, text "C:\Plans\a.dwg" with C:\Plans present starts the
	''' dialog in C:\Plans.
	''' </summary>
	Private Sub OpenFileDialogue(ByVal FindFile As String)

		Dim DwgPath As String

		Dim DefPath As String = CsRegistre.GetRegSZ(RegRootKey.HKeyCurrentUser,
													REG_SECTION_MATERIEL,
													"DefDwgFolderPath",
													Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments),
													False)

		' The IndexOfAny test runs first, so Path.GetDirectoryName is never called on text
		' containing invalid path characters.
		If Not String.IsNullOrEmpty(FindFile) AndAlso FindFile.IndexOfAny(Path.GetInvalidPathChars()) < 0 AndAlso Directory.Exists(Path.GetDirectoryName(FindFile)) Then
			DwgPath = Path.GetDirectoryName(FindFile)
		Else
			If Directory.Exists(DefPath) Then
				DwgPath = DefPath
			Else
				DwgPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
			End If
		End If

		Dim FichierInfo As String

		Dim fichierOpen As New OpenFileDialog()

		' Initialise la boite de dialogue.
		FichierInfo = "dwg files (*.dwg)|*.dwg|All files (*.*)|*.*"

		' Affiche la boite de dialogue et démarre la sélection d'un source.
		With fichierOpen
			.InitialDirectory = DwgPath
			.Filter = FichierInfo
			.FilterIndex = 1
			' RestoreDirectory puts the process's current directory back after the dialog closes.
			.RestoreDirectory = True

			' On OK, the chosen file's folder is written back to DefDwgFolderPath, so the next
			' browse with an empty field starts there.
			If .ShowDialog() = DialogResult.OK Then
				ChpDwgName.Value = .FileName
				MelviBex.CsRegistre.SetRegSZ(RegRootKey.HKeyCurrentUser,
											REG_SECTION_MATERIEL,
											"DefDwgFolderPath",
											Path.GetDirectoryName(.FileName),
											False)
			End If
		End With

	End Sub

	''' <summary>
	''' On a right click, all context fields are cleared first and then only a row under the pointer
	''' is recorded. Clicking a header or empty space leaves m_RowContext Nothing, which makes the
	''' Opening handler cancel the menu.
	''' </summary>
	Private Sub GridCatalogue_MouseDown(ByVal sender As Object,
										ByVal e As System.Windows.Forms.MouseEventArgs) _
					Handles GridCatalogue.MouseDown

		Dim Location As Point
		Dim element As UIElement
		Dim lItem As UltraGridRow
		Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, UltraGrid)

		If e.Button = Windows.Forms.MouseButtons.Right Then
			NullifyAllContextObjects()
			Location = New Point(e.X, e.Y)
			element = Grid.DisplayLayout.UIElement.ElementFromPoint(Location)
			If element IsNot Nothing Then
				lItem = CType(element.GetContext(GetType(UltraGridRow)), UltraGridRow)
				If lItem IsNot Nothing Then
					m_RowContext = lItem
				End If
			End If
		End If

	End Sub

	''' <summary>
	''' The menu opens only when a row was right-clicked and the grid has both rows and a selection.
	''' The add row and the template add row never get a menu. Setup is then chosen by the source
	''' grid's name.
	''' </summary>
	Private Sub MnuStripGridCatalogue_Opening(ByVal sender As Object,
											  ByVal e As System.ComponentModel.CancelEventArgs) _
											  Handles MnuStripGridCatalogue.Opening

		Dim sMenu As ContextMenuStrip = CType(sender, ContextMenuStrip)
		Dim Grid As UltraGrid = CType(sMenu.SourceControl, UltraGrid)
		Dim CollRowSel As SelectedRowsCollection

		If (m_RowContext Is Nothing) Or (Grid.Rows.Count = 0) Or (Grid.Selected.Rows.Count = 0) Then
			e.Cancel = True
			Exit Sub
		End If

		If m_RowContext.IsTemplateAddRow Or m_RowContext.IsAddRow Then
			e.Cancel = True
			Exit Sub
		End If

		CollRowSel = Grid.Selected.Rows

		Select Case Grid.Name
			Case "GridAcReference", "GridMateriel", "GridPrefabrication", "GridDebitage"
				InitCtxGridCommun(sMenu, CollRowSel)

			Case "GridObjets"
				InitCtxGridObjets(sMenu, CollRowSel)

			Case "GridCatalogue"
				InitCtxGridCatalogue(sMenu, CollRowSel)
		End Select

	End Sub

	''' <summary>
	''' Items are configured only when the menu passed in is named MnuStripCommun; for any other
	''' menu only the status text changes. The add items are enabled only while catalogue rows are
	''' selected. Example: 3 selected rows give the status "Ajouter 3 Article(s)".
	''' </summary>
	Private Sub InitCtxGridCatalogue(ByVal CtxMenu As System.Windows.Forms.ContextMenuStrip,
							   ByVal CollRowSel As Infragistics.Win.UltraWinGrid.SelectedRowsCollection)

		Select Case CtxMenu.Name
			Case "MnuStripCommun"


				' The catalogue menu's "Actualise" item is named ToolStripMenuItem1.
				With CtxMenu.Items("ToolStripMenuItem1")
					.Text = "Actualise"
					.Visible = False
					.Enabled = True
				End With

				With CtxMenu.Items("CtxAddReference")
					.Text = "Ajouter Références"
					.Visible = False
					.Enabled = (GridCatalogue.Selected.Rows.Count > 0)
				End With

				With CtxMenu.Items("CtxAddMateriel")
					.Text = "Ajouter Materiel"
					.Visible = True
					.Enabled = (GridCatalogue.Selected.Rows.Count > 0)
				End With

				With CtxMenu.Items("CtxAddPrefabrication")
					.Text = "Ajouter Préfabrication"
					.Visible = True
					.Enabled = (GridCatalogue.Selected.Rows.Count > 0)
				End With
		End Select


		If GridCatalogue.Selected.Rows.Count > 0 Then
			StatusBar.Panels("Status").Text = "Ajouter " & GridCatalogue.Selected.Rows.Count.ToString & " Article(s)"
		End If

	End Sub

	''' <summary>
	''' Routes each catalogue menu item, by name, to the matching AddNewArticles routine.
	''' </summary>
	Private Sub MnuStripGridCatalogue_Click(ByVal sender As Object,
											ByVal e As System.EventArgs) _
											Handles CtxAddMateriel.Click,
											CtxAddPrefabrication.Click,
											CtxAddReference.Click

		Dim MnuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
		Dim sMenu As ContextMenuStrip = CType(MnuItem.Owner, ContextMenuStrip)
		Dim Grid As UltraGrid = CType(sMenu.SourceControl, UltraGrid)

		Select Case MnuItem.Name
			Case "CtxActualise"
				GridCatalogue.Refresh()

			Case "CtxAddMateriel"
				AddNewArticlesMateriel()

			Case "CtxAddPrefabrication"
				AddNewArticlesPrefabrication()

			Case "CtxAddReference"
				AddNewArticlesReference()

		End Select

	End Sub

	''' <summary>
	''' Same row capture as the catalogue handler, shared by the five other grids that use
	''' MnuStripCommun.
	''' </summary>
	Private Sub Grid_MouseDown(ByVal sender As Object,
							   ByVal e As System.Windows.Forms.MouseEventArgs) _
							   Handles GridAcReference.MouseDown,
									   GridMateriel.MouseDown,
									   GridPrefabrication.MouseDown,
									   GridDebitage.MouseDown,
									   GridObjets.MouseDown

		Dim Location As Point
		Dim element As UIElement
		Dim lItem As UltraGridRow
		Dim Grid As UltraGrid = CType(sender, UltraGrid)

		If e.Button = MouseButtons.Right Then
			NullifyAllContextObjects()
			Location = New Point(e.X, e.Y)
			element = Grid.DisplayLayout.UIElement.ElementFromPoint(Location)
			If element IsNot Nothing Then
				lItem = CType(element.GetContext(GetType(UltraGridRow)), UltraGridRow)
				If lItem IsNot Nothing Then
					m_RowContext = lItem
				End If
			End If
		End If

	End Sub

	''' <summary>
	''' Clearing every context field on each right click keeps a row from an earlier click from
	''' being reused by the next menu.
	''' </summary>
	Private Sub NullifyAllContextObjects()
		m_BandContext = Nothing
		m_CellContext = Nothing
		m_ColumnContext = Nothing
		m_ColumnHeaderContext = Nothing
		m_RowContext = Nothing

	End Sub

	''' <summary>
	''' A source control that is not an UltraGrid cancels the menu. The checks after that match the
	''' catalogue Opening handler.
	''' </summary>
	Private Sub ContextMenuStrip_Opening(ByVal sender As Object,
										 ByVal e As System.ComponentModel.CancelEventArgs) _
												Handles MnuStripCommun.Opening

		Dim sMenu As ContextMenuStrip = CType(sender, ContextMenuStrip)
		Dim CollRowSel As SelectedRowsCollection

		If TypeOf sMenu.SourceControl Is UltraGrid Then
			Dim Grid As UltraGrid = CType(sMenu.SourceControl, UltraGrid)

			If (m_RowContext Is Nothing) Or (Grid.Rows.Count = 0) Or (Grid.Selected.Rows.Count = 0) Then
				e.Cancel = True
				Exit Sub
			End If

			If (m_RowContext.IsTemplateAddRow Or m_RowContext.IsAddRow) Then
				e.Cancel = True
				Exit Sub
			End If

			CollRowSel = Grid.Selected.Rows

			Select Case Grid.Name
				Case "GridAcReference", "GridMateriel", "GridPrefabrication", "GridDebitage"
					InitCtxGridCommun(sMenu, CollRowSel)

				Case "GridObjets"
					InitCtxGridObjets(sMenu, CollRowSel)
			End Select

		Else
			e.Cancel = True
		End If

	End Sub

	''' <summary>
	''' Sets up the shared menu for the four article grids. "Définir ce Tarif" is enabled only for
	''' exactly one selected row, because a single tariff value is taken from it. Majoration needs
	''' at least one selected row.
	''' </summary>
	Private Sub InitCtxGridCommun(ByVal CtxMenu As System.Windows.Forms.ContextMenuStrip,
							   ByVal CollRowSel As Infragistics.Win.UltraWinGrid.SelectedRowsCollection)

		'Initialisation du Menu
		'Initialize the Menu

		Select Case CtxMenu.Name
			Case "MnuStripCommun"
				'CtxActualise
				With CtxMenu.Items("CtxActualise")
					.Text = "Actualise"
					.Visible = False
					.Enabled = True
				End With

				'CtxSep0
				CtxMenu.Items("CtxSep0").Visible = False

				'CtxNewRef
				With CtxMenu.Items("CtxNewRef")
					.Text = "Nouveau"
					.Visible = False
					.Enabled = True
				End With

				'CtxDelRef
				With CtxMenu.Items("CtxDelRef")
					.Text = "Supprimer"
					.Visible = True
					.Enabled = True
				End With

				'CtxSep1
				CtxMenu.Items("CtxSep1").Visible = True

				'CtxDefTarif
				With CtxMenu.Items("CtxDefTarif")
					.Text = "Définir ce Tarif par défault"
					.Visible = True
					If CollRowSel.Count = 1 Then
						.Enabled = True
					Else
						.Enabled = False
					End If
				End With

				'CtxSep2
				CtxMenu.Items("CtxSep2").Visible = True

				'CtxSelNone
				With CtxMenu.Items("CtxSelNone")
					.Text = "Aucune Sélection"
					.Visible = True
					.Enabled = True
				End With

				'CtxSelAll
				With CtxMenu.Items("CtxSelAll")
					.Text = "Sélectionner Tout"
					.Visible = True
					.Enabled = True
				End With

				'CtxSetFacteur
				With CtxMenu.Items("CtxSetFacteur")
					.Text = "Appliquer une Majoration"
					.Visible = True
					.Enabled = (CollRowSel.Count > 0)
				End With

		End Select

	End Sub

	''' <summary>
	''' For GridObjets, Actualise and its separator are shown, while the tariff item and its
	''' separator are hidden. CtxSetFacteur is not configured here.
	''' </summary>
	Private Sub InitCtxGridObjets(ByVal CtxMenu As System.Windows.Forms.ContextMenuStrip,
							   ByVal CollRowSel As Infragistics.Win.UltraWinGrid.SelectedRowsCollection)

		'Initialisation du Menu
		'Initialize the Menu

		Select Case CtxMenu.Name
			Case "MnuStripCommun"

				'CtxActualise
				With CtxMenu.Items("CtxActualise")
					.Text = "Actualise"
					.Visible = True
					.Enabled = True
				End With

				'CtxSep0
				CtxMenu.Items("CtxSep0").Visible = True

				'CtxNewRef
				With CtxMenu.Items("CtxNewRef")
					.Text = "Nouveau"
					.Visible = False
					.Enabled = True
				End With

				'CtxDelRef
				With CtxMenu.Items("CtxDelRef")
					.Text = "Supprimer"
					.Visible = True
					.Enabled = True
				End With

				'CtxSep1
				CtxMenu.Items("CtxSep1").Visible = False

				'CtxDefTarif
				CtxMenu.Items("CtxDefTarif").Visible = False

				'CtxSep2
				CtxMenu.Items("CtxSep2").Visible = True

				'CtxSelNone
				With CtxMenu.Items("CtxSelNone")
					.Text = "Aucune Sélection"
					.Visible = True
					.Enabled = True
				End With

				'CtxSelAll
				With CtxMenu.Items("CtxSelAll")
					.Text = "Sélectionner Tout"
					.Visible = True
					.Enabled = True
				End With
		End Select

	End Sub

	''' <summary>
	''' Handles every shared-menu item. The target grid is recovered from the item's owning menu and
	''' its SourceControl.
	''' </summary>
	Private Sub ContextMenuStrip_Click(ByVal sender As Object,
									   ByVal e As System.EventArgs) _
									   Handles CtxActualise.Click,
												CtxDelRef.Click,
												CtxDefTarif.Click,
												CtxSelNone.Click,
												CtxSelAll.Click,
												CtxSetFacteur.Click

		Dim MnuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
		Dim sMenu As ContextMenuStrip = CType(MnuItem.Owner, ContextMenuStrip)
		Dim Grid As UltraGrid = CType(sMenu.SourceControl, UltraGrid)
		Dim Cell As UltraGridCell
		Dim Row As UltraGridRow
		Dim RowEnumerate As RowEnumerator

		Select Case MnuItem.Name
			Case "CtxActualise"
				Select Case Grid.Name
					Case "GridAcReference", "GridMateriel", "GridPrefabrication", "GridDebitage"
						' RefreshSort(False) re-applies the current sort order without regrouping
						' rows.
						Grid.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)
					Case "GridObjets"
						Grid.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)
				End Select

			Case "CtxNewRef"
				Grid.DisplayLayout.Bands(0).AddNew()

			Case "CtxDelRef"
					' Deletion needs at least two rows in the grid, so the menu never deletes when
					' a single row is listed.
					If Grid.Rows.Count > 1 Then
						CollRowSel = Grid.Selected.Rows
						If CollRowSel.Count > 0 Then
							Grid.DeleteSelectedRows()
						End If
					End If

			Case "CtxDefTarif"
				If Grid.Rows.Count > 0 Then
					CollRowSel = Grid.Selected.Rows
					'is selection ?
					If CollRowSel.Count = 1 Then
						' The tariff of the one selected row becomes m_DefTarif and the column's
						' DefaultCellValue, so rows added later start with it before SetDefTarif
						' runs.
						m_DefTarif = CollRowSel(0).Cells("Tarif").Value.ToString
						With Grid.DisplayLayout.Bands(0)
							'Sets current value
							.Columns("Tarif").DefaultCellValue = m_DefTarif
						End With
						SetDefTarif()
					End If
				End If

			Case "CtxSetFacteur"
				' The dialog opens with the previous factor and keeps the accepted one for the
				' next time. Only GridMateriel and GridPrefabrication rows change, but UpdateData
				' and DataChanged run for any grid once OK is pressed.
				With ObjCFDlgFmMateriel
					.Facteur = m_Facteur
					.ShowDialog()
					If .DialogResult = DialogResult.OK Then
						m_Facteur = .Facteur
						Select Case Grid.Name
							Case "GridMateriel"
								If Grid.Selected.Rows.Count > 0 Then
									RowEnumerate = Grid.Selected.Rows.GetEnumerator
									Do While RowEnumerate.MoveNext = True
										Row = RowEnumerate.Current
										' With CkFmMateriel checked, MQte is derived from Qte,
										' which stays untouched, so a repeat does not compound.
										' Example: Qte 10 and factor 0.15 give MQte 11.5 and
										' Majoration 15. Unchecked, Qte itself grows, so applying
										' it twice compounds.
										If CkFmMateriel.Checked Then
											Dim Qte As Double = Row.Cells("Qte").Value
											Dim MQte As Double = Row.Cells("MQte").Value
											MQte = Qte + (Qte * m_Facteur)
											Row.Cells("Majoration").Value = m_Facteur * 100
											' Math.Round with two digits uses the default
											' midpoint-to-even rounding.
											Row.Cells("MQte").Value = Math.Round(MQte, 2)
										Else
											Dim Qte As Double = Row.Cells("Qte").Value
											Qte = Qte + (Qte * m_Facteur)
											Row.Cells("Qte").Value = Math.Round(Qte, 2)
										End If

									Loop
								End If

							Case "GridPrefabrication"
								If Grid.Selected.Rows.Count > 0 Then
									RowEnumerate = Grid.Selected.Rows.GetEnumerator
									Do While RowEnumerate.MoveNext = True
										Row = RowEnumerate.Current

										' In the prefabrication grid the checked box grows MQte
										' from its own current value, so repeats compound, and no
										' Majoration cell is written.
										If CkFmPrefabrication.Checked Then
											Dim MQte As Double = Row.Cells("MQte").Value
											MQte = MQte + (MQte * m_Facteur)
											Row.Cells("MQte").Value = Math.Round(MQte, 2)
										Else
											Dim Qte As Double = Row.Cells("Qte").Value
											Qte = Qte + (Qte * m_Facteur)
											Row.Cells("Qte").Value = Math.Round(Qte, 2)

										End If
									Loop
								End If

							Case Else

						End Select
						Grid.UpdateData()
						DataChanged = True
					End If
				End With

			Case "CtxSelNone"
				Grid.Selected.Rows.Clear()

			Case "CtxSelAll"
				' Adds every row of the grid's top-level collection to the selection.
				Grid.Selected.Rows.AddRange(Grid.Rows.All)

			Case Else

		End Select

	End Sub

	''' <summary>
	''' Saves the current status text in StatusBar.Tag before showing the new text. Refresh repaints
	''' at once, so the message appears before any long work that follows.
	''' </summary>
	Private Sub SetStatusBarText(ByVal Text As String)

		StatusBar.Tag = StatusBar.Panels("Status").Text
		StatusBar.Panels("Status").Text = Text
		StatusBar.Refresh()

	End Sub

	''' <summary>
	''' Needs a prior SetStatusBarText call to fill the Tag. Two Set calls without a restore in
	''' between keep only the first temporary text.
	''' </summary>
	Private Sub RestoreSetStatusBarText()

		StatusBar.Panels("Status").Text = StatusBar.Tag.ToString
		StatusBar.Refresh()

	End Sub

#End Region

End Class
