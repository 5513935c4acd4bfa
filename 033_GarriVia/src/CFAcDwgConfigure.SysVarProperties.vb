Imports System.ComponentModel
Imports SSAcShared26r0
Imports SSAcShared26r0.CStFichier
Imports MelviBex
Imports MelviBex.CsFileFolder
Imports RenteNor
Imports SSWpfLicence

Partial Public Class CFAcDwgConfigure
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The constructor sets none of the values behind the properties below, so each property
    ''' returns whatever its backing field starts with until a caller assigns it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' InitializeComponent creates the controls declared above. Anything that reads or fills
        ' them has to come after this call.
        InitNoLgList()
    End Sub

    ''' <summary>
    ''' Field initializers run before the constructor body, so the support path is read once, before
    ''' InitializeComponent. It is not refreshed while the form lives.
    ''' </summary>
    Private m_SupportPath As String = CsFileFolder.GetCurrentSupportPath()

    ''' <summary>
    ''' Hidden keeps the Windows Forms designer from writing this value into InitializeComponent, so
    ''' it is never saved with the form layout and exists only at run time. The same attribute is on
    ''' every property below, and a new property should carry it too.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property ATTDIA As Integer
        Set(ByVal Value As Integer)
            ' The value is stored as given, with no range check, rounding or conversion. Only the
            ' backing field changes, so assigning here does not update any control on the form.
            m_ATTDIA = Value
        End Set
        Get
            ' The getter returns the last value the setter stored. Reading it has no side effects
            ' and does not look at the form's controls.
            Return m_ATTDIA
        End Get
    End Property

    ''' <summary>
    ''' CMDDIA follows the same pattern as ATTDIA: an Integer over its own backing field, kept out
    ''' of designer-generated code by the Hidden attribute.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property CMDDIA As Integer
        Set(ByVal Value As Integer)
            m_CMDDIA = Value
        End Set
        Get
            Return m_CMDDIA
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property FILEDIA As Integer
        Set(ByVal Value As Integer)
            ' As with ATTDIA, any Integer is accepted, including negative values and zero.
            m_FILEDIA = Value
        End Set
        Get
            Return m_FILEDIA
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property COORDS As Integer
        Set(ByVal Value As Integer)
            m_COORDS = Value
        End Set
        Get
            Return m_COORDS
        End Get
    End Property

    ''' <summary>
    ''' LUNITS and AUNITS are Integer, so a value with a fraction must be converted before it can be
    ''' stored here. Such a conversion rounds rather than truncates, so 2.5 and 3.5 become 2 and 4.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property LUNITS As Integer
        Set(ByVal Value As Integer)
            m_LUNITS = Value
        End Set
        Get
            Return m_LUNITS
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property AUNITS As Integer
        Set(ByVal Value As Integer)
            m_AUNITS = Value
        End Set
        Get
            Return m_AUNITS
        End Get
    End Property

    ''' <summary>
    ''' LUPREC and AUPREC are kept apart from LUNITS and AUNITS. Changing a unit setting leaves its
    ''' precision as it was, and the reverse holds too.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property LUPREC As Integer
        Set(ByVal Value As Integer)
            m_LUPREC = Value
        End Set
        Get
            Return m_LUPREC
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property AUPREC As Integer
        Set(ByVal Value As Integer)
            m_AUPREC = Value
        End Set
        Get
            Return m_AUPREC
        End Get
    End Property

    ''' <summary>
    ''' From GRIDUNITX on, most values are Double, so fractions are kept exactly as assigned. The X
    ''' and Y halves of each pair are separate fields, and setting one axis never touches the other.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property GRIDUNITX As Double
        Set(ByVal Value As Double)
            m_GRIDUNITX = Value
        End Set
        Get
            Return m_GRIDUNITX
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property GRIDUNITY As Double
        Set(ByVal Value As Double)
            m_GRIDUNITY = Value
        End Set
        Get
            Return m_GRIDUNITY
        End Get
    End Property

    ''' <summary>
    ''' SNAPUNITX and SNAPUNITY have no link to GRIDUNITX and GRIDUNITY. Each of the four values is
    ''' set on its own.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property SNAPUNITX As Double
        Set(ByVal Value As Double)
            m_SNAPUNITX = Value
        End Set
        Get
            Return m_SNAPUNITX
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property SNAPUNITY As Double
        Set(ByVal Value As Double)
            m_SNAPUNITY = Value
        End Set
        Get
            Return m_SNAPUNITY
        End Get
    End Property

    ''' <summary>
    ''' The four limit values are independent. Nothing here checks that a minimum is below its
    ''' maximum, so LIMMINX can hold 10 while LIMMAXX holds 5, and both are returned unchanged.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property LIMMINX As Double
        Set(ByVal Value As Double)
            m_LIMMINX = Value
        End Set
        Get
            Return m_LIMMINX
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property LIMMINY As Double
        Set(ByVal Value As Double)
            m_LIMMINY = Value
        End Set
        Get
            Return m_LIMMINY
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property LIMMAXX As Double
        Set(ByVal Value As Double)
            m_LIMMAXX = Value
        End Set
        Get
            Return m_LIMMAXX
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property LIMMAXY As Double
        Set(ByVal Value As Double)
            m_LIMMAXY = Value
        End Set
        Get
            Return m_LIMMAXY
        End Get
    End Property

    ''' <summary>
    ''' INSBASEX, INSBASEY and INSBASEZ are the only three-axis group in the file. Every other
    ''' coordinate setting has just X and Y.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property INSBASEX As Double
        Set(ByVal Value As Double)
            m_INSBASEX = Value
        End Set
        Get
            Return m_INSBASEX
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property INSBASEY As Double
        Set(ByVal Value As Double)
            m_INSBASEY = Value
        End Set
        Get
            Return m_INSBASEY
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property INSBASEZ As Double
        Set(ByVal Value As Double)
            m_INSBASEZ = Value
        End Set
        Get
            Return m_INSBASEZ
        End Get
    End Property

    ''' <summary>
    ''' LTSCALE stores zero or negative values without complaint, like the other Double properties.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property LTSCALE As Double
        Set(ByVal Value As Double)
            m_LTSCALE = Value
        End Set
        Get
            Return m_LTSCALE
        End Get
    End Property

    ''' <summary>
    ''' PDMODE is an Integer, while PDSIZE below is a Double. The two are stored independently.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property PDMODE As Integer
        Set(ByVal Value As Integer)
            m_PDMODE = Value
        End Set
        Get
            Return m_PDMODE
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property PDSIZE As Double
        Set(ByVal Value As Double)
            m_PDSIZE = Value
        End Set
        Get
            Return m_PDSIZE
        End Get
    End Property

    ''' <summary>
    ''' TEXTFILL is the last of the run-time-only properties. It follows the same store-and-return
    ''' pattern, with no validation, as the rest.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property TEXTFILL As Integer
        Set(ByVal Value As Integer)
            m_TEXTFILL = Value
        End Set
        Get
            ' The getter returns the stored value, or the backing field's starting value if
            ' TEXTFILL was never set.
            Return m_TEXTFILL
        End Get
    End Property

End Class
