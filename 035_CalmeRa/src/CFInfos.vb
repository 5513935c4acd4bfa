' Fills a form with details read from the local-machine registry and from MelviBex calls. It lists
' the version subkeys, then the application-ID subkeys under the chosen version, then four values
' from the chosen ID key, then path, version and licence details. Each step builds its registry
' path from the text the previous step left in ChpVersion and ChpIDApplication, so the steps must
' run in that order. A False result stops the steps that follow. When several versions or IDs
' exist, a list takes the place of the text field, and changing its selection reruns the chain
' from that level.
Imports Microsoft.Win32
Public Class CFInfos

    ' **********************************************
    ' Class without Event
    ' **********************************************

    ' *****************************************
    ' Constructor 
    ' *****************************************
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Each list sits exactly over its text field, so only one of each pair shows at a time;
        ' GetAcadVersion and GetAcadID switch which one is visible.
        LstVersion.Location = ChpVersion.Location
        LstIDApplication.Location = ChpIDApplication.Location

        ' Reads everything once at construction; the read button repeats the same pass.
        GetInfos()
     
    End Sub

    Private Sub BtnLitInfo_Click(sender As Object, e As EventArgs) Handles BtnLitInfo.Click
        GetInfos()
    End Sub
    Private Sub GetInfos()
        ' Reset des valeurs
        ChpVersion.Text = ""
        ' Fields are blanked first so values from an earlier read don't linger when a later step
        ' fails.
        ChpIDApplication.Text = ""
        ChpAcadLocation.Text = ""
        ChpProductName.Text = ""
        ChpRelease.Text = ""
        ChpSerialNumber.Text = ""
        ChpPathSELREVEL.Text = ""
        ChpSSVersion.Text = ""

        ' AddRange appends, so without clearing, a second read would duplicate every entry.
        LstVersion.Items.Clear()
        LstIDApplication.Items.Clear()

        ' AndAlso short-circuits: a step runs only if the previous one found its key, because the
        ' next path is built from the text that step wrote.
        If GetAcadVersion() AndAlso GetAcadID() AndAlso GetAcadInfos() Then
            GetSelreVelInfos()
        End If
    End Sub
    ''' <summary>
    ''' Returns True when at least one version subkey exists; with one the text field shows it, with
    ''' several the list is shown.
    ''' </summary>
    Private Function GetAcadVersion() As Boolean
        ChpVersion.Visible = True
        LstVersion.Visible = False

        Try
            Dim TabVersionKey() As String
            Dim AppKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Autodesk\AutoCAD")

            ' A missing key returns False silently; only exceptions raise a message.
            If AppKey Is Nothing Then Return False

            TabVersionKey = AppKey.GetSubKeyNames
            AppKey.Close()

            Select Case TabVersionKey.Length
                Case 0
                    Return False

                Case 1
                    ChpVersion.Text = TabVersionKey(0)
                    Return True

                Case Is > 1
                    ChpVersion.Visible = False
                    LstVersion.Visible = True

                    ' ChpVersion still receives the first name, because GetAcadID reads
                    ' ChpVersion.Text rather than the list.
                    ChpVersion.Text = TabVersionKey(0)
                    LstVersion.Text = TabVersionKey(0)
                    LstVersion.Items.AddRange(TabVersionKey)
                    Return True

                Case Else
                    Return False
            End Select
        Catch ex As Exception
            MsgBox("Erreur : """ & ex.Message & """", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "GetAcadVersion")
            Return False
        End Try

    End Function
    Private Function GetAcadID() As Boolean
        Dim TabKey() As String = New String() {}
        Dim TabIDApplication() As String = New String() {}
        Dim iLoop As Integer

        ' Starting at -1 lets the first match grow the array to one element.
        Dim iID As Integer = -1

        ChpIDApplication.Visible = True
        LstIDApplication.Visible = False

        Try
            Dim AppKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Autodesk\AutoCAD\" & ChpVersion.Text)

            If AppKey Is Nothing Then Return False

            TabKey = AppKey.GetSubKeyNames
            AppKey.Close()

            For iLoop = 0 To TabKey.Length - 1
                ' Keeps names starting with "ACAD-" that are longer than 10 characters, e.g.
                ' "ACAD-1234:567" (13) is kept, "ACAD-12" (7) is dropped.
                If TabKey(iLoop).Length > 5 AndAlso TabKey(iLoop).StartsWith("ACAD-") AndAlso TabKey(iLoop).Length > 10 Then
                    iID += 1
                    ' Grows the array by one slot while keeping earlier matches.
                    ReDim Preserve TabIDApplication(iID)
                    TabIDApplication(iID) = TabKey(iLoop).ToString
                End If
            Next

            ' When nothing matched, the empty array from its declaration gives Length 0 and the
            ' method returns False.
            Select Case TabIDApplication.Length
                Case 0
                    Return False
                Case 1
                    ChpIDApplication.Text = TabIDApplication(0)
                    Return True
                Case Is > 1
                    ChpIDApplication.Visible = False
                    LstIDApplication.Visible = True

                    ChpIDApplication.Text = TabIDApplication(0)
                    LstIDApplication.Text = TabIDApplication(0)
                    LstIDApplication.Items.AddRange(TabIDApplication)
                    Return True
                Case Else
                    Return False
            End Select
        Catch ex As Exception
            MsgBox("Erreur : """ & ex.Message & """", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "GetAcadID")
            Return False
        End Try
    End Function
    Private Function GetAcadInfos() As Boolean
        Try
            ' The path needs both the version and the ID text set by the two earlier steps.
            Dim AppKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Autodesk\AutoCAD\" & ChpVersion.Text & "\" & ChpIDApplication.Text)

            If AppKey Is Nothing Then Return False

            ' Missing values fall back to "", leaving the field blank without making the method
            ' fail.
            ChpAcadLocation.Text = AppKey.GetValue("AcadLocation", "")
            ChpProductName.Text = AppKey.GetValue("ProductName", "")
            ChpRelease.Text = AppKey.GetValue("Release", "")
            ChpSerialNumber.Text = AppKey.GetValue("SerialNumber", "")
            AppKey.Close()
            Return True
        Catch ex As Exception
            MsgBox("Erreur : """ & ex.Message & """", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "GetAcadInfos")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns True once the fields are filled; on an exception it shows a message instead.
    ''' </summary>
    Private Function GetSelreVelInfos() As Boolean
        ChpPathSELREVEL.Text = ""
        ChpSSVersion.Text = ""

        Try
            Dim TypeLicence As MelviBex.TypeLicence
            Dim TypeCodeLicence As MelviBex.TypeCodeLicence

            ChpPathSELREVEL.Text = MelviBex.CsFileFolder.GetAppPath
            ChpSSVersion.Text = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKLocMach_sr, "SSAPPLICATION", "AppVersion", "", False)

            TypeLicence = MelviBex.CsRegistre.GetTypeLicence
            TypeCodeLicence = MelviBex.CsRegistre.GetTypeCodeLicence

            ' Only the four listed values write text; any other value leaves the previous text in
            ' place.
            Select Case TypeLicence
                Case MelviBex.TypeLicence.aucune
                    ChpTypeLicence.Text = "Aucune Licence"
                Case MelviBex.TypeLicence.SELREVEL
                    ChpTypeLicence.Text = "SELREVEL"
                Case MelviBex.TypeLicence.DwgCleanTools
                    ChpTypeLicence.Text = "DwgCleanTools"
                Case MelviBex.TypeLicence.PcTech
                    ChpTypeLicence.Text = "PC-TECH"
            End Select


            Select Case TypeCodeLicence
                Case MelviBex.TypeCodeLicence.aucune
                    ChpTypeCodeLicence.Text = "Aucune"
                    ChpDateExpiration.Text = ""
                    ChpDateExpiration.Enabled = False

                ' Only the rental case shows a date, formatted with ToShortDateString, and enables
                ' the field; the "aucune" case clears and disables it.
                Case MelviBex.TypeCodeLicence.Location
                    ChpTypeCodeLicence.Text = "Location"
                    ChpDateExpiration.Text = MelviBex.CsRegistre.GetEcheanceLicence.ToShortDateString
                    ChpDateExpiration.Enabled = True

            End Select
            Return True
        Catch ex As Exception
            MessageBox.Show("Erreur : " & ex.Message, "GetSelreVelInfos", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function
    ''' <summary>
    ''' Reruns the chain from the ID level for the newly chosen version, since GetAcadID builds its
    ''' path from ChpVersion.
    ''' </summary>
    Private Sub LstVersion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LstVersion.SelectedIndexChanged

        ChpVersion.Text = LstVersion.Text
        ' Reset des valeurs
        ChpIDApplication.Text = ""
        ChpAcadLocation.Text = ""
        ChpProductName.Text = ""
        ChpRelease.Text = ""
        ChpSerialNumber.Text = ""
        ChpPathSELREVEL.Text = ""
        ChpSSVersion.Text = ""

        ' Cleared because GetAcadID appends the new IDs with AddRange.
        LstIDApplication.Items.Clear()

        If GetAcadID() AndAlso GetAcadInfos() Then
            GetSelreVelInfos()
        End If
    End Sub
    Private Sub LstIDApplication_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LstIDApplication.SelectedIndexChanged

        ' The version is copied from the list only when the list was filled, meaning several
        ' versions exist; otherwise ChpVersion keeps the single version.
        If LstVersion.Items.Count > 0 Then ChpVersion.Text = LstVersion.Text
        ChpIDApplication.Text = LstIDApplication.Text

        ChpAcadLocation.Text = ""
        ChpProductName.Text = ""
        ChpRelease.Text = ""
        ChpSerialNumber.Text = ""
        ChpPathSELREVEL.Text = ""
        ChpSSVersion.Text = ""

        ' Only the values under the chosen ID and the later details are reloaded; the ID list is
        ' kept.
        If GetAcadInfos() Then
            GetSelreVelInfos()
        End If

    End Sub
    ''' <summary>
    ''' Closes the form without further reads.
    ''' </summary>
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Me.Close()
    End Sub

End Class
