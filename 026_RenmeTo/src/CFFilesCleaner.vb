Option Compare Text

Imports MelviBex
Imports MelviBex.CsRegistre

''' <summary>
''' Form that builds a list of filename patterns and, after confirmation, deletes the matching files
''' under the chosen folder (and optionally its subfolders).
''' </summary>
Public Class CFFilesCleaner


  Enum ImageSize
#Region " PUBLIC ENUMS "

    ''' <summary>
    ''' Helper function logic indicator to decide if
    ''' a large or a small icon should be generated.
    ''' </summary>
    Small
    Large

#End Region
  End Enum

#Region " PRIVATE VARIABLES "

  ''' <summary>
  ''' Hash list to keep track of which icon we've got already.
  ''' </summary>
  Private iconsInfo As Hashtable

  ''' <summary>
  ''' Size of icon (small or large).
  ''' </summary>
  Private currentSize As ImageSize

  ''' <summary>
  ''' Object to find all the files.
  ''' </summary>
  Private WithEvents searcher As FileSearch

  ''' <summary>
  ''' Contient la liste des fichiers standard Autocad a effacer par défaut
  ''' </summary>
  Private TypeDef() As String = {"dwg 16x16.bmp", "acad.err", "plot.log", _
                                  "*.dwl", "*.dwl2", "*.ac$", "*.sv$", "*.tmp", "*.bak"}
#End Region

