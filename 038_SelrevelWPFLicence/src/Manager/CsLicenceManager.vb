Option Compare Text

Imports Selrevel.WPF.Licence.Extension
Imports Selrevel.WPF.Licence.Resources
Imports Selrevel.WPF.Licence.MVVM
Imports Selrevel.WPF.Licence.Utils
Imports Selrevel.Win.FtpUtils
Imports MelviBex
Imports System.Management
Imports System.Text
Imports System.Windows.Forms

Namespace Manager


#Region "Class CsLicenceManager"

    ''' <summary>
    ''' Holds one licence evaluation: the machine identifier, the DataLicenceItem read from a
    ''' source, the expected keys regenerated from the identifier, and the resulting status and
    ''' message. Because Option Compare Text is on, every = and &lt;&gt; on strings here ignores
    ''' case, including the key comparisons and the licence name tests.
    ''' </summary>
    Public Class CsLicenceManager

#Region "Constants"

        ''' <summary>
        ''' Length of the trial period in days. GetEndOfTrialDays subtracts the days elapsed since
        ''' first launch from this value.
        ''' </summary>
        Public Const LIC_VALIDATE_DAY As Integer = 30
        ''' <summary>
        ''' Substituted for the registry GUID whenever GetGuidId does not yield exactly 12
        ''' characters, so an identifier can still be computed.
        ''' </summary>
        Public Const DEFAULT_GUID_ID As String = "KIRN6LT8W257"

#End Region

#Region "Events"

        ''' <summary>
        ''' Shared, so a handler attached once receives messages from every instance, including
        ''' those raised inside the constructors before the caller holds a reference to the new
        ''' object.
        ''' </summary>
        Public Shared Event MessageEvent(sender As Object, e As LicenceMessageEventArgs)

#End Region

#Region "Variables membres"

        Private m_ServerIdentDetected As Boolean
        Private m_DataLicence As DataLicenceItem
        ''' <summary>
        ''' Set to True by detection and by each loader that finds data; no member shown here resets
        ''' it to False.
        ''' </summary>
        Private m_DataLicenceDetected As Boolean
        ''' <summary>
        ''' Source of the current data. The loaders set FILE, REGISTRY or SERVER only when they
        ''' actually return data.
        ''' </summary>
        Private m_TypeDataProvenance As TypeDataProvenance
        Private m_NoMsgEvaluation As Boolean
        ''' <summary>
        ''' Character table chosen by add-in type. GenerateCodeIdent and GetKey pick characters from
        ''' it by computed index, so every index they produce must fall inside its length.
        ''' </summary>
        Private m_InputString As String
        Private m_Ident As String
        Private m_IdentValid As Boolean
        ''' <summary>
        ''' Identifier derived from the disk serial and network address; it is filled only when the
        ''' detection constructor is asked to extract it.
        ''' </summary>
        Private m_IdentHold As String
        ''' <summary>
        ''' Still False when the detection constructor computes the identifiers, so both come out in
        ''' compact form.
        ''' </summary>
        Private m_FormatWithSpace As Boolean

        Private m_VolumeSerialNumber As String
        Private m_NetworkPhysicAddress As String
        Private m_NetworkMacAddress As String
        ''' <summary>
        ''' Each flag is True only when the matching stored key equals the regenerated one;
        ''' SetKeysValide sets them.
        ''' </summary>
        Private m_Key_1_Valide As Boolean
        Private m_Key_2_Valide As Boolean
        Private m_Key_3_Valide As Boolean
        Private m_Key_4_Valide As Boolean
        Private m_Key_5_Valide As Boolean
        ''' <summary>
        ''' Expected keys regenerated by GetCodesKeys from the identifier, the due date and the
        ''' add-in offset; the fifth is always empty.
        ''' </summary>
        Private m_Gen_Key_1 As String
        Private m_Gen_Key_2 As String
        Private m_Gen_Key_3 As String
        Private m_Gen_Key_4 As String
        Private m_Gen_Key_5 As String

        Private m_LicenceName As String = String.Empty
        Private m_LicenceStatus As LicStatus
        Private m_DateFirst As Date
        Private m_DateStart As Date
        ''' <summary>
        ''' Remaining trial days, refreshed only when GetValidLicence falls into the trial branch.
        ''' </summary>
        Private m_DayEvaluation As Integer
        ''' <summary>
        ''' Days until the registry due date, negative once passed; filled only when the detection
        ''' constructor finds licence data.
        ''' </summary>
        Private m_EndOfEcheanceDays As Integer
        Private m_GuidId As String
        Private m_DayEcheance As Integer
        Private m_MonthEcheance As Integer
        Private m_YearEcheance As Integer
        Private m_TypeAddin As TypeAddin
        Private m_TypeLicence As TypeLicence
        Private m_ShowEvalVersionMsg As Boolean
        Private m_MgMsg As String = String.Empty
        Private m_MgTitle As String = String.Empty
        Private m_MsgLicenceStatus As String = String.Empty
        ''' <summary>
        ''' Shared by the hardware lookups: after the first failure on this instance, later failures
        ''' update MgMsg and MgTitle without another message box.
        ''' </summary>
        Private ShowErrorIdent As Boolean = True

#End Region

