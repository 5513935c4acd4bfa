' Adds to MelviBex.CsRegistre the registry section and value names used across the application,
' and resolves the support folder. The parameterless GetBrirorenSupport reads the stored path
' through CsNetwortUltil. When that folder is missing, it asks the user to pick one through the
' one-argument overload and writes a "#"-prefixed default back to the registry. It returns, and
' stores under AppDirSupport, only a folder that exists, and returns an empty string otherwise.
' Option Compare Text makes the string equality tests here case-insensitive.
Option Compare Text
Imports System
Imports System.IO
Imports System.Data.OleDb
Imports System.Security
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports MelviBex
Public Class CsRegistre
    Inherits MelviBex.CsRegistre
    Public Const REG_SECTION_BRIROREN_APPLICATION As String = "PCTAPPLICATION"
    Public Const REG_SECTION_BRIROREN_PROFIL As String = "PCTPROFIL"
    Public Const REG_SECTION_BRIROREN_SERRU As String = "PCTSERRU"
    Public Const REG_SECTION_BRIROREN_LAYER As String = "PCTLAYER"
    Public Const REG_SECTION_BRIROREN_TPE As String = "PCTEUTPE"
    Public Const REG_SECTION_BRIROREN_PLOT_PDF As String = "PCTPLOTPDF"
    Public Const REG_SECTION_BRIROREN_PUBLISH_PDF As String = "PCTPUBLISHPDF"
    Public Const REG_SECTION_BRIROREN_PUBLISH_PDF_DEFAULT As String = "PCTPUBLISHPDF\default"

    Public Const REG_VALUE_BRIROREN_DIRSUPPORT_DEFAULT As String = "AppDirSupport_default"
    Public Const REG_VALUE_BRIROREN_DIRSUPPORT As String = "AppDirSupport"
    Public Const REG_VALUE_BRIROREN_DIRAPP As String = "AppDir"

    Public Const REG_VALUE_HOLD_IP_NAS As String = "\\192.168.119.250"
    Public Const REG_VALUE_IP_NAS As String = "\\172.23.63.75"
    Public Const REG_VALUE_ROOT_NAS As String = "#\data\Client\"
    Public Const REG_VALUE_HOLD_IP_SERVER As String = "\\192.168.119.230"
    Public Const REG_VALUE_IP_SERVER As String = "\\172.23.63.72"
    ''' <summary>
    ''' CsNetwortUltil.ReplaceRoot substitutes a server prefix for the leading "#" in these root
    ''' values when a full path is requested.
    ''' </summary>
    Public Const REG_VALUE_ROOT_SERVER As String = "#\data-briroren\DATA\006 Technique\Autocad\Client\"
    ''' <summary>
    ''' Chemin Support
    ''' </summary>
    ''' <returns>Chemin support</returns>
    ''' <remarks>Recherche la valeur dans la section PCTAPPLICATION de la base de registre</remarks>
    Public Shared Function GetBrirorenSupport() As String
        Dim SupportPath As String = String.Empty
        Dim SupportDefault As String
        SupportDefault = CsNetwortUltil.GetBrirorenSupport_Default

        Dim BrirorenSup As String = CsNetwortUltil.GetBrirorenSupport()
        ' An empty or unreachable stored path fails this test, because Directory.Exists returns
        ' False for both, so the user is prompted.
        If Not Directory.Exists(BrirorenSup) Then
            'raz du chemin
            BrirorenSup = GetBrirorenSupport("")
            ' If the chosen folder is "\\srv\share\x" and GetIpServerClient_Default returns
            ' "\\srv", the stored default becomes "#\share\x", which CsNetwortUltil can expand
            ' again later.
            SupportDefault = BrirorenSup.Replace(CsNetwortUltil.GetIpServerClient_Default(), "#")
            MelviBex.CsRegistre.SetRegSZ(RegRootKey.HKLM, CsRegistre.REG_SECTION_BRIROREN_APPLICATION, CsRegistre.REG_VALUE_BRIROREN_DIRSUPPORT_DEFAULT, SupportDefault, False)
        End If
        ' A cancelled prompt leaves an empty string here, so nothing is written and the empty
        ' string is returned.
        If Not BrirorenSup = String.Empty Then
            If Directory.Exists(BrirorenSup) Then

                SupportPath = BrirorenSup
                ' The path is stored fully expanded, without "#", so the next read can use it
                ' directly.
                MelviBex.CsRegistre.SetRegSZ(RegRootKey.HKLM, CsRegistre.REG_SECTION_BRIROREN_APPLICATION, CsRegistre.REG_VALUE_BRIROREN_DIRSUPPORT, BrirorenSup, False)

            End If
        End If

        Return SupportPath
    End Function
    ''' <summary>
    ''' Recherche le chemin support d'après le chemin (famille) de l'application
    ''' </summary>
    ''' <param name="DefPath">Chemin pour rechercher le répertoire support</param>
    ''' <returns>Chemin support</returns>
    ''' <remarks></remarks>
    Public Shared Function GetBrirorenSupport(ByVal DefPath As String) As String
        Dim SupportBriroren As String = String.Empty
        Dim Cancel As Boolean
        Dim RepertoireDepart As String = DefPath
        Dim Message As String = "Recherche le dossier suport PC_TECH"
        Dim ReponsePath As String = String.Empty

        ' The picked folder is kept only when Cancel is still False after FindPath returns.
        ' Otherwise the empty string stands.
        ReponsePath = CsFileFolder.FindPath(Cancel, Message, RepertoireDepart)
        If Not Cancel Then
            SupportBriroren = ReponsePath
        End If
        Return SupportBriroren
    End Function

End Class
