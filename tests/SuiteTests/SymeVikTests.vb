Imports System.Diagnostics
Imports System.Windows.Forms
Imports System.Xml.Linq
Imports TelreNex

''' <summary>
''' 012_SymeVik: the data import program. Its Main is run in this process (the test host's command
''' line holds no /Old): it opens 020's CFImportDatas with its ten import items; the dialog is driven
''' by a timer (Import, then Yes to the save question, then closed).
''' </summary>
<Collection("SSAPPLICATION")>
Public Class SymeVikTests

    <Fact>
    Public Sub Main_OpensTheImportWithItsTenItems_AndImportsTheClients()
        Using Data As New SelrevelTestData()
            Dim Source As String = Path.Combine(Data.Root, "Data", "Backup", "SELREVEL.accdb")
            SelrevelTestData.MakeDb(Source, "SELREVEL.sql")
            SelrevelTestData.Scalar(Source, "INSERT INTO [sCom_Client] ([NoClient], [EntryID], [Nom], [Catégorie]) VALUES (7, 'E7', 'Muller', 'Client')")
            Data.SetValue("SSIMPORTDATAS", "DataSource", Source)
            Data.SetValue("SSIMPORTDATAS", "DataCible", Data.DataBase)

            Dim Items As New List(Of String)
            Dim Boxes As New List(Of String)
            ' The save question is answered Yes; other message boxes are recorded and closed.
            Dim Answer As New Timer With {.Interval = 50}
            AddHandler Answer.Tick, Sub()
                                        For Each Box In Application.OpenForms.Cast(Of Form)().Where(Function(F) F.GetType().Name = "MessageBoxForm").ToList()
                                            Dim Text = CStr(Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(Box))
                                            Boxes.Add(Text)
                                            Dim Yes = Box.Controls.OfType(Of Button)().FirstOrDefault(Function(B) B.Text.Replace("&", "") = "Yes") ' Mono's message box: its Yes button
                                            If Yes IsNot Nothing AndAlso Text.Contains("sauvegarder") Then Yes.PerformClick() Else Box.Close()
                                        Next
                                    End Sub
            ' The dialog's Shown checks both databases; once Import is offered it is clicked, then the
            ' dialog is closed (within 20 s in any case).
            Dim Driver As New Timer With {.Interval = 100}
            Dim Started As Date = Date.Now
            Dim Clicked As Boolean
            AddHandler Driver.Tick, Sub()
                                        Dim Dlg = Application.OpenForms.OfType(Of CFImportDatas)().FirstOrDefault(Function(F) F.Visible)
                                        If Dlg Is Nothing OrElse Clicked Then Return
                                        Dim Import = SelrevelTestData.Find(Of Button)(Dlg, "BtnImport")
                                        If Import.Visible AndAlso Import.Enabled Then
                                            Clicked = True
                                            For i As Integer = 0 To Dlg.ImportColl.Count - 1
                                                Items.Add(Dlg.ImportColl(i).ImportName)
                                            Next
                                            Import.PerformClick()
                                            Dlg.Close()
                                        ElseIf (Date.Now - Started).TotalSeconds > 20 Then
                                            Dlg.Close()
                                        End If
                                    End Sub
            Answer.Start()
            Driver.Start()
            Try
                SymeVik.CsMain.Main()
            Finally
                Driver.Stop()
                Answer.Stop()
            End Try

            Assert.Equal({"Client", "Materiel", "Gestion Symbole", "InsReference", "Cotes", "LayersIsol", "LayersConvert", "CadNorm", "PrpObjets", "PrpObjetsEU"}, Items)
            Assert.Contains(Boxes, Function(B) B.Contains("sauvegarder"))
            Assert.True("Muller".Equals(SelrevelTestData.Scalar(Data.DataBase, "SELECT [Nom] FROM [sCom_Client] WHERE [NoClient] = 7")), String.Join(" | ", Boxes))
        End Using
    End Sub

    ''' <summary>
    ''' Runs bin/SymeVik.exe with an argument as a process, with a user and a machine registry of its
    ''' own (Mono's files under Home), until it ends (Ended) or prints Marker; it is then ended (the
    ''' program's last message box, after the import, is closed this way). Returns its output.
    ''' </summary>
    Private Shared Function RunProgram(Home As String, Arg As String, Marker As String, Optional ByRef Ended As Boolean = False) As String
        Dim Psi As New ProcessStartInfo("mono", """" & Path.Combine(AcHostTests.BinFolder, "SymeVik.exe") & """ " & Arg) With {
            .WorkingDirectory = AcHostTests.BinFolder, .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Psi.EnvironmentVariables("HOME") = Home
        Psi.EnvironmentVariables("MONO_REGISTRY_PATH") = Path.Combine(Home, "machine")
        Psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim Output As New Text.StringBuilder()
        Using P As Process = Process.Start(Psi)
            AddHandler P.OutputDataReceived, Sub(s, e)
                                                 SyncLock Output : Output.AppendLine(e.Data) : End SyncLock
                                             End Sub
            P.BeginOutputReadLine()
            Dim Errors = P.StandardError.ReadToEndAsync()
            Dim Started As Date = Date.Now
            Do Until P.WaitForExit(200)
                SyncLock Output
                    If Output.ToString().Contains(Marker) Then Exit Do
                End SyncLock
                If (Date.Now - Started).TotalSeconds > 90 Then Exit Do
            Loop
            Ended = P.HasExited
            If Not Ended Then P.Kill()
            P.WaitForExit()
            SyncLock Output
                Return Output.ToString() & Errors.Result
            End SyncLock
        End Using
    End Function

    ''' <summary>Writes a value into a registry file of Mono (CurrentUser under Home/.mono, LocalMachine under Home/machine).</summary>
    Private Shared Sub SetRegValue(Home As String, Hive As String, Key As String, Name As String, Type As String, Value As String)
        Dim Root As String = If(Hive = "LocalMachine", Path.Combine(Home, "machine", Hive), Path.Combine(Home, ".mono", "registry", Hive))
        Dim KeyDir As String = Path.Combine(Root, Key.ToLowerInvariant().Replace("\"c, Path.DirectorySeparatorChar))
        Directory.CreateDirectory(KeyDir)
        Dim ValuesFile As String = Path.Combine(KeyDir, "values.xml")
        Dim Values As XElement = If(File.Exists(ValuesFile), XElement.Load(ValuesFile), New XElement("values"))
        Values.Add(New XElement("value", New XAttribute("name", Name), New XAttribute("type", Type), Value))
        Values.Save(ValuesFile)
    End Sub

    ''' <summary>A run's folder: the target database in Data, the user's data settings, the licence type.</summary>
    Private Shared Function NewRun(TypeLicence As Integer) As String
        Dim Home As String = Path.Combine(Path.GetTempPath(), "symevik-" & Guid.NewGuid().ToString("N"))
        Dim Target As String = Path.Combine(Home, "Data", "SELREVEL.accdb")
        SelrevelTestData.MakeDb(Target, "SELREVEL.sql")
        Const App As String = "SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION"
        SetRegValue(Home, "CurrentUser", App, "DataDir", "string", Path.Combine(Home, "Data"))
        SetRegValue(Home, "CurrentUser", App, "OledbProvider", "string", "Microsoft.ACE.OLEDB.12.0")
        SetRegValue(Home, "CurrentUser", App, "OleDbDataConnectionString", "string", "Provider=Microsoft.ACE.OLEDB.12.0;Password=;User ID=Admin;Data Source=" & Target)
        SetRegValue(Home, "CurrentUser", "SOFTWARE\SELRILIN\Licence\SELREVEL", "TypeLicence", "int", CStr(TypeLicence))
        Return Home
    End Function

    <Fact>
    Public Sub Old_ImportsTheOldDatabaseAtOnce_IntoTheDataFolder()
        ' Licence type 1 (DemoXL): the old database named under the machine's SSIMPORTDATAS goes into
        ' <data folder>/SELREVEL.accdb as soon as the dialog shows, with no question.
        Dim Home As String = NewRun(1)
        Try
            Dim Source As String = Path.Combine(Home, "Old", "SELREVEL.mdb")
            SelrevelTestData.MakeDb(Source, "SELREVEL.sql")
            SelrevelTestData.Scalar(Source, "INSERT INTO [sCom_Client] ([NoClient], [EntryID], [Nom], [Catégorie]) VALUES (7, 'E7', 'Muller', 'Client')")
            SetRegValue(Home, "LocalMachine", "SOFTWARE\SELRILIN\SELREVEL\SSIMPORTDATAS", "ImportDataSource", "string", Source)

            Dim Output As String = RunProgram(Home, "/Old", "Importation succès")

            Assert.Contains("Import Old Datas", Output)
            Assert.Contains("Importation succès", Output)
            Assert.Equal("Muller", SelrevelTestData.Scalar(Path.Combine(Home, "Data", "SELREVEL.accdb"), "SELECT [Nom] FROM [sCom_Client] WHERE [NoClient] = 7"))
        Finally
            Directory.Delete(Home, True)
        End Try
    End Sub

    <Fact>
    Public Sub Old_WithoutTheDemoLicenceType_EndsWithoutImport()
        ' No licence type: no old database is looked for, the dialog is not shown and the program ends.
        Dim Home As String = NewRun(0)
        Try
            Dim Ended As Boolean
            Dim Output As String = RunProgram(Home, "/Old", "Importation", Ended)

            Assert.True(Ended, Output)

            Assert.Contains("Import Old Datas", Output)
            Assert.DoesNotContain("Importation", Output)
        Finally
            Directory.Delete(Home, True)
        End Try
    End Sub

End Class