#Region "Constructor"

        ''' <summary>
        ''' Gestionnaire de licence pour code pour activation ou modification
        ''' </summary>
        Sub New(Ident As String, TypeAddin As TypeAddin, TypeLicence As TypeLicence, TypeCodeLicence As TypeCodeLicence, EcheanceDate As Date)

            ' Activation constructor: takes the identifier as given and builds a fresh
            ' DataLicenceItem carrying the requested licence type, code type and due date. No
            ' stored licence is read, so keys can be generated straight away with GetCodesKeys or
            ' UpdateCodesKeys.
            m_Ident = Ident
            m_TypeLicence = TypeLicence
            m_TypeAddin = TypeAddin
            m_DataLicence = New DataLicenceItem(TypeDataProvenance.DETECT, Ident)
            With m_DataLicence
                .TypeLicence = TypeLicence
                .TypeCodeLicence = TypeCodeLicence
                .DateEcheance = EcheanceDate
            End With
            ' An add-in type outside these cases leaves m_InputString as Nothing. VB treats
            ' Nothing as equal to String.Empty, so identifier and key generation then return empty
            ' strings.
            Select Case m_TypeAddin
                Case MelviBex.TypeAddin.GRAVITY
                    m_InputString = Resources.Resources.Lic_RGY
                    m_LicenceName = "GRAVITY"
                Case MelviBex.TypeAddin.POINTCLOUD, MelviBex.TypeAddin.SELREVEL
                    m_InputString = Resources.Resources.Lic_AC
                    m_LicenceName = "SELREVEL"
            End Select

        End Sub

        ''' <summary>
        ''' Gestionnaire de licence pour détection de licence
        ''' </summary>
        Sub New(TypeAddin As TypeAddin, TypeLicence As TypeLicence, DetectLicence As Boolean _
                , ExtractOldIdent As Boolean, WriteDataFromServer As Boolean, LookupOnlyRegistre As Boolean)

            m_GuidId = GetGuidId()
            If m_GuidId.Length <> 12 Then
                m_GuidId = DEFAULT_GUID_ID
            End If
            m_DataLicence = Nothing
            m_TypeLicence = TypeLicence
            m_TypeAddin = TypeAddin

            ' The table must be chosen before GetOldIdent and GetIdent run below, because both
            ' pass their input through GenerateCodeIdent.
            Select Case m_TypeAddin
                Case MelviBex.TypeAddin.GRAVITY
                    m_InputString = Resources.Resources.Lic_RGY
                    m_LicenceName = "GRAVITY"
                Case MelviBex.TypeAddin.POINTCLOUD, MelviBex.TypeAddin.SELREVEL
                    m_InputString = Resources.Resources.Lic_AC
                    m_LicenceName = "SELREVEL"
            End Select

            m_IdentHold = String.Empty
            m_Ident = String.Empty
            If ExtractOldIdent Then
                m_IdentHold = GetOldIdent(m_FormatWithSpace)
            End If
            ' The identifier is derived from the GUID, one output character per input character,
            ' so a 12-character GUID gives a 12-character compact identifier.
            m_Ident = GetIdent(m_FormatWithSpace)
            ' A formatted identifier would be longer than 12 characters, so this check relies on
            ' m_FormatWithSpace still being False here.
            If m_Ident.Length = 12 Then
                m_IdentValid = True
            Else
                m_IdentValid = False
            End If

            If DetectLicence Then
                RaiseEvent MessageEvent(Me, New LicenceMessageEventArgs(Resources.Resources.Manager_Msg_FindLicence))
                m_TypeDataProvenance = TypeDataProvenance.DETECT
                ' Routes FTP status messages raised during the lookup into MessageEvent through
                ' SentFtpMessage.
                AddHandler CsLicenceUtils.FtpEvent, AddressOf SentFtpMessage
                m_DataLicence = CsLicenceUtils.GetLicenceDatas(m_TypeDataProvenance, m_Ident, TypeLicence, WriteDataFromServer, LookupOnlyRegistre)

                If m_DataLicence Is Nothing Then
                    m_LicenceStatus = LicStatus.None
                    RaiseEvent MessageEvent(Me, New LicenceMessageEventArgs(Resources.Resources.Manager_Msg_NotDetectLicence))
                Else
                    ' Reports the source according to m_TypeDataProvenance as it stands after the
                    ' lookup. The DETECT value set above matches none of these cases, so it
                    ' produces no message.
                    Select Case m_TypeDataProvenance
                        Case TypeDataProvenance.FILE
                            RaiseEvent MessageEvent(Me, New LicenceMessageEventArgs(Resources.Resources.Manager_Msg_LicDetectedFromFile))
                        Case TypeDataProvenance.REGISTRY
                            RaiseEvent MessageEvent(Me, New LicenceMessageEventArgs(Resources.Resources.Manager_Msg_LicDetectedFromRegistry))
                        Case TypeDataProvenance.SERVER
                            RaiseEvent MessageEvent(Me, New LicenceMessageEventArgs(Resources.Resources.Manager_Msg_LicDetectedFromServer))
                    End Select
                End If

            End If

            ' Found data receives the identifiers just computed, then the countdown to the due
            ' date and the licence status are evaluated against them.
            If m_DataLicence IsNot Nothing Then
                m_DataLicenceDetected = True
                m_DataLicence.IdentHold = m_IdentHold
                m_DataLicence.Ident = m_Ident
                m_EndOfEcheanceDays = GetEndOfEcheanceDays()
                GetValidLicence()
            Else
                ' When detection is skipped or finds nothing, an empty item takes the place of the
                ' data so that later members that dereference DataLicence do not meet Nothing. The
                ' status stays None, or at its default when detection was skipped.
                m_DataLicence = New DataLicenceItem(TypeDataProvenance.DETECT, m_Ident)
            End If

        End Sub

#End Region

