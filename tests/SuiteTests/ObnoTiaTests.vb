Imports System.Windows.Forms
Imports Microsoft.Win32
Imports TelreNex
Imports ObnoTia

''' <summary>
''' The suite's databases made from 020_TelreNex/Data/*.sql in a temp folder (SELREVEL.accdb, the
''' default catalogue SSCVSE.accdb, and the catalogue template SSDBCAT.mdg in the application
''' folder), with the SSAPPLICATION settings pointed at them; Dispose puts the settings back. With Setup, the folder
''' is the one ./setup.sh makes (run with a registry of its own): its databases and support files.
''' </summary>
Friend NotInheritable Class SelrevelTestData
    Implements IDisposable

    Private Const SelrevelKey As String = "SOFTWARE\SELRILIN\SELREVEL\"
    Private ReadOnly Saved As New Dictionary(Of String, Object)
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "selrevel-" & Guid.NewGuid().ToString("N"))

    Public ReadOnly Property DataBase As String
        Get
            Return Path.Combine(Root, "Data", "SELREVEL.accdb")
        End Get
    End Property

    Public ReadOnly Property CatalogueDir As String
        Get
            Return Path.Combine(Root, "Catalogues", "2025")
        End Get
    End Property

    Public ReadOnly Property Catalogue As String
        Get
            Return Path.Combine(CatalogueDir, "SSCVSE.accdb")
        End Get
    End Property

    Public Sub New(Optional Setup As Boolean = False)
        If Setup Then
            Dim Info As New ProcessStartInfo("bash", "setup.sh """ & Root & """") With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = TreeDir()}
            Info.EnvironmentVariables("HOME") = Root
            Info.EnvironmentVariables("MONO_REGISTRY_PATH") = Path.Combine(Root, "machine")
            Using P As Process = Process.Start(Info)
                P.StandardOutput.ReadToEnd()
                P.WaitForExit()
            End Using
            ' the settings it wrote (Mono's registry file of its HOME) go into the test's registry
            For Each V In Xml.Linq.XElement.Load(Path.Combine(Root, ".mono", "registry", "CurrentUser", "software", "selrilin", "selrevel", "ssapplication", "values.xml")).Elements("value")
                SetValue("SSAPPLICATION", V.Attribute("name").Value, If(V.Attribute("type").Value = "int", CObj(CInt(V.Value)), V.Value))
            Next
        Else
            MakeDb(DataBase, "SELREVEL.sql")
            MakeDb(Catalogue, "SSDBCAT.sql", "SSCVSE.sql")
        End If
        ' CFNewCatalogue copies the template from the application folder (where MelviBex lies).
        Dim Template As String = Path.Combine(MelviBex.CsFileFolder.GetAppPath(), "SSDBCAT.mdg")
        If Not File.Exists(Template) Then MakeDb(Template, "SSDBCAT.sql")
        Dim Cn As String = "Provider=Microsoft.ACE.OLEDB.12.0;Password=;User ID=Admin;Data Source="
        SetApp("AppSupportLocal", Root)
        SetApp("DataDir", Path.Combine(Root, "Data"))
        SetApp("CatalogueDir", CatalogueDir)
        SetApp("OledbProvider", "Microsoft.ACE.OLEDB.12.0")
        SetApp("OleDbDataConnectionString", Cn & DataBase)
        SetApp("OleDbCatalogueConnectionString", Cn & Catalogue)
    End Sub

    Private Sub SetApp(Name As String, Value As String)
        SetValue("SSAPPLICATION", Name, Value)
    End Sub

    ''' <summary>Sets a value of HKCU\SOFTWARE\SELRILIN\SELREVEL\Section, put back by Dispose.</summary>
    Public Sub SetValue(Section As String, Name As String, Value As Object)
        Using Key = Registry.CurrentUser.CreateSubKey(SelrevelKey & Section)
            If Not Saved.ContainsKey(Section & "\" & Name) Then Saved(Section & "\" & Name) = Key.GetValue(Name)
            Key.SetValue(Name, Value)
        End Using
    End Sub

    ''' <summary>Runs the scripts of 020_TelreNex/Data into a new SQLite file (as setup.sh does).</summary>
    Public Shared Sub MakeDb(Target As String, ParamArray Scripts As String())
        Directory.CreateDirectory(Path.GetDirectoryName(Target))
        Dim Dir As String = TreeDir()
        Dim Info As New ProcessStartInfo("sqlite3", "-bail """ & Target & """") With {.RedirectStandardInput = True, .UseShellExecute = False}
        Using P As Process = Process.Start(Info)
            For Each Script As String In Scripts
                P.StandardInput.Write(File.ReadAllText(Path.Combine(Dir, "020_TelreNex", "Data", Script)))
            Next
            P.StandardInput.Close()
            P.WaitForExit()
        End Using
    End Sub

    ''' <summary>The folder of the tree (setup.sh, 020_TelreNex).</summary>
    Private Shared Function TreeDir() As String
        Dim Dir As String = Path.GetDirectoryName(New Uri(GetType(SelrevelTestData).Assembly.CodeBase).LocalPath)
        Do Until Directory.Exists(Path.Combine(Dir, "020_TelreNex"))
            Dir = Path.GetDirectoryName(Dir)
        Loop
        Return Dir
    End Function

    ''' <summary>The first value of a query on a database file, through the OleDb stand-in.</summary>
    Public Shared Function Scalar(DataBaseFile As String, Sql As String, ParamArray Values As Object()) As Object
        Using Cn As New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & DataBaseFile)
            Cn.Open()
            Using Cmd As New OleDb.OleDbCommand(Sql, Cn)
                For Each V As Object In Values
                    Cmd.Parameters.AddWithValue("?", V)
                Next
                Return Cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Runs Action on the first open form of type T as soon as a modal loop shows it, once none of T's own code
    ''' (its Load, whose boxes run the message loop: Mono shows a dialog before its Load) runs below; after 5 s it
    ''' runs anyway.</summary>
    Public Shared Function OnDialog(Of T As Form)(Action As Action(Of T)) As Timer
        Dim Tm As New Timer With {.Interval = 50}
        Dim Done As Boolean
        Dim Started As Date = Date.Now
        AddHandler Tm.Tick, Sub()
                                For Each F As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                    If TypeOf F Is T AndAlso F.Visible Then
                                        If Not Done AndAlso (Date.Now - Started).TotalSeconds < 5 AndAlso New StackTrace().GetFrames().Any(Function(Fr) GetType(T).IsAssignableFrom(Fr.GetMethod()?.DeclaringType)) Then Exit For
                                        If Not Done Then
                                            Done = True
                                            Action(DirectCast(F, T))
                                        ElseIf (Date.Now - Started).TotalSeconds > 10 Then
                                            F.Close() ' the action did not close it: end the modal loop, the test fails
                                        End If
                                        Exit For
                                    End If
                                Next
                            End Sub
        Tm.Start()
        Return Tm
    End Function

    ''' <summary>Whether a window's Load or Shown is running below the caller (a box that it opens runs the message loop).</summary>
    Public Shared Function Loading() As Boolean
        Return New StackTrace().GetFrames().Any(Function(Fr) Fr.GetMethod()?.Name = "OnLoad" OrElse Fr.GetMethod()?.Name = "OnShown")
    End Function

    ''' <summary>Lets the window process its pending messages (Load, Shown...).</summary>
    Public Shared Sub Pump()
        For i As Integer = 1 To 5
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub

    Public Shared Function Find(Of T As Class)(Parent As Control, Name As String) As T
        Return TryCast(Parent.Controls.Find(Name, True).FirstOrDefault(), T)
    End Function

    Public Shared Sub Click(Parent As Control, ToolStripName As String, ItemName As String)
        Find(Of ToolStrip)(Parent, ToolStripName).Items(ItemName).PerformClick()
    End Sub

    ''' <summary>A click of the mouse's Button (xdotool: 1 left, 3 right) at X, Y of the control's window: it reaches the
    ''' control under the pointer.</summary>
    Public Shared Sub PointerClick(Ctl As Control, X As Integer, Y As Integer, Button As Integer)
        Using P As Process = Process.Start(New ProcessStartInfo("xdotool", $"mousemove --window {Ctl.Handle} {X} {Y} click {Button}") With {.UseShellExecute = False})
            Do Until P.HasExited : Application.DoEvents() : Threading.Thread.Sleep(10) : Loop
        End Using
        Pump()
    End Sub

    ''' <summary>A mouse click on a tool strip item, as the strip gets it (move, press, release over the item).</summary>
    Public Shared Sub MouseClick(Parent As Control, ToolStripName As String, ItemName As String)
        Dim Strip = Find(Of ToolStrip)(Parent, ToolStripName)
        Dim B = Strip.Items(ItemName).Bounds
        Dim Mouse As New MouseEventArgs(MouseButtons.Left, 1, B.X + B.Width \ 2, B.Y + B.Height \ 2, 0)
        For Each Name In {"OnMouseMove", "OnMouseDown", "OnMouseUp"}
            GetType(ToolStrip).GetMethod(Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Strip, {Mouse})
        Next
    End Sub

    ''' <summary>A click on a tool strip item as its strip reports it (ItemClicked), as a mouse click does.</summary>
    Public Shared Sub ItemClicked(Parent As Control, ToolStripName As String, ItemName As String)
        Dim Strip = Find(Of ToolStrip)(Parent, ToolStripName)
        GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Strip, {New ToolStripItemClickedEventArgs(Strip.Items(ItemName))})
    End Sub

    ''' <summary>A text typed in an editor as a user does: the editor selected, its text replaced key by key.</summary>
    Public Shared Sub TypeText(Editor As TextBox, Text As String)
        Editor.Select()
        Editor.SelectAll()
        For Each C As Char In Text
            GetType(TextBox).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Editor, {Message.Create(Editor.Handle, &H102, New IntPtr(AscW(C)), IntPtr.Zero)})
        Next
    End Sub

    ''' <summary>Values typed in a grid as a user does: a click on the cell of Row (-1: the add-row) and Column, then
    ''' each value typed and Tab, Enter after the last (no value: the click only; Nothing: Escape).</summary>
    Public Shared Sub TypeIn(Grid As Control, Row As Integer, Column As String, ParamArray Values As String())
        TypeIn(Grid, Row, Column, Keys.Enter, Values)
    End Sub

    ''' <summary>The same with the key Last after the last value (Tab: on to the next cell, or out of the row's last).</summary>
    Public Shared Sub TypeIn(Grid As Control, Row As Integer, Column As String, Last As Keys, ParamArray Values As String())
        Dim View = Grid.Controls.OfType(Of DataGridView)().Single()
        Dim Call_ = Sub(Name As String, Arg As Object) GetType(Control).GetMethod(Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {Arg.GetType()}, Nothing).Invoke(View, {Arg})
        Dim Cell = View.GetCellDisplayRectangle(View.Columns(Column).Index, If(Row < 0, View.NewRowIndex, Row), False)
        Call_("OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, Cell.X + 3, Cell.Y + 3, 0))
        Call_("OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, Cell.X + 3, Cell.Y + 3, 0))
        For i As Integer = 0 To Values.Length - 1
            If Values(i) Is Nothing Then Call_("ProcessDialogKey", Keys.Escape) : Continue For
            View.BeginEdit(True)
            View.EditingControl.Text = Values(i)
            Call_("ProcessDialogKey", If(i < Values.Length - 1, Keys.Tab, Last))
        Next
        Pump()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Item In Saved
            Dim Section As String = Item.Key.Substring(0, Item.Key.IndexOf("\"c))
            Dim Name As String = Item.Key.Substring(Section.Length + 1)
            Using Key = Registry.CurrentUser.CreateSubKey(SelrevelKey & Section)
                If Item.Value Is Nothing Then Key.DeleteValue(Name, False) Else Key.SetValue(Name, Item.Value)
            End Using
        Next
        Try
            Directory.Delete(Root, True)
        Catch ex As IOException
        End Try
    End Sub

    ''' <summary>Answers each message box that a modal loop shows: Answer (Yes unless given) where offered, else OK.</summary>
    Friend Shared Function AnswerBoxes(Optional Answer As DialogResult = DialogResult.Yes) As Timer
        Dim Tm As New Timer With {.Interval = 50}
        AddHandler Tm.Tick, Sub()
                                For Each F As Form In Application.OpenForms.Cast(Of Form)().Where(Function(Fm) Fm.Visible).ToList()
                                    If F.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) IsNot Nothing Then
                                        F.DialogResult = If(F.Controls.OfType(Of Button)().Any(Function(B) B.Text.Replace("&", "") = Answer.ToString()), Answer, DialogResult.OK)
                                    End If
                                Next
                            End Sub
        Tm.Start()
        Return Tm
    End Function
End Class

''' <summary>005_ObnoTia: the catalogue editor, the new-catalogue dialog and the pickers.</summary>
<Collection("SSAPPLICATION")>
Public Class ObnoTiaTests

    ''' <summary>The catalogue window as SSCATALOGUE opens it, with 027's save handler.</summary>
    Private Shared Function OpenCatalogue(Server As CsCatalogueOleDbServer) As CFCatalogue
        Dim Frm As New CFCatalogue
        AddHandler Frm.DataUpdated, Sub(sender, e)
                                        Server.DataSetCatalogue.Merge(e.DataSetChange)
                                        Dim Status As UpdateDataEndStatus = Server.UpdateCatalogue
                                        e.UpdateError = Status.UpdateError
                                        e.DatasAdded = Status.DatasAdded
                                    End Sub
        Frm.DataSet_Catalogue = Server.DataSetCatalogue
        Frm.Tarif = Server.Tarif
        Frm.Show()
        SelrevelTestData.Pump()
        Return Frm
    End Function

    Private Shared Function LoadServer() As CsCatalogueOleDbServer
        Dim Server As New CsCatalogueOleDbServer(True, False)
        Assert.True(Server.DataLoaded)
        Return Server
    End Function

    ''' <summary>SSCATALOGUE shows the tariff's first article (of the default catalogue) in its detail fields; the designation typed
    ''' there and saved with the toolbar's Save goes through 027's handler (UpdateCatalogue) to the tariff database.</summary>
    <Fact>
    Public Sub ArticleEditedInCatalogue_IsSavedToTheTariffDatabase()
        Using App As New SSAcAppTests()
            SSAcAppTests.OnData(Sub(Data)
                                    Dim Shown As String = Nothing
                                    SSAcAppTests.RunDialog("SSCATALOGUE", {}, "CFCatalogue", Sub(Frm)
                                                                                             SelrevelTestData.Find(Of TabControl)(Frm, "Tab").SelectedIndex = 1 ' the tab "Détail Article"
                                                                                             SelrevelTestData.Pump()
                                                                                             Dim Des = SelrevelTestData.Find(Of Control)(Frm, "ChpDésignation")
                                                                                             Shown = Des.Text
                                                                                             Des.Text = "Tube acier 1/2"""
                                                                                             Frm.ValidateChildren()
                                                                                             SelrevelTestData.Click(Frm, "ToolStrip", "MnuSave")
                                                                                             Frm.DialogResult = DialogResult.Cancel
                                                                                         End Sub)
                                    Assert.Equal("Coude 88.5° PE", Shown)
                                    Assert.Equal("Tube acier 1/2""", SelrevelTestData.Scalar(Data.Catalogue, "SELECT [Désignation] FROM [Article Texte] WHERE [Tarif] = ? AND [NoArticle] = ?", "SELREVEL", "361.050"))
                                End Sub)
        End Using
    End Sub

    ''' <summary>The navigator's "new", clicked, adds an article to the
    ''' tariff; its number and designation typed in the detail fields and saved reach the tariff database.</summary>
    <Fact>
    Public Sub NewArticle_IsSavedToTheTariffDatabase()
        Using Data As New SelrevelTestData()
            Using Frm = OpenCatalogue(LoadServer())
                SelrevelTestData.Find(Of TabControl)(Frm, "Tab").SelectedIndex = 1 ' the tab "Détail Article"
                SelrevelTestData.Pump()
                SelrevelTestData.MouseClick(Frm, "BdnTarifToTexte", "BdnAddNewItem")
                SelrevelTestData.Find(Of Control)(Frm, "ChpNoArticle").Text = "B-200"
                SelrevelTestData.Find(Of Control)(Frm, "ChpDésignation").Text = "Coude 90"
                Frm.ValidateChildren()
                SelrevelTestData.Click(Frm, "ToolStrip", "MnuSave")
            End Using
            Assert.Equal("Coude 90", SelrevelTestData.Scalar(Data.Catalogue, "SELECT [Désignation] FROM [Article Texte] WHERE [Tarif] = ? AND [NoArticle] = ?", "SELREVEL", "B-200"))
        End Using
    End Sub

    ''' <summary>A new article's number typed in the grid's add-row and left with Tab, the typing going on in the
    ''' grid, its designation typed in its row, saved with the toolbar's Save: it reaches the tariff database.</summary>
    <Fact>
    Public Sub NewArticleTypedInTheGrid_IsSavedToTheTariffDatabase()
        Using Data As New SelrevelTestData()
            Using Frm = OpenCatalogue(LoadServer()), Boxes = SelrevelTestData.AnswerBoxes()
                Dim Grid = SelrevelTestData.Find(Of Control)(Frm, "GridArticleTexte")
                SelrevelTestData.TypeIn(Grid, -1, "NoArticle", "999.001", "")
                Assert.True(Grid.Contains(Frm.ActiveControl))
                SelrevelTestData.TypeIn(Grid, 4, "Désignation", "Vanne test")
                SelrevelTestData.Click(Frm, "ToolStrip", "MnuSave")
            End Using
            Assert.Equal("Vanne test", SelrevelTestData.Scalar(Data.Catalogue, "SELECT [Désignation] FROM [Article Texte] WHERE [Tarif] = ? AND [NoArticle] = ?", "SELREVEL", "999.001"))
        End Using
    End Sub

    ''' <summary>The navigator's "new" with only a designation typed: the article gets the first free number
    ''' (000.000) and is saved under it.</summary>
    <Fact>
    Public Sub NewArticleWithoutNumber_IsSavedUnderAFreeNumber()
        Using Data As New SelrevelTestData()
            Using Frm = OpenCatalogue(LoadServer()), Boxes = SelrevelTestData.AnswerBoxes()
                SelrevelTestData.Find(Of TabControl)(Frm, "Tab").SelectedIndex = 1 ' the tab "Détail Article"
                SelrevelTestData.Pump()
                SelrevelTestData.MouseClick(Frm, "BdnTarifToTexte", "BdnAddNewItem")
                SelrevelTestData.TypeText(SelrevelTestData.Find(Of TextBox)(Frm, "ChpDésignation"), "Coude 45")
                Frm.ValidateChildren()
                SelrevelTestData.Click(Frm, "ToolStrip", "MnuSave")
            End Using
            Assert.Equal("Coude 45", SelrevelTestData.Scalar(Data.Catalogue, "SELECT [Désignation] FROM [Article Texte] WHERE [Tarif] = ? AND [NoArticle] = ?", "SELREVEL", "000.000"))
        End Using
    End Sub

    ''' <summary>A designation typed in the grid and its row left, then the window closed by the user and the
    ''' question whether to save answered Cancel: the edit stays pending in the catalogue's data.</summary>
    <Fact>
    Public Sub CloseAnsweredCancel_KeepsTheChanges()
        ' the close stores the window's size and tariff in HKLM SSCATALOGUE: put back afterwards
        Const CatalogueKey As String = "SOFTWARE\SELRILIN\SELREVEL\SSCATALOGUE"
        Dim Saved As Dictionary(Of String, Object)
        Using Key = Registry.LocalMachine.CreateSubKey(CatalogueKey)
            Saved = Key.GetValueNames().ToDictionary(Function(N) N, Function(N) Key.GetValue(N))
        End Using
        Using Data As New SelrevelTestData()
            Try
                Using Frm = OpenCatalogue(LoadServer())
                    Dim Grid = SelrevelTestData.Find(Of Control)(Frm, "GridArticleTexte")
                    SelrevelTestData.TypeIn(Grid, 1, "Désignation", "Vanne test")
                    SelrevelTestData.TypeIn(Grid, 2, "Désignation")
                    Using SelrevelTestData.AnswerBoxes(DialogResult.Cancel)
                        Frm.Close()
                    End Using
                    Assert.True(Frm.DataSet_Catalogue.HasChanges())
                End Using
            Finally
                Using Key = Registry.LocalMachine.CreateSubKey(CatalogueKey)
                    For Each N In Key.GetValueNames().Except(Saved.Keys) : Key.DeleteValue(N) : Next
                    For Each V In Saved : Key.SetValue(V.Key, V.Value) : Next
                End Using
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub NewCatalogue_IsCopiedFromTheTemplateWithItsTariff()
        Using Data As New SelrevelTestData()
            Dim NewBase As String
            Using Dlg As New ObnoTia.CFNewCatalogue With {.TypeNewCatalogue = TypeCatalogue.Catalogue}
                Dlg.Show()
                SelrevelTestData.Pump()
                SelrevelTestData.Find(Of Control)(Dlg, "ChpNoTarif").Text = "T99"
                SelrevelTestData.Find(Of Control)(Dlg, "ChpTarif").Text = "TARIF99"
                SelrevelTestData.Find(Of Control)(Dlg, "ChpInformation").Text = "Tarif de test"
                NewBase = SelrevelTestData.Find(Of Control)(Dlg, "ChpNewDbName").Text.Replace("\", "/")
                SelrevelTestData.Find(Of Button)(Dlg, "BtnOk").PerformClick()
                Assert.True(Dlg.CatalogueCreated)
            End Using
            Assert.True(File.Exists(NewBase))
            Assert.Equal("Tarif de test", SelrevelTestData.Scalar(NewBase, "SELECT [Information] FROM [Article Tarifs] WHERE [Tarif] = ?", "TARIF99"))
            Assert.Equal("T99", SelrevelTestData.Scalar(NewBase, "SELECT [NoTarif] FROM [Article Tarifs] WHERE [Tarif] = ?", "TARIF99"))
        End Using
    End Sub

    ''' <summary>MnuNewTarif, while an article's No CAN cell (0, which its Format shows blank) is in edit mode with
    ''' nothing typed, makes a tariff (listed after the current one) that is saved with its information and URL; the
    ''' article keeps its Désignation and its No CAN.</summary>
    <Fact>
    Public Sub NewTariff_IsSavedWithItsInformation()
        Using Data As New SelrevelTestData()
            Dim NoArticle As Object
            Using Frm = OpenCatalogue(LoadServer())
                Dim View = SelrevelTestData.Find(Of Control)(Frm, "GridArticleTexte").Controls.OfType(Of DataGridView)().Single()
                Dim Article = CType(View.Rows(1).DataBoundItem, DataRowView).Row
                Dim Designation = Article("Désignation")
                NoArticle = Article("NoArticle")
                Assert.Equal(0.0F, Article("NoCAN"))
                Dim Cell = View.GetCellDisplayRectangle(View.Columns("NoCAN").Index, 1, False)
                SelrevelTestData.PointerClick(View, Cell.X + 5, Cell.Y + 5, 1)
                Assert.True(View.IsCurrentCellInEditMode)
                Using SelrevelTestData.OnDialog(Of ObnoTia.CFNewCatalogue)(Sub(Dlg)
                                                                       SelrevelTestData.Find(Of Control)(Dlg, "ChpTarif").Text = "TST2"
                                                                       SelrevelTestData.Find(Of Control)(Dlg, "ChpInformation").Text = "Nouveau tarif"
                                                                       SelrevelTestData.Find(Of Control)(Dlg, "ChpURL").Text = "http://tarif.example/essai"
                                                                       SelrevelTestData.Find(Of Button)(Dlg, "BtnOk").PerformClick()
                                                                   End Sub)
                    Using SelrevelTestData.AnswerBoxes()
                        SelrevelTestData.Click(Frm, "ToolStrip", "MnuNewTarif")
                    End Using
                End Using
                Dim Row = Frm.DataSet_Catalogue.Article_Tarifs.FindByTarif("TST2")
                Assert.Equal("Nouveau tarif", Row.Information)
                Assert.Equal("", Row.NoTarif)
                Assert.NotNull(Frm.DataSet_Catalogue.TblListCatalogue.FindByTarif("TST2"))
                Assert.Equal(Designation, Article("Désignation"))
                Assert.Equal(0.0F, Article("NoCAN"))
                Assert.True(View.EditingControl Is Nothing OrElse Not View.EditingControl.Visible) ' no editor left over the new list
                SelrevelTestData.Click(Frm, "ToolStrip", "MnuSave")
            End Using
            Assert.Equal("Nouveau tarif", SelrevelTestData.Scalar(Data.Catalogue, "SELECT [Information] FROM [Article Tarifs] WHERE [Tarif] = ?", "TST2"))
            Assert.Equal("http://tarif.example/essai", SelrevelTestData.Scalar(Data.Catalogue, "SELECT [URL] FROM [Article Tarifs] WHERE [Tarif] = ?", "TST2"))
            Assert.Equal(0.0, CDbl(SelrevelTestData.Scalar(Data.Catalogue, "SELECT [NoCAN] FROM [Article Texte] WHERE [Tarif] = ? AND [NoArticle] = ?", "SELREVEL", NoArticle)))
        End Using
    End Sub

    ''' <summary>A tariff made and saved, then deleted with the menu while it is shown and saved again: it
    ''' is removed from the database, and the tariff shown before it stays.</summary>
    <Fact>
    Public Sub NewTariffDeleted_RemovesThatTariffOnly()
        Using Data As New SelrevelTestData()
            Using Frm = OpenCatalogue(LoadServer())
                Using SelrevelTestData.OnDialog(Of ObnoTia.CFNewCatalogue)(Sub(Dlg)
                                                                       SelrevelTestData.Find(Of Control)(Dlg, "ChpTarif").Text = "NOUVEAU"
                                                                       SelrevelTestData.Find(Of Control)(Dlg, "ChpInformation").Text = "Nouveau tarif"
                                                                       SelrevelTestData.Find(Of Button)(Dlg, "BtnOk").PerformClick()
                                                                   End Sub)
                    SelrevelTestData.Click(Frm, "ToolStrip", "MnuNewTarif")
                End Using
                SelrevelTestData.Click(Frm, "ToolStrip", "MnuSave")
                Using SelrevelTestData.AnswerBoxes()
                    SelrevelTestData.Click(Frm, "ToolStrip", "MnuDeleteTarif")
                End Using
                SelrevelTestData.Click(Frm, "ToolStrip", "MnuSave")
            End Using
            Assert.Equal(0L, CLng(SelrevelTestData.Scalar(Data.Catalogue, "SELECT COUNT(*) FROM [Article Tarifs] WHERE [Tarif] = ?", "NOUVEAU")))
            Assert.Equal(1L, CLng(SelrevelTestData.Scalar(Data.Catalogue, "SELECT COUNT(*) FROM [Article Tarifs] WHERE [Tarif] = ?", "SELREVEL")))
        End Using
    End Sub

    ''' <summary>The shown tariff deleted with the menu when the next tariff of the list lives in another
    ''' catalogue file: the window asks to save before it loads that file, and the deletion is saved.</summary>
    <Fact>
    Public Sub TariffDeleted_IsSavedBeforeAnotherCatalogueLoads()
        Using Data As New SelrevelTestData()
            Data.SetValue("SSCATALOGUE", "Tarif", "SELREVEL")
            Dim Other As String = Path.Combine(Data.CatalogueDir, "AUTRE.accdb")
            SelrevelTestData.MakeDb(Other, "SSDBCAT.sql")
            SelrevelTestData.Scalar(Other, "INSERT INTO [Article Tarifs] ([Tarif], [Information]) VALUES (?, ?)", "AUTRE", "Autre catalogue")
            Using Frm = OpenCatalogue(LoadServer())
                Using SelrevelTestData.AnswerBoxes()
                    SelrevelTestData.Click(Frm, "ToolStrip", "MnuDeleteTarif")
                End Using
            End Using
            Assert.Equal(0L, CLng(SelrevelTestData.Scalar(Data.Catalogue, "SELECT COUNT(*) FROM [Article Tarifs] WHERE [Tarif] = ?", "SELREVEL")))
        End Using
    End Sub

    ''' <summary>The only tariff of the catalogue folder deleted with the menu: the deletion is saved.</summary>
    <Fact>
    Public Sub OnlyTariffDeleted_IsSaved()
        Using Data As New SelrevelTestData()
            Using Frm = OpenCatalogue(LoadServer())
                Using SelrevelTestData.AnswerBoxes()
                    SelrevelTestData.Click(Frm, "ToolStrip", "MnuDeleteTarif")
                    SelrevelTestData.Click(Frm, "ToolStrip", "MnuSave")
                End Using
            End Using
            Assert.Equal(0L, CLng(SelrevelTestData.Scalar(Data.Catalogue, "SELECT COUNT(*) FROM [Article Tarifs]")))
        End Using
    End Sub

    ''' <summary>A tariff picked in the window's tariff list, as a user picks it; the rows the article grid shows.</summary>
    Private Shared Function PickTarif(Frm As Form, Tarif As String) As Integer
        Dim Box = SelrevelTestData.Find(Of Control)(Frm, "CbTarif").Controls.OfType(Of ComboBox)().Single()
        Using SelrevelTestData.AnswerBoxes()
            Box.SelectedIndex = Enumerable.Range(0, Box.Items.Count).First(Function(i) Box.GetItemText(Box.Items(i)) = Tarif)
            SelrevelTestData.Pump()
        End Using
        Dim View = SelrevelTestData.Find(Of Control)(Frm, "GridArticleTexte").Controls.OfType(Of DataGridView)().Single()
        Return View.Rows.Cast(Of DataGridViewRow)().Count(Function(R) Not R.IsNewRow)
    End Function

    ''' <summary>SSCATALOGUE, a tariff of another catalogue file picked (its load leaves Mono's article source at
    ''' -1), then the first one again: each shows its articles (the server had the first loaded already).</summary>
    <Fact>
    Public Sub TariffOfAnotherCatalogueThenBack_ShowsItsArticles()
        Using App As New SSAcAppTests()
            SSAcAppTests.OnData(Sub(Data)
                                    Dim Shown As New List(Of Integer)
                                    SSAcAppTests.RunDialog("SSCATALOGUE", {}, "CFCatalogue", Sub(Frm)
                                                                                             Shown.Add(PickTarif(Frm, "AUTRE"))
                                                                                             Shown.Add(PickTarif(Frm, "SELREVEL"))
                                                                                             Frm.DialogResult = DialogResult.Cancel
                                                                                         End Sub)
                                    Assert.Equal({1, 4}, Shown)
                                End Sub, Sub(Data)
                                             Dim Other As String = Path.Combine(Data.CatalogueDir, "AUTRE.accdb")
                                             SelrevelTestData.MakeDb(Other, "SSDBCAT.sql")
                                             SelrevelTestData.Scalar(Other, "INSERT INTO [Article Tarifs] ([Tarif], [Information]) VALUES (?, ?)", "AUTRE", "Autre catalogue")
                                             SelrevelTestData.Scalar(Other, "INSERT INTO [Article Texte] ([Tarif], [NoArticle], [Désignation]) VALUES (?, ?, ?)", "AUTRE", "A-1", "Vanne")
                                         End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub TabelleAddedInItsDialog_IsSavedWithTheCatalogue()
        Using Data As New SelrevelTestData()
            Using Frm = OpenCatalogue(LoadServer())
                Using SelrevelTestData.OnDialog(Of CFDlgTabelle)(Sub(Dlg)
                                                                     Dim T = Dlg.DataSet_Datas.Article_Tabelles
                                                                     Dim Row = T.NewArticle_TabellesRow()
                                                                     Row.NoTabelle = 7
                                                                     T.AddArticle_TabellesRow(Row)
                                                                     SelrevelTestData.Find(Of Button)(Dlg, "BtnOk").PerformClick()
                                                                 End Sub)
                    SelrevelTestData.Click(Frm, "ToolStrip", "MnuDlgTabelles")
                End Using
                Assert.NotNull(Frm.DataSet_Catalogue.Article_Tabelles.FindByTarifNoTabelle("SELREVEL", 7))
                SelrevelTestData.Click(Frm, "ToolStrip", "MnuSave")
            End Using
            Assert.Equal(1L, CLng(SelrevelTestData.Scalar(Data.Catalogue, "SELECT COUNT(*) FROM [Article Tabelles] WHERE [Tarif] = ? AND [NoTabelle] = ?", "SELREVEL", 7)))
        End Using
    End Sub

    ''' <summary>The input of an existing dimension retyped in its dialog (MnuDlgDimension) and Enter pressed, on to the
    ''' next dimension: the edit is taken by the dialog's data as the row is left.</summary>
    <Fact>
    Public Sub DimensionEdited_IsTakenAsItsRowIsLeft()
        Using Data As New SelrevelTestData()
            For Each EDV As Integer In {1, 2}
                SelrevelTestData.Scalar(Data.Catalogue, "INSERT INTO [Article Dimension] ([Tarif], [EDV], [Saisie], [Dimension]) VALUES (?, ?, ?, ?)", "SELREVEL", EDV, "20", "DN 20")
            Next
            Dim Taken As Object = Nothing
            Using Frm = OpenCatalogue(LoadServer()), Boxes = SelrevelTestData.AnswerBoxes()
                Using SelrevelTestData.OnDialog(Of CFDlgDimension)(Sub(Dlg)
                                                                       SelrevelTestData.TypeIn(SelrevelTestData.Find(Of Control)(Dlg, "GridDimension"), 0, "Saisie", "25")
                                                                       Taken = Dlg.DataSet_Datas.Article_Dimension.FindByTarifEDV("SELREVEL", 1)("Saisie", DataRowVersion.Current)
                                                                       SelrevelTestData.Find(Of Button)(Dlg, "BtnOk").PerformClick()
                                                                   End Sub)
                    SelrevelTestData.Click(Frm, "ToolStrip", "MnuDlgDimension")
                End Using
            End Using
            Assert.Equal("25", Taken)
        End Using
    End Sub

    ''' <summary>The Options tab's "Recalcule tous les Prix" sets each price of the tariff to net price ×
    ''' material factor + hourly rate × assembly time; saved, the gross price is read back from the database.</summary>
    <Fact>
    Public Sub RecalculePrix_SavesTheGrossPriceOfEachPrice()
        Using Data As New SelrevelTestData()
            SelrevelTestData.Scalar(Data.Catalogue, "INSERT INTO [Article Texte] ([Tarif], [NoArticle], [Désignation]) VALUES (?, ?, ?)", "SELREVEL", "A-100", "Tube")
            SelrevelTestData.Scalar(Data.Catalogue, "INSERT INTO [Article Prix] ([Tarif], [NoArticle], [EDV], [PrixNet], [FacteurMatériel], [PrixHeure], [TempsMontage], [PrixBrut]) VALUES (?, ?, ?, ?, ?, ?, ?, ?)", "SELREVEL", "A-100", 1, 10, 1.5, 80, 0.25, 0)
            Using Frm = OpenCatalogue(LoadServer())
                SelrevelTestData.Find(Of TabControl)(Frm, "Tab").SelectedIndex = 2 ' the tab "Options"
                SelrevelTestData.Pump()
                Using SelrevelTestData.AnswerBoxes()
                    SelrevelTestData.Find(Of Button)(Frm, "BtnRecalculePrix").PerformClick()
                End Using
                SelrevelTestData.Click(Frm, "ToolStrip", "MnuSave")
            End Using
            Assert.Equal(35.0, CDbl(SelrevelTestData.Scalar(Data.Catalogue, "SELECT [PrixBrut] FROM [Article Prix] WHERE [Tarif] = ? AND [NoArticle] = ?", "SELREVEL", "A-100")), 3)
        End Using
    End Sub

    ''' <summary>The Options tab's "Ajoute un prix" gives the article without a price its price row, saved.</summary>
    <Fact>
    Public Sub AddPrix_SavesAPriceForTheArticleWithout()
        Using Data As New SelrevelTestData()
            SelrevelTestData.Scalar(Data.Catalogue, "INSERT INTO [Article Texte] ([Tarif], [NoArticle], [Désignation]) VALUES (?, ?, ?)", "SELREVEL", "A-100", "Tube")
            Using Frm = OpenCatalogue(LoadServer())
                SelrevelTestData.Find(Of TabControl)(Frm, "Tab").SelectedIndex = 2 ' the tab "Options"
                SelrevelTestData.Pump()
                Using SelrevelTestData.AnswerBoxes()
                    SelrevelTestData.Find(Of Button)(Frm, "BtnAddPrix").PerformClick()
                End Using
                SelrevelTestData.Click(Frm, "ToolStrip", "MnuSave")
            End Using
            Assert.Equal(1L, CLng(SelrevelTestData.Scalar(Data.Catalogue, "SELECT COUNT(*) FROM [Article Prix] WHERE [Tarif] = ? AND [NoArticle] = ?", "SELREVEL", "A-100")))
        End Using
    End Sub

    <Fact>
    Public Sub TariffPicked_IsHandedBackWithItsDatabase()
        Using Data As New SelrevelTestData()
            Using Lst As New CFCatalogueList
                Using SelrevelTestData.OnDialog(Of CFCatalogueList)(Sub(Dlg) SelrevelTestData.Find(Of Button)(Dlg, "BtnOk").PerformClick())
                    Lst.ShowDialog()
                End Using
                Assert.True(Lst.Selected)
                Assert.Equal("SELREVEL", Lst.Tarif)
                Assert.Equal("Catalogue SELREVEL", Lst.Information)
                Assert.Equal(Data.Catalogue, Lst.DataBaseName)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ArticlePicked_IsHandedBack()
        Using Data As New SelrevelTestData()
            Dim Ds As New DsCatalogue
            Ds.Article_Tarifs.AddArticle_TarifsRow("SELREVEL", "", "", "", 0, 2025)
            For Each No As String In {"A-1", "A-2"}
                Dim Row = Ds.Article_Texte.NewArticle_TexteRow()
                Row.Tarif = "SELREVEL" : Row.NoArticle = No
                Ds.Article_Texte.AddArticle_TexteRow(Row)
            Next
            Using Dlg As New CFDlgArticle With {.Tarif = "SELREVEL"}
                Dlg.DataSetCatalogue = Ds
                Dlg.Show()
                SelrevelTestData.Pump()
                Dim Grid = SelrevelTestData.Find(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Dlg, "GridArticles")
                Grid.Rows(1).Activate()
                Grid.Rows(1).Selected = True
                Application.DoEvents()
                SelrevelTestData.Find(Of Button)(Dlg, "BtnOk").PerformClick()
                Assert.Equal("A-2", Dlg.NoArticle)
            End Using
        End Using
    End Sub

End Class
