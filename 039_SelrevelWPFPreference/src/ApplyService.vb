' Saves the preference view model into the SSAPPLICATION registry key under the local machine
' root, and fills default folders on the view model according to the licence type. SaveToRegistre
' writes the edited values and some fixed database settings. It then builds the OLE DB connection
' string from the active support root, stores that string in both the registry and the view model,
' and calls SetUserRegValues. SetDefault only changes view model properties and writes nothing.
' Both functions rethrow any exception, so they either return True or throw.
Imports Microsoft.Win32

Imports Selrevel.WPF.Preference.MVVM
Imports MelviBex

''' <summary>
''' Classe de gestion des routines de test et sauvegarde des données.
''' </summary>
''' <remarks></remarks>
Public Class ApplyService

    ' Routine de Sauvegarde des paramètres saisis
    Public Shared Function SaveToRegistre(ByVal Vm As ViewModel) As Boolean

        ' Processus de Sauvegarde des données dans la registre.

        Dim ReturnValue As Boolean
        Dim eKey As RegRootKey

        eKey = RegRootKey.LOCAL_MACHINE

        ' The catch only rethrows, so a failed write stops the remaining writes and leaves the
        ' earlier ones in place. The error reaches the caller, and False is never returned.
        Try
            MelviBex.CsRegistre.SetRegSZ(eKey, "SSAPPLICATION", "AppPath", Vm.AppPath, False)
            MelviBex.CsRegistre.SetRegSZ(eKey, "SSAPPLICATION", "AppSupportLocal", Vm.SupportLocal, False)
            MelviBex.CsRegistre.SetRegSZ(eKey, "SSAPPLICATION", "AppSupportReseau", Vm.SupportReseau, False)
            MelviBex.CsRegistre.SetRegBOOL(eKey, "SSAPPLICATION", "CkLocal", Vm.LocalPath, False)
            MelviBex.CsRegistre.SetRegSZ(eKey, "SSAPPLICATION", "DataDir", Vm.DirData, False)
            MelviBex.CsRegistre.SetRegSZ(eKey, "SSAPPLICATION", "BiblioDir", Vm.DirBibliotheque, False)
            MelviBex.CsRegistre.SetRegSZ(eKey, "SSAPPLICATION", "PercementDir", Vm.DirPercement, False)
            MelviBex.CsRegistre.SetRegSZ(eKey, "SSAPPLICATION", "CatalogueDir", Vm.DirCatalogues, False)
            MelviBex.CsRegistre.SetRegDWORD(eKey, "SSAPPLICATION", "DefInsUnits", Vm.SelectedIndexUnits, False)
            MelviBex.CsRegistre.SetRegDWORD(eKey, "SSAPPLICATION", "IdLanguage", Vm.SelectedIndexLanguage, False)
            ' These four values are constants, written the same way whatever the view model holds.
            MelviBex.CsRegistre.SetRegBOOL(eKey, "SSAPPLICATION", "MenuLoad", True, False)
            MelviBex.CsRegistre.SetRegSZ(eKey, "SSAPPLICATION", "OledbDataBaseName", "SELREVEL.accdb", False)
            MelviBex.CsRegistre.SetRegSZ(eKey, "SSAPPLICATION", "OledbProvider", "Microsoft.ACE.OLEDB.12.0", False)
            MelviBex.CsRegistre.SetRegSZ(eKey, "SSAPPLICATION", "VersionDataBase", "2025.00.00", False)

            Dim FullDatabaseProvider As String = String.Empty

            ' The database sits in a Data subfolder of whichever support root is active. For
            ' example, SupportLocal C:\Sup gives Data Source=C:\Sup\Data\SELREVEL.accdb, and an
            ' empty root leaves the relative path Data\SELREVEL.accdb.
            If Vm.LocalPath Then 'modif 14/10/2009
                FullDatabaseProvider = "Provider=Microsoft.ACE.OLEDB.12.0;Password=;User ID=Admin;Data Source=" & IO.Path.Combine(Vm.SupportLocal, "Data", "SELREVEL.accdb")
            Else
                FullDatabaseProvider = "Provider=Microsoft.ACE.OLEDB.12.0;Password=;User ID=Admin;Data Source=" & IO.Path.Combine(Vm.SupportReseau, "Data", "SELREVEL.accdb")
            End If

            ' The same string is stored in the registry and copied into the view model, so both
            ' hold the path chosen by LocalPath.
            MelviBex.CsRegistre.SetRegSZ(eKey, "SSAPPLICATION", "OleDbDataConnectionString", FullDatabaseProvider, False)

            Vm.DataBaseOledbProvider = FullDatabaseProvider

            ' Mise à jour des valeurs de registre spécifiques aux utilisateurs.
            ApplyService.SetUserRegValues()

            ReturnValue = True

        Catch ex As Exception
            Throw
        End Try

        Return ReturnValue

    End Function

    ''' <summary>
    ''' Resets the view model to defaults. Every licence type gets LocalPath True and the current
    ''' support path as network root before the per-type branch runs.
    ''' </summary>
    Public Shared Function SetDefault(ByVal Vm As ViewModel) As Boolean

        Dim ReturnValue As Boolean

        Try

            With Vm
                .LocalPath = True
                .SupportReseau = MelviBex.CsFileFolder.GetCurrentSupportPath()

                ' Cases: 0 sets the four folders to "..". 2 and 8 also set the local root, call
                ' SetDatasParameters and fill BiblioPath. 4 calls GetDwgCleanToolsSubFolders. 1, 3
                ' and any unlisted value keep only the two common settings.
                Select Case .TypeLicence
                    Case 0 'ERROR
                        .DirData = ".."
                        .DirBibliotheque = ".."
                        .DirPercement = ".."
                        .DirCatalogues = ".."
                    Case 1 'INN
                    Case 2, 8 'BIM, DWG
                        .SupportLocal = MelviBex.CsFileFolder.GetCurrentSupportPath
                        .SetDatasParameters()
                        .BiblioPath = MelviBex.CsFileFolder.GetBiblioPath()
                    Case 3 ' PNT
                    Case 4 ' DWGCLEANTOOLS
                        .GetDwgCleanToolsSubFolders()
                End Select
            End With

            ReturnValue = True

        Catch ex As Exception
            Throw
        End Try

        Return ReturnValue

    End Function


    ' Update some specific user value
    Public Shared Sub SetUserRegValues()

        ' The existence checks use this full subkey path, while the write below passes the short
        ' SSAPPLICATION name, as the other writes in this class do.
        Dim FullSubKeyName As String = "SOFTWARE\SELRILIN\SELREVEL NET\SSAPPLICATION"

        ' When the key is absent the method does nothing.
        If MelviBex.CsRegistre.ExistFullKey(RegRootKey.LOCAL_MACHINE, FullSubKeyName) Then

            If MelviBex.CsRegistre.ExistValue(RegRootKey.LOCAL_MACHINE, FullSubKeyName, "VersionDataBase", True) Then
                ' VersionDataBase is rewritten only if it already exists, and it gets the same
                ' value that SaveToRegistre writes.
                MelviBex.CsRegistre.SetRegSZ(RegRootKey.LOCAL_MACHINE, "SSAPPLICATION", "VersionDataBase", "2025.00.00", False)
            End If

            If MelviBex.CsRegistre.ExistValue(RegRootKey.LOCAL_MACHINE, FullSubKeyName, "AppVersion", True) Then
                MelviBex.CsRegistre.DeleteFullRegValue(RegRootKey.LOCAL_MACHINE, FullSubKeyName, "AppVersion")
            End If

        End If

    End Sub
End Class