#Region " EVENT CFCLEANER "

  Private Sub CFFilesCleaner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try
      ' We need a hashlist to hold the icons.
      iconsInfo = RegisteredFileType.GetFileTypeAndIcon()

      'peuple la form
      Me.currentSize = ImageSize.Large

      'Récupére la position dans le registre
      GetRegistre()

      ' Clearing the filter first makes the initial list show every registered type.
      Me.LwFilter.Text = String.Empty
      'Peuple la liste
      Me.SetLwList(Me.LwFilter.Text)

      'Status bar
      '----------
      With Me.StatusBar.Panels.Item("ProgressBar").ProgressBarInfo
        .Value = 0
        .Minimum = 0
        .Maximum = 100
      End With
      Me.StatusBar.Panels.Item("Status").Text = ""

      'ENABLED BTN
      EnabledBtn()

    Catch Ex As Exception
      MessageBox.Show(Ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Récupére dans le registre les options du logiciel
  ''' </summary>
  Private Sub GetRegistre()

    ' Defaults when no value is stored: both boxes checked and no folder. An empty folder keeps
    ' Nettoyer disabled until one is chosen.
    Me.CkCheckBoxFrom.Checked = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSFILECLEANER", "CkCheckBoxFrom", True)
    Me.CkIncludeSubFolder.Checked = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSFILECLEANER", "CkIncludeSubFolder", True)
    Me.ChpFolder.Text = GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSFILECLEANER", "RootFolder", String.Empty, False)

  End Sub

  ''' <summary>
  ''' Enregistre dans le registre les options du logiciel
  ''' </summary>
  Private Sub SetRegistre()
    SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSFILECLEANER", "CkCheckBoxFrom", Me.CkCheckBoxFrom.Checked, False)
    SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSFILECLEANER", "CkIncludeSubFolder", Me.CkIncludeSubFolder.Checked, False)
    SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSFILECLEANER", "RootFolder", Me.ChpFolder.Text, False)
  End Sub

  ''' <summary>
  ''' Get icon info for lwlist item
  ''' </summary>
  Private Function GetLwImage(ByVal Item As String) As Image
    ' Blank image is returned whenever no registered icon is found or extraction yields Nothing.
    Dim Ico As Image = My.Resources.Blank.ToBitmap()

    ' Pattern entries such as "*.dwl" are looked up as ".dwl". Plain names like "acad.err" are
    ' looked up as they stand and usually fall back to the blank icon.
    If Item.StartsWith("*.") Then Item = Item.Replace("*.", ".")
    If Not String.IsNullOrEmpty(Item) AndAlso _
      Me.iconsInfo(Item) IsNot Nothing Then
      Dim Icon As System.Drawing.Icon = RegisteredFileType.ExtractIconFromFile(iconsInfo(Item).ToString, False)
      If Icon IsNot Nothing Then Ico = Icon.ToBitmap()
    End If

    Return Ico
  End Function

#End Region

#Region " EVENT CONTROL "

  ''' <summary>
  ''' Case à cocher pour activation des checkit
  ''' </summary>
  Private Sub CkCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
  Handles CkCheckBoxFrom.CheckedChanged
    ' Only the source list gets checkboxes turned on or off. Items already checked keep their
    ' selection.
    If CkCheckBoxFrom.Checked Then LwRegistre.ViewSettingsDetails.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox Else LwRegistre.ViewSettingsDetails.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.None
  End Sub

  ''' <summary>
  ''' Crée les entrées pour la liste source
  ''' </summary>
  Private Sub SetLwList(ByVal Filter As String)
    Me.LwRegistre.Items.Clear()
    Me.LwRegistre.Enabled = False
    Try

      For Each key As Object In iconsInfo.Keys
        If Filter = String.Empty Then
          Dim Item As New Infragistics.Win.UltraWinListView.UltraListViewItem(key.ToString)
          Item.Value = key.ToString
          Item.Appearance.Image = GetLwImage(key.ToString)
          Me.LwRegistre.Items.Add(Item)
        Else
          ' String.StartsWith compares by culture and case, unlike the Option Compare Text "=" on
          ' the line above.
          If key.ToString.StartsWith(Filter) Then
            Dim Item As New Infragistics.Win.UltraWinListView.UltraListViewItem(key.ToString)
            Item.Value = key.ToString
            Item.Appearance.Image = GetLwImage(key.ToString)
            Me.LwRegistre.Items.Add(Item)
          End If
        End If
      Next

    Catch ex As Exception
      MessageBox.Show(ex.Message, "Erreur SetLwList", MessageBoxButtons.OK, MessageBoxIcon.Error)
    Finally
      Me.LwRegistre.Enabled = True
    End Try
  End Sub

  ''' <summary>
  ''' Ajoute des items a la liste a nettoyer
  ''' </summary>
  Private Sub AddLwToCleaner()
    If Me.LwRegistre.SelectedItems.Count > 0 Then
      For Each ListItem As Infragistics.Win.UltraWinListView.UltraListViewItem In Me.LwRegistre.SelectedItems
        ' Duplicates are detected by key. The stored Value gets a leading "*", so ".dwg" is
        ' searched as "*.dwg".
        If Not Me.LwToCleaner.Items.Exists(ListItem.Key) Then
          Dim Item As New Infragistics.Win.UltraWinListView.UltraListViewItem(ListItem.Key)
          Item.Value = "*" & ListItem.Key
          Item.Appearance.Image = ListItem.Appearance.Image
          Me.LwToCleaner.Items.Add(Item)
        End If
      Next
    End If
    Me.EnabledBtn()
  End Sub

  ''' <summary>
  ''' Efface des items de la liste a nettoyer
  ''' </summary>
  Private Sub RemoveLwToCleaner()
    If Me.LwToCleaner.SelectedItems.Count > 0 Then
      Dim ToRemove As New System.Collections.Generic.List(Of Infragistics.Win.UltraWinListView.UltraListViewItem)
      For Each ListItem As Infragistics.Win.UltraWinListView.UltraListViewItem In Me.LwToCleaner.SelectedItems
        ToRemove.Add(ListItem)
      Next
      For Each ListItem As Infragistics.Win.UltraWinListView.UltraListViewItem In ToRemove
        Me.LwToCleaner.Items.Remove(ListItem)
      Next
    End If
    Me.EnabledBtn()
  End Sub

  ''' <summary>
  ''' Check de la source
  ''' </summary>
  Private Sub LwRegistre_ItemCheckStateChanged _
  (ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemCheckStateChangedEventArgs) _
  Handles LwRegistre.ItemCheckStateChanged, LwToCleaner.ItemCheckStateChanged

    ' Dispatch relies on the control Name, so renaming either list breaks it. Checking an item
    ' selects it, so Add/Remove act on checked items.
    Dim SourceOr As String = CType(sender, Infragistics.Win.UltraWinListView.UltraListView).Name
    Select Case SourceOr
      Case "LwRegistre"
        If e.Item.CheckState = CheckState.Checked Then
          Me.LwRegistre.SelectedItems.Add(e.Item)
        Else
          Me.LwRegistre.SelectedItems.Remove(e.Item)
        End If
      Case "LwToCleaner"
        If e.Item.CheckState = CheckState.Checked Then
          Me.LwToCleaner.SelectedItems.Add(e.Item)
        Else
          Me.LwToCleaner.SelectedItems.Remove(e.Item)
        End If
    End Select

  End Sub

  ''' <summary>
  ''' Selection de la source
  ''' </summary>
  Private Sub LwRegistre_ItemSelectionChanged _
 (ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemSelectionChangedEventArgs) _
 Handles LwRegistre.ItemSelectionChanged, LwToCleaner.ItemSelectionChanged
    Me.BtnAdd.Enabled = Me.LwRegistre.SelectedItems.Count > 0
    Me.BtnRemove.Enabled = Me.LwToCleaner.SelectedItems.Count > 0
  End Sub

  ''' <summary>
  ''' To filter The LwList
  ''' </summary>
  Private Sub LwFilter_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) _
  Handles LwFilter.EditorButtonClick
    Select Case e.Button.Key
      Case "ApplyFilter" : Me.SetLwList(Me.LwFilter.Text)
      Case "ClearFilter"
        Me.LwFilter.Text = String.Empty
        Me.SetLwList(Me.LwFilter.Text)
    End Select
  End Sub

  ''' <summary>
  ''' Define if BtnExecute is enabled to allow work. 
  ''' </summary>
  Private Sub EnabledBtn()
    ' Cleaning needs at least one pattern and a non-empty folder text. The folder's existence is
    ' only checked in SetCleaner.
    Me.BtnExecute.Enabled = Me.LwToCleaner.Items.Count > 0 And
    Me.ChpFolder.Text <> String.Empty
  End Sub

  ''' <summary>
  ''' Ferme le logiciel
  ''' </summary>
  Private Sub BtnClose_Click _
  (ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles BtnClose.Click
    ' Options are saved only through this button. Closing the window any other way keeps the
    ' previous registry values.
    Me.SetRegistre()
    Me.Close()
  End Sub

  ''' <summary>
  ''' Ajout les filtres par default
  ''' </summary>
  Private Sub BtnDefault_Click _
  (ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles BtnDefault.Click
    ' Default replaces the whole list rather than merging. The Exists check only guards against
    ' repeats within TypeDef.
    Me.LwToCleaner.Items.Clear()

    For Each Item As String In Me.TypeDef
      Dim It As New Infragistics.Win.UltraWinListView.UltraListViewItem(Item)
      If Not Me.LwToCleaner.Items.Exists(It.Key) Then
        It.Value = Item
        It.Appearance.Image = Me.GetLwImage(Item)
        Me.LwToCleaner.Items.Add(It)
      End If
    Next
    Me.EnabledBtn()
  End Sub

  ''' <summary>
  ''' Execute le nettoyage
  ''' </summary>
  Private Sub BtnExecute_Click _
  (ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles BtnExecute.Click

    ' The group stays disabled while SetCleaner runs on the UI thread, so lists and folder cannot
    ' change mid-run.
    Me.GrpMain.Enabled = False
    SetCleaner()
    Me.GrpMain.Enabled = True

  End Sub

  ''' <summary>
  ''' Remove item(s) from LwToCleaner
  ''' </summary>
  Private Sub BtnRemove_Click _
  (ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles BtnRemove.Click
    RemoveLwToCleaner()
  End Sub

  ''' <summary>
  ''' add item(s) to LwToCleaner
  ''' </summary>
  Private Sub BtnAdd_Click _
  (ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles BtnAdd.Click
    AddLwToCleaner()
  End Sub


  ''' <summary>
  ''' Choix du dossier à partir duquel sera nettoyer
  ''' </summary>
  Private Sub ChpFolder_EditorButtonClick _
  (ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) _
  Handles ChpFolder.EditorButtonClick

    With Me.FolderBrowserDialog
      .ShowNewFolderButton = False
      .Description = "Sélectionnez un dossier à partir duquel le nettoyage sera éffectuer."
      .RootFolder = Environment.SpecialFolder.Desktop
      ' Opens the browser on the current folder when one is set.
      If Me.ChpFolder.Text <> String.Empty Then .SelectedPath = Me.ChpFolder.Text

      If .ShowDialog() = Windows.Forms.DialogResult.OK Then
        Me.ChpFolder.Text = .SelectedPath
      End If

    End With
    EnabledBtn()
  End Sub

  ''' <summary>
  ''' Ajoute un filtre manuel.(ex: Exel par ".xl" --> qui trouvera un fichier,test.xls et test.xlsx !)
  ''' </summary>
  Private Sub ChpNewFilter_EditorButtonClick _
  (ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) _
  Handles ChpNewFilter.EditorButtonClick
    Select Case e.Button.Key
      Case "NewFilter"
        ' A manual filter needs at least one dot. ".xl" is stored as "*.xl", while "as*.*" is kept
        ' unchanged.
        If Me.ChpNewFilter.Text.LastIndexOf(".") <> -1 Then
          Dim Item As New Infragistics.Win.UltraWinListView.UltraListViewItem(Me.ChpNewFilter.Text)
          If Not Me.LwToCleaner.Items.Exists(Item.Key) Then
            With Item
              If Me.ChpNewFilter.Text.StartsWith(".") Then .Value = "*" & Me.ChpNewFilter.Text Else .Value = Me.ChpNewFilter.Text
              .Appearance.Image = Me.GetLwImage(Me.ChpNewFilter.Text)
            End With
            Me.LwToCleaner.Items.Add(Item)
          End If
        End If
      Case "ClearFilter"
        Me.LwToCleaner.Items.Clear()
    End Select
    EnabledBtn()
  End Sub

  ''' <summary>
  ''' Controler les bouton
  ''' </summary>
  Private Sub ChpNewFilter_ValueChanged _
  (ByVal sender As Object, ByVal e As System.EventArgs) _
  Handles ChpNewFilter.ValueChanged
    ' Same dot rule as the add button, so the button is only active when the add would succeed.
    Me.ChpNewFilter.ButtonsRight.Item("NewFilter").Enabled = Not Me.ChpNewFilter.Text.LastIndexOf(".") = -1
  End Sub
#End Region

#Region " SET CLEANER "

  ''' <summary>
  ''' Lance le nettoyage apres recuperation des filtres
  ''' </summary>
  Private Sub SetCleaner()
    ' An empty or non-existent folder does nothing beyond resetting the progress bar below.
    If Me.ChpFolder.Text <> String.Empty Then

      If IO.Directory.Exists(Me.ChpFolder.Text) Then
        Dim FilesDeleted As Integer = 0

        Dim Files() As IO.FileInfo = Nothing

        Me.StatusBar.Panels.Item("Status").Text = "Veuillez patienter, Répertorie les dossiers..."
        Me.StatusBar.Refresh()

        'Récupére la liste de tous les dossier et sous dossier selon l'option.
        Dim L_Directory As New ArrayList
        ' The folder list only sizes the progress bar during the search: 40 folders give Maximum =
        ' 40. The files themselves come from FileSearch.
        GetDirectories(Me.ChpFolder.Text, L_Directory)


        'Maximum de la progressBar selon le nombre de dossiers
        With Me.StatusBar.Panels.Item("ProgressBar").ProgressBarInfo
          .Value = 0
          .Minimum = 0
          .Maximum = L_Directory.Count
        End With

        Me.StatusBar.Panels.Item("Status").Text = "Veuillez patienter, Recherche les fichiers..."
        Me.StatusBar.Refresh()

        Files = ListFiles()

        Me.StatusBar.Panels.Item("Status").Text = ""
        Me.StatusBar.Refresh()

        If Files IsNot Nothing Then

          If Files.Length > 0 Then
            With Me.StatusBar.Panels.Item("ProgressBar").ProgressBarInfo
              .Value = 0
              .Minimum = 0
              ' The progress bar is rescaled from folder count to file count for the deletion
              ' pass.
              .Maximum = Files.Length
            End With

            Me.StatusBar.Panels.Item("Status").Text = Files.Length.ToString + " Fichier(s) trouvé(s)..."

            Dim Option_Delete As DialogResult = MessageBox.Show( _
             "Voulez-vous exécuter le nettoyage ?.", "Nettoyage", MessageBoxButtons.YesNo, _
               MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            ' The dialog defaults to No, so pressing Enter does not delete anything.
            If Option_Delete = DialogResult.Yes Then

              'Suppression des fichiers
              For Each file As IO.FileInfo In Files
                Try
                  ' Files reported in use are skipped without a message and are not counted in
                  ' FilesDeleted. Each deletion error shows its own message box, and the loop
                  ' continues.
                  If Not FileInUse(file.FullName) Then
                    file.Delete()
                    FilesDeleted += 1
                  End If
                Catch ex As Exception
                  MessageBox.Show(ex.Message, "Erreur de suppression", _
                                  MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                'END Suppression des fichiers


                'PROGRESS BAR ACTION ACTIVITE
                '----------------------------
                Me.StatusBar.Panels.Item("ProgressBar").ProgressBarInfo.Value += 1
                Me.StatusBar.Refresh()
                'END PROGRESS BAR ACTION ACTIVITE

              Next

              ' Reports deleted against found, e.g. "3 Fichier(s) supprimé(s) sur 5" when two were
              ' locked.
              Me.StatusBar.Panels.Item("Status").Text = FilesDeleted.ToString + " Fichier(s) supprimé(s) sur " _
                + Files.Length.ToString
              Me.StatusBar.Panels.Item("ProgressBar").ProgressBarInfo.Value = 0
              Me.StatusBar.Refresh()
            End If
          Else

            Me.StatusBar.Panels.Item("Status").Text = "Aucun Fichier trouvé..."
          End If
        End If
      End If
    End If

    Me.StatusBar.Panels.Item("ProgressBar").ProgressBarInfo.Value = 0
    Me.StatusBar.Refresh()
  End Sub

  ''' <summary>
  ''' Cherche si un fichier est encore utiliser
  ''' </summary>
  Private Function FileInUse(ByVal sFile As String) As Boolean
    ' Any failure to open the file for exclusive read/write counts as in use, not just a lock by
    ' another process. A file that no longer exists returns False.
    FileInUse = False

    If IO.File.Exists(sFile) Then

      Try
        Using fs = New IO.FileStream(sFile, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
        End Using

      Catch
        FileInUse = True
      End Try
    End If

  End Function

  ''' <summary>
  ''' Liste tous les fichiers concernés
  ''' </summary>
  Private Function ListFiles() As IO.FileInfo()

    Dim File() As IO.FileInfo = Nothing
    If Me.LwToCleaner.Items.Count > 0 Then
      Dim WildCard As String = String.Empty
      For Each ListItem As Infragistics.Win.UltraWinListView.UltraListViewItem In Me.LwToCleaner.Items
        ' All patterns are lowercased and joined with "|", with a trailing separator: "*.bak" and
        ' "*.tmp" give "*.bak|*.tmp|".
        WildCard &= (ListItem.Value).ToString.ToLower() & "|"
      Next
      ' Recursion is passed to the searcher separately from GetDirectories, so both follow the
      ' same checkbox.
      Me.searcher = New FileSearch(WildCard, Me.CkIncludeSubFolder.Checked)
      File = Me.searcher.Search(Me.ChpFolder.Text)
    End If
    Return File
  End Function

  ''' <summary>
  ''' Permet de lister tout les dossiers
  ''' </summary>
  Private Sub GetDirectories(ByVal StartPath As String, ByRef DirectoryList As ArrayList)
    Try
      Dim DirInfo As New IO.DirectoryInfo(StartPath)
      ' A folder with no parent, that is a drive root, is listed whatever its attributes. Any
      ' other folder marked Hidden is skipped together with its whole subtree.
      If DirInfo.Parent Is Nothing Then
        Dim Dir As String() = IO.Directory.GetDirectories(StartPath)
        DirectoryList.AddRange(Dir)
        If Me.CkIncludeSubFolder.Checked Then
          For Each FolderChild As String In Dir
            GetDirectories(FolderChild, DirectoryList)
          Next
        End If
      Else
        If ((DirInfo.Attributes And IO.FileAttributes.Hidden) <> IO.FileAttributes.Hidden) Then
          Dim Dir As String() = IO.Directory.GetDirectories(StartPath)
          DirectoryList.AddRange(Dir)
          If Me.CkIncludeSubFolder.Checked Then
            For Each FolderChild As String In Dir
              GetDirectories(FolderChild, DirectoryList)
            Next
          End If
        End If
      End If
    Catch ex1 As UnauthorizedAccessException
    Catch ex2 As IO.DirectoryNotFoundException
    Catch ex As Exception
    End Try

  End Sub

#End Region

#Region " FILE SEARCH PROGRESS EVENT "
  ''' <summary>
  ''' Mise a jour de la progressbar 
  ''' </summary>
  Private Sub searcher_Progress(ByVal ProgressValue As Integer, ByVal Path As String) Handles searcher.Progress
    With Me.StatusBar.Panels.Item("ProgressBar").ProgressBarInfo
      ' Search progress can run past the folder count, so Value is only moved while it stays
      ' within Maximum.
      If ProgressValue <= .Maximum Then .Value = ProgressValue
      Me.StatusBar.Refresh()
    End With
  End Sub

#End Region


End Class
