Imports System.Data
Imports System.Windows.Forms
Imports TelreNex
Imports LanvoVia

''' <summary>
''' 016_LanvoVia: the material-slip window CFsMateriel as SSGETMATERIEL (027) drives it, on the
''' databases of SelrevelTestData: slips saved to the sMat_* tables through the host's
''' DataUpdated handler, references from a pick (the Retry loop), the lists built from them,
''' prices from the catalogue, and the printed lists.
''' </summary>
<Collection("SSAPPLICATION")>
Public Class LanvoViaTests

    ''' <summary>The host side of SSGETMATERIEL: the data and catalogue servers and its two handlers.</summary>
    Private NotInheritable Class Host
        Public ReadOnly Datas As New CsDatasOleDbServer(sTypeDatas.OleDb, True, True)
        Public ReadOnly Catalogue As New CsCatalogueOleDbServer(True, False)
        Public ReadOnly Frm As New CFsMateriel

        ''' <summary>Hands the data to the window as SSGETMATERIEL does, with the host's handlers.</summary>
        Public Sub Open()
            With Frm
                .FormShowMode = MelviBex.frmShowMode.Modal
                .DataSet_Datas = Datas.DataSetDatas
                .DataConnection = Datas.Connection
                .Tarif = Catalogue.Tarif
                .DataSet_Catalogue = Catalogue.DataSetCatalogue
            End With
            AddHandler Frm.DataUpdated, Sub(sender, e)
                                            Datas.DataSetDatas.Merge(e.DataSetChange)
                                            Dim Status As UpdateDataEndStatus = Datas.UpdateMaterielDatas()
                                            e.UpdateError = Status.UpdateError
                                            e.DatasAdded = Status.DatasAdded
                                            e.DatasDeleted = Status.DatasDeleted
                                            e.DatasModified = Status.DatasModified
                                        End Sub
            AddHandler Frm.LoadCatalogue, Sub(sender, e)
                                              If Catalogue.FillDatas(e.TarifName, False, False) Then
                                                  Frm.DataSet_Catalogue = Catalogue.DataSetCatalogue
                                                  Frm.Tarif = Catalogue.Tarif
                                              End If
                                          End Sub
        End Sub

        ''' <summary>A saved slip with its references (as an earlier session left it in the database).</summary>
        Public Sub Seed(NoSortie As String, ParamArray Refs() As DsDatas.sMat_ReferenceRow)
            Dim E = Datas.DataSetDatas.sMat_Entete.NewsMat_EnteteRow()
            E.NoSortie = NoSortie : E._Date = Date.Today : E.Objet = "Chaufferie"
            Datas.DataSetDatas.sMat_Entete.AddsMat_EnteteRow(E)
            For Each R In Refs
                Datas.DataSetDatas.sMat_Reference.AddsMat_ReferenceRow(R)
            Next
            Assert.False(Datas.UpdateMaterielDatas().UpdateError)
        End Sub

        ''' <summary>A reference row as the host's GetXrdMatériel makes it from a picked object.</summary>
        Public Function Picked(NoSortie As String, Index As Integer, Handle As Integer, Tarif As String, NoArticle As String, Qte As Double, Optional Longueur As Double = 0, Optional NoTroncon As Integer = 0) As DsDatas.sMat_ReferenceRow
            Dim R = Datas.DataSetDatas.sMat_Reference.NewsMat_ReferenceRow()
            R.NoSortie = NoSortie : R.Index = Index : R.Handle = Handle : R.ObjectType = "Tube"
            R.Tarif = Tarif : R.NoArticle = NoArticle : R.Qte = Qte : R.Désignation = "objet " & Handle
            R.NoTarifCAN = 0 : R.NoCAN = 0 : R.Unité = "" : R.EDV = 0 : R.Dimension = ""
            R.NoTroncon = NoTroncon : R.Longueur = Longueur : R.PrixNet = 0 : R.PrixBrut = 0 : R.PrixPrefab = 0
            Return R
        End Function
    End Class

    ''' <summary>
    ''' Answers every message box the window shows (with Answer, else its default button) and keeps
    ''' its text and title, so that no test is left waiting on one.
    ''' </summary>
    Friend NotInheritable Class Boxes
        Implements IDisposable
        Public ReadOnly Texts As New List(Of String)
        Public ReadOnly Titles As New List(Of String)
        Public Answer As DialogResult = DialogResult.None
        Private ReadOnly Tm As New Timer With {.Interval = 50}

        Public Sub New()
            AddHandler Tm.Tick, Sub()
                                    For Each F As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If F.GetType().FullName = "System.Windows.Forms.MessageBox+MessageBoxForm" AndAlso F.Visible Then
                                            Texts.Add(CStr(F.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F)))
                                            Titles.Add(F.Text)
                                            F.DialogResult = If(Answer = DialogResult.None, DialogResult.OK, Answer)
                                        End If
                                    Next
                                End Sub
            Tm.Start()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Tm.Dispose()
        End Sub
    End Class

    Private Shared Sub Pump()
        For i = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    Private Shared Function Ctl(Of T As Class)(Frm As Control, Name As String) As T
        Return SelrevelTestData.Find(Of T)(Frm, Name)
    End Function

    Private Shared Sub Press(Frm As Form, Button As String)
        Ctl(Of Button)(Frm, Button).PerformClick()
        Pump()
    End Sub

    Private Shared Function Count(Db As String, Table As String, NoSortie As String) As Long
        Return CLng(SelrevelTestData.Scalar(Db, "SELECT COUNT(*) FROM [" & Table & "] WHERE [NoSortie] = ?", NoSortie))
    End Function

    ''' <summary>A mouse click on a navigator button as Mono's ToolStrip makes it: ItemClicked, then Click.</summary>
    Private Shared Sub Navigate(Frm As CFsMateriel, Item As String)
        Dim Strip = Ctl(Of ToolStrip)(Frm, "BdnMateriel")
        Dim It = Strip.Items(Item)
        GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Strip, {New ToolStripItemClickedEventArgs(It)})
        It.PerformClick()
        Pump()
    End Sub

    ''' <summary>Shows the window (not modal) with a new slip added from the navigator.</summary>
    Private Shared Function NewSlip(H As Host) As String
        H.Open()
        H.Frm.Show()
        Pump()
        Navigate(H.Frm, "BdnAddNewItem")
        Return H.Frm.NoSortie
    End Function

    ''' <summary>A new slip from the navigator, its number, object and designation typed, saved from the toolbar, then
    ''' Fermer: the slip is saved under the typed number, and the window closes without a box.</summary>
    <Fact>
    Public Sub NewSlip_IsSavedToTheDatabase_AndClosesWithoutABox()
        Using Data As New SelrevelTestData()
            Using Box As New Boxes
                Dim H As New Host
                Dim NoSortie = NewSlip(H)
                Assert.True(Box.Texts.Count = 0, String.Join(" | ", Box.Texts))
                Assert.Matches("^\d{8}_000$", NoSortie)
                NoSortie = NoSortie.Replace("_000", "_007")
                SelrevelTestData.TypeText(Ctl(Of TextBox)(H.Frm, "ChpNoSortie"), NoSortie)
                SelrevelTestData.TypeText(Ctl(Of TextBox)(H.Frm, "ChpObjet"), "Chaufferie")
                SelrevelTestData.TypeText(Ctl(Of TextBox)(H.Frm, "ChpDésignation"), "Villa Martin")
                Navigate(H.Frm, "BdnSaveItem")
                Assert.False(H.Frm.DataSet_Datas.HasChanges)
                Assert.Equal("Chaufferie", SelrevelTestData.Scalar(Data.DataBase, "SELECT [Objet] FROM [sMat_Entete] WHERE [NoSortie] = ?", NoSortie))
                Navigate(H.Frm, "BdnClose")
                Assert.True(Box.Texts.Count = 0, String.Join(" | ", Box.Texts))
                Assert.True(H.Frm.IsDisposed)
            End Using
        End Using
    End Sub

    ''' <summary>The current slip's object and one line typed in its material list's add-row.</summary>
    Private Shared Sub TypeLine(Frm As CFsMateriel, Line As String)
        Ctl(Of Infragistics.Win.UltraWinTabControl.UltraTabPageControl)(Frm, "TbMateriel").Tab.Selected = True
        SelrevelTestData.TypeText(Ctl(Of TextBox)(Frm, "ChpObjet"), "Chaufferie")
        SelrevelTestData.TypeIn(Ctl(Of Control)(Frm, "GridMateriel"), -1, "NoArticle", Line.Replace("Tube ", "N"), "1", Line)
    End Sub

    Private Shared Function LineOf(Db As String, NoSortie As String) As Object
        Return SelrevelTestData.Scalar(Db, "SELECT [Désignation] FROM [sMat_Materiel] WHERE [NoSortie] = ?", NoSortie)
    End Function

    ''' <summary>On an empty table, the first new slip takes a line in its material list before any save.</summary>
    <Fact>
    Public Sub FirstSlip_TakesALineBeforeItsFirstSave()
        Using Data As New SelrevelTestData(), Box As New Boxes
            Dim H As New Host
            Dim NoSortie = NewSlip(H)
            TypeLine(H.Frm, "Tube A")
            Navigate(H.Frm, "BdnSaveItem")
            Assert.True(Box.Texts.Count = 0, String.Join(" | ", Box.Texts))
            Assert.Equal("Tube A", LineOf(Data.DataBase, NoSortie))
            H.Frm.Dispose()
        End Using
    End Sub

    ''' <summary>With a slip saved before, two new slips with a line each and no save between, then one save: each
    ''' line is saved under its own slip, with no box.</summary>
    <Fact>
    Public Sub TwoNewSlipsWithALineEach_AreSavedEachWithItsLine()
        Using Data As New SelrevelTestData(), Box As New Boxes
            Dim H As New Host
            H.Seed("S1")
            Dim First = NewSlip(H)
            TypeLine(H.Frm, "Tube A")
            Navigate(H.Frm, "BdnAddNewItem")
            Dim Second = H.Frm.NoSortie
            TypeLine(H.Frm, "Tube B")
            Navigate(H.Frm, "BdnSaveItem")
            Assert.True(Box.Texts.Count = 0, String.Join(" | ", Box.Texts))
            Assert.Equal("Tube A", LineOf(Data.DataBase, First))
            Assert.Equal("Tube B", LineOf(Data.DataBase, Second))
            H.Frm.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub PickInDrawing_RetryLoopAddsTheReferences()
        Using Data As New SelrevelTestData(), Box As New Boxes
            Dim H As New Host
            H.Seed("S1", H.Picked("S1", 0, 99, "SELREVEL", "OLD", 1))
            H.Open()
            ' Each showing is answered once the window has settled (Form_Shown pumps messages itself):
            ' first a pick, then a save and close.
            Dim Shown As Integer = 0, Ticks As Integer = 0
            Dim Tm As New Timer With {.Interval = 100}
            AddHandler Tm.Tick, Sub()
                                    If Not H.Frm.Visible OrElse Not H.Frm.Modal Then Ticks = 0 : Return
                                    Ticks += 1
                                    If Ticks < 3 Then Return
                                    Ticks = 0
                                    Shown += 1
                                    If Shown = 1 Then
                                        Press(H.Frm, "BtnSelect")
                                    Else
                                        Tm.Stop()
                                        Navigate(H.Frm, "BdnSaveItem")
                                        Navigate(H.Frm, "BdnClose")
                                    End If
                                End Sub
            Tm.Start()
            ' SSGETMATERIEL's loop: Retry hands the picked objects' references to the window, shown again.
            Dim Rounds As Integer = 0
            Do
                H.Frm.ShowDialog()
                Rounds += 1
                If H.Frm.DialogResult = DialogResult.Retry Then
                    Assert.Equal(SelMatType.sSelect, H.Frm.TypeSelect)
                    H.Frm.SelectedReferences = {H.Picked(H.Frm.NoSortie, 0, 17, "SELREVEL", "T-100", 2), H.Picked(H.Frm.NoSortie, 1, 18, "SELREVEL", "T-200", 1)}
                    H.Frm.DwgName = "/plans/chaufferie.dwg"
                End If
            Loop While H.Frm.DialogResult = DialogResult.Retry AndAlso Rounds < 3
            Tm.Dispose()
            Assert.Equal(2, Rounds)
            Assert.True(Box.Texts.Count = 0, String.Join(" | ", Box.Texts))
            ' The pick replaced the slip's references; the drawing name went to its header.
            Assert.Equal(2L, Count(Data.DataBase, "sMat_Reference", "S1"))
            Assert.Equal(0L, CLng(SelrevelTestData.Scalar(Data.DataBase, "SELECT COUNT(*) FROM [sMat_Reference] WHERE [NoArticle] = ?", "OLD")))
            Assert.Equal("/plans/chaufferie.dwg", SelrevelTestData.Scalar(Data.DataBase, "SELECT [DwgName] FROM [sMat_Entete] WHERE [NoSortie] = ?", "S1"))
            H.Frm.Dispose()
        End Using
    End Sub

    ''' <summary>Shows the window on the seeded slip S1: two references of T-100 and a cut piece of T-200.</summary>
    Private Shared Function OpenSeeded(H As Host) As CFsMateriel
        H.Seed("S1", H.Picked("S1", 0, 17, "SELREVEL", "T-100", 2), H.Picked("S1", 1, 18, "SELREVEL", "T-100", 3),
               H.Picked("S1", 2, 19, "SELREVEL", "T-200", 1, 250, 1))
        H.Open()
        H.Frm.Show()
        Pump()
        Return H.Frm
    End Function

    <Fact>
    Public Sub Lists_AreBuiltFromTheReferences()
        Using Data As New SelrevelTestData(), Box As New Boxes
            Dim H As New Host
            Using Frm = OpenSeeded(H)
                Press(Frm, "BtnMajMat")
                Navigate(Frm, "BdnSaveItem")
                Assert.True(Box.Texts.Count = 0, String.Join(" | ", Box.Texts))
            End Using
            ' One material row per article, quantities summed; the cut piece goes to the cutting list.
            Assert.Equal(2L, Count(Data.DataBase, "sMat_Materiel", "S1"))
            Assert.Equal(5.0, CDbl(SelrevelTestData.Scalar(Data.DataBase, "SELECT [Qte] FROM [sMat_Materiel] WHERE [NoSortie] = ? AND [NoArticle] = ?", "S1", "T-100")))
            Assert.Equal(1L, Count(Data.DataBase, "sMat_Debitage", "S1"))
            Assert.True(Count(Data.DataBase, "sMat_Prefabrication", "S1") >= 1)
        End Using
    End Sub

    ''' <summary>A saved reference with empty price and quantity cells, selected, then the lists rebuilt from the
    ''' selected rows: its article goes to the material list, priced 0, with the quantity 1 of an empty one.</summary>
    <Fact>
    Public Sub ListsFromTheSelection_TakeAReferenceWithNoPriceNorQuantity()
        Using Data As New SelrevelTestData(), Box As New Boxes
            Data.SetValue("SSMATERIEL", "OptSetListe", 1)
            Dim H As New Host
            Dim NoPrice = H.Picked("S1", 0, 17, "SELREVEL", "T-300", 2)
            NoPrice.SetPrixNetNull() : NoPrice.SetPrixBrutNull() : NoPrice.SetPrixPrefabNull() : NoPrice.SetQteNull()
            H.Seed("S1", NoPrice)
            H.Open()
            Using Frm = H.Frm
                Frm.Show()
                Pump()
                Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Frm, "GridAcReference").Rows(0).Selected = True
                Using SelrevelTestData.OnDialog(Of CFdlgSetMatListe)(Sub(D) Ctl(Of Infragistics.Win.Misc.UltraButton)(D, "BtnOk").PerformClick())
                    Press(Frm, "BtnMajMat")
                End Using
                Navigate(Frm, "BdnSaveItem")
                Assert.True(Box.Texts.Count = 0, String.Join(" | ", Box.Texts))
            End Using
            Assert.Equal(1L, Count(Data.DataBase, "sMat_Materiel", "S1"))
            Assert.Equal(0.0, CDbl(SelrevelTestData.Scalar(Data.DataBase, "SELECT [PrixNet] FROM [sMat_Materiel] WHERE [NoSortie] = ? AND [NoArticle] = ?", "S1", "T-300")))
            Assert.Equal(1.0, CDbl(SelrevelTestData.Scalar(Data.DataBase, "SELECT [Qte] FROM [sMat_Materiel] WHERE [NoSortie] = ? AND [NoArticle] = ?", "S1", "T-300")))
        End Using
    End Sub

    <Fact>
    Public Sub Prices_AreReadFromTheCatalogue()
        Using Data As New SelrevelTestData(), Box As New Boxes
            SelrevelTestData.Scalar(Data.Catalogue, "INSERT INTO [Article Texte] ([Tarif], [NoArticle], [Désignation], [Unité]) VALUES (?, ?, ?, ?)", "SELREVEL", "T-100", "Tube acier 1/2", "m")
            SelrevelTestData.Scalar(Data.Catalogue, "INSERT INTO [Article Prix] ([Tarif], [NoArticle], [EDV], [Dimension], [PrixNet], [PrixBrut], [PrixPrefab]) VALUES (?, ?, ?, ?, ?, ?, ?)", "SELREVEL", "T-100", 1, "15", 12.5, 20, 30)
            Dim H As New Host
            Using Frm = OpenSeeded(H)
                Press(Frm, "BtnActualiseReference")
                Navigate(Frm, "BdnSaveItem")
                Assert.True(Box.Texts.Count = 0, String.Join(" | ", Box.Texts))
            End Using
            Assert.Equal(12.5, CDbl(SelrevelTestData.Scalar(Data.DataBase, "SELECT [PrixNet] FROM [sMat_Reference] WHERE [NoSortie] = ? AND [Index] = ?", "S1", 0)))
            Assert.Equal("Tube acier 1/2", SelrevelTestData.Scalar(Data.DataBase, "SELECT [Désignation] FROM [sMat_Reference] WHERE [NoSortie] = ? AND [Index] = ?", "S1", 1))
            ' An article missing from the catalogue keeps its quantity and gets no price.
            Assert.Equal(0.0, CDbl(SelrevelTestData.Scalar(Data.DataBase, "SELECT [PrixNet] FROM [sMat_Reference] WHERE [NoSortie] = ? AND [Index] = ?", "S1", 2)))
            Assert.Equal(1.0, CDbl(SelrevelTestData.Scalar(Data.DataBase, "SELECT [Qte] FROM [sMat_Reference] WHERE [NoSortie] = ? AND [Index] = ?", "S1", 2)))
        End Using
    End Sub

    <Fact>
    Public Sub ReferenceList_IsPrintedThroughTheReport()
        Using Data As New SelrevelTestData(), Box As New Boxes
            Dim H As New Host
            Using Frm = OpenSeeded(H)
                Press(Frm, "BtnImpRef")
                Dim Rpw = Application.OpenForms.OfType(Of RpwMateriel)().Single()
                Try
                    Assert.Equal("Liste des Références", Ctl(Of Control)(Rpw, "ReportTitle").Text)
                    Assert.Equal(3, Ctl(Of DataGridView)(Rpw, "Grid_DsDatas_sMat_Reference").Rows.Count)
                    Assert.Equal("S1", Ctl(Of DataGridView)(Rpw, "Grid_DsDatas_sMat_Entete").Rows(0).Cells("NoSortie").Value)
                Finally
                    Rpw.Close()
                End Try
                Assert.True(Box.Texts.Count = 0, String.Join(" | ", Box.Texts))
            End Using
        End Using
    End Sub

    ''' <summary>The references filtered to one article, then a click on the row selector header (select all): only
    ''' the reference left by the filter is selected, the hidden ones are not.</summary>
    <Fact>
    Public Sub SelectAll_TakesOnlyTheFilteredInReferences()
        Using Data As New SelrevelTestData(), Box As New Boxes
            Dim H As New Host
            Using Frm = OpenSeeded(H)
                Dim Grid = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Frm, "GridAcReference")
                Grid.Rows.ColumnFilters("NoArticle").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Equals, "T-200")
                Pump()
                SelrevelTestData.PointerClick(Grid.Controls.OfType(Of DataGridView)().Single(), 5, 5, 1)
                Assert.Equal(1, Grid.Selected.Rows.Count)
                Assert.True(Box.Texts.Count = 0, String.Join(" | ", Box.Texts))
            End Using
        End Using
    End Sub

    ''' <summary>A right-click on a selected catalogue article opens the catalogue's menu set up for it: the article
    ''' goes to the material or prefabrication list, the reference list is not offered.</summary>
    <Fact>
    Public Sub CatalogueMenu_IsSetUpForTheCatalogue()
        Using Data As New SelrevelTestData(), Box As New Boxes
            SelrevelTestData.Scalar(Data.Catalogue, "INSERT INTO [Article Texte] ([Tarif], [NoArticle], [Désignation], [Unité]) VALUES (?, ?, ?, ?)", "SELREVEL", "T-100", "Tube acier 1/2", "m")
            SelrevelTestData.Scalar(Data.Catalogue, "INSERT INTO [Article Prix] ([Tarif], [NoArticle], [EDV], [Dimension], [PrixNet], [PrixBrut], [PrixPrefab]) VALUES (?, ?, ?, ?, ?, ?, ?)", "SELREVEL", "T-100", 1, "15", 12.5, 20, 30)
            Dim H As New Host
            Using Frm = OpenSeeded(H)
                Ctl(Of Infragistics.Win.UltraWinTabControl.UltraTabPageControl)(Frm, "UltraTabPageControl4").Tab.Selected = True
                Pump()
                Dim Grid = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Frm, "GridCatalogue")
                Dim View = Grid.Controls.OfType(Of DataGridView)().Single()
                Grid.Rows(0).Selected = True
                Dim Cell = View.GetCellDisplayRectangle(1, 0, True)
                SelrevelTestData.PointerClick(View, Cell.X + 5, Cell.Y + 5, 3)
                Dim Menu = Grid.ContextMenuStrip
                Try
                    Assert.True(Menu.Visible)
                    Assert.False(Menu.Items("CtxAddReference").Available)
                    Assert.True(Menu.Items("CtxAddMateriel").Available)
                Finally
                    Menu.Close()
                End Try
                Assert.True(Box.Texts.Count = 0, String.Join(" | ", Box.Texts))
            End Using
        End Using
    End Sub

End Class
