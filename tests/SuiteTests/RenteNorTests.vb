Imports System.Windows.Forms
Imports MelviBex
Imports RenteNor
Imports TelreNex

''' <summary>
''' 017_RenteNor: the CadNorm alias editor and the layer-isolation editor, shown as the tools
''' plug-in shows them, driven through their buttons; their questions are answered by a timer.
''' </summary>
Public Class RenteNorTests

    ''' <summary>Shows Frm and runs Act, answering every modal box with Answer (after Setup, if given).</summary>
    Private Shared Sub Drive(Frm As Form, Act As Action, Answer As DialogResult, Optional Setup As Action(Of Form) = Nothing, Optional Load As Action = Nothing)
        Using Closer As New Timer With {.Interval = 100}
            AddHandler Closer.Tick, Sub()
                                        For Each Box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(F) F IsNot Frm AndAlso F.Modal).ToList()
                                            If Setup IsNot Nothing Then Setup(Box)
                                            Box.DialogResult = Answer
                                        Next
                                    End Sub
            Closer.Start()
            If Load IsNot Nothing Then Load()
            Frm.Show()
            Application.DoEvents()
            Act()
            Closer.Stop()
        End Using
    End Sub

    ''' <summary>Clicks a button even when it sits on a tab page that is not shown.</summary>
    Friend Shared Sub Click(Btn As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Btn, {EventArgs.Empty})
    End Sub

    Private Shared Function Find(Of T As Control)(Frm As Control, Name As String) As T
        Return CType(Frm.Controls.Find(Name, True)(0), T)
    End Function

    Private Shared Function CadNormData(ParamArray Aliases() As String) As DsAcCadNorm
        Dim Ds As New DsAcCadNorm
        For Each AliasName In Aliases
            Dim Row = Ds.CadNorm_Alias.NewCadNorm_AliasRow()
            Row.AliasName = AliasName : Row.LayerName = "A-" & AliasName
            Ds.CadNorm_Alias.AddCadNorm_AliasRow(Row)
        Next
        Ds.AcceptChanges()
        Return Ds
    End Function

    ''' <summary>An alias added to the database list reaches the host through DataUpdated on Appliquer.</summary>
    <Fact>
    Public Sub CadNorm_Appliquer_SendsTheNewAliasToTheHost()
        Using Frm As New CFCadNorm With {.FormShowMode = frmShowMode.OpenForm}
            Frm.DataSetDb = CadNormData("CH", "EU")
            Dim Sent As DsAcCadNorm = Nothing
            AddHandler Frm.DataUpdated, Sub(sender, e) Sent = CType(e.DataSetChange, DsAcCadNorm)
            Drive(Frm, Sub()
                           Dim Row = Frm.DataSetDb.CadNorm_Alias.NewCadNorm_AliasRow()
                           Row.AliasName = "EP" : Row.LayerName = "A-EP"
                           Frm.DataSetDb.CadNorm_Alias.AddCadNorm_AliasRow(Row)
                           Click(Find(Of Button)(Frm, "BtnAppliquer"))
                       End Sub, DialogResult.Yes)
            Assert.NotNull(Sent)
            Assert.Equal({"EP"}, Sent.CadNorm_Alias.Select(Function(R) R.AliasName).ToArray())
            Assert.False(Frm.DataSetDb.HasChanges()) ' accepted once the host took them
        End Using
    End Sub

    ''' <summary>"Autres" in a colour cell asks the ACI colour dialog: the swatch clicked, then Ok, gives its index.</summary>
    <Fact>
    Public Sub CadNorm_OtherColour_GivesTheClickedSwatch()
        Using Frm As New CFCadNorm With {.FormShowMode = frmShowMode.OpenForm}
            Frm.DataSetDb = CadNormData("CH")
            Dim Picked As Integer
            Drive(Frm, Sub() Picked = CInt(GetType(CFCadNorm).GetMethod("GetCFAciColor", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Frm, {False, False})),
                  DialogResult.OK, Setup:=Sub(Box)
                                              If Picked <> 0 Then Exit Sub
                                              Picked = -1
                                              Click(Find(Of Label)(Box, "Color12"))
                                              Click(Find(Of Button)(Box, "BtnOk"))
                                          End Sub)
            Assert.Equal(12, Picked)
        End Using
    End Sub

    ''' <summary>A right-click on the database list and its menu's "Rechercher/Remplacer" rename the
    ''' layers of the list through CFCadNormReplace.</summary>
    <Fact>
    Public Sub CadNorm_FindReplace_RenamesTheLayerPrefix()
        Using Frm As New CFCadNorm With {.FormShowMode = frmShowMode.OpenForm}
            Frm.DataSetDb = CadNormData("CH", "EU")
            Drive(Frm, Sub()
                           Dim Grid = Find(Of Control)(Frm, "GridDbAlias")
                           SelrevelTestData.PointerClick(Grid, 100, 150, 3)
                           Grid.ContextMenuStrip.Items.OfType(Of ToolStripMenuItem)().Single(Function(I) I.Text = "Rechercher/Remplacer").PerformClick()
                       End Sub, DialogResult.OK,
                  Sub(Box)
                      Dim Dlg = TryCast(Box, CFCadNormReplace)
                      If Dlg IsNot Nothing Then Dlg.FindText = "A-" : Dlg.ReplaceText = "B-" : Dlg.Options = 0 : Dlg.SelectedRows = False ' the whole list, not only the selected aliases (checked by default)
                  End Sub)
            Assert.Equal({"B-CH", "B-EU"}, Frm.DataSetDb.CadNorm_Alias.Select(Function(R) R.LayerName).OrderBy(Function(N) N).ToArray())
        End Using
    End Sub

    ''' <summary>The database list's "cancel" button after a find/replace gives the layers their names back.</summary>
    <Fact>
    Public Sub CadNorm_FindReplace_ThenCancel_RestoresTheLayerNames()
        Using Frm As New CFCadNorm With {.FormShowMode = frmShowMode.OpenForm}
            Frm.DataSetDb = CadNormData("CH", "EU")
            Dim Replaced As String = Nothing
            Drive(Frm, Sub()
                           Click(Find(Of Control)(Frm, "BtnDbFindReplace"))
                           Replaced = Frm.DataSetDb.CadNorm_Alias(0).LayerName
                           Click(Find(Of Control)(Frm, "BtnDbCancelUpdate"))
                       End Sub, DialogResult.OK,
                  Sub(Box)
                      Dim Dlg = TryCast(Box, CFCadNormReplace)
                      If Dlg IsNot Nothing Then Dlg.FindText = "A-" : Dlg.ReplaceText = "B-" : Dlg.Options = 0 : Dlg.SelectedRows = False
                  End Sub)
            Assert.Equal("B-", Replaced.Substring(0, 2))
            Assert.Equal({"A-CH", "A-EU"}, Frm.DataSetDb.CadNorm_Alias.Select(Function(R) R.LayerName).OrderBy(Function(N) N).ToArray())
        End Using
    End Sub

    ''' <summary>The database list's "Change l'épaisseur de ligne" on every alias, cancelled, leaves their line weights.</summary>
    <Fact>
    Public Sub CadNorm_LineWeightCancelled_KeepsTheRowsWeights()
        Using Frm As New CFCadNorm With {.FormShowMode = frmShowMode.OpenForm}
            Frm.DataSetDb = CadNormData("CH", "EU")
            For Each Row In Frm.DataSetDb.CadNorm_Alias : Row.LineWeight = 50 : Next
            Drive(Frm, Sub()
                           Dim Grid = Find(Of Control)(Frm, "GridDbAlias")
                           For Each Item In {"CtxSelAll", "CtxChangeLineWeigth"}
                               SelrevelTestData.PointerClick(Grid, 100, 150, 3)
                               Grid.ContextMenuStrip.Items(Item).PerformClick()
                           Next
                       End Sub, DialogResult.Cancel)
            Assert.Equal({50S, 50S}, Frm.DataSetDb.CadNorm_Alias.Select(Function(R) R.LineWeight).ToArray())
        End Using
    End Sub

    ''' <summary>The toolbar macro of an alias ends with the CadNorm type letter.</summary>
    <Fact>
    Public Sub CadNormDlgCmd_MacroEndsWithTheTypeLetter()
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "TypeCadNorm", CInt(TypeCadNorm.CadNorm), False)
        Using Dlg As New CFCadNormDlgCmd With {.Commande = "^C^C_SSLAYERSETALIAS CH"}
            Dlg.Show()
            Application.DoEvents()
            Assert.Equal("^C^C_SSLAYERSETALIAS CHC;", Dlg.Commande)
            Dlg.IsXref = True
            Dlg.TypeCadNorm = TypeCadNorm.Standard
            Dlg.Close()
        End Using
    End Sub

    ''' <summary>CFCadNormReplace: a whole-name replace with nothing to find cannot be confirmed.</summary>
    <Fact>
    Public Sub CadNormReplace_WholeNameNeedsAFindText()
        Using Dlg As New CFCadNormReplace
            Dlg.Show()
            Dlg.FindText = ""
            Dlg.Options = 1
            Assert.False(Find(Of Button)(Dlg, "BtnOk").Enabled)
            Dlg.FindText = "X"
            Dlg.Options = 0
            Assert.True(Find(Of Button)(Dlg, "BtnOk").Enabled)
            Dlg.Close()
        End Using
    End Sub

    ''' <summary>"apply filter" hands the host the group's layers, wildcards expanded against the drawing's layers.</summary>
    <Fact>
    Public Sub LayerIsol_ApplyFilter_ExpandsTheGroupWildcards()
        Dim Data As New DsAcLyIsol
        Data.LyIsol_GroupeName.AddLyIsol_GroupeNameRow("G1", "USER", "", "", False, False, Date.Today, "1")
        For Each Layer In {"A*", "C1"}
            Dim Row = Data.LyIsol_LayersName.NewLyIsol_LayersNameRow()
            Row.GroupeName = "G1" : Row.Id = Layer : Row.LayerName = Layer : Row.ItemUse = 0
            Data.LyIsol_LayersName.AddLyIsol_LayersNameRow(Row)
        Next
        Data.AcceptChanges()
        Dim Layers As New LayerColl
        For Each Name In {"A1", "A2", "B1", "C1"}
            Layers.add(New LayerItem With {.LayerName = Name})
        Next
        Using Frm As New CFLayerIsol With {.FormShowMode = frmShowMode.OpenForm, .LayerColl = Layers}
            Dim Filter As ArrayList = Nothing
            AddHandler Frm.SetFilter, Sub(L) Filter = L
            Drive(Frm, Sub() Click(Find(Of Button)(Frm, "BtnAppliquerFiltre")), DialogResult.No, Load:=Sub() Frm.DataSetDatas = Data)
            Assert.NotNull(Filter)
            Assert.Equal({"A1", "A2", "C1"}, Filter.Cast(Of String)().OrderBy(Function(N) N).ToArray())
        End Using
    End Sub

    ''' <summary>The group toolbar's delete button, clicked with a group selected that has no layer yet, deletes it.</summary>
    <Fact>
    Public Sub LayerIsol_DeleteButton_DeletesAGroupWithoutLayers()
        Dim Data As New DsAcLyIsol
        Data.LyIsol_GroupeName.AddLyIsol_GroupeNameRow("G1", "USER", "", "", False, False, Date.Today, "1")
        Data.AcceptChanges()
        Using Frm As New CFLayerIsol With {.FormShowMode = frmShowMode.OpenForm, .LayerColl = New LayerColl}
            Drive(Frm, Sub()
                           Find(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Frm, "GridGroupe").Rows(0).Selected = True
                           SelrevelTestData.MouseClick(Frm, "BdnGroupe", "BdnDeleteItem")
                       End Sub, DialogResult.Yes, Load:=Sub() Frm.DataSetDatas = Data)
            Assert.Equal(0, Frm.DataSetDatas.LyIsol_GroupeName.Select().Length)
        End Using
    End Sub

    ''' <summary>Answers the file dialog that Box shows (a file dialog's modal form) as a user does: types FileName and presses its Open/Save button.</summary>
    Private Shared Sub AnswerFileDialog(Box As Form, FileName As String)
        Dim Dlg = TryCast(Box.GetType().GetField("owner", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)?.GetValue(Box), FileDialog)
        If Dlg Is Nothing Then Return
        Dim Field = Function(Name As String) GetType(FileDialog).GetField(Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Dlg)
        CType(Field("fileNameComboBox"), ComboBox).Text = FileName
        CType(Field("openSaveButton"), Button).PerformClick()
    End Sub

    ''' <summary>The drawing's list exported (Exporter) to a .cdm file is imported (Importer, merge) into the database list.</summary>
    <Fact>
    Public Sub CadNorm_ExportThenImport_CarriesTheListThroughACdmFile()
        Dim Dir As String = Path.Combine(Path.GetTempPath(), "RenteNorCdm_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Dir)
        Dim FileName As String = Path.Combine(Dir, "liste.cdm")
        Try
            Using Frm As New CFCadNorm With {.FormShowMode = frmShowMode.OpenForm}
                Frm.DataSetDb = CadNormData("CH")
                Frm.DataSetDwg = CadNormData("EU")
                Drive(Frm, Sub()
                               Find(Of Control)(Frm, "ChpImportePath").Text = Dir
                               Find(Of Infragistics.Win.UltraWinEditors.UltraOptionSet)(Frm, "OptImporte").CheckedIndex = 0
                               Click(Find(Of Control)(Frm, "BtnExporte"))
                               Find(Of Infragistics.Win.UltraWinEditors.UltraOptionSet)(Frm, "OptImporte").CheckedIndex = 1
                               Find(Of Infragistics.Win.UltraWinEditors.UltraOptionSet)(Frm, "OptImporteMode").CheckedIndex = 2
                               Click(Find(Of Control)(Frm, "BtnImporte"))
                           End Sub, DialogResult.OK, Sub(Box) AnswerFileDialog(Box, FileName))
                Assert.True(File.Exists(FileName))
                Assert.Equal({"CH", "EU"}, Frm.DataSetDb.CadNorm_Alias.Select(Function(R) R.AliasName).OrderBy(Function(N) N).ToArray())
            End Using
        Finally
            Directory.Delete(Dir, True)
        End Try
    End Sub

    ''' <summary>"import layers" adds to the current group the drawing's layers (on, not frozen) whose name
    ''' begins with the typed prefix, and "save" writes the groups to an .ily file.</summary>
    <Fact>
    Public Sub LayerIsol_ImportByPrefix_ThenSavesTheGroupsToAnIlyFile()
        Dim Dir As String = Path.Combine(Path.GetTempPath(), "RenteNorIly_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Dir)
        Dim FileName As String = Path.Combine(Dir, "groupes.ily")
        Dim Data As New DsAcLyIsol
        Data.LyIsol_GroupeName.AddLyIsol_GroupeNameRow("G1", "USER", "", "", False, False, Date.Today, "1")
        Data.AcceptChanges()
        Dim Layers As New LayerColl
        For Each Item In {New LayerItem With {.LayerName = "MUR_EXT"}, New LayerItem With {.LayerName = "mur_int"},
                          New LayerItem With {.LayerName = "MUR_GEL", .Freeze = True}, New LayerItem With {.LayerName = "A_MUR"}}
            Layers.add(Item)
        Next
        Try
            Using Frm As New CFLayerIsol With {.FormShowMode = frmShowMode.OpenForm, .LayerColl = Layers}
                Drive(Frm, Sub()
                               Find(Of Control)(Frm, "ChpFiltre").Text = "MUR"
                               Click(Find(Of Control)(Frm, "BtnImpLayers"))
                               SelrevelTestData.ItemClicked(Frm, "BdnGroupe", "BdnSaveFileItem")
                           End Sub, DialogResult.OK, Sub(Box) AnswerFileDialog(Box, FileName), Load:=Sub() Frm.DataSetDatas = Data)
            End Using
            Dim Saved As New DsAcLyIsol
            Saved.ReadXml(FileName)
            Assert.Equal({"MUR_EXT", "mur_int"}, Saved.LyIsol_LayersName.Where(Function(R) R.GroupeName = "G1").Select(Function(R) R.LayerName).OrderBy(Function(N) N, StringComparer.Ordinal).ToArray())
        Finally
            Directory.Delete(Dir, True)
        End Try
    End Sub

    ''' <summary>The tool tip of the grid GridName of Frm once the mouse rests on the point of the grid that At gives
    ''' (the tab page that holds the grid shown first).</summary>
    Private Shared Function Hover(Frm As Form, GridName As String, At As Func(Of DataGridView, Drawing.Point)) As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo
        Dim Grid = Find(Of Control)(Frm, GridName)
        Dim Parent As Control = Grid
        Do While Parent IsNot Nothing
            If TypeOf Parent Is TabPage AndAlso TypeOf Parent.Parent Is TabControl Then CType(Parent.Parent, TabControl).SelectedTab = CType(Parent, TabPage)
            Parent = Parent.Parent
        Loop
        Application.DoEvents()
        Dim View = Grid.Controls.OfType(Of DataGridView)().Single()
        Dim P = At(View)
        GetType(Control).GetMethod("OnMouseMove", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(View, {New MouseEventArgs(MouseButtons.None, 0, P.X, P.Y, 0)})
        Dim Manager = CType(Frm.GetType().GetProperty("UltraToolTipManager", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Frm), Infragistics.Win.UltraWinToolTip.UltraToolTipManager)
        Return Manager.GetUltraToolTip(Grid)
    End Function

    ''' <summary>The row selectors' header (top left corner of the grid).</summary>
    Private Shared ReadOnly TopLeft As Func(Of DataGridView, Drawing.Point) = Function(V) New Drawing.Point(V.RowHeadersWidth \ 2, V.ColumnHeadersHeight \ 2)

    ''' <summary>The header of the first column shown.</summary>
    Private Shared ReadOnly FirstHeader As Func(Of DataGridView, Drawing.Point) =
        Function(V)
            Dim R = V.GetCellDisplayRectangle(V.Columns.Cast(Of DataGridViewColumn)().Where(Function(C) C.Visible).OrderBy(Function(C) C.DisplayIndex).First().Index, -1, False)
            Return New Drawing.Point(R.X + R.Width \ 2, R.Y + R.Height \ 2)
        End Function

    ''' <summary>The cell of Column in the first row.</summary>
    Private Shared Function CellOf(Column As String) As Func(Of DataGridView, Drawing.Point)
        Return Function(V)
                   Dim R = V.GetCellDisplayRectangle(V.Columns(Column).Index, 0, False)
                   Return New Drawing.Point(R.X + R.Width \ 2, R.Y + R.Height \ 2)
               End Function
    End Function

    Private Shared Function LyIsolData() As DsAcLyIsol
        Dim Data As New DsAcLyIsol
        Data.LyIsol_GroupeName.AddLyIsol_GroupeNameRow("G1", "USER", "", "", False, False, Date.Today, "1")
        Dim Row = Data.LyIsol_LayersName.NewLyIsol_LayersNameRow()
        Row.GroupeName = "G1" : Row.Id = "A*" : Row.LayerName = "A*" : Row.ItemUse = 0
        Data.LyIsol_LayersName.AddLyIsol_LayersNameRow(Row)
        Data.AcceptChanges()
        Return Data
    End Function

    ''' <summary>The row selectors' header of each grid of both editors, reached from a column header, gives its own
    ''' tip ("select all"), not the grid's.</summary>
    <Fact>
    Public Sub CadNormAndLayerIsol_RowSelectorHeader_ShowsTheSelectAllTip()
        Dim Titles As New List(Of String)
        Using Frm As New CFCadNorm With {.FormShowMode = frmShowMode.OpenForm}
            Frm.DataSetDb = CadNormData("CH", "EU")
            Drive(Frm, Sub()
                           For Each Grid In {"GridDbAlias", "GridDbGroupeToAlias"}
                               Hover(Frm, Grid, FirstHeader)
                               Titles.Add(Hover(Frm, Grid, TopLeft).ToolTipTitle)
                           Next
                       End Sub, DialogResult.No)
        End Using
        Dim Data = LyIsolData()
        Using Frm As New CFLayerIsol With {.FormShowMode = frmShowMode.OpenForm, .LayerColl = New LayerColl}
            Drive(Frm, Sub()
                           For Each Grid In {"GridLayers", "GridGroupe"}
                               Hover(Frm, Grid, FirstHeader)
                               Titles.Add(Hover(Frm, Grid, TopLeft).ToolTipTitle)
                           Next
                       End Sub, DialogResult.No, Load:=Sub() Frm.DataSetDatas = Data)
        End Using
        Assert.Equal({"Sélectionner", "Sélectionner", "Sélectionner", "Sélectionner"}, Titles)
    End Sub

    ''' <summary>A cell (or its edit button) of a column that has no tip of its own, reached from a cell that has one,
    ''' shows the grid's tip, not the previous cell's.</summary>
    <Fact>
    Public Sub LayerIsolAndCadNorm_UnlistedColumn_ShowsNoStaleCellTip()
        Dim Titles As New List(Of String)
        Dim Data = LyIsolData()
        Using Frm As New CFLayerIsol With {.FormShowMode = frmShowMode.OpenForm, .LayerColl = New LayerColl}
            Drive(Frm, Sub()
                           Hover(Frm, "GridLayers", CellOf("LayerName"))
                           Titles.Add(Hover(Frm, "GridLayers", CellOf("Description")).ToolTipTitle)
                       End Sub, DialogResult.No, Load:=Sub() Frm.DataSetDatas = Data)
        End Using
        Using Frm As New CFCadNorm With {.FormShowMode = frmShowMode.OpenForm}
            Frm.DataSetDb = CadNormData("CH", "EU")
            Drive(Frm, Sub()
                           For Each Column In {"Description", "Categorie"}
                               Hover(Frm, "GridDbAlias", CellOf("LayerName"))
                               Titles.Add(Hover(Frm, "GridDbAlias", CellOf(Column)).ToolTipTitle)
                           Next
                       End Sub, DialogResult.No)
        End Using
        Assert.Equal({"Liste des Calques, Alias, Groupe d'Alias", "Liste des Alias", "Liste des Alias"}, Titles)
    End Sub
End Class
