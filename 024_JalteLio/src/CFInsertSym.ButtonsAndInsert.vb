' Handles the view, action and filter controls of the symbol-insertion form, and builds the
' argument object that the BtnInsert event carries. Most handlers change a filter field, the
' reference mode or the current view, then call DwgFilesList to reload the file grid. The insert
' and open buttons go through Insert, which gathers the selected grid paths and the current file
' fields. It then lets GetOptInsert and GetSymInfos fill insertion options and article data from
' Ds_Pinsert before raising the event. Option Compare Text makes every = comparison and Select
' Case on strings in this file case-insensitive.
Option Compare Text

Imports System.IO
Imports System.ComponentModel

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinListView
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinEditors

Imports MelviBex
Imports MelviBex.CsTypeDef
Imports MelviBex.CsConstantes
Imports MelviBex.CsFileFolder
Imports MelviBex.CsAutoCAD
Imports MelviBex.LogFile
Imports TelreNex
Imports TelreNex.CsDatasOleDb
Imports TelreNex.DsPinsert

Imports ObnoTia.CsCatalogueTV4

Partial Public Class CFInsertSym
	Inherits Form

	''' <summary>
	''' Shared by the four view buttons. The Tag value is only compared with the current view inside
	''' BtnVue; the view that gets stored comes from the button name.
	''' </summary>
	Private Sub BtnVue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnVT.Click, BtnVA.Click, BtnVC.Click, BtnVD.Click
		Dim HldBtn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
		Dim HldVue As TypeView = CType(CInt(HldBtn.Tag), TypeView)
		Call BtnVue(HldBtn.Name, HldVue)
		' The grid is reloaded after a view change, keeping the current reference mode.
		Call DwgFilesList(m_GetRef, False, FilterFile.AllRef)
	End Sub
	''' <summary>
	''' Replays the stored view onto the buttons. The second argument always differs from m_CurVue,
	''' so BtnVue's guard passes and styling is reapplied. For example, m_CurVue = Side calls
	''' BtnVue("BtnVC", All): All &lt;&gt; Side, so all buttons are reset, BtnVC is highlighted and
	''' m_CurVue is set back to Side.
	''' </summary>
	Private Sub SetVue()
		Select Case m_CurVue
			Case TypeView.All : Call BtnVue("BtnVT", TypeView.Side)
			Case TypeView.Side : Call BtnVue("BtnVC", TypeView.All)
			Case TypeView.Top : Call BtnVue("BtnVD", TypeView.All)
			Case TypeView.Front : Call BtnVue("BtnVA", TypeView.All)
		End Select
	End Sub
	''' <summary>
	''' When HldVue differs from m_CurVue, all four buttons get their plain images (entries 1, 3, 5,
	''' 7 of ImglVues). The named button then takes its hot-track appearance, and m_CurVue and the
	''' caption are set from the name. An unmatched name leaves every button plain, the caption
	''' empty and m_CurVue unchanged.
	''' </summary>
	Private Sub BtnVue(BtnName As String, HldVue As TypeView)
		Dim KeyRegLastViews As String
		If m_CurVue <> HldVue Then
			With BtnVA
				.Appearance.Image = ImglVues.Images(1)
				.Appearance.BackColor = Color.Empty
			End With
			With BtnVC
				.Appearance.Image = ImglVues.Images(3)
				.Appearance.BackColor = Color.Empty
			End With
			With BtnVD
				.Appearance.Image = ImglVues.Images(5)
				.Appearance.BackColor = Color.Empty
			End With
			With BtnVT
				.Appearance.Image = ImglVues.Images(7)
				.Appearance.BackColor = Color.Empty
			End With
			ImgThumbail.Text = ""
			Select Case BtnName
				Case "BtnVA"
					m_CurVue = TypeView.Front
					With BtnVA
						.Appearance.Image = .HotTrackAppearance.Image
						.Appearance.BackColor = .HotTrackAppearance.BackColor
					End With
					ImgThumbail.Text = "Vue Avant"
				Case "BtnVC"
					m_CurVue = TypeView.Side
					With BtnVC
						.Appearance.Image = .HotTrackAppearance.Image
						.Appearance.BackColor = .HotTrackAppearance.BackColor
					End With
					ImgThumbail.Text = "Vue de côté"
				Case "BtnVD"
					m_CurVue = TypeView.Top
					With BtnVD
						.Appearance.Image = .HotTrackAppearance.Image
						.Appearance.BackColor = .HotTrackAppearance.BackColor
					End With
					ImgThumbail.Text = "Vue de dessus"
				Case "BtnVT"
					m_CurVue = TypeView.All
					With BtnVT
						.Appearance.Image = .HotTrackAppearance.Image
						.Appearance.BackColor = .HotTrackAppearance.BackColor
					End With
					ImgThumbail.Text = "Toutes les vues"
			End Select
		End If
		' The registry write runs even when the view did not change. The key includes the CFC,
		' materiel, type and symbol-type values, so each such combination keeps its own last view.
		KeyRegLastViews = "SSINSERT\" & m_CurCFC
		Call CsRegistre.SetRegDWORD(RegRootKey.CURRENT_USER, KeyRegLastViews & "\" & m_CurMateriel & "\" & m_CurType & "\" & m_CurTypeSymbole, "LastView", CInt(m_CurVue), False)
	End Sub
	''' <summary>
	''' One handler for all action buttons, dispatched on control name. SetRegValues runs before
	''' every action.
	''' </summary>
	Private Sub Btn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOpenDwg.Click, BtnSouder.Click, BtnClose.Click, BtnInsertSym.Click, BtnRazFiltre.Click, BtnAdvanceFiltre.Click, BtnActualise.Click
		Dim HldFrmFiltre As CFFiltre
		Call SetRegValues()
		Dim Btn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
		Select Case Btn.Name
			Case "BtnOpenDwg"
				' Passing an empty name makes Insert set OpenDwg to True. In FormLoad mode, the
				' first selected row's FullFolderPath is also handed to the shell to open.
				Call Insert("")
				Select Case m_FormShowMode
					Case frmShowMode.FormLoad
						If GridFiles.Rows.Count > 0 Then
							Dim HldSelRows As SelectedRowsCollection = GridFiles.Selected.Rows
							If HldSelRows.Count > 0 Then
								Process.Start(HldSelRows(0).Cells("FullFolderPath").Text)
							End If
						End If
					Case frmShowMode.NodeSelect
						' In NodeSelect mode, the form hides when m_ShowMode is Process; otherwise
						' focus returns to the window held in m_HandleDoc.
						If m_ShowMode = frmShowMode.Process Then Me.Hide() Else SetFocus(m_HandleDoc)
				End Select

			Case "BtnActualise"
				Call DwgFilesList(m_GetRef, False, FilterFile.AllRef)
			' Both names reach Insert unchanged, which makes OpenDwg False for them.
			Case "BtnInsertSym", "BtnSouder"
				Select Case m_FormShowMode
					Case frmShowMode.FormLoad
						Insert(Btn.Name)
					Case frmShowMode.NodeSelect
						Call Insert(Btn.Name)
						If m_ShowMode = frmShowMode.Process Then Me.Hide() Else SetFocus(m_HandleDoc)
				End Select
			' NodeSelect mode hides rather than closes, so the same form instance can be shown
			' again.
			Case "BtnClose"
				Select Case m_FormShowMode
					Case frmShowMode.FormLoad
						Me.Close()
					Case frmShowMode.NodeSelect
						Me.Hide()
						SetFocus(m_HandleDoc)
				End Select

			Case "BtnRazFiltre"
				' "*" is the match-all value for each filter field. Passing True lists in
				' reference mode whatever OptGetRef says.
				ChpFiltre1.Text = "*"
				ChpFiltre2.Text = "*"
				ChpFiltre3.Text = "*"
				Call DwgFilesList(True, False, FilterFile.AllRef)

			Case "BtnAdvanceFiltre"
				HldFrmFiltre = New CFFiltre
				Dim HldLastFilters As New ArrayList
				HldLastFilters = CsRegistre.GetRegRecent(REG_SECTION_APPLICATION)
				' The dialog opens pre-filled with the three current filter texts, and is modal in
				' both show modes.
				With HldFrmFiltre
					.Filtre1 = ChpFiltre1.Text
					.Filtre2 = ChpFiltre2.Text
					.Filtre3 = ChpFiltre3.Text
					Select Case m_FormShowMode
						Case frmShowMode.FormLoad
							Call .ShowDialog()
						Case frmShowMode.NodeSelect
							Call .ShowDialog()
					End Select

					' Only OK changes anything; every other result leaves the filters and the list
					' as they were.
					Select Case .DialogResult
						Case DialogResult.Abort
						Case DialogResult.Cancel
						Case DialogResult.OK
							ChpFiltre1.Text = .Filtre1
							ChpFiltre2.Text = .Filtre2
							ChpFiltre3.Text = .Filtre3
							m_FiltreFile = .FiltreFile
							' The pattern always ends in ".dwg". For example, "" gives "*.dwg",
							' "ABC*" gives "ABC*.dwg", and "ABC" gives "ABC*.dwg".
							If m_FiltreFile = "" Then
								m_FiltreFile = "*.dwg"
							ElseIf m_FiltreFile.EndsWith("*") Then
								m_FiltreFile &= ".dwg"
							Else
								m_FiltreFile &= "*.dwg"
							End If
							m_StartPath = .StartPath
							' On OK the filter dialog is disposed before the list is reloaded.
							.Dispose()
							Application.DoEvents()
							' The start path and file pattern are stored before this reload, which
							' is the only call here passing True as the second argument.
							DwgFilesList(True, True, FilterFile.AllRef)
						Case DialogResult.No
						Case DialogResult.Retry
						Case DialogResult.Yes
					End Select
				End With
				HldFrmFiltre.Dispose()
		End Select
	End Sub

	''' <summary>
	''' Folder browses from m_BiblioPath and, on OK only, shows the path normalized by
	''' FormatBiblioFolderPath and reloads the list. Explorer opens m_FilePath only when that
	''' directory exists.
	''' </summary>
	Private Sub ChpDirMateriel_EditorButtonClick(sender As Object, e As EditorButtonEventArgs) Handles ChpDirMateriel.EditorButtonClick
		Select Case e.Button.Key
			Case "Folder"
				Dim FBD As FolderBrowserDialog = FolderBrowserDialog
				FBD.Description = "Recherche de Dossier SELREVEL"
				FBD.SelectedPath = m_BiblioPath
				Dim HldReply As DialogResult = FBD.ShowDialog
				If HldReply = DialogResult.OK Then
					ChpDirMateriel.Text = CsFileFolder.FormatBiblioFolderPath(FBD.SelectedPath)
					Call DwgFilesList(m_GetRef, False, FilterFile.AllRef)
				End If
				FBD = Nothing
			Case "Explorer"
				If Directory.Exists(m_FilePath) Then
					Process.Start("Explorer.exe", m_FilePath)
				End If
		End Select
	End Sub
	''' <summary>
	''' m_GetRef follows the option box and is the mode passed to most reloads in this file.
	''' </summary>
	Private Sub OptGetRef_CheckedChanged(sender As Object, e As EventArgs) Handles OptGetRef.CheckedChanged
		m_GetRef = OptGetRef.Checked
		Call DwgFilesList(m_GetRef, False, FilterFile.AllRef)
	End Sub
	''' <summary>
	''' In reference mode, the selected designation text goes into the first filter that is empty or
	''' "*", and otherwise overwrites the third. For example, filter1 "VALVE", filter2 "*" and
	''' selection "DN50" set filter2 to "DN50". With nothing selected, filter1 is only set to "*" if
	''' empty. Outside reference mode, filter1 resets to "*" without a reload.
	''' </summary>
	Private Sub LblDésignation_EditorButtonClick(ByVal sender As Object, ByVal e As EditorButtonEventArgs) Handles LblDésignation.EditorButtonClick
		If m_GetRef Then
			If LblDésignation.SelectedText = "" Then
				If ChpFiltre1.Text = "" Then
					ChpFiltre1.Text = "*"
				End If

			ElseIf ChpFiltre1.Text = "" Or ChpFiltre1.Text = "*" Then
				ChpFiltre1.Text = LblDésignation.SelectedText

			ElseIf ChpFiltre2.Text = "" Or ChpFiltre2.Text = "*" Then
				ChpFiltre2.Text = LblDésignation.SelectedText

			Else
				ChpFiltre3.Text = LblDésignation.SelectedText

			End If
			Call DwgFilesList(True, False, FilterFile.AllRef)

		Else
			ChpFiltre1.Text = "*"

		End If
	End Sub
	''' <summary>
	''' Each filter's editor button resets only its own field to "*" and then reloads in reference
	''' mode.
	''' </summary>
	Private Sub ChpFiltre_EditorButtonClick(ByVal sender As Object, ByVal e As EditorButtonEventArgs) Handles ChpFiltre1.EditorButtonClick, ChpFiltre2.EditorButtonClick, ChpFiltre3.EditorButtonClick
		Dim ChpFiltre As Infragistics.Win.UltraWinEditors.UltraTextEditor = sender
		Select Case ChpFiltre.Name
			Case "ChpFiltre1"
				ChpFiltre1.Text = "*"
			Case "ChpFiltre2"
				ChpFiltre2.Text = "*"
			Case "ChpFiltre3"
				ChpFiltre3.Text = "*"
		End Select
		Call DwgFilesList(True, False, FilterFile.AllRef)
	End Sub

	Private Sub BtnReference_Click(sender As Object, e As EventArgs) Handles BtnReference.Click
		Call OpenReferenceArticle()
	End Sub
	''' <summary>
	''' The catalogue server is created on first use but refreshed on every call, and its tarif,
	''' connection and catalogue list are copied to the form fields. The article form is built once
	''' with both datasets; later calls only push Ds_Pinsert again through SetDatas. FilterRow and
	''' FormShowMode are set on every call.
	''' </summary>
	Private Sub OpenReferenceArticle(Optional ByVal Filter As Boolean = False)

		If ObjCatalogueServer Is Nothing Then ObjCatalogueServer = New CsCatalogueOleDbServer(False, True)
		If ObjCatalogueServer IsNot Nothing Then
			With ObjCatalogueServer
				m_Tarif = .Tarif
				.FillDatas(True, False)
				CnCatalogue = .Connection
				m_TblListCatalogue = .TblListCatalogue
			End With
		End If

		If ObjCFRefArticles Is Nothing Then
			ObjCFRefArticles = New CFRefArticles
			With ObjCFRefArticles
				.DataSet_Datas = Ds_Pinsert
				.DataSet_Catalogue = ObjCatalogueServer.DataSetCatalogue
				.FilterRow = Filter
				.FormShowMode = m_FormShowMode
			End With
		Else
			ObjCFRefArticles.SetDatas(Ds_Pinsert)
		End If
		With ObjCFRefArticles
			.FilterRow = Filter
			.FormShowMode = m_FormShowMode
			.ShowDialog()
			' Abort drops the form so the next call builds a new one. OK reloads the grid to show
			' changed references.
			Select Case .DialogResult
				Case DialogResult.Abort : ObjCFRefArticles = Nothing
				Case DialogResult.OK : Call DwgFilesList(m_GetRef, False, FilterFile.AllRef)
			End Select
		End With
	End Sub
	''' <summary>
	''' The reference-article table from the dialog's change set is merged into Ds_Pinsert before
	''' UpdateDatas runs, so UpdateDatas sees the edited rows.
	''' </summary>
	Private Sub ObjCFRefArticles_DataUpdated(sender As Object, e As UpdateDataEndEventArgs) Handles ObjCFRefArticles.DataUpdated
		Dim HldDtb As pIns_Reference_ArticleDataTable
		HldDtb = e.DataSetChange.Tables("pIns_Reference_Article")
		Call Ds_Pinsert.pIns_Reference_Article.Merge(HldDtb)

		Call UpdateDatas()
		e = m_UpdateDataEndEvent
	End Sub

	''' <summary>
	''' Reloads the catalogue for the requested tarif name. Only a sender named CFRefArticles
	''' receives the new dataset and tarif; the other names do nothing. Nothing is updated when
	''' FillDatas returns False.
	''' </summary>
	Private Sub ObjCatalogue_LoadCatalogue(ByVal sender As Object, ByVal e As ObnoTia.LoadCatalogueEndEventArgs) Handles ObjCFRefArticles.LoadCatalogue
		Dim HldFrm As Form
		HldFrm = sender
		If ObjCatalogueServer.FillDatas(e.TarifName, False, False) Then
			Select Case HldFrm.Name
				Case "CFRefArticles"
					With ObjCFRefArticles
						.DataSet_Catalogue = ObjCatalogueServer.DataSetCatalogue
						.Tarif = ObjCatalogueServer.Tarif
					End With
				Case "CFCatalogue"
				Case "CFsMateriel"
				Case "CFAwCalibrage"
			End Select

		End If
	End Sub

	''' <summary>
	''' Skipped while DisabledEvents is set, so programmatic changes to the folder field do not
	''' trigger updates.
	''' </summary>
	Private Sub Chp_Validated(sender As Object, e As EventArgs) Handles ChpDirMateriel.Validated
		If Not DisabledEvents Then UpdateDatas()
	End Sub

	''' <summary>
	''' Nothing happens, and no event is raised, unless the grid has rows and at least one is
	''' selected. A new m_InsertArgs is built on each call.
	''' </summary>
	Private Sub Insert(ByVal BtnName As String)
		Dim HldSelRows As SelectedRowsCollection
		If GridFiles.Rows.Count > 0 Then
			HldSelRows = GridFiles.Selected.Rows
			If HldSelRows.Count > 0 Then
				Dim HldOpenDwg As Boolean
				' Any other name, including the empty one from BtnOpenDwg, means the drawing is
				' opened rather than inserted.
				If BtnName = "BtnInsertSym" Or BtnName = "BtnSouder" Then
					HldOpenDwg = False
				Else
					HldOpenDwg = True
				End If

				m_InsertArgs = New InsertEventArgs
				With m_InsertArgs
					.SelectedDwgFiles = GetSelectedRow(HldSelRows)

					.BtnName = BtnName
					.FileShortPath = m_FileShortPath
					.FilePath = m_FilePath
					.FileName = m_FileName
					.DynBlockName = m_DynBlockName
					.IsDynamic = m_IsDynamic
					.AsReference = m_AsReference
					.OpenDwg = HldOpenDwg
					.InsToLayer = CkInsToLayer.Checked
					.InsLayerName = ChpInsLayerName.Text
					' The checkbox picks between the alias name and the layer name as the item
					' kind.
					.InsItemUse = CType(IIf(CkInsItemUse.Checked, cTypeList.AliasName, cTypeList.LayerName), cTypeList)
					.InsItemName = CbInsItemName.Text
					.Vue = m_CurVue
					.RedefinirBloc = OptRedefinir.Checked

					' Order matters. GetOptInsert may replace the layer fields set above, and
					' GetSymInfos replaces AsReference with its own result from the article table.
					' Both look up the current file fields, not each selected row.
					Call GetOptInsert(.FileShortPath, .FileName, m_InsertArgs)
					Call GetSymInfos(.FileShortPath, .FileName, m_InsertArgs)
					.EnabledPosZ = m_EnabledPosZ
				End With
				RaiseEvent BtnInsert(Me, InsertArgs)
			End If
		End If
	End Sub
	''' <summary>
	''' Returns the FullFolderPath text of every selected row in enumeration order. An empty
	''' collection gives an empty list. On an exception, the message is shown and the paths
	''' collected so far are returned.
	''' </summary>
	Private Function GetSelectedRow(ByVal CollRowSel As SelectedRowsCollection) As List(Of String)
		Dim HldListFolderPath As New List(Of String)
		If CollRowSel.Count > 0 Then
			Try
				Dim RowToInsert As UltraGridRow
				Dim RowsEnumerator As RowEnumerator = CollRowSel.GetEnumerator
				Do While RowsEnumerator.MoveNext
					RowToInsert = RowsEnumerator.Current
					HldListFolderPath.Add(RowToInsert.Cells("FullFolderPath").Text)
				Loop

			Catch ex As Exception
				Call MessageBox.Show(ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If

		Return HldListFolderPath
	End Function
	Private Sub GetOptInsert(ByVal FolderPath As String, ByVal DwgName As String, ByRef e As InsertEventArgs)
		Dim SqlWhere As String
		Dim HldCurOptListInsertRow As pIns_Opt_ListInsertRow()
		Dim OptInsertRow As System.Data.DataRow = Nothing
		Dim OptFind As Boolean = False

		' Single quotes are doubled for the DataTable.Select expression; for example, a folder
		' O'Neil becomes O''Neil inside the filter.
		SqlWhere = "FolderPath='" & Replace(FolderPath, "'", "''") & "' And DwgName='" & Replace(DwgName, "'", "''") & "'"
		If Ds_Pinsert.pIns_Opt_ListInsert.Rows.Count > 0 Then
			' Only the first matching row is used.
			HldCurOptListInsertRow = Ds_Pinsert.pIns_Opt_ListInsert.Select(SqlWhere)
			If HldCurOptListInsertRow.Length > 0 Then
				m_CurOptListInsertRow = HldCurOptListInsertRow(0)
			End If
		End If
		If m_CurOptListInsertRow IsNot Nothing Then
			OptInsertRow = m_CurOptListInsertRow
			OptFind = True
		End If

		' Fallback order is the per-drawing row, then symbol type, then type, then materiel; the
		' first non-null row supplies every option.
		If Not OptFind Then
			If m_CurOptTypeSymboleRow IsNot Nothing Then
				OptInsertRow = m_CurOptTypeSymboleRow
				OptFind = True
			End If
		End If
		If Not OptFind Then
			If m_CurOptTypeRow IsNot Nothing Then
				OptInsertRow = m_CurOptTypeRow
				OptFind = True
			End If
		End If
		If Not OptFind Then
			If m_CurOptMaterielRow IsNot Nothing Then
				OptInsertRow = m_CurOptMaterielRow
				OptFind = True
			End If
		End If
		If OptFind Then
			' The stored layer target applies only when it is enabled and names an item. Otherwise
			' the checkbox and combo values set in Insert are kept. Its layer is the one inserted to
			' (InsLayerName held the text of the layer field, "- Calque courant -" when unchecked).
			If CBool(OptInsertRow("InsToLayer")) AndAlso OptInsertRow("InsItemName").ToString <> String.Empty Then
				e.InsItemName = OptInsertRow("InsItemName").ToString
				e.InsLayerName = e.InsItemName
				e.InsToLayer = CBool(OptInsertRow("InsToLayer"))
			End If
			' All other option columns are copied from the chosen row unconditionally.
			e.RotateSym = CBool(OptInsertRow("OptRotate"))
			e.MirrorSym = CBool(OptInsertRow("OptMirror"))
			e.MoveSym = CBool(OptInsertRow("OptMove"))
			e.MoveRefSym = CBool(OptInsertRow("OptMoveRef"))
			e.XRef = CDbl(OptInsertRow("XRef"))
			e.YRef = CDbl(OptInsertRow("YRef"))
			e.Explode = CBool(OptInsertRow("OptExplode"))
			e.OSMODE = CType(OptInsertRow("OSMODE"), Integer)
			e.POLARANG = CDbl(OptInsertRow("POLARANG"))
			e.AcOsmode = CBool(OptInsertRow("AcOsmode"))
			e.AcPTSmode = CBool(OptInsertRow("AcPTSmode"))
			e.AcPolarAng = CBool(OptInsertRow("AcPolarAng"))

		Else
			' Defaults apply when no level has an option row: rotate and mirror on, move off,
			' reference point at the origin, no explode, polar angle 45. The layer fields keep the
			' values set in Insert.
			e.RotateSym = True
			e.MirrorSym = True
			e.MoveSym = False
			e.MoveRefSym = False
			e.XRef = 0
			e.YRef = 0
			e.Explode = False
			e.OSMODE = 4133
			e.POLARANG = 45
			e.AcOsmode = False
			e.AcPTSmode = False
			e.AcPolarAng = True

		End If
	End Sub
	''' <summary>
	''' The principal article row (NoPrincipal = True) is searched for first by the path as given.
	''' If none is found, it is searched again with the path passed through AddDirSep, and
	''' FolderPath keeps that second form afterwards.
	''' </summary>
	Private Sub GetSymInfos(ByVal FolderPath As String, ByVal DwgName As String, ByRef e As InsertEventArgs)
		Dim SqlWhere As String
		Dim SymRefRows(), HldDwgRefRows() As System.Data.DataRow
		SqlWhere = "FolderPath='" & Replace(FolderPath, "'", "''") & "' And DwgName='" & Replace(DwgName, "'", "''") & "' And NoPrincipal = True"
		HldDwgRefRows = Ds_Pinsert.pIns_Reference_Article.Select(SqlWhere)
		Dim HldFolderPath As String = FolderPath
		If HldDwgRefRows.Length = 0 Then
			FolderPath = CsFileFolder.AddDirSep(FolderPath)
			SqlWhere = "FolderPath='" & Replace(FolderPath, "'", "''") & "' And DwgName='" & Replace(DwgName, "'", "''") & "' And NoPrincipal = True"
			HldDwgRefRows = Ds_Pinsert.pIns_Reference_Article.Select(SqlWhere)
		End If
		Dim HldRefItems As New MelviBex.ReferenceColl

		Try
			' All article rows are looked up with the possibly changed path. The original path is
			' retried only when the separator step actually changed it.
			SqlWhere = "FolderPath='" & Replace(FolderPath, "'", "''") & "' And DwgName='" & Replace(DwgName, "'", "''") & "'"
			SymRefRows = Ds_Pinsert.pIns_Reference_Article.Select(SqlWhere)
			If SymRefRows.Length = 0 AndAlso HldFolderPath <> FolderPath Then
				SqlWhere = "FolderPath='" & Replace(HldFolderPath, "'", "''") & "' And DwgName='" & Replace(DwgName, "'", "''") & "'"
				SymRefRows = Ds_Pinsert.pIns_Reference_Article.Select(SqlWhere)
			End If
			' Each matching row becomes one ReferenceItem. AsReference is True only when at least
			' one row exists, and False after any exception.
			If SymRefRows.Length > 0 Then
				Dim SymRefRow As pIns_Reference_ArticleRow
				For Each SymRefRow In SymRefRows
					Dim RefItem As New MelviBex.ReferenceItem
					RefItem.Tarif = SymRefRow.Tarif
					RefItem.NoArticle = SymRefRow.NoArticle
					RefItem.Désignation = SymRefRow.Désignation
					RefItem.Qte = SymRefRow.Qte
					RefItem.NoPrincipal = SymRefRow.NoPrincipal

					HldRefItems.Add(RefItem)
				Next
				e.InsReferences = HldRefItems
				e.AsReference = True
			Else
				e.AsReference = False
			End If

		Catch ex As Exception
			e.AsReference = False
		End Try

		' The information item is built from the current file fields plus the principal row when
		' found. Otherwise fixed placeholder article values are used and TexteEti stays unset. The
		' reference list is attached even when empty.
		Dim HldSymInfos As New MelviBex.InformationItem
		Try
			With HldSymInfos
				.AppName = ""
				.AppVersion = ""
				.AppModule = ""
				.AppMacro = ""
				.ObjectType = SS_PROP_OBJTYPE
				.FileShortPath = m_FileShortPath
				.FilePath = m_FilePath
				.FileName = m_FileName
				.BlockName = m_DynBlockName
				.IsDynamic = m_IsDynamic
				.AsReference = m_AsReference
				.Vue = m_CurVue
				If HldDwgRefRows.Length > 0 Then
					.Tarif = HldDwgRefRows(0).Item("Tarif").ToString
					.NoArticle = HldDwgRefRows(0).Item("NoArticle").ToString
					.Désignation = HldDwgRefRows(0).Item("Désignation").ToString
					.TexteEti = HldDwgRefRows(0).Item("TexteEti").ToString
					.Qte = CDbl(HldDwgRefRows(0).Item("Qte"))
				Else
					.Tarif = "SELREVEL"
					.NoArticle = "999.999"
					.Désignation = "Symbole SELREVEL"
					.Qte = 1
				End If
				.Reference = HldRefItems
			End With
			' AsInformations is True only when the whole block, including the Qte conversion,
			' completes without throwing.
			e.SymInformations = HldSymInfos
			e.AsInformations = True

		Catch ex As Exception
			e.AsInformations = False
		End Try

	End Sub
	''' <summary>
	''' Only additions are tracked; other list change types leave m_CurIndexMateriel unchanged.
	''' </summary>
	Private Sub BdsMateriel_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsMateriel.ListChanged
		'e.NewIndex: indice de la ligne ajoutée dans la table
		If e.ListChangedType = ListChangedType.ItemAdded Then
			m_CurIndexMateriel = e.NewIndex
		End If
	End Sub

End Class
