' Manages paper-space layouts in the active AutoCAD drawing and supplies helper types for moving,
' rotating or mirroring a block reference. The layout methods can delete every layout except a
' listed set, delete one layout by name, create a layout under a given name or under the next free
' default name, and test whether a name exists. Each layout method fetches the active document on
' its own and works in its own transaction, and NewDefautLayout calls ExistLayout repeatedly
' before it creates anything. The jig applies a point or an angle to its block according to
' ReplaceProcess: Sampler stores the input and Update applies it to the entity. Option Compare
' Text makes every = and <> comparison of strings here case-insensitive.
Option Compare Text
Imports Autodesk.AutoCAD.EditorInput
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD.Geometry

''' <summary>
''' Every method resolves MdiActiveDocument when it is called, so it acts on whichever drawing is
''' current at that moment.
''' </summary>
Public Class CsLayouts


    ''' <summary>
    ''' Deletes each paper-space layout whose name is not in NotLayoutsNames. That check uses
    ''' Contains, which Option Compare Text does not affect, so the kept names must match in case. A
    ''' layout that fails to delete is reported on the command line, and the loop goes on to the
    ''' next one.
    ''' </summary>
    Public Shared Sub EraseLayouts(NotLayoutsNames() As String, Regen As Boolean)
        Dim doc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor
        Dim db As Database = doc.Database
        ' The lock lets the layout dictionary be opened for write even when no command is running,
        ' for example when this is called from a form.
        Using doc.LockDocument
            Using tr As Transaction = db.TransactionManager.StartTransaction
                Dim Lm As LayoutManager = LayoutManager.Current
                Dim Lay As Layout = Nothing
                Dim idDict As DBDictionary = tr.GetObject(db.LayoutDictionaryId, OpenMode.ForWrite)
                For Each entry As DBDictionaryEntry In idDict
                    ' Because of Option Compare Text, "MODEL" or "model" is skipped as well, so
                    ' model space is never deleted here.
                    If (entry.Key <> "Model") Then

                        Try
                            Lay = tr.GetObject(entry.Value, OpenMode.ForWrite)
                            If Not NotLayoutsNames.Contains(Lay.LayoutName) Then Lm.DeleteLayout(entry.Key)

                        Catch ex As Autodesk.AutoCAD.Runtime.Exception
                            ed.WriteMessage("*Error Erase Layouts : " & Lay.LayoutName & " *")
                        End Try
                    End If
                Next


                ' Regen runs only after the commit, so the redraw shows the deletions.
                tr.Commit()
                If Regen Then ed.Regen()
            End Using
        End Using
    End Sub


    ''' <summary>
    ''' Deletes the layout whose name equals LayoutName, ignoring case. Unlike EraseLayouts, this
    ''' method does not skip the Model entry. Runtime errors are written to the command line and do
    ''' not stop the loop.
    ''' </summary>
    Public Shared Sub EraseLayout(LayoutName As String, Regen As Boolean)
        Dim doc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor
        Dim db As Database = doc.Database
        Using doc.LockDocument
            Using tr As Transaction = db.TransactionManager.StartTransaction
                Dim Lm As LayoutManager = LayoutManager.Current
                Dim Lay As Layout = Nothing
                Dim idDict As DBDictionary = tr.GetObject(db.LayoutDictionaryId, OpenMode.ForWrite)
                For Each entry As DBDictionaryEntry In idDict


                    Try
                        Lay = tr.GetObject(entry.Value, OpenMode.ForWrite)
                        If Lay.LayoutName = LayoutName Then Lm.DeleteLayout(entry.Key)

                    Catch ex As Autodesk.AutoCAD.Runtime.Exception
                        ed.WriteMessage("*Error Erase Layout : " & Lay.LayoutName & " *")
                    End Try
                Next


                tr.Commit()
                If Regen Then ed.Regen()
            End Using
        End Using
    End Sub


    ''' <summary>
    ''' Creates a layout under the first unused name of the form "Présentation" followed by a
    ''' number, and returns that name.
    ''' </summary>
    Public Shared Function NewDefautLayout(SetCurrent As Boolean) As String
        Dim doc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor
        Dim db As Database = doc.Database

        Dim i As Integer
        Dim LayoutName As String = String.Empty
        Dim Loop1 As Boolean = True
        ' The search starts at 1. For example, if Présentation1 and Présentation2 exist, the loop
        ' stops at i = 3. Each test opens its own transaction through ExistLayout.
        While Loop1

            i += 1
            LayoutName = "Présentation" & i.ToString
            Loop1 = ExistLayout(LayoutName)
        End While

        Try
            Using tr As Transaction = db.TransactionManager.StartTransaction
                Dim Lm As LayoutManager = LayoutManager.Current
                Dim id As ObjectId = Lm.CreateLayout(LayoutName)
                Dim Pres As Layout = tr.GetObject(id, OpenMode.ForRead)
                ' The layout is switched only when SetCurrent is True and the new layout is not
                ' already the selected tab. And evaluates both operands.
                If Pres.TabSelected = False And SetCurrent Then Lm.CurrentLayout = Pres.LayoutName
                tr.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors d'une nouvelle présentation !." & vbCrLf & ex.Message, "NewDefautLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The computed name is returned even when CreateLayout threw, in which case the message
        ' box has already been shown.
        Return LayoutName
    End Function

    ''' <summary>
    ''' Returns True after the transaction commits. On an AutoCAD runtime exception it shows a
    ''' message box and reaches End Function, so the result is the default False.
    ''' </summary>
    Public Shared Function NewLayout(NewLayoutName As String, SetCurrent As Boolean) As Boolean
        Dim doc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor
        Dim db As Database = doc.Database

        Try
            Using tr As Transaction = db.TransactionManager.StartTransaction
                Dim Lm As LayoutManager = LayoutManager.Current
                Dim id As ObjectId = Lm.CreateLayout(NewLayoutName)
                Dim Pres As Layout = tr.GetObject(id, OpenMode.ForRead)
                If Pres.TabSelected = False And SetCurrent Then Lm.CurrentLayout = Pres.LayoutName
                tr.Commit()
                Return True
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors d'une nouvelle présentation !." & vbCrLf & ex.Message, "NewLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Returns True when any key in the layout dictionary equals LayoutName, ignoring case, so
    ''' "présentation1" matches "Présentation1". The loop does not stop at a match, but the result
    ''' stays True. With no match the function keeps its default of False.
    ''' </summary>
    Public Shared Function ExistLayout(LayoutName As String) As Boolean
        Dim doc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor
        Dim db As Database = doc.Database

        Using tr As Transaction = db.TransactionManager.StartTransaction
            Dim dict As DBDictionary = tr.GetObject(db.LayoutDictionaryId, OpenMode.ForRead)
            For Each entry As DBDictionaryEntry In dict
                If entry.Key = LayoutName Then
                    ExistLayout = True
                End If
            Next
            ' Nothing was modified, so the transaction is aborted rather than committed.
            tr.Abort()
        End Using
    End Function

