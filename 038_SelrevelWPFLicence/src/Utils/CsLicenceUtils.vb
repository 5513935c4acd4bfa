' Loads and saves one licence record for the workstation, moving it between three stores: a
' Licence.xml file under the common application data folder, the machine registry through
' CsRegistre and CsLicenceRegistre, and a licence server reached through FtpUtils. GetLicenceDatas
' tries them in that order and can copy a server result back into the registry and the file. Each
' reader fills a DataLicenceItem and each writer reads one back. Failures are mostly shown in
' message boxes and returned as Nothing or False rather than thrown. Option Compare Text makes the
' string comparisons here, such as the checks against String.Empty, case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports System.Net.NetworkInformation

Imports Microsoft.Win32
Imports MelviBex
Imports Selrevel.Win.FtpUtils
Imports Selrevel.WPF.Licence.DataSet
Imports Selrevel.WPF.Licence.Extension
Imports Selrevel.WPF.Licence.MVVM
Imports Selrevel.WPF.Licence.Registre

Namespace Utils
Public Class CsLicenceUtils

    ''' <summary>
    ''' Shared status channel for the server lookup. Handlers get progress and error text in
    ''' FtpStatusMessageEventArgs, always with a Nothing sender, since every raise comes from a
    ''' Shared method.
    ''' </summary>
    Public Shared Event FtpEvent(sender As Object, e As FtpStatusMessageEventArgs)

    ''' <summary>
    ''' Fallback request address returned by GetEmailRequestCode when the registry holds no value or
    ''' an empty one.
    ''' </summary>
    Public Const DEF_EMAIL_EMAILREQUESTCODE As String = "code.request@licensing.example"

    ''' <summary>
    ''' Downloads the server data for Ident and maps the matching ident row and codes row into a
    ''' DataLicenceItem marked as coming from the server. Returns Nothing, after an information box,
    ''' when the ident was not found.
    ''' </summary>
    Public Shared Function GetDataFromServeur(Ident As String) As DataLicenceItem

        Dim Item As DataLicenceItem = Nothing
        Dim FtpLicence As FtpUtils = New FtpUtils(Ident)
        Try
            ' Subscribers to FtpEvent see this text before the download starts, so a UI can show
            ' progress during the synchronous call below.
            RaiseEvent FtpEvent(Nothing, New FtpStatusMessageEventArgs(vbCrLf & "Connection au serveur de licence...", Nothing, False))

            ' DownloadFtpDatasSync blocks the calling thread until the transfer ends. The ident
            ' lookup only runs when it reports success.
            If FtpLicence.DownloadFtpDatasSync() Then

                If FtpLicence.IsIdentFound("") Then

                    MessageBox.Show("L'identification du poste trouvée sur le serveur !.", "Licence", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    RaiseEvent FtpEvent(Nothing, New FtpStatusMessageEventArgs("L'identification du poste trouvée sur le serveur !.", Nothing, False))

                End If
            End If
        Catch ex As System.Net.Sockets.SocketException
            RaiseEvent FtpEvent(Nothing, New FtpStatusMessageEventArgs("Erreur FTP : " & ex.Message, Nothing, False))
        Catch ex As Exception
            RaiseEvent FtpEvent(Nothing, New FtpStatusMessageEventArgs("Erreur FTP : " & ex.Message, Nothing, False))
        End Try

        ' The result depends only on FtpLicence.IdentFound at this point, whether or not an
        ' exception was caught above.
        If FtpLicence.IdentFound Then
            Item = New DataLicenceItem(TypeDataProvenance.Serveur, "")
            Item.TypeProvenance = TypeDataProvenance.Serveur
            Item.Ident = Ident
            Item.IdentRow = FtpLicence.IdentRow
            Item.Entreprise = NullText(FtpLicence.IdentRow.Entreprise, "-")
            Item.Nom = FtpLicence.IdentRow.Name
            Item.Prenom = FtpLicence.IdentRow.Prenom
            ' Address and phone fields are not taken from the server row; they are passed through
            ' NullText from an empty string with "-" as the default.
            Item.Adresse = NullText(String.Empty, "-")
            Item.CodePostal = NullText(FtpLicence.IdentRow.NoPostal, "-")
            Item.Ville = NullText(FtpLicence.IdentRow.Ville, "-")
            Item.NoTel = NullText(String.Empty, "-")
            Item.NoMobile = NullText(String.Empty, "-")
            Item.SendFrom = FtpLicence.IdentRow.Email
            Item.TypeLicence = FtpLicence.IdentRow.TypeLicence
            Item.TypeCodeLicence = FtpLicence.IdentRow.TypeCodeLicence
            Item.DateEcheance = FtpLicence.IdentRow.Echéance

            ' The five licence keys come from the codes row, not the ident row, so both rows must
            ' be populated when IdentFound is true.
            Item.Key_1 = FtpLicence.CodesRow.Key_1
            Item.Key_2 = FtpLicence.CodesRow.Key_2
            Item.Key_3 = FtpLicence.CodesRow.Key_3
            Item.Key_4 = FtpLicence.CodesRow.Key_4
            Item.Key_5 = FtpLicence.CodesRow.Key_5

            ' Generated-key fields are cleared on every load path in this class, so a
            ' DataLicenceItem never carries KeyGen values from a store.
            Item.KeyGen_1 = String.Empty
            Item.KeyGen_2 = String.Empty
            Item.KeyGen_3 = String.Empty
            Item.KeyGen_4 = String.Empty
            Item.KeyGen_5 = String.Empty

            Item.EmailRequestCode = CsLicenceUtils.GetEmailRequestCode()
        Else
            MessageBox.Show("L'identification de la licence n'a pas été trouvée sur le serveur !." & vbCrLf &
                            "Veuillez vérifier votre connexion internet ou contacter le support technique.", "Licence", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        GetDataFromServeur = Item

    End Function

    ''' <summary>
    ''' Builds a DataLicenceItem marked Local from the first row of Licence.xml, or returns Nothing
    ''' when there is no readable row. Unlike the server path, it also carries the mail server
    ''' settings and the file path.
    ''' </summary>
    Public Shared Function GetDataFromXmlFile() As DataLicenceItem

        GetDataFromXmlFile = Nothing
        Dim Row As DsLicence.TblLicenceRow = GetXmlDatas()
        If Row IsNot Nothing Then
            GetDataFromXmlFile = New DataLicenceItem(TypeDataProvenance.Local, "")
            GetDataFromXmlFile.TypeProvenance = TypeDataProvenance.Local
            GetDataFromXmlFile.Entreprise = NullText(Row.Entreprise, "-")
            GetDataFromXmlFile.Nom = Row.Nom
            GetDataFromXmlFile.Prenom = Row.Prenom
            GetDataFromXmlFile.Adresse = NullText(Row.Adresse, "-")
            GetDataFromXmlFile.CodePostal = NullText(Row.NoPostal, "-")
            GetDataFromXmlFile.Ville = NullText(Row.Ville, "-")
            GetDataFromXmlFile.NoTel = NullText(Row.NoTel, "-")
            GetDataFromXmlFile.NoMobile = NullText(Row.NoMobile, "-")
            GetDataFromXmlFile.SendFrom = Row.Email
            GetDataFromXmlFile.TypeLicence = Row.TypeLicence
            GetDataFromXmlFile.TypeCodeLicence = Row.TypeCodeLicence
            GetDataFromXmlFile.DateEcheance = Row.Echeance

            GetDataFromXmlFile.Ident = Row.Ident

            GetDataFromXmlFile.Key_1 = Row.Key_1
            GetDataFromXmlFile.Key_2 = Row.Key_2
            GetDataFromXmlFile.Key_3 = Row.Key_3
            GetDataFromXmlFile.Key_4 = Row.Key_4
            GetDataFromXmlFile.Key_5 = Row.Key_5

            GetDataFromXmlFile.KeyGen_1 = String.Empty
            GetDataFromXmlFile.KeyGen_2 = String.Empty
            GetDataFromXmlFile.KeyGen_3 = String.Empty
            GetDataFromXmlFile.KeyGen_4 = String.Empty
            GetDataFromXmlFile.KeyGen_5 = String.Empty
            GetDataFromXmlFile.UserName = Row.UserName
            GetDataFromXmlFile.PassWord = Row.Password
            GetDataFromXmlFile.ServerName = Row.ServerName
            GetDataFromXmlFile.ServeurAuthent = Row.ServeurAuthent
            GetDataFromXmlFile.Authentification = Row.Authentification
            ' A stored port of 0 is treated as unset and replaced by 465, the same default the
            ' registry reader uses. For example, 0 becomes 465 while 587 stays 587.
            GetDataFromXmlFile.Port = IIf(Row.Port = 0, 465, Row.Port)
            GetDataFromXmlFile.Security = Row.Security
            GetDataFromXmlFile.EmailRequestCode = CsLicenceUtils.GetEmailRequestCode()
            ' Remembering the file path lets WriteDatasToXmlFile save back to the same file
            ' without resolving it again.
            GetDataFromXmlFile.LicenceXmlFile = GetLicenceXmlFile(TypeAddin.SelrevelNet)
        End If

    End Function

    ''' <summary>
    ''' Resolves the licence file path and reads its first row. Exceptions from resolving the path
    ''' are caught here and shown, giving Nothing.
    ''' </summary>
    Public Shared Function GetXmlDatas() As DsLicence.TblLicenceRow

        GetXmlDatas = Nothing
        Try
            Dim XmlFileName As String = GetLicenceXmlFile(TypeAddin.SelrevelNet)
            ' An empty path skips the read and leaves the result Nothing.
            If XmlFileName <> String.Empty Then
                GetXmlDatas = ReadXmlFile(XmlFileName)
            End If
        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors de la lecture du Fichier Licence !." & vbCrLf & ex.Message,
                "Licence", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Function

    ''' <summary>
    ''' Reads the licence table from XmlFileName into a fresh DsLicence. It returns the first row,
    ''' or Nothing when the file is absent, the table is empty, or reading fails. Any rows after the
    ''' first are ignored.
    ''' </summary>
    Public Shared Function ReadXmlFile(XmlFileName As String) As DsLicence.TblLicenceRow

        ReadXmlFile = Nothing
        Dim Ds As DsLicence = New DsLicence

        Try

            If IO.File.Exists(XmlFileName) Then
                ' ReadXml fills only the TblLicence table, so the file must match that table's
                ' schema for its columns to load.
                Ds.TblLicence.ReadXml(XmlFileName)
                If Ds.TblLicence.Rows.Count > 0 Then
                    ReadXmlFile = Ds.TblLicence.Rows(0)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors de la lecture du Fichier Licence !." & vbCrLf & ex.Message, "ReadXmlFile", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Function

    ''' <summary>
    ''' Returns the full path of Licence.xml for the given add-in under the common application data
    ''' folder. The folder is created if needed; the file itself is neither created nor checked.
    ''' </summary>
    Public Shared Function GetLicenceXmlFile(cTypeAddin As TypeAddin) As String

        GetLicenceXmlFile = String.Empty
        Dim strPathApp As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        Dim Path As String = String.Empty
        ' Selrevel and SelrevelNet share one folder. Any other TypeAddin leaves Path empty, and
        ' CreateDirectory then throws ArgumentException.
        Select Case cTypeAddin
            Case TypeAddin.Gravity
                Path = IO.Path.Combine(strPathApp, "SELRILIN\GRAVITY")
            Case TypeAddin.Selrevel, TypeAddin.SelrevelNet
                Path = IO.Path.Combine(strPathApp, "SELRILIN\SELREVEL NET")
        End Select

        ' CreateDirectory does nothing when the folder already exists, so calling this on every
        ' lookup is harmless. The Exists check then guards the return value.
        IO.Directory.CreateDirectory(Path)
        If IO.Directory.Exists(Path) Then
            GetLicenceXmlFile = IO.Path.Combine(Path, "Licence.xml")
        End If

    End Function

    ''' <summary>
    ''' Saves DataItem as the single row of a new DsLicence and writes it to its LicenceXmlFile.
    ''' Returns the result of the second overload, or False after an error box when building the row
    ''' fails.
    ''' </summary>
    Public Shared Function WriteDatasToXmlFile(DataItem As DataLicenceItem) As Boolean

        ' An empty LicenceXmlFile is filled in on the caller's item, so the path chosen here stays
        ' on DataItem after the call.
        If DataItem.LicenceXmlFile = String.Empty Then
            DataItem.LicenceXmlFile = GetLicenceXmlFile(TypeAddin.SelrevelNet)
        End If

        Try

            Dim Ds As DsLicence = New DsLicence

            Dim Row As DsLicence.TblLicenceRow = Ds.TblLicence.NewRow
            With Row

                .Entreprise = DataItem.Entreprise
                .Nom = DataItem.Nom
                .Prenom = DataItem.Prenom
                .Adresse = DataItem.Adresse
                .NoPostal = DataItem.CodePostal
                .Ville = DataItem.Ville
                .NoTel = DataItem.NoTel
                .NoMobile = DataItem.NoMobile
                .Email = DataItem.SendFrom

                ' The registry setting decides the Ident format. For example "ABCD-EFGH-IJKL" is
                ' stored as "ABCDEFGHIJKL", or as "ABCD EFGH IJKL" when spacing is on. A Nothing
                ' Ident is stored as an empty string.
                If CsLicenceRegistre.GetLicenceFormatWithSpace Then
                    .Ident = ConvertCodeWithSpace(If(DataItem.Ident, String.Empty))
                Else
                    .Ident = ConvertCode(If(DataItem.Ident, String.Empty))
                End If

                ' Keys are not guarded against Nothing as Ident is; a Nothing key makes
                ' ConvertCode throw, which the Catch below reports.
                .Key_1 = ConvertCode(DataItem.Key_1)
                .Key_2 = ConvertCode(DataItem.Key_2)
                .Key_3 = ConvertCode(DataItem.Key_3)
                .Key_4 = ConvertCode(DataItem.Key_4)
                .Key_5 = ConvertCode(DataItem.Key_5)

                .Echeance = DataItem.DateEcheance
                .TypeLicence = DataItem.TypeLicence
                .TypeCodeLicence = DataItem.TypeCodeLicence
                .EmailRequestCode = DataItem.EmailRequestCode

                .ServerName = DataItem.ServerName
                .Port = DataItem.Port
                .ServeurAuthent = DataItem.ServeurAuthent
                .Authentification = DataItem.Authentification
                .Security = DataItem.Security
                .UserName = DataItem.UserName
                .Password = DataItem.PassWord
            End With

            Ds.TblLicence.Rows.Add(Row)

            ' Calls the overload that takes a data set; the row has already been added, so the
            ' written file holds exactly one licence row.
            WriteDatasToXmlFile = WriteDatasToXmlFile(Ds, DataItem.LicenceXmlFile)

        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors de la sauvegarde du Fichier Licence !." & vbCrLf & ex.Message,
                "WriteDatasToXmlFile", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Function

    ''' <summary>
    ''' Writes DataSet as XML to LicenceXmlFile, overwriting any existing file. First it deletes the
    ''' AcLicence.xml and SSAcLicence.xml files from the same folder. Returns True on success, or
    ''' when DataSet is Nothing and nothing is written.
    ''' </summary>
    Public Shared Function WriteDatasToXmlFile(DataSet As DsLicence, LicenceXmlFile As String) As Boolean

        ' These deletes run outside the Try, so a failure here propagates to the caller instead of
        ' showing the error box. The first overload's own Try catches it.
        Dim LicPath As String = IO.Path.GetDirectoryName(LicenceXmlFile)
        If IO.File.Exists(IO.Path.Combine(LicPath, "AcLicence.xml")) Then
            IO.File.Delete(IO.Path.Combine(LicPath, "AcLicence.xml"))
        End If
        If IO.File.Exists(IO.Path.Combine(LicPath, "SSAcLicence.xml")) Then
            IO.File.Delete(IO.Path.Combine(LicPath, "SSAcLicence.xml"))
        End If

        Try

            If DataSet IsNot Nothing Then
                ' This empty-path fallback comes after the directory was taken from the empty
                ' path, so it only affects where the XML itself goes.
                If LicenceXmlFile = String.Empty Then
                    LicenceXmlFile = GetLicenceXmlFile(TypeAddin.SelrevelNet)
                End If
                DataSet.WriteXml(LicenceXmlFile)
            End If

            WriteDatasToXmlFile = True
        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors de la sauvegarde du Fichier Licence !." & vbCrLf & ex.Message,
                "WriteDatasToXmlFile", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Function

    ''' <summary>
    ''' Builds a DataLicenceItem marked Registre from the SELREVEL licence key, or returns Nothing
    ''' when that key does not exist. Missing values fall back to "-" for contact fields, an empty
    ''' string for e-mail and credentials, and 465, 0 or False for the mail settings.
    ''' </summary>
    Public Shared Function GetDataFromRegistre() As DataLicenceItem

        GetDataFromRegistre = Nothing
        If CsRegistre.ExistFullKey(RegRootKey.NW_LOCAL_MACHINE, "SOFTWARE\SELRILIN\Licence\SELREVEL") Then

            GetDataFromRegistre = New DataLicenceItem(TypeDataProvenance.Registre, "")
            GetDataFromRegistre.TypeProvenance = TypeDataProvenance.Registre
            GetDataFromRegistre.Entreprise = CsRegistre.GetValueStrInRegLicence("Entreprise", "-")
            GetDataFromRegistre.Nom = CsRegistre.GetValueStrInRegLicence("Nom", "-")
            GetDataFromRegistre.Prenom = CsRegistre.GetValueStrInRegLicence("Prenom", "-")
            GetDataFromRegistre.Adresse = CsRegistre.GetValueStrInRegLicence("Adresse", "-")
            GetDataFromRegistre.CodePostal = CsRegistre.GetValueStrInRegLicence("Code Postal", "-")
            GetDataFromRegistre.Ville = CsRegistre.GetValueStrInRegLicence("Ville", "-")
            GetDataFromRegistre.NoTel = CsRegistre.GetValueStrInRegLicence("Tel", "-")
            GetDataFromRegistre.NoMobile = CsRegistre.GetValueStrInRegLicence("Mobile", "-")
            GetDataFromRegistre.SendFrom = CsRegistre.GetValueStrInRegLicence("Email", "")
            ' Licence type, code type and expiry go through CsLicenceRegistre rather than the
            ' plain value readers, so their decoding lives there.
            GetDataFromRegistre.TypeLicence = CsLicenceRegistre.GetTypeLicence()
            GetDataFromRegistre.TypeCodeLicence = CsLicenceRegistre.GetTypeCodeLicence()
            GetDataFromRegistre.DateEcheance = CsLicenceRegistre.GetEcheanceLicence()

            GetDataFromRegistre.Key_1 = CsLicenceRegistre.GetLicenceKey("Key_1")
            GetDataFromRegistre.Key_2 = CsLicenceRegistre.GetLicenceKey("Key_2")
            GetDataFromRegistre.Key_3 = CsLicenceRegistre.GetLicenceKey("Key_3")
            GetDataFromRegistre.Key_4 = CsLicenceRegistre.GetLicenceKey("Key_4")
            GetDataFromRegistre.Key_5 = CsLicenceRegistre.GetLicenceKey("Key_5")

            GetDataFromRegistre.KeyGen_1 = String.Empty
            GetDataFromRegistre.KeyGen_2 = String.Empty
            GetDataFromRegistre.KeyGen_3 = String.Empty
            GetDataFromRegistre.KeyGen_4 = String.Empty
            GetDataFromRegistre.KeyGen_5 = String.Empty
            GetDataFromRegistre.UserName = CsRegistre.GetValueStrInRegLicence("UserName", "")
            GetDataFromRegistre.PassWord = CsRegistre.GetValueStrInRegLicence("PassWord", "")
            GetDataFromRegistre.ServerName = CsRegistre.GetValueStrInRegLicence("ServerName", "")
            GetDataFromRegistre.ServeurAuthent = CsRegistre.GetValueInRegLicence("ServeurAuthent", False)
            GetDataFromRegistre.Authentification = CsRegistre.GetValueInRegLicence("Authentification", 0)
            GetDataFromRegistre.Port = CsRegistre.GetValueInRegLicence("Port", 465)
            GetDataFromRegistre.Security = CsRegistre.GetValueInRegLicence("Security", 0)
            GetDataFromRegistre.MailServerType = CsRegistre.GetValueStrInRegLicence("MailServerType", "")
            GetDataFromRegistre.EmailRequestCode = CsLicenceUtils.GetEmailRequestCode()
        End If

    End Function

    ''' <summary>
    ''' Writes every field of DataItem into the licence key, clears older values, and returns True
    ''' only when all writes succeed. If a write throws partway, the values already written stay in
    ''' the registry and the result is False.
    ''' </summary>
    Public Shared Function WriteDataToRegistre(DataItem As DataLicenceItem) As Boolean

        ' Creating the key first, outside the Try, means the ExistFullKey test below normally
        ' passes, so the cleanup runs on each call.
        CsRegistre.CreateKeyLic()
        Try
            CsRegistre.SetValueInRegLicence("Entreprise", DataItem.Entreprise, RegistryValueKind.String)
            CsRegistre.SetValueInRegLicence("Nom", DataItem.Nom, RegistryValueKind.String)
            CsRegistre.SetValueInRegLicence("Prenom", DataItem.Prenom, RegistryValueKind.String)
            CsRegistre.SetValueInRegLicence("Adresse", DataItem.Adresse, RegistryValueKind.String)
            CsRegistre.SetValueInRegLicence("Code Postal", DataItem.CodePostal, RegistryValueKind.String)
            CsRegistre.SetValueInRegLicence("Ville", DataItem.Ville, RegistryValueKind.String)
            CsRegistre.SetValueInRegLicence("Tel", DataItem.NoTel, RegistryValueKind.String)
            CsRegistre.SetValueInRegLicence("Mobile", DataItem.NoMobile, RegistryValueKind.String)
            CsRegistre.SetValueInRegLicence("Email", DataItem.SendFrom, RegistryValueKind.String)

            CsRegistre.SetValueInRegLicence("Ident", DataItem.Ident, RegistryValueKind.String)

            If CsRegistre.ExistFullKey(RegRootKey.NW_LOCAL_MACHINE, "SOFTWARE\SELRILIN\Licence\SELREVEL") Then
                ' The older Code_* values are removed only when Code_SELREVEL is present; the
                ' three deletes after this block run whenever the key exists.
                If CsRegistre.ExistValue(RegRootKey.NW_LOCAL_MACHINE, "SOFTWARE\SELRILIN\Licence\SELREVEL", "Code_SELREVEL", True) Then
                    'Suppression des clés obsoletes éventuelles si encore présentes
                    CsRegistre.DeleteRegValue(RegRootKey.NW_LOCAL_MACHINE, "Licence\SELREVEL", "Code_SELREVEL")
                    CsRegistre.DeleteRegValue(RegRootKey.NW_LOCAL_MACHINE, "Licence\SELREVEL", "Code_C")
                    CsRegistre.DeleteRegValue(RegRootKey.NW_LOCAL_MACHINE, "Licence\SELREVEL", "Code_V")
                    CsRegistre.DeleteRegValue(RegRootKey.NW_LOCAL_MACHINE, "Licence\SELREVEL", "Code_S")
                    CsRegistre.DeleteRegValue(RegRootKey.NW_LOCAL_MACHINE, "Licence\SELREVEL", "Code_E")
                End If
                ' ServeurAuthent is removed here and written again further down as a DWord built
                ' from the boolean.
                CsRegistre.DeleteRegValue(RegRootKey.NW_LOCAL_MACHINE, "Licence\SELREVEL", "ServeurAuthent")
                CsRegistre.DeleteRegValue(RegRootKey.NW_LOCAL_MACHINE, "Licence\SELREVEL", "TypeCode")
                CsRegistre.DeleteRegValue(RegRootKey.NW_LOCAL_MACHINE, "Licence\SELREVEL", "ServerId")
            End If

            ' The five keys are stored as given, unlike the XML writer, which strips spaces and
            ' hyphens first.
            CsRegistre.SetValueInRegLicence("Key_1", DataItem.Key_1, RegistryValueKind.String)
            CsRegistre.SetValueInRegLicence("Key_2", DataItem.Key_2, RegistryValueKind.String)
            CsRegistre.SetValueInRegLicence("Key_3", DataItem.Key_3, RegistryValueKind.String)
            CsRegistre.SetValueInRegLicence("Key_4", DataItem.Key_4, RegistryValueKind.String)
            CsRegistre.SetValueInRegLicence("Key_5", DataItem.Key_5, RegistryValueKind.String)
            ' The expiry date is written only for the Unknow and Code_V code types. For other
            ' types any stored expiry is left as it was.
            Select Case DataItem.TypeCodeLicence
                Case TypeCodeLicence.Unknow
                    CsLicenceRegistre.SetEcheanceLicence(DataItem.DateEcheance)
                Case TypeCodeLicence.Code_V
                    CsLicenceRegistre.SetEcheanceLicence(DataItem.DateEcheance)
            End Select
            Select Case DataItem.TypeLicence
                Case TypeLicence.Code_V, TypeLicence.Code_E
                    CsRegistre.DeleteRegValue(RegRootKey.NW_LOCAL_MACHINE, "Licence\SELREVEL", "UserName")
            End Select
            ' Enum values are stored as DWord numbers, the same form the registry reader reads
            ' back.
            CsRegistre.SetValueInRegLicence("TypeCodeLicence", DataItem.TypeCodeLicence, RegistryValueKind.DWord)
            CsRegistre.SetValueInRegLicence("TypeLicence", DataItem.TypeLicence, RegistryValueKind.DWord)
            CsRegistre.SetValueInRegLicence("UserName", DataItem.UserName, RegistryValueKind.String)
            CsRegistre.SetValueInRegLicence("PassWord", DataItem.PassWord, RegistryValueKind.String)
            CsRegistre.SetValueInRegLicence("ServerName", DataItem.ServerName, RegistryValueKind.String)
            CsRegistre.SetValueInRegLicence("ServeurAuthent", BoolFormat.BooleanToInteger(DataItem.ServeurAuthent), RegistryValueKind.DWord)
            CsRegistre.SetValueInRegLicence("Authentification", DataItem.Authentification, RegistryValueKind.DWord)
            CsRegistre.SetValueInRegLicence("Port", DataItem.Port, RegistryValueKind.DWord)
            CsRegistre.SetValueInRegLicence("Security", DataItem.Security, RegistryValueKind.DWord)
            CsRegistre.SetValueInRegLicence("EmailRequestCode", DataItem.EmailRequestCode, RegistryValueKind.String)
            CsRegistre.SetValueInRegLicence("MailServerType", DataItem.MailServerType, RegistryValueKind.String)

            WriteDataToRegistre = True
        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors de la registration de la Licence !." & vbCrLf & ex.Message,
                "Licence", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Function

    ''' <summary>
    ''' Reads the request address from HKLM, falling back to DEF_EMAIL_EMAILREQUESTCODE both when
    ''' the value is missing and when it is stored empty, so the result is never empty.
    ''' </summary>
    Public Shared Function GetEmailRequestCode() As String

        GetEmailRequestCode = CsRegistre.GetRegSZ(RegRootKey.HKLM, "SOFTWARE\SELRILIN\Licence\SELREVEL", "EmailRequestCode", DEF_EMAIL_EMAILREQUESTCODE, True)
        If GetEmailRequestCode = String.Empty Then
            GetEmailRequestCode = DEF_EMAIL_EMAILREQUESTCODE
        End If

    End Function

    ''' <summary>
    ''' Reads the IdentNwAddress licence value through CsRegistre, with a fixed fallback string.
    ''' </summary>
    Public Shared Function GetRegPhysicalAddress(DefaultValue As String) As String

        Return CsRegistre.GetValueStrInRegLicence("IdentNwAddress", "BC5FF4EFBF02")

    End Function

    ''' <summary>
    ''' Removes all spaces and hyphens from Key, for example "AB12-CD34 EF56" becomes
    ''' "AB12CD34EF56". Trim also removes other leading or trailing whitespace such as tabs. A
    ''' Nothing Key throws.
    ''' </summary>
    Public Shared Function ConvertCode(Key As String) As String
        ConvertCode = Key.Replace(Chr(32), "").Trim.Replace("-", "").Trim
    End Function

    ''' <summary>
    ''' Splits a 12-character code with no spaces into three groups of four. After the first Insert
    ''' the string has 13 characters, so index 9 falls after the second group: "ABCDEFGHIJKL"
    ''' becomes "ABCD EFGH IJKL". Any other input is returned unchanged.
    ''' </summary>
    Public Shared Function ConvertCodeWithSpace(Key As String) As String
        ConvertCodeWithSpace = Key
        If Key.Length = 12 AndAlso Key.IndexOf(" "c) = -1 Then
            ConvertCodeWithSpace = Key.Insert(4, " ").Insert(9, " ")
        End If
    End Function

    ''' <summary>
    ''' Finds licence data by trying Licence.xml, then the registry, then the server, and stops at
    ''' the first source that gives an item. The ByRef TypeDataProvenance is set to the source used
    ''' and is left unchanged when nothing is found.
    ''' </summary>
    Public Shared Function GetLicenceDatas(ByRef TypeDataProvenance As TypeDataProvenance,
        Ident As String, TypeLicence As TypeLicence, WriteDataFromServer As Boolean, LookupOnlyRegistre As Boolean) As DataLicenceItem

        GetLicenceDatas = Nothing
        ' LookupOnlyRegistre skips the XML file, so the registry becomes the first source tried.
        If Not LookupOnlyRegistre Then
            GetLicenceDatas = GetDataFromXmlFile()
        End If

        If GetLicenceDatas Is Nothing Then
            GetLicenceDatas = GetDataFromRegistre()

            If GetLicenceDatas Is Nothing Then
                ' The server is contacted only after both local stores return Nothing and a ping
                ' succeeds, so a local record always wins over the server.
                If CheckForInternetConnection() Then
                    GetLicenceDatas = GetDataFromServeur(Ident)
                    If GetLicenceDatas IsNot Nothing Then
                        ' Saving the server result to both stores lets later calls find it locally
                        ' without a network round trip.
                        If WriteDataFromServer Then
                            WriteDataToRegistre(GetLicenceDatas)
                            WriteDatasToXmlFile(GetLicenceDatas)
                        End If
                        TypeDataProvenance = TypeDataProvenance.Serveur
                    End If
                Else
                    MessageBox.Show("Internet n'est pas disponible !.", "Connection Internet", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                TypeDataProvenance = TypeDataProvenance.Registre
            End If
        Else
            TypeDataProvenance = TypeDataProvenance.Local
        End If

    End Function

    ''' <summary>
    ''' Prints the name and description of each network adapter to the debug output. It reads no
    ''' state and returns nothing; unlike the other members it is an instance method.
    ''' </summary>
    Public Sub IsConnected()

        Dim nics As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()

        For Each Item As NetworkInterface In nics
            Debug.Print(Item.Name)
            Debug.Print(Item.Description)
        Next

    End Sub

    ''' <summary>
    ''' Returns True when a single ping succeeds and False otherwise. On False it also shows a
    ''' warning box, so callers do not need to report the missing connection themselves.
    ''' </summary>
    Public Shared Function CheckForInternetConnection() As Boolean
        Dim Res As Boolean = False

        Try
            Using Ping As Ping = New Ping()
                ' Success means only that this address answered within 3000 ms. Any exception
                ' counts as no connection. The ping blocks the calling thread for up to three
                ' seconds. The machine setting InternetCheckHost, where present, names the address.
                Dim Host As Object = Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\SELRILIN\Network", "InternetCheckHost", Nothing)
                ' If the machine value is missing, CStr of Nothing gives Nothing and the If
                ' operator falls back to the public address shown.
                If Ping.Send(If(CStr(Host), "8.8.8.8"), 3000).Status = IPStatus.Success Then

                    Res = True

                End If
            End Using
        Catch ex As Exception

        End Try

        If Not Res Then
            MessageBox.Show("Pas de connexion Internet active !." & vbCrLf &
                            "Ou absence totale de réseau !.", "Connection internet", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End If
        Return Res

    End Function

    ''' <summary>
    ''' Awaits FtpUtils.InitDatas on a new instance for Ident and discards the instance, so the
    ''' returned Task only signals completion.
    ''' </summary>
    Private Async Function GetDataFromServeurAsync(Ident As String) As Task

        Await New FtpUtils(Ident).InitDatas()

    End Function

End Class
End Namespace
