Imports System.Windows.Forms
Imports TelreNex

''' <summary>
''' 012_SymeVik: the data import program. Its Main is run in this process (the test host's command
''' line holds no /Old): it opens 020's CFImportDatas with its ten import items; the dialog is driven
''' by a timer (Import, then Yes to the save question, then closed).
''' </summary>
<Collection("SSAPPLICATION")>
Public Class SymeVikTests

    <Fact>
    Public Sub J012_1_Main_OpensTheImportWithItsTenItems_AndImportsTheClients()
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

End Class
