Imports System.Data
Imports Microsoft.Win32
Imports TelreNex

''' <summary>
''' 020_TelreNex's data servers on databases made from the schema in 020_TelreNex/Data (an Access
''' file being a SQLite file for the OleDb stand-in, made with sqlite3 as setup.sh does): each
''' server fills its DataSet through the TableAdapters, writes a new row back through them, and a
''' new server instance reads it again.
''' </summary>
<Collection("SSAPPLICATION")>
Public Class TelreNexTests
    Implements IDisposable

    ''' <summary>
    ''' Registry subkeys under HKEY_CURRENT_USER that the catalogue tests write to. Every write goes
    ''' through SetUserValue, so Dispose can put back what was there before.
    ''' </summary>
    Private Const AppKey As String = "SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION"
    Private Const CatalogueKey As String = "SOFTWARE\SELRILIN\SELREVEL\SSCATALOGUE"
    ''' <summary>
    ''' The folder name holds a fresh GUID, and xUnit builds a new instance for each test, so every
    ''' test gets its own databases. Dispose can then delete the whole tree without touching another
    ''' test's files.
    ''' </summary>
    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "TelreNexTests_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Db As String
    ''' <summary>
    ''' Holds one entry per registry value that SetUserValue overwrote, as (key, name, previous
    ''' value). The previous value is Nothing when the value did not exist; Dispose replays the
    ''' entries in the order they were saved.
    ''' </summary>
    Private ReadOnly SavedValues As New List(Of Tuple(Of String, String, Object))

    ''' <summary>
    ''' Each test starts from a base built only from the schema script. The servers' fills therefore
    ''' see nothing but what the script creates and what the test itself inserts.
    ''' </summary>
    Public Sub New()
        Db = MakeDb(Path.Combine(Dir, "Data", "SELREVEL.accdb"), "SELREVEL.sql")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Saved In SavedValues
            ' CreateSubKey opens the key, or creates it if it is gone, so the restore still works
            ' when the key was removed during the test.
            Using k = Registry.CurrentUser.CreateSubKey(Saved.Item1)
                ' A saved Nothing means the value was absent before the test, so it is deleted
                ' rather than set. The False argument keeps DeleteValue from throwing when the
                ' value is already missing.
                If Saved.Item3 Is Nothing Then k.DeleteValue(Saved.Item2, False) Else k.SetValue(Saved.Item2, Saved.Item3)
            End Using
        Next
        ' The registry is restored first, then the per-test folder is removed recursively. The
        ' folder only exists once RunSql has created it, hence the Exists check.
        If Directory.Exists(Dir) Then Directory.Delete(Dir, True)
    End Sub

    ''' <summary>The folder 020_TelreNex/Data, found upwards from the test assembly.</summary>
    Private Shared Function SqlDir() As String
        ' CodeBase is a URI, so it goes through Uri.LocalPath to become a file path before the
        ' search climbs from the assembly's folder.
        Dim d = Path.GetDirectoryName(New Uri(GetType(TelreNexTests).Assembly.CodeBase).LocalPath)
        ' Climbs one parent per pass until a folder containing 020_TelreNex/Data is found. At the
        ' filesystem root GetDirectoryName returns Nothing and the loop stops.
        Do Until d Is Nothing OrElse Directory.Exists(Path.Combine(d, "020_TelreNex", "Data"))
            d = Path.GetDirectoryName(d)
        Loop
        Return Path.Combine(d, "020_TelreNex", "Data")
    End Function

    ''' <summary>
    ''' Reads each named script from the schema folder and feeds them, in the given order, to a
    ''' single sqlite3 session. A later script, such as SSCVSE.sql after SSDBCAT.sql, can therefore
    ''' rely on the tables of an earlier one. Returns Target.
    ''' </summary>
    Private Shared Function MakeDb(Target As String, ParamArray Scripts() As String) As String
        Return RunSql(Target, Scripts.Select(Function(Script) File.ReadAllText(Path.Combine(SqlDir(), Script))).ToArray())
    End Function

    ''' <summary>
    ''' Used both to build a base and to add rows to an existing base before a server opens it. The
    ''' sqlite3 tool creates the file when it is missing.
    ''' </summary>
    Private Shared Function RunSql(Target As String, ParamArray Sql() As String) As String
        ' SQLite creates the database file but not its folder, so the folder must exist before
        ' sqlite3 opens Target.
        Directory.CreateDirectory(Path.GetDirectoryName(Target))
        ' -bail makes sqlite3 stop at the first failing statement and exit with a nonzero code.
        ' The path is quoted so spaces in the temp path survive. The SQL goes in through standard
        ' input, not the command line.
        Dim Info As New Diagnostics.ProcessStartInfo("sqlite3", "-bail """ & Target & """") With {.UseShellExecute = False, .RedirectStandardInput = True}
        Using p = Diagnostics.Process.Start(Info)
            ' The strings are written back to back with no separator, so each one must end its own
            ' statements; the inline inserts all end with ";".
            For Each Statements In Sql
                p.StandardInput.Write(Statements)
            Next
            ' Closing standard input tells sqlite3 there is no more SQL. Without it sqlite3 keeps
            ' waiting and WaitForExit never returns.
            p.StandardInput.Close()
            p.WaitForExit()
            ' A failing script fails the test right here in setup, instead of later as a confusing
            ' fill error.
            Assert.Equal(0, p.ExitCode)
        End Using
        Return Target
    End Function

    ''' <summary>
    ''' Reads the current value first, getting Nothing if it is absent, and only then overwrites it.
    ''' An Integer is written as a DWORD and a String as a string value.
    ''' </summary>
    Private Sub SetUserValue(Key As String, Name As String, Value As Object)
        Using k = Registry.CurrentUser.CreateSubKey(Key)
            SavedValues.Add(Tuple.Create(Key, Name, k.GetValue(Name)))
            k.SetValue(Name, Value)
        End Using
    End Sub

    <Fact>
    Public Sub DatasServer_FillsAndWritesClientsBack()
        ' The server loads as soon as it is constructed, which is why DataLoaded can be checked
        ' straight away.
        Dim Server As New CsDatasOleDbServer(sTypeDatas.OleDb, True, Db, True)
        Assert.True(Server.DataLoaded)
        ' The fill itself writes the default client 0 when the base has none.
        Assert.Equal(1, Server.DataSetDatas.sCom_Client.Count)

        Dim Client = Server.DataSetDatas.sCom_Client.NewsCom_ClientRow()
        Client.EntryID = "T1" : Client.NoClient = 42 : Client.Nom = "Dupont"
        Server.DataSetDatas.sCom_Client.AddsCom_ClientRow(Client)
        ' The returned status counts the rows sent by kind. Here exactly one added row is
        ' expected, beside the default client written during the fill.
        Dim Status = Server.UpdatesComDatas()
        Assert.False(Status.UpdateError)
        Assert.Equal(1, Status.DatasAdded)

        ' A second instance reads from the file itself, so a count of 2 (the default client plus
        ' T1) proves the row reached the base and not just the first DataSet.
        Dim Reread As New CsDatasOleDbServer(sTypeDatas.OleDb, True, Db, True)
        Assert.Equal(2, Reread.DataSetDatas.sCom_Client.Count)
        Assert.Equal("Dupont", Reread.DataSetDatas.sCom_Client.FindByEntryID("T1").Nom)

        ' Editing a loaded row marks it Modified, so the next update reports one modification. A
        ' third instance then confirms the new name was stored.
        Reread.DataSetDatas.sCom_Client.FindByEntryID("T1").Nom = "Durand"
        Assert.Equal(1, Reread.UpdatesComDatas().DatasModified)
        Assert.Equal("Durand", New CsDatasOleDbServer(sTypeDatas.OleDb, True, Db, True).DataSetDatas.sCom_Client.FindByEntryID("T1").Nom)
    End Sub

    <Fact>
    Public Sub PinsertServer_FillsAndWritesMaterielBack()
        Dim Server As New CsPinsertOleDbServer(True, Db, True)
        Assert.True(Server.DataLoaded)
        ' Unlike the clients table, pIns_Materiel gets no default rows from the fill, so it starts
        ' empty.
        Assert.Equal(0, Server.DataSetPinsert.pIns_Materiel.Count)

        Dim Row = Server.DataSetPinsert.pIns_Materiel.NewpIns_MaterielRow()
        Row.CFC = "SS_S" : Row.Materiel = "Acier" : Row.FolderPath = "Sanitaire"
        Server.DataSetPinsert.pIns_Materiel.AddpIns_MaterielRow(Row)
        Dim Status = Server.UpdatepIns_MaterielDatas()
        Assert.False(Status.UpdateError)
        Assert.Equal(1, Status.DatasAdded)

        Dim Reread As New CsPinsertOleDbServer(True, Db, True)
        ' The lookup takes both CFC and Materiel, so the table's key is made of those two columns.
        Dim Found = Reread.DataSetPinsert.pIns_Materiel.FindByCFCMateriel("SS_S", "Acier")
        Assert.NotNull(Found)
        Assert.Equal("Sanitaire", Found.FolderPath)

        ' Delete marks the row Deleted rather than dropping it from the table. That mark is what
        ' lets the update send a delete; the fresh instance below confirms the table is empty
        ' again.
        Found.Delete()
        Assert.Equal(1, Reread.UpdatepIns_MaterielDatas().DatasDeleted)
        Assert.Equal(0, New CsPinsertOleDbServer(True, Db, True).DataSetPinsert.pIns_Materiel.Count)
    End Sub

    <Fact>
    Public Sub AcDatasServer_FillsAndWritesCadNormBack()
        Dim Server As New CsAcDatasOleDbServer(sTypeDatas.OleDb, True, Db, True)
        Assert.True(Server.DatasLoaded)
        ' The fill itself writes the five default XREF aliases when the base lacks them.
        Assert.Equal(5, Server.DataSetCadNorm.CadNorm_Alias.Count)

        Dim Row = Server.DataSetCadNorm.CadNorm_Alias.NewCadNorm_AliasRow()
        Row.AliasName = "EAU" : Row.LayerName = "SAN-EAU" : Row.ColorIndex = 5
        Server.DataSetCadNorm.CadNorm_Alias.AddCadNorm_AliasRow(Row)
        Dim Status = Server.UpdateDb_CadNorm()
        Assert.False(Status.UpdateError)
        Assert.Equal(1, Status.DatasAdded)

        Dim Reread As New CsAcDatasOleDbServer(sTypeDatas.OleDb, True, Db, True)
        ' 6 = the 5 default aliases written during the first fill + EAU. XREF_0 is looked up to
        ' show the defaults were stored, not only held in memory.
        Assert.Equal(6, Reread.DataSetCadNorm.CadNorm_Alias.Count)
        Assert.NotNull(Reread.DataSetCadNorm.CadNorm_Alias.FindByAliasName("XREF_0"))
        Dim Found = Reread.DataSetCadNorm.CadNorm_Alias.FindByAliasName("EAU")
        Assert.Equal("SAN-EAU", Found.LayerName)
        ' CInt makes the check an integer comparison, whatever numeric type the column has.
        Assert.Equal(5, CInt(Found.ColorIndex))
    End Sub

    <Fact>
    Public Sub AcDatasServer_SaveAfterLoad_SendsNoUnchangedCadNormRow()
        ' Only the key columns are given, so every other column is left for the load to fill with
        ' its defaults.
        RunSql(Db, "INSERT INTO [CadNorm_Groupe] ([GroupeName]) VALUES ('SAN');",
                   "INSERT INTO [CadNorm_Alias] ([AliasName], [LayerName]) VALUES ('EAU', 'SAN-EAU');")
        ' The load gives the rows their defaults (Modified, Id...) and writes them to the base at once.
        Dim Server As New CsAcDatasOleDbServer(sTypeDatas.OleDb, True, Db, True)
        Assert.True(Server.DatasLoaded)
        ' The load has already written its defaults, so an update right afterwards should find
        ' nothing modified. A nonzero count here would mean unchanged rows are sent again.
        Dim Status = Server.UpdateDb_CadNorm()
        Assert.False(Status.UpdateError)
        Assert.Equal(0, Status.DatasModified)
    End Sub

    <Fact>
    Public Sub CatalogueServer_FillsTarifAndWritesUnitsBack()
        Dim CatalogueDir = Path.Combine(Dir, "Catalogues")
        MakeDb(Path.Combine(CatalogueDir, "SSCVSE.accdb"), "SSDBCAT.sql", "SSCVSE.sql")
        ' The settings setup.sh writes, pointed at this folder (CkLocal: the local support folder).
        SetUserValue(AppKey, "CkLocal", 1)
        SetUserValue(AppKey, "AppSupportLocal", Dir)
        SetUserValue(AppKey, "CatalogueDir", CatalogueDir)
        SetUserValue(AppKey, "OledbProvider", "Microsoft.ACE.OLEDB.12.0")
        SetUserValue(AppKey, "OleDbCatalogueConnectionString", "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Path.Combine(CatalogueDir, "SSCVSE.accdb"))
        ' This value picks the tarif the server loads; the assert below expects exactly one tarif
        ' row, and it must be this one.
        SetUserValue(CatalogueKey, "Tarif", "SELREVEL")

        ' No path is passed in: the server takes its catalogue location and connection from the
        ' registry values set above.
        Dim Server As New CsCatalogueOleDbServer(True, True)
        Assert.True(Server.DataLoaded)
        Assert.Equal("SELREVEL", Server.DataSetCatalogue.Article_Tarifs.Single().Tarif)

        ' A catalogue's units start with unit 0 (the load's check adds it when units exist without it).
        Server.DataSetCatalogue.Article_Unité.AddArticle_UnitéRow(0, "")
        Server.DataSetCatalogue.Article_Unité.AddArticle_UnitéRow(3, "m2")
        ' UpdateUnités reports success as a Boolean rather than as a status object.
        Assert.True(Server.UpdateUnités())

        Dim Reread As New CsCatalogueOleDbServer(True, True)
        Assert.True(Reread.DataLoaded)
        Assert.Equal("m2", Reread.DataSetCatalogue.Article_Unité.FindByNoUnité(3).Unité)
    End Sub

    ''' <summary>The catalogue settings of CatalogueServer_FillsTarifAndWritesUnitsBack; returns the catalogue.</summary>
    Private Function MakeCatalogue() As String
        Dim CatalogueDir = Path.Combine(Dir, "Catalogues")
        Dim Catalogue = MakeDb(Path.Combine(CatalogueDir, "SSCVSE.accdb"), "SSDBCAT.sql", "SSCVSE.sql")
        SetUserValue(AppKey, "CkLocal", 1)
        SetUserValue(AppKey, "AppSupportLocal", Dir)
        SetUserValue(AppKey, "CatalogueDir", CatalogueDir)
        SetUserValue(AppKey, "OledbProvider", "Microsoft.ACE.OLEDB.12.0")
        ' Uses the path MakeDb returned, so the connection string always names the file just
        ' built. Callers can then add rows with RunSql before any server loads it.
        SetUserValue(AppKey, "OleDbCatalogueConnectionString", "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Catalogue)
        SetUserValue(CatalogueKey, "Tarif", "SELREVEL")
        Return Catalogue
    End Function

    <Fact>
    Public Sub CatalogueServer_UnitsWithoutUnitZero_LoadAddsIt()
        ' Puts unit 3 into a catalogue that has no unit 0, the case the load's check repairs.
        RunSql(MakeCatalogue(), "INSERT INTO [Article Unité] ([NoUnité], [Unité]) VALUES (3, 'm2');")
        ' Whatever AnswerBoxes returns stays in force while the servers load and is disposed at
        ' End Using.
        Using SelrevelTestData.AnswerBoxes()
            Dim Server As New CsCatalogueOleDbServer(True, True)
            Assert.True(Server.DataLoaded)
            Assert.NotNull(Server.DataSetCatalogue.Article_Unité.FindByNoUnité(0))
            ' A second instance also finds unit 0, so the load wrote it to the file and not only
            ' to its DataSet.
            Assert.NotNull(New CsCatalogueOleDbServer(True, True).DataSetCatalogue.Article_Unité.FindByNoUnité(0))
        End Using
    End Sub

    <Fact>
    Public Sub CatalogueServer_SavingUnits_KeepsTheOtherPendingEdits()
        MakeCatalogue()
        Using SelrevelTestData.AnswerBoxes()
            Dim Server As New CsCatalogueOleDbServer(True, True)
            Assert.True(Server.DataLoaded)
            ' An article text edit is left pending while the units are saved. UpdateUnités must
            ' not discard it, because the UpdateCatalogue call afterwards has to write it too.
            ' Article 361.050 under tarif SELREVEL comes from the catalogue scripts.
            Server.DataSetCatalogue.Article_Texte.FindByTarifNoArticle("SELREVEL", "361.050").Désignation = "Coude 90° PE"
            Server.DataSetCatalogue.Article_Unité.AddArticle_UnitéRow(3, "m2")
            Assert.True(Server.UpdateUnités())
            Assert.False(Server.UpdateCatalogue().UpdateError)

            Dim Reread As New CsCatalogueOleDbServer(True, True)
            Assert.Equal("m2", Reread.DataSetCatalogue.Article_Unité.FindByNoUnité(3).Unité)
            Assert.Equal("Coude 90° PE", Reread.DataSetCatalogue.Article_Texte.FindByTarifNoArticle("SELREVEL", "361.050").Désignation)
        End Using
    End Sub

    <Fact>
    Public Sub ImportData_CopiesOnlyTheNewCadNormGroups()
        Dim Source = MakeDb(Path.Combine(Dir, "Data", "Backup", "SELREVEL.accdb"), "SELREVEL.sql")
        ' The source holds SAN and CHA while the target already holds CHA. The import therefore
        ' counts 2 source rows but adds only 1.
        RunSql(Source, "INSERT INTO [CadNorm_Groupe] ([GroupeName], [Description]) VALUES ('SAN', 'Sanitaire'), ('CHA', 'Chauffage');")
        RunSql(Db, "INSERT INTO [CadNorm_Groupe] ([GroupeName], [Description]) VALUES ('CHA', 'Chauffage');")
        Dim Import As New CsImportData With {.DbSourceVersion = "2025.00.00",
                                             .DbSourceDataOleDbConnection = New CsDatasOleDbConnection(Source, False, True),
                                             .DbCibleDataOleDbConnection = New CsDatasOleDbConnection(Db, False, True)}
        Dim Ended As ImportDataEndEventArgs = Nothing
        ' The handler keeps the arguments of the last EndImport raised. The asserts read them once
        ' the import call has returned.
        AddHandler Import.EndImport, Sub(sender, e) Ended = e

        Assert.Equal(ImportDataResult.Success, Import.ImportCadNorm_Groupe())
        Assert.Equal(2, Ended.RowsCount)
        Assert.Equal(1, Ended.RowsAdd)
        ' The import fills rows in memory; this call writes them to the target. A fresh server
        ' then reads SAN with the source's description.
        Assert.True(Import.UpdateCadNorm_Groupe(False))

        Dim Groupes = New CsAcDatasOleDbServer(sTypeDatas.OleDb, True, Db, True).DataSetCadNorm.CadNorm_Groupe
        Assert.Equal("Sanitaire", Groupes.FindByGroupeName("SAN").Description)
        Assert.NotNull(Groupes.FindByGroupeName("CHA"))
    End Sub

    <Fact>
    Public Sub ImportData_OlderSourceMaterialHeadersKeepTheirNoSortie()
        Dim Source = MakeDb(Path.Combine(Dir, "Data", "Backup", "SELREVEL.accdb"), "SELREVEL.sql")
        RunSql(Source, "INSERT INTO [sMat_Entete] ([NoSortie], [Date], [Objet]) VALUES ('S1', '2012-03-01', 'Chaufferie'), ('S2', '2012-03-02', 'Sanitaire');")
        ' The source is marked as an older base. The test checks that headers from it reach the
        ' target keeping their own NoSortie values, so lookups by S1 and S2 succeed.
        Dim Import As New CsImportData With {.DbSourceVersion = "2010.12.00",
                                             .DbSourceDataOleDbConnection = New CsDatasOleDbConnection(Source, False, True),
                                             .DbCibleDataOleDbConnection = New CsDatasOleDbConnection(Db, False, True)}
        Dim Ended As ImportDataEndEventArgs = Nothing
        AddHandler Import.EndImport, Sub(sender, e) Ended = e

        Assert.Equal(ImportDataResult.Success, Import.ImportMatEntête())
        Assert.Equal(2, Ended.RowsAdd)
        Assert.True(Import.UpdateMatEntête(False))

        Dim Entetes = New CsDatasOleDbServer(sTypeDatas.OleDb, True, Db, True).DataSetDatas.sMat_Entete
        Assert.Equal("Chaufferie", Entetes.FindByNoSortie("S1").Objet)
        Assert.Equal("Sanitaire", Entetes.FindByNoSortie("S2").Objet)
    End Sub

    <Fact>
    Public Sub CtrlData_DeletesSymbolTypesWithoutTheirMateriel()
        ' One type has a matching materiel (Acier) and one does not (Cuivre). Their FolderPath
        ' values are NULL and '' respectively.
        RunSql(Db, "INSERT INTO [pIns_Materiel] ([CFC], [Materiel]) VALUES ('SS_S', 'Acier');",
                   "INSERT INTO [pIns_Type] ([CFC], [Materiel], [Type], [FolderPath]) VALUES ('SS_S', 'Acier', 'Coude', NULL), ('SS_S', 'Cuivre', 'Coude', '');")
        Dim Ctrl As New CsCtrlData(New CsDatasOleDbConnection(Db, False, True))
        Dim Ended As CtrlDataEndEventArgs = Nothing
        AddHandler Ctrl.EndCtrl, Sub(sender, e) Ended = e

        ' Both checks share one handler, so Ended holds CtrlInsType's figures: 2 types checked and
        ' 1 deleted, the Cuivre row.
        Assert.Equal(CtrlDataResult.Success, Ctrl.CtrlInsMateriel())
        Assert.Equal(CtrlDataResult.Success, Ctrl.CtrlInsType())
        Assert.Equal(2, Ended.RowsCount)
        Assert.Equal(1, Ended.RowsDeleted)
        Assert.True(Ctrl.UpdateInsType(False))

        Dim Types = New CsPinsertOleDbServer(True, Db, True).DataSetPinsert.pIns_Type
        Assert.Equal(1, Types.Count)
        ' Only the Acier type survives, and its NULL FolderPath reads back as an empty string.
        Assert.Equal(String.Empty, Types.FindByCFCMaterielType("SS_S", "Acier", "Coude").FolderPath)
    End Sub

    <Fact>
    Public Sub CtrlData_EmptyTableIsNoDataSource()
        Dim Ctrl As New CsCtrlData(New CsDatasOleDbConnection(Db, False, True))
        ' On a fresh base that table has no rows, and the check reports NotDataSource rather than
        ' Success.
        Assert.Equal(CtrlDataResult.NotDataSource, Ctrl.CtrlLyConvert_Model(True))
    End Sub

End Class
