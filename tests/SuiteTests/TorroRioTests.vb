Imports System.Windows.Forms
Imports Microsoft.Win32
Imports TelreNex

''' <summary>
''' 013_TorroRio: the MDI data program. CFMDI is shown on the test's databases (it loads the shared
''' data servers in Shown), its toolbar and menu entries are clicked, the screen each one opens is
''' found among its MDI children, then closed. Message boxes and modal dialogs are answered by a timer.
''' </summary>
<Collection("SSAPPLICATION")>
Public Class TorroRioTests
    Implements IDisposable

    ''' <summary>The shared servers CFMDI loads: emptied for the test (so that they are made on its
    ''' databases), put back afterwards.</summary>
    Private Shared ReadOnly SharedServers As Reflection.FieldInfo() = {
        GetType(CsDatasOleDbServer).GetField("_SharedDatasServer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static),
        GetType(CsPinsertOleDbServer).GetField("_SharedPinsertServer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static),
        GetType(CsAcDatasOleDbServer).GetField("_SharedAcDatasServer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)}

    Private ReadOnly Data As New SelrevelTestData()
    Private ReadOnly SavedServers As Object()
    Private ReadOnly Boxes As New List(Of String)
    Private ReadOnly Closer As New Timer With {.Interval = 50}
    Private ReadOnly Mdi As TorroRio.CFMDI

    Public Sub New()
        SavedServers = SharedServers.Select(Function(F) F.GetValue(Nothing)).ToArray()
        For Each F In SharedServers
            F.SetValue(Nothing, Nothing)
        Next
        ' Every modal window (message box or dialog; the About box is answered by its test) is recorded by its type and text, then closed.
        AddHandler Closer.Tick, Sub()
                                    For Each Box In Application.OpenForms.Cast(Of Form)().Where(Function(F) (F.Modal OrElse F.GetType().Name = "MessageBoxForm") AndAlso Not TypeOf F Is DorriRia.CFAbout).ToList()
                                        Dim Text = Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(Box)
                                        Boxes.Add(Box.GetType().Name & ": " & CStr(Text))
                                        ' A question (save on closing?) is answered No (Mono's message box: its No button).
                                        Dim No = Box.Controls.OfType(Of Button)().FirstOrDefault(Function(B) B.Text.Replace("&", "") = "No")
                                        If No IsNot Nothing Then No.PerformClick() Else Box.Close()
                                    Next
                                End Sub
        Closer.Start()
        SelrevelTestData.MakeDb(Data.DataBase, "Symboles.sql") ' the symbol library rows that setup.sh puts in the base
        Mdi = New TorroRio.CFMDI()
        Mdi.Show()
        SelrevelTestData.Pump()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Closer.Stop()
        Mdi.Close()
        Mdi.Dispose()
        For i As Integer = 0 To SharedServers.Length - 1
            SharedServers(i).SetValue(Nothing, SavedServers(i))
        Next
        Data.Dispose()
    End Sub

    ''' <summary>A toolbar button clicked, as the toolbar reports it; returns the MDI child of type T then open.</summary>
    Private Function Tool(Of T As Form)(Name As String) As T
        SelrevelTestData.ItemClicked(Mdi, "ToolStrip", Name)
        SelrevelTestData.Pump()
        Assert.True(Mdi.MdiChildren.OfType(Of T)().Count() = 1, Name & ": " & String.Join(" | ", Boxes))
        Return Mdi.MdiChildren.OfType(Of T)().Single()
    End Function

    Private Sub Menu(Name As String)
        Dim Items = SelrevelTestData.Find(Of MenuStrip)(Mdi, "MenuStrip").Items.OfType(Of ToolStripMenuItem)().SelectMany(Function(m) m.DropDownItems.OfType(Of ToolStripItem)())
        Items.Single(Function(i) i.Name = Name).PerformClick()
        SelrevelTestData.Pump()
    End Sub

    Private Sub CloseChild(Child As Form)
        Child.Close()
        SelrevelTestData.Pump()
        Assert.False(Mdi.MdiChildren.Contains(Child), Child.Name & " left open: " & String.Join(" | ", Boxes))
    End Sub

    <Fact>
    Public Sub ClientsCatalogueAndMaterials_OpenOnTheDatabase_AndAClientEditIsSaved()
        Assert.True(SelrevelTestData.Find(Of ToolStrip)(Mdi, "ToolStrip").Enabled) ' the data loaded
        Assert.EndsWith("SELREVEL.accdb", Mdi.Text)

        Dim Client = Tool(Of PeltaNia.CFClient)("TsClients")
        ' The default client 0, which the load writes into an empty base, renamed and saved.
        Client.DataSet_Datas.sCom_Client.Single(Function(r) r.NoClient = 0).Nom = "Dupont-Favre"
        SelrevelTestData.ItemClicked(Client, "BdnClient", "BdnSaveItem") ' saved through CFMDI's handler
        Assert.Equal("Dupont-Favre", SelrevelTestData.Scalar(Data.DataBase, "SELECT [Nom] FROM [sCom_Client] WHERE [NoClient] = 0"))
        CloseChild(Client)

        Dim Catalogue = Tool(Of ObnoTia.CFCatalogue)("TsCatalogue")
        Assert.Equal("SELREVEL", Catalogue.Tarif)
        CloseChild(Catalogue)
        CloseChild(Tool(Of LanvoVia.CFsMateriel)("TsMateriel"))
    End Sub

    <Fact>
    Public Sub SymbolLibrary_OpensInWindowsMode_AndListsItsSymbolsWhenOpenedAgain()
        For Each Sym_ As String In {"Coude 88.5 DN50", "Coude 45 DN50"} ' the drawings of the library rows, as setup.sh writes them
            Using Db As New Autodesk.AutoCAD.DatabaseServices.Database(True, True)
                Db.SaveAs(Path.Combine(Data.Root, "Bibliothèque", "Sanitaire", "Coudes", Sym_ & ".dwg"), Autodesk.AutoCAD.DatabaseServices.DwgVersion.Current)
            End Using
        Next
        Data.SetValue("SSAPPLICATION", "BiblioDir", Path.Combine(Data.Root, "Bibliothèque"))
        CloseChild(Tool(Of JalteLio.CFInsertSym)("TsSymboles")) ' opened once before: the MDI form has its binding context
        Dim Sym = Tool(Of JalteLio.CFInsertSym)("TsSymboles")
        Assert.Equal(MelviBex.frmShowMode.Windows, Sym.FormShowMode)
        Assert.Equal(Data.DataBase, Sym.DataSource) ' the symbol tables of the program's database
        Assert.Equal(2, SelrevelTestData.Find(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Sym, "GridFiles").Rows.Count)
        CloseChild(Sym)
    End Sub

    <Fact>
    Public Sub CadNormAndLayerIsolation_OpenOnTheDatabase()
        Dim CadNorm = Tool(Of RenteNor.CFCadNorm)("TsCadNorm")
        Assert.Equal(sTypeDatas.OleDb, CadNorm.DataType) ' a SELREVEL licence: the database, not the XML files
        CloseChild(CadNorm)
        Dim LayerIsol = Tool(Of RenteNor.CFLayerIsol)("TsLayerIsol")
        Assert.Equal(sTypeDatas.OleDb, LayerIsol.DataType)
        CloseChild(LayerIsol)
    End Sub

    <Fact>
    Public Sub ElevationAdded_IsSaved_CalibrationAndPreferencesOpen()
        Dim Elevation = Tool(Of TorroRio.CFAwElevation)("TsElevation")
        SelrevelTestData.TypeIn(SelrevelTestData.Find(Of Control)(Elevation, "GridElevation"), -1, "DisplayTexte", "+1.20", "1.2")
        SelrevelTestData.Find(Of Button)(Elevation, "BtnOk").PerformClick()
        SelrevelTestData.Pump()
        Assert.Equal(1.2, CDbl(SelrevelTestData.Scalar(Data.DataBase, "SELECT [DataValue] FROM [Prp_Elevation] WHERE [DisplayTexte] = '+1.20'")))
        Assert.DoesNotContain(Elevation, Mdi.MdiChildren)

        Menu("TsOptDossiers")
        CloseChild(Mdi.MdiChildren.OfType(Of ZalbeTra.CFPreferences)().Single())
        Assert.True(SelrevelTestData.Find(Of ToolStrip)(Mdi, "ToolStrip").Enabled) ' given back when preferences close
        CloseChild(Tool(Of ZalbeTra.CFAwCalibrage)("TsCalibrage"))
    End Sub

    <Fact>
    Public Sub ImportAndCheck_RefusedWhileAChildIsOpen_ElseOpenWithTheirItems()
        Dim Client = Tool(Of PeltaNia.CFClient)("TsClients")
        Menu("TswImportDatas")
        Menu("TswCtrlDatas")
        Assert.Equal(2, Boxes.Where(Function(b) b.Contains("Vous devez fermer toutes fenêtres")).Count())
        Assert.Single(Mdi.MdiChildren)
        CloseChild(Client)

        Menu("TswImportDatas")
        Dim Import = Mdi.MdiChildren.OfType(Of CFImportDatas)().Single()
        Assert.Equal({"Client", "ApPreferences", "Materiel", "Devis", "Lettre", "Permis"},
                     Enumerable.Range(0, Import.ImportColl.Count).Select(Function(i) Import.ImportColl(i).ImportName))
        CloseChild(Import)

        Menu("TswCtrlDatas")
        Dim Ctrl = Mdi.MdiChildren.OfType(Of CFCtrlDatas)().Single()
        Assert.Equal(9, Ctrl.ControleColl.Count)
        CloseChild(Ctrl)
    End Sub

    <Fact>
    Public Sub About_IsShown_AndItsDueDateChoiceWritten()
        Dim Key As String = "SOFTWARE\SELRILIN\Licence\SELREVEL"
        Dim Roots As RegistryKey() = {Registry.CurrentUser, Registry.LocalMachine}
        Dim Before As Object() = Roots.Select(Function(R) R.OpenSubKey(Key)?.GetValue("ShowMessageEcheance")).ToArray()
        Try
            Registry.CurrentUser.CreateSubKey(Key).SetValue("ShowMessageEcheance", 1) ' the box opens ticked
            Dim ShownTicked As Boolean
            Using SelrevelTestData.OnDialog(Of DorriRia.CFAbout)(Sub(About)
                                                                     ' The licence's message boxes (closed by the timer) first.
                                                                     Do While Application.OpenForms.Cast(Of Form)().Any(Function(F) F.Modal AndAlso F IsNot About)
                                                                         SelrevelTestData.Pump()
                                                                     Loop
                                                                     Dim Ck = SelrevelTestData.Find(Of CheckBox)(About, "CkEndOfEcheance")
                                                                     ShownTicked = Ck.Checked
                                                                     Ck.Checked = False
                                                                     SelrevelTestData.Find(Of Button)(About, "BtnOk").PerformClick()
                                                                 End Sub)
                Menu("AboutToolStripMenuItem")
            End Using
            Assert.True(ShownTicked)
            ' SetXRegBOOL writes under HKLM when that key exists, else under HKCU.
            Dim Root As RegistryKey = If(Registry.LocalMachine.OpenSubKey(Key) IsNot Nothing, Registry.LocalMachine, Registry.CurrentUser)
            Assert.True(0 = CInt(Root.OpenSubKey(Key).GetValue("ShowMessageEcheance")), String.Join(" | ", Boxes))
        Finally
            For i As Integer = 0 To Roots.Length - 1
                Using K = Roots(i).OpenSubKey(Key, True)
                    If K Is Nothing Then Continue For
                    If Before(i) Is Nothing Then K.DeleteValue("ShowMessageEcheance", False) Else K.SetValue("ShowMessageEcheance", Before(i))
                End Using
            Next
        End Try
    End Sub

    <Fact>
    Public Sub J013_Start_ShowsTheMdiWindowOnItsDatabase()
        ' TorroRio.exe started with a registry of its own pointed at new databases (as setup.sh
        ' makes them): its start creates CFMDI, whose title names the database once the data loaded.
        Using Child As New ChildProgram()
            Dim Base As String = Path.Combine(Child.Home, "Data", "SELREVEL.accdb")
            Dim Catalogue As String = Path.Combine(Child.Home, "Catalogues", "SSCVSE.accdb")
            SelrevelTestData.MakeDb(Base, "SELREVEL.sql")
            SelrevelTestData.MakeDb(Catalogue, "SSDBCAT.sql", "SSCVSE.sql")
            Const App As String = "SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION"
            Dim Cn As String = "Provider=Microsoft.ACE.OLEDB.12.0;Password=;User ID=Admin;Data Source="
            Child.SetRegValue("CurrentUser", App, "AppSupportLocal", "string", Child.Home)
            Child.SetRegValue("CurrentUser", App, "DataDir", "string", Path.GetDirectoryName(Base))
            Child.SetRegValue("CurrentUser", App, "CatalogueDir", "string", Path.GetDirectoryName(Catalogue))
            Child.SetRegValue("CurrentUser", App, "OledbProvider", "string", "Microsoft.ACE.OLEDB.12.0")
            Child.SetRegValue("CurrentUser", App, "OleDbDataConnectionString", "string", Cn & Base)
            Child.SetRegValue("CurrentUser", App, "OleDbCatalogueConnectionString", "string", Cn & Catalogue)

            Child.Start(Path.Combine(AcHostTests.BinFolder, "TorroRio.exe"))

            Assert.Equal(" SELREVEL Application dans > " & Base, Child.WaitWindow("SELREVEL Application dans").Value)
        End Using
    End Sub

End Class
