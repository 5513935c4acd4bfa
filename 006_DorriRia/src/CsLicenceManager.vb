Option Compare Text

Imports MelviBex
Imports System.Windows.Forms
Imports Infragistics.Win
Imports System.Management
Imports Microsoft.Win32
Imports System.Net.NetworkInformation

''' <summary>
''' Builds a machine identifier from the C: volume serial number and an Ethernet MAC address. It
''' derives expected licence keys from that identifier and compares them with keys read from the
''' registry or from a PropLicenceItem. The result becomes a LicStatus, with a fallback to a trial
''' period counted from a stored first-run date. Because the file uses Option Compare Text, every
''' string "=" and "&lt;&gt;" here, including key comparisons and licence-name checks, ignores
''' letter case.
''' </summary>
Public Class CsLicenceManager

    Private m_NoMsgEvaluation As Boolean

    ''' <summary>
    ''' Lookup alphabet loaded from the Lic_AC resource. GetIdentKey and GetKey both turn a
    ''' character into an index here by subtracting 32 from its character code and adding their own
    ''' offsets, so it must be long enough for the largest index they produce or Substring throws.
    ''' </summary>
    Private m_InputString As String
    Private m_Ident As String
    ''' <summary>
    ''' Ident built by GetIdent with ReturnHoldIdent = True, from the first 12 characters of serial
    ''' plus MAC. It is kept apart from m_Ident so both forms can exist on one instance.
    ''' </summary>
    Private m_IdentHold As String
    Private m_FormatWithSpace As Boolean

    Private m_VolumeSerialNumber As String
    Private m_MacAddress As String

    ''' <summary>
    ''' When set through PropLicence, GetLicense takes the ident and entered keys from here and
    ''' skips the hardware and registry reads.
    ''' </summary>
    Private m_PropLicence As PropLicenceItem

    ''' <summary>
    ''' m_KeyColl_Gen holds the five generated keys and is rebuilt by each successful GetCodesKeys.
    ''' m_KeyColl holds the five entered keys and is rebuilt by each GetLicense. m_KeyCodeColl is
    ''' only returned by its property in this class.
    ''' </summary>
    Private m_KeyColl_Gen As New iKeyColl
    Private m_KeyColl As New iKeyColl
    Private m_KeyCodeColl As New iKeyColl

    ''' <summary>
    ''' Keys entered for this licence, taken from the HKEY_LOCAL_MACHINE registry values or from
    ''' PropLicence, and compared one by one against Gen_Key_1 to Gen_Key_5.
    ''' </summary>
    Private m_Key_1 As String
    Private m_Key_2 As String
    Private m_Key_3 As String
    Private m_Key_4 As String
    Private m_Key_5 As String

    ''' <summary>
    ''' Set by SetServerId. GetValidLicence requires only the first four to be True, so Key_5 never
    ''' changes the computed status.
    ''' </summary>
    Private m_Key_1_Valide As Boolean
    Private m_Key_2_Valide As Boolean
    Private m_Key_3_Valide As Boolean
    Private m_Key_4_Valide As Boolean
    Private m_Key_5_Valide As Boolean

    ''' <summary>
    ''' Keys computed by GetCodesKeys from m_Ident, the licence type and the expiry date parts.
    ''' Gen_Key_5 is set to an empty string in both of its branches.
    ''' </summary>
    Private Gen_Key_1 As String
    Private Gen_Key_2 As String
    Private Gen_Key_3 As String
    Private Gen_Key_4 As String
    Private Gen_Key_5 As String

    Private m_LicName As String = String.Empty
    Private m_LicStatus As LicStatus
    Private m_DateFirst As Date
    Private m_DateStart As Date
    Private m_DateEcheance As Date
    Private m_DayEcheance As Integer
    Private m_DayEvaluation As Integer
    Private m_EndOfEcheanceDays As Integer
    Private m_MonthEcheance As Integer
    Private m_YearEcheance As Integer
    Private m_TypeCodeLicence As TypeCodeLicence
    Private m_TypeLicence As TypeLicence

    Private m_LicenceTest As Boolean
    Private m_ShowEvalVersionMsg As Boolean

    Private MgMsg As String
    Private MgTitle As String
    ''' <summary>
    ''' Shared by GetProcessorId, GetMACAddress, GetNetworkMACAddress, GetVolumeSerial and
    ''' GetMotherBoardID. The first failure among them shows a message box and clears this flag, so
    ''' later failures on the same instance stay silent. GetInfos and GetIdentKey show their boxes
    ''' regardless of it.
    ''' </summary>
    Private ShowErrorIdent As Boolean = True

    ''' <summary>
    ''' Trial length in days. GetEndOfTrialDays returns this value minus the whole days elapsed
    ''' since the stored first-run date.
    ''' </summary>
    Public Const LIC_VALIDATE_DAY As Integer = 30

    Public Event MessageEvent(sender As Object, e As LicenceMessageEventArgs)

    '-----------------------------------------------------------------------------------------------------------------
    'Récupère les chaine numerique pour le calcul de la clé a saisir 
    '-----------------------------------------------------------------------------------------------------------------
    Public Sub New(DetectLicence As Boolean, NoMsgEvaluation As Boolean)

        ' Detection only reports progress and sets m_LicStatus to None when
        ' CsLicenceUtils.GetLicenceDatas returns Nothing. Otherwise the status keeps its default
        ' until GetValidLicence computes it.
        If DetectLicence Then

            RaiseEvent MessageEvent(Me, New LicenceMessageEventArgs("Recherche une licence..."))

            If CsLicenceUtils.GetLicenceDatas() Is Nothing Then

                m_LicStatus = LicStatus.None
                RaiseEvent MessageEvent(Me, New LicenceMessageEventArgs("Aucune licence détectée !."))

            Else

                RaiseEvent MessageEvent(Me, New LicenceMessageEventArgs("licence détectée !."))

            End If

        End If

        ' Registry-backed defaults are loaded once here. SetPropLicence and the argument form of
        ' GetCodesKeys may later overwrite the licence type, code type and expiry.
        m_InputString = My.Resources.Lic_AC
        m_LicName = CsRegistre.GetXRegSZ(RegRootKey.HKEY_LOCAL_MACHINE, "Licence\SELREVEL", "LicName", String.Empty)
        m_TypeCodeLicence = MelviBex.CsRegistre.GetTypeCodeLicence()
        m_TypeLicence = MelviBex.CsRegistre.GetTypeLicence()
        m_DateEcheance = MelviBex.CsRegistre.GetEcheanceLicence()
        ' Derived from the expiry that GetEndOfEcheanceDays reads again from the registry, not
        ' from m_DateEcheance. Later changes made through DateEcheance do not update it.
        m_EndOfEcheanceDays = GetEndOfEcheanceDays()

        ' Defaults to True when the value is absent, which gives the spaced "xxxx xxxx xxxx" ident
        ' layout. GetCodesKeys rereads this flag from HKEY_CURRENT_USER before it computes an
        ' ident.
        m_FormatWithSpace = CsRegistre.GetXRegBOOL(RegRootKey.HKEY_LOCAL_MACHINE, "Licence\SELREVEL", "FormatWithSpace", True)

        m_NoMsgEvaluation = NoMsgEvaluation

    End Sub

    '-----------------------------------------------------------------------------------------------------------------
    'Récupère les chaine numerique pour le calcul de la clé a saisir 
    '-----------------------------------------------------------------------------------------------------------------
    Public ReadOnly Property Ident() As String
        Get
            Return m_Ident
        End Get
    End Property

    Public ReadOnly Property IdentHold() As String
        Get
            Return m_IdentHold
        End Get
    End Property

    '-----------------------------------------------------------------------------------------------------------------
    'Récupèrela Collection de Codes
    '-----------------------------------------------------------------------------------------------------------------
    Public ReadOnly Property KeyColl_Gen() As iKeyColl
        Get
            Return m_KeyColl_Gen
        End Get
    End Property

    '-----------------------------------------------------------------------------------------------------------------
    'Récupèrela Collection de Codes
    '-----------------------------------------------------------------------------------------------------------------
    Public ReadOnly Property KeyColl() As iKeyColl
        Get
            Return m_KeyColl
        End Get
    End Property

    '-----------------------------------------------------------------------------------------------------------------
    'Récupèrela Collection de Codes
    '-----------------------------------------------------------------------------------------------------------------
    Public ReadOnly Property KeyCodeColl() As iKeyColl
        Get
            Return m_KeyCodeColl
        End Get
    End Property

    '-----------------------------------------------------------------------------------------------------------------
    'Récupère les Clés générics
    '-----------------------------------------------------------------------------------------------------------------
    Public ReadOnly Property Key_1_Code() As String
        Get
            Return Gen_Key_1
        End Get
    End Property
    Public ReadOnly Property Key_2_Code() As String
        Get
            Return Gen_Key_2
        End Get
    End Property
    Public ReadOnly Property Key_3_Code() As String
        Get
            Return Gen_Key_3
        End Get
    End Property
    Public ReadOnly Property Key_4_Code() As String
        Get
            Return Gen_Key_4
        End Get
    End Property
    Public ReadOnly Property Key_5_Code() As String
        Get
            Return Gen_Key_5
        End Get
    End Property

    Public ReadOnly Property Key_1() As String
        Get
            Return m_Key_1
        End Get
    End Property
    Public ReadOnly Property Key_2() As String
        Get
            Return m_Key_2
        End Get
    End Property
    Public ReadOnly Property Key_3() As String
        Get
            Return m_Key_3
        End Get
    End Property
    Public ReadOnly Property Key_4() As String
        Get
            Return m_Key_4
        End Get
    End Property
    Public ReadOnly Property Key_5() As String
        Get
            Return m_Key_5
        End Get
    End Property
    '-----------------------------------------------------------------------------------------------------------------
    'Récupère les Clés valide
    '-----------------------------------------------------------------------------------------------------------------
    Public ReadOnly Property Key_1_Valide() As Boolean
        Get
            Return m_Key_1_Valide
        End Get
    End Property
    Public ReadOnly Property Key_2_Valide() As Boolean
        Get
            Return m_Key_2_Valide
        End Get
    End Property
    Public ReadOnly Property Key_3_Valide() As Boolean
        Get
            Return m_Key_3_Valide
        End Get
    End Property
    Public ReadOnly Property Key_4_Valide() As Boolean
        Get
            Return m_Key_4_Valide
        End Get
    End Property
    Public ReadOnly Property Key_5_Valide() As Boolean
        Get
            Return m_Key_5_Valide
        End Get
    End Property

    '-----------------------------------------------------------------------------------------------------------------
    'Lecture de la date de premier lancement
    '-----------------------------------------------------------------------------------------------------------------
    Public ReadOnly Property DateFirst() As Date
        Get

            ' Filled only by GetEndOfTrialDays when it finds a stored first-run date. Before that
            ' call this property returns Date's default value.
            Dim dt As Date = m_DateFirst
            Return dt

        End Get
    End Property

    '-----------------------------------------------------------------------------------------------------------------
    'Lecture du nom de la licence
    '-----------------------------------------------------------------------------------------------------------------
    Public ReadOnly Property LicName() As String
        Get
            Return m_LicName
        End Get
    End Property

    '-----------------------------------------------------------------------------------------------------------------
    'Lecture du TypeCodeLicence
    '-----------------------------------------------------------------------------------------------------------------
    Public Property TypeCode_Licence() As TypeCodeLicence
        Get
            Return m_TypeCodeLicence
        End Get
        Set(Typelicence As TypeCodeLicence)
            m_TypeCodeLicence = Typelicence
        End Set
    End Property

    '-----------------------------------------------------------------------------------------------------------------
    'Lecture du TypeLicence
    '-----------------------------------------------------------------------------------------------------------------
    Public Property Type_Licence() As TypeLicence
        Get
            Return m_TypeLicence
        End Get
        Set(Typelicence As TypeLicence)
            m_TypeLicence = Typelicence
        End Set
    End Property

    '-----------------------------------------------------------------------------------------------------------------
    'Lecture et ecriture de la date d'échéance
    '-----------------------------------------------------------------------------------------------------------------
    Public Property DateEcheance() As Date
        Get
            Return m_DateEcheance
        End Get
        Set(DateEcheance As Date)
            m_DateEcheance = DateEcheance
        End Set
    End Property

    '-----------------------------------------------------------------------------------------------------------------
    'Lecture du Status de la licence 
    '-----------------------------------------------------------------------------------------------------------------
    Public ReadOnly Property LicenceStatus() As LicStatus
        Get
            Return m_LicStatus
        End Get
    End Property

    '-----------------------------------------------------------------------------------------------------------------
    'Lecture et ecriture de l'objet de Licance
    '-----------------------------------------------------------------------------------------------------------------
    Public Property PropLicence() As PropLicenceItem
        Get
            Return m_PropLicence
        End Get
        Set(PropLicence As PropLicenceItem)
            ' The setter goes through SetPropLicence, so ident, keys, licence types, expiry and
            ' test flag are taken over together. GetLicense then sees a non-Nothing m_PropLicence
            ' and uses these values.
            SetPropLicence(PropLicence)
        End Set
    End Property

    '-----------------------------------------------------------------------------------------------------------------
    'Lecture du du nombre de jour d'evaluation
    '-----------------------------------------------------------------------------------------------------------------
    Public ReadOnly Property DayEvaluation() As Integer
        Get
            Return m_DayEvaluation
        End Get
    End Property

    '-----------------------------------------------------------------------------------------------------------------
    'Ecriture de l'indicateur de forme de l'identifant machine sous forme de bloc avec espace au 4,9,14...
    '-----------------------------------------------------------------------------------------------------------------
    Public Property FormatWithSpace() As Boolean
        Get
            Return m_FormatWithSpace
        End Get
        Set(FormatWithSpace As Boolean)
            m_FormatWithSpace = FormatWithSpace
        End Set
    End Property

    '-----------------------------------------------------------------------------------------------------------------
    'Lecture et ecriture de l'indicateur d'absence de message d'evaluation
    '-----------------------------------------------------------------------------------------------------------------
    Public Property NoMsgEvaluation() As Boolean
        Get
            Return m_NoMsgEvaluation
        End Get
        Set(NoMsgEvaluation As Boolean)
            m_NoMsgEvaluation = NoMsgEvaluation
        End Set
    End Property

    '-----------------------------------------------------------------------------------------------------------------
    'Ecriture et Lecture du nombre de jour de time out si on est en abonnement 
    '-----------------------------------------------------------------------------------------------------------------
    Public Property EndOfEcheanceDays() As Integer
        Get
            Return m_EndOfEcheanceDays
        End Get
        Set(EndOfEcheanceDays As Integer)
            m_EndOfEcheanceDays = EndOfEcheanceDays
        End Set
    End Property


    '-----------------------------------------------------------------------------------------------------------------
    'Chargement des données de la licence depuis l'objet de licence
    '-----------------------------------------------------------------------------------------------------------------
    Private Sub SetPropLicence(PropLicence As PropLicenceItem)

        Console.WriteLine("SetPropLicence (PropLicence)...")

        ' The values are copied into fields at this moment. Later changes to the PropLicenceItem's
        ' properties reach this manager only when the property is set again.
        m_PropLicence = PropLicence

        With m_PropLicence
            m_Ident = .Ident
            m_Key_1 = .Key_1
            m_Key_2 = .Key_2
            m_Key_3 = .Key_3
            m_Key_4 = .Key_4
            m_Key_5 = .Key_5
            m_TypeLicence = .TypeLicence
            m_TypeCodeLicence = .TypeCodeLicence
            m_DateEcheance = .Echeance
            m_LicenceTest = .LicenceTest
        End With

    End Sub

    '-----------------------------------------------------------------------------------------------------------------
    'Calcul de la Machine Id de la licence
    '-----------------------------------------------------------------------------------------------------------------
    Public Function GetLicense() As Integer

        Console.WriteLine("GetLicense (UpdateIdent)...")

        Dim Hresult As Integer = 0

        ' Without a PropLicence, the ident is computed from this machine's hardware in the current
        ' m_FormatWithSpace layout, and the entered keys are read from HKEY_LOCAL_MACHINE.
        If m_PropLicence Is Nothing Then

            m_Ident = GetIdent(False, m_FormatWithSpace)

            GetKeysRegValues()

        End If

        ' Rebuilt on each call so the collection lists the current m_Key_1 to m_Key_5 in order,
        ' with indexes 1 to 5.
        With m_KeyColl

            .Clear()
            .Add(New iKeyItem(m_Key_1, 1))
            .Add(New iKeyItem(m_Key_2, 2))
            .Add(New iKeyItem(m_Key_3, 3))
            .Add(New iKeyItem(m_Key_4, 4))
            .Add(New iKeyItem(m_Key_5, 5))

        End With

        ' An empty ident, for example when the hardware reads failed with no fallback, skips
        ' validation. The validity flags then keep their earlier values, False on a new instance,
        ' and GetValidLicence goes to the trial branch. The value returned is 0 on every path
        ' shown.
        If m_Ident <> String.Empty Then
            Hresult = SetServerId()
        End If

        Return Hresult

    End Function

    '-----------------------------------------------------------------------------------------------------------------
    'Validation des Clés de la licence
    '-----------------------------------------------------------------------------------------------------------------
    Public Function SetServerId() As Integer

        Console.WriteLine("SetServerId...")

        Dim Hresult As Integer = 0

        ' Flags are updated only when key generation succeeded. If GetCodesKeys returns False,
        ' they keep whatever the previous call left.
        If GetCodesKeys() Then

            ' Under Option Compare Text these comparisons ignore case, so an entered "abcd"
            ' matches a generated "ABCD". GetCodesKeys clears m_Key_5 and leaves Gen_Key_5 empty,
            ' so Key_5_Valide ends True after a successful generation.
            m_Key_1_Valide = (Gen_Key_1 = m_Key_1)
            m_Key_2_Valide = (Gen_Key_2 = m_Key_2)
            m_Key_3_Valide = (Gen_Key_3 = m_Key_3)
            m_Key_4_Valide = (Gen_Key_4 = m_Key_4)
            m_Key_5_Valide = (Gen_Key_5 = m_Key_5)

        End If

        Return Hresult

    End Function

    '-----------------------------------------------------------------------------------------------------------------
    'Récupère les info de VolumeSerialNumber et MAC 
    '-----------------------------------------------------------------------------------------------------------------
    Private Function GetInfos() As Boolean
        Try

            ' Reads the C: logical disk through WMI. A failure here or in the CStr conversion
            ' shows an error box and returns False, leaving m_VolumeSerialNumber and m_MacAddress
            ' as they were before the call.
            Dim mo As ManagementObject = New ManagementObject("Win32_logicaldisk.deviceid='c:'")

            mo.Get()
            m_VolumeSerialNumber = CStr(mo("VolumeSerialNumber"))
            m_MacAddress = GetNetworkMACAddress()

            Return True

        Catch ex As Exception

            MgMsg = "Une erreur c'est produite lors de l'extraction des Informations de cet ordinateur !."
            MgTitle = "GetInfos"
            MessageBox.Show(MgMsg & ControlChars.CrLf & ex.Message, MgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        Return False

    End Function

    '-----------------------------------------------------------------------------------------------------------------
    'Récupère le CPU Id  
    '-----------------------------------------------------------------------------------------------------------------
    Friend Function GetProcessorId() As String

        Dim Id As String = String.Empty

        Try
            Dim query As SelectQuery = New SelectQuery("Win32_processor")
            Dim search As ManagementObjectSearcher = New ManagementObjectSearcher(query)
            Dim info As ManagementObject

            ' With several processor instances, the ID of the last one enumerated wins. The result
            ' stays empty when the query throws.
            For Each info In search.Get()
                Id = info("processorId").ToString
            Next

        Catch ex As Exception

            MgMsg = "Une erreur c'est produite lors de l'extraction des Informations de cet ordinateur !."
            MgTitle = "GetProcessorId"
            If ShowErrorIdent Then MessageBox.Show(MgMsg, MgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ShowErrorIdent = False

        End Try

        Return Id

    End Function

    '-----------------------------------------------------------------------------------------------------------------
    'Récupère l'adresse MAC par WMI
    '-----------------------------------------------------------------------------------------------------------------
    Friend Function GetMACAddress() As String

        Dim MACAddress As String = String.Empty

        Try

            Dim mc As New ManagementClass("Win32_NetworkAdapterConfiguration")
            Dim moc As ManagementObjectCollection = mc.GetInstances()
            Dim IsEnabled As Boolean

            ' Every adapter whose MacAddress is non-null overwrites the result, so the last one
            ' enumerated wins. Colons are removed, so six colon-separated pairs become 12
            ' characters.
            For Each mo As ManagementObject In moc

                IsEnabled = CBool(mo.Item("IPEnabled"))

                Dim mac As Object = mo.Item("MacAddress")

                If mac IsNot Nothing Then
                    MACAddress = mac.ToString.Replace(":", String.Empty)
                End If

                mo.Dispose()

            Next

        Catch ex As Exception

            MgMsg = "Une erreur c'est produite lors de l'extraction des Informations de cet ordinateur !."
            MgTitle = "GetMACAddress"
            If ShowErrorIdent Then MessageBox.Show(MgMsg, MgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ShowErrorIdent = False

        End Try

        Return MACAddress

    End Function

    '-----------------------------------------------------------------------------------------------------------------
    'Récupère l'adresse MAC de la dernière carte Ethernet (hors Bluetooth)
    '-----------------------------------------------------------------------------------------------------------------
    Friend Function GetNetworkMACAddress() As String

        Dim MACAddress As String = String.Empty

        Try

            Dim bAvailable As Boolean = NetworkInterface.GetIsNetworkAvailable()
            Dim nic As NetworkInterface
            Dim nics() As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces()

            ' The last matching interface in enumeration order wins, so adding or reordering
            ' adapters can change the MAC and therefore the ident. PhysicalAddress.ToString gives
            ' hex digits without separators.
            For Each nic In nics

                ' The name test uses String.Contains, which is ordinal and case-sensitive and is
                ' not affected by Option Compare Text. A name holding "bluetooth" in lower case is
                ' therefore not excluded.
                If nic.NetworkInterfaceType = NetworkInterfaceType.Ethernet AndAlso Not nic.Name.Contains("Bluetooth") Then

                    MACAddress = nic.GetPhysicalAddress.ToString()

                End If

            Next

        Catch ex As Exception

            MgMsg = "Une erreur c'est produite lors de l'extraction des Informations de cet ordinateur !."
            MgTitle = "GetMACAddress"
            If ShowErrorIdent Then MessageBox.Show(MgMsg, MgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ShowErrorIdent = False

        End Try

        Return MACAddress

    End Function

    '-----------------------------------------------------------------------------------------------------------------
    'Récupère le numéro de série du volume
    '-----------------------------------------------------------------------------------------------------------------
    Friend Function GetVolumeSerial(Optional strDriveLetter As String = "C") As String

        Dim Volume = String.Empty

        Try

            ' Builds a WMI path of the form win32_logicaldisk.deviceid="C:". With the default
            ' letter it targets the same disk that GetInfos reads.
            Dim disk As ManagementObject = New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", strDriveLetter))

            disk.Get()

            Volume = disk("VolumeSerialNumber").ToString()

        Catch ex As Exception

            MgMsg = "Une erreur c'est produite lors de l'extraction des Informations de cet ordinateur !."
            MgTitle = "GetVolumeSerial"
            If ShowErrorIdent Then MessageBox.Show(MgMsg, MgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ShowErrorIdent = False

        End Try

        Return Volume

    End Function
    '-----------------------------------------------------------------------------------------------------------------
    'Récupère le numéro de série de la carte mère
    '-----------------------------------------------------------------------------------------------------------------
    Friend Function GetMotherBoardID() As String

        Dim ID = String.Empty

        Try
            Dim query As SelectQuery = New SelectQuery("Win32_BaseBoard")
            Dim search As ManagementObjectSearcher = New ManagementObjectSearcher(query)
            Dim info As ManagementObject


            ' The last baseboard instance wins. A Nothing SerialNumber makes ToString throw, which
            ' the Catch turns into an empty result.
            For Each info In search.Get()
                ID = info("SerialNumber").ToString()
            Next

        Catch ex As Exception

            MgMsg = "Une erreur c'est produite lors de l'extraction des Informations de cet ordinateur !."
            MgTitle = "GetMotherBoardID"
            If ShowErrorIdent Then MessageBox.Show(MgMsg, MgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ShowErrorIdent = False

        End Try

        Return ID

    End Function

    '-----------------------------------------------------------------------------------------------------------------
    'Calcul de la Machine Id de la licence
    '-----------------------------------------------------------------------------------------------------------------
    Public Function GetIdent(ReturnHoldIdent As Boolean, FormatWithSpace As Boolean) As String

        Console.WriteLine("GetIdent (ReturnHoldIdent)...")
        GetIdent = String.Empty

        ' On success the ident is built from the serial and MAC that GetInfos has just read.
        If GetInfos() Then

            GetIdent = GetIdentKey(ReturnHoldIdent, FormatWithSpace) 'Empreinte

        ElseIf m_MacAddress = String.Empty AndAlso m_VolumeSerialNumber <> String.Empty Then

            ' Reached only when GetInfos failed while a volume serial is still held from an
            ' earlier read and no MAC is held. A fixed MAC substitute lets the ident still be
            ' built.
            m_MacAddress = "BC5FF4EFBF02"
            GetIdent = GetIdentKey(ReturnHoldIdent, FormatWithSpace) 'Empreinte

        End If

        ' The result goes to m_IdentHold or m_Ident depending on the form requested. When both
        ' branches above are skipped, an empty string is stored, which makes GetLicense skip
        ' validation. This method has no Try, so exceptions from GetIdentKey reach the caller.
        If ReturnHoldIdent Then
            m_IdentHold = GetIdent
        Else
            m_Ident = GetIdent
        End If

    End Function

    '-----------------------------------------------------------------------------------------------------------------
    'Calcul de la Machine Id de la licence
    '-----------------------------------------------------------------------------------------------------------------
    Private Function GetIdentKey(ReturnHoldIdent As Boolean, FormatWithSpace As Boolean) As String

        Dim Result As String = String.Empty

        Dim VolumeSerial As String
        Dim MacAd As String
        Dim Ident As String

        ' Substitutes the same fixed MAC used in GetIdent. The error box here is shown every time
        ' and is not gated by ShowErrorIdent.
        If m_MacAddress = String.Empty Then

            m_MacAddress = "BC5FF4EFBF02"

            MgMsg = "Une erreur c'est produite lors de l'extraction des Informations de cet ordinateur !."
            MgTitle = "MacAddress"
            MessageBox.Show(MgMsg, MgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

        Ident = String.Empty

        ' Hold form: the first 12 characters of serial followed by MAC; Substring throws if the
        ' combination is shorter than 12. Current form: the last 4 serial characters plus the last
        ' 8 MAC characters. For example, a serial ending in 3C4D and a MAC ending in 22334455 give
        ' 3C4D22334455.
        If ReturnHoldIdent Then
            Ident = (m_VolumeSerialNumber & m_MacAddress).Substring(0, 12)

        Else

            ' A Nothing or shorter-than-4 serial, or a MAC shorter than 8 characters, makes this
            ' line throw.
            VolumeSerial = m_VolumeSerialNumber.Substring(m_VolumeSerialNumber.Length - 4, 4)
            MacAd = m_MacAddress.Substring(m_MacAddress.Length - 8, 8)
            Ident = VolumeSerial & MacAd

        End If

        Dim i As Integer
        Dim j As Integer
        Dim Pas As Integer

        If Ident.Length > 0 Then

            Pas = 4

            For i = 0 To Ident.Length - 1

                ' Each character maps to m_InputString at its code minus 32, so a space maps to
                ' index 0, '0' to 16 and 'A' to 33. Characters below code 32 give a negative index
                ' and Substring throws.
                j = Convert.ToInt16(Convert.ToChar(Ident.Substring(i, 1))) - 32

                ' Pas marks the length at which a separator is due. With spacing, a space is added
                ' at lengths 4 and 9 as Pas moves 4, 9, 14, so 12 characters become "xxxx xxxx
                ' xxxx", 14 characters long. Without spacing, Pas just advances by 4 and nothing
                ' is inserted, giving 12 contiguous characters.
                If Result.Length = Pas Then

                    If FormatWithSpace Then
                        Result &= " "
                        Pas += 5
                    Else
                        Pas += 4
                    End If

                End If

                ' The ident already holds mapped characters, so GetKey maps these characters a
                ' second time with its own offsets.
                Result &= m_InputString.Substring(j, 1)

            Next


        End If


        Return Result

    End Function

    '-----------------------------------------------------------------------------------------------------------------
    'Contrôle de la validité de la licence avec message
    '-----------------------------------------------------------------------------------------------------------------
    Public Function IsValidLicence() As Boolean

        Console.WriteLine("IsValidLicence (LicMessage, LicModule)...")

        ' Valid and Essais are both accepted. None, Expired and Invalid each show a box and return
        ' False, and any other status returns False without a message.
        Select Case GetValidLicence()

            Case LicStatus.None
                MessageBox.Show("Aucune licence détectée !.", "Licence", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Case LicStatus.Valid, LicStatus.Essais
                Return True

            Case LicStatus.Expired
                MessageBox.Show("Licence expirée !.", "Licence", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Case LicStatus.Invalid
                MessageBox.Show("Licence invalide !.", "Licence", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Select

        Return False

    End Function

    '-----------------------------------------------------------------------------------------------------------------
    'Calcul du Status de la licence 
    '-----------------------------------------------------------------------------------------------------------------
    Public Function GetValidLicence() As LicStatus

        Console.WriteLine("GetValidLicence (LicMessage, LicModule)...")

        ' Each call recomputes through GetLicense, so hardware and registry are read again
        ' whenever no PropLicence is set.
        GetLicense()

        Dim KeysCheck As Boolean

        ' The licence names "SIG" and "SELVITRA", in any case under Option Compare Text, skip the
        ' key comparison and count as keys passed. They are still subject to the subscription
        ' expiry check below.
        If (m_LicName = "SIG") Or (m_LicName = "SELVITRA") Then

            KeysCheck = True

        Else

            ' Key_5 is excluded. The non-short-circuit And evaluates all four flags, and all four
            ' must be True.
            KeysCheck = m_Key_1_Valide And m_Key_2_Valide And m_Key_3_Valide And m_Key_4_Valide

        End If

        If KeysCheck Then

            If KeysCheck Then m_LicStatus = LicStatus.Valid

            ' Only subscription licences expire, and an expired licence does not fall back to
            ' trial days. The comparison uses the current date and time, so an expiry stored
            ' without a time part already counts as past during its own day.
            If m_TypeCodeLicence = TypeCodeLicence.licAbonnement AndAlso m_DateEcheance < DateTime.Now Then

                m_LicStatus = LicStatus.Expired
                KeysCheck = False

            End If


        Else
            ' When the keys fail, the remaining trial days decide the result: more than 0 gives
            ' Essais, 0 gives Invalid. This call also fills m_DateFirst.
            m_DayEvaluation = GetEndOfTrialDays()

            If m_DayEvaluation > 0 Then

                m_LicStatus = LicStatus.Essais

            Else

                m_LicStatus = LicStatus.Invalid

            End If


        End If

        Return m_LicStatus

    End Function

    '-----------------------------------------------------------------------------------------------------------------
    'Calcul des Clés de la licence
    '-----------------------------------------------------------------------------------------------------------------
    Public Function GetCodesKeys(Ident As String, TypeCodeLicence As TypeCodeLicence, TypeLicence As TypeLicence, dEcheance As Date) As Boolean

        Console.WriteLine("GetIdentKeys (Ident, TypeCodeLicence, TypeLicence)...")

        ' Sets the ident and licence terms from the arguments before generating. With a non-empty
        ' Ident argument, no hardware is read and the keys are produced for that ident.
        m_Ident = Ident
        m_TypeCodeLicence = TypeCodeLicence
        m_TypeLicence = TypeLicence
        m_DateEcheance = dEcheance

        Return GetCodesKeys()

    End Function

    '-----------------------------------------------------------------------------------------------------------------
    'Calcul des Clés de la licence
    '-----------------------------------------------------------------------------------------------------------------
    Public Function GetCodesKeys() As Boolean

        Console.WriteLine("GetCodesKeys ...")

        Dim Result As Boolean
        Dim bOK As Boolean = True

        m_DayEcheance = 0
        m_MonthEcheance = 0
        m_YearEcheance = 0

        Try

            ' Reread from HKEY_CURRENT_USER on each call with default True, and written into
            ' m_FormatWithSpace through the property. It only matters when m_Ident is empty and is
            ' recomputed below, since GetKey strips spaces anyway.
            FormatWithSpace = CsRegistre.GetXRegBOOL(RegRootKey.HKEY_CURRENT_USER, "Licence\SELREVEL", "FormatWithSpace", True)

            If m_Ident = String.Empty Then
                m_Ident = GetIdent(False, FormatWithSpace)
            End If

            Select Case m_TypeCodeLicence

                ' For the trial code type the day, month and year offsets stay 0, so keys 2 to 4
                ' differ from key 1 only through their CodeId.
                Case TypeCodeLicence.licEssais

                Case TypeCodeLicence.licAbonnement

                    ' For subscriptions, the expiry splits into day, month and year-minus-2000
                    ' offsets, so a year of 2031 gives offset 31 and years before 2000 give
                    ' negative offsets.
                    If CsDateConverter.DateValide(m_DateEcheance, False) Then

                        m_DayEcheance = m_DateEcheance.Day
                        m_MonthEcheance = m_DateEcheance.Month
                        m_YearEcheance = m_DateEcheance.Year - 2000

                    Else

                        ' An invalid expiry downgrades the type to licBase, shows an error and
                        ' blanks every generated key, so no non-empty entered key can match.
                        m_TypeLicence = TypeLicence.licBase
                        bOK = False
                        MessageBox.Show("Date d'échéance invalide !.", "Date d'échéance", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End If

            End Select

            If bOK Then

                ' CodeIds 32, 64, 128 and 256 shift each key's indexes, so the four keys differ
                ' even when every date offset is zero.
                Gen_Key_1 = GetKey(32, 0, m_TypeLicence)
                Gen_Key_2 = GetKey(64, m_DayEcheance, m_TypeLicence)
                Gen_Key_3 = GetKey(128, m_MonthEcheance, m_TypeLicence)
                Gen_Key_4 = GetKey(256, m_YearEcheance, m_TypeLicence)
                Gen_Key_5 = String.Empty

            Else

                Gen_Key_1 = String.Empty
                Gen_Key_2 = String.Empty
                Gen_Key_3 = String.Empty
                Gen_Key_4 = String.Empty
                Gen_Key_5 = String.Empty

            End If

            ' Clearing the entered Key_5 makes it equal to the empty Gen_Key_5, replacing any
            ' Key_5 value read from the registry or PropLicence.
            m_Key_5 = String.Empty

            With m_KeyColl_Gen

                .Clear()
                .Add(New iKeyItem(Gen_Key_1, 1))
                .Add(New iKeyItem(Gen_Key_2, 2))
                .Add(New iKeyItem(Gen_Key_3, 3))
                .Add(New iKeyItem(Gen_Key_4, 4))
                .Add(New iKeyItem(Gen_Key_5, 5))

            End With

            ' Any exception above, such as an index past the end of m_InputString in GetKey,
            ' leaves Result False. Gen_Key fields may then be partly updated, and m_KeyColl_Gen is
            ' not rebuilt.
            Result = True

        Catch ex As Exception


        End Try


        Return Result

    End Function

    '-----------------------------------------------------------------------------------------------------------------
    'Calcul d'une clé de la licence à partir de l'identification machine
    '-----------------------------------------------------------------------------------------------------------------
    Public Function GetKey(ByVal CodeId As Integer, ByVal Offset As Integer, ByVal TypeLicence As TypeLicence) As String

        Dim Key As String = String.Empty

        If m_Ident.Length > 0 Then

            ' Spaces and dashes are removed, so the keys come out the same whether the ident was
            ' formatted with spaces or not.
            Dim SIdent As String = m_Ident.Replace(" ", "")
            SIdent = SIdent.Replace("-", "")

            Dim i, j As Integer

            If SIdent.Length > 0 Then

                For i = 0 To SIdent.Length - 1

                    ' Index = (character code − 32) + CodeId + numeric TypeLicence + position +
                    ' Offset. For example, '0' (code 48) at position 2 of key 3 with month offset
                    ' 7 and TypeLicence value t gives 16 + 128 + t + 2 + 7 = 153 + t. A negative
                    ' result or a too-short alphabet throws.
                    j = Convert.ToInt16(Convert.ToChar(SIdent.Substring(i, 1))) - 32 + CodeId + CInt(TypeLicence) + i + Offset
                    Key &= m_InputString.Substring(j, 1)

                Next

            End If


        End If


        Return Key

    End Function

    '-----------------------------------------------------------------------------------------------------------------
    'Calcul du nombre de jours d'evaluation restants
    '-----------------------------------------------------------------------------------------------------------------
    Public Function GetEndOfTrialDays() As Integer

        Dim RestedDays As Integer = 0

        Try

            ' Reads the first-run FILETIME from HKEY_CLASSES_ROOT "ProgId". The default is the
            ' FILETIME of 1970-01-01, so a missing value yields far more than 30 elapsed days and
            ' 0 remaining.
            Dim lTime As Long = CsRegistre.GetHKCRRegDate("ProgId", New DateTime(1970, 1, 1).ToFileTime())
            Dim iD As DateTime = DateTime.FromFileTime(lTime)
            Dim dt1 As Date = New Date(iD.Year, iD.Month, iD.Day)
            Dim dt2 As Date = Date.Today

            ' The default is not 0, so this skips only when a stored value of 0 is read.
            ' RestedDays then stays 0 and m_DateFirst is not set.
            If lTime <> 0 Then

                Dim ts As TimeSpan = dt2.Subtract(dt1)
                ' Both dates are at midnight, so TotalDays is a whole number and CInt does not
                ' round.
                Dim days As Integer = CInt(ts.TotalDays)

                m_DateFirst = dt1

                ' With 10 days elapsed, 20 days remain; with 30 or more, 0 remain. A first-run
                ' date in the future gives negative elapsed days, so −5 leaves 35 days.
                If days < LIC_VALIDATE_DAY Then
                    RestedDays = LIC_VALIDATE_DAY - days
                End If

            End If

        Catch ex As Exception

            RestedDays = 0

        End Try

        Return RestedDays

    End Function

    '-----------------------------------------------------------------------------------------------------------------
    'Calcul du nombre de jours de time out 
    '-----------------------------------------------------------------------------------------------------------------
    Public Function GetEndOfEcheanceDays() As Integer

        Dim RestedDays As Integer = 0

        Try

            ' The result is positive for a future expiry, 0 on the expiry day and negative after
            ' it. Any exception gives 0.
            Dim iD As Date = CsRegistre.GetEcheanceLicence()
            Dim dt1 As Date = New Date(iD.Year, iD.Month, iD.Day)
            Dim dt2 As Date = Date.Today
            Dim ts As TimeSpan = dt1.Subtract(dt2)

            RestedDays = CInt(ts.TotalDays)

        Catch ex As Exception

            RestedDays = 0

        End Try

        Return RestedDays

    End Function

    '-----------------------------------------------------------------------------------------------------------------
    'Lecture de la date de début si elle existe deja dans la base 
    '-----------------------------------------------------------------------------------------------------------------
    Public Function GetStartDate() As Date

        Dim iNewD As Date = Date.MinValue

        Try

            ' Reads HKEY_CURRENT_USER "ProgId0" with default 0, so a missing value returns
            ' Date.MinValue. The time of day is dropped.
            Dim lTime As Long = CsRegistre.GetHKCURegDate("ProgId0", 0)

            If lTime <> 0 Then

                Dim iD As DateTime = DateTime.FromFileTime(lTime)
                Dim dt1 As Date = New Date(iD.Year, iD.Month, iD.Day)
                Dim dt2 As Date = Date.Today

                iNewD = dt1

            End If

        Catch ex As Exception

        End Try

        Return iNewD

    End Function

    '-----------------------------------------------------------------------------------------------------------------
    'Lecture de la date de fin si elle existe deja dans la base 
    '-----------------------------------------------------------------------------------------------------------------
    Public Function GetEndDate() As Date

        Dim iNewD As Date = Date.MinValue

        Try

            ' Same as GetStartDate but for "ProgId1": Date.MinValue when absent, otherwise the
            ' stored day at midnight.
            Dim lTime As Long = CsRegistre.GetHKCURegDate("ProgId1", 0)

            If lTime <> 0 Then

                Dim iD As DateTime = DateTime.FromFileTime(lTime)
                Dim dt1 As Date = New Date(iD.Year, iD.Month, iD.Day)
                Dim dt2 As Date = Date.Today

                iNewD = dt1

            End If

        Catch ex As Exception

        End Try

        Return iNewD

    End Function


    '-----------------------------------------------------------------------------------------------------------------
    'Lecture de la date de premier lancement si elle existe deja dans la bases 
    '-----------------------------------------------------------------------------------------------------------------
    Public Function GetFirstDate() As Long

        Dim CurrentDate As Date = Date.Now
        ' Returns the raw FILETIME, defaulting to the current time when absent. The default is not
        ' written to the registry.
        Return CsRegistre.GetHKCRRegDate("ProgId", CurrentDate.ToFileTime())

    End Function

    '-----------------------------------------------------------------------------------------------------------------
    'Ecriture de la date de première execution de l'application 
    '-----------------------------------------------------------------------------------------------------------------
    Public Function SetFirstDate(ByVal lDate As Long) As Boolean

        ' Writes the FILETIME unchanged with no check, unlike the Date overload below.
        SetFirstDate = CsRegistre.SetHKCRRegDate("ProgId", lDate)

    End Function

    '-----------------------------------------------------------------------------------------------------------------
    'Ecriture de la date de première execution de l'application 
    '-----------------------------------------------------------------------------------------------------------------
    Public Function SetFirstDate(ByVal NewDate As Date) As Boolean

        ' An invalid date shows an error and returns False, the function's default, without
        ' writing anything.
        If CsDateConverter.DateValide(NewDate, False) Then

            SetFirstDate = CsRegistre.SetHKCRRegDate("ProgId", NewDate.ToFileTime)

        Else

            MessageBox.Show("Date invalide !.", "SetFirstDate", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Function

    '-----------------------------------------------------------------------------------------------------------------
    'Réinitialisation de la Date lancement de l'application à la date du jour
    '-----------------------------------------------------------------------------------------------------------------
    Public Sub ClearFirstDate()

        Dim NewDate As Date = Date.Now()
        ' Resets the first-run date to now, so GetEndOfTrialDays again reports the full
        ' LIC_VALIDATE_DAY days.
        CsRegistre.SetHKCRRegDate("ProgId", NewDate.ToFileTime)

    End Sub

    '-----------------------------------------------------------------------------------------------------------------
    'Convertion de la cle en code 
    '-----------------------------------------------------------------------------------------------------------------
    Private Function ConvertCode(Key As String) As String

        ' Strips spaces and dashes, so "AB CD-EF" becomes "ABCDEF".
        Return Key.Replace(" ", String.Empty).Trim.Replace("-", String.Empty).Trim

    End Function

    '-----------------------------------------------------------------------------------------------------------------
    'Lecture des Clés mémorisées dans la base de registre
    '-----------------------------------------------------------------------------------------------------------------
    Private Sub GetKeysRegValues()

        ' Entered keys come from HKEY_LOCAL_MACHINE. When the key is missing, all five are
        ' emptied, and each value read defaults to an empty string when absent.
        If CsRegistre.ExistXKey(RegRootKey.HKEY_LOCAL_MACHINE, "Licence\SELREVEL") Then

            m_Key_1 = CsRegistre.GetXRegSZ(RegRootKey.HKEY_LOCAL_MACHINE, "Licence\SELREVEL", "Key_1", "")
            m_Key_2 = CsRegistre.GetXRegSZ(RegRootKey.HKEY_LOCAL_MACHINE, "Licence\SELREVEL", "Key_2", "")
            m_Key_3 = CsRegistre.GetXRegSZ(RegRootKey.HKEY_LOCAL_MACHINE, "Licence\SELREVEL", "Key_3", "")
            m_Key_4 = CsRegistre.GetXRegSZ(RegRootKey.HKEY_LOCAL_MACHINE, "Licence\SELREVEL", "Key_4", "")
            m_Key_5 = CsRegistre.GetXRegSZ(RegRootKey.HKEY_LOCAL_MACHINE, "Licence\SELREVEL", "Key_5", "")

        Else

            m_Key_1 = String.Empty
            m_Key_2 = String.Empty
            m_Key_3 = String.Empty
            m_Key_4 = String.Empty
            m_Key_5 = String.Empty

        End If

    End Sub


End Class
