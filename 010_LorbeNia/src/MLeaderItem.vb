Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD.Geometry

Imports ssED = MelviBex.CSCurrentContUtils

''' <summary>
''' Objeto para definición de elementos MLeader.
''' </summary>
Public Class MLeaderItem

    ''' <summary>
    ''' The constructor sets nothing, so properties without an initializer start at their type's
    ''' default: 0 for numbers, ObjectId.Null for ids, Nothing for Color and MText, and a zero
    ''' Scale3d.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' Tipo de linea base
    Public Property LeaderLineType As LeaderType
    ''' <summary>
    ''' There is no initializer, so this holds the LineWeight member whose value is 0 until it is
    ''' set.
    ''' </summary>
    Public Property LeaderLineWeight As LineWeight
    ''' Color de linea base
    Public Property LeaderLineColor As Color
    ''' Id de simbolo de flecha.

    Public Property ArrowSymbolId As ObjectId
    ''' Tamaño de flecha.

    Public Property ArrowSize As Double
    ''' Tipo de contenido del MLEader.

    Public Property ContentType As ContentType

    ''' Id del bloque asociado al MLeader.
    Public Property BlockId As ObjectId
    ''' Color del bloque.
    Public Property BlockColor As Color

    ''' Rotación del bloque.
    Public Property BlockRotation As Double
    ''' Scala del bloque.
    Public Property BlockScale As Scale3d
    ''' <summary>
    ''' There is no initializer, so this starts at the enum member whose value is 0.
    ''' </summary>
    Public Property BlockConnectionType As BlockConnectionType

    Public Property Annotative As AnnotativeStates

    ''' Tamaño de ruptura del MLeader.
    Public Property BreakSize As Double
    ''' Texto por defecto del MLeader.
    Public Property DefaultMText As MText
    ''' Longitud del dogleg del MLeader.
    Public Property DoglegLength As Double

    ''' Establece la rotación del componente MLeader.
    Public Property EnableBlockRotation As Boolean = False
    ''' Establece el escalado del componente MLeader.
    Public Property EnableBlockScale As Boolean = True
    ''' Establece la visibilidad del Dogleg del MLeader.
    Public Property EnableDogleg As Boolean = False
    ''' Establece la visibilidad del marco que rodea el texto.
    Public Property EnableFrameText As Boolean = False
    ''' Establece la visibilidad de la tangente del Mleader.
    Public Property EnableLanding As Boolean = False
    ''' Restricción de ángulo al MLeader.
    Public Property FirstSegmentAngleConstraint As AngleConstraint = AngleConstraint.None
    ''' Establece el espacio entre el texto y el MLeader.
    Public Property LandingGap As Double = 10
    ''' Id del tipo de linea de MLeader.

    Public Property LeaderLineTypeId As ObjectId
    ''' Establece el número de puntos que puede contener el MLeader.
    Public Property MaxLeaderSegmentsPoints As Integer
    ''' Valor que aplicado define la escala del MLeader.
    Public Property Scale As Double
    ''' Restricción de ángulo al MLeader.
    Public Property SecondSegmentAngleConstraint As AngleConstraint = AngleConstraint.None
    ''' Tipo de alineación del texto.
    Public Property TextAlignmentType As TextAlignmentType = TextAlignmentType.CenterAlignment
    ''' Tipo de rotación del texto.
    Private m_TextAngleType As TextAngleType = TextAngleType.HorizontalAngle
    ''' Tipo de posición del texto con respecto de la base del MLeader.
    Public Property TextAttachmentType As TextAttachmentType = TextAttachmentType.AttachmentMiddle
    ''' Color del texto
    Public Property TextColor As Color = Color.FromColorIndex(ColorMethod.ByAci, 256)
    ''' Altura del texto.
    Public Property TextHeight As Double
    ''' Id del estilo de texto.

    Public Property TextStyleId As ObjectId

    ''' <summary>
    ''' This is a typed wrapper over CollectionBase, which keeps items in an untyped list. Anything
    ''' added through the IList interface that is not an MLeaderItem makes Item throw when it is
    ''' read back.
    ''' </summary>
    Public Class MLeaderCollection
        Inherits System.Collections.CollectionBase

        Public Sub New()

            MyBase.New()
        End Sub
        Public Function Add(Item As MLeaderItem) As Integer

            ' Returns the zero-based index the item was given. CollectionBase rejects Nothing with
            ' ArgumentNullException.
            Return Me.List.Add(Item)
        End Function

        Default Public ReadOnly Property Item(Index As Integer) As MLeaderItem
            Get
                ' An index outside 0 to Count - 1 throws ArgumentOutOfRangeException.
                Return CType(Me.List(Index), MLeaderItem)
            End Get
        End Property

    End Class
End Class