End Class

''' <summary>
''' Holds one selected object: its ObjectId, a group index and any caller-supplied payload.
''' </summary>
Public Class SSObjectItem
    Private m_ObjectId As ObjectId
    Public Property ObjectId() As ObjectId
        Get
            Return m_ObjectId
        End Get
        Set(ByVal value As ObjectId)
            m_ObjectId = value
        End Set
    End Property
    Private m_IndexGroupe As Integer
    Public Property IndexGroupe() As Integer
        Get
            Return m_IndexGroupe
        End Get
        Set(ByVal value As Integer)
            m_IndexGroupe = value
        End Set
    End Property
    Private m_Object As Object
    Public Property CustomObject() As Object
        Get
            Return m_Object
        End Get
        Set(ByVal value As Object)
            m_Object = value
        End Set
    End Property
End Class
''' <summary>
''' Typed list of SSObjectItem built on CollectionBase. Add returns the zero-based position of the
''' new item, and the default Item property casts the stored object back.
''' </summary>
Public Class SSObjectColl
    Inherits System.Collections.CollectionBase
    Public Function Add(ByVal Item As SSObjectItem) As Integer
        Return MyBase.List.Add(Item)
    End Function
    Default Public ReadOnly Property Item(ByVal Index As Integer) As SSObjectItem
        Get
            Return MyBase.List.Item(Index)
        End Get
    End Property
End Class

''' <summary>
''' Drag jig for a block reference. Depending on ReplaceProcess, it moves the block to follow the
''' cursor, rotates it about the last placed point, or mirrors it at an angle about its insertion
''' point.
''' </summary>
Friend Class CsReplaceBlockJig
    Inherits EntityJig
    Private ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

    Private m_ReplacePoint As Point3d
    Private m_ActualPoint As Point3d

    ''' <summary>
    ''' Offset from the block's insertion point to the point the cursor drags, which Update
    ''' subtracts from the picked point.
    ''' </summary>
    Private m_Vector As New Vector3d(0, 0, 0)
    Private m_Layer As String = ""
    Private m_ScaleFactor As Double = 1.0

    Private m_ReplaceProcess As ReplaceProcess
    Public Property ReplaceProcess() As ReplaceProcess
        Get
            Return m_ReplaceProcess
        End Get
        Set(ByVal Value As ReplaceProcess)
            m_ReplaceProcess = Value
        End Set
    End Property
    ''' <summary>
    ''' When True, Sampler accepts without prompting, so the drag only re-applies the stored point
    ''' or angle.
    ''' </summary>
    Private m_Refresh As Boolean
    Private m_Angle As Double
    ''' <summary>
    ''' Rotation already applied to the entity, so that Update transforms the block by the
    ''' difference only.
    ''' </summary>
    Private m_CurAngle As Double
    Private m_rotationPoint As Point3d
    Private m_ucs As Matrix3d
    Private m_CustumReplaceMessage As String = "Spécifiez la nouvelle Position ou <ESC>"
    ''' <summary>
    ''' Source of the scale factors for Mirror mode; it must be set before dragging in that mode, or
    ''' Update fails and returns False.
    ''' </summary>
    Private m_BlkTemp As BlockReference
    Public Property CustumReplaceMessage() As String
        Get
            Return m_CustumReplaceMessage
        End Get
        Set(ByVal Value As String)
            m_CustumReplaceMessage = Value
        End Set
    End Property
    ''' <summary>
    ''' The jig drags br itself, so changes made by Update are changes to that object, and the
    ''' block's current position is the starting replace point.
    ''' </summary>
    Public Sub New(br As BlockReference, Vector As Vector3d)
        MyBase.New(br)
        Me.m_ReplacePoint = br.Position
        Me.m_Vector = Vector
    End Sub
    Public Property OffsetVector() As Vector3d
        Get
            Return m_Vector
        End Get
        Set(ByVal value As Vector3d)
            Me.m_Vector = value
        End Set
    End Property
    Public Property Layer() As String
        Get
            Return Me.m_Layer
        End Get
        Set(ByVal value As String)
            Me.m_Layer = value
        End Set
    End Property
    Public Property BlkTemp() As BlockReference
        Get
            Return m_BlkTemp
        End Get
        Set(ByVal value As BlockReference)
            Me.m_BlkTemp = value
        End Set
    End Property
    Public Property ActualPoint() As Point3d
        Get
            Return Me.m_ActualPoint
        End Get
        Set(ByVal value As Point3d)
            Me.m_ActualPoint = value
        End Set
    End Property
    Public Property Refresh() As Boolean
        Get
            Return m_Refresh
        End Get
        Set(value As Boolean)
            m_Refresh = value
        End Set
    End Property

    ''' <summary>
    ''' Reads one input according to the mode and returns NoChange when the value has not changed,
    ''' which spares a redundant Update.
    ''' </summary>
    Protected Overrides Function Sampler(ByVal prompts As JigPrompts) As SamplerStatus
        If m_Refresh Then Return SamplerStatus.OK
        Select Case m_ReplaceProcess
            Case ReplaceProcess.Replace
                Dim ppo As New JigPromptPointOptions()
                ' Accepts 3D points, an empty Enter and arbitrary strings, in addition to the
                ' keyword.
                ppo.UserInputControls = (UserInputControls.Accept3dCoordinates Or UserInputControls.NoZeroResponseAccepted Or UserInputControls.NoNegativeResponseAccepted Or UserInputControls.NullResponseAccepted Or UserInputControls.AcceptOtherInputString)
                ppo.Message = vbCrLf + m_CustumReplaceMessage & " ou "
                ' Entering the keyword returns NoChange and leaves ActualPoint as it was.
                ppo.Keywords.Add("Pointdebase", "Pointdebase", "Pointdebase", True, True)
                Dim prLoc As PromptPointResult = prompts.AcquirePoint(ppo)
                If (prLoc.Status = PromptStatus.Keyword) Then ' keyword
                    Return SamplerStatus.NoChange
                End If
                If Me.m_ActualPoint = prLoc.Value Then
                    Return SamplerStatus.NoChange
                End If
                Me.m_ActualPoint = prLoc.Value
            Case ReplaceProcess.Rotate
                Dim jaRot As New JigPromptAngleOptions()
                jaRot.Message = vbCrLf + "Spécifiez l'Angle de rotation ou <ESC> : "
                ' The angle is measured from the last placed point, so a Replace drag normally
                ' runs before a Rotate drag on the same jig.
                jaRot.BasePoint = Me.m_ActualPoint
                jaRot.UseBasePoint = True
                jaRot.UserInputControls = UserInputControls.NullResponseAccepted
                Dim prRot As PromptDoubleResult = prompts.AcquireAngle(jaRot)
                ' Enter with no input returns OK and keeps the previous angle.
                If prRot.Status = PromptStatus.None Then
                    Return SamplerStatus.OK
                ElseIf prRot.Status = PromptStatus.OK Then
                    If Me.m_Angle = prRot.Value Then
                        Return SamplerStatus.NoChange
                    End If
                    Me.m_Angle = prRot.Value
                End If
            Case ReplaceProcess.Mirror


                Dim jaRot As New JigPromptAngleOptions()
                jaRot.Message = vbCrLf + "Spécifiez le point de symétrie ou <ESC> : "
                ' Mirroring measures its angle from the block's insertion point, not from the
                ' picked point.
                jaRot.BasePoint = CType(Me.Entity, BlockReference).Position
                jaRot.UseBasePoint = True
                jaRot.UserInputControls = UserInputControls.NullResponseAccepted
                Dim prRot As PromptDoubleResult = prompts.AcquireAngle(jaRot)
                If prRot.Status = PromptStatus.None Then
                    Return SamplerStatus.OK
                ElseIf prRot.Status = PromptStatus.OK Then
                    If Me.m_Angle = prRot.Value Then
                        Return SamplerStatus.NoChange
                    End If
                    Me.m_Angle = prRot.Value
                End If
        End Select

        Return SamplerStatus.OK
    End Function

    ''' <summary>
    ''' Applies the sampled point or angle to the entity. Any exception makes it return False.
    ''' </summary>
    Protected Overrides Function Update() As Boolean
        Try


            Select Case m_ReplaceProcess
                Case ReplaceProcess.Replace
                    ' Example: with an offset of (2,1,0) and a cursor at (10,10,0), the insertion
                    ' point becomes (8,9,0).
                    Me.m_ReplacePoint = Me.m_ActualPoint.Subtract(m_Vector)
                    CType(Me.Entity, BlockReference).Position = Me.m_ReplacePoint
                Case ReplaceProcess.Rotate
                    ' A block whose X scale is -1 gets an extra half turn. For example, with
                    ' m_CurAngle 0 and an angle of 0, it rotates by π.
                    If CType(Me.Entity, BlockReference).ScaleFactors.X = -1 Then
                        Me.Entity.TransformBy(Matrix3d.Rotation((Math.PI + m_Angle) - m_CurAngle, Vector3d.ZAxis, m_ActualPoint))
                    Else
                        Me.Entity.TransformBy(Matrix3d.Rotation(m_Angle - m_CurAngle, Vector3d.ZAxis, m_ActualPoint))
                    End If
                    ' After each transform the stored angle is reset to the block's actual
                    ' Rotation, so the next sample rotates only by the new difference.
                    m_CurAngle = CType(Me.Entity, BlockReference).Rotation
                Case ReplaceProcess.Mirror
                    CType(Me.Entity, BlockReference).Rotation = m_Angle + Math.PI
                    ' The X scale is negated from BlkTemp, not from the entity, so repeated
                    ' updates stay mirrored instead of flipping back. For example, an X scale of 1
                    ' on BlkTemp gives -1.
                    Dim sc As Scale3d = New Scale3d(Me.m_BlkTemp.ScaleFactors.X * -1, Me.m_BlkTemp.ScaleFactors.Y, Me.m_BlkTemp.ScaleFactors.Z)
                    CType(Me.Entity, BlockReference).ScaleFactors = sc
            End Select

        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Gives the caller the jig's entity, which after the drag carries the final position, rotation
    ''' and scale.
    ''' </summary>
    Public Function GetEntity() As Entity
        Return Me.Entity
    End Function
End Class


''' <summary>
''' Holds the settings for a block replacement. Every property is a plain field with no validation.
''' </summary>
Public Class CsReplaceOptions

    Private m_DwgName As String = String.Empty
    Private m_BlockName As String = String.Empty
    Private m_ReplaceMessage As String
    Private m_StartPosition As Point3d
    Private m_PointBase As Point3d
    Private m_ScaleFactor As Double
    Private m_Rotation As Double
    Private m_LayerName As String
    Private m_DynBlockPropertyColl As DynBlockPropertyColl
    Private m_Rotate As Boolean
    Private m_Mirror As Boolean
    Private m_Explode As Boolean

    Public Sub New()
        InitVar()

    End Sub
    ''' <summary>
    ''' InitVar does not touch the drawing or block name, so setting them before the call keeps
    ''' them.
    ''' </summary>
    Public Sub New(DwgName As String, BlockName As String)
        Me.m_DwgName = DwgName
        Me.m_BlockName = BlockName
        InitVar()

    End Sub
    ''' <summary>
    ''' Defaults: both points at the origin, scale 1, rotation 0, empty message and layer, no
    ''' dynamic-block properties, rotation allowed, and no mirroring or exploding.
    ''' </summary>
    Private Sub InitVar()
        m_ReplaceMessage = String.Empty
        m_StartPosition = New Point3d(0, 0, 0)
        m_PointBase = New Point3d(0, 0, 0)
        m_ScaleFactor = 1.0
        m_Rotation = 0.0
        m_LayerName = String.Empty
        m_DynBlockPropertyColl = Nothing
        m_Rotate = True
        m_Mirror = False
        m_Explode = False

    End Sub
    Public Property DwgName() As String
        Get
            Return m_DwgName
        End Get
        Set(ByVal Value As String)
            m_DwgName = Value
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
    Public Property ReplaceMessage() As String
        Get
            Return m_ReplaceMessage
        End Get
        Set(ByVal Value As String)
            m_ReplaceMessage = Value
        End Set
    End Property
    Public Property StartPosition() As Point3d
        Get
            Return m_StartPosition
        End Get
        Set(ByVal Value As Point3d)
            m_StartPosition = Value
        End Set
    End Property
    Public Property PointBase() As Point3d
        Get
            Return m_PointBase
        End Get
        Set(ByVal Value As Point3d)
            m_PointBase = Value
        End Set
    End Property
    Public Property ScaleFactor() As Double
        Get
            Return m_ScaleFactor
        End Get
        Set(ByVal Value As Double)
            m_ScaleFactor = Value
        End Set
    End Property
    Public Property Rotation() As Double
        Get
            Return m_Rotation
        End Get
        Set(ByVal Value As Double)
            m_Rotation = Value
        End Set
    End Property
    Public Property LayerName() As String
        Get
            Return m_LayerName
        End Get
        Set(ByVal Value As String)
            m_LayerName = Value
        End Set
    End Property
    Public Property DynBlockPropertyColl() As DynBlockPropertyColl
        Get
            Return m_DynBlockPropertyColl
        End Get
        Set(ByVal Value As DynBlockPropertyColl)
            m_DynBlockPropertyColl = Value
        End Set
    End Property
    Public Property Rotate() As Boolean
        Get
            Return m_Rotate
        End Get
        Set(ByVal Value As Boolean)
            m_Rotate = Value
        End Set
    End Property
    Public Property Mirror() As Boolean
        Get
            Return m_Mirror
        End Get
        Set(ByVal Value As Boolean)
            m_Mirror = Value
        End Set
    End Property
    Public Property Explode() As Boolean
        Get
            Return m_Explode
        End Get
        Set(ByVal Value As Boolean)
            m_Explode = Value
        End Set
    End Property

End Class
