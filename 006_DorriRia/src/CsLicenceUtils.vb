Option Compare Text
Imports MelviBex
''' <summary>
''' Shared helpers that move licence data between DataLicenceItem and three stores: an XML file
''' under the all-users application data folder, the HKLM Licence\SELREVEL registry key, and the
''' remote record fetched by FtpConnect. Loaders return Nothing when their source has no data, and
''' GetLicenceDatas chains them in order of preference.
''' </summary>
Public Class CsLicenceUtils
  ''' <summary>
  ''' Fallback for EmailRequestCode, used by GetEmailRequestCode when the HKCU value is missing or
  ''' stored empty; every loader fills EmailRequestCode through that method.
  ''' </summary>
  Public Const DEF_EMAIL_EMAILREQUESTCODE As String = "code.request@licences.example"
  ''' <summary>
  ''' Builds an item from the remote record for Ident. ConnectAndImporteDatas fills IdentRow and
  ''' CurrentCodesRow; a Nothing IdentRow means no match, and the method then returns Nothing rather
  ''' than a partly filled item.
  ''' </summary>
  Public Shared Function GetDataFromServeur(ByVal Ident As String) As DataLicenceItem
    Dim FtpConnect As New MineNor.FtpConnect With {.Ident = Ident}
    FtpConnect.ConnectAndImporteDatas(False)

    Dim LicenceItem As DataLicenceItem = Nothing
    If Not FtpConnect.IdentRow Is Nothing Then
      LicenceItem = New DataLicenceItem(TypeDataProvenance.Serveur)
      LicenceItem.TypeProvenance = TypeDataProvenance.Serveur
      LicenceItem.Ident = Ident
      LicenceItem.IdentRow = FtpConnect.IdentRow
      LicenceItem.Entreprise = IdentFormat.NullText(FtpConnect.IdentRow.Entreprise, "-")
      LicenceItem.Nom = FtpConnect.IdentRow.Name
      LicenceItem.Prenom = FtpConnect.IdentRow.Prenom
      ' The remote row has no address, phone or mobile column, so these go through NullText with
      ' an empty string and the same "-" fallback the other loaders use.
      LicenceItem.Adresse = IdentFormat.NullText(String.Empty, "-")
      LicenceItem.CodePostal = IdentFormat.NullText(FtpConnect.IdentRow.NoPostal, "-")
      LicenceItem.Ville = IdentFormat.NullText(FtpConnect.IdentRow.Ville, "-")
      LicenceItem.NoTel = IdentFormat.NullText(String.Empty, "-")
      LicenceItem.NoMobile = IdentFormat.NullText(String.Empty, "-")
      LicenceItem.SendFrom = FtpConnect.IdentRow.Email
      LicenceItem.TypeLicence = FtpConnect.IdentRow.TypeLicence
      LicenceItem.TypeCodeLicence = FtpConnect.IdentRow.TypeCodeLicence
      LicenceItem.DateEcheance = FtpConnect.IdentRow.Echéance

      ' CurrentCodesRow is read without its own check, so the connection must set it whenever
      ' IdentRow is set, or these lines throw.
      LicenceItem.Key_1 = FtpConnect.CurrentCodesRow.Key_1
      LicenceItem.Key_2 = FtpConnect.CurrentCodesRow.Key_2
      LicenceItem.Key_3 = FtpConnect.CurrentCodesRow.Key_3
      LicenceItem.Key_4 = FtpConnect.CurrentCodesRow.Key_4
      LicenceItem.Key_5 = FtpConnect.CurrentCodesRow.Key_5
      ' NewKey_1 to NewKey_5 start empty in all three loaders; only Key_1 to Key_5 carry stored
      ' codes.
      LicenceItem.NewKey_1 = String.Empty
      LicenceItem.NewKey_2 = String.Empty
      LicenceItem.NewKey_3 = String.Empty
      LicenceItem.NewKey_4 = String.Empty
      LicenceItem.NewKey_5 = String.Empty
      LicenceItem.EmailRequestCode = GetEmailRequestCode()
    End If
    Return LicenceItem
  End Function
  ''' <summary>
  ''' Builds an item from the first row of the licence XML file, or returns Nothing if the file is
  ''' absent, empty or unreadable. Unlike the server path it also restores the mail-server settings
  ''' and records the file path, which WriteDatasToXmlFile then reuses.
  ''' </summary>
  Public Shared Function GetDataFromXmlFile() As DataLicenceItem
    Dim LicenceItem As DataLicenceItem = Nothing
    Dim LicenceRow As DsLicence.TblLicenceRow = GetXmlDatas()
    If Not LicenceRow Is Nothing Then
      LicenceItem = New DataLicenceItem(TypeDataProvenance.XmlFile)
      LicenceItem.TypeProvenance = TypeDataProvenance.XmlFile
      LicenceItem.Entreprise = IdentFormat.NullText(LicenceRow.Entreprise, "-")
      LicenceItem.Nom = LicenceRow.Nom
      LicenceItem.Prenom = LicenceRow.Prenom
      LicenceItem.Adresse = IdentFormat.NullText(LicenceRow.Adresse, "-")
      LicenceItem.CodePostal = IdentFormat.NullText(LicenceRow.NoPostal, "-")
      LicenceItem.Ville = IdentFormat.NullText(LicenceRow.Ville, "-")
      LicenceItem.NoTel = IdentFormat.NullText(LicenceRow.Tel, "-")
      LicenceItem.NoMobile = IdentFormat.NullText(LicenceRow.Fax, "-")
      LicenceItem.SendFrom = LicenceRow.Email
      LicenceItem.TypeLicence = LicenceRow.TypeLicence
      LicenceItem.TypeCodeLicence = LicenceRow.TypeCodeLicence
      LicenceItem.DateEcheance = LicenceRow.Echeance
      LicenceItem.Ident = LicenceRow.Ident
      LicenceItem.Key_1 = LicenceRow.Key_1
      LicenceItem.Key_2 = LicenceRow.Key_2
      LicenceItem.Key_3 = LicenceRow.Key_3
      LicenceItem.Key_4 = LicenceRow.Key_4
      LicenceItem.Key_5 = LicenceRow.Key_5
      LicenceItem.NewKey_1 = String.Empty
      LicenceItem.NewKey_2 = String.Empty
      LicenceItem.NewKey_3 = String.Empty
      LicenceItem.NewKey_4 = String.Empty
      LicenceItem.NewKey_5 = String.Empty

      LicenceItem.UserName = LicenceRow.UserName
      LicenceItem.PassWord = LicenceRow.Password
      LicenceItem.ServeurName = LicenceRow.ServeurName
      LicenceItem.ServeurAuthent = LicenceRow.ServeurAuthent
      LicenceItem.Authentification = LicenceRow.Authentification
      LicenceItem.Port = LicenceRow.Port
      LicenceItem.Security = LicenceRow.Security
      LicenceItem.EmailRequestCode = GetEmailRequestCode()
      ' Only this loader sets LicenceXmlFile; items from the registry or the server leave it
      ' unset, and WriteDatasToXmlFile fills it with the default path.
      LicenceItem.LicenceXmlFile = GetLicenceXmlFile()
    End If
    Return LicenceItem
  End Function
  ''' <summary>
  ''' Reads the row from the standard licence path; an empty path skips the read, and any exception
  ''' is shown in a dialog with Nothing returned, so callers need only a Nothing check.
  ''' </summary>
  Public Shared Function GetXmlDatas() As DsLicence.TblLicenceRow
    Dim LicenceRow As DsLicence.TblLicenceRow = Nothing

    Try
      Dim XmlFile As String = GetLicenceXmlFile()
      If XmlFile <> String.Empty Then
        LicenceRow = ReadXmlFile(XmlFile)
      End If
    Catch ex As System.Exception
      MessageBox.Show("Une erreur c'est produite lors de la lecture du Fichier Licence !." & vbCrLf & ex.Message, "Licence", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
    Return LicenceRow

  End Function
  ''' <summary>
  ''' Returns the first TblLicence row of the given file. A missing file yields Nothing silently;
  ''' read errors show a dialog and also yield Nothing. Rows after the first are ignored.
  ''' </summary>
  Public Shared Function ReadXmlFile(ByVal XmlFileName As String) As DsLicence.TblLicenceRow
    Dim LicenceRow As DsLicence.TblLicenceRow = Nothing
    Dim Ds As New DsLicence
    Try

      If System.IO.File.Exists(XmlFileName) Then

        ' ReadXml on the typed table loads the file against the DsLicence schema, so the row's
        ' typed properties can be read afterwards.
        Ds.Tables("TblLicence").ReadXml(XmlFileName)


        If Ds.TblLicence.Rows.Count > 0 Then
          LicenceRow = Ds.TblLicence.Rows(0)
        End If
      End If

    Catch ex As System.Exception
      MessageBox.Show("Une erreur c'est produite lors de la lecture du Fichier Licence !." & vbCrLf & ex.Message, "ReadXmlFile", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
    Return LicenceRow
  End Function
  Public Shared Function GetLicenceXmlFile() As String
    Dim LicenceXmlFile As String = String.Empty
    ' The folder sits under CommonApplicationData, so the file is shared by all users of the
    ' machine; CreateDirectory does nothing when the folder already exists.
    Dim Path As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "SELRILIN\SELREVEL")
    IO.Directory.CreateDirectory(Path)
    ' An empty result tells callers there is no usable file path; GetXmlDatas then skips the read.
    If IO.Directory.Exists(Path) Then
      LicenceXmlFile = IO.Path.Combine(Path, "SSAcLicence.xml")
    End If
    Return LicenceXmlFile
  End Function
  ''' <summary>
  ''' Saves the item as a one-row XML file. An empty LicenceXmlFile on the item is filled in place
  ''' with the default path, so the caller's object keeps that path afterwards.
  ''' </summary>
  Public Shared Function WriteDatasToXmlFile(ByVal DataItem As DataLicenceItem) As Boolean
    If DataItem.LicenceXmlFile = String.Empty Then
      DataItem.LicenceXmlFile = GetLicenceXmlFile()
    End If
    Try
      Dim LicenceDataTable As New DsLicence.TblLicenceDataTable
      Dim LicenceRow As DsLicence.TblLicenceRow = LicenceDataTable.NewRow
      With LicenceRow
        .Entreprise = DataItem.Entreprise
        .Nom = DataItem.Nom
        .Prenom = DataItem.Prenom
        .Adresse = DataItem.Adresse
        .NoPostal = DataItem.CodePostal
        .Ville = DataItem.Ville
        .Tel = DataItem.NoTel
        .Fax = DataItem.NoMobile
        .Email = DataItem.SendFrom
        ' The HKCU flag FormatWithSpace, true when absent, picks the Ident layout: spaced groups
        ' via ConvertCodeWithSpace or the compact form via ConvertCode.
        If CsRegistre.GetXRegBOOL(RegRootKey.HkeyCurrentUser, "Licence\SELREVEL", "FormatWithSpace", True) Then
          .Ident = ConvertCodeWithSpace(.Ident)
        Else
          .Ident = ConvertCode(.Ident)
        End If

        ' Keys are stored compact: ConvertCode strips spaces and dashes, so "ABCD-EFGH IJKL" is
        ' saved as "ABCDEFGHIJKL".
        .Key_1 = ConvertCode(DataItem.Key_1)
        .Key_2 = ConvertCode(DataItem.Key_2)
        .Key_3 = ConvertCode(DataItem.Key_3)
        .Key_4 = ConvertCode(DataItem.Key_4)
        .Key_5 = ConvertCode(DataItem.Key_5)
        .Echeance = DataItem.DateEcheance
        .TypeLicence = DataItem.TypeLicence
        .TypeCodeLicence = DataItem.TypeCodeLicence
        .EmailRequestCode = DataItem.EmailRequestCode
        .ServeurName = DataItem.ServeurName
        .Port = DataItem.Port
        .ServeurAuthent = DataItem.ServeurAuthent
        .Authentification = DataItem.Authentification
        .Security = DataItem.Security
        .UserName = DataItem.UserName
        .Password = DataItem.PassWord
      End With
      ' The row must be in the table before the write. The overload below writes LicenceRow.Table,
      ' and a row only created by NewRow is not among the table's rows, so the file would hold no
      ' licence.
      LicenceDataTable.Rows.Add(LicenceRow)


      WriteDatasToXmlFile(LicenceRow, DataItem.LicenceXmlFile)

    Catch ex As System.Exception
      MessageBox.Show("Une erreur c'est produite lors de la sauvegarde du Fichier Licence !." & vbCrLf & ex.Message, "WriteDatasToXmlFile", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
    Return Nothing
  End Function
  ''' <summary>
  ''' Writes the whole table that owns LicenceRow, replacing any existing file. A Nothing row writes
  ''' nothing, and an empty path falls back to GetLicenceXmlFile. Errors are shown in a dialog, not
  ''' thrown.
  ''' </summary>
  Public Shared Function WriteDatasToXmlFile(ByVal LicenceRow As DsLicence.TblLicenceRow, ByVal LicenceXmlFile As String) As Boolean
    Try
      If Not LicenceRow Is Nothing Then
        If LicenceXmlFile = String.Empty Then
          LicenceXmlFile = GetLicenceXmlFile()
        End If
        Dim LicenceDataTable As DsLicence.TblLicenceDataTable = LicenceRow.Table
        LicenceDataTable.WriteXml(LicenceXmlFile)
      End If


    Catch ex As System.Exception
      MessageBox.Show("Une erreur c'est produite lors de la sauvegarde du Fichier Licence !." & vbCrLf & ex.Message, "WriteDatasToXmlFile", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Function

  ''' <summary>
  ''' Builds an item from the HKLM Licence\SELREVEL values, or returns Nothing when the key is
  ''' absent. Missing contact values read as "-", missing email, keys and credentials as empty
  ''' strings, and missing numbers as 0. Type and expiry come from CsRegistre helpers.
  ''' </summary>
  Public Shared Function GetDataFromRegistre() As DataLicenceItem
    Dim LicenceItem As DataLicenceItem = Nothing
    ' Existe dans la base de registre ?
    If CsRegistre.ExistXKey(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL") Then
      LicenceItem = New DataLicenceItem(TypeDataProvenance.Registation)
      LicenceItem.TypeProvenance = TypeDataProvenance.Registation
      LicenceItem.Entreprise = CsRegistre.GetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Entreprise", "-")
      LicenceItem.Nom = CsRegistre.GetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Nom", "-")
      LicenceItem.Prenom = CsRegistre.GetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Prenom", "-")
      LicenceItem.Adresse = CsRegistre.GetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Adresse", "-")
      LicenceItem.CodePostal = CsRegistre.GetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Code Postal", "-")
      LicenceItem.Ville = CsRegistre.GetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Ville", "-")
      LicenceItem.NoTel = CsRegistre.GetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Tel", "-")
      LicenceItem.NoMobile = CsRegistre.GetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Mobile", "-")
      LicenceItem.SendFrom = CsRegistre.GetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Email", String.Empty)
      LicenceItem.TypeLicence = CsRegistre.GetTypeLicence
      LicenceItem.TypeCodeLicence = CsRegistre.GetTypeCodeLicence
      LicenceItem.DateEcheance = CsRegistre.GetEcheanceLicence()

      LicenceItem.Key_1 = CsRegistre.GetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Key_1", String.Empty)
      LicenceItem.Key_2 = CsRegistre.GetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Key_2", String.Empty)
      LicenceItem.Key_3 = CsRegistre.GetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Key_3", String.Empty)
      LicenceItem.Key_4 = CsRegistre.GetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Key_4", String.Empty)
      LicenceItem.Key_5 = CsRegistre.GetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Key_5", String.Empty)
      LicenceItem.NewKey_1 = String.Empty
      LicenceItem.NewKey_2 = String.Empty
      LicenceItem.NewKey_3 = String.Empty
      LicenceItem.NewKey_4 = String.Empty
      LicenceItem.NewKey_5 = String.Empty

      LicenceItem.UserName = CsRegistre.GetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "UserName", String.Empty)
      LicenceItem.PassWord = CsRegistre.GetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "PassWord", String.Empty)
      LicenceItem.ServeurName = CsRegistre.GetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "ServeurName", String.Empty)
      LicenceItem.ServeurAuthent = CsRegistre.GetXRegBOOL(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "ServeurAuthent", False)
      LicenceItem.Authentification = CsRegistre.GetXRegDWORD(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Authentification", 0)
      LicenceItem.Port = CsRegistre.GetXRegDWORD(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Port", 0)
      LicenceItem.Security = CsRegistre.GetXRegDWORD(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Security", 0)
      LicenceItem.MailServerType = CsRegistre.GetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "MailServerType", String.Empty)
      LicenceItem.EmailRequestCode = GetEmailRequestCode()
    End If
    Return LicenceItem
  End Function

  ''' <summary>
  ''' Writes the item into HKLM Licence\SELREVEL and returns True only when every step completes.
  ''' Any exception shows a dialog, and the function ends without reaching Return True, so the
  ''' result is False.
  ''' </summary>
  Public Shared Function WriteDataToRegistre(ByVal DataItem As DataLicenceItem) As Boolean
    Try
      CsRegistre.SetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Entreprise", DataItem.Entreprise)
      CsRegistre.SetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Nom", DataItem.Nom)
      CsRegistre.SetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Prenom", DataItem.Prenom)
      CsRegistre.SetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Adresse", DataItem.Adresse)
      CsRegistre.SetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Code Postal", DataItem.CodePostal)
      CsRegistre.SetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Ville", DataItem.Ville)
      CsRegistre.SetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Tel", DataItem.NoTel)
      CsRegistre.SetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Mobile", DataItem.NoMobile)
      CsRegistre.SetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Email", DataItem.SendFrom)
      CsRegistre.SetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Ident", DataItem.Ident)

      ' Si clef de registration ?
      If CsRegistre.ExistXKey(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL") Then
        ' supprimer les variables obsolettes
        If CsRegistre.ExistXValue(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Code_SELREVEL") Then
          ' The legacy Code_* values are removed as a group, keyed on the presence of
          ' Code_SELREVEL.
          CsRegistre.DeleteXValue(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Code_SELREVEL")
          CsRegistre.DeleteXValue(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Code_C")
          CsRegistre.DeleteXValue(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Code_V")
          CsRegistre.DeleteXValue(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Code_S")
          CsRegistre.DeleteXValue(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Code_E")
        End If
        ' ServeurAuthent is cleared here and written again with SetXRegBOOL further down, so after
        ' a completed call the stored value reflects the item.
        CsRegistre.DeleteXValue(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "ServeurAuthent")
        CsRegistre.DeleteXValue(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "TypeCode")
        CsRegistre.DeleteXValue(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "ServerId")
      End If

      ' sauve les codes de registration
      CsRegistre.SetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Key_1", DataItem.Key_1)
      CsRegistre.SetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Key_2", DataItem.Key_2)
      CsRegistre.SetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Key_3", DataItem.Key_3)
      CsRegistre.SetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Key_4", DataItem.Key_4)
      CsRegistre.SetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Key_5", DataItem.Key_5)

      ' sauve la date d'echeance
      Select Case DataItem.TypeCodeLicence
        ' Only Evaluation and Licence codes store an expiry; any other TypeCodeLicence value
        ' leaves the stored date as it was.
        Case TypeCodeLicence.Evaluation
          CsRegistre.SetEcheanceLicence(DataItem.DateEcheance)
        Case TypeCodeLicence.Licence
          CsRegistre.SetEcheanceLicence(DataItem.DateEcheance)
      End Select

      ' si la licence n'est pas de type réseau, supprimer le nom d'utilisateur
      Select Case DataItem.TypeLicence
        Case TypeLicence.SELREVEL, TypeLicence.SSAwLab
          CsRegistre.DeleteXValue(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "UserName")
        Case TypeLicence.MiniMum
      End Select

      ' sauve le type de licence
      CsRegistre.SetXRegDWORD(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "TypeCodeLicence", DataItem.TypeCodeLicence)
      CsRegistre.SetXRegDWORD(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "TypeLicence", DataItem.TypeLicence)

      ' sauve les variables optionels pour la mise-a-jour automatique
      CsRegistre.SetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "UserName", DataItem.UserName)
      CsRegistre.SetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "PassWord", DataItem.PassWord)
      CsRegistre.SetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "ServerName", DataItem.ServeurName)
      CsRegistre.SetXRegBOOL(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "ServeurAuthent", DataItem.ServeurAuthent)
      CsRegistre.SetXRegDWORD(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Authentification", DataItem.Authentification)
      CsRegistre.SetXRegDWORD(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Port", DataItem.Port)
      CsRegistre.SetXRegDWORD(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "Security", DataItem.Security)
      CsRegistre.SetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "EmailRequestCode", DataItem.EmailRequestCode)

      ' sauvergarder le type de Server
      CsRegistre.SetXRegSZ(RegRootKey.HkeyLocalMachine, "Licence\SELREVEL", "MailServerType", DataItem.MailServerType)

      Return True
    Catch ex As System.Exception
      MessageBox.Show("Une erreur c'est produite lors de la registration de la Licence !." & vbCrLf & ex.Message, "Licence", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Function
  ''' <summary>
  ''' Reads the address from HKCU with the constant as default. The extra check also replaces a
  ''' value that exists but is empty, so the result is never an empty string.
  ''' </summary>
  Public Shared Function GetEmailRequestCode() As String
    Dim Email As String = CsRegistre.GetRegSZ(RegRootKey.HkeyCurrentUser, "Licence\SELREVEL", "EmailRequestCode", DEF_EMAIL_EMAILREQUESTCODE, False)
    If Email = String.Empty Then Email = DEF_EMAIL_EMAILREQUESTCODE
    Return Email
  End Function
  ''' <summary>
  ''' Normalises a key by removing every space and dash and trimming other surrounding whitespace: "
  ''' AB-CD EF " gives "ABCDEF". A Nothing key throws.
  ''' </summary>
  Public Shared Function ConvertCode(ByVal Key As String) As String
    Return Key.Replace(" ", String.Empty).Trim.Replace("-", String.Empty).Trim
  End Function
  ''' <summary>
  ''' Splits a compact 12-character code into three groups of four. Any other length, or a code
  ''' already containing a space, comes back unchanged. For "ABCDEFGHIJKL" the first Insert gives
  ''' "ABCD EFGHIJKL", and position 9 then falls after "EFGH", giving "ABCD EFGH IJKL".
  ''' </summary>
  Public Shared Function ConvertCodeWithSpace(ByVal Key As String) As String
    Dim ReturnKey As String = Key
    If Key.Length = 12 AndAlso Key.IndexOf(" ") = -1 Then
      ReturnKey = Key.Insert(4, " ").Insert(9, " ")
    End If
    Return ReturnKey
  End Function

  ''' <summary>
  ''' Returns licence data from the first source that has it: the XML file, then the registry, then
  ''' the server. A server result is written to both local stores, so later calls stop at the XML
  ''' file. Returns Nothing when all sources fail.
  ''' </summary>
  Public Shared Function GetLicenceDatas() As DataLicenceItem
    Dim LicenceItem As DataLicenceItem

    'Cherch première dans le fichier de license
    LicenceItem = GetDataFromXmlFile()

    If LicenceItem Is Nothing Then
      'Cherch seconde dans le registre
      LicenceItem = GetDataFromRegistre()

      If LicenceItem Is Nothing Then
        'Cherch ensuite sur le server
        If CheckForInternetConnection() Then
          ' The server lookup needs the machine identifier, which is taken from
          ' CsLicenceManager.GetIdent.
          Dim LicenceManager = New CsLicenceManager(False, False)
          LicenceItem = GetDataFromServeur(LicenceManager.GetIdent(False, False))

          If Not LicenceItem Is Nothing Then
            ' The registry is written first, then the file; each write shows its own dialog on
            ' failure, and neither result is checked here.
            WriteDataToRegistre(LicenceItem)
            WriteDatasToXmlFile(LicenceItem)
          End If
        Else
          ' With no local data and no connection, the user is told, and Nothing is returned.
          MessageBox.Show("Internet n'est pas disponible !.", "Connection Internet", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
      End If
    End If
    Return LicenceItem
  End Function
  Public Shared Function IsConnected() As Boolean

    For Each nic As System.Net.NetworkInformation.NetworkInterface In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
      Console.WriteLine("Name: {0} - Type: {1}", nic.Name, nic.NetworkInterfaceType)
    Next

  End Function

  ''' <summary>
  ''' Treats the machine as online when a fixed public web address can be opened; any exception,
  ''' including timeouts and name-resolution failures, gives False. The call blocks until the
  ''' request completes or fails.
  ''' </summary>
  Public Shared Function CheckForInternetConnection() As Boolean
    Try
      Using Client = New System.Net.WebClient()
        Using stream = Client.OpenRead("http://www.google.com")
          Return (stream IsNot Nothing)
        End Using
      End Using
    Catch
    End Try

    Return False
  End Function

End Class
