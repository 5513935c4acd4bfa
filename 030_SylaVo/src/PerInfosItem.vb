Imports MelviBex

''' <summary>
''' One opening's record, passed to and returned from CsAcPerXrecord. Every new instance reads its
''' defaults from the registry.
''' </summary>
Public Class PerInfosItem
#Region "Membres privés"
    ''' <summary>
    ''' AppName is a fixed literal rather than a registry value, so every record starts with it
    ''' until the AppName setter replaces it.
    ''' </summary>
    Private m_AppName As String = "SELREVEL"
    Private m_AppVersion As String
    ''' <summary>
    ''' AppGroupe, AppModule and AppMacro have no initializer and the constructor leaves them alone,
    ''' so they read as Nothing until a caller assigns them.
    ''' </summary>
    Private m_AppGroupe As String
    Private m_AppModule As String
    Private m_AppMacro As String
    ''' <summary>
    ''' Holds the same literal as the registry section that the constructor reads BaseName, Tarif,
    ''' NoArticle and Désignation from.
    ''' </summary>
    Private m_ObjectType As String = "SSPERCEMENT"
    Private m_SymboleName As String = ""
    ''' <summary>
    ''' The field starts as Nothing, but the constructor sets it to an empty string, so a new record
    ''' returns an empty string here.
    ''' </summary>
    Private m_SymbolePath As String
    ''' <summary>
    ''' Starts at 0, both as the Integer default and through the explicit assignment in the
    ''' constructor.
    ''' </summary>
    Private m_NbReference As Integer
    ''' <summary>
    ''' BaseName, Tarif, NoArticle and Désignation come from the current user's SSPERCEMENT section.
    ''' For example, with no NoArticle entry the record gets "999.999".
    ''' </summary>
    Private m_BaseName As String
    Private m_Tarif As String
    Private m_NoArticle As String
    Private m_Désignation As String
    ''' <summary>
    ''' The constructor resets TexteEti to an empty string, unlike TypeSIA, Style, Genre and the
    ''' other later text fields, which start as Nothing.
    ''' </summary>
    Private m_TexteEti As String
    ''' <summary>
    ''' Starts at 1, so a record whose quantity is never set counts as one.
    ''' </summary>
    Private m_Qte As Double = 1
    ''' <summary>
    ''' A value of 0 means no label is linked, which is how AsEtiquette reads it.
    ''' </summary>
    Private m_HandleEti As Long = 0
    ''' <summary>
    ''' Starts at 0 like HandleEti. The two handles are stored separately, and nothing here keeps
    ''' them consistent with each other.
    ''' </summary>
    Private m_HandlePer As Long = 0
    ''' <summary>
    ''' Sizes are in millimetres and are whole numbers after MajPerInfosItem rounds them.
    ''' </summary>
    Private m_Diamètre As Double
    Private m_Longueur As Double
    Private m_Largeur As Double
    Private m_Hauteur As Double
    ''' <summary>
    ''' Stays None until a known type code sets Horizontal or Vertical.
    ''' </summary>
    Private m_TypePer As TypePer
    ''' <summary>
    ''' TypeSIA, Style and Genre start as Nothing, so code that reads them before assigning them
    ''' must allow for that.
    ''' </summary>
    Private m_TypeSIA As String
    Private m_Style As String
    Private m_Genre As String
    ''' <summary>
    ''' Built by MajPerInfosItem from the type code and sizes, for example "OD 30/20cm".
    ''' </summary>
    Private m_GenreDim As String
    ''' <summary>
    ''' RefSolValue defaults to 0, while RefSolText and PrefixRefSol start as Nothing. This class
    ''' does not keep the number and its text in step.
    ''' </summary>
    Private m_RefSolValue As Double
    Private m_RefSolText As String
    Private m_PrefixRefSol As String

    ''' <summary>
    ''' Both start as True, so a record that never sets them keeps True.
    ''' </summary>
    Private m_StyleColor As Boolean = True
    Private m_StyleSIA As Boolean = True
