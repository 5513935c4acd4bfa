' Holds the properties of one symbol object as plain get/set pairs with no validation or
' cross-checks. Several fields start from preset defaults, while others start as Nothing or zero.
' A ReferenceColl hangs off each item for its references.
Imports System


''' --
''' --   Définition des éléménts de objet Information
''' --
Public Class InformationItem
    'Nom de l'application pour la gestion du XDATA
    Public Const SS_PROP_APPNAME As String = "SELREVEL"
    'Réservé pour SELREVEL, ne pas écrire
    Public Const SS_PROP_RESERVED As String = "RESERVED"

    ''' <summary>
    ''' Default symbol values. DEF_SYMINFO_NOARTICLE and DEF_SYMINFO_DESIGNATION seed m_NoArticle
    ''' and m_Désignation below. m_ObjectType, m_AppName and m_Tarif repeat the same literals
    ''' instead of using the constants, so editing a constant alone does not change those defaults.
    ''' </summary>
    Public Const DEF_SYMINFO_OBJECTTYPE As String = "SS_SYMBOLE"
    Public Const DEF_SYMINFO_BlockName As String = "SS_SYMBOLE"
    Public Const DEF_SYMINFO_TARIF As String = "SELREVEL"
    Public Const DEF_SYMINFO_NOARTICLE As String = "999.999"
    Public Const DEF_SYMINFO_DESIGNATION As String = "Symbole SELREVEL"

    ''' <summary>
    ''' Long value exposed through Handle; it stays 0 until set.
    ''' </summary>
    Private m_Handle As Long

    'NOM:  SS_PROP_APPNAME = "SELREVEL" 
    Private m_AppName As String = "SELREVEL"
    Private m_AppVersion As String = "2025.13.00"
    ''' <summary>
    ''' m_AppGroupe, m_AppModule and m_AppMacro have no initializer, so they read as Nothing until
    ''' assigned.
    ''' </summary>
    Private m_AppGroupe As String
    Private m_AppModule As String
    Private m_AppMacro As String

    Private m_ObjectType As String = "SS_SYMBOLE"
    ''' <summary>
    ''' The file path fields and m_BlockName start as Nothing. m_BlockName does not take
    ''' DEF_SYMINFO_BlockName automatically.
    ''' </summary>
    Private m_FileShortPath As String
    Private m_FilePath As String
    Private m_FileName As String
    Private m_BlockName As String
    Private m_IsDynamic As Boolean
    ''' <summary>
    ''' m_AsReference and m_NbReference are independent of each other and of the Reference
    ''' collection. Adding entries to Reference does not update them, so callers must keep them in
    ''' step.
    ''' </summary>
    Private m_AsReference As Boolean
    Private m_NbReference As Integer = 0
    Private m_Tarif As String = "SELREVEL"
    Private m_NoArticle As String = DEF_SYMINFO_NOARTICLE
    Private m_Désignation As String = DEF_SYMINFO_DESIGNATION
    Private m_TexteEti As String = String.Empty
    ''' <summary>
    ''' Defaults to TypeView.Tous, so a new item has that view until Vue is set.
    ''' </summary>
    Private m_Vue As TypeView = TypeView.Tous
    ''' <summary>
    ''' Quantity starts at 1, whereas ReferenceItem quantities start at 0.
    ''' </summary>
    Private m_Qte As Double = 1
    Private m_NoTroncon As Integer = 0
    Private m_Longueur As Double = 0
    ''' <summary>
    ''' The diameter is kept as a string defaulting to "0", unlike the other Prp values, which are
    ''' Double and default to 0.
    ''' </summary>
    Private m_PrpDiamètre As String = "0"
    Private m_PrpLongueur As Double = 0
    Private m_PrpHdépart As Double = 0
    Private m_PrpHfin As Double = 0
    Private m_PrpLtotal As Double = 0

    ''' --------------------------------
    ''' | Collection des references     |
    ''' --------------------------------
    Private m_Reference As ReferenceColl

    ''' --------------------------------
    ''' | Properties de SS_Information  |
    ''' --------------------------------
    Public Property AppName() As String
        Get
            Return m_AppName
        End Get
        Set(ByVal Value As String)
            m_AppName = Value
        End Set
    End Property

    Public Property AppVersion() As String
        Get
            Return m_AppVersion
        End Get
        Set(ByVal Value As String)
            m_AppVersion = Value
        End Set
    End Property

    Public Property AppGroupe() As String
        Get
            Return m_AppGroupe
        End Get
        Set(ByVal Value As String)
            m_AppGroupe = Value
        End Set
    End Property

    Public Property AppModule() As String
        Get
            Return m_AppModule
        End Get
        Set(ByVal Value As String)
            m_AppModule = Value
        End Set
    End Property

    Public Property AppMacro() As String
        Get
            Return m_AppMacro
        End Get
        Set(ByVal Value As String)
            m_AppMacro = Value
        End Set
    End Property

    Public Property Handle() As Long
        Get
            ' Assigning to the property name returns the value in the same way as Return.
            Handle = m_Handle
        End Get
        Set(ByVal Value As Long)
            m_Handle = Value
        End Set
    End Property

    Public Property ObjectType() As String
        Get
            Return m_ObjectType
        End Get
        Set(ByVal Value As String)
            m_ObjectType = Value
        End Set
    End Property


    Public Property FileShortPath() As String
        Get
            Return m_FileShortPath
        End Get
        Set(ByVal Value As String)
            m_FileShortPath = Value
        End Set
    End Property

    Public Property FilePath() As String
        Get
            Return m_FilePath
        End Get

        Set(ByVal Value As String)
            m_FilePath = Value
        End Set
    End Property

    Public Property FileName() As String
        Get
            Return m_FileName
        End Get
        Set(ByVal Value As String)
            m_FileName = Value
        End Set
    End Property

    Public Property BlockName() As String
        Get
            Return m_BlockName
        End Get
        Set(ByVal Value As String)
            m_BlockName = Value
        End Set
    End Property

    Public Property IsDynamic() As Boolean
        Get
            Return m_IsDynamic
        End Get
        Set(ByVal Value As Boolean)
            m_IsDynamic = Value
        End Set
    End Property

    Public Property AsReference() As Boolean
        Get
            Return m_AsReference
        End Get
        Set(ByVal Value As Boolean)
            m_AsReference = Value
        End Set
    End Property

    Public Property NbReference() As Integer
        Get
            Return m_NbReference
        End Get
        Set(ByVal Value As Integer)
            m_NbReference = Value
        End Set
    End Property

    Public Property Tarif() As String
        Get
            Return m_Tarif
        End Get
        Set(ByVal Value As String)
            m_Tarif = Value
        End Set
    End Property

    Public Property NoArticle() As String
        Get
            Return m_NoArticle
        End Get
        Set(ByVal Value As String)
            m_NoArticle = Value
        End Set
    End Property

    Public Property Désignation() As String
        Get
            Return m_Désignation
        End Get
        Set(ByVal Value As String)
            m_Désignation = Value
        End Set
    End Property

    Public Property TexteEti() As String
        Get
            Return m_TexteEti
        End Get
        Set(ByVal Value As String)
            m_TexteEti = Value
        End Set
    End Property

    Public Property Qte() As Double
        Get
            Return m_Qte
        End Get
        Set(ByVal Value As Double)
            m_Qte = Value
        End Set
    End Property

    Public Property Longueur() As Double
        Get
            Return m_Longueur
        End Get
        Set(ByVal Value As Double)
            m_Longueur = Value
        End Set
    End Property

    Public Property NoTroncon() As Integer
        Get
            Return m_NoTroncon
        End Get
        Set(ByVal Value As Integer)
            m_NoTroncon = Value
        End Set
    End Property

    Public Property Vue() As TypeView
        Get
            Return m_Vue
        End Get
        Set(ByVal Value As TypeView)
            m_Vue = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the given collection itself, so changes made through either reference show
    ''' up in both.
    ''' </summary>
    Public Property Reference() As ReferenceColl
        Get
            Return m_Reference
        End Get
        Set(ByVal Value As ReferenceColl)
            m_Reference = Value
        End Set
    End Property

    Public Property PrpDiamètre() As String
        Get
            Return m_PrpDiamètre
        End Get
        Set(ByVal Value As String)
            m_PrpDiamètre = Value
        End Set
    End Property

    Public Property PrpLongueur() As Double
        Get
            Return m_PrpLongueur
        End Get
        Set(ByVal Value As Double)
            m_PrpLongueur = Value
        End Set
    End Property

    Public Property PrpHdépart() As Double
        Get
            Return m_PrpHdépart
        End Get
        Set(ByVal Value As Double)
            m_PrpHdépart = Value
        End Set
    End Property

    Public Property PrpHfin() As Double
        Get
            Return m_PrpHfin
        End Get
        Set(ByVal Value As Double)
            m_PrpHfin = Value
        End Set
    End Property

    Public Property PrpLtotal() As Double
        Get
            Return m_PrpLtotal
        End Get
        Set(ByVal Value As Double)
            m_PrpLtotal = Value
        End Set
    End Property

End Class
