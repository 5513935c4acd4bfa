' Provides an interactive drag that places a temporary multileader carrying a label block, plus a
' pipe data record, a typed collection of those records and comparers that sort it. The jig's
' constructor builds the MLeader from a style, scales it around the arrow point, fills block
' attributes by tag and seeds one leader line. During the drag the editor calls Sampler and then
' Update repeatedly: Sampler stores the cursor point in m_tempPoint, and Update moves the last
' vertex there and flips the dogleg. Option Compare Text makes every string = and <> in this file
' case-insensitive, including the layer-name test and the attribute tag match.
Option Compare Text
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.EditorInput
Imports LorbeNia
Imports MelviBex

''' <summary>
''' Drag jig over a new, non-database-resident MLeader; callers should check ErrorContentType after
''' construction and fetch the result with GetEntity once the drag ends.
''' </summary>
Public Class CsEuTpeEtiJig
    Inherits EntityJig
#Region " Déclaration des variables"
    Private m_pts As Point3dCollection
    ''' <summary>
    ''' Last point accepted by Sampler and read by Update; it starts at the origin, so a first
    ''' cursor position exactly at (0,0,0) yields NoChange.
    ''' </summary>
    Private m_tempPoint As Point3d
    ''' <summary>
    ''' Indices returned by AddLeader and AddLeaderLine in the constructor; Update relies on them to
    ''' address the single leader and its line.
    ''' </summary>
    Private m_leaderIndex As Integer
    Private m_leaderLineIndex As Integer
    ''' <summary>
    ''' Uniform factor for the Matrix3d scaling about the arrow point, while m_Scale goes to
    ''' MLeader.Scale and m_ScaleBlockContent to the block scale.
    ''' </summary>
    Private m_ScaleFactor As Double = 1
    Private m_Scale As Double = 2
    Private m_ScaleBlockContent As Double = 1
#End Region

#Region " Propriétés"
    Public Property ScaleFactor() As Double
        Get
            Return m_ScaleFactor
        End Get
        Set(ByVal value As Double)
            m_ScaleFactor = value
        End Set
    End Property
    Public Property Scale() As Double
        Get
            Return m_Scale
        End Get
        Set(ByVal value As Double)
            m_Scale = value
        End Set
    End Property
    Public Property ScaleBlockContent() As Double
        Get
            Return m_ScaleBlockContent
        End Get
        Set(ByVal value As Double)
            m_ScaleBlockContent = value
        End Set
    End Property
    ''' <summary>
    ''' Set True only when the style's content type is NoneContent; in that case block content and
    ''' attribute filling are skipped, but the leader line is still built.
    ''' </summary>
    Private m_ErrorContentType As Boolean
    Public ReadOnly Property ErrorContentType() As Boolean
        Get
            Return m_ErrorContentType
        End Get
    End Property

#End Region

