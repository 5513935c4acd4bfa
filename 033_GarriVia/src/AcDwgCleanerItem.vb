' Holds the settings for one drawing cleanup run in a single object: on/off switches for each kind
' of change or deletion, target layer names and color indexes for hatches and solids, and the set
' of object ids to work on. The class performs no cleanup itself; its fields change only through
' the property getters and setters. Most switches default to True, so a new instance asks for
' nearly every operation. The two erase-versus-keep choices for hatches and solids are stored as
' integers and are read and written only through Boolean properties that translate them.
Option Strict On
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry

''' <summary>
''' Each instance is independent: no field is shared between instances, and no property reads or
''' changes any field other than its own.
''' </summary>
Public Class AcDwgCleanerItem
    ''' <summary>
    ''' The block-level switches default to True, so a caller that changes nothing gets these
    ''' operations.
    ''' </summary>
    Private m_OptRefBlocks As Boolean = True
    Private m_OptHatchBlocks As Boolean = True
    Private m_OptSolideBlocks As Boolean = True
    Private m_OptNodalBlocks As Boolean = True
    Private m_OptWipeOutBlocks As Boolean = True
    Private m_OptEntity As Boolean = True
    Private m_OptColorByLayer As Boolean = True
    Private m_OptLineWidth As Boolean = True
    Private m_OptPolylignes As Boolean = True
    Private m_OptNodal As Boolean = True
    Private m_OptMaillage As Boolean = True
    Private m_Opt3DSolide As Boolean = True
    Private m_OptWipeOut As Boolean = True
    Private m_OptHatchSolid As Boolean = True
    Private m_OptHatchSolidInDoc As Boolean = True
    Private m_OptHatchSolidInBlock As Boolean = True
    ''' <summary>
    ''' Unlike most switches, this one and the solid and layer-color switches below have no
    ''' initializer, so they start as False and must be turned on explicitly.
    ''' </summary>
    Private m_OptHatch As Boolean
    ''' <summary>
    ''' The integer mode is 0 (erase) or 1 (keep) when written through EraseHatch; it starts at 0,
    ''' so EraseHatch reads True on a new instance.
    ''' </summary>
    Private m_OptSetHatch As Integer
    ''' <summary>
    ''' Short color index used with the hatch layer; neither this nor the other color-index setters
    ''' checks the range.
    ''' </summary>
    Private m_LayerColorHatch As Short = 7
    ''' <summary>
    ''' Defaults to layer "0", which every AutoCAD drawing contains; the setter accepts any string,
    ''' including Nothing, without checking that the layer exists.
    ''' </summary>
    Private m_LayerHatchName As String = "0"
    Private m_OptSolide As Boolean
    Private m_OptSetSolide As Integer
    Private m_LayerColorSolide As Short = 7
    Private m_LayerSolideName As String = "0"
    Private m_OptLayerColor As Boolean
    ''' <summary>
    ''' Separate from the hatch and solid colors, and applied only where ModLayersColor is set; that
    ''' switch starts as False.
    ''' </summary>
    Private m_LayerColorIndex As Short = 252
    Private m_OptSaveLayersState As Boolean = True
    Private m_OptDimStyle As Boolean = True
    Private m_OptPurgeAll As Boolean = True
    Private m_OptTextStyle As Boolean = True
    Private m_OptZposition As Boolean = True
    Private m_OptAllDrawing As Boolean = True
    ''' <summary>
    ''' Starts as an empty collection, never Nothing, so consumers can read Count without a null
    ''' check until a caller assigns Nothing through the setter.
    ''' </summary>
    Private m_ObjectIdColl As New ObjectIdCollection


    ''' <summary>
    ''' The properties below are plain pass-throughs to fields; some public names differ from their
    ''' field names, for example ModLayersColor for m_OptLayerColor and ModPolylines for
    ''' m_OptPolylignes.
    ''' </summary>
    Public Property ModRefBlocks() As Boolean
        Get
            Return m_OptRefBlocks
        End Get
        Set(ByVal value As Boolean)
            m_OptRefBlocks = value
        End Set
    End Property

    Public Property ModEntity() As Boolean
        Get
            Return m_OptEntity
        End Get
        Set(ByVal value As Boolean)
            m_OptEntity = value
        End Set
    End Property

    Public Property ModColorByLayer() As Boolean
        Get
            Return Me.m_OptColorByLayer
        End Get
        Set(ByVal value As Boolean)

            Me.m_OptColorByLayer = value
        End Set
    End Property

    Public Property ModLayersColor() As Boolean
        Get
            Return Me.m_OptLayerColor
        End Get
        Set(ByVal value As Boolean)

            Me.m_OptLayerColor = value
        End Set
    End Property

    Public Property ModDimStyle() As Boolean
        Get
            Return m_OptDimStyle
        End Get
        Set(ByVal value As Boolean)
            Me.m_OptDimStyle = value
        End Set
    End Property

    Public Property ModLineWidth() As Boolean
        Get
            Return Me.m_OptLineWidth
        End Get
        Set(ByVal value As Boolean)

            Me.m_OptLineWidth = value
        End Set
    End Property

    Public Property ModPolylines() As Boolean
        Get
            Return Me.m_OptPolylignes
        End Get
        Set(ByVal value As Boolean)

            Me.m_OptPolylignes = value
        End Set
    End Property

    Public Property EraseNodal() As Boolean
        Get
            Return Me.m_OptNodal
        End Get
        Set(ByVal value As Boolean)

            Me.m_OptNodal = value
        End Set
    End Property


    Public Property EraseMaillage() As Boolean
        Get
            Return Me.m_OptMaillage
        End Get
        Set(ByVal value As Boolean)
            Me.m_OptMaillage = value
        End Set
    End Property


    Public Property Erase3DSolide() As Boolean
        Get
            Return Me.m_Opt3DSolide
        End Get
        Set(ByVal value As Boolean)

            Me.m_Opt3DSolide = value
        End Set
    End Property

    Public Property SaveLayersState() As Boolean
        Get
            Return Me.m_OptSaveLayersState
        End Get
        Set(ByVal value As Boolean)

            Me.m_OptSaveLayersState = value
        End Set
    End Property

    Public Property PurgeAll() As Boolean
        Get
            Return Me.m_OptPurgeAll
        End Get
        Set(ByVal value As Boolean)

            Me.m_OptPurgeAll = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored value as-is; for example, a new instance reports 252 until a caller sets
    ''' another value.
    ''' </summary>
    Public Property LayerColorIndex() As Short
        Get
            Return Me.m_LayerColorIndex
        End Get
        Set(ByVal value As Short)

            Me.m_LayerColorIndex = value
        End Set
    End Property

    Public Property ModHatch() As Boolean
        Get
            ' CBool applied to a Boolean field returns the same value, so this getter behaves like
            ' the plain ones.
            Return CBool(Me.m_OptHatch)
        End Get
        Set(ByVal Value As Boolean)
            Me.m_OptHatch = Value
        End Set
    End Property

    Public Property ModHatchSolid() As Boolean
        Get
            Return CBool(Me.m_OptHatchSolid)
        End Get
        Set(ByVal Value As Boolean)
            Me.m_OptHatchSolid = Value
        End Set
    End Property

    Public Property ModHatchSolidInDoc() As Boolean
        Get
            Return CBool(Me.m_OptHatchSolidInDoc)
        End Get
        Set(ByVal Value As Boolean)
            Me.m_OptHatchSolidInDoc = Value
        End Set
    End Property

    Public Property ModHatchSolidInBlock() As Boolean
        Get
            Return CBool(Me.m_OptHatchSolidInBlock)
        End Get
        Set(ByVal Value As Boolean)
            Me.m_OptHatchSolidInBlock = Value
        End Set
    End Property

    Public Property ModHatchBlocks() As Boolean
        Get
            Return Me.m_OptHatchBlocks
        End Get
        Set(ByVal Value As Boolean)
            Me.m_OptHatchBlocks = Value
        End Set
    End Property

    ''' <summary>
    ''' Used together with LayerColorHatch; both default to the values above and can be set
    ''' independently of each other.
    ''' </summary>
    Public Property LayerHatchName() As String
        Get
            Return m_LayerHatchName
        End Get
        Set(ByVal value As String)
            m_LayerHatchName = value
        End Set
    End Property


    Public Property LayerColorHatch() As Short
        Get
            Return Me.m_LayerColorHatch
        End Get
        Set(ByVal value As Short)

            Me.m_LayerColorHatch = value
        End Set
    End Property


    ''' <summary>
    ''' Exposes the integer hatch mode as a Boolean: the getter reads True only when the mode is 0.
    ''' </summary>
    Public Property EraseHatch() As Boolean
        Get
            Return Me.m_OptSetHatch = 0
        End Get
        Set(ByVal value As Boolean)
            ' True stores 0 and False stores 1. For example, setting False stores 1, after which
            ' the getter compares 1 = 0 and returns False; setting True again restores 0.
            If value Then
                Me.m_OptSetHatch = 0
            Else
                Me.m_OptSetHatch = 1
            End If
        End Set
    End Property


    Public Property ModSolide() As Boolean
        Get
            Return Me.m_OptSolide
        End Get
        Set(ByVal value As Boolean)

            Me.m_OptSolide = value
        End Set
    End Property

    Public Property ModSolideBlocks() As Boolean
        Get
            Return Me.m_OptSolideBlocks
        End Get
        Set(ByVal Value As Boolean)
            Me.m_OptSolideBlocks = Value
        End Set
    End Property

    Public Property EraseNodalBlocks() As Boolean
        Get
            Return Me.m_OptNodalBlocks
        End Get
        Set(ByVal Value As Boolean)
            Me.m_OptNodalBlocks = Value
        End Set
    End Property

    Public Property EraseWipeOutBlocks() As Boolean
        Get
            Return Me.m_OptWipeOutBlocks
        End Get
        Set(ByVal Value As Boolean)
            Me.m_OptWipeOutBlocks = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "0" like the hatch layer; changing one of the two layer names does not change
    ''' the other.
    ''' </summary>
    Public Property LayerSolideName() As String
        Get
            Return m_LayerSolideName
        End Get
        Set(ByVal value As String)
            m_LayerSolideName = value
        End Set
    End Property


    Public Property LayerColorSolide() As Short
        Get
            Return Me.m_LayerColorSolide
        End Get
        Set(ByVal value As Short)

            Me.m_LayerColorSolide = value
        End Set
    End Property


    ''' <summary>
    ''' Same mapping as EraseHatch, applied to m_OptSetSolide: 0 reads as True (erase) and 1 as
    ''' False. A new instance starts at 0, so this reads True.
    ''' </summary>
    Public Property EraseSolide() As Boolean
        Get
            Return Me.m_OptSetSolide = 0
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Me.m_OptSetSolide = 0
            Else
                Me.m_OptSetSolide = 1
            End If
        End Set
    End Property

    ''' <summary>
    ''' Defaults to True; the setter stores the value without touching ObjectIdColl, so the id set
    ''' and this switch can disagree unless the caller keeps them consistent.
    ''' </summary>
    Public Property AllDrawing() As Boolean
        Get
            Return Me.m_OptAllDrawing
        End Get
        Set(ByVal value As Boolean)

            Me.m_OptAllDrawing = value
        End Set
    End Property

    Public Property ObjectIdColl() As ObjectIdCollection
        Get
            ' Returns the stored collection itself, so ids a caller adds or removes through this
            ' reference are what later readers of the property see.
            Return Me.m_ObjectIdColl
        End Get
        Set(ByVal value As ObjectIdCollection)

            ' Replaces the held reference outright; the previous collection is neither merged nor
            ' disposed here.
            Me.m_ObjectIdColl = value
        End Set
    End Property

    Public Property EraseWipeOut() As Boolean
        Get
            Return Me.m_OptWipeOut
        End Get
        Set(ByVal value As Boolean)

            Me.m_OptWipeOut = value
        End Set
    End Property

    Public Property ModTextStyle() As Boolean
        Get
            Return Me.m_OptTextStyle
        End Get
        Set(ByVal value As Boolean)

            Me.m_OptTextStyle = value
        End Set
    End Property

    ''' <summary>
    ''' The only switch whose public name keeps the Opt prefix of its field; like most switches, it
    ''' defaults to True.
    ''' </summary>
    Public Property OptZposition() As Boolean
        Get
            Return Me.m_OptZposition
        End Get
        Set(ByVal value As Boolean)

            Me.m_OptZposition = value
        End Set
    End Property
End Class
