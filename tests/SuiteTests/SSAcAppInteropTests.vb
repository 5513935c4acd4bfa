Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Interop
Imports SSAcAppInterop.SSAcInterop

' 019_SSAcAppInterop: menus and toolbars over the host's COM objects, purge, fonts. The host is the
' stand-in (stubs/AutoCAD); a menu file is written in its customization format.
Public Class SSAcAppInteropTests
    Implements IDisposable

    Private ReadOnly _dir As String
    Private ReadOnly _cuix As String

    Public Sub New()
        ' A drawing is opened only when none is active, so the purge test below always has a
        ' working database; tests that run later reuse whatever drawing is already open.
        If Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument Is Nothing Then
            AcStandIn.HostSession.NewDrawing()
        End If
        ' Host output is discarded by default; the failing-load test swaps in its own writer to
        ' read the error text.
        AcStandIn.HostSession.Output = TextWriter.Null
        ' A fresh GUID-named folder per test instance keeps the menu files of parallel or
        ' successive tests apart; Dispose deletes it.
        _dir = Path.Combine(Path.GetTempPath(), "ssacinterop_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(_dir)
        _cuix = Path.Combine(_dir, "SELREVEL.cuix")
        ' Group SELREVEL holds two popups, "Selrevel" then "Outils", and one toolbar declared
        ' hidden; the tests rely on these counts, this order and this initial visibility.
        File.WriteAllText(_cuix,
            "<CustomizationSection MenuGroup=""SELREVEL"">" &
            "<PopMenu Name=""Selrevel""><MenuItem Name=""Menu"" Macro=""^C^CSSMENU "" /></PopMenu>" &
            "<PopMenu Name=""Outils""><MenuItem Name=""Purge"" Macro=""^C^CSSPURGE "" /></PopMenu>" &
            "<Toolbar Name=""SELREVEL"" Visible=""false""><Button Name=""Menu"" Macro=""^C^CSSMENU "" /></Toolbar>" &
            "</CustomizationSection>")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Unloading here lets the next test start with the group absent, which the first assertion
        ' of the loading test requires; unloading a group that was never loaded just returns
        ' False.
        CsAcApplication.UnloadMenuGroupe("SELREVEL")
        Directory.Delete(_dir, True)
    End Sub

    Private Shared ReadOnly Property MenuBar As AcadMenuBar
        Get
            ' Read through the COM application each time, so counts taken before and after a call
            ' see the current bar.
            Return CType(Autodesk.AutoCAD.ApplicationServices.Application.AcadApplication, AcadApplication).MenuBar
        End Get
    End Property

    <Fact>
    Public Sub LoadMenuGroupe_LoadsTheGroupFoundWhateverTheCase()
        ' The three lookups use three spellings of the group name, so passing them shows that name
        ' matching ignores case.
        Assert.False(CsAcApplication.IsMenuLoaded("SELREVEL"))
        Assert.False(CsAcApplication.LoadMenuGroupe(_cuix))   ' always False by design
        Assert.True(CsAcApplication.IsMenuLoaded("selrevel"))
        Assert.True(CsAcApplication.ExistMenuGroupe("SelRevel"))
    End Sub

    <Fact>
    Public Sub LoadMenuGroupe_ReportsAFileThatCannotBeLoaded()
        Dim Output As New StringWriter()
        AcStandIn.HostSession.Output = Output
        ' A path with no file still returns False; the failure is only visible through the "*Error
        ' LoadMenuGroupe*" text on the output.
        Assert.False(CsAcApplication.LoadMenuGroupe(Path.Combine(_dir, "Missing.cuix")))
        Assert.Contains("*Error LoadMenuGroupe*", Output.ToString())
    End Sub

    <Fact>
    Public Sub UnloadMenuGroupe_ReportsWhetherAGroupWasUnloaded()
        CsAcApplication.LoadMenuGroupe(_cuix)
        Assert.True(CsAcApplication.UnloadMenuGroupe("selrevel"))
        Assert.False(CsAcApplication.IsMenuLoaded("SELREVEL"))
        ' The second unload finds nothing loaded and reports False.
        Assert.False(CsAcApplication.UnloadMenuGroupe("SELREVEL"))
    End Sub

    <Fact>
    Public Sub PopupMenu_AddsOnlyPopupsNotYetOnTheMenuBar()
        CsAcApplication.LoadMenuGroupe(_cuix)
        Dim before As Integer = MenuBar.Count
        CsAcApplication.PopupMenu("SELREVEL")
        Assert.True(CsAcApplication.ExistPopup("Selrevel"))
        Assert.True(CsAcApplication.ExistPopup("outils"))
        ' Exactly the file's two popups are added; the second call adds none because both are
        ' already on the bar.
        Assert.Equal(before + 2, MenuBar.Count)
        CsAcApplication.PopupMenu("SELREVEL")
        Assert.Equal(before + 2, MenuBar.Count)
    End Sub

    <Fact>
    Public Sub AddMenuGroup_PutsThePopupsAtTheEndWithoutDuplicates()
        CsAcApplication.LoadMenuGroupe(_cuix)
        CsAcApplication.PopupMenu("SELREVEL")
        Dim count As Integer = MenuBar.Count
        CsAcApplication.AddMenuGroup("SELREVEL")
        Assert.Equal(count, MenuBar.Count)
        ' After AddMenuGroup the count is unchanged and "Outils", the last popup in file order,
        ' sits at the end of the bar.
        Assert.Equal("Outils", MenuBar.Item(MenuBar.Count - 1).Name)
    End Sub

    <Fact>
    Public Sub SetToolBars_ShowsAndHidesTheGroupToolbars()
        CsAcApplication.LoadMenuGroupe(_cuix)
        Dim app = CType(Autodesk.AutoCAD.ApplicationServices.Application.AcadApplication, AcadApplication)
        ' Item(0) is the file's only toolbar, which starts hidden because of Visible="false".
        Dim bar As AcadToolbar = app.MenuGroups.Item("SELREVEL").Toolbars.Item(0)
        Assert.False(bar.Visible)
        Assert.True(CsAcApplication.SetToolBars("SELREVEL", True))
        Assert.True(bar.Visible)
        Assert.True(CsAcApplication.SetToolBars("SELREVEL", False))
        Assert.False(bar.Visible)
    End Sub

    <Fact>
    Public Sub SetComPurgeAll_RemovesUnusedLayersButKeepsUsedOnes()
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Using tr As Transaction = db.TransactionManager.StartTransaction()
            Dim lt As LayerTable = tr.GetObject(db.LayerTableId, OpenMode.ForWrite)
            ' Both layers are added to the table before the line is given one of them, since an
            ' entity's layer is set by name and must already exist.
            For Each name As String In {"UNUSED_LAYER", "USED_LAYER"}
                Dim l As New LayerTableRecord With {.Name = name}
                lt.Add(l)
                tr.AddNewlyCreatedDBObject(l, True)
            Next
            Dim ms As BlockTableRecord = tr.GetObject(db.CurrentSpaceId, OpenMode.ForWrite)
            Dim ln As New Line(New Autodesk.AutoCAD.Geometry.Point3d(0, 0, 0), New Autodesk.AutoCAD.Geometry.Point3d(1, 1, 0))
            ms.AppendEntity(ln)
            tr.AddNewlyCreatedDBObject(ln, True)
            ln.Layer = "USED_LAYER"
            tr.Commit()
        End Using
        Assert.False(CsAcApplication.SetComPurgeAll(False))   ' always False by design
        Using tr As Transaction = db.TransactionManager.StartTransaction()
            Dim lt As LayerTable = tr.GetObject(db.LayerTableId, OpenMode.ForRead)
            ' Only the layer with no entity on it is purged; "0" is checked because it must
            ' survive a purge even though nothing is drawn on it.
            Assert.False(lt.Has("UNUSED_LAYER"))
            Assert.True(lt.Has("USED_LAYER"))
            Assert.True(lt.Has("0"))
        End Using
    End Sub

    <Fact>
    Public Sub GetShxFont_ListsOnlyShxFileNamesOfTheFontsFolder()
        Dim fonts As String = Path.Combine(CType(Autodesk.AutoCAD.ApplicationServices.Application.AcadApplication, AcadApplication).Path, "Fonts")
        ' The folder may be created only for this test; the finally block removes it only when it
        ' did not exist before, and always removes the two files written.
        Dim existed As Boolean = Directory.Exists(fonts)
        Directory.CreateDirectory(fonts)
        Try
            File.WriteAllText(Path.Combine(fonts, "zz_test.shx"), "")
            File.WriteAllText(Path.Combine(fonts, "zz_test.txt"), "")
            Dim list As ArrayList = CsAcApplication.GetShxFont()
            Assert.Contains("zz_test.shx", list.Cast(Of String)())
            ' Listing filters by the .shx extension: the .txt file in the same folder is left out.
            Assert.DoesNotContain("zz_test.txt", list.Cast(Of String)())
        Finally
            File.Delete(Path.Combine(fonts, "zz_test.shx"))
            File.Delete(Path.Combine(fonts, "zz_test.txt"))
            If Not existed Then Directory.Delete(fonts)
        End Try
    End Sub

    <Fact>
    Public Sub GetCuiMenuName_IsCuixForCurrentReleases()
        Assert.Equal(".cuix", CsAcApplication.GetCuiMenuName())
    End Sub
End Class