#Region " Méthodes"
    ''' <summary>
    ''' Steps run in order: entity defaults, style, content block, scale, transform, layer,
    ''' attributes, then the leader line. The line is added after the transform at ArrowPoint, which
    ''' the scaling leaves fixed.
    ''' </summary>
    Public Sub New(ByVal MldStyleId As ObjectId, ByVal ArrowPoint As Point3d, ByVal AttributeColl As MleaderAttributeColl, ByVal ScaleFactor As Double, ByVal Scale As Double, ByVal ScaleBlockContent As Double, Optional ByVal LayerName As String = "")
        MyBase.New(New MLeader)

        'Recopie des paramètres dans les propriétés
        Me.ScaleFactor = ScaleFactor
        Me.Scale = Scale
        Me.ScaleBlockContent = ScaleBlockContent
        m_ErrorContentType = False

        'Récupération du style candidat
        Dim oMleaderStyle As MLeaderStyle = CsMleader.GetMleaderStyle(MldStyleId)

        'Définition du  MLeader provisoire
        Dim oMleader As MLeader = Me.Entity
        ' Database defaults are applied first so that SetFromStyle afterwards overwrites them with
        ' the style's settings.
        oMleader.SetDatabaseDefaults()
        oMleader.MLeaderStyle = MldStyleId
        oMleader.SetFromStyle()

        'Définition du ContentBlock provisoire
        If oMleaderStyle.ContentType = ContentType.NoneContent Then
            MessageBox.Show("Le style de la ligne de repère <" & oMleaderStyle.Name & _
                            "> ne contient pas le bloc 'SSEtiEuPe' de l'étiquette Tuyau" & Chr(13) & Chr(10) & _
                            "Essayez d'importer le bloc 'SSEtiEuPe' depuis le dossier support de SELREVEL, et recommencez...", _
                            "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Construction does not stop here; the flag is the only signal to the caller that the
            ' leader has no block content.
            m_ErrorContentType = True
        Else
            oMleader.ContentType = oMleaderStyle.ContentType
            oMleader.BlockContentId = oMleaderStyle.BlockId
            ' Scale3d with a single value scales X, Y and Z equally; for example, 1 keeps the
            ' block at its defined size.
            oMleader.BlockScale = New Scale3d(m_ScaleBlockContent)
        End If
        ' Applied whatever the content type, so it also applies when the error flag is set.
        oMleader.Scale = m_Scale

        'Mise à l'échelle du MLeader provisoire
        Dim oMatrix As Matrix3d = Matrix3d.Scaling(m_ScaleFactor, ArrowPoint)
        ' Scaling about ArrowPoint maps each point P to ArrowPoint + factor·(P − ArrowPoint); with
        ' factor 2 and ArrowPoint (10,0,0), the point (11,0,0) becomes (12,0,0), while ArrowPoint
        ' stays put.
        oMleader.TransformBy(oMatrix)

        'Définition du calque d'affectation du MLeader
        If LayerName <> String.Empty Then
            ' An empty name or a layer absent from the drawing leaves the layer set by
            ' SetDatabaseDefaults.
            If CsLayers.ExistLayer(LayerName) Then oMleader.Layer = LayerName
        End If

        'Définition des attributs du ContentBlock provisoire
        If Not (AttributeColl Is Nothing) And Not Me.ErrorContentType Then
            If AttributeColl.Count > 0 Then
                Using oTransaction As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
                    Try
                        Dim ContentBlockId As ObjectId
                        ' The content block definition is opened so its attribute definitions can
                        ' be enumerated; each one is paired with this leader's own attribute
                        ' reference.
                        Dim ContentBlockTr As BlockTableRecord = oTransaction.GetObject(oMleader.BlockContentId, OpenMode.ForWrite, False)
                        For Each ContentBlockId In ContentBlockTr
                            Dim oEnt As Entity = oTransaction.GetObject(ContentBlockId, OpenMode.ForWrite, False)
                            If TypeOf (oEnt) Is AttributeDefinition Then
                                Dim ContentAtt As AttributeDefinition = CType(oEnt, AttributeDefinition)
                                ' Every collection item whose Tag equals the reference's tag
                                ' writes its text back through SetBlockAttribute; if several items
                                ' share a tag, the last one in the collection wins.
                                Dim oContentBlockAttRef As AttributeReference = oMleader.GetBlockAttribute(ContentAtt.ObjectId)
                                For Each oAttItem As MleaderAttributeItem In AttributeColl
                                    If oContentBlockAttRef.Tag = oAttItem.Tag Then
                                        oContentBlockAttRef.TextString = oAttItem.Text
                                        oMleader.SetBlockAttribute(ContentAtt.ObjectId, oContentBlockAttRef)
                                    End If
                                Next
                            End If
                        Next
                        ' An AutoCAD runtime exception anywhere above skips this commit and is
                        ' swallowed by the empty Catch; the constructor then goes on to build the
                        ' leader line.
                        oTransaction.Commit()
                    Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    Finally
                    End Try
                End Using
            End If
        End If
        'Initialisation des segments composants le jig : 2 points d'un segment
        m_leaderIndex = oMleader.AddLeader()
        m_leaderLineIndex = -1
        ' AddFirstVertex and AddLastVertex both use ArrowPoint, giving a zero-length line that
        ' Update stretches to the cursor.
        m_leaderLineIndex = oMleader.AddLeaderLine(m_leaderIndex)
        oMleader.AddFirstVertex(m_leaderLineIndex, ArrowPoint)
        oMleader.AddLastVertex(m_leaderLineIndex, ArrowPoint)
    End Sub

    ''' <summary>
    ''' Returns NoChange when the cursor has not moved, so the entity is not redrawn needlessly. It
    ''' returns OK after storing a new point, and Cancel for any other status, such as Escape, which
    ''' ends the drag.
    ''' </summary>
    Protected Overrides Function Sampler(ByVal prompts As Autodesk.AutoCAD.EditorInput.JigPrompts) As Autodesk.AutoCAD.EditorInput.SamplerStatus
        Dim opts As New JigPromptPointOptions
        ' Accept3dCoordinates lets the user type a Z value instead of the point being forced to
        ' the UCS plane.
        opts.UserInputControls = UserInputControls.Accept3dCoordinates
        opts.Message = vbLf & "Spécifiez l'emplacement de la ligne de guidage de la ligne de repère : "
        Dim res As PromptPointResult
        res = prompts.AcquirePoint(opts)

        If res.Status = PromptStatus.OK AndAlso m_tempPoint = res.Value Then
            Return SamplerStatus.NoChange
        ElseIf res.Status = PromptStatus.OK Then
            ' Update the current point and return OK:
            m_tempPoint = res.Value
            Return SamplerStatus.OK
        Else
            Return SamplerStatus.Cancel
        End If

    End Function

    ''' <summary>
    ''' Moves the landing end to m_tempPoint and points the dogleg away from the arrow. With the
    ''' arrow at X=10, a cursor at X=4 gives 10−4=6 ≥ 0 and a dogleg of (−1,0,0); a cursor at X=15
    ''' gives −5 and (1,0,0).
    ''' </summary>
    Protected Overrides Function Update() As Boolean
        Dim oMleader As MLeader = Me.Entity
        Try
            ' Set the leader's new position
            oMleader.SetLastVertex(m_leaderLineIndex, m_tempPoint)
            ' Equal X values fall into the ≥ 0 branch, so a vertical leader gets a leftward
            ' dogleg.
            If oMleader.GetFirstVertex(m_leaderLineIndex).X - m_tempPoint.X >= 0 Then
                Dim oVect As New Vector3d(-1, 0, 0)
                oMleader.SetDogleg(m_leaderIndex, oVect)
            Else
                Dim oVect As New Vector3d(1, 0, 0)
                oMleader.SetDogleg(m_leaderIndex, oVect)
            End If
        Catch ex As System.Exception
            ' Any failure is reported on the active document's command line, and the method
            ' returns False instead of throwing into the jig loop.
            Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbLf & "Exception: " & ex.Message)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Returns the same MLeader instance created in the constructor, with the attributes, scale and
    ''' vertices applied so far.
    ''' </summary>
    Public Function GetEntity() As Entity
        Return Me.Entity
    End Function
#End Region
End Class 'CsEuTpeEtiJig

''' <summary>
''' The public field and the property expose the same collection reference, so changes through
''' either are shared.
''' </summary>
Public Class CsEuTpeNoTroncon
    Public m_EuTpeIds As New ObjectIdCollection

    Public Property EuTpeIds() As ObjectIdCollection
        Get
            Return m_EuTpeIds
        End Get
        Set(ByVal value As ObjectIdCollection)
            m_EuTpeIds = value
        End Set
    End Property
End Class 'CsEuTpeNoTroncon

''' <summary>
''' Data record for one pipe item; most fields carry defaults, and apart from AppVersion none is
''' computed here.
''' </summary>
Public Class TpeInfosItem

#Region " Déclaration des variables"
    Private m_AppName As String = "SELREVEL"
    ''' <summary>
    ''' Read from the registry each time an instance is created; the empty string passed in is the
    ''' fallback argument to GetRegSZ.
    ''' </summary>
    Private m_AppVersion As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_LOCAL_MACHINE, "SSAPPLICATION", "AppVersion", "", False)
    Private m_AppGroupe As String
    Private m_AppModule As String
    Private m_AppMacro As String
    Private m_ObjectType As String = "SSTBEUPE"
    Private m_SymboleName As String = "SSDYNTUPE"
    Private m_SymbolePath As String = ""
    Private m_NbReference As Integer = 0
    Private m_Tarif As String = "GEBERIT PE"
    Private m_NoArticle As String = "363.000"
    Private m_Désignation As String = "Tuyau PE en barre"
    Private m_TexteEti As String = String.Empty
    ''' <summary>
    ''' Starts at the enum value whose underlying number is 0.
    ''' </summary>
    Private m_Vue As MelviBex.TypeView = 0
    Private m_Qte As Double = 1
    Private m_NoTroncon As Integer = 0
    Private m_Longueur As Double = 0
    Private m_Diamètre As Double = 0
    ''' <summary>
    ''' Handles are kept as Long numbers, with 0 meaning none has been assigned.
    ''' </summary>
    Private m_HandleEti As Long = 0
    Private m_HandleTpe As Long = 0
    Private m_HandleUn1 As Long = 0
    Private m_HandleUn2 As Long = 0
    Private m_TypePe As EuPeTypePe = EuPeTypePe.Pe
    Private m_TypeSoudure1 As EuPeTypeSoudure = EuPeTypeSoudure.Mirroir
    Private m_TypeSoudure2 As EuPeTypeSoudure = EuPeTypeSoudure.Mirroir
    Private m_PtSoudure1 As Point3d     'Point de soudure du Tuyau
    Private m_PtSoudure2 As Point3d     'Point de soudure du Tuyau
    ''' <summary>
    ''' Backs the ScaleUnits property, not a property named ScaleFactor.
    ''' </summary>
    Private m_ScaleFactor As Double     'Echellage du dessin
