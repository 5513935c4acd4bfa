' Holds the state of a licence request form for WPF binding: contact details, an identifier, five
' typed keys each paired with a generated key, licence type and expiry, and mail connection
' settings. Setters store the value and call the base class's NotifyPropertyChanged so bound views
' refresh; several first skip unchanged values. DataAnnotations attributes drive validation:
' Required on contact fields, CustomEmailAddress on both addresses, and Comparison tying each
' Key_n to KeyGen_n. The KeyGen setters notify with an empty name so the paired comparisons are
' re-evaluated. The provenance, flags, row and file members at the end change without any
' notification.
Option Compare Text

Imports System.ComponentModel
Imports MelviBex

Imports Selrevel.Win.FtpUtils
Imports Selrevel.Win.FtpUtils.DataSet
Imports Selrevel.Win.FtpUtils.DataSet.DsVersionIdents

Imports System.ComponentModel.DataAnnotations

Namespace MVVM
''' <summary>
''' ViewBase takes this class as its type argument and supplies NotifyPropertyChanged and the
''' PropertyChanged event handled at the bottom.
''' </summary>
Public Class DataLicenceItem : Inherits ViewBase(Of DataLicenceItem)

    Private m_Entreprise As String
    Private m_Nom As String
    Private m_Prenom As String
    Private m_Adresse As String
    Private m_CodePostal As String
    Private m_Ville As String
    Private m_NoTel As String
    Private m_NoMobile As String
    Private m_SendFrom As String

    Private m_IdentHold As String
    Private m_Ident As String

    ''' <summary>
    ''' Keys entered by the user; each passes validation only when it equals the KeyGen field with
    ''' the same number.
    ''' </summary>
    Private m_Key_1 As String
    Private m_Key_2 As String
    Private m_Key_3 As String
    Private m_Key_4 As String
    Private m_Key_5 As String

    ''' <summary>
    ''' Generated keys the entered keys are compared against; neither constructor sets them, so they
    ''' stay Nothing until assigned.
    ''' </summary>
    Private m_KeyGen_1 As String
    Private m_KeyGen_2 As String
    Private m_KeyGen_3 As String
    Private m_KeyGen_4 As String
    Private m_KeyGen_5 As String
    Private m_EmailRequestCode As String

    Private m_TypeProvenance As TypeDataProvenance
    Private m_DateEcheance As Date
    Private m_TypeLicence As TypeLicence
    Private m_TypeCodeLicence As TypeCodeLicence
    Private m_Souscription As Boolean
    Private m_Update As Boolean

    Private m_IdentRow As DsVersionIdents.TblIdentRow
    Private m_LicenceXmlFile As String

    Private m_UserName As String
    Private m_PassWord As String
    Private m_ServerName As String
    Private m_MailServerType As String

    ''' <summary>
    ''' Numeric mail connection settings; only the port gets a non-zero default.
    ''' </summary>
    Private m_Port As Int32
    Private m_Authentification As Int32
    Private m_Security As Int32

    Private m_ServeurAuthent As Boolean


    ''' <summary>
    ''' Leaves every field at its type default: strings are Nothing, Port is 0 and DateEcheance is
    ''' the minimum Date, so every Required contact field starts invalid, unlike with the other
    ''' constructor.
    ''' </summary>
    Public Sub New()

    End Sub


    ''' <summary>
    ''' Builds a blank request for a provenance and an optional identifier that defaults to an empty
    ''' string.
    ''' </summary>
    Public Sub New(TypeProvenance As TypeDataProvenance, Optional Ident As String = "")

        m_TypeProvenance = TypeProvenance
        m_Ident = Ident

        ' Contact fields start as "-" rather than empty because Required rejects empty strings by
        ' default, so these fields pass validation until the user clears them.
        m_Entreprise = "-"
        m_Nom = "-"
        m_Prenom = "-"
        m_Adresse = "-"
        m_CodePostal = "-"
        m_Ville = "-"
        m_NoTel = "-"
        m_NoMobile = "-"
        m_SendFrom = String.Empty

        m_TypeLicence = TypeLicence.None
        m_TypeCodeLicence = TypeCodeLicence.None
        ' Expiry starts at the current local date and time, not at the start of a day.
        m_DateEcheance = DateTime.Now

        m_Key_1 = String.Empty
        m_Key_2 = String.Empty
        m_Key_3 = String.Empty
        m_Key_4 = String.Empty
        m_Key_5 = String.Empty

        'propriete pour connexion email
        m_UserName = String.Empty
        m_PassWord = String.Empty
        m_ServerName = String.Empty
        m_MailServerType = String.Empty

        ' 465 is the well-known port for SMTP over implicit TLS.
        m_Port = 465
        m_Authentification = 0
        m_Security = 0
        m_ServeurAuthent = False

        m_Souscription = False
        m_Update = False

        ' Starting value of EmailRequestCode, later checked by CustomEmailAddress.
        m_EmailRequestCode = "code.request@keyservice.example"

    End Sub


    ''' <summary>
    ''' Compares with &lt;&gt; under Option Compare Text, so changing only letter case ("acme" to
    ''' "ACME") is neither stored nor notified; Nothing and an empty string also count as equal
    ''' here.
    ''' </summary>
    <Required(ErrorMessage:="Entreprise : est obligatoire")>
    Public Property Entreprise() As String
        Get
            Return m_Entreprise
        End Get
        Set(ByVal value As String)
            If m_Entreprise <> value Then
                m_Entreprise = value
                NotifyPropertyChanged("Entreprise")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Unlike Entreprise, notifies on every assignment even when the value is unchanged; the other
    ''' contact setters behave the same way.
    ''' </summary>
    <Required(ErrorMessage:="Nom : est obligatoire")>
    Public Property Nom() As String
        Get
            Return m_Nom
        End Get
        Set(ByVal value As String)
            m_Nom = value
            NotifyPropertyChanged("Nom")
        End Set
    End Property


    <Required(ErrorMessage:="Prenom : est obligatoire")>
    Public Property Prenom() As String
        Get
            Return m_Prenom
        End Get
        Set(ByVal value As String)
            m_Prenom = value
            NotifyPropertyChanged("Prenom")
        End Set
    End Property


    <Required(ErrorMessage:="Adresse : est obligatoire")>
    Public Property Adresse() As String
        Get
            Return m_Adresse
        End Get
        Set(ByVal value As String)
            m_Adresse = value
            NotifyPropertyChanged("Adresse")
        End Set
    End Property


    <Required(ErrorMessage:="CodePostal : est obligatoire")>
    Public Property CodePostal() As String
        Get
            Return m_CodePostal
        End Get
        Set(ByVal value As String)
            m_CodePostal = value
            NotifyPropertyChanged("CodePostal")
        End Set
    End Property


    <Required(ErrorMessage:="Ville : est obligatoire")>
    Public Property Ville() As String
        Get
            Return m_Ville
        End Get
        Set(ByVal value As String)
            m_Ville = value
            NotifyPropertyChanged("Ville")
        End Set
    End Property


    <Required(ErrorMessage:="NoTel : est obligatoire")>
    Public Property NoTel() As String
        Get
            Return m_NoTel
        End Get
        Set(ByVal value As String)
            m_NoTel = value
            NotifyPropertyChanged("NoTel")
        End Set
    End Property


    <Required(ErrorMessage:="NoMobile : est obligatoire")>
    Public Property NoMobile() As String
        Get
            Return m_NoMobile
        End Get
        Set(ByVal value As String)
            m_NoMobile = value
            NotifyPropertyChanged("NoMobile")
        End Set
    End Property


    ''' <summary>
    ''' Empty after the parameterised constructor and checked only by CustomEmailAddress, with no
    ''' Required attribute.
    ''' </summary>
    <CustomEmailAddress(ErrorMessage:="Email : L'adresse e-mail n'est pas valide")>
    Public Property SendFrom As String
        Get
            Return m_SendFrom
        End Get
        Set(value As String)
            m_SendFrom = value
            NotifyPropertyChanged("SendFrom")
        End Set
    End Property


    Public Property IdentHold As String
        Get
            Return m_IdentHold
        End Get
        Set(value As String)
            m_IdentHold = value
            NotifyPropertyChanged("IdentHold")
        End Set
    End Property


    Public Property Ident As String
        Get
            Return m_Ident
        End Get
        Set(value As String)
            m_Ident = value
            NotifyPropertyChanged("Ident")
        End Set
    End Property


    ''' <summary>
    ''' Object.Equals boxes both enum values and compares them by value, so assigning the same
    ''' licence type again raises nothing.
    ''' </summary>
    Public Property TypeLicence As TypeLicence
        Get
            Return m_TypeLicence
        End Get
        Set(ByVal value As TypeLicence)
            If Not Object.Equals(m_TypeLicence, value) Then
                m_TypeLicence = value
                NotifyPropertyChanged("TypeLicence")
            End If
        End Set
    End Property


    Public Property TypeCodeLicence As TypeCodeLicence
        Get
            Return m_TypeCodeLicence
        End Get
        Set(ByVal value As TypeCodeLicence)
            If Not Object.Equals(m_TypeCodeLicence, value) Then
                m_TypeCodeLicence = value
                NotifyPropertyChanged("TypeCodeLicence")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Equality compares the full Date including the time, so two values on the same day at
    ''' different times still count as a change.
    ''' </summary>
    Public Property DateEcheance As Date
        Get
            Return m_DateEcheance
        End Get
        Set(value As Date)
            If Not Object.Equals(m_DateEcheance, value) Then
                m_DateEcheance = value
                NotifyPropertyChanged("DateEcheance")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Notifies with an empty name rather than "KeyGen_1"; once raised, WPF treats an empty name as
    ''' every property changing, so the Key_1 binding re-reads and its comparison against this value
    ''' runs again.
    ''' </summary>
    Public Property KeyGen_1 As String
        Get
            Return m_KeyGen_1
        End Get
        Set(value As String)
            If Not Object.Equals(m_KeyGen_1, value) Then
                m_KeyGen_1 = value
                NotifyPropertyChanged("")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Comparison names KeyGen_1 with EqualTo, so with KeyGen_1 set to "AB12", Key_1 passes only
    ''' when it is "AB12"; otherwise the key-not-valid message is reported.
    ''' </summary>
    <Comparison("KeyGen_1", ComparisonType.EqualTo, ErrorMessage:="La clé n'est pas valide")>
    Public Property Key_1 As String
        Get
            Return m_Key_1
        End Get
        Set(value As String)
            If Not Object.Equals(m_Key_1, value) Then
                m_Key_1 = value
                NotifyPropertyChanged("Key_1")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same pattern as KeyGen_1, for the second key pair.
    ''' </summary>
    Public Property KeyGen_2 As String
        Get
            Return m_KeyGen_2
        End Get
        Set(value As String)
            If Not Object.Equals(m_KeyGen_2, value) Then
                m_KeyGen_2 = value
                NotifyPropertyChanged("")
            End If
        End Set
    End Property


    <Comparison("KeyGen_2", ComparisonType.EqualTo, ErrorMessage:="La clé n'est pas valide")>
    Public Property Key_2 As String
        Get
            Return m_Key_2
        End Get
        Set(value As String)
            If Not Object.Equals(m_Key_2, value) Then
                m_Key_2 = value
                NotifyPropertyChanged("Key_2")
            End If
        End Set
    End Property
    Public Property KeyGen_3 As String

        Get
            Return m_KeyGen_3
        End Get
        Set(value As String)
            ' Compares through the KeyGen_3 getter instead of the field; both yield the same
            ' stored value.
            If Not Object.Equals(KeyGen_3, value) Then
                m_KeyGen_3 = value
                NotifyPropertyChanged("")
            End If
        End Set
    End Property


    <Comparison("KeyGen_3", ComparisonType.EqualTo, ErrorMessage:="La clé n'est pas valide")>
    Public Property Key_3 As String
        Get
            Return m_Key_3
        End Get
        Set(value As String)
            If Not Object.Equals(m_Key_3, value) Then
                m_Key_3 = value
                NotifyPropertyChanged("Key_3")
            End If
        End Set
    End Property
    Public Property KeyGen_4 As String
        Get
            Return m_KeyGen_4
        End Get
        Set(value As String)
            If Not Object.Equals(KeyGen_4, value) Then
                m_KeyGen_4 = value
                NotifyPropertyChanged("")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Validated against KeyGen_4 in the same way as the first key pair.
    ''' </summary>
    <Comparison("KeyGen_4", ComparisonType.EqualTo, ErrorMessage:="La clé n'est pas valide")>
    Public Property Key_4 As String
        Get
            Return m_Key_4
        End Get
        Set(value As String)
            If Not Object.Equals(m_Key_4, value) Then
                m_Key_4 = value
                NotifyPropertyChanged("Key_4")
            End If
        End Set
    End Property

    Public Property KeyGen_5 As String
        Get
            Return m_KeyGen_5
        End Get
        Set(value As String)
            If Not Object.Equals(KeyGen_5, value) Then
                m_KeyGen_5 = value
                NotifyPropertyChanged("")
            End If
        End Set
    End Property


    <Comparison("KeyGen_5", ComparisonType.EqualTo, ErrorMessage:="La clé n'est pas valide")>
    Public Property Key_5 As String
        Get
            Return m_Key_5
        End Get
        Set(value As String)
            If Not Object.Equals(m_Key_5, value) Then
                m_Key_5 = value
                NotifyPropertyChanged("Key_5")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Notifies without checking for a change and has no Required attribute.
    ''' </summary>
    <CustomEmailAddress(ErrorMessage:="Email : L'adresse e-mail n'est pas valide")>
    Public Property EmailRequestCode As String
        Get
            Return m_EmailRequestCode
        End Get
        Set(value As String)
            m_EmailRequestCode = value
            NotifyPropertyChanged("EmailRequestCode")
        End Set
    End Property

    ''' <summary>
    ''' Mail connection credentials, stored exactly as given with no validation attributes.
    ''' </summary>
    Public Property UserName As String
        Get
            Return m_UserName
        End Get
        Set(value As String)
            m_UserName = value
            NotifyPropertyChanged("UserName")
        End Set
    End Property

    Public Property PassWord As String
        Get
            Return m_PassWord
        End Get
        Set(value As String)
            m_PassWord = value
            NotifyPropertyChanged("PassWord")
        End Set
    End Property

    Public Property ServerName As String
        Get
            Return m_ServerName
        End Get
        Set(value As String)
            m_ServerName = value
            NotifyPropertyChanged("ServerName")
        End Set
    End Property

    Public Property Authentification As Int32
        Get
            Return m_Authentification
        End Get
        Set(value As Int32)
            m_Authentification = value
            NotifyPropertyChanged("Authentification")
        End Set
    End Property

    Public Property MailServerType As String
        Get
            Return m_MailServerType
        End Get
        Set(value As String)
            m_MailServerType = value
            NotifyPropertyChanged("MailServerType")
        End Set
    End Property

    ''' <summary>
    ''' Notifies only when the number actually changes; starts at 465 from the parameterised
    ''' constructor and 0 from the parameterless one.
    ''' </summary>
    Public Property Port As Int32
        Get
            Return m_Port
        End Get
        Set(value As Int32)
            If Not Object.Equals(m_Port, value) Then
                m_Port = value
                NotifyPropertyChanged("Port")
            End If
        End Set
    End Property

    Public Property Security As Int32
        Get
            Return m_Security
        End Get
        Set(value As Int32)
            m_Security = value
            NotifyPropertyChanged("Security")
        End Set
    End Property

    Public Property ServeurAuthent As Boolean
        Get
            Return m_ServeurAuthent
        End Get
        Set(value As Boolean)
            m_ServeurAuthent = value
            NotifyPropertyChanged("ServeurAuthent")
        End Set
    End Property


    ''' <summary>
    ''' Raises no PropertyChanged, so a bound view is not refreshed when code changes it;
    ''' Souscription, Update, IdentRow and LicenceXmlFile behave the same.
    ''' </summary>
    Public Property TypeProvenance As TypeDataProvenance
        Get
            Return m_TypeProvenance
        End Get
        Set(value As TypeDataProvenance)
            m_TypeProvenance = value
        End Set
    End Property

    ''' <summary>
    ''' False after the parameterised constructor, as is Update.
    ''' </summary>
    Public Property Souscription As Boolean
        Get
            Return m_Souscription
        End Get
        Set(value As Boolean)
            m_Souscription = value
        End Set
    End Property

    Public Property Update As Boolean
        Get
            Return m_Update
        End Get
        Set(value As Boolean)
            m_Update = value
        End Set
    End Property

    ''' <summary>
    ''' Raises change notifications for Key_1 through Key_4 so views re-read those keys and re-run
    ''' their comparison checks; no state changes.
    ''' </summary>
    Private Sub NotifyCodesChanged()
        NotifyPropertyChanged("Key_1")
        NotifyPropertyChanged("Key_2")
        NotifyPropertyChanged("Key_3")
        NotifyPropertyChanged("Key_4")
    End Sub

    ''' <summary>
    ''' Holds a row of the typed dataset's TblIdent table by reference, with no notification on
    ''' assignment.
    ''' </summary>
    Public Property IdentRow As TblIdentRow
        Get
            Return m_IdentRow
        End Get
        Set(value As TblIdentRow)
            m_IdentRow = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given, with no check and no notification.
    ''' </summary>
    Public Property LicenceXmlFile As String
        Get
            Return m_LicenceXmlFile
        End Get
        Set(value As String)
            m_LicenceXmlFile = value
        End Set
    End Property

    ''' <summary>
    ''' Receives every PropertyChanged this instance raises, including the empty-name ones from the
    ''' KeyGen setters.
    ''' </summary>
    Private Sub DataLicenceItem_PropertyChanged(sender As Object, e As PropertyChangedEventArgs) Handles Me.PropertyChanged

    End Sub

End Class
End Namespace
