' Holds customer details, two sets of five key strings, outgoing-mail settings and licence
' settings. Other code fills these in and reads them back through plain read/write properties. The
' constructor takes the provenance from its argument and seeds the licence type, the code type,
' the due date and the request-code mail address. Every other value starts at its field
' initializer or its type default. No property validates, trims or cross-checks its input, so
' keeping related values consistent, such as the two key sets or the port and security settings,
' is left to the callers.
Imports MelviBex

''' <summary>
''' There is no parameterless constructor, so every instance must be created with a provenance
''' value.
''' </summary>
Public Class DataLicenceItem
    Private m_Entreprise As String
    Private m_Nom As String
    Private m_Prenom As String
    Private m_Adresse As String
    Private m_CodePostal As String
    Private m_Ville As String
    Private m_NoTel As String
    Private m_NoMobile As String
    Private m_SendFrom As String
    ''' <summary>
    ''' Ident starts as an empty string, while the other customer and key strings start as Nothing
    ''' until assigned. Readers must handle Nothing for those fields, but not for Ident unless a
    ''' caller sets it to Nothing.
    ''' </summary>
    Private m_Ident As String = String.Empty
    Private m_Key_1 As String
    Private m_Key_2 As String
    Private m_Key_3 As String
    Private m_Key_4 As String
    Private m_Key_5 As String
    ''' <summary>
    ''' The NewKey fields are independent of the Key fields: assigning one set never changes the
    ''' other.
    ''' </summary>
    Private m_NewKey_1 As String
    Private m_NewKey_2 As String
    Private m_NewKey_3 As String
    Private m_NewKey_4 As String
    Private m_NewKey_5 As String
    Private m_EmailRequestCode As String

    Private m_TypeProvenance As MelviBex.TypeDataProvenance
    Private m_DateEcheance As Date
    Private m_TypeLicence As MelviBex.TypeLicence
    Private m_TypeCodeLicence As MelviBex.TypeCodeLicence
    ''' <summary>
    ''' Stays Nothing until IdentRow is assigned, so readers must check for Nothing before using the
    ''' row.
    ''' </summary>
    Private m_IdentRow As MineNor.DsVersionIdents.TblIdentRow
    Private m_LicenceXmlFile As String

    ''' <summary>
    ''' On a fresh instance all mail fields start as empty strings, so no server or credentials are
    ''' configured until callers set them.
    ''' </summary>
    Private m_UserName As String = String.Empty
    Private m_PassWord As String = String.Empty
    Private m_ServeurName As String = String.Empty
    Private m_MailServerType As String = String.Empty
    ''' <summary>
    ''' Defaults to 25, the standard SMTP port. Authentification and Security default to 0 and
    ''' ServeurAuthent to False.
    ''' </summary>
    Private m_Port As Integer = 25
    Private m_Authentification As Integer = 0
    Private m_Security As Integer = 0
    Private m_ServeurAuthent As Boolean = False

    ''' <summary>
    ''' Only the provenance comes from the caller. Every seeded value below can be replaced later
    ''' through its property.
    ''' </summary>
    Public Sub New(ByVal TypeProvenance As TypeDataProvenance)
        m_TypeProvenance = TypeProvenance
        ' The licence type and the code type get fixed default members until the caller assigns
        ' others.
        m_TypeLicence = MelviBex.TypeLicence.SSAwProfessional
        m_TypeCodeLicence = MelviBex.TypeCodeLicence.SSAwValidation
        ' Date.Now is the local time at construction, including the time of day, so two instances
        ' built at different moments get different due dates. Set DateEcheance explicitly when a
        ' specific date is needed.
        m_DateEcheance = Date.Now
        ' Seeds the request-code mail address, which callers can overwrite through
        ' EmailRequestCode.
        m_EmailRequestCode = "code.request@licensing.example"
    End Sub

#Region "Infos Client"

#Region "Properties"

    Public Property Entreprise() As String
        Get
            Return m_Entreprise
        End Get
        Set(ByVal Value As String)
            m_Entreprise = Value
        End Set
    End Property

    Public Property Nom() As String
        Get
            Return m_Nom
        End Get
        Set(ByVal Value As String)
            m_Nom = Value
        End Set
    End Property

    Public Property Prenom() As String
        Get
            Return m_Prenom
        End Get
        Set(ByVal Value As String)
            m_Prenom = Value
        End Set
    End Property

    Public Property Adresse() As String
        Get
            Return m_Adresse
        End Get
        Set(ByVal Value As String)
            m_Adresse = Value
        End Set
    End Property

    Public Property CodePostal() As String
        Get
            Return m_CodePostal
        End Get
        Set(ByVal Value As String)
            m_CodePostal = Value
        End Set
    End Property

    Public Property Ville() As String
        Get
            Return m_Ville
        End Get
        Set(ByVal Value As String)
            m_Ville = Value
        End Set
    End Property

    Public Property NoTel() As String
        Get
            Return m_NoTel
        End Get
        Set(ByVal Value As String)
            m_NoTel = Value
        End Set
    End Property

    Public Property NoMobile() As String
        Get
            Return m_NoMobile
        End Get
        Set(ByVal Value As String)
            m_NoMobile = Value
        End Set
    End Property

    Public Property SendFrom() As String
        Get
            Return m_SendFrom
        End Get
        Set(ByVal Value As String)
            m_SendFrom = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts Nothing, which replaces the empty-string default.
    ''' </summary>
    Public Property Ident() As String
        Get
            Return m_Ident
        End Get
        Set(ByVal Value As String)
            m_Ident = Value
        End Set
    End Property

    ''' <summary>
    ''' Key_1 to Key_5 are five separate strings, with no length or format check and no link between
    ''' them.
    ''' </summary>
    Public Property Key_1() As String
        Get
            Return m_Key_1
        End Get
        Set(ByVal Value As String)
            m_Key_1 = Value
        End Set
    End Property

    Public Property Key_2() As String
        Get
            Return m_Key_2
        End Get
        Set(ByVal Value As String)
            m_Key_2 = Value
        End Set
    End Property

    Public Property Key_3() As String
        Get
            Return m_Key_3
        End Get
        Set(ByVal Value As String)
            m_Key_3 = Value
        End Set
    End Property

    Public Property Key_4() As String
        Get
            Return m_Key_4
        End Get
        Set(ByVal Value As String)
            m_Key_4 = Value
        End Set
    End Property

    Public Property Key_5() As String
        Get
            Return m_Key_5
        End Get
        Set(ByVal Value As String)
            m_Key_5 = Value
        End Set
    End Property

    ''' <summary>
    ''' The NewKey properties behave like the Key properties: each stores exactly what it is given.
    ''' </summary>
    Public Property NewKey_1() As String
        Get
            Return m_NewKey_1
        End Get
        Set(ByVal Value As String)
            m_NewKey_1 = Value
        End Set
    End Property

    Public Property NewKey_2() As String
        Get
            Return m_NewKey_2
        End Get
        Set(ByVal Value As String)
            m_NewKey_2 = Value
        End Set
    End Property

    Public Property NewKey_3() As String
        Get
            Return m_NewKey_3
        End Get
        Set(ByVal Value As String)
            m_NewKey_3 = Value
        End Set
    End Property

    Public Property NewKey_4() As String
        Get
            Return m_NewKey_4
        End Get
        Set(ByVal Value As String)
            m_NewKey_4 = Value
        End Set
    End Property

    Public Property NewKey_5() As String
        Get
            Return m_NewKey_5
        End Get
        Set(ByVal Value As String)
            m_NewKey_5 = Value
        End Set
    End Property

    Public Property EmailRequestCode() As String
        Get
            Return m_EmailRequestCode
        End Get
        Set(ByVal Value As String)
            m_EmailRequestCode = Value
        End Set
    End Property
#End Region

#End Region

#Region "Infos Envoi Email"
    Public Property UserName() As String
        Get
            Return m_UserName
        End Get
        Set(ByVal Value As String)
            m_UserName = Value
        End Set
    End Property

    Public Property PassWord() As String
        Get
            Return m_PassWord
        End Get
        Set(ByVal Value As String)
            m_PassWord = Value
        End Set
    End Property

    ''' <summary>
    ''' Authentification and Security are raw integers with no range check, so any Integer value is
    ''' stored as given.
    ''' </summary>
    Public Property Authentification() As Integer
        Get
            Return m_Authentification
        End Get
        Set(ByVal Value As Integer)
            m_Authentification = Value
        End Set
    End Property

    Public Property ServeurName() As String
        Get
            Return m_ServeurName
        End Get
        Set(ByVal Value As String)
            m_ServeurName = Value
        End Set
    End Property

    Public Property MailServerType() As String
        Get
            Return m_MailServerType
        End Get
        Set(ByVal Value As String)
            m_MailServerType = Value
        End Set
    End Property

    ''' <summary>
    ''' Port accepts any Integer, including zero or negative values, without a check. The default is
    ''' 25 until it is set.
    ''' </summary>
    Public Property Port() As Integer
        Get
            Return m_Port
        End Get
        Set(ByVal Value As Integer)
            m_Port = Value
        End Set
    End Property

    Public Property Security() As Integer
        Get
            Return m_Security
        End Get
        Set(ByVal Value As Integer)
            m_Security = Value
        End Set
    End Property

    ''' <summary>
    ''' ServeurAuthent is a separate flag from the Authentification integer. Setting one does not
    ''' change the other.
    ''' </summary>
    Public Property ServeurAuthent() As Boolean
        Get
            Return m_ServeurAuthent
        End Get
        Set(ByVal Value As Boolean)
            m_ServeurAuthent = Value
        End Set
    End Property

#End Region

#Region "Infos Licence"

#Region "Properties"
    ''' <summary>
    ''' Provenance can be changed after construction, so the constructor argument is only the
    ''' starting value.
    ''' </summary>
    Public Property TypeProvenance() As MelviBex.TypeDataProvenance
        Get
            Return m_TypeProvenance
        End Get
        Set(ByVal Value As MelviBex.TypeDataProvenance)
            m_TypeProvenance = Value
        End Set
    End Property

    Public Property TypeLicence() As MelviBex.TypeLicence
        Get
            Return m_TypeLicence
        End Get
        Set(ByVal Value As MelviBex.TypeLicence)
            m_TypeLicence = Value
        End Set
    End Property

    Public Property TypeCodeLicence() As MelviBex.TypeCodeLicence
        Get
            Return m_TypeCodeLicence
        End Get
        Set(ByVal Value As MelviBex.TypeCodeLicence)
            m_TypeCodeLicence = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter replaces the construction-time default taken from Date.Now.
    ''' </summary>
    Public Property DateEcheance() As Date
        Get
            Return m_DateEcheance
        End Get
        Set(ByVal Value As Date)
            m_DateEcheance = Value
        End Set
    End Property

    ''' <summary>
    ''' Stores the row object itself. Since dataset rows are reference objects, later changes made
    ''' through that row are visible through this property.
    ''' </summary>
    Public Property IdentRow() As MineNor.DsVersionIdents.TblIdentRow
        Get
            Return m_IdentRow
        End Get
        Set(ByVal Value As MineNor.DsVersionIdents.TblIdentRow)
            m_IdentRow = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds only a path string, Nothing until set. The class neither opens nor checks the file.
    ''' </summary>
    Public Property LicenceXmlFile() As String
        Get
            Return m_LicenceXmlFile
        End Get
        Set(ByVal Value As String)
            m_LicenceXmlFile = Value
        End Set
    End Property

#End Region

#End Region

End Class