#End Region

#Region " Propriétés"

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

    Public Property Diamètre() As Double
        Get
            Return m_Diamètre
        End Get
        Set(ByVal Value As Double)
            m_Diamètre = Value
        End Set
    End Property
    Public Property Vue() As MelviBex.TypeView
        Get
            Return m_Vue
        End Get
        Set(ByVal Value As MelviBex.TypeView)
            m_Vue = Value
        End Set
    End Property
    Public Property HandleEti() As Long
        Get
            Return m_HandleEti
        End Get
        Set(ByVal Value As Long)
            m_HandleEti = Value
        End Set
    End Property

    Public Property HandleTpe() As Long
        Get
            Return m_HandleTpe
        End Get
        Set(ByVal Value As Long)
            m_HandleTpe = Value
        End Set
    End Property

    Public Property HandleUn1() As Long
        Get
            Return m_HandleUn1
        End Get
        Set(ByVal Value As Long)
            m_HandleUn1 = Value
        End Set
    End Property

    Public Property HandleUn2() As Long
        Get
            Return m_HandleUn2
        End Get
        Set(ByVal Value As Long)
            m_HandleUn2 = Value
        End Set
    End Property

    Public Property TypePe() As EuPeTypePe
        Get
            Return m_TypePe
        End Get
        Set(ByVal Value As EuPeTypePe)
            m_TypePe = Value
        End Set
    End Property
    Public Property TypeSoudure1() As EuPeTypeSoudure
        Get
            Return m_TypeSoudure1
        End Get
        Set(ByVal Value As EuPeTypeSoudure)
            m_TypeSoudure1 = Value
        End Set
    End Property
    Public Property TypeSoudure2() As EuPeTypeSoudure
        Get
            Return m_TypeSoudure2
        End Get
        Set(ByVal Value As EuPeTypeSoudure)
            m_TypeSoudure2 = Value
        End Set
    End Property

    Public Property PtSoudure1() As Point3d
        Get
            Return m_PtSoudure1
        End Get
        Set(ByVal Value As Point3d)
            m_PtSoudure1 = Value
        End Set
    End Property

    Public Property PtSoudure2() As Point3d
        Get
            Return m_PtSoudure2
        End Get
        Set(ByVal Value As Point3d)
            m_PtSoudure2 = Value
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes m_ScaleFactor despite the different name.
    ''' </summary>
    Public Property ScaleUnits() As Double
        Get
            Return m_ScaleFactor
        End Get
        Set(ByVal Value As Double)
            m_ScaleFactor = Value
        End Set
    End Property
#End Region

End Class 'TpeInfosItem


''' <summary>
''' Strongly typed wrapper over CollectionBase; items go into the inner list and come back cast to
''' TpeInfosItem.
''' </summary>
Public Class TpeInfosColl
    Inherits CollectionBase

    ''' <summary>
    ''' Returns the zero-based index at which the item was stored.
    ''' </summary>
    Public Function Add(ByVal Item As TpeInfosItem) As Integer
        Return Me.List.Add(Item)
    End Function

    ''' <summary>
    ''' Default property, so coll(i) works; an index outside 0..Count−1 throws from the underlying
    ''' list.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As TpeInfosItem
        Get
            Return DirectCast(Me.List(Index), TpeInfosItem)
        End Get
    End Property

End Class 'TpeInfosColl

'déclaration de la procédure de tri et des comparateurs
Public Class EuNoTronconSort
    Implements IComparer
    Private m_Desc As Boolean  'pour le tri décroissant
    Public Sub New(ByVal Desc As Boolean)
        m_Desc = Desc
    End Sub
    ''' <summary>
    ''' Descending order swaps the arguments rather than negating the result. For NoTroncon values 3
    ''' and 5, ascending returns a negative number and descending a positive one.
    ''' CaseInsensitiveComparer only treats strings specially, so integers use their normal
    ''' comparison, and any argument that is not a TpeInfosItem fails the cast.
    ''' </summary>
    Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        If m_Desc = True Then
            Return New CaseInsensitiveComparer().Compare(CType(y, TpeInfosItem).NoTroncon, _
                                                            CType(x, TpeInfosItem).NoTroncon)
        Else
            Return New CaseInsensitiveComparer().Compare(CType(x, TpeInfosItem).NoTroncon, _
                                                            CType(y, TpeInfosItem).NoTroncon)
        End If
    End Function
End Class

Public Class EuDiamètreSort
    Implements IComparer
    Private m_Desc As Boolean  'pour le tri décroissant
    Public Sub New(ByVal Desc As Boolean)
        m_Desc = Desc
    End Sub
    ''' <summary>
    ''' Same pattern as the section-number comparer, applied to the Double diameter; equal diameters
    ''' return 0, so their relative order depends on the sort used.
    ''' </summary>
    Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        If m_Desc = True Then
            Return New CaseInsensitiveComparer().Compare(CType(y, TpeInfosItem).Diamètre, _
                                                        CType(x, TpeInfosItem).Diamètre)
        Else
            Return New CaseInsensitiveComparer().Compare(CType(x, TpeInfosItem).Diamètre, _
                                                        CType(y, TpeInfosItem).Diamètre)
        End If
    End Function
End Class

Public Class EuHandleSort
    Implements IComparer
    Private m_Desc As Boolean  'pour le tri décroissant
    Public Sub New(ByVal Desc As Boolean)
        m_Desc = Desc
    End Sub
    ''' <summary>
    ''' Orders by the numeric pipe handle stored as a Long, ascending or descending according to the
    ''' constructor flag.
    ''' </summary>
    Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        If m_Desc = True Then
            Return New CaseInsensitiveComparer().Compare(CType(y, TpeInfosItem).HandleTpe, _
                                                        CType(x, TpeInfosItem).HandleTpe)
        Else
            Return New CaseInsensitiveComparer().Compare(CType(x, TpeInfosItem).HandleTpe, _
                                                        CType(y, TpeInfosItem).HandleTpe)
        End If
    End Function
End Class
