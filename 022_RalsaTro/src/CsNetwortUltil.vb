Option Compare Text
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb
Imports System.Security
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Utilitaire permettant de trouver les dossiers en réseaux : ex supports PC_TECH
''' </summary>
''' <remarks></remarks>
Public Class CsNetwortUltil
    ''' <summary>
    ''' Chemin support
    ''' </summary>
    ''' <returns>Chemin support</returns>
    ''' <remarks>Recherche la valeur dans la section PCTAPPLICATION de la base de registre</remarks>
    Public Shared Function GetBrirorenSupport() As String
        Dim SupportPath As String = String.Empty

        Dim BrirorenSup As String = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKLM, CsRegistre.REG_SECTION_BRIROREN_APPLICATION, CsRegistre.REG_VALUE_BRIROREN_DIRSUPPORT, False)
        ' A leading "#" stands for the server root and is replaced by the "\\"-prefixed server
        ' address. Example: "#\Support" with server "srv" gives "\\srv\Support". Any other value,
        ' empty included, is returned unchanged.
        If BrirorenSup.StartsWith("#") Then
            SupportPath = ReplaceRoot(BrirorenSup, CsNetwortUltil.GetIpServerClient_Default())
        Else
            SupportPath = BrirorenSup
        End If

        Return SupportPath

    End Function

    Public Shared Function GetBrirorenSupport_Default() As String

        Return MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKLM, CsRegistre.REG_SECTION_BRIROREN_APPLICATION, CsRegistre.REG_VALUE_BRIROREN_DIRSUPPORT_DEFAULT, False)
    End Function
    ''' <summary>
    ''' Chemin réseau Busines Object et Dgr
    ''' </summary>
    ''' <param name="Full">true, retourne l'adresse UNC avec ip serveur, false retourne le chemin trouvé en  Registre</param>
    ''' <returns>chemin client Dgr/Bo</returns>
    ''' <remarks></remarks>
    Public Shared Function GetNetWorkNasRoot(Optional ByVal Full As Boolean = False) As String

        Dim PathName As String = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKLM, CsRegistre.REG_SECTION_BRIROREN_PUBLISH_PDF_DEFAULT, "RootNasClient", CsRegistre.REG_VALUE_ROOT_NAS, False)
        ' With Full False, a value still holding "#" is returned as is, and the caller must
        ' replace the placeholder.
        If Full Then
            Return ReplaceRoot(PathName, GetIpNasClient_Default)
        Else
            Return PathName
        End If
    End Function

    ''' <summary>
    ''' retourne l'ip du serveur DGR pour chemin client
    ''' </summary>
    ''' <returns>ip Serveur DGR</returns>
    ''' <remarks></remarks>
    Public Shared Function GetIpNasClient_Default() As String

        Dim IpNasClient As String = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKLM, CsRegistre.REG_SECTION_BRIROREN_PUBLISH_PDF_DEFAULT, "IpNasClient", CsRegistre.REG_VALUE_IP_NAS, False)

        ' The "\\" prefix makes ReplaceRoot produce a UNC path. Example: "srv" becomes "\\srv", so
        ' "#\data\Client\" becomes "\\srv\data\Client\".
        If Not IpNasClient.StartsWith("\\") Then
            IpNasClient = "\\" & IpNasClient
        End If
        Return IpNasClient
    End Function

    ''' <summary>
    ''' Chemin serveur Data-Briroren pour publication PDF
    ''' </summary>
    ''' <param name="Full">true retourne l'adresse UNC avec le chemin DGR, false retourne le chemin trouvé  en base de registre</param>
    ''' <returns>chemin client Dgr/Bo</returns>
    ''' <remarks></remarks>
    Public Shared Function GetNetWorkServerRoot(Optional ByVal Full As Boolean = False) As String

        Dim PathName As String = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKLM, CsRegistre.REG_SECTION_BRIROREN_PUBLISH_PDF_DEFAULT, "RootServerClient", CsRegistre.REG_VALUE_ROOT_SERVER, False)
        If Full Then
            Return ReplaceRoot(PathName, GetIpServerClient_Default)
        Else
            Return PathName
        End If

    End Function
    ''' <summary>
    ''' retourne l'ip du serveur data-briroren pour chemin client
    ''' </summary>
    ''' <returns>ip Serveur data-briroren</returns>
    ''' <remarks></remarks>
    Public Shared Function GetIpServerClient_Default() As String
        Dim IpServerClient As String = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKLM, CsRegistre.REG_SECTION_BRIROREN_PUBLISH_PDF_DEFAULT, "IpServerClient", CsRegistre.REG_VALUE_IP_SERVER, False)

        If Not IpServerClient.StartsWith("\\") Then
            IpServerClient = "\\" & IpServerClient
        End If
        Return IpServerClient
    End Function
    ''' <summary>
    ''' Cette fonction assemble une racine valablle
    ''' </summary>
    ''' <param name="RootValue"></param>
    ''' <param name="IpValue"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function ReplaceRoot(ByVal RootValue As String, ByVal IpValue As String) As String
        ' Every "#" in RootValue is replaced, not only the leading one.
        Return RootValue.Replace("#", IpValue)
    End Function

    ''' <summary>
    ''' Retorune l'adresse Ip d'un Chemin UNC
    ''' </summary>
    ''' <param name="InputValue">Chemin UNC</param>
    ''' <param name="OutPutValue">Tableau contenant les ips</param>
    ''' <param name="ErrorMessage">Si vrai affiche une message en cas d'erreur de résolution</param>
    ''' <returns>True si au moins une adresse ip à été trouvée</returns>
    ''' <remarks></remarks>
    Public Shared Function GetIpFromUNC(ByVal InputValue As String, ByRef OutPutValue() As IPAddress, Optional ByVal ErrorMessage As Boolean = False) As Boolean
        Dim r As Boolean
        Dim CheminUNC As String
        ' GetUNCPath changes only paths on a drive letter mapped to a network share. A local path,
        ' or a path already in UNC form, comes back unchanged, so the function returns False and
        ' OutPutValue is left as it was.
        CheminUNC = Pathing.GetUNCPath(InputValue)
        'VERIFIER QUE C'EST BIEN UN CHEMIN UNC
        If Not CheminUNC = InputValue Then

            Dim UncParts As String()
            ' Example: "\\srv\share\dir" loses its "\\" and splits into "srv", "share", "dir", so
            ' element 0 is the host name.
            UncParts = CheminUNC.Replace("\\", "").Split("\"c)
            Try
                ' A host name is resolved through DNS, while an address literal resolves to
                ' itself. Only SocketException is caught here, so any other exception reaches the
                ' caller.
                OutPutValue = Dns.GetHostAddresses(UncParts(0))
                r = True

            Catch Exp As SocketException
                If ErrorMessage Then
                    MessageBox.Show(UncParts(0) & " " & Exp.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End Try


        End If
        Return r
    End Function

    ''' <summary>
    ''' recupère l'adresse ip
    ''' </summary>
    ''' <returns>Adresse Ip</returns>
    ''' <remarks></remarks>
    Public Shared Function GetMyIpAdress() As String
        Dim Ips As IPAddress() = Dns.GetHostEntry(Dns.GetHostName()).AddressList()
        ' Takes the first IPv4 address of the local host and ignores IPv6 entries.
        Return Ips.FirstOrDefault(Function(ip As IPAddress) ip.AddressFamily = AddressFamily.InterNetwork).ToString()
    End Function
End Class