#End Region

    ''' <summary>
    ''' Runs for every record, including each one built by MajPerInfosItem, and values assigned
    ''' afterwards replace these defaults. The literal values are used only when a registry entry is
    ''' missing.
    ''' </summary>
    Public Sub New()
        ' String.Empty.ToString is just an empty string passed as the fallback, and the trailing
        ' ToString converts the object the lookup returns into the stored String.
        m_AppVersion = CsRegistreApp.GetRegUserApplication_Value("AppVersion", TypeRegValue.String, String.Empty.ToString).ToString
        ' The four GetRegSZ reads are independent, so a single missing entry falls back on its own
        ' while the others keep their stored values.
        m_BaseName = CsRegistre.GetRegSZ(RegRootKey.CURRENT_USER, "SSPERCEMENT", "BaseName", "SSCVSE.accdb", False)
        m_Tarif = CsRegistre.GetRegSZ(RegRootKey.CURRENT_USER, "SSPERCEMENT", "Tarif", "SELREVEL", False)
        m_NoArticle = CsRegistre.GetRegSZ(RegRootKey.CURRENT_USER, "SSPERCEMENT", "NoArticle", "999.999", False)
        m_Désignation = CsRegistre.GetRegSZ(RegRootKey.CURRENT_USER, "SSPERCEMENT", "Désignation", "Percement", False)
        ' Field initializers have already run before this body, so these assignments set the final
        ' starting state of a new record.
        m_TypePer = SylaVo.TypePer.None
        m_SymbolePath = String.Empty
        m_TexteEti = String.Empty
        m_NbReference = 0
    End Sub

#Region "Membres publics"
    ''' <summary>
    ''' Every property below passes straight through to its field with no checks, so any value,
    ''' including Nothing, 0 or a negative number, is stored as given.
    ''' </summary>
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

    Public Property ObjectType() As String
        Get
            Return m_ObjectType
        End Get
        Set(ByVal Value As String)
            m_ObjectType = Value
        End Set
    End Property

    ''' <summary>
    ''' SymboleName gets its empty string from the field initializer, and SymbolePath gets its empty
    ''' string from the constructor.
    ''' </summary>
    Public Property SymboleName() As String
        Get
            Return m_SymboleName
        End Get
        Set(ByVal Value As String)
            m_SymboleName = Value
        End Set
    End Property

    Public Property SymbolePath() As String
        Get
            Return m_SymbolePath
        End Get
        Set(ByVal Value As String)
            m_SymbolePath = Value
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

    Public Property BaseName() As String
        Get
            Return m_BaseName
        End Get
        Set(ByVal Value As String)
            m_BaseName = Value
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

    ''' <summary>
    ''' Setting 0 here replaces the starting count of one, and no check rejects a zero or negative
    ''' quantity.
    ''' </summary>
    Public Property Qte() As Double
        Get
            Return m_Qte
        End Get
        Set(ByVal Value As Double)
            m_Qte = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning 0 returns the record to the no-label state described on the field.
    ''' </summary>
    Public Property HandleEti() As Long
        Get
            Return m_HandleEti
        End Get
        Set(ByVal Value As Long)
            m_HandleEti = Value
        End Set
    End Property

    Public Property HandlePer() As Long
        Get
            Return m_HandlePer
        End Get
        Set(ByVal Value As Long)
            m_HandlePer = Value
        End Set
    End Property

    ''' <summary>
    ''' Sizes are stored exactly as passed, fractions included, because this class does no rounding
    ''' of its own.
    ''' </summary>
    Public Property Diamètre() As Double
        Get
            Return m_Diamètre
        End Get
        Set(ByVal Value As Double)
            m_Diamètre = Value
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

    Public Property Largeur() As Double
        Get
            Return m_Largeur
        End Get
        Set(ByVal Value As Double)
            m_Largeur = Value
        End Set
    End Property

    Public Property Hauteur() As Double
        Get
            Return m_Hauteur
        End Get
        Set(ByVal Value As Double)
            m_Hauteur = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any TypePer value, None included, and has no link to the sizes or to
    ''' GenreDimension.
    ''' </summary>
    Public Property TypePer() As TypePer
        Get
            Return m_TypePer
        End Get
        Set(ByVal Value As TypePer)
            m_TypePer = Value
        End Set
    End Property

    Public Property TypeSIA() As String
        Get
            Return m_TypeSIA
        End Get
        Set(ByVal Value As String)
            m_TypeSIA = Value
        End Set
    End Property

    Public Property Style() As String
        Get
            Return m_Style
        End Get
        Set(ByVal Value As String)
            m_Style = Value
        End Set
    End Property

    Public Property Genre() As String
        Get
            Return m_Genre
        End Get
        Set(ByVal Value As String)
            m_Genre = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposed as GenreDimension although the field is m_GenreDim. The text is not rebuilt here
    ''' when the type or the sizes change.
    ''' </summary>
    Public Property GenreDimension() As String
        Get
            Return m_GenreDim
        End Get
        Set(ByVal Value As String)
            m_GenreDim = Value
        End Set
    End Property

    Public Property RefSolValue() As Double
        Get
            Return m_RefSolValue
        End Get
        Set(ByVal Value As Double)
            m_RefSolValue = Value
        End Set
    End Property

    ''' <summary>
    ''' Backed by m_RefSolText. Setting it does not update RefSolValue, and setting RefSolValue does
    ''' not update it.
    ''' </summary>
    Public Property RefSolTexte() As String
        Get
            Return m_RefSolText
        End Get
        Set(ByVal Value As String)
            m_RefSolText = Value
        End Set
    End Property

    Public Property PrefixRefSol() As String
        Get
            Return m_PrefixRefSol
        End Get
        Set(ByVal Value As String)
            m_PrefixRefSol = Value
        End Set
    End Property

    ''' <summary>
    ''' StyleColor and StyleSIA are independent flags, so changing one leaves the other as it was.
    ''' </summary>
    Public Property StyleColor() As Boolean
        Get
            Return m_StyleColor
        End Get
        Set(ByVal Value As Boolean)
            m_StyleColor = Value
        End Set
    End Property

    Public Property StyleSIA() As Boolean
        Get
            Return m_StyleSIA
        End Get
        Set(ByVal Value As Boolean)
            m_StyleSIA = Value
        End Set
    End Property
#End Region
End Class
