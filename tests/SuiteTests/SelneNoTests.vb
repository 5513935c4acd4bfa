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
            ' One material in the base, changed in the file, and one that only the file holds.
            SelrevelTestData.Scalar(Data.DataBase, "INSERT INTO [pIns_Materiel] ([CFC], [Materiel], [FolderPath]) VALUES ('SS_S', 'Acier', 'Ancien')")
            Dim Xml As New DsPinsert
            Xml.pIns_Materiel.AddpIns_MaterielRow(NewMateriel(Xml, "SS_S", "Acier", "Sanitaire"))
            Xml.pIns_Materiel.AddpIns_MaterielRow(NewMateriel(Xml, "SS_S", "Inox", "Sanitaire\Inox"))
            RunPinsert(Data, Xml)

            Assert.Equal("Sanitaire", SelrevelTestData.Scalar(Data.DataBase, "SELECT [FolderPath] FROM [pIns_Materiel] WHERE [CFC] = 'SS_S' AND [Materiel] = 'Acier'"))
            Assert.Equal("Sanitaire\Inox", SelrevelTestData.Scalar(Data.DataBase, "SELECT [FolderPath] FROM [pIns_Materiel] WHERE [CFC] = 'SS_S' AND [Materiel] = 'Inox'"))
        End Using
    End Sub

    <Fact>
    Public Sub Pinsert_FirstImport_FillsTheEmptySymbolTables()
        Using Data As New SelrevelTestData()
            ' The base's symbol tables are still empty: a material and its option come from the file alone.
            Dim Xml As New DsPinsert
            Xml.pIns_Materiel.AddpIns_MaterielRow(NewMateriel(Xml, "SS_S", "Inox", "Sanitaire\Inox"))
            Dim Opt = Xml.pIns_Opt_Materiel.NewpIns_Opt_MaterielRow()
            Opt.CFC = "SS_S" : Opt.Materiel = "Inox" : Opt.InsItemName = "SAN_INOX"
            Xml.pIns_Opt_Materiel.AddpIns_Opt_MaterielRow(Opt)
            RunPinsert(Data, Xml)

            Assert.Equal("Sanitaire\Inox", SelrevelTestData.Scalar(Data.DataBase, "SELECT [FolderPath] FROM [pIns_Materiel] WHERE [CFC] = 'SS_S' AND [Materiel] = 'Inox'"))
            Assert.Equal("SAN_INOX", SelrevelTestData.Scalar(Data.DataBase, "SELECT [InsItemName] FROM [pIns_Opt_Materiel] WHERE [CFC] = 'SS_S' AND [Materiel] = 'Inox'"))
        End Using
    End Sub

    ''' <summary>Writes Xml as the Pinsert.xml of the support folder and runs `SelneNo.exe /Pinsert` until it ends.</summary>
    Private Shared Sub RunPinsert(Data As SelrevelTestData, Xml As DsPinsert)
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
    End Sub

    Private Shared Function NewMateriel(Ds As DsPinsert, CFC As String, Materiel As String, FolderPath As String) As DsPinsert.pIns_MaterielRow
        Dim Row = Ds.pIns_Materiel.NewpIns_MaterielRow()
        Row.CFC = CFC : Row.Materiel = Materiel : Row.FolderPath = FolderPath
        Return Row
    End Function

End Class
