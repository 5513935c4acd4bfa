Imports System.Windows.Forms
Imports MelviBex
Imports BelnoTia

''' <summary>008_BelnoTia: the DWG upgrade dialog on a temporary folder, its confirmation answered by a timer.</summary>
Public Class BelnoTiaTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a new instance and so a new unique folder, which keeps repeated runs apart.
    ''' </summary>
    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "BelnoTiaTests_" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        ' The fixture holds two drawings (a.dwg at the root, d.dwg in Sub), one template (b.dwt)
        ' and one other file (c.txt); the assertions below depend on exactly this set.
        Directory.CreateDirectory(Path.Combine(Root, "Sub"))
        For Each Name In {"a.dwg", "b.dwt", "c.txt", Path.Combine("Sub", "d.dwg")}
            File.WriteAllText(Path.Combine(Root, Name), "x")
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The recursive delete also removes Sub and any folder a test adds, such as Empty.
        Directory.Delete(Root, True)
    End Sub

    ''' <summary>
    ''' The drawings of the saved source folder (sub-folders included) are listed, and the
    ''' upgrade button hands them and the options to the caller, keeping the options in HKCU SSUPGRADER.
    ''' </summary>
    <Fact>
    Public Sub Upgrader_ListsTheDrawingsAndHandsThemToTheCaller()
        ' The options are written to HKCU SSUPGRADER before the form is created, so it starts from
        ' this folder with sub-folders searched and layers not purged.
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "PathSourceFiles", Root, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "IncludeSubFolder", True, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "PurgeLayers", False, False)
        ' A Windows Forms timer ticks on the UI thread even inside a modal loop, so it can answer
        ' the confirmation box that the upgrade button opens while PerformClick is still waiting.
        Using Closer As New Timer With {.Interval = 100}, Frm As New CFUpgrader
            AddHandler Closer.Tick, Sub()
                                        ' The list is copied with ToList because answering a box
                                        ' closes it and changes OpenForms during the loop; the
                                        ' upgrader itself is left out.
                                        For Each Box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(F) F IsNot Frm AndAlso F.Modal).ToList()
                                            ' Setting DialogResult on a modal box ends its loop
                                            ' and answers Yes.
                                            Box.DialogResult = DialogResult.Yes
                                        Next
                                    End Sub
            Closer.Start()
            Frm.Show()
            ' DoEvents lets the form's load handling run, so its controls are filled before the
            ' buttons are pressed.
            Application.DoEvents()
            Dim Find = Function(Name As String) CType(Frm.Controls.Find(Name, True)(0), Button)
            Find("BtnRechercheFiles").PerformClick()
            Find("BtnUpgradeFiles").PerformClick()
            ' The timer stops before the assertions, so it answers nothing else.
            Closer.Stop()

            Assert.Equal(DialogResult.OK, Frm.DialogResult)
            ' Names are sorted because file listing order is not fixed; b.dwt and c.txt must not
            ' appear, and d.dwg shows the sub-folder was searched.
            Assert.Equal({"a.dwg", "d.dwg"}, Frm.FilesToUpgrade.Select(Function(F) F.Name).OrderBy(Function(N) N).ToArray())
            Assert.False(Frm.OptUpgrade.PurgeLayers)
            Assert.True(Frm.OptUpgrade.IncludeSubFolder)
            ' The source folder must still be stored in the registry after the upgrade.
            Assert.Equal(Root, CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "PathSourceFiles", "", False))
        End Using
    End Sub

    ''' <summary>A source folder applied in one upgrader is in the source list of the next one (HKCU SSUPGRADER\MRU).</summary>
    <Fact>
    Public Sub Upgrader_OffersTheAppliedSourceFolderNextTime()
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "PathSourceFiles", Root, False)
        ' The first window is disposed before the second opens, so the second can only find the
        ' folder through what BtnAppliquer stored.
        Using Frm As New CFUpgrader
            Frm.Show()
            Application.DoEvents()
            CType(Frm.Controls.Find("BtnAppliquer", True)(0), Button).PerformClick()
        End Using
        Using Frm As New CFUpgrader
            Frm.Show()
            Application.DoEvents()
            Dim Listed As New List(Of String)
            ' The combo is used late-bound through CObj, and each item's DataValue holds a listed
            ' folder.
            For Each Itm In CObj(Frm.Controls.Find("CbSourcePath", True)(0)).Items
                Listed.Add(CStr(Itm.DataValue))
            Next
            Assert.Contains(Root, Listed)
        End Using
    End Sub

    ''' <summary>With the Dwt type chosen, the search lists the templates of the folder instead of the drawings.</summary>
    <Fact>
    Public Sub Upgrader_WithTheDwtType_ListsTheTemplates()
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "PathSourceFiles", Root, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "IncludeSubFolder", True, False)
        Using Closer As New Timer With {.Interval = 100}, Frm As New CFUpgrader
            AddHandler Closer.Tick, Sub()
                                        For Each Box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(F) F IsNot Frm AndAlso F.Modal).ToList()
                                            Box.DialogResult = DialogResult.Yes
                                        Next
                                    End Sub
            Closer.Start()
            Frm.Show()
            Application.DoEvents()
            ' The template type is chosen before the search, which then must find b.dwt only, not
            ' the drawings.
            CType(Frm.Controls.Find("RbDWT", True)(0), RadioButton).Checked = True
            CType(Frm.Controls.Find("BtnRechercheFiles", True)(0), Button).PerformClick()
            CType(Frm.Controls.Find("BtnUpgradeFiles", True)(0), Button).PerformClick()
            Closer.Stop()

            Assert.Equal({"b.dwt"}, Frm.FilesToUpgrade.Select(Function(F) F.Name).ToArray())
        End Using
    End Sub

    ''' <summary>After a search, typing another source folder and leaving the combo empties the list: the
    ''' drawings of the folder searched before are no longer handed to the caller.</summary>
    <Fact>
    Public Sub Upgrader_ANewSourceFolderDropsTheFilesOfTheLastSearch()
        ' Empty is created inside Root before the first search; it holds no files, so the first
        ' search still finds the drawings.
        Dim Other As String = Path.Combine(Root, "Empty")
        Directory.CreateDirectory(Other)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "PathSourceFiles", Root, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "IncludeSubFolder", True, False)
        Using Closer As New Timer With {.Interval = 100}, Frm As New CFUpgrader
            AddHandler Closer.Tick, Sub()
                                        For Each Box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(F) F IsNot Frm AndAlso F.Modal).ToList()
                                            Box.DialogResult = DialogResult.Yes
                                        Next
                                    End Sub
            Closer.Start()
            Frm.Show()
            Application.DoEvents()
            Dim Find = Function(Name As String) CType(Frm.Controls.Find(Name, True)(0), Button)
            Find("BtnRechercheFiles").PerformClick()
            Dim Source As Control = Frm.Controls.Find("CbSourcePath", True)(0)
            ' Focus is given first, so the move away on the next line raises the combo's
            ' validation events.
            Source.Focus() : Source.Text = Other
            Find("BtnRechercheFiles").Focus() ' leaving the combo validates it
            ' DoEvents processes the focus change before the upgrade button is pressed.
            Application.DoEvents()
            Find("BtnUpgradeFiles").PerformClick()
            Closer.Stop()

            ' With the list emptied, the upgrade must not end with OK, and no file is handed over.
            Assert.NotEqual(DialogResult.OK, Frm.DialogResult)
            Assert.Empty(Frm.FilesToUpgrade)
        End Using
    End Sub
End Class
