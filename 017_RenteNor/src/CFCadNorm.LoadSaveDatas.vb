' Moves CadNorm list data between the form's two typed datasets (Ds_DbCadNorm and Ds_DwgCadNorm),
' event subscribers and XML files. Load functions replace a dataset's contents by clearing it and
' merging a supplied DsAcCadNorm. Update and Xrecord functions pass changed rows out through
' events, then read UpdateError and the row counts back from the same UpdateDataEndEventArgs.
' Dialog handlers keep m_DataXmlFile, m_ImportePath and m_ImporteFile in step with their text
' boxes, and the BindingLed panel turns red while work runs. Option Compare Text makes the string
' = and Select Case tests here case-insensitive.
Option Compare Text

Imports System.IO
Imports TelreNex
Imports MelviBex
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.UltraWinGrid

Partial Public Class CFCadNorm
	Inherits System.Windows.Forms.Form

#Region "Declaration des Variables Locales"
#End Region
#Region "Interface de Class"
#End Region
#Region "Proprietes de Class"
#End Region

#Region "Gestion des Databases de CadNorm"
	''' <summary>
	''' Clear then Merge, so no earlier row survives. On success it returns True; on any exception
	''' it shows a message and falls through to the default False. The Finally block turns the LED
	''' lime and clears the status text in both outcomes.
	''' </summary>
	Private Function LoadDbDatas(ByVal DataSet As DsAcCadNorm) As Boolean
		Me.StatusBar.Panels.Item("BindingLed").Appearance.BackColor = Color.Red
		Me.StatusBar.Panels.Item("Status").Text = "Veuillez patienter, chargement des Listes Database de CadNorm..."
		' Repaints the status bar now, because the merge below blocks the UI thread and would
		' otherwise hide the red LED and message.
		Me.StatusBar.Refresh()
		Try
			Me.Ds_DbCadNorm.Clear()
			Me.Ds_DbCadNorm.Merge(DataSet)
			Me.BdsDbAlias.EndEdit()
			Me.BdsDbCategorie.EndEdit()
			Me.BdsDbGroupe.EndEdit()
			Me.BdsDbGroupeToAlias.EndEdit()
			' Merge copies the source row states, so rows arriving as Added would count as pending
			' changes. Accepting them lets the next UpdateDbDatas see only the user's later edits.
			Me.Ds_DbCadNorm.AcceptChanges()
			Return True
		Catch ex As Exception
				MessageBox.Show("Erreur lors du chargement des Listes Database de CadNorm !." & vbCrLf & ex.Message, "LoadDbDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			Me.StatusBar.Panels.Item("BindingLed").Appearance.BackColor = Color.Lime
			Me.StatusBar.Panels.Item("Status").Text = ""
		End Try
	End Function

	''' <summary>
	''' EndEdit runs first so grid edits still held in the binding sources reach the dataset before
	''' HasChanges is tested. With no changes, UpdateError stays False, so the function returns
	''' True, shows counts of 0 and clears DataDbChanged.
	''' </summary>
	Private Function UpdateDbDatas() As Boolean
		' Starts with no datasets, zero counts and no error. Only the DataUpdated handlers fill in
		' the counts and UpdateError.
		Dim EventArg As New UpdateDataEndEventArgs(Nothing, Nothing, 0, 0, 0, False)
		Me.BdsDbAlias.EndEdit()
		Me.BdsDbCategorie.EndEdit()
		Me.BdsDbGroupe.EndEdit()
		Me.BdsDbGroupeToAlias.EndEdit()
		Try
			With Me.StatusBar
				.Panels.Item("Updated").Text = String.Empty
				.Panels.Item("Deleted").Text = String.Empty
				.Panels.Item("Added").Text = String.Empty
				.Panels.Item("Status").Text = "Veuillez patienter, Enregistrements des listes CadNorm..."
				With .Panels.Item("ProgressBar").ProgressBarInfo
					.Value = 0
					.Minimum = 0
					.Maximum = 100
				End With
				.Refresh()
				Me.StatusBar.Panels.Item("BindingLed").Appearance.BackColor = Color.Red
			End With
			If Me.Ds_DbCadNorm.HasChanges Then
				' GetChanges holds only added, modified and deleted rows, so handlers save just
				' the delta.
				Dim myDsUpdate As DsAcCadNorm = Me.Ds_DbCadNorm.GetChanges
				If myDsUpdate IsNot Nothing Then
					' If any changed row carries a row error, the event is not raised and nothing
					' is accepted.
					If myDsUpdate.HasErrors Then
						MessageBox.Show("Erreur lors de l'enregistrement des listes CadNorm !.", "UpdateDbDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
						EventArg.UpdateError = True
					Else
						EventArg.DataSetChange = myDsUpdate
						EventArg.DataSet = Me.Ds_DbCadNorm
						' RaiseEvent runs the handlers synchronously, so their results are on
						' EventArg when it returns. AcceptChanges runs only on success, which
						' leaves failed rows pending for another try.
						RaiseEvent DataUpdated(Me, EventArg)
						If Not EventArg.UpdateError Then
							Me.StatusBar.Panels.Item("Status").Text = "Listes CadNorm enregistrée(s)..."
							Me.Ds_DbCadNorm.AcceptChanges()
						End If
					End If
				End If
			End If
		Catch ex As Exception
			MessageBox.Show("Erreur lors de l'enregistrement des listes CadNorm !." & vbCrLf & ex.Message, "UpdateDbDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
			EventArg.UpdateError = True
		End Try
		' On error the LED is left red and the earlier counts stay blank.
		If EventArg.UpdateError Then
			Me.StatusBar.Panels.Item("Status").Text = "Erreur lors de l'enregistrement des listes CadNorm !."
		Else
			With Me.StatusBar
				.Panels.Item("Updated").Text = EventArg.DatasModified.ToString
				.Panels.Item("Deleted").Text = EventArg.DatasDeleted.ToString
				.Panels.Item("Added").Text = EventArg.DatasAdded.ToString
			End With
			UpdateDbDatas = True
			Me.DataDbChanged = False
			Me.StatusBar.Panels.Item("BindingLed").Appearance.BackColor = Color.Lime
		End If
		Me.StatusBar.Panels.Item("ProgressBar").ProgressBarInfo.Value = 0
		Me.StatusBar.Refresh()
	End Function


	''' <summary>
	''' Finds every row of the shared LyIsol_LayersName table whose AliasGroupeName matches and
	''' flags it for deletion. It returns True when nothing throws, including an empty table or no
	''' match, and False after an exception.
	''' </summary>
	Private Function DeleteGroupeInLayIsol(ByRef AliasGroupeName As String) As Boolean
		Try
			Dim myTable As DsAcLyIsol.LyIsol_LayersNameDataTable = CsAcDatasOleDbServer.SharedDsAcLyIsol.LyIsol_LayersName
			If myTable.Rows.Count > 0 Then
				Dim myTblFiltred() As DsAcLyIsol.LyIsol_LayersNameRow
				' Doubling apostrophes keeps the filter literal valid. For example, d'eau becomes
				' 'd''eau'.
				myTblFiltred = myTable.Select("AliasGroupeName='" & Replace(AliasGroupeName, "'", "''") & "'")
				If myTblFiltred.Count > 0 Then
					'Suppression de tous le groupe dans la gestion d'Isolation de Calques ...
					For Each MyRow As DsAcLyIsol.LyIsol_LayersNameRow In myTblFiltred
						' The loop walks the array returned by Select, not the Rows collection, so
						' deleting rows does not disturb the iteration.
						MyRow.Delete()
					Next
					CsAcDatasOleDbServer.SharedDsAcLyIsol.HasChanges()
				End If
			End If
			Return True
		Catch ex As Exception
			MessageBox.Show("Une Erreur c'est produite lors de la suppression de Groupes dans la gestion d'isolation de Calques !.", "DeleteGroupeInLayIsol", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Function
#End Region

#Region "Gestion des Données du Dessin de CadNorm"
	''' <summary>
	''' Unlike LoadDbDatas, this ends no edits and does not call AcceptChanges. Merged rows keep the
	''' row states copied from DataSet, so any that arrive changed are still pending for
	''' UpdateDwgDatas.
	''' </summary>
	Private Function LoadDwgDatas(ByVal DataSet As DsAcCadNorm) As Boolean
		Me.StatusBar.Panels.Item("BindingLed").Appearance.BackColor = Color.Red
		Me.StatusBar.Panels.Item("Status").Text = "Veuillez patienter, chargement des Listes du Dessin de CadNorm..."
		Me.StatusBar.Refresh()
		Try
			Me.Ds_DwgCadNorm.Clear()
			Me.Ds_DwgCadNorm.Merge(DataSet)
			Return True
		Catch ex As Exception
				MessageBox.Show("Erreur lors du chargement des Listes des Listes du Dessin de CadNorm !." & vbCrLf & ex.Message, "LoadDwgDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			Me.StatusBar.Panels.Item("BindingLed").Appearance.BackColor = Color.Lime
			Me.StatusBar.Panels.Item("Status").Text = ""
		End Try
	End Function

	''' <summary>
	''' Follows the same protocol as UpdateDbDatas on the drawing dataset, with three binding
	''' sources instead of four. On success it clears DataDwgChanged.
	''' </summary>
	Private Function UpdateDwgDatas() As Boolean
		Dim EventArg As New UpdateDataEndEventArgs(Nothing, Nothing, 0, 0, 0, False)
		Me.BdsDwgAlias.EndEdit()
		Me.BdsDwgGroupe.EndEdit()
		Me.BdsDwgGroupeToAlias.EndEdit()
		Try
			With Me.StatusBar
				.Panels.Item("Updated").Text = String.Empty
				.Panels.Item("Deleted").Text = String.Empty
				.Panels.Item("Added").Text = String.Empty
				.Panels.Item("Status").Text = "Veuillez patienter, Enregistrements des listes CadNorm..."
				With .Panels.Item("ProgressBar").ProgressBarInfo
					.Value = 0
					.Minimum = 0
					.Maximum = 100
				End With
				.Refresh()
				Me.StatusBar.Panels.Item("BindingLed").Appearance.BackColor = Color.Red
			End With
			If Me.Ds_DwgCadNorm.HasChanges Then
				Dim myDsUpdate As DsAcCadNorm = Me.Ds_DwgCadNorm.GetChanges
				If myDsUpdate IsNot Nothing Then
					If myDsUpdate.HasErrors Then
						MessageBox.Show("Erreur lors de l'enregistrement des listes CadNorm !.", "UpdateDwgDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
						EventArg.UpdateError = True
					Else
						EventArg.DataSetChange = myDsUpdate
						EventArg.DataSet = Me.Ds_DwgCadNorm
						' Both update functions raise DataUpdated with the same sender, so
						' EventArg.DataSet is what lets a subscriber tell the drawing save from
						' the database save.
						RaiseEvent DataUpdated(Me, EventArg)
						If Not EventArg.UpdateError Then
							Me.StatusBar.Panels.Item("Status").Text = "listes CadNorm enregistrée(s)..."
							Me.Ds_DwgCadNorm.AcceptChanges()
						End If
					End If
				End If
			End If
		Catch ex As Exception
			MessageBox.Show("Erreur lors de l'enregistrement des listes CadNorm !." & vbCrLf & ex.Message, "UpdateDwgDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
			EventArg.UpdateError = True
		End Try
		If EventArg.UpdateError Then
			Me.StatusBar.Panels.Item("Status").Text = "Erreur lors de l'enregistrement des listes CadNorm !."
		Else
			With Me.StatusBar
				.Panels.Item("Updated").Text = EventArg.DatasModified.ToString
				.Panels.Item("Deleted").Text = EventArg.DatasDeleted.ToString
				.Panels.Item("Added").Text = EventArg.DatasAdded.ToString
			End With
			UpdateDwgDatas = True
			Me.DataDwgChanged = False
			Me.StatusBar.Panels.Item("BindingLed").Appearance.BackColor = Color.Lime
		End If
		Me.StatusBar.Panels.Item("ProgressBar").ProgressBarInfo.Value = 0
		Me.StatusBar.Refresh()
	End Function
#End Region

#Region "Gestion des Fichiers XML de données de CadNorm"
	Private Sub BtnSaveDwgToXml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveDwgToXml.Click
		SaveDwgXmlDataAs()
	End Sub

	''' <summary>
	''' GetXmlDataPath may rewrite ChpFileXmlData before the dialog opens. The folder is created
	''' first so InitialDirectory exists. WriteXml writes only the data, without the schema.
	''' </summary>
	Private Sub SaveDwgXmlDataAs()
		Try
			Dim FileFilter As String = "Data CadNorm file (*.cdm)|*.cdm|All files (*.*)|*.*"
			Dim DataDir As String = Me.GetXmlDataPath
			If Not Directory.Exists(DataDir) Then
				Directory.CreateDirectory(DataDir)
			End If
			With Me.SaveFileDialog
				.InitialDirectory = DataDir
				.Filter = FileFilter
				.FileName = Path.GetFileName(Me.ChpFileXmlData.Text)
				If .ShowDialog() = DialogResult.OK Then
					Me.Ds_DwgCadNorm.WriteXml(.FileName)
				End If
			End With
		Catch ex As Exception
			MessageBox.Show("Une Erreur c'est produite lors de la sauvegarde des données de CadNorm !.", "SaveDwgXmlDataAs", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub BtnSaveDbToXml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveDbToXml.Click
		Me.SaveDbXmlDataAs()
	End Sub

	''' <summary>
	''' GetXmlDataPath runs only for its folder and its side effect on the text box. The field and
	''' the text box change only when the user confirms.
	''' </summary>
	Private Sub BtnFileXmlDataDialogue(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFileXmlData.Click
		Dim FileFilter As String = "Data CadNorm file (*.cdm)|*.cdm|All files (*.*)|*.*"
		Dim DataDir As String = Me.GetXmlDataPath
		Me.ChpFileXmlData.Select()
		With Me.OpenFileDialog
			.InitialDirectory = DataDir
			.Filter = FileFilter
			.FilterIndex = 1
			.RestoreDirectory = True
			If .ShowDialog() = Windows.Forms.DialogResult.OK Then
				Me.m_DataXmlFile = .FileName
				Me.ChpFileXmlData.Text = Me.m_DataXmlFile
			End If
		End With
	End Sub

	''' <summary>
	''' Same steps as SaveDwgXmlDataAs, but it writes the database dataset.
	''' </summary>
	Private Sub SaveDbXmlDataAs()
		Try
			Dim FileFilter As String = "xml files (*.cdm)|*.cdm|All files (*.*)|*.*"
			Dim DataDir As String = GetXmlDataPath()
			If Not Directory.Exists(DataDir) Then
				Directory.CreateDirectory(DataDir)
			End If
			With Me.SaveFileDialog
				.InitialDirectory = DataDir
				.Filter = FileFilter
				.FileName = Path.GetFileName(Me.ChpFileXmlData.Text)
				If .ShowDialog() = DialogResult.OK Then
					Me.Ds_DbCadNorm.WriteXml(.FileName)
				End If
			End With
		Catch ex As Exception
			MessageBox.Show("Une Erreur c'est produite lors de la sauvegarde des données de CadNorm !.", "SaveDbXmlDataAs", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Returns a folder and normalizes m_DataXmlFile and the text box. Empty text uses
	''' m_DataXmlFile if that file exists, else the default file. Text naming an existing folder
	''' returns that folder's parent, for example C:\Data\Cad gives C:\Data, and stores the folder
	''' itself as m_DataXmlFile. Any other text, including an existing file path, is replaced by
	''' m_DataXmlFile or the default.
	''' </summary>
	Private Function GetXmlDataPath() As String
		If Me.ChpFileXmlData.Text = String.Empty Then
			If Not File.Exists(Me.m_DataXmlFile) Then
				' Falls back to DataCadNorm.cdm in the data folder, whether or not that file
				' exists yet.
				Me.m_DataXmlFile = CsFileFolder.AddDirSep(CsFileFolder.GetDataPath) & _
							"DataCadNorm.cdm"
			End If
			GetXmlDataPath = Path.GetDirectoryName(Me.m_DataXmlFile)
			Me.ChpFileXmlData.Text = Me.m_DataXmlFile
		Else
			If Directory.Exists(Me.ChpFileXmlData.Text) Then
				GetXmlDataPath = Path.GetDirectoryName(Me.ChpFileXmlData.Text)
				Me.m_DataXmlFile = Me.ChpFileXmlData.Text
			Else
				If Not File.Exists(Me.m_DataXmlFile) Then
					Me.m_DataXmlFile = CsFileFolder.AddDirSep(CsFileFolder.GetDataPath) & _
									   "DataCadNorm.cdm"
				End If
				GetXmlDataPath = Path.GetDirectoryName(Me.m_DataXmlFile)
				Me.ChpFileXmlData.Text = Me.m_DataXmlFile
			End If
		End If
	End Function

	''' <summary>
	''' Resolves a full file path in this order: the text box if it names an existing file, then
	''' m_DataXmlFile if it exists, then the default. For example, a missing D:\x.cdm with a missing
	''' m_DataXmlFile gives the default path. The result is written back to the text box.
	''' </summary>
	Private Function GetXmlDataFile() As String
		GetXmlDataFile = String.Empty
		If Me.ChpFileXmlData.Text = String.Empty Then
			If Not File.Exists(Me.m_DataXmlFile) Then
				Me.m_DataXmlFile = CsFileFolder.AddDirSep(CsFileFolder.GetDataPath) & _
									"DataCadNorm.cdm"
			End If
		Else
			If File.Exists(Me.ChpFileXmlData.Text) Then
				Me.m_DataXmlFile = Me.ChpFileXmlData.Text
			Else
				If Not File.Exists(Me.m_DataXmlFile) Then
					Me.m_DataXmlFile = CsFileFolder.AddDirSep(CsFileFolder.GetDataPath) & _
									   "DataCadNorm.cdm"
				End If
			End If
		End If
		Dim RtnFile As String = Me.m_DataXmlFile
		Me.ChpFileXmlData.Text = Me.m_DataXmlFile
		Return RtnFile
	End Function

#End Region

#Region "Gestion des Propriétés Etendues du Dessin "
	''' <summary>
	''' Acts only when the drawing alias table has rows; with none, it returns False and shows no
	''' message. It passes the drawing dataset in both slots and returns True only if the
	''' SaveDatasXrecord handlers leave UpdateError False.
	''' </summary>
	Private Function SaveXrecordDatas() As Boolean
		Try
			If Me.Ds_DwgCadNorm.CadNorm_Alias.Rows.Count > 0 Then
				Dim EventArg As New UpdateDataEndEventArgs(Me.Ds_DwgCadNorm, Me.Ds_DwgCadNorm, 0, 0, 0, False)
				RaiseEvent SaveDatasXrecord(Me, EventArg)
				If EventArg.UpdateError Then
					MessageBox.Show("Erreur lors de l'inscription des Informations !.", "SaveXrecodDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Else
					Return True
				End If
			End If
		Catch ex As Exception
			MessageBox.Show("Erreur lors de l'inscription des Informations !." & vbCrLf & ex.Message, "SaveXrecodDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Function

	''' <summary>
	''' Hands an empty DsAcCadNorm to the LoadDatasXrecord handlers to fill. Only the group and
	''' group-alias tables are cleared, so existing alias rows stay and are merged with the incoming
	''' ones, matched by primary key where one is defined. Refreshing with FireInitializeRow reruns
	''' row initialization on the grid. AcceptChanges stops the loaded rows from counting as pending
	''' changes.
	''' </summary>
	Private Function ReadXrecordDatas() As Boolean
		Try
			Dim DsRead As New DsAcCadNorm
			Dim EventArg As New UpdateDataEndEventArgs(DsRead, DsRead, 0, 0, 0, False)
			RaiseEvent LoadDatasXrecord(Me, EventArg)
			If Not EventArg.UpdateError Then
				Me.Ds_DwgCadNorm.CadNorm_Groupe_Alias.Clear()
				Me.Ds_DwgCadNorm.CadNorm_Groupe.Clear()
				Me.Ds_DwgCadNorm.Merge(DsRead)
				Me.GridDwgAlias.Rows.Refresh(RefreshRow.FireInitializeRow)
				Me.Ds_DwgCadNorm.AcceptChanges()
				Return True
			Else
				MessageBox.Show("Erreur lors de la lecture des Informations !.", "ReadXrecordDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End If
		Catch ex As Exception
			MessageBox.Show("Erreur lors de la lecture des Informations !." & vbCrLf & ex.Message, "ReadXrecordDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Function
#End Region

#Region "Importe ou Exporte"
	''' <summary>
	''' An empty or missing import path falls back to a fixed folder under ApplicationData. Setting
	''' RootFolder limits browsing to that tree. BtnImporte is enabled only if the folder combined
	''' with m_ImporteFile names an existing file.
	''' </summary>
	Private Sub BtnPathClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImportePath.Click
		Dim MyBtn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
		If Me.m_ImportePath = String.Empty OrElse Not Directory.Exists(Me.m_ImportePath) Then
			Me.m_ImportePath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & _
								"\Local\SELREVEL\CadNorm"
		End If
		ChpImportePath.Select()
		With FolderBrowserDialog
			.Description = "Recherche de Dossiers CadNorm"
			.RootFolder = System.Environment.SpecialFolder.ApplicationData
			.SelectedPath = Me.m_ImportePath
			If .ShowDialog = DialogResult.OK Then
				Me.m_ImportePath = .SelectedPath
				Me.ChpImportePath.Text = Me.m_ImportePath
			End If
		End With
		Me.BtnImporte.Enabled = File.Exists(CsFileFolder.AddDirSep(Me.m_ImportePath) & Me.m_ImporteFile)
	End Sub

	''' <summary>
	''' Splits the chosen path into m_ImporteFile and m_ImportePath. The existence check that
	''' follows joins them again with AddDirSep.
	''' </summary>
	Private Sub BtnFileDialogue(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImporteFile.Click
		Dim FileFilter As String = "xml files (*.cdm)|*.cdm|All files (*.*)|*.*"
		Dim DataDir As String
		If Directory.Exists(Me.ChpImportePath.Text) Then
			DataDir = Me.ChpImportePath.Text
		Else
			DataDir = CsFileFolder.GetAppPath
		End If
		Me.ChpImportePath.Select()
		With Me.OpenFileDialog
			.InitialDirectory = DataDir
			.Filter = FileFilter
			.FilterIndex = 1
			.RestoreDirectory = True
			If .ShowDialog() = Windows.Forms.DialogResult.OK Then
				Me.m_ImporteFile = Path.GetFileName(.FileName)
				Me.m_ImportePath = Path.GetDirectoryName(.FileName)
				Me.ChpImporteFile.Text = Me.m_ImporteFile
				Me.ChpImportePath.Text = Me.m_ImportePath
			End If
		End With
		Me.BtnImporte.Enabled = File.Exists(CsFileFolder.AddDirSep(Me.m_ImportePath) & Me.m_ImporteFile)
	End Sub

	''' <summary>
	''' Dispatches on the button name, which Option Compare Text matches case-insensitively.
	''' EnabledDwgList is called only after an import.
	''' </summary>
	Private Sub BtnImporteExporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExporte.Click, BtnImporte.Click
		Dim MyBtn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
		Select Case MyBtn.Name
			Case "BtnImporte"
				Importe()
				Me.EnabledDwgList()
			Case "BtnExporte"
				Exporte()
		End Select
	End Sub

	''' <summary>
	''' A typed folder that does not exist yet is created, and an empty path uses the application
	''' folder. OptImporte index 0 exports the drawing dataset and 1 the database dataset; any other
	''' index writes nothing. The BtnImporte check uses m_ImportePath, which this method leaves
	''' unchanged even when the file is saved to another folder.
	''' </summary>
	Private Sub Exporte()
		If Me.ChpImportePath.Text <> String.Empty AndAlso Not Directory.Exists(Me.ChpImportePath.Text) Then
			Directory.CreateDirectory(Me.ChpImportePath.Text)
		End If
		Try
			Dim FileFilter As String = "xml files (*.cdm)|*.cdm|All files (*.*)|*.*"
			Dim DataDir As String
			If Directory.Exists(Me.ChpImportePath.Text) Then
				DataDir = Me.ChpImportePath.Text
			Else
				DataDir = CsFileFolder.GetAppPath
			End If
			With Me.SaveFileDialog
				.InitialDirectory = DataDir
				.Filter = FileFilter
				.FileName = Me.ChpImporteFile.Text
				If .ShowDialog() = DialogResult.OK Then
					Me.m_ImporteFile = Path.GetFileName(.FileName)
					Me.ChpImporteFile.Text = Me.m_ImporteFile
					Select Case Me.OptImporte.CheckedIndex
						Case 0
							Me.Ds_DwgCadNorm.WriteXml(.FileName)
						Case 1
							Me.Ds_DbCadNorm.WriteXml(.FileName)
					End Select
				End If
				Me.BtnImporte.Enabled = File.Exists(CsFileFolder.AddDirSep(Me.m_ImportePath) & Me.m_ImporteFile)
			End With
		Catch ex As Exception
			MessageBox.Show("Une Erreur c'est produite lors de l'exportation des données de CadNorm !.", "Exporte Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Passes the full chosen path to ImporteDatas. As in Exporte, only m_ImporteFile is updated,
	''' so the BtnImporte check still uses the earlier m_ImportePath.
	''' </summary>
	Private Sub Importe()
		Try
			Dim FileFilter As String = "xml files (*.cdm)|*.cdm|All files (*.*)|*.*"
			Dim DataDir As String
			If Directory.Exists(Me.ChpImportePath.Text) Then
				DataDir = Me.ChpImportePath.Text
			Else
				DataDir = CsFileFolder.GetAppPath
			End If
			Me.ChpImportePath.Select()
			With Me.OpenFileDialog
				.InitialDirectory = DataDir
				.Filter = FileFilter
				.FilterIndex = 1
				.RestoreDirectory = True
				If .ShowDialog() = DialogResult.OK Then
					Me.m_ImporteFile = Path.GetFileName(.FileName)
					Me.ChpImporteFile.Text = Me.m_ImporteFile
					Me.ImporteDatas(.FileName)
				End If
				Me.BtnImporte.Enabled = File.Exists(CsFileFolder.AddDirSep(Me.m_ImportePath) & Me.m_ImporteFile)
			End With
		Catch ex As Exception
			MessageBox.Show("Une Erreur c'est produite lors de l'exportation des données de CadNorm !.", "Exporte Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
#End Region
End Class
