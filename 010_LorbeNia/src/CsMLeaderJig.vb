' Drives the interactive placement of a multileader with MText content. The constructor builds an
' MLeader with one leader and one leader line, and that line's two vertices both start at the
' given point. During dragging, the jig calls Sampler to read the cursor point and Update to move
' the last vertex and flip the dogleg. The caller then takes the finished entity from GetEntity.
' Style values are kept unscaled in fields and multiplied by ScaleFactor whenever they are pushed
' onto the MLeader.
Imports Autodesk.AutoCAD.ApplicationServices

Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry

Public Class CsMLeaderJig
    Inherits EntityJig

    Private m_pts As Point3dCollection
    ''' <summary>
    ''' Last cursor point accepted by Sampler; Update moves the leader line's last vertex here.
    ''' </summary>
    Private m_tempPoint As Point3d
    Private m_contents As String
    ''' <summary>
    ''' Indices returned by AddLeader and AddLeaderLine in the constructor; Update uses them to
    ''' address the same leader line and its dogleg.
    ''' </summary>
    Private m_leaderIndex As Integer
    Private m_leaderLineIndex As Integer


    ''' <summary>
    ''' Style values are held before scaling; for example, LandingGap 10 with ScaleFactor 2 is
    ''' applied to the MLeader as 20.
    ''' </summary>
    Private m_LandingGap As Double = 10
    Private m_ArrowSize As Double = 50
    Private m_DoglegLength As Double = 100
    Private m_TextHeight As Double = 100
    Private m_ScaleFactor As Double = 1
    Private m_Scale As Double = 1
    Private m_EnableFrameText As Boolean
    Private m_BackgroundFill As Boolean
    Private m_LeaderLineType As LeaderType = LeaderType.StraightLeader

    ''' <summary>
    ''' Every setter below stores its value and then calls SetMldValues, so changing any one
    ''' property reapplies all scaled values to the entity.
    ''' </summary>
    Public Property LandingGap() As Double
        Get
            Return Me.m_LandingGap
        End Get
        Set(value As Double)
            m_LandingGap = value
            SetMldValues()
        End Set
    End Property

    Public Property ArrowSize() As Double
        Get
            Return Me.m_ArrowSize
        End Get
        Set(value As Double)
            m_ArrowSize = value
            SetMldValues()
        End Set
    End Property

    Public Property DoglegLength() As Double
        Get
            Return Me.m_DoglegLength
        End Get
        Set(value As Double)
            m_DoglegLength = value
            SetMldValues()
        End Set
    End Property

    Public Property TextHeight() As Double
        Get
            Return Me.m_TextHeight
        End Get
        Set(value As Double)
            m_TextHeight = value
            SetMldValues()
        End Set
    End Property

    Public Property ScaleFactor() As Double
        Get
            Return Me.m_ScaleFactor
        End Get
        Set(value As Double)
            m_ScaleFactor = value
            SetMldValues()
        End Set
    End Property

    Public Property Scale() As Double
        Get
            Return Me.m_Scale
        End Get
        Set(value As Double)
            m_Scale = value
            SetMldValues()
        End Set
    End Property

    Public Property BackgroundFill() As Boolean
        Get
            Return Me.m_BackgroundFill
        End Get
        Set(value As Boolean)
            m_BackgroundFill = value
            SetMldValues()
        End Set
    End Property

    Public Property EnableFrameText() As Boolean
        Get
            Return Me.m_EnableFrameText
        End Get
        Set(value As Boolean)
            m_EnableFrameText = value
            SetMldValues()
        End Set
    End Property

    Public Property LeaderLineType() As LeaderType
        Get
            Return Me.m_LeaderLineType
        End Get
        Set(value As LeaderType)
            m_LeaderLineType = value
            SetMldValues()
        End Set
    End Property

    ''' <summary>
    ''' ScaleFactor is stored before any scaled value is computed, so the MLeader starts with the
    ''' field defaults multiplied by it. BackgroundFill and EnableFrameText are still False here
    ''' until they are set through their properties.
    ''' </summary>
    Public Sub New(ByVal Contents As String, ByVal StartPoint As Point3d, ScaleFactor As Double)
        MyBase.New(New MLeader())
        m_ScaleFactor = ScaleFactor

        Dim mld As MLeader = TryCast(MyBase.Entity, MLeader)
        mld.SetDatabaseDefaults()

        Dim mt As MText = New MText
        mt.SetDatabaseDefaults()
        mt.Contents = Contents
        mt.BackgroundFill = m_BackgroundFill


        mld.LeaderLineType = m_LeaderLineType

        mld.LandingGap = m_LandingGap * m_ScaleFactor
        mld.DoglegLength = m_DoglegLength * m_ScaleFactor
        mld.ArrowSize = m_ArrowSize * m_ScaleFactor
        mld.ContentType = ContentType.MTextContent
        Me.m_leaderIndex = mld.AddLeader()
        Me.m_leaderLineIndex = -1

        Dim LandingStartPt As Point3d = New Point3d(100 + mld.DoglegLength, 100, 0)

        Me.m_leaderLineIndex = mld.AddLeaderLine(Me.m_leaderIndex)
        ' Both vertices start at StartPoint, so the leader line has zero length until Update moves
        ' the last vertex to the cursor.
        mld.AddFirstVertex(Me.m_leaderLineIndex, StartPoint)
        mld.AddLastVertex(Me.m_leaderLineIndex, StartPoint)
        mld.TextAlignmentType = TextAlignmentType.LeftAlignment

        mld.TextAttachmentType = TextAttachmentType.AttachmentBottomOfTopLine
        mld.EnableDogleg = True
        mld.EnableFrameText = m_EnableFrameText
        mld.EnableLanding = True
        mld.MText = mt
        mld.TextHeight = m_TextHeight * m_ScaleFactor

    End Sub

    ''' <summary>
    ''' Reapplies every stored style field to the jig's MLeader and scales the lengths and text
    ''' height by m_ScaleFactor. The MText is read, changed and then assigned back, so the
    ''' background setting goes through the leader's MText property.
    ''' </summary>
    Private Sub SetMldValues()
        Dim mld As MLeader = TryCast(MyBase.Entity, MLeader)
        Dim mt As MText = mld.MText
        mt.BackgroundFill = m_BackgroundFill
        mld.MText = mt
        mld.LandingGap = m_LandingGap * m_ScaleFactor
        mld.ArrowSize = m_ArrowSize * m_ScaleFactor
        mld.DoglegLength = m_DoglegLength * m_ScaleFactor
        mld.TextHeight = m_TextHeight * m_ScaleFactor
        mld.EnableFrameText = m_EnableFrameText
        mld.LeaderLineType = m_LeaderLineType
    End Sub

    Protected Overrides Function Sampler(ByVal prompts As JigPrompts) As SamplerStatus
        Dim jigOpts As JigPromptPointOptions = New JigPromptPointOptions
        jigOpts.UserInputControls = UserInputControls.Accept3dCoordinates
        jigOpts.Message = vbLf + "Spécifiez l'emplacement de la ligne de guidage de la ligne de repère : "
        Dim res As PromptPointResult = prompts.AcquirePoint(jigOpts)
        ' An unchanged point returns NoChange before the status is checked, which lets the jig
        ' skip a redundant Update; only an OK status with a new point is stored.
        If Me.m_tempPoint = res.Value Then Return SamplerStatus.NoChange
        If res.Status = PromptStatus.OK Then
            Me.m_tempPoint = res.Value
            Return SamplerStatus.OK
        End If

        ' Any other status, such as a cancelled prompt, ends the jig with Cancel.
        Return SamplerStatus.Cancel
    End Function

    Protected Overrides Function Update() As Boolean
        Try
            Dim mld As MLeader = TryCast(MyBase.Entity, MLeader)
            ' The dogleg points left when the cursor is at or left of the first vertex, and right
            ' otherwise. For example, a first vertex at X 50 and a cursor at X 30 give 20 >= 0, so
            ' the direction is (-1,0,0); a cursor at X 80 gives -30, so the direction is (1,0,0).
            mld.SetLastVertex(Me.m_leaderLineIndex, Me.m_tempPoint)
            ' Determine the direction for the arrowhead dogleg
            If mld.GetFirstVertex(Me.m_leaderLineIndex).X - Me.m_tempPoint.X >= 0 Then
                Dim vDir1 As Vector3d = New Vector3d(-1, 0, 0)
                mld.SetDogleg(Me.m_leaderIndex, vDir1)
            Else
                Dim vDir2 As Vector3d = New Vector3d(1, 0, 0)
                mld.SetDogleg(Me.m_leaderIndex, vDir2)
            End If

            mld.TextAttachmentType = TextAttachmentType.AttachmentBottomOfTopLine


        Catch ex As System.Exception
            ' Errors are written to the command line, and Update returns False instead of letting
            ' the exception escape the jig.
            Application.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbLf + "Exception: " + ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Exposes the jig's MLeader so the caller can use the entity built during dragging.
    ''' </summary>
    Public Function GetEntity() As Entity
        Return Entity
    End Function

End Class