#Region "Sub"

        ''' <summary>
        ''' Shared bridge that forwards the FTP status text with the original sender, so handlers
        ''' see the FTP source rather than a manager instance.
        ''' </summary>
        Public Shared Sub SentFtpMessage(ByVal sender As Object, e As FtpStatusMessageEventArgs)
            RaiseEvent MessageEvent(sender, New LicenceMessageEventArgs(e.StatusMessage))
        End Sub

        ''' <summary>
        ''' ex DataFromRegistre
        ''' </summary>
        Public Sub DataFromRegistre(JustLookRegistre As Boolean)

            ' True reads only the registry and False reads only the XML file. Each loader replaces
            ' m_DataLicence and re-evaluates the status only when it finds data; otherwise the
            ' previous data stays.
            If JustLookRegistre Then
                GetDataLicenceFromRegistre()
            Else
                GetDataLicenceFromFile()
            End If

            ' Reports whatever m_DataLicence holds after the load, which can still be data from an
            ' earlier source if this load found nothing.
            If m_DataLicence Is Nothing Then
                m_LicenceStatus = LicStatus.None
                RaiseEvent MessageEvent(Me, New LicenceMessageEventArgs(Resources.Resources.Manager_Msg_NotDetectLicence))
            Else
                Select Case m_TypeDataProvenance
                    Case TypeDataProvenance.FILE
                        RaiseEvent MessageEvent(Me, New LicenceMessageEventArgs(Resources.Resources.Manager_Msg_LicDetectedFromFile))
                    Case TypeDataProvenance.REGISTRY
                        RaiseEvent MessageEvent(Me, New LicenceMessageEventArgs(Resources.Resources.Manager_Msg_LicDetectedFromRegistry))
                    Case TypeDataProvenance.SERVER
                        RaiseEvent MessageEvent(Me, New LicenceMessageEventArgs(Resources.Resources.Manager_Msg_LicDetectedFromServer))
                End Select
            End If

        End Sub


        ''' <summary>
        ''' Fetches licence data for the current identifier when an internet connection is
        ''' available. On success it replaces the current data and recomputes the status;
        ''' ServerIdentDetected records whether the fetch succeeded.
        ''' </summary>
        Public Sub GetDataLicenceFromServeur()

            If CsLicenceUtils.CheckForInternetConnection() Then
                Dim DataLicence As DataLicenceItem = CsLicenceUtils.GetDataFromServeur(Me.Ident)
                If DataLicence IsNot Nothing Then

                    m_TypeDataProvenance = TypeDataProvenance.SERVER
                    m_DataLicence = DataLicence
                    m_DataLicenceDetected = True
                    ' Keeps the item's identifier in line with this manager's, whatever the server
                    ' returned.
                    m_DataLicence.Ident = m_Ident
                    ' Must run after the data is replaced, since GetCodesKeys and SetKeysValide
                    ' read DataLicence.
                    GetValidLicence()

                    RaiseEvent MessageEvent(Me, New LicenceMessageEventArgs(Resources.Resources.Lic_MsgCodesUpdated_Text))
                    m_ServerIdentDetected = True
                Else
                    RaiseEvent MessageEvent(Me, New LicenceMessageEventArgs(Resources.Resources.Manager_Msg_NotDetectLicence))
                    m_ServerIdentDetected = False
                End If
            Else
                RaiseEvent MessageEvent(Me, New LicenceMessageEventArgs(Resources.Resources.Manager_Msg_NotConnectionInternet))
                m_ServerIdentDetected = False
            End If

        End Sub

        ''' <summary>
        ''' Loads the XML licence file. When it returns Nothing, nothing changes, including
        ''' m_TypeDataProvenance and the status.
        ''' </summary>
        Public Sub GetDataLicenceFromFile()

            Dim DataLicence As DataLicenceItem = CsLicenceUtils.GetDataFromXmlFile()
            If DataLicence IsNot Nothing Then
                m_TypeDataProvenance = TypeDataProvenance.FILE
                m_DataLicence = DataLicence
                m_DataLicenceDetected = True
                m_DataLicence.Ident = m_Ident
                GetValidLicence()
            End If

        End Sub

        ''' <summary>
        ''' Same flow as the file loader, with the registry as the source.
        ''' </summary>
        Public Sub GetDataLicenceFromRegistre()

            Dim DataLicence As DataLicenceItem = CsLicenceUtils.GetDataFromRegistre()
            If DataLicence IsNot Nothing Then
                m_TypeDataProvenance = TypeDataProvenance.REGISTRY
                m_DataLicence = DataLicence
                m_DataLicenceDetected = True
                m_DataLicence.Ident = m_Ident
                GetValidLicence()
            End If

        End Sub

#End Region

#Region "Fonctions"

        Public Property AsInternetConnection() As Boolean

        ''' <summary>
        ''' Setting it changes the input of the next GetCodesKeys, which strips spaces and hyphens
        ''' only when the value is longer than 12 characters.
        ''' </summary>
        Public Property Ident() As String
            Get
                Return m_Ident
            End Get
            Set(value As String)
                m_Ident = value
            End Set
        End Property

        Public ReadOnly Property IdentHold() As String
            Get
                Return m_IdentHold
            End Get
        End Property

        ''' <summary>
        ''' True when the detection constructor produced exactly 12 characters; the activation
        ''' constructor leaves it False.
        ''' </summary>
        Public ReadOnly Property IdentValid() As Boolean
            Get
                Return m_IdentValid
            End Get
        End Property

        Public ReadOnly Property Gen_Key_1() As String
            Get
                Return m_Gen_Key_1
            End Get
        End Property

        Public ReadOnly Property Gen_Key_2() As String
            Get
                Return m_Gen_Key_2
            End Get
        End Property

        Public ReadOnly Property Gen_Key_3() As String
            Get
                Return m_Gen_Key_3
            End Get
        End Property

        Public ReadOnly Property Gen_Key_4() As String
            Get
                Return m_Gen_Key_4
            End Get
        End Property

        Public ReadOnly Property Gen_Key_5() As String
            Get
                Return m_Gen_Key_5
            End Get
        End Property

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

        Public ReadOnly Property DateFirst() As Date
            Get
                Return m_DateFirst
            End Get
        End Property

        Public ReadOnly Property LicName() As String
            Get
                Return m_LicenceName
            End Get
        End Property

        Public ReadOnly Property LicenceStatus() As LicStatus
            Get
                Return m_LicenceStatus
            End Get
        End Property

        Public ReadOnly Property DayEvaluation() As Integer
            Get
                Return m_DayEvaluation
            End Get
        End Property

        Public Property FormatWithSpace() As Boolean
            Get
                Return m_FormatWithSpace
            End Get
            Set(value As Boolean)
                m_FormatWithSpace = value
            End Set
        End Property

        Public Property NoMsgEvaluation() As Boolean
            Get
                Return m_NoMsgEvaluation
            End Get
            Set(value As Boolean)
                m_NoMsgEvaluation = value
            End Set
        End Property

        Public Property EndOfEcheanceDays() As Integer
            Get
                Return m_EndOfEcheanceDays
            End Get
            Set(value As Integer)
                m_EndOfEcheanceDays = value
            End Set
        End Property

        Public Property ServerIdentDetected As Boolean
            Get
                Return m_ServerIdentDetected
            End Get
            Set(value As Boolean)
                m_ServerIdentDetected = value
            End Set
        End Property

        Public ReadOnly Property DataLicence As DataLicenceItem
            Get
                Return m_DataLicence
            End Get
        End Property

        Public ReadOnly Property DataLicenceDetected() As Boolean
            Get
                Return m_DataLicenceDetected
            End Get
        End Property

        Public ReadOnly Property TypeDataProvenance As TypeDataProvenance
            Get
                Return m_TypeDataProvenance
            End Get
        End Property

        Public ReadOnly Property TypeLicence() As TypeLicence
            Get
                Return m_TypeLicence
            End Get
        End Property

        Public ReadOnly Property TypeAddin() As TypeAddin
            Get
                Return m_TypeAddin
            End Get
        End Property

        Public Property MsgLicenceStatus() As String
            Get
                Return m_MsgLicenceStatus
            End Get
            Set(value As String)
                m_MsgLicenceStatus = value
            End Set
        End Property

        Public Property MgTitle() As String
            Get
                Return m_MgTitle
            End Get
            Set(value As String)
                m_MgTitle = value
            End Set
        End Property

        Public Property MgMsg() As String
            Get
                Return m_MgMsg
            End Get
            Set(value As String)
                m_MgMsg = value
            End Set
        End Property

        Public ReadOnly Property VolumeSerialNumber() As String
            Get
                Return m_VolumeSerialNumber
            End Get
        End Property

        Public ReadOnly Property NetworkPhysicAddress() As String
            Get
                Return m_NetworkPhysicAddress
            End Get
        End Property

        Public ReadOnly Property NetworkMacAddress() As String
            Get
                Return m_NetworkMacAddress
            End Get
        End Property

        ''' <summary>
        ''' Fills the drive C volume serial, the first physical address and the MAC address;
        ''' GetOldIdent uses the first two. Any WMI failure shows an error box with the exception
        ''' text and returns False, leaving earlier values in place. Unlike the lookups below, it
        ''' ignores ShowErrorIdent.
        ''' </summary>
        Private Function GetInfosDeskop() As Boolean

            Try
                ' The WMI path names drive C directly, so a machine without that logical disk
                ' fails here.
                Dim Disk As New ManagementObject("Win32_logicaldisk.deviceid='c:'")
                Disk.Get()
                m_VolumeSerialNumber = CType(Disk("VolumeSerialNumber"), String)

                ' Récupération de la première adresse physique (sur la première interface réseau)
                m_NetworkPhysicAddress = GetNetworkPhysicAddress()
                ' Stored only; the old identifier is built from the physical address, not from
                ' this value.
                m_NetworkMacAddress = CsNetworkInterfaceUtils.GetNetworkMACAddress(False)

                Return True
            Catch ex As Exception
                MgMsg = Resources.Resources.Manager_Msg_ErrorInfosDeskop
                MgTitle = "GetInfosDeskop"
                MessageBox.Show(MgMsg + ControlChars.CrLf + ex.Message, MgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            Return False

        End Function

        ''' <summary>
        ''' Obtient l'identifiant unique du processeur.
        ''' </summary>
        ''' <returns>L'identifiant unique du processeur.</returns>
        Friend Function GetProcessorId() As String

            Dim ProcessorId As String = String.Empty

            Dim Mos As ManagementObjectSearcher
            Dim Moc As ManagementObjectCollection
            Dim Mo As ManagementObject

            Try
                ' WMI returns one object per processor. The loop keeps overwriting, so the result
                ' is the last one enumerated, or empty when there is none.
                Mos = New ManagementObjectSearcher(New SelectQuery("Win32_processor"))
                Moc = Mos.Get
                For Each Mo In Moc
                    ProcessorId = Mo("processorId").ToString()
                Next
            Catch ex As Exception
                MgMsg = Resources.Resources.Manager_Msg_ErrorInfosDeskop
                MgTitle = "GetProcessorId"
                If ShowErrorIdent Then
                    MessageBox.Show(MgMsg, MgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                ' Cleared after the first failure, so later failures of any hardware lookup on
                ' this instance stay silent.
                ShowErrorIdent = False
            End Try

            Return ProcessorId

        End Function

        ''' <summary>
        ''' Obtient l'adresse physique de la première interface réseau.
        ''' </summary>
        ''' <returns>L'adresse physique de la première interface réseau.</returns>
        ''' <remarks>Cette méthode renvoie toujours la même valeur tant que la carte réseaux n'est pas modifiée.</remarks>
        Friend Function GetNetworkPhysicAddress() As String

            Dim NetworkPhysicAddress As String = String.Empty

            Try
                ' Récupération de la première adresse physique (sur la première interface réelle qui apparait)
                NetworkPhysicAddress = CsNetworkInterfaceUtils.GetNetworkPhysicAddress(True, False)

            Catch ex As Exception
                ' Here the raw exception message is shown instead of the resource text that the
                ' other lookups use.
                MgMsg = ex.Message
                MgTitle = "GetNetworkPhysicAddress"
                If ShowErrorIdent Then
                    MessageBox.Show(MgMsg, MgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                ShowErrorIdent = False
            End Try

            Return NetworkPhysicAddress

        End Function

        ''' <summary>
        ''' Obtient le secteur amorçable du lecteur C.
        ''' </summary>
        ''' <returns>Le secteur amorçable du lecteur C.</returns>
        Friend Function GetVolumeSerial(Optional ByVal strDriveLetter As String = "C") As String

            Dim VolumeSerial As String = String.Empty

            Try
                ' Builds a WMI path such as win32_logicaldisk.deviceid="D:" from the letter; the
                ' doubled quotes become literal quotes in the string.
                Dim DisquePhysique As New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", strDriveLetter))

                DisquePhysique.Get()
                ' ToString on a missing property value throws, and the catch turns that into an
                ' empty result.
                VolumeSerial = DisquePhysique("VolumeSerialNumber").ToString

            Catch ex As Exception
                MgMsg = Resources.Resources.Manager_Msg_ErrorInfosDeskop
                MgTitle = "GetVolumeSerial"
                If ShowErrorIdent Then
                    MessageBox.Show(MgMsg, MgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                ShowErrorIdent = False
            End Try

            Return VolumeSerial

        End Function

        ''' <summary>
        ''' Obtient la carte mère.
        ''' </summary>
        ''' <returns>Le numéro de série de la carte mère.</returns>
        Friend Function GetMotherBoardID() As String

            Dim MotherBoardID As String = String.Empty

            Dim Mos As ManagementObjectSearcher
            Dim Moc As ManagementObjectCollection
            Dim Mo As ManagementObject

            Try
                ' As with the processor query, the last board enumerated wins, and none enumerated
                ' gives an empty string.
                Mos = New ManagementObjectSearcher(New SelectQuery("Win32_BaseBoard"))
                Moc = Mos.Get
                For Each Mo In Moc
                    MotherBoardID = Mo("SerialNumber").ToString()
                Next
            Catch ex As Exception
                MgMsg = Resources.Resources.Manager_Msg_ErrorInfosDeskop
                MgTitle = "GetMotherBoardID"
                If ShowErrorIdent Then
                    MessageBox.Show(MgMsg, MgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                ShowErrorIdent = False
            End Try

            Return MotherBoardID

        End Function

        ''' <summary>
        ''' Calcule l'ancien identifiant du poste.
        ''' </summary>
        ''' <param name="FormatWithSpace">Sélectionne un format avec espace ou tout collé.</param>
        ''' <returns>L'ancien identifiant du poste.</returns>
        Public Function GetOldIdent(FormatWithSpace As Boolean) As String

            Dim identCode As String = String.Empty

            Try
                ' Needs GetInfosDeskop to succeed. The input is the last 4 characters of the
                ' volume serial followed by the last 8 of the physical address, 12 in all. A
                ' shorter value makes Substring throw, and the empty catch leaves identCode empty,
                ' which is then formatted as requested.
                If GetInfosDeskop() Then

                    ' Récup les 4 derniers octets du serial du C
                    Dim dData1 As String = VolumeSerialNumber.Substring(VolumeSerialNumber.Length - 4, 4)

                    ' Récup les 8 derniers octets de l'adresse physique (obsolete => mac adresse)
                    Dim dData2 As String = NetworkPhysicAddress.Substring(NetworkPhysicAddress.Length - 8, 8)

                    'Calcule du code d'identité
                    identCode = GenerateCodeIdent(dData1 + dData2)

                End If

            Catch ex As Exception
            End Try

            ' True selects FormatKey with a space separator; otherwise UnFormatKey gives the
            ' compact form.
            If Not FormatWithSpace Then
                Return identCode.UnFormatKey()
            End If

            Return identCode.FormatKey(" ")

        End Function

        ''' <summary>
        ''' Calcule l'identifiant du poste.
        ''' </summary>
        ''' <param name="FormatWithSpace">Sélectionne un format avec espace ou tout collé.</param>
        ''' <returns>L'identifiant du poste.</returns>
        Public Function GetIdent(FormatWithSpace As Boolean) As String

            ' Récupère ou génère le GUID 
            m_GuidId = GetGuidId()

            ' S'il n'existe pas, ou si le GUID est corrompu => lui substitue un GUID existant
            If m_GuidId.Length <> 12 Then
                m_GuidId = DEFAULT_GUID_ID
            End If
            ' Each GUID character maps to one table character, so the identifier has the same
            ' length as m_GuidId, which is 12 after the check above.
            Dim identCode As String = GenerateCodeIdent(m_GuidId)

            If Not FormatWithSpace Then
                Return identCode.UnFormatKey()
            End If

            Return identCode.FormatKey(" ")

        End Function

        ''' <summary>
        ''' Same as GetIdent, but it reuses the cached m_GuidId without rereading the registry or
        ''' checking its length.
        ''' </summary>
        Private Function GetIdentKey(FormatWithSpace As Boolean) As String

            Dim _guidId As String = m_GuidId

            'Calcule du code d'identité
            Dim identCode As String = GenerateCodeIdent(_guidId)

            If Not FormatWithSpace Then
                Return identCode.UnFormatKey()
            End If

            Return identCode.FormatKey(" ")

        End Function

        ''' <summary>
        ''' Maps each character to the table entry at its character code minus 32, the code of a
        ''' space. For example, '0' (code 48) takes entry 16 and 'A' (code 65) takes entry 33. Empty
        ''' input or an empty table gives an empty string.
        ''' </summary>
        Private Function GenerateCodeIdent(CodeString As String) As String

            Dim codeIdent As String = String.Empty
            If CodeString.Length > 0 AndAlso m_InputString <> String.Empty Then
                Dim indexS As Integer
                Dim StrIndex As Integer
                Dim StrIndexCount As Integer = 4
                For indexS = 0 To CodeString.Length - 1
                    ' A character below space gives a negative index, and a high code can give one
                    ' past the table's end. Either makes Substring throw, and this function has no
                    ' catch of its own.
                    StrIndex = Convert.ToInt16(Convert.ToChar(CodeString.Substring(indexS, 1))) - 32
                    If codeIdent.Length = StrIndexCount Then
                        StrIndexCount = StrIndexCount + 4
                    End If
                    codeIdent = codeIdent + m_InputString.Substring(StrIndex, 1)
                Next
            End If

            Return codeIdent

        End Function

        ''' <summary>
        ''' Contrôle si les clés saisies sont valides,
        ''' Renvoi le message d'erreurs
        ''' </summary>
        Public Function IsValidLicence(DataLicence As DataLicenceItem, ByRef ErrorStatus As String) As Boolean

            Dim msgStatus As String = m_MsgLicenceStatus

            Dim IsValide As Boolean
            Dim IsNotValide As Boolean
            With m_DataLicence
                ' The candidate must match the item held in m_DataLicence on all five keys, the
                ' licence type, the code type and the due date; the KeyGen values come from the
                ' last GetCodesKeys. Nothing gives False. And does not short-circuit, so every
                ' operand is evaluated.
                IsValide = If(DataLicence Is Nothing, False,
                                        (DataLicence.Key_1 = .KeyGen_1) And (DataLicence.Key_2 = .KeyGen_2) And
                                        (DataLicence.Key_3 = .KeyGen_3) And (DataLicence.Key_4 = .KeyGen_4) And
                                        (DataLicence.Key_5 = .KeyGen_5) And (DataLicence.TypeLicence = .TypeLicence) And
                                        (DataLicence.TypeCodeLicence = .TypeCodeLicence) And
                                        (DataLicence.DateEcheance = .DateEcheance))

                ' Only the five keys are checked here. ErrorStatus then names the first failing
                ' group, in the order keys, licence type, code type, due date, and is left
                ' untouched when everything matches.
                IsNotValide = Not ((DataLicence.Key_1 = .KeyGen_1) And (DataLicence.Key_2 = .KeyGen_2) And
                              (DataLicence.Key_3 = .KeyGen_3) And (DataLicence.Key_4 = .KeyGen_4) And
                              (DataLicence.Key_5 = .KeyGen_5))
                If IsNotValide Then
                    ErrorStatus = Resources.Resources.Manager_Msg_KeyNotValide
                ElseIf Not DataLicence.TypeLicence = .TypeLicence Then
                    ErrorStatus = Resources.Resources.Manager_Msg_TypeLicenceInvalid
                ElseIf Not DataLicence.TypeCodeLicence = .TypeCodeLicence Then
                    ErrorStatus = Resources.Resources.Manager_Msg_TypeCodeLicenceInvalid
                ElseIf Not DataLicence.DateEcheance = .DateEcheance Then
                    ErrorStatus = Resources.Resources.Manager_Msg_EcheanceDateInvalide
                End If

            End With

            Return IsValide

        End Function

        ''' <summary>
        ''' Regenerates the expected keys, then sets the status. Matching keys 1 to 4 give Valid,
        ''' which becomes Expired for a due-date licence past its date. Otherwise the trial
        ''' countdown decides between Essais and Invalid. The status message is rebuilt and the
        ''' status returned.
        ''' </summary>
        Public Function GetValidLicence() As LicStatus

            ' Runs first so that the Key_n_Valide flags reflect the current identifier and licence
            ' fields rather than an earlier state.
            GetCodesKeys()
            Dim IsValide As Boolean

            ' With Option Compare Text these names match in any letter case, and they skip the key
            ' check altogether.
            If m_LicenceName = "SIG" Or m_LicenceName = "SELVITRA" Then
                IsValide = True
            Else
                ' Key 5 plays no part in validity here.
                IsValide = m_Key_1_Valide And m_Key_2_Valide And m_Key_3_Valide And m_Key_4_Valide
            End If

            If IsValide Then
                If IsValide Then
                    m_LicenceStatus = LicStatus.Valid
                End If
                If DataLicence.TypeCodeLicence = TypeCodeLicence.ECHEANCE Then
                    ' Compares against Date.Now including the time of day, so a due date held at
                    ' midnight counts as expired throughout that day.
                    If DataLicence.DateEcheance < Date.Now Then
                        m_LicenceStatus = LicStatus.Expired
                    End If
                End If
            Else
                ' Evaluation (Demo)
                m_DayEvaluation = GetEndOfTrialDays()
                ' Any positive number of remaining trial days gives trial status. Zero gives
                ' Invalid, including when the registry date could not be read.
                If m_DayEvaluation > 0 Then
                    m_LicenceStatus = LicStatus.Essais
                Else
                    m_LicenceStatus = LicStatus.Invalid
                End If
            End If

            SetValideMessage(m_LicenceStatus)

            Return m_LicenceStatus

        End Function

        ''' <summary>
        ''' Builds the user-facing text for the status. None and any other unlisted value leave the
        ''' previous message in place.
        ''' </summary>
        Private Sub SetValideMessage(LicStatus As LicStatus)
            Select Case LicStatus
                Case LicStatus.Valid
                    m_MsgLicenceStatus = String.Concat(Resources.Resources.Lic_Licence, TypeLicence.ToString(), Resources.Resources.Lic_ValideLocation)
                Case LicStatus.Invalid
                    m_MsgLicenceStatus = String.Concat(Resources.Resources.Lic_Licence, TypeLicence.ToString(), Resources.Resources.Lic_LicenceInvalide)
                Case LicStatus.Expired
                    m_MsgLicenceStatus = String.Concat(Resources.Resources.Lic_Licence, TypeLicence.ToString(), Resources.Resources.Lic_LicenceExpirée)
                Case LicStatus.Essais
                    ' Inserts m_DayEvaluation from the last trial computation into the format
                    ' string.
                    m_MsgLicenceStatus = String.Format(Resources.Resources.Lic_VersionEssais_Reste, DayEvaluation)
            End Select
        End Sub

        ''' <summary>
        ''' Applies a new identifier and new licence terms to the current DataLicence, then
        ''' regenerates the expected keys. The identifier is stored in compact form so that GetKey
        ''' sees only key characters.
        ''' </summary>
        Public Function UpdateCodesKeys(Ident As String, TypeCodeLicence As TypeCodeLicence, TypeLicence As TypeLicence,
                                        DateEcheance As Date) As Boolean
            m_Ident = Ident.UnFormatKey()
            DataLicence.TypeCodeLicence = TypeCodeLicence
            DataLicence.TypeLicence = TypeLicence
            DataLicence.DateEcheance = DateEcheance

            Return GetCodesKeys()

        End Function

        ''' <summary>
        ''' Recomputes the four expected keys from m_Ident, the due date and the add-in offset,
        ''' stores them in DataLicence and refreshes the validity flags. Returns True on completion;
        ''' any exception is swallowed and the function returns its default False.
        ''' </summary>
        Public Function GetCodesKeys() As Boolean

            Dim isOk, blnDateValide As Boolean

            Try

                ' The date parts are reset first, so a DEFINITIF licence generates keys 2 to 4
                ' from zero plus the offset.
                blnDateValide = True
                m_DayEcheance = 0
                m_MonthEcheance = 0
                m_YearEcheance = 0

                ' An empty identifier is regenerated from the registry GUID in the current format.
                If m_Ident = String.Empty Then
                    m_Ident = GetIdent(m_FormatWithSpace)
                End If

                ' Anything longer than 12 characters is taken as formatted and stripped of spaces
                ' and hyphens.
                If m_Ident.Length > 12 Then m_Ident = m_Ident.Replace(" ", "").Replace("-", "").Trim()

                Select Case DataLicence.TypeCodeLicence
                    Case TypeCodeLicence.ECHEANCE
                        ' An invalid due date sets the licence type to NONE and blanks all
                        ' generated keys below, so no stored key can match.
                        If CsDateConverter.DateValide(DataLicence.DateEcheance, False) Then
                            m_DayEcheance = DataLicence.DateEcheance.Day
                            m_MonthEcheance = DataLicence.DateEcheance.Month
                            ' Only the last two digits of the year are used; for example, 2027
                            ' gives 27.
                            m_YearEcheance = DataLicence.DateEcheance.Year - 2000
                        Else
                            DataLicence.TypeLicence = TypeLicence.NONE
                            blnDateValide = False
                            MessageBox.Show(Resources.Resources.Manager_Msg_EcheanceDateInvalide, Resources.Resources.Manager_Msg_EcheanceDateInvalide_Capion, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    Case TypeCodeLicence.DEFINITIF
                        ' rien à faire
                End Select

                Dim OffsetTypeAddin As Integer = 0

                ' Types not listed keep an offset of 0.
                Select Case m_TypeAddin
                    Case MelviBex.TypeAddin.GRAVITY
                        OffsetTypeAddin = 4
                    ' Probleme, le client à déjà créer des licences avec un offset à 0 et comme le composant SIG était dans le même module que POINTCLOUD
                    ' Il est impossible de modifier la bibliothèque, car il y'aurait une erreur de génération de clé par module.
                    Case MelviBex.TypeAddin.POINTCLOUD, MelviBex.TypeAddin.SELREVEL
                        OffsetTypeAddin = 0
                End Select
                If blnDateValide Then
                    ' Each key shifts every identifier character by its own base (32, 64, 128 or
                    ' 256) plus the licence type, the position and the offset. For key 2 with day
                    ' 15 and offset 4, 'A' (65) at position 3 gives index 65 - 32 + 64 + t + 3 +
                    ' 19 = 119 + t, where t is the numeric TypeLicence value.
                    m_Gen_Key_1 = GetKey(32, OffsetTypeAddin, DataLicence.TypeLicence)
                    m_Gen_Key_2 = GetKey(64, m_DayEcheance + OffsetTypeAddin, DataLicence.TypeLicence)
                    m_Gen_Key_3 = GetKey(128, m_MonthEcheance + OffsetTypeAddin, DataLicence.TypeLicence)
                    m_Gen_Key_4 = GetKey(256, m_YearEcheance + OffsetTypeAddin, DataLicence.TypeLicence)
                    ' Key 5 is always generated empty, so SetKeysValide accepts a stored Key_5
                    ' only when it is empty too.
                    m_Gen_Key_5 = String.Empty
                Else
                    m_Gen_Key_1 = String.Empty
                    m_Gen_Key_2 = String.Empty
                    m_Gen_Key_3 = String.Empty
                    m_Gen_Key_4 = String.Empty
                    m_Gen_Key_5 = String.Empty
                End If

                ' SetDataKeyGeneration must run before SetKeysValide, because the latter compares
                ' stored keys with the KeyGen values the former writes.
                SetDataKeyGeneration()
                SetKeysValide()

                Return True

            Catch ex As Exception

            End Try

        End Function

        ''' <summary>
        ''' The table must be long enough for the largest index. For a 12-character identifier on
        ''' key 4, that is the highest character code minus 32, plus 256, the licence type, 11 and
        ''' the offset.
        ''' </summary>
        Public Function GetKey(CodeId As Integer, Offset As Integer, TypeLicence As TypeLicence) As String

            Dim CodeKey As String = String.Empty
            If m_Ident.Length > 0 AndAlso m_InputString <> String.Empty Then
                ' Spaces and hyphens are removed again, so each key has one character per
                ' identifier character: 12 for a standard identifier.
                Dim CodeIdent As String = m_Ident.Replace(" ", "").Replace("-", "").Trim()
                If CodeIdent.Length > 0 Then
                    Dim indexS As Integer
                    Dim StrIndex As Integer
                    For indexS = 0 To CodeIdent.Length - 1
                        StrIndex = Convert.ToInt16(Convert.ToChar(CodeIdent.Substring(indexS, 1))) - 32 + CodeId + TypeLicence + indexS + Offset
                        CodeKey = CodeKey + m_InputString.Substring(StrIndex, 1)
                    Next
                End If
            End If

            Return CodeKey

        End Function

        ''' <summary>
        ''' Copies the regenerated keys into the current DataLicence, and does nothing when it is
        ''' Nothing.
        ''' </summary>
        Private Sub SetDataKeyGeneration()

            If DataLicence IsNot Nothing Then
                With DataLicence
                    .KeyGen_1 = m_Gen_Key_1
                    .KeyGen_2 = m_Gen_Key_2
                    .KeyGen_3 = m_Gen_Key_3
                    .KeyGen_4 = m_Gen_Key_4
                    .KeyGen_5 = m_Gen_Key_5
                End With
            End If

        End Sub

        Private Sub SetKeysValide()

            If DataLicence IsNot Nothing Then
                With DataLicence
                    ' An empty generated key never validates, so a failed due-date check
                    ' invalidates keys 1 to 4 whatever is stored.
                    m_Key_1_Valide = (.KeyGen_1 <> String.Empty AndAlso .Key_1 = .KeyGen_1)
                    m_Key_2_Valide = (.KeyGen_2 <> String.Empty AndAlso .Key_2 = .KeyGen_2)
                    m_Key_3_Valide = (.KeyGen_3 <> String.Empty AndAlso .Key_3 = .KeyGen_3)
                    m_Key_4_Valide = (.KeyGen_4 <> String.Empty AndAlso .Key_4 = .KeyGen_4)
                    m_Key_5_Valide = (.Key_5 = .KeyGen_5)
                End With
            End If

        End Sub

        ''' <summary>
        ''' Reads GuidId through CsRegistre.GetHKCRRegGuid, removes the hyphens and takes the 12
        ''' characters after the first one. A value with fewer than 13 characters after hyphen
        ''' removal makes Substring throw; the empty catch turns that into an empty result, and
        ''' callers then use DEFAULT_GUID_ID.
        ''' </summary>
        Public Function GetGuidId() As String

            Dim valueGuid As String = String.Empty

            Try
                Dim CodeGUID As String = CsRegistre.GetHKCRRegGuid("GuidId")
                If CodeGUID.Length > 0 Then
                    valueGuid = CodeGUID.Replace("-", "").Substring(1, 12)
                End If
            Catch ex As Exception
            End Try

            Return valueGuid

        End Function

        ''' <summary>
        ''' Détermine le nombre de jours qui reste avant que l'addin devienne non fonctionel
        ''' </summary>
        Public Function GetEndOfTrialDays() As Integer

            ' Counts down from the first-launch date: a first launch 10 days ago gives 30 - 10 =
            ' 20, and 30 or more days ago gives 0.
            Dim DayEndOfTrial As Integer = 0
            Dim DateTrial As Date = Nothing
            Dim DateAujourdhui As Date = Nothing
            Dim FirstDate As Long

            Try
                ' Date du premier lancement
                FirstDate = CsRegistre.GetHKCRRegDate("ProgId", New Date(1970, 1, 1).ToFileTime)

                Dim CsDate As Date = Date.FromFileTime(FirstDate)
                ' The time of day is dropped on both sides, so TotalDays is a whole number and
                ' CInt does not round.
                DateTrial = New Date(CsDate.Year, CsDate.Month, CsDate.Day)
                ' Date du jour
                DateAujourdhui = Date.Today()

                ' A stored zero leaves the result at 0 and m_DateFirst unchanged.
                If FirstDate <> 0 Then
                    Dim d As TimeSpan = DateAujourdhui.Subtract(DateTrial)
                    Dim DiffInDays As Integer = CInt(d.TotalDays)
                    m_DateFirst = DateTrial
                    ' A first date in the future gives a negative difference, and therefore more
                    ' than 30 days left.
                    If DiffInDays < LIC_VALIDATE_DAY Then
                        DayEndOfTrial = LIC_VALIDATE_DAY - DiffInDays
                    End If
                End If

            Catch ex As Exception
                ' Any failure, such as an out-of-range FileTime in FromFileTime, gives 0, which
                ' GetValidLicence treats as Invalid.
                Return 0
            End Try

            Return DayEndOfTrial

        End Function

        ''' <summary>
        ''' Returns the days from today to the due date given by the licence registry helper,
        ''' negative once it has passed; a due date 5 days ahead gives 5. Any failure returns 0, the
        ''' same value as a due date of today.
        ''' </summary>
        Public Shared Function GetEndOfEcheanceDays() As Integer

            Try
                Dim DateEcheance As Date = Registre.CsLicenceRegistre.GetEcheanceLicence()

                Dim CsDate As Date = New Date(DateEcheance.Year, DateEcheance.Month, DateEcheance.Day)
                Dim DateAujourdhui As Date = Date.Today()

                Dim d As TimeSpan = CsDate.Subtract(DateAujourdhui)
                Dim DiffInDays As Integer = CInt(d.TotalDays)

                Return DiffInDays

            Catch ex As Exception
                Return 0
            End Try

        End Function

        ''' <summary>
        ''' Converti le FileTime du registre en date
        ''' </summary>
        Public Function GetStartDate() As Date

            ' Returns the date part of the ProgId0 FileTime read through GetHKCURegDate. A zero
            ' value or any failure returns Nothing, which for Date is Date.MinValue.
            Dim startDate As Date = Nothing

            Try
                Dim FileTime As Long
                FileTime = CsRegistre.GetHKCURegDate("ProgId0", 0)
                If FileTime = 0 Then Return startDate

                Dim CsDate As Date = Date.FromFileTime(FileTime)
                startDate = New Date(CsDate.Year, CsDate.Month, CsDate.Day)
                Dim DateAujourdhui As Date = Date.Today()

            Catch ex As Exception
            End Try

            Return startDate

        End Function

        ''' <summary>
        ''' Converti le FileTime du registre en date
        ''' </summary>
        Public Function GetInstallDate() As Date

            ' Same pattern as GetStartDate, reading ProgId instead; Date.MinValue means no usable
            ' value.
            Dim installDate As Date = Nothing

            Try
                Dim FileTime As Long
                FileTime = CsRegistre.GetHKCURegDate("ProgId", 0)
                If FileTime = 0 Then Return installDate

                Dim CsDate As Date = Date.FromFileTime(FileTime)
                installDate = New Date(CsDate.Year, CsDate.Month, CsDate.Day)

                Dim DateAujourdhui As Date = Date.Today()

            Catch ex As Exception
            End Try

            Return installDate

        End Function

        ''' <summary>
        ''' Same pattern again for ProgId1; callers must treat Date.MinValue as no end date.
        ''' </summary>
        Public Shared Function GetEndDate() As Date

            Dim endDate As Date = Nothing
            Try
                Dim FileTime As Long
                FileTime = CsRegistre.GetHKCURegDate("ProgId1", 0)
                If FileTime = 0 Then Return endDate

                Dim CsDate As Date = Date.FromFileTime(FileTime)
                endDate = New Date(CsDate.Year, CsDate.Month, CsDate.Day)
                Dim DateAujourdhui As Date = Date.Today()

            Catch ex As Exception
            End Try

            Return endDate

        End Function

        Public Shared Function GetFirstDate() As Long
            ' The current time is the fallback argument here, unlike GetEndOfTrialDays, which
            ' passes a far-past one.
            Return CsRegistre.GetHKCRRegDate("ProgId", Date.Now.ToFileTime())
        End Function

        Public Shared Function SetFirstDate(lDate As Long) As Boolean
            ' Writes the raw FileTime that GetEndOfTrialDays counts from.
            Return CsRegistre.SetHKCRRegDate("ProgId", lDate)
        End Function

        Public Shared Function SetFirstDate(NewDate As Date) As Boolean
            ' Validates the date first. An invalid one shows an error box, and the function
            ' returns its default False without writing.
            If CsDateConverter.DateValide(NewDate, False) Then
                Return CsRegistre.SetHKCRRegDate("ProgId", NewDate.ToFileTime())
            Else
                MessageBox.Show(Resources.Resources.Manager_Msg_DateInvalide, "SetFirstDate", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Function

        ''' <summary>
        ''' Stores the current time as the first-launch date, so GetEndOfTrialDays then starts its
        ''' count from today.
        ''' </summary>
        Public Shared Sub ClearFirstDate()
            Dim dateNow As Date = Date.Now
            CsRegistre.SetHKCRRegDate("ProgId", dateNow.ToFileTime)
        End Sub

        ''' <summary>
        ''' Removes spaces and hyphens, turning a formatted key into its compact form.
        ''' </summary>
        Private Shared Function ConvertCode(Key As String) As String
            Return Key.Replace(" ", String.Empty).Trim().Replace("-", String.Empty).Trim()
        End Function

        ''' <summary>
        ''' Reads the five stored keys through the licence registry helper when the HKLM licence key
        ''' exists, and otherwise clears all five to empty strings. DataLicence must not be Nothing
        ''' when this runs.
        ''' </summary>
        Private Sub GetKeysRegValues()

            With DataLicence
                If CsRegistre.ExistFullKey(MelviBex.RegRootKey.HKLM, "SOFTWARE\SELRILIN\Licence\SELREVEL") Then
                    .Key_1 = Registre.CsLicenceRegistre.GetLicenceKey("Key_1")
                    .Key_2 = Registre.CsLicenceRegistre.GetLicenceKey("Key_2")
                    .Key_3 = Registre.CsLicenceRegistre.GetLicenceKey("Key_3")
                    .Key_4 = Registre.CsLicenceRegistre.GetLicenceKey("Key_4")
                    .Key_5 = Registre.CsLicenceRegistre.GetLicenceKey("Key_5")
                Else
                    .Key_1 = String.Empty
                    .Key_2 = String.Empty
                    .Key_3 = String.Empty
                    .Key_4 = String.Empty
                    .Key_5 = String.Empty
                End If
            End With
        End Sub

        ''' <summary>
        ''' Builds a plain-text code request in this order: header, blank line, the identifier
        ''' formatted with spaces, blank line, the contact fields of DataLicence one per
        ''' CRLF-terminated line, then the remark after another blank line. The VB Trim function
        ''' returns an empty string for Nothing, so missing fields give empty values rather than
        ''' errors.
        ''' </summary>
        Public Function GetMailBody(RemarqueEmailMessage As String) As String

            Dim sbm As StringBuilder = New StringBuilder()
            sbm.Append(Resources.Resources.Lic_TxtMailBody_RequestCode)
            sbm.Append(ControlChars.CrLf)
            sbm.Append(ControlChars.CrLf)
            sbm.Append(Resources.Resources.Lic_TxtMailBody_Ident)
            sbm.Append(Trim(IdentFormat.FormatKey(Ident, " ")))
            sbm.Append(ControlChars.CrLf)
            sbm.Append(ControlChars.CrLf)
            sbm.Append(Resources.Resources.Lic_TxtMailBody_Entreprise)
            sbm.Append(Trim(DataLicence.Entreprise))
            sbm.Append(ControlChars.CrLf)
            sbm.Append(Resources.Resources.Lic_TxtMailBody_Nom)
            sbm.Append(Trim(DataLicence.Nom))
            sbm.Append(ControlChars.CrLf)
            sbm.Append(Resources.Resources.Lic_TxtMailBody_Prenom)
            sbm.Append(Trim(DataLicence.Prenom))
            sbm.Append(ControlChars.CrLf)
            sbm.Append(Resources.Resources.Lic_TxtMailBody_Adresse)
            sbm.Append(Trim(DataLicence.Adresse))
            sbm.Append(ControlChars.CrLf)
            sbm.Append(Resources.Resources.Lic_TxtMailBody_CodePostal)
            sbm.Append(Trim(DataLicence.CodePostal))
            sbm.Append(ControlChars.CrLf)
            sbm.Append(Resources.Resources.Lic_TxtMailBody_Ville)
            sbm.Append(Trim(DataLicence.Ville))
            sbm.Append(ControlChars.CrLf)
            sbm.Append(Resources.Resources.Lic_TxtMailBody_NoTel)
            sbm.Append(Trim(DataLicence.NoTel))
            sbm.Append(ControlChars.CrLf)
            sbm.Append(Resources.Resources.Lic_TxtMailBody_NoMobile)
            sbm.Append(Trim(DataLicence.NoMobile))
            sbm.Append(ControlChars.CrLf)
            sbm.Append(Resources.Resources.Lic_TxtMailBody_AdresseEmail)
            sbm.Append(Trim(DataLicence.SendFrom))
            sbm.Append(ControlChars.CrLf)
            sbm.Append(ControlChars.CrLf)
            sbm.Append(Resources.Resources.Lic_TxtMailBody_Remarque)
            sbm.Append(Trim(RemarqueEmailMessage))
            sbm.Append(ControlChars.CrLf)

            Return sbm.ToString()

        End Function

#End Region

    End Class

#End Region

End Namespace
