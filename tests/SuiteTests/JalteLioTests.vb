Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Infragistics.Win.UltraWinGrid
Imports MelviBex
Imports TelreNex
Imports JalteLio

''' <summary>
''' 024_JalteLio: the symbol library browser (CFInsertSym) as SSINSERTSYM (027) opens it, on the
''' small library of setup.sh (020_TelreNex/Data/Symboles.sql and two drawings in the CAD
''' stand-in's format under the registry's BiblioDir), with 027's save handler (DataUpdated merges
''' into the Pinsert server and writes the database).
''' </summary>
<Collection("SSAPPLICATION")>
Public Class JalteLioTests
    Implements IDisposable

    ''' <summary>
    ''' Key under HKCU whose BiblioDir value the constructor points at this class's library. Dispose
    ''' puts back the value it found, or deletes the value when there was none.
    ''' </summary>
    Private Const AppKey As String = "SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION"
    ''' <summary>
    ''' Settings key of the browser. It is deleted in the constructor and again in Dispose, so every
    ''' test starts only from the LastSelected and FileExplorerPath values written here.
    ''' </summary>
    Private Const InsertKey As String = "SOFTWARE\SELRILIN\SELREVEL\SSINSERT"
    ''' <summary>
    ''' Supplies the database, catalogue and root folder used below. Dispose releases it last, after
    ''' the forms and registry values that point into it.
    ''' </summary>
    Private ReadOnly Data As New SelrevelTestData()
    ''' <summary>
    ''' BiblioDir value read before it is overwritten. It is Nothing when the value did not exist,
    ''' which tells Dispose to delete the value instead of restoring it.
    ''' </summary>
    Private ReadOnly SavedBiblio As Object
    ''' <summary>
    ''' Full path of the Sanitaire\Coudes folder. The symbol drawings are written here, and file
    ''' assertions compare against it.
    ''' </summary>
    Private ReadOnly Library As String
    ''' <summary>
    ''' Created after the database is built. Its DataSetPinsert is both the data handed to the
    ''' browser and the target into which DataUpdated merges the browser's changes.
    ''' </summary>
    Private ReadOnly Server As CsPinsertOleDbServer
    ''' <summary>
    ''' xUnit builds a new instance of this class for each Fact. Each test therefore gets its own
    ''' browser, its own handlers and its own Dispose.
    ''' </summary>
    Private ReadOnly Frm As New CFInsertSym
    ''' <summary>
    ''' One entry per BtnInsert raising. Tests use Assert.Single, so an action that raised the event
    ''' twice, or not at all, fails.
    ''' </summary>
    Private ReadOnly Inserted As New List(Of InsertEventArgs)
    ''' <summary>The message boxes the browser showed (each answered by Closer, so that none waits).</summary>
    Private ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' The 50 ms timer ticks only while messages are pumped (DoEvents or a modal loop). That is
    ''' when it finds and answers any message box the browser opened.
    ''' </summary>
    Private ReadOnly Closer As New Timer With {.Interval = 50}

    ''' <summary>
    ''' Order: database, drawings, registry, server, handlers, then timer. Everything a test's
    ''' OpenBrowser reads is therefore in place before any test method runs.
    ''' </summary>
    Public Sub New()
        ' Builds the test database from the Symboles.sql script. Its rows describe the two
        ' drawings written below, including the reference of "Coude 88.5 DN50".
        SelrevelTestData.MakeDb(Data.DataBase, "Symboles.sql")
        ' Library root under the test folder. Stored as BiblioDir, so the browser's relative
        ' folder paths such as "..\Sanitaire\Coudes" resolve beneath it.
        Dim Biblio As String = Path.Combine(Data.Root, "Bibliothèque")
        Library = Path.Combine(Biblio, "Sanitaire", "Coudes")
        ' Two empty drawings named like the symbols of the script. The listing test expects
        ' exactly these two rows.
        For Each Sym As String In {"Coude 88.5 DN50", "Coude 45 DN50"}
            ' Database(True, True) creates a default drawing with no open document. SaveAs then
            ' writes it as a .dwg file in the current format.
            Using Db As New Autodesk.AutoCAD.DatabaseServices.Database(True, True)
                Db.SaveAs(Path.Combine(Library, Sym & ".dwg"), Autodesk.AutoCAD.DatabaseServices.DwgVersion.Current)
            End Using
        Next
        ' CreateSubKey opens the key, or creates it if absent. The old BiblioDir is read first so
        ' Dispose can restore it.
        Using Key = Registry.CurrentUser.CreateSubKey(AppKey)
            SavedBiblio = Key.GetValue("BiblioDir")
            Key.SetValue("BiblioDir", Biblio)
        End Using
        ' Passing False means a missing key raises no exception, so this also works on a machine
        ' where the browser never ran.
        Registry.CurrentUser.DeleteSubKeyTree(InsertKey, False)
        ' The last selections kept per level (SSINSERTSYM writes the materiel's, the browser the others).
        For Each Level As String() In {({"SS_S", "GEBERIT PE"}), ({"SS_S\GEBERIT PE", "Coudes"}), ({"SS_S\GEBERIT PE\Coudes", "Coudes PE"})}
            Using Key = Registry.CurrentUser.CreateSubKey(InsertKey & "\" & Level(0))
                Key.SetValue("LastSelected", Level(1))
            End Using
        Next
        ' Server over the database built above. Its dataset is merged into and written by the
        ' DataUpdated handler.
        Server = New CsPinsertOleDbServer(True, False)
        ' 027 CsInsertSymbole: the host merges the changes and writes them.
        AddHandler Frm.DataUpdated, Sub(sender, e)
                                        ' Applies the browser's change set to the server's
                                        ' dataset, then writes every table. The resulting
                                        ' UpdateError goes back through the event args so the
                                        ' browser sees whether the save failed.
                                        Server.DataSetPinsert.Merge(e.DataSetChange)
                                        Dim Status As UpdateDataEndStatus = Server.UpdateAllsDatas
                                        e.UpdateError = Status.UpdateError
                                    End Sub
        ' Only records the event. The browser's actions are checked through the recorded args
        ' instead of a real insertion.
        AddHandler Frm.BtnInsert, Sub(sender, e) Inserted.Add(e)
        AddHandler Closer.Tick, Sub()
                                    ' Only modal forms of type MessageBoxForm are taken, so the
                                    ' modeless browser and modal dialogs handled by OnDialog are
                                    ' left alone. The text is read from the private msgbox_text
                                    ' field. If that field is not found, ?. yields Nothing and
                                    ' CStr turns it into an empty string. Each box is recorded as
                                    ' "title: text".
                                    For Each Box In Application.OpenForms.Cast(Of Form)().Where(Function(F) F.Modal AndAlso F.GetType.Name = "MessageBoxForm").ToList()
                                        Messages.Add(Box.Text & ": " & CStr(Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(Box)))
                                        ' The questions whether to save the references, delete or rename symbols are answered Yes.
                                        If Box.Text = "Références de symbole" OrElse Box.Text = "Renommer" OrElse Box.Text.StartsWith("Supression de") Then Box.DialogResult = DialogResult.Yes Else Box.Close()
                                    Next
                                End Sub
        ' Started last, once every handler is attached.
        Closer.Start()
    End Sub

    ''' <summary>Opens the browser as SSINSERTSYM does (modeless, CFC SS_S).</summary>
    Private Sub OpenBrowser(Optional Mode As frmShowMode = frmShowMode.Modeless)
        ' All properties are assigned before Show, so the form has its data, CFC and layers when
        ' it loads.
        With Frm
            .DataSet_Datas = Server.DataSetPinsert
            ' The browser gets the database location from the server's own connection, so both
            ' work on the same file.
            .DataSource = Server.Connection.DataSource
            ' An empty norm dataset; no test here reads norm data.
            .DataSet_CadNorm = New DsAcCadNorm
            ' "SS_S" matches the first level of the LastSelected keys written by the constructor.
            .CFC = "SS_S"
            ' Floating mode. The insertion and weld tests check that the window hides after
            ' raising BtnInsert.
            .ShowMode = ShowModes.Flottant
            ' Modeless by default. Show returns at once and the test keeps control of the UI
            ' thread.
            .FormShowMode = Mode
            ' "SAN_PE" must be among the layers, because it is the layer named by the option row
            ' of "Coude 88.5 DN50" checked in the insertion test.
            Dim Layers As New LayerColl
            Layers.add(New LayerItem With {.LayerName = "0"})
            Layers.add(New LayerItem With {.LayerName = "SAN_PE"})
            .LayerColl = Layers
            .Show()
        End With
        ' Lets the messages queued by Show run before the test reads the grids.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Looks the grid up by name on each call, so it always returns the grid currently on the form.
    ''' </summary>
    Private Function Files() As UltraGrid
        Return SelrevelTestData.Find(Of UltraGrid)(Frm, "GridFiles")
    End Function

    ''' <summary>
    ''' Linear search on the cell text. It returns Nothing when no row matches, which the rename and
    ''' replace tests rely on through Assert.Null.
    ''' </summary>
    Private Function FileRow(DwgName As String) As UltraGridRow
        For Each Row As UltraGridRow In Files.Rows
            If Row.Cells("DwgName").Text = DwgName Then Return Row
        Next
        Return Nothing
    End Function

    ''' <summary>Selects one symbol of the list as a click does (row selected and activated).</summary>
    Private Sub SelectFile(DwgName As String)
        ' Row is Nothing for an unknown name, and the next lines would then throw. Callers pass
        ' only listed names.
        Dim Row As UltraGridRow = FileRow(DwgName)
        ' Clears the previous selection so the menu actions see exactly one selected symbol.
        Files.Selected.Rows.Clear()
        Row.Selected = True
        ' A click both selects and activates a row. Handlers may read either, so both are set.
        Files.ActiveRow = Row
        Application.DoEvents()
    End Sub

    ''' <summary>Runs an item of the context menu of a grid of the browser.</summary>
    Private Sub ClickMenu(Name As String, Optional Grid As String = "GridFiles")
        ' Finds the menu item by its Name and raises its Click as the user would. Grid defaults to
        ' the symbol list; the materiel list is "LstMateriel".
        SelrevelTestData.Find(Of Control)(Frm, Grid).ContextMenuStrip.Items(Name).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Checks the listing of the type selected through LastSelected: its two drawings, their
    ''' reference flag, folder and designation, and the designation filter.
    ''' </summary>
    <Fact>
    Public Sub Browser_ListsTheSymbolsOfTheSelectedSymbolTypeWithTheirReferences()
        OpenBrowser()
        ' The window's content is as wide as designed (no empty toolbar band beside it).
        Assert.InRange(SelrevelTestData.Find(Of Control)(Frm, "CFInsertSym_Fill_Panel").Width, 684, Frm.ClientSize.Width)
        ' A move ends as a resize does (the screen sizes its columns then), and the window stays.
        GetType(Form).GetMethod("OnResizeEnd", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Frm, {EventArgs.Empty})
        ' OnResizeEnd is protected, so it is invoked through reflection. The window must survive
        ' the column sizing it triggers.
        Assert.False(Frm.IsDisposed)
        ' Two rows, one per drawing in Sanitaire\Coudes.
        Assert.Equal(2, Files.Rows.Count)
        Dim Row As UltraGridRow = FileRow("Coude 88.5 DN50.dwg")
        ' True because the script gives "Coude 88.5 DN50" a reference; "Coude 45 DN50" has none.
        Assert.True(CBool(Row.Cells("AsRef").Value))
        ' The folder is shown relative to BiblioDir, not as a full path.
        Assert.Equal("..\Sanitaire\Coudes", Row.Cells("FolderPath").Text)
        ' StartsWith, since the designation may carry more text after the expected part.
        Assert.StartsWith("Coude 88.5° PE / DN50", Row.Cells("Désignation").Text)
        Assert.False(CBool(FileRow("Coude 45 DN50.dwg").Cells("AsRef").Value))
        ' A keyword of the first filter keeps the symbols whose designation holds it.
        SelrevelTestData.Find(Of Control)(Frm, "ChpFiltre1").Text = "coude"
        ' Setting the filter text alone changes nothing; the list is read again only when
        ' BtnActualise is pressed.
        SelrevelTestData.Find(Of Infragistics.Win.Misc.UltraButton)(Frm, "BtnActualise").PerformClick()
        ' Lowercase "coude" still finds "Coude 88.5° PE", so the designation match ignores case.
        Assert.Equal(1, Files.Rows.Count)
        Assert.Equal("Coude 88.5 DN50.dwg", Files.Rows(0).Cells("DwgName").Text)
    End Sub

    ''' <summary>
    ''' Checks that the context menu's insertion raises one BtnInsert carrying the file, its paths
    ''' and the options stored for it.
    ''' </summary>
    <Fact>
    Public Sub Insert_RaisesBtnInsertWithTheFileAndItsStoredOptions()
        OpenBrowser()
        SelectFile("Coude 88.5 DN50.dwg")
        ClickMenu("CtxLstFilesInsert")
        ' Assert.Single fails unless exactly one event was raised, and returns that event.
        Dim e As InsertEventArgs = Assert.Single(Inserted)
        Assert.Equal("BtnInsertSym", e.BtnName)
        Assert.False(e.OpenDwg)
        Assert.Equal("Coude 88.5 DN50.dwg", e.FileName)
        Assert.Equal("..\Sanitaire\Coudes", e.FileShortPath)
        ' Backslashes are turned into slashes so GetFullPath treats them as separators. The result
        ' can then equal the path built by Path.Combine.
        Assert.Equal(Path.Combine(Library, "Coude 88.5 DN50.dwg"), Path.GetFullPath(e.SelectedDwgFiles.Single().Replace("\", "/")))
        ' The options of pIns_Opt_ListInsert: layer SAN_PE, rotate, no mirror, polar angle 45.
        Assert.True(e.InsToLayer)
        ' The layer option names SAN_PE, the layer added in OpenBrowser.
        Assert.Equal("SAN_PE", e.InsItemName)
        Assert.True(e.RotateSym)
        Assert.False(e.MirrorSym)
        Assert.Equal(45.0, e.POLARANG)
        Assert.True(e.AsReference)
        ' The article number of the symbol's reference, carried in the event's symbol information.
        Assert.Equal("361.050", e.SymInformations.NoArticle)
        ' A floating window hides after the insertion, so the drawing gets the focus.
        Assert.False(Frm.Visible)
    End Sub

    ''' <summary>
    ''' Opening a drawing uses the same event as insertion, with OpenDwg set. A symbol without an
    ''' option row gets the default options.
    ''' </summary>
    <Fact>
    Public Sub Open_RaisesTheEventAsAnOpening()
        OpenBrowser()
        SelectFile("Coude 45 DN50.dwg")
        ClickMenu("CtxLstFilesOpen")
        Dim e As InsertEventArgs = Assert.Single(Inserted)
        Assert.True(e.OpenDwg)
        Assert.Equal("Coude 45 DN50.dwg", e.FileName)
        ' No option row: the defaults (rotate and mirror, OSMODE 4133).
        Assert.True(e.MirrorSym)
        ' Default OSMODE when no option row exists for the drawing.
        Assert.Equal(4133, e.OSMODE)
        Assert.False(e.AsReference)
    End Sub


    ''' <summary>
    ''' A new materiel typed in its dialog must be written to the database by the DataUpdated
    ''' handler, together with its type and symbol type.
    ''' </summary>
    <Fact>
    Public Sub NewMateriel_IsSavedWithItsTypeAndSymbolType()
        OpenBrowser()
        ' OnDialog runs the callback when a CFInsDlgMateriel appears. The Using ends that watch
        ' once the menu click has returned.
        Using SelrevelTestData.OnDialog(Of CFInsDlgMateriel)(Sub(D)
                                                                 SelrevelTestData.Find(Of Control)(D, "ChpMateriel").Text = "VALSIR PP"
                                                                 SelrevelTestData.Find(Of Infragistics.Win.Misc.UltraButton)(D, "BtnOk").PerformClick()
                                                             End Sub)
            ClickMenu("CtxMatNouv", "LstMateriel")
        End Using
        ' No message box appeared during the save.
        Assert.Empty(Messages)
        ' 027's DataUpdated handler wrote the new materiel, its "*Tous" type and symbol type.
        Assert.Equal(1, CInt(SelrevelTestData.Scalar(Data.DataBase, "SELECT COUNT(*) FROM [pIns_Materiel] WHERE [CFC] = ? AND [Materiel] = ?", "SS_S", "VALSIR PP")))
        Assert.Equal("*Tous", SelrevelTestData.Scalar(Data.DataBase, "SELECT [Type] FROM [pIns_Type] WHERE [Materiel] = ?", "VALSIR PP"))
        Assert.Equal("*", SelrevelTestData.Scalar(Data.DataBase, "SELECT [FilterSymbole] FROM [pIns_TypeSymbole] WHERE [Materiel] = ?", "VALSIR PP"))
    End Sub

    ''' <summary>
    ''' A drop of a drawing and a text file on the symbol list must copy only the drawing into the
    ''' shown folder and list it.
    ''' </summary>
    <Fact>
    Public Sub DwgFilesDroppedOnTheList_AreCopiedIntoTheSymbolFolder()
        OpenBrowser()
        Dim Outside As String = Path.Combine(Data.Root, "Import")
        Directory.CreateDirectory(Outside)
        Dim Dwg As String = Path.Combine(Outside, "Coude 30 DN50.dwg")
        Using Db As New Autodesk.AutoCAD.DatabaseServices.Database(True, True)
            Db.SaveAs(Dwg, Autodesk.AutoCAD.DatabaseServices.DwgVersion.Current)
        End Using
        Dim Text As String = Path.Combine(Outside, "Notes.txt")
        File.WriteAllText(Text, "")
        ' The files dragged from the file manager, dropped on the list as the grid raises it.
        SelectFile("Coude 45 DN50.dwg")
        ' FileDrop data holding both full paths, as a file manager supplies it.
        Dim Dropped As New DataObject(DataFormats.FileDrop, New String() {Dwg, Text})
        ' No keys held, point (10, 10), Copy or Move allowed, Move proposed.
        Dim e As New DragEventArgs(Dropped, 0, 10, 10, DragDropEffects.Copy Or DragDropEffects.Move, DragDropEffects.Move)
        ' OnDragDrop is protected, so it is invoked through reflection on the grid. This raises
        ' the grid's DragDrop as a real drop would.
        GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Files, {e})
        Application.DoEvents()
        Assert.True(File.Exists(Path.Combine(Library, "Coude 30 DN50.dwg")))
        ' The source file is still there even though Move was proposed, so the drawing is copied.
        Assert.True(File.Exists(Dwg))
        ' Only drawings are taken.
        Assert.False(File.Exists(Path.Combine(Library, "Notes.txt")))
        ' The two original drawings plus the dropped one.
        Assert.Equal(3, Files.Rows.Count)
        Assert.NotNull(FileRow("Coude 30 DN50.dwg"))
        Assert.Empty(Messages)
    End Sub

    ''' <summary>
    ''' Options set in the CFOptInsert dialog must be saved as the option row of the selected
    ''' drawing.
    ''' </summary>
    <Fact>
    Public Sub OptionsOfASymbol_AreSavedAsItsOptionRow()
        OpenBrowser()
        SelectFile("Coude 45 DN50.dwg")
        ' Clears mirroring and sets the polar angle to 30 before confirming. The saved row must
        ' hold both values.
        Using SelrevelTestData.OnDialog(Of CFOptInsert)(Sub(D)
                                                            CType(SelrevelTestData.Find(Of Control)(D, "CkMirror"), CheckBox).Checked = False
                                                            CType(SelrevelTestData.Find(Of Control)(D, "ChpPOLARANG"), NumericUpDown).Value = 30
                                                            CType(SelrevelTestData.Find(Of Control)(D, "BtnOk"), Button).PerformClick()
                                                        End Sub)
            ClickMenu("CtxOptInsert")
        End Using
        Assert.Empty(Messages)
        ' Shared tail of the queries: an option row is keyed by folder and drawing name.
        Const Where As String = " FROM [pIns_Opt_ListInsert] WHERE [FolderPath] = ? AND [DwgName] = ?"
        Assert.Equal(30.0, CDbl(SelrevelTestData.Scalar(Data.DataBase, "SELECT [POLARANG]" & Where, "..\Sanitaire\Coudes", "Coude 45 DN50.dwg")))
        Assert.False(CBool(SelrevelTestData.Scalar(Data.DataBase, "SELECT [OptMirror]" & Where, "..\Sanitaire\Coudes", "Coude 45 DN50.dwg")))
    End Sub

    ''' <summary>
    ''' The reference check must delete references whose drawing is absent from the materiel's
    ''' folder, and leave the others untouched.
    ''' </summary>
    <Fact>
    Public Sub CheckOfTheReferences_DeletesThoseOfMissingDrawingsInTheMaterielFolder()
        ' References kept in the library-rooted form of the folder ("\Sanitaire\"), which the check reads.
        Using Db As New Autodesk.AutoCAD.DatabaseServices.Database(True, True)
            ' Only "Siphon DN50" exists on disk, so only the DN40 reference points at a missing
            ' drawing.
            Db.SaveAs(Path.Combine(Data.Root, "Bibliothèque", "Sanitaire", "Siphon DN50.dwg"), Autodesk.AutoCAD.DatabaseServices.DwgVersion.Current)
        End Using
        ' FolderPath, DwgName and NoArticle come from the parameters. Tarif, Qte and NoPrincipal
        ' are fixed in the statement.
        Const Insert As String = "INSERT INTO [pIns_Reference_Article] ([FolderPath], [DwgName], [Tarif], [NoArticle], [Qte], [NoPrincipal]) VALUES (?, ?, 'SELREVEL', ?, 1, 1)"
        SelrevelTestData.Scalar(Data.DataBase, Insert, "\Sanitaire\", "Siphon DN50.dwg", "362.050")
        SelrevelTestData.Scalar(Data.DataBase, Insert, "\Sanitaire\", "Siphon DN40.dwg", "362.040")
        ' The check works on the shared Pinsert server, which 027's InitDatas makes and fills (here on the test's database).
        Dim Shared_ As Reflection.FieldInfo = GetType(CsPinsertOleDbServer).GetField("_SharedPinsertServer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        ' The shared server in place before the test. Finally restores it for the other tests of
        ' the collection.
        Dim Saved As Object = Shared_.GetValue(Nothing)
        ' Clears the static field, so the SharedPinsertServer read below is not the instance left
        ' by an earlier test.
        Shared_.SetValue(Nothing, Nothing)
        Try
            ' Fills the shared server's data, which the check dialog works on.
            CsPinsertOleDbServer.SharedPinsertServer.FillDatas(True, False)
            OpenBrowser()
            ' BtnRecFiles comes before BtnStart, as the user presses them. Close then ends the
            ' modal dialog so the menu click can return.
            Using SelrevelTestData.OnDialog(Of CFCtrlOptionsInsert)(Sub(D)
                                                                        SelrevelTestData.Find(Of Infragistics.Win.Misc.UltraButton)(D, "BtnRecFiles").PerformClick()
                                                                        SelrevelTestData.Find(Of Infragistics.Win.Misc.UltraButton)(D, "BtnStart").PerformClick()
                                                                        D.Close()
                                                                    End Sub)
                ' CtxCtrlOptions sits in the drop-down of CtxContrôle, hence the cast to reach
                ' DropDownItems.
                CType(SelrevelTestData.Find(Of Control)(Frm, "LstMateriel").ContextMenuStrip.Items("CtxContrôle"), ToolStripMenuItem).DropDownItems("CtxCtrlOptions").PerformClick()
                Application.DoEvents()
            End Using
            ' Rows are matched on their Original values. A deleted row throws when its current
            ' values are read, so Original is the only version both deleted and unchanged rows can
            ' answer.
            Dim State = Function(Folder As String, Dwg As String) CsPinsertOleDbServer.SharedDsPinsert.pIns_Reference_Article.Cast(Of DataRow).
                Single(Function(R) CStr(R("FolderPath", DataRowVersion.Original)) = Folder AndAlso CStr(R("DwgName", DataRowVersion.Original)) = Dwg).RowState
            ' DN40's drawing is absent, so its row is marked Deleted; DN50's drawing exists, so
            ' its row stays Unchanged.
            Assert.Equal(DataRowState.Deleted, State("\Sanitaire\", "Siphon DN40.dwg"))
            Assert.Equal(DataRowState.Unchanged, State("\Sanitaire\", "Siphon DN50.dwg"))
            ' The references of other folders are left as they are.
            Assert.Equal(DataRowState.Unchanged, State("..\Sanitaire\Coudes", "Coude 88.5 DN50.dwg"))
            Assert.Empty(Messages)
        Finally
            ' Restores the shared server even when an assertion failed.
            Shared_.SetValue(Nothing, Saved)
        End Try
    End Sub

    ''' <summary>
    ''' With one reference to delete, the check must save the deletion and report success in its
    ''' status label.
    ''' </summary>
    <Fact>
    Public Sub CheckOfTheReferences_ReportsSuccessWhenTheDeletionsAreSaved()
        ' Only the DN40 reference, whose drawing does not exist, is added.
        SelrevelTestData.Scalar(Data.DataBase, "INSERT INTO [pIns_Reference_Article] ([FolderPath], [DwgName], [Tarif], [NoArticle], [Qte], [NoPrincipal]) VALUES (?, ?, 'SELREVEL', ?, 1, 1)", "\Sanitaire\", "Siphon DN40.dwg", "362.040")
        Dim Shared_ As Reflection.FieldInfo = GetType(CsPinsertOleDbServer).GetField("_SharedPinsertServer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        Dim Saved As Object = Shared_.GetValue(Nothing)
        Shared_.SetValue(Nothing, Nothing)
        Try
            CsPinsertOleDbServer.SharedPinsertServer.FillDatas(True, False)
            OpenBrowser()
            Dim Status As String = Nothing
            Using SelrevelTestData.OnDialog(Of CFCtrlOptionsInsert)(Sub(D)
                                                                        SelrevelTestData.Find(Of Infragistics.Win.Misc.UltraButton)(D, "BtnRecFiles").PerformClick()
                                                                        SelrevelTestData.Find(Of Infragistics.Win.Misc.UltraButton)(D, "BtnStart").PerformClick()
                                                                        ' Read before Close, while the dialog's controls
                                                                        ' still exist.
                                                                        Status = SelrevelTestData.Find(Of Control)(D, "LblStatus").Text
                                                                        D.Close()
                                                                    End Sub)
                CType(SelrevelTestData.Find(Of Control)(Frm, "LstMateriel").ContextMenuStrip.Items("CtxContrôle"), ToolStripMenuItem).DropDownItems("CtxCtrlOptions").PerformClick()
                Application.DoEvents()
            End Using
            ' The status the check shows once its deletions are written.
            Assert.Equal("Contrôle terminé avec succès...", Status)
            Assert.Empty(Messages)
        Finally
            Shared_.SetValue(Nothing, Saved)
        End Try
    End Sub

    ''' <summary>
    ''' The advanced filter searches the library and its subfolders. It must list matching drawings
    ''' found outside the current folder too.
    ''' </summary>
    <Fact>
    Public Sub AdvancedFilter_ListsTheMatchingDrawingsOfTheStartFolderAndItsSubfolders()
        Using Db As New Autodesk.AutoCAD.DatabaseServices.Database(True, True)
            ' A drawing in Chauffage, outside the listed Sanitaire\Coudes folder.
            Db.SaveAs(Path.Combine(Data.Root, "Bibliothèque", "Chauffage", "Coude 45 DN40.dwg"), Autodesk.AutoCAD.DatabaseServices.DwgVersion.Current)
        End Using
        OpenBrowser()
        ' The start folder is the library (the dialog's default); the file filter gets "*.dwg".
        Using SelrevelTestData.OnDialog(Of CFFiltre)(Sub(D)
                                                         ' Only the name filter is typed; the start folder
                                                         ' keeps the dialog's default.
                                                         SelrevelTestData.Find(Of Control)(D, "ChpFiltre").Text = "Coude 45"
                                                         SelrevelTestData.Find(Of Infragistics.Win.Misc.UltraButton)(D, "BtnOk").PerformClick()
                                                     End Sub)
            ' The button is in the filter group, which the user expands.
            SelrevelTestData.Find(Of Infragistics.Win.Misc.UltraExpandableGroupBox)(Frm, "ExpGrpOptFiltre").Expanded = True
            ' Pressed only after its group box has been expanded.
            SelrevelTestData.Find(Of Infragistics.Win.Misc.UltraButton)(Frm, "BtnAdvanceFiltre").PerformClick()
            Application.DoEvents()
        End Using
        ' Names are sorted before comparing, so the grid's row order does not matter.
        Assert.Equal({"Coude 45 DN40.dwg", "Coude 45 DN50.dwg"}, Files.Rows.Cast(Of UltraGridRow).Select(Function(R) R.Cells("DwgName").Text).OrderBy(Function(N) N))
        ' The filter is kept among the recent ones.
        Assert.Contains("Coude 45", CsRegistre.GetRegRecent("SSINSERT\RecentFlt0").Cast(Of String))
        ' No message box appeared during the search.
        Assert.Empty(Messages)
    End Sub

    ''' <summary>
    ''' For a welding materiel, BtnSouder must raise BtnInsert marked as a weld, with the selected
    ''' drawing.
    ''' </summary>
    <Fact>
    Public Sub Souder_RaisesBtnInsertAsAWeldForAWeldingMateriel()
        OpenBrowser()
        SelectFile("Coude 88.5 DN50.dwg")
        ' GEBERIT PE is a welding materiel: the button is offered.
        SelrevelTestData.Find(Of Infragistics.Win.Misc.UltraButton)(Frm, "BtnSouder").PerformClick()
        ' Exactly one event, raised by the weld button and carrying its name.
        Dim e As InsertEventArgs = Assert.Single(Inserted)
        Assert.Equal("BtnSouder", e.BtnName)
        Assert.False(e.OpenDwg)
        Assert.Equal("Coude 88.5 DN50.dwg", e.FileName)
        Assert.Equal(Path.Combine(Library, "Coude 88.5 DN50.dwg"), Path.GetFullPath(e.SelectedDwgFiles.Single().Replace("\", "/")))
        ' Like an insertion, a weld hides the floating window.
        Assert.False(Frm.Visible)
    End Sub

    ''' <summary>
    ''' Renaming a symbol must move its file and list it again under the new name.
    ''' </summary>
    <Fact>
    Public Sub RenameOfASymbol_MovesItsFileAndRelistsIt()
        OpenBrowser()
        SelectFile("Coude 45 DN50.dwg")
        Using SelrevelTestData.OnDialog(Of CFDlgInsert)(Sub(D)
                                                            ' The name is typed without extension; the renamed
                                                            ' file gets ".dwg".
                                                            SelrevelTestData.Find(Of Control)(D, "ChpDialogue1").Text = "Coude 45 DN56"
                                                            SelrevelTestData.Find(Of Infragistics.Win.Misc.UltraButton)(D, "BtnOk").PerformClick()
                                                        End Sub)
            ClickMenu("CtxRenommer")
        End Using
        ' The old file is gone and the new one exists, so the file was moved rather than copied.
        Assert.False(File.Exists(Path.Combine(Library, "Coude 45 DN50.dwg")))
        Assert.True(File.Exists(Path.Combine(Library, "Coude 45 DN56.dwg")))
        Assert.Null(FileRow("Coude 45 DN50.dwg"))
        Assert.NotNull(FileRow("Coude 45 DN56.dwg"))
        Assert.Empty(Messages)
    End Sub

    ''' <summary>
    ''' A name already taken by another symbol must be reported, and neither file may change.
    ''' </summary>
    <Fact>
    Public Sub RenameOfASymbol_ToTheNameOfAnotherSymbol_IsRefused()
        OpenBrowser()
        SelectFile("Coude 45 DN50.dwg")
        Using SelrevelTestData.OnDialog(Of CFDlgInsert)(Sub(D)
                                                            Dim NewName = SelrevelTestData.Find(Of Control)(D, "ChpDialogue1")
                                                            ' The field gets focus first, so moving focus to
                                                            ' BtnOk next makes it leave the field and run its
                                                            ' check.
                                                            NewName.Focus() : NewName.Text = "Coude 88.5 DN50"
                                                            ' Leaving the field checks the new name; the old one is put back.
                                                            SelrevelTestData.Find(Of Control)(D, "BtnOk").Focus()
                                                            SelrevelTestData.Find(Of Infragistics.Win.Misc.UltraButton)(D, "BtnOk").PerformClick()
                                                        End Sub)
            ClickMenu("CtxRenommer")
        End Using
        ' Exactly one message: the duplicate-name report.
        Assert.Equal({"Renommer: Ce Nom de Symbole existe déjà !."}, Messages)
        Assert.True(File.Exists(Path.Combine(Library, "Coude 45 DN50.dwg")))
        Assert.True(File.Exists(Path.Combine(Library, "Coude 88.5 DN50.dwg")))
    End Sub

    ''' <summary>
    ''' A name holding a slash must fail the rename with an error message, and the original file
    ''' must stay.
    ''' </summary>
    <Fact>
    Public Sub RenameOfASymbol_ToANameHoldingASlash_IsReportedAndKeepsTheFile()
        OpenBrowser()
        SelectFile("Coude 45 DN50.dwg")
        Using SelrevelTestData.OnDialog(Of CFDlgInsert)(Sub(D)
                                                            Dim NewName = SelrevelTestData.Find(Of Control)(D, "ChpDialogue1")
                                                            ' Entered the same way as the duplicate name, so
                                                            ' leaving the field checks it before OK.
                                                            NewName.Focus() : NewName.Text = "Coude 45 DN50/40"
                                                            SelrevelTestData.Find(Of Control)(D, "BtnOk").Focus()
                                                            SelrevelTestData.Find(Of Infragistics.Win.Misc.UltraButton)(D, "BtnOk").PerformClick()
                                                        End Sub)
            ClickMenu("CtxRenommer")
        End Using
        ' The only message shown is the rename error.
        Assert.Equal({"Renommer un Symbole: Une Erreur c'est produite lors du renommage du symbole !."}, Messages)
        Assert.True(File.Exists(Path.Combine(Library, "Coude 45 DN50.dwg")))
    End Sub

    ''' <summary>
    ''' Deleting a symbol asks first; after the answer, its file and row must be gone.
    ''' </summary>
    <Fact>
    Public Sub DeleteOfASymbol_RemovesItsFileAfterTheQuestion()
        OpenBrowser()
        SelectFile("Coude 45 DN50.dwg")
        ClickMenu("CtxSupprimer")
        ' The question's title starts with "Supression de", so Closer answers Yes.
        Assert.Equal({"Supression de <Coude 45 DN50.dwg>: Voulez-vous vraiment Supprimer ce Symbole ?."}, Messages)
        Assert.False(File.Exists(Path.Combine(Library, "Coude 45 DN50.dwg")))
        Assert.True(File.Exists(Path.Combine(Library, "Coude 88.5 DN50.dwg")))
        ' Only "Coude 88.5 DN50" remains listed.
        Assert.Equal(1, Files.Rows.Count)
    End Sub

    ''' <summary>
    ''' Replacing text in the names of the files selected in the folder tab renames them on disk and
    ''' refreshes the symbol list.
    ''' </summary>
    <Fact>
    Public Sub ReplaceInTheFolderTab_RenamesTheSelectedFiles()
        ' The folder tab opens on the last folder it showed.
        Using Key = Registry.CurrentUser.CreateSubKey(InsertKey)
            ' Written at the root of the settings key, which the constructor recreated; the folder
            ' tab opens on Library.
            Key.SetValue("FileExplorerPath", Library)
        End Using
        OpenBrowser()
        ' Selecting the Dossiers tab shows the folder list read from FileExplorerPath.
        CType(SelrevelTestData.Find(Of Control)(Frm, "Tab"), Infragistics.Win.UltraWinTabControl.UltraTabControl).Tabs("Dossiers").Selected = True
        Dim List = SelrevelTestData.Find(Of Infragistics.Win.UltraWinListView.UltraListView)(Frm, "LvwFiles")
        ' Two items, the two drawings of Library.
        Assert.Equal(2, List.Items.Count)
        ' Every listed file is selected, so the replace applies to both.
        For Each Item In List.Items.All : List.SelectedItems.Add(Item) : Next
        Application.DoEvents()
        SelrevelTestData.Find(Of Control)(Frm, "ChpHldString").Text = "DN50"
        SelrevelTestData.Find(Of Control)(Frm, "ChpNewString").Text = "DN56"
        SelrevelTestData.Find(Of Infragistics.Win.Misc.UltraButton)(Frm, "BtnReplace").PerformClick()
        Application.DoEvents()
        ' Closer answers Yes to the "Renommer" confirmation, so the renaming goes ahead.
        Assert.Equal({"Renommer: Voulez-vous vraiment Renommer les Fichiers listés ?."}, Messages)
        ' Every occurrence found is replaced in both names, and the files keep their extension.
        Assert.Equal({"Coude 45 DN56.dwg", "Coude 88.5 DN56.dwg"}, Directory.GetFiles(Library).Select(Function(F) Path.GetFileName(F)).OrderBy(Function(N) N))
        ' The symbol list is read again.
        Assert.NotNull(FileRow("Coude 45 DN56.dwg"))
        Assert.Null(FileRow("Coude 45 DN50.dwg"))
    End Sub

    ''' <summary>
    ''' The text to replace must be found whatever its case.
    ''' </summary>
    <Fact>
    Public Sub ReplaceInTheFolderTab_FindsTheTextWhateverItsCase()
        Using Key = Registry.CurrentUser.CreateSubKey(InsertKey)
            Key.SetValue("FileExplorerPath", Library)
        End Using
        OpenBrowser()
        CType(SelrevelTestData.Find(Of Control)(Frm, "Tab"), Infragistics.Win.UltraWinTabControl.UltraTabControl).Tabs("Dossiers").Selected = True
        Dim List = SelrevelTestData.Find(Of Infragistics.Win.UltraWinListView.UltraListView)(Frm, "LvwFiles")
        For Each Item In List.Items.All : List.SelectedItems.Add(Item) : Next
        Application.DoEvents()
        ' Lowercase "dn50" must still match the uppercase "DN50" in the file names.
        SelrevelTestData.Find(Of Control)(Frm, "ChpHldString").Text = "dn50"
        SelrevelTestData.Find(Of Control)(Frm, "ChpNewString").Text = "DN56"
        SelrevelTestData.Find(Of Infragistics.Win.Misc.UltraButton)(Frm, "BtnReplace").PerformClick()
        Application.DoEvents()
        ' The replacement is written as typed ("DN56"), not in the case of the text it replaced.
        Assert.Equal({"Coude 45 DN56.dwg", "Coude 88.5 DN56.dwg"}, Directory.GetFiles(Library).Select(Function(F) Path.GetFileName(F)).OrderBy(Function(N) N))
    End Sub

    ''' <summary>
    ''' The block chosen in the CFDynamicBloc dialog must be saved as the drawing's DynBlockName,
    ''' flagged dynamic, and shown in the grid.
    ''' </summary>
    <Fact>
    Public Sub DynamicBlockOfASymbol_IsSavedAsItsOptionRow()
        ' The symbol's drawing holds one block.
        Using Db As New Autodesk.AutoCAD.DatabaseServices.Database(True, True)
            ' Inside the transaction, the COUDE45 block record is added to the block table and
            ' registered with the transaction. Commit makes it part of the drawing before SaveAs.
            Using Tr = Db.TransactionManager.StartTransaction()
                Dim Table = CType(Tr.GetObject(Db.BlockTableId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForWrite), Autodesk.AutoCAD.DatabaseServices.BlockTable)
                Dim Block As New Autodesk.AutoCAD.DatabaseServices.BlockTableRecord With {.Name = "COUDE45"}
                Table.Add(Block)
                Tr.AddNewlyCreatedDBObject(Block, True)
                Tr.Commit()
            End Using
            ' Overwrites the empty drawing the constructor wrote, so the listed symbol now holds
            ' COUDE45.
            Db.SaveAs(Path.Combine(Library, "Coude 45 DN50.dwg"), Autodesk.AutoCAD.DatabaseServices.DwgVersion.Current)
        End Using
        ' 027 CsInsertSymbole: the host lists the blocks of the drawing.
        AddHandler Frm.DynBlockList, Sub(sender, e)
                                         ' The browser asks its host for the drawing's blocks. The
                                         ' list is filled only when the given path names an
                                         ' existing file.
                                         If File.Exists(e.FullFolderPath) Then Frm.ListDynBlock = LorbeNia.CsDynBlocks.GetListDynBloc(e.FullFolderPath)
                                     End Sub
        OpenBrowser()
        SelectFile("Coude 45 DN50.dwg")
        ' Filled inside the dialog callback, so the offered names can be checked after the dialog
        ' closes.
        Dim Offered As New List(Of String)
        Using SelrevelTestData.OnDialog(Of CFDynamicBloc)(Sub(D)
                                                              ' All the blocks of the drawing, not only the dynamic ones.
                                                              SelrevelTestData.Find(Of Infragistics.Win.UltraWinEditors.UltraCheckEditor)(D, "OptBlockDynamic").Checked = False
                                                              Offered.AddRange(SelrevelTestData.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(D, "CbDynBlockName").Items.Select(Function(I) I.DisplayText))
                                                              SelrevelTestData.Find(Of Infragistics.Win.Misc.UltraButton)(D, "BtnOk").PerformClick()
                                                          End Sub)
            ClickMenu("CtxOptBlocDynamic")
        End Using
        ' Exactly one name is offered: the drawing's only block.
        Assert.Equal({"COUDE45"}, Offered)
        Assert.Empty(Messages)
        Const Where As String = " FROM [pIns_Opt_ListInsert] WHERE [FolderPath] = ? AND [DwgName] = ?"
        Assert.Equal("COUDE45", SelrevelTestData.Scalar(Data.DataBase, "SELECT [DynBlockName]" & Where, "..\Sanitaire\Coudes", "Coude 45 DN50.dwg"))
        ' A chosen block name is saved with IsDynamic True.
        Assert.True(CBool(SelrevelTestData.Scalar(Data.DataBase, "SELECT [IsDynamic]" & Where, "..\Sanitaire\Coudes", "Coude 45 DN50.dwg")))
        ' The grid row shows the saved block name without reopening the browser.
        Assert.Equal("COUDE45", FileRow("Coude 45 DN50.dwg").Cells("DynBlockName").Text)
    End Sub

    ''' <summary>
    ''' Confirming the dialog without choosing a block must still write an option row, with an empty
    ''' name and IsDynamic False.
    ''' </summary>
    <Fact>
    Public Sub DynamicBlockOfASymbol_LeftEmpty_IsSavedAsNotDynamic()
        OpenBrowser()
        SelectFile("Coude 45 DN50.dwg")
        ' OK is pressed with the combo left empty.
        Using SelrevelTestData.OnDialog(Of CFDynamicBloc)(Sub(D) SelrevelTestData.Find(Of Infragistics.Win.Misc.UltraButton)(D, "BtnOk").PerformClick())
            ClickMenu("CtxOptBlocDynamic")
        End Using
        Assert.Empty(Messages)
        Const Where As String = " FROM [pIns_Opt_ListInsert] WHERE [FolderPath] = ? AND [DwgName] = ?"
        ' The empty choice is stored as an empty string.
        Assert.Equal("", SelrevelTestData.Scalar(Data.DataBase, "SELECT [DynBlockName]" & Where, "..\Sanitaire\Coudes", "Coude 45 DN50.dwg"))
        Assert.False(CBool(SelrevelTestData.Scalar(Data.DataBase, "SELECT [IsDynamic]" & Where, "..\Sanitaire\Coudes", "Coude 45 DN50.dwg")))
    End Sub

    ''' <summary>
    ''' An article added from the catalogue must be saved as a reference of the selected symbol. As
    ''' the symbol's first article, it becomes its main one.
    ''' </summary>
    <Fact>
    Public Sub ArticleAddedFromTheCatalogue_IsSavedAsReferenceOfTheSymbol()
        ' Puts the article into the catalogue the dialog lists, so it can be picked.
        SelrevelTestData.Scalar(Data.Catalogue, "INSERT INTO [Article Texte] ([Tarif], [NoArticle], [Désignation]) VALUES (?, ?, ?)", "SELREVEL", "361.045", "Coude 45° PE")
        OpenBrowser()
        SelectFile("Coude 45 DN50.dwg")
        Using SelrevelTestData.OnDialog(Of CFRefArticles)(Sub(D)
                                                              Dim Catalogue = SelrevelTestData.Find(Of UltraGrid)(D, "GridCatalogue")
                                                              ' Single fails unless exactly one catalogue row has
                                                              ' this number.
                                                              Dim Article = Catalogue.Rows.Cast(Of UltraGridRow).Single(Function(R) R.Cells("NoArticle").Text = "361.045")
                                                              Catalogue.Selected.Rows.Clear()
                                                              Article.Selected = True
                                                              ' Adds the selected catalogue row to the symbol's
                                                              ' articles.
                                                              Catalogue.ContextMenuStrip.Items("CtxCatAddArticle").PerformClick()
                                                              ' Setting DialogResult closes the modal dialog,
                                                              ' which leads to the save question.
                                                              D.DialogResult = DialogResult.OK
                                                          End Sub)
            ClickMenu("CtxReference")
        End Using
        ' Closer answers Yes to the "Références de symbole" question, so the reference is written.
        Assert.Equal({"Références de symbole: Des Modifications ont été apportées aux Références de symbole !." & vbCrLf & "Voulez-vous les sauvegardées ?."}, Messages)
        ' A reference is looked up by folder, drawing name and article number.
        Const Where As String = " FROM [pIns_Reference_Article] WHERE [FolderPath] = ? AND [DwgName] = ? AND [NoArticle] = ?"
        Assert.Equal("SELREVEL", SelrevelTestData.Scalar(Data.DataBase, "SELECT [Tarif]" & Where, "..\Sanitaire\Coudes", "Coude 45 DN50.dwg", "361.045"))
        ' The first article of a symbol is its main one.
        Assert.True(CBool(SelrevelTestData.Scalar(Data.DataBase, "SELECT [NoPrincipal]" & Where, "..\Sanitaire\Coudes", "Coude 45 DN50.dwg", "361.045")))
    End Sub

    ''' <summary>
    ''' Changing the quantity of a reference the symbol already has must update that reference.
    ''' </summary>
    <Fact>
    Public Sub QuantityOfAnExistingReference_IsSaved()
        OpenBrowser()
        SelectFile("Coude 88.5 DN50.dwg")
        Using SelrevelTestData.OnDialog(Of CFRefArticles)(Sub(D)
                                                              ' Types 3 into the Qte cell of the first article
                                                              ' row, the symbol's existing reference 361.050.
                                                              SelrevelTestData.TypeIn(SelrevelTestData.Find(Of UltraGrid)(D, "GridArticle"), 0, "Qte", "3")
                                                              D.DialogResult = DialogResult.OK
                                                          End Sub)
            ClickMenu("CtxReference")
        End Using
        ' No "Nouvel Article" message may appear for this edit.
        Assert.DoesNotContain(Messages, Function(M) M.StartsWith("Nouvel Article"))
        ' The quantity of the existing reference is now 3.
        Assert.Equal(3.0, CDbl(SelrevelTestData.Scalar(Data.DataBase, "SELECT [Qte] FROM [pIns_Reference_Article] WHERE [DwgName] = ? AND [NoArticle] = ?", "Coude 88.5 DN50.dwg", "361.050")))
    End Sub

    ''' <summary>
    ''' Releases everything a test left: timer, forms, registry values and test data.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stopped first, so no tick runs while the forms are being disposed.
        Closer.Dispose()
        ' The reference window that the browser keeps for its next opening.
        For Each F As Form In Application.OpenForms.OfType(Of CFRefArticles)().ToList() : F.Dispose() : Next
        ' Disposes the browser, opened modeless by every test.
        Frm.Dispose()
        ' Removes every setting written during the test.
        Registry.CurrentUser.DeleteSubKeyTree(InsertKey, False)
        Using Key = Registry.CurrentUser.CreateSubKey(AppKey)
            ' Puts BiblioDir back as the constructor found it.
            If SavedBiblio Is Nothing Then Key.DeleteValue("BiblioDir", False) Else Key.SetValue("BiblioDir", SavedBiblio)
        End Using
        ' Last, since the forms and registry values above pointed into its folders.
        Data.Dispose()
    End Sub
End Class
