Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic
Imports System
Imports System.Runtime.InteropServices
Imports System.Threading
Imports MelviBex

Public Class CsMain


    Private Shared Mutex As Mutex = Nothing

    Public Shared Sub Main()

        Application.EnableVisualStyles()

        Console.WriteLine()

        Dim aCmdLine() As String = System.Environment.GetCommandLineArgs()
        Console.WriteLine("GetCommandLineArgs: {0}", _
                         String.Join(", ", aCmdLine))

        Dim aCmdAutocad() As String


        aCmdAutocad = GetCommandLineArgs()

        Dim bIsSilent As Boolean

        'Traitemnt lors d'un install msi
        If (True = [Enumerable].Contains(aCmdAutocad, "/Install")) Then
            If [Enumerable].Contains(aCmdAutocad, "/Message") Then
                bIsSilent = True
                MessageBox.Show("Start Install SELREVEL", "Install", MessageBoxButtons.OK)
            End If
            ' conversion de la base de registre
            '========================================================================
            Dim OldKey As String = "SOFTWARE\PRINOLOR\SELREVEL\"
            Dim NewKey As String = "SOFTWARE\SELRILIN\SELREVEL\"

            If CsRegistre.ExistFullKey(RegRootKey.HKEY_LOCAL_MACHINE, OldKey) Then
                ' récupèrer les informations importantes...
                Dim nbErr As Integer
                Dim nbRet As Integer
                Dim excludeKeys() As String = New String() {}

                If CsRegistreApp.MigratePrinolorToSelrilin(OldKey, NewKey, excludeKeys, nbRet, nbErr, bIsSilent) Then
                    CsRegistreApp.DeleteOldRegistry("SOFTWARE\PRINOLOR", "SELREVEL")
                End If
            End If
            '
            ' SSApplication registry clean when update   2019/06/20
            '
            Dim keySSAPP As String = "SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION"
            If CsRegistre.ExistFullKey(RegRootKey.HKEY_LOCAL_MACHINE, keySSAPP) Then
                If Not CsRegistre.PreserveRegApplication(keySSAPP) Then
                    CsRegistre.DeleteRegValues(RegRootKey.HKEY_LOCAL_MACHINE, "SSAPPLICATION")
                End If
            End If
            '------------------------------------------------------------------------

            OldKey = "SOFTWARE\PRINOLOR\Licence\SELREVEL"
            NewKey = "SOFTWARE\SELRILIN\Licence\SELREVEL"
            ' 2017/05/31  conversion de la base licence
            '========================================================================
            If CsRegistre.ExistFullKey(RegRootKey.HKEY_LOCAL_MACHINE, OldKey) Then
                ' récupèrer les informations importantes...
                Dim nbErr As Integer
                Dim nbRet As Integer
                Dim excludeKeys() As String = New String() {"EmailRequestCode"}

                If CsRegistreApp.MigratePrinolorToSelrilin(OldKey, NewKey, excludeKeys, nbRet, nbErr, bIsSilent) Then
                    CsRegistreApp.DeleteOldRegistry("SOFTWARE\PRINOLOR\Licence", "SELREVEL")
                End If
            End If
            '------------------------------------------------------------------------
            '
            ' suppression de anciennes clef SSAPPLICATION depuis 2018
            '
            CsRegistreApp.DeleteRegistreApp(bIsSilent)
            ' Suppression des chemins obsoletes d'autocad.
            CsRegistreApp.DeleteOldRegistryHKCU()

            Dim ObjRegistre As AcadRegistreUtils = New AcadRegistreUtils(True)
            ObjRegistre.DeleteRegistreAcApp(False, bIsSilent)
            ObjRegistre.ActiveRegistreAcApp(ObjRegistre.LoadControl, bIsSilent)
            ObjRegistre.SetTrustedPaths()
            ObjRegistre.SetSupportPaths()
            Return
        End If
        'désinstallation lors d'un Uninstall msi

        If (True = [Enumerable].Contains(aCmdAutocad, "/Unregistre")) Then
            Dim frm As New CFProgressStatus
            'Atention ces lignes doivent être en premiere ligne dans la sub de formulaire
            'derrière ces lignes on peut placer du code.
            frm.Status = "..."

            frm.ProgressBar.Maximum = 4
            frm.ProgressBar.Value = 0

            frm.Show()

            Dim OldKey As String = "SOFTWARE\PRINOLOR\SELREVEL\"
            frm.Status = "Supprime les entrées SELREVEL"
            frm.UpdateProgress(1)
            CsRegistre.ExistFullKey(RegRootKey.HKEY_LOCAL_MACHINE, OldKey)

            Dim NewKey As String = "SOFTWARE\PRINOLOR\Licence\SELREVEL"
            frm.Status = "Supprime les entrées de Licence"
            frm.UpdateProgress(2)
            CsRegistre.ExistFullKey(RegRootKey.HKEY_LOCAL_MACHINE, NewKey)

            frm.Status = "Supprime les entrées de registre Autocad Application"
            frm.UpdateProgress(3)


            Dim ObjRegistre As AcadRegistreUtils = New AcadRegistreUtils(True)
            ObjRegistre.DeleteRegistreAcApp(True)

            frm.Status = "Supprime le dossier SELREVEL"
            frm.UpdateProgress(4)
            'Ici la Closure du formulaire
            frm.Close()
            'Et enfin le dispose qui libére la mémoire
            frm.Dispose()
            Return
        End If

        Dim oneInstance As Boolean
        Mutex = New Mutex(True, "C4DD1C21-6D95-47E1-9C84-D99D342D92BD", oneInstance)
        If oneInstance Then

            Application.EnableVisualStyles()
            Application.SetCompatibleTextRenderingDefault(False)
            Application.Run(New InitRegistryUser())
        End If
    End Sub

    Public Shared Function GetCommandLineArgs() As String()

        Dim Charactere As String = " "

        Return Command().Split(Charactere.ToCharArray)

    End Function

End Class
