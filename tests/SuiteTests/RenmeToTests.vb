Imports System.Windows.Forms
Imports RenmeTo

''' <summary>
''' 026_RenmeTo: the cleaner window on a temporary folder, its confirmation answered by a timer.
''' </summary>
Public Class RenmeToTests
    Implements IDisposable

    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "RenmeToTests_" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Root, "Sub"))
        For Each Name In {"a.bak", "b.tmp", "plot.log", "keep.dwg", "Sub\c.dwl", "Sub\d.txt"}
            File.WriteAllText(Path.Combine(Root, Name.Replace("\"c, Path.DirectorySeparatorChar)), "x")
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Root, True)
    End Sub

    Private Function Exists(Name As String) As Boolean
        Return File.Exists(Path.Combine(Root, Name.Replace("\"c, Path.DirectorySeparatorChar)))
    End Function

    ''' <summary>
    ''' Fills the window (folder, sub-folders, the Default patterns) and runs Nettoyer, answering its
    ''' confirmation with Answer.
    ''' </summary>
    Private Sub Clean(Answer As DialogResult, Optional Held As String = Nothing)
        Using Frm As New CFFilesCleaner(), Timer As New Timer With {.Interval = 200}
            Frm.Show()
            Dim Find = Function(Name As String) Frm.Controls.Find(Name, True)(0)
            Find("ChpFolder").Text = Root
            Dim SubFolders As Object = Find("CkIncludeSubFolder")
            SubFolders.Checked = True
            CType(Find("BtnDefault"), Object).PerformClick()

            AddHandler Timer.Tick, Sub()
                                       For Each Open As Form In Application.OpenForms
                                           If Open IsNot Frm AndAlso Open.Modal Then Timer.Stop() : Open.DialogResult = Answer : Exit For
                                       Next
                                   End Sub
            Timer.Start()
            Using Lock As FileStream = If(Held Is Nothing, Nothing, New FileStream(Path.Combine(Root, Held), FileMode.Open, FileAccess.ReadWrite, FileShare.None))
                CType(Find("BtnExecute"), Object).PerformClick()
            End Using
            Timer.Stop()
        End Using
    End Sub

    <Fact>
    Public Sub Execute_DeletesTheFilesOfTheDefaultPatternsAfterYes()
        Clean(DialogResult.Yes)

        Assert.False(Exists("a.bak"))
        Assert.False(Exists("b.tmp"))
        Assert.False(Exists("plot.log"))
        Assert.False(Exists("Sub\c.dwl"))
        Assert.True(Exists("keep.dwg"))
        Assert.True(Exists("Sub\d.txt"))
    End Sub

    <Fact>
    Public Sub Execute_DeletesNothingAfterNo()
        Clean(DialogResult.No)

        Assert.True(Exists("a.bak"))
        Assert.True(Exists("Sub\c.dwl"))
    End Sub

    <Fact>
    Public Sub Execute_SkipsAFileOpenedElsewhere()
        Clean(DialogResult.Yes, Held:="a.bak")

        Assert.True(Exists("a.bak"))
        Assert.False(Exists("b.tmp"))
    End Sub

    <Fact>
    Public Sub Start_CleansTheStoredFolder_AfterYes_AndStoresItsOptionsOnClose()
        ' RenmeTo.exe started with a registry of its own whose stored options are the test's folder
        ' with its sub-folders: Défaut, Nettoyer, Yes to the confirmation, then Fermer (which stores
        ' the options) ends it.
        Const Section As String = "SOFTWARE\SELRILIN\SELREVEL\SSFILECLEANER"
        Using Child As New ChildProgram()
            Child.SetRegValue("CurrentUser", Section, "RootFolder", "string", Root)
            Child.SetRegValue("CurrentUser", Section, "CkIncludeSubFolder", "int", "1")
            Child.Start(Path.Combine(AcHostTests.BinFolder, "RenmeTo.exe"))
            Dim Frm = Child.WaitWindow("Nettoyeur de fichiers")
            Child.Click(Frm, "^&D.+faut$")
            Child.Click(Frm, "^&Nettoyer$")
            Child.Click(Child.WaitWindow("^Nettoyage$"), "^Yes$")
            Child.Click(Frm, "^&Fermer$")
            Assert.True(Child.WaitForExit(), Child.Printed)

            ' The files of the Default patterns are gone, in the sub-folder too; the others stay.
            Assert.Equal({"Sub/d.txt", "keep.dwg"}, Directory.GetFiles(Root, "*", SearchOption.AllDirectories).Select(Function(f) f.Substring(Root.Length + 1).Replace(Path.DirectorySeparatorChar, "/"c)).OrderBy(Function(f) f, StringComparer.Ordinal))
            ' Fermer stored the options, the one not stored before as shown (its default, ticked).
            Assert.Equal("1", Child.RegValue("CurrentUser", Section, "CkCheckBoxFrom"))
        End Using
    End Sub

End Class
