Imports TelreNex

''' <summary>
''' 001_SelneNo: `SelneNo.exe /Pinsert` run as its own process (the switch is read from its command
''' line) on a database made from 020_TelreNex/Data, with a Pinsert.xml written in the
''' UserDataCache folder of the support folder (AppSupportLocal).
''' </summary>
<Collection("SSAPPLICATION")>
Public Class SelneNoTests

    <Fact>
    Public Sub Pinsert_MergesTheXmlIntoTheSymbolTables()
        Using Data As New SelrevelTestData()
            ' The merge takes only tables that already hold rows: one material, changed in the file.
            SelrevelTestData.Scalar(Data.DataBase, "INSERT INTO [pIns_Materiel] ([CFC], [Materiel], [FolderPath]) VALUES ('SS_S', 'Acier', 'Ancien')")
            Dim Xml As New DsPinsert
            Xml.pIns_Materiel.AddpIns_MaterielRow(NewMateriel(Xml, "SS_S", "Acier", "Sanitaire"))
            Xml.pIns_Materiel.AddpIns_MaterielRow(NewMateriel(Xml, "SS_S", "Inox", "Sanitaire\Inox"))
            Directory.CreateDirectory(Path.Combine(Data.Root, "UserDataCache"))
            Xml.WriteXml(Path.Combine(Data.Root, "UserDataCache", "Pinsert.xml"))

            ' Mono keeps registry writes in memory for a while: written out for the program to read them.
            Using Key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION")
                Key.Flush()
            End Using
            Dim Info As New ProcessStartInfo("mono", """" & New Uri(GetType(SelneNo.CsMain).Assembly.CodeBase).LocalPath & """ /Pinsert") With {
                .UseShellExecute = False, .WorkingDirectory = Path.Combine(Data.Root, "Data")}
            Info.EnvironmentVariables("MONO_IOMAP") = "all"
            Using P As Process = Process.Start(Info)
                Dim Ended As Boolean = P.WaitForExit(60000)
                If Not Ended Then P.Kill() ' a message box left open: the test fails
                Assert.True(Ended)
            End Using

            Assert.Equal("Sanitaire", SelrevelTestData.Scalar(Data.DataBase, "SELECT [FolderPath] FROM [pIns_Materiel] WHERE [CFC] = 'SS_S' AND [Materiel] = 'Acier'"))
            Assert.Equal("Sanitaire\Inox", SelrevelTestData.Scalar(Data.DataBase, "SELECT [FolderPath] FROM [pIns_Materiel] WHERE [CFC] = 'SS_S' AND [Materiel] = 'Inox'"))
        End Using
    End Sub

    Private Shared Function NewMateriel(Ds As DsPinsert, CFC As String, Materiel As String, FolderPath As String) As DsPinsert.pIns_MaterielRow
        Dim Row = Ds.pIns_Materiel.NewpIns_MaterielRow()
        Row.CFC = CFC : Row.Materiel = Materiel : Row.FolderPath = FolderPath
        Return Row
    End Function

End Class
