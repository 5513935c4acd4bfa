Imports System.Windows.Forms
Imports TelreNex
Imports PeltaNia

''' <summary>004_PeltaNia: the client window (clients, postal codes, import, printed list).</summary>
<Collection("SSAPPLICATION")>
Public Class PeltaNiaTests

    ''' <summary>
    ''' Inserts a client row straight into the database file, with a fresh GUID as its EntryID and
    ''' the category 'Client'. Tests seed with it before LoadServer, so the server's first load
    ''' already contains the rows.
    ''' </summary>
    Private Shared Sub AddClient(DataBase As String, NoClient As Integer, Nom As String)
        SelrevelTestData.Scalar(DataBase, "INSERT INTO [sCom_Client] ([NoClient], [EntryID], [Nom], [Catégorie]) VALUES (?, ?, ?, 'Client')", NoClient, Guid.NewGuid().ToString(), Nom)
    End Sub

    ''' <summary>The client window as SSCLIENT opens it, with 027's save handler.</summary>
    Private Shared Function OpenClients(Server As CsDatasOleDbServer) As CFClient
        ' The handler is attached before the dataset is given and the window shown. It merges the
        ' window's change set into the server's dataset, writes it through UpdatesComDatas, then
        ' copies the error and modified flags back into the event arguments so the window learns
        ' the outcome of its own save.
        Dim Frm As New CFClient
        AddHandler Frm.DataUpdated, Sub(sender, e)
                                        Server.DataSetDatas.Merge(e.DataSetChange)
                                        Dim Status As UpdateDataEndStatus = Server.UpdatesComDatas
                                        e.UpdateError = Status.UpdateError
                                        e.DatasModified = Status.DatasModified
                                    End Sub
        Frm.DataSet_Datas = Server.DataSetDatas
        Frm.Show()
        ' Pumping lets the window's load and binding messages run before a test touches its
        ' controls.
        SelrevelTestData.Pump()
        Return Frm
    End Function

    Private Shared Function LoadServer(Data As SelrevelTestData) As CsDatasOleDbServer
        ' Loads the test database through OleDb. The assertion stops the test here, rather than
        ' later inside the window, if the data could not be loaded.
        Dim Server As New CsDatasOleDbServer(sTypeDatas.OleDb, True, Data.DataBase, False)
        Assert.True(Server.DataLoaded)
        Return Server
    End Function

    ''' <summary>
    ''' Edits an existing client through the window and checks the stored row only after the window
    ''' has been disposed, so the value must already be in the file.
    ''' </summary>
    <Fact>
    Public Sub ClientEditedInTheWindow_IsSavedAndReadBack()
        Using Data As New SelrevelTestData()
            AddClient(Data.DataBase, 1, "Dupont")
            Using Frm = OpenClients(LoadServer(Data))
                ' The client picked in the list, its name typed in its field, then its phone, left focused, and saved from the toolbar.
                Dim Grid = SelrevelTestData.Find(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Frm, "GridClient")
                ' The row is found by its NoClient value, not its position, so grid sorting does
                ' not matter. Single fails if no row or more than one row has number 1.
                Grid.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().Single(Function(r) CInt(r.Cells("NoClient").Value) = 1).Activate()
                ' Pumping lets the binding move to the activated row before the fields are typed
                ' into; otherwise the text would land on whichever client was current.
                SelrevelTestData.Pump()
                SelrevelTestData.TypeText(SelrevelTestData.Find(Of TextBox)(Frm, "ChpNom"), "Dupont-Favre")
                SelrevelTestData.TypeText(SelrevelTestData.Find(Of TextBox)(Frm, "ChpTel"), "022 111 22 33")
                SelrevelTestData.ItemClicked(Frm, "BdnClient", "BdnSaveItem")
                ' No pending changes means the save handler merged the changes and the update
                ' accepted them.
                Assert.False(Frm.DataSet_Datas.HasChanges)
            End Using
            ' Name and phone are joined with a space so one assertion covers both saved fields.
            Assert.Equal("Dupont-Favre 022 111 22 33", SelrevelTestData.Scalar(Data.DataBase, "SELECT [Nom] || ' ' || [Tel] FROM [sCom_Client] WHERE [NoClient] = ?", 1))
        End Using
    End Sub

    ''' <summary>"Nouveau Client" clicked, a name typed and saved, twice: two clients with their own numbers and
    ''' the default category; then Fermer closes the window with no question (nothing changed since the save).</summary>
    <Fact>
    Public Sub NewClientTwice_SavesTwoNumberedClients()
        Using Data As New SelrevelTestData()
            AddClient(Data.DataBase, 1, "Dupont")
            Using Frm = OpenClients(LoadServer(Data))
                For Each Nom In {"Muller", "Favre"}
                    ' Each pass adds a row, sets its name and saves it. ValidateChildren is needed
                    ' because setting Text from code involves no focus change, so the value would
                    ' not reach the bound row otherwise.
                    SelrevelTestData.MouseClick(Frm, "BdnClient", "BdnAddNewItem")
                    SelrevelTestData.Find(Of TextBox)(Frm, "ChpNom").Text = Nom
                    Frm.ValidateChildren()
                    SelrevelTestData.MouseClick(Frm, "BdnClient", "BdnSaveItem")
                Next
                ' Any message box shown on Fermer is recorded and answered Cancel, which would
                ' keep the window open. The assertion therefore needs both no recorded text and a
                ' disposed window, and prints the texts when it fails.
                Using Box As New LanvoViaTests.Boxes With {.Answer = DialogResult.Cancel}
                    SelrevelTestData.Find(Of Button)(Frm, "BtnOK").PerformClick()
                    Assert.True(Box.Texts.Count = 0 AndAlso Frm.IsDisposed, String.Join(" | ", Box.Texts))
                End Using
            End Using
            ' Client 1 already exists, so the two new clients are expected to get numbers 2 and 3.
            ' The filter on NoClient > 1 leaves the seeded row out.
            Assert.Equal("2 Muller 3 Favre", SelrevelTestData.Scalar(Data.DataBase, "SELECT group_concat([NoClient] || ' ' || [Nom], ' ') FROM [sCom_Client] WHERE [NoClient] > 1 AND [Catégorie] = 'Client'"))
        End Using
    End Sub

    ''' <summary>A contact and a job (affaire) edited in their lists and the town and canton that the
    ''' postal-code lookup fills in are saved together with the client's Save.</summary>
    <Fact>
    Public Sub ContactJobAndPostalCode_AreSavedWithTheClient()
        Using Data As New SelrevelTestData()
            AddClient(Data.DataBase, 1, "Dupont")
            ' Seeds one contact, one job and one postal-code entry for client 1. Only the code
            ' 1400 is typed later; its town and canton must come from this table.
            SelrevelTestData.Scalar(Data.DataBase, "INSERT INTO [sCom_Contact] ([NoClient], [Nom], [Prenom]) VALUES (?, ?, ?)", 1, "Martin", "Paul")
            SelrevelTestData.Scalar(Data.DataBase, "INSERT INTO [sCom_Objet] ([NoAffaire], [NoClient], [Objet]) VALUES (?, ?, ?)", "AF-1", 1, "Villa")
            SelrevelTestData.Scalar(Data.DataBase, "INSERT INTO [sCom_CodePostal] ([CodePostal], [Ville], [Canton], [Pays]) VALUES ('1400', 'Yverdon-les-Bains', 'VD', 'CH')")
            Using Frm = OpenClients(LoadServer(Data))
                Dim Grid = SelrevelTestData.Find(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Frm, "GridClient")
                Grid.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().Single(Function(r) CInt(r.Cells("NoClient").Value) = 1).Activate()
                SelrevelTestData.Pump()
                Dim Cp = SelrevelTestData.Find(Of TextBox)(Frm, "ChpCodePostal")
                Cp.Text = "1400"
                ' Assigning Text from code leaves Modified false, so it is set by hand to mark the
                ' field as edited by the user, as real typing would.
                Cp.Modified = True
                Frm.ValidateChildren()
                ' The list options menu switches the window to the contacts list, so that
                ' GridContacts holds client 1's contact.
                CType(SelrevelTestData.Find(Of ToolStrip)(Frm, "BdnClient").Items("TsOptListClients"), ToolStripDropDownItem).DropDownItems("TsContacts").PerformClick()
                Dim Contact = SelrevelTestData.Find(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Frm, "GridContacts").Rows(0)
                Contact.Cells("Tel").Value = "024 123 45 67"
                ' Update commits the cell edit to the bound row; without it the change could stay
                ' in the grid and miss the save.
                Contact.Update()
                CType(SelrevelTestData.Find(Of ToolStrip)(Frm, "BdnClient").Items("TsOptListClients"), ToolStripDropDownItem).DropDownItems("TsAffaires").PerformClick()
                Dim Job = SelrevelTestData.Find(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Frm, "GridObjet").Rows(0)
                Job.Cells("Objet").Value = "Villa Martin"
                Job.Update()
                SelrevelTestData.ItemClicked(Frm, "BdnClient", "BdnSaveItem")
                Assert.False(Frm.DataSet_Datas.HasChanges)
            End Using
            Assert.Equal("024 123 45 67", SelrevelTestData.Scalar(Data.DataBase, "SELECT [Tel] FROM [sCom_Contact] WHERE [NoClient] = ? AND [Nom] = ?", 1, "Martin"))
            Assert.Equal("Villa Martin", SelrevelTestData.Scalar(Data.DataBase, "SELECT [Objet] FROM [sCom_Objet] WHERE [NoAffaire] = ?", "AF-1"))
            ' Town and canton were never typed. Their presence shows the lookup filled them and
            ' the client's save stored them.
            Assert.Equal("1400 Yverdon-les-Bains VD", SelrevelTestData.Scalar(Data.DataBase, "SELECT [CodePostal] || ' ' || [Ville] || ' ' || [Canton] FROM [sCom_Client] WHERE [NoClient] = ?", 1))
        End Using
    End Sub

    ''' <summary>Once the dialog's Shown handler has checked both databases (bar at 100) and offers Import,
    ''' clicks Import, answers its question Yes, and closes the dialog.</summary>
    Private Shared Sub ImportWhenOffered(Dlg As Form)
        ' The dialog's checks finish after it is shown. A 50 ms timer therefore polls until Import
        ' is visible and enabled and the bar reads 100. The bar is read late-bound because it is
        ' only known here as a Control.
        Dim Btn = SelrevelTestData.Find(Of Button)(Dlg, "BtnImport")
        Dim Bar = SelrevelTestData.Find(Of Control)(Dlg, "ProgressBar")
        Dim Tm As New Timer With {.Interval = 50}
        AddHandler Tm.Tick, Sub()
                                If Not (Btn.Visible AndAlso Btn.Enabled AndAlso CInt(CallByName(Bar, "Value", CallType.Get)) = 100) Then Return
                                ' The timer is disposed before the click, so no further tick
                                ' re-enters while the modal question is open.
                                Tm.Dispose()
                                Using SelrevelTestData.AnswerBoxes()
                                    Btn.PerformClick()
                                End Using
                                Dlg.Close()
                            End Sub
        Tm.Start()
    End Sub

    ''' <summary>The client window's Import opens 020's import dialog on the item "Client" with the backup
    ''' database as source; its Import, with the save answered Yes, copies the source's clients into the database.</summary>
    <Fact>
    Public Sub ImportButton_CopiesTheClientsOfTheBackupDatabase()
        Using Data As New SelrevelTestData()
            ' A second database is built in the Backup folder as the import source, holding client
            ' 7 only. The SSIMPORTDATAS settings point the dialog at it as source and at the test
            ' database as target.
            Dim Source As String = Path.Combine(Data.Root, "Data", "Backup", "SELREVEL.accdb")
            SelrevelTestData.MakeDb(Source, "SELREVEL.sql")
            AddClient(Source, 7, "Muller")
            Data.SetValue("SSIMPORTDATAS", "DataSource", Source)
            Data.SetValue("SSIMPORTDATAS", "DataCible", Data.DataBase)
            Dim Items As New List(Of String)
            Using Frm = OpenClients(LoadServer(Data))
                ' When the import dialog opens, the handler records its item names and arms
                ' ImportWhenOffered, which drives the dialog to completion while the click below
                ' is still running.
                Using SelrevelTestData.OnDialog(Of CFImportDatas)(Sub(Dlg)
                                                                     For i As Integer = 0 To Dlg.ImportColl.Count - 1
                                                                         Items.Add(Dlg.ImportColl(i).ImportName)
                                                                     Next
                                                                     ImportWhenOffered(Dlg)
                                                                 End Sub)
                    SelrevelTestData.Click(Frm, "BdnClient", "BdnImporte")
                End Using
            End Using
            Assert.Equal({"Client"}, Items)
            ' Client 7 existed only in the source, so finding it in the target shows the import
            ' copied it.
            Assert.Equal("Muller", SelrevelTestData.Scalar(Data.DataBase, "SELECT [Nom] FROM [sCom_Client] WHERE [NoClient] = ?", 7))
        End Using
    End Sub

    ''' <summary>
    ''' Prints the client list with two clients and checks the report's title and its number of
    ''' rows.
    ''' </summary>
    <Fact>
    Public Sub ClientListPrinted_ShowsEveryListedClient()
        Using Data As New SelrevelTestData()
            AddClient(Data.DataBase, 1, "Dupont")
            AddClient(Data.DataBase, 2, "Muller")
            Using Frm = OpenClients(LoadServer(Data))
                SelrevelTestData.ItemClicked(Frm, "BdnClient", "BdnImprime")
                SelrevelTestData.Pump()
                ' The report is taken from the open forms. Single fails if none or more than one
                ' is open.
                Using Report = Application.OpenForms.OfType(Of RpwClients)().Single()
                    Dim Grid = SelrevelTestData.Find(Of DataGridView)(Report, "Grid_sComClients")
                    ' The grid's row count is compared with the table's count, two here, so every
                    ' stored client must appear.
                    Assert.Equal(CInt(SelrevelTestData.Scalar(Data.DataBase, "SELECT COUNT(*) FROM [sCom_Client]")), Grid.Rows.Count)
                    Assert.Equal("Liste des Clients", SelrevelTestData.Find(Of Label)(Report, "ReportTitle").Text)
                End Using
            End Using
        End Using
    End Sub

End Class
