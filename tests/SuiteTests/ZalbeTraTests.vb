Imports System.Windows.Forms
Imports Microsoft.Win32
Imports ZalbeTra

' 009_ZalbeTra: the preferences dialog (CFPreferences) driven as a user would from a timer: a changed
' sub-folder, OK, Yes to the confirmation; the settings land under HKCU SSAPPLICATION.
<Collection("SSAPPLICATION")>
Public Class ZalbeTraTests
    Implements IDisposable

    Private Const AppKey As String = "SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION"
    Private ReadOnly Names As String() = {"DataDir", "PercementDir", "OleDbDataConnectionString", "AppSupportLocal", "AppSupportReseau", "CkLocal", "DefInsUnits", "MenuLoad", "VersionDataBase"}
    Private ReadOnly Saved As New Dictionary(Of String, Object)

    Public Sub New()
        Using k = Registry.CurrentUser.CreateSubKey(AppKey)
            For Each Name In Names
                Saved(Name) = k.GetValue(Name)
            Next
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Using k = Registry.CurrentUser.CreateSubKey(AppKey)
            For Each Pair In Saved
                If Pair.Value Is Nothing Then k.DeleteValue(Pair.Key, False) Else k.SetValue(Pair.Key, Pair.Value)
            Next
        End Using
    End Sub

    ''' <summary>A new data sub-folder, OK and Yes to the confirmation: is written with the connection string
    ''' of the database in the support folder's Data.</summary>
    <Fact>
    Public Sub Preferences_ApplyWritesTheFoldersAndConnectionString()
        Dim Support As String = Path.Combine(Path.GetTempPath(), "ZalbeTraTests_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Support)
        Using k = Registry.CurrentUser.CreateSubKey(AppKey)
            k.SetValue("CkLocal", 1) : k.SetValue("AppSupportLocal", Support)
        End Using
        Dim Stage As Integer = 0
        Using Form As New CFPreferences(), Tick As New Timer With {.Interval = 250}
            AddHandler Tick.Tick,
                Sub()
                    Dim Box = System.Windows.Forms.Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                    If Box IsNot Nothing Then
                        ' The confirmation: Yes.
                        Dim Yes = Box.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "Yes")
                        If Yes IsNot Nothing Then Yes.PerformClick() Else Box.Close()
                        Return
                    End If
                    If Not Form.Visible Then Return
                    Stage += 1
                    Select Case Stage
                        Case 3
                            Dim Datas As TextBoxBase = Form.Controls.Find("ChpDirDatas", True).Single()
                            Datas.SelectAll() : Datas.SelectedText = "..\Donnees"
                            Form.Controls.Find("LstInsUnits", True).Single().Focus() ' leaving the field validates it
                        Case 5
                            ' Clicked after this tick returns: the confirmation box then runs with the timer free.
                            Dim Ok As Button = Form.Controls.Find("BtnOk", True).Single()
                            Form.BeginInvoke(New Action(AddressOf Ok.PerformClick))
                        Case 12
                            Form.Close()
                    End Select
                End Sub
            Tick.Start()
            Form.ShowDialog()
        End Using
        Using k = Registry.CurrentUser.OpenSubKey(AppKey)
            Assert.Equal("..\Donnees", CStr(k.GetValue("DataDir")))
            ' The connection string names the SELREVEL.accdb of the support folder's Data sub-folder.
            Dim Cn As String = CStr(k.GetValue("OleDbDataConnectionString"))
            Assert.StartsWith("Provider=Microsoft.ACE.OLEDB.12.0;Password=;User ID=Admin;Data Source=", Cn)
            Assert.EndsWith(Path.Combine("Data", "SELREVEL.accdb"), Cn)
        End Using
        Directory.Delete(Support, True)
    End Sub

    ''' <summary>The units that Apply writes (DefInsUnits) are the ones the dialog shows when it opens again.</summary>
    <Fact>
    Public Sub Preferences_OpensWithTheSavedUnits()
        Using k = Registry.CurrentUser.CreateSubKey(AppKey)
            k.SetValue("AppSupportLocal", Path.GetTempPath()) : k.SetValue("AppSupportReseau", Path.GetTempPath())
            k.SetValue("DefInsUnits", CInt(SSInsUnits.Centimeter))
        End Using
        Using Form As New CFPreferences(), Closer As New Timer With {.Interval = 100}
            ' Any message box (e.g. about the database of the support folder) is answered.
            AddHandler Closer.Tick, Sub()
                                        For Each Box As Form In System.Windows.Forms.Application.OpenForms.Cast(Of Form)().Where(Function(F) F IsNot Form AndAlso F.Modal).ToList()
                                            Box.DialogResult = DialogResult.OK
                                        Next
                                    End Sub
            Closer.Start()
            Form.Show()
            System.Windows.Forms.Application.DoEvents()
            Closer.Stop()
            Assert.Equal(SSInsUnits.Centimeter, Form.InsUnits)
            Form.Close()
        End Using
    End Sub

End Class
