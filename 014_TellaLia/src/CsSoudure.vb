' Asks the user for a weld point on a pipe part, possibly tied to a block reference, and keeps the
' outcome in fields that are read through properties. A CsPts prompt is tried first. Depending on
' ObjectAndPoint, the code then either insists on a block plus a separate point, or falls back to
' a plain point pick. Callers set GenreSoudure, ObjectAndPoint, PromptPoint and BlockHighlight
' before calling GetPointSoudure, then read Result, Block, sPoint, BlockName and IsEuTpe.
Option Compare Text

Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports LorbeNia
Imports System.Windows.Forms

Public Class CsSoudure
    Private m_Result As sdResult
    Private m_Pts As CsPts = Nothing
    Private m_Blk As BlockReference = Nothing
    Private m_BlockName As String
    Private m_IsEuTpe As Boolean
    ''' <summary>
    ''' Point3d is a structure, so Nothing gives the origin (0,0,0) until a point is picked.
    ''' </summary>
    Private m_sPoint As Point3d = Nothing
    Private m_Highlight As Boolean
    Private m_PromptPoint As String
    Private m_GenreSoudure As EuPeGenreSoudure
    Private m_ObjetAndPoint As Boolean

    Public Sub New()
    End Sub

    Public Sub New(ByVal GenreSoudure As EuPeGenreSoudure, ByVal ObjetAndPoint As Boolean)
        m_GenreSoudure = GenreSoudure
        m_ObjetAndPoint = ObjetAndPoint
    End Sub

    Public ReadOnly Property Result() As sdResult
        Get
            Return m_Result
        End Get
    End Property

    Public ReadOnly Property Pts() As CsPts
        Get
            Return m_Pts
        End Get
    End Property

    Public ReadOnly Property Block() As BlockReference
        Get
            Return m_Blk
        End Get
    End Property

    Public ReadOnly Property BlockName() As String
        Get
            Return m_BlockName
        End Get
    End Property

    Public ReadOnly Property IsEuTpe() As Boolean
        Get
            Return m_IsEuTpe
        End Get
    End Property

    Public ReadOnly Property sPoint() As Point3d
        Get
            Return m_sPoint
        End Get
    End Property

    Public Property BlockHighlight() As Boolean
        Get
            Return m_Highlight
        End Get
        Set(ByVal Value As Boolean)
            m_Highlight = Value
        End Set
    End Property

    Public Property PromptPoint() As String
        Get
            Return m_PromptPoint
        End Get
        Set(ByVal Value As String)
            m_PromptPoint = Value
        End Set
    End Property

    Public Property GenreSoudure() As EuPeGenreSoudure
        Get
            Return m_GenreSoudure
        End Get
        Set(ByVal value As EuPeGenreSoudure)
            m_GenreSoudure = value
        End Set
    End Property

    Public Property ObjectAndPoint() As Boolean
        Get
            Return m_ObjetAndPoint
        End Get
        Set(ByVal Value As Boolean)
            m_ObjetAndPoint = Value
        End Set
    End Property

    ''' <summary>
    ''' Only m_Result and the block are reset on each call. Point and block name keep the
    ''' previous call's values when this call does not overwrite them, and IsEuTpe follows the
    ''' block name. FirstPoint only changes
    ''' the prompt in Coupe mode.
    ''' </summary>
    Public Function GetPointSoudure(ByVal FirstPoint As Boolean) As sdResult
        Dim DB As Database = HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Tr As Transaction = DB.TransactionManager.StartTransaction
        Try
            Dim BlkId As ObjectId
            Dim Diamètre As Double = 0
            Dim Prompt As String = vbCrLf & "Sélectionnez une pièce ou un objet / ou <RETURN> pour un point de soudure : "
            m_Result = sdResult.None
            m_Blk = Nothing

            ' Only Piece and Coupe change the prompt; any other value keeps the default prompt set
            ' above.
            Select Case m_GenreSoudure
                Case EuPeGenreSoudure.Piece
                    If m_ObjetAndPoint Then
                        Prompt = vbCrLf & "Sélectionnez une pièce ou un objet : "
                    Else
                        Prompt = vbCrLf & "Sélectionnez une pièce ou un objet / ou <RETURN> pour un point de soudure : "
                    End If
                Case EuPeGenreSoudure.Coupe
                    If FirstPoint = True Then
                        Prompt = vbCrLf & "Sélectionnez le côté de la pièce à couper :"
                    Else
                        Prompt = vbCrLf & "Couper sur --> Sélectionnez le côté de la pièce :"
                    End If
            End Select
            m_Pts = New CsPts(Prompt)
            With m_Pts
                .GetPtsPoint()
                If .BlockId.IsValid And Not .BlockId.IsErased Then
                    ' The block is opened for write inside this call's transaction, which is
                    ' committed or aborted before returning.
                    m_Blk = DirectCast(Tr.GetObject(.BlockId, OpenMode.ForWrite, False), BlockReference)
                    If m_Highlight Then Call CsGetEntity.Highlight(.BlockId, True)
                    ' A picked block only succeeds when CsPts also returned a point. A block
                    ' without a point counts as Canceled, but m_Blk stays set for the fallback
                    ' below.
                    If .AsPts = True Then
                        m_sPoint = .PtsUcsPosition
                        Ed.WriteMessage(vbCrLf & "Point de soudure : " & CsGeometrie.Point3dToString(m_sPoint, 2))
                        ' TypePe, Angle and Distance stay local here; the diameter is only echoed
                        ' to the command line.
                        If .AsInformations = True Then
                            Dim TypePe As EuPeTypePe = .PtsTypePe
                            Diamètre = .Diamètre
                            Ed.WriteMessage(vbCrLf & "Diamètre : " & Diamètre.ToString)
                        End If
                        Dim Angle As Double = .Angle
                        Dim Distance As Double = .PtsDistanceOrigin
                        m_Result = sdResult.Success
                    Else
                        m_Result = sdResult.Canceled
                    End If
                Else
                    m_Result = sdResult.Canceled
                End If
            End With
            ' With ObjectAndPoint, a cancel gets another chance. For example, Enter at the first
            ' prompt leaves no block, so SelectBlock asks for one and then the point prompt runs,
            ' and both must succeed for Success. A block already picked without a point goes
            ' straight to the point prompt.
            If m_ObjetAndPoint Then
                If m_Result = sdResult.Canceled Then
                    m_Result = sdResult.Success
                    If m_Blk Is Nothing Then
                        BlkId = CsGetEntity.SelectBlock(vbCrLf & "Sélectionnez une pièce ou un objet", "")
                        If BlkId.IsValid And Not BlkId.IsErased And Not BlkId.IsEffectivelyErased Then
                            m_Blk = DirectCast(Tr.GetObject(BlkId, OpenMode.ForWrite, False), BlockReference)
                            ' This highlight does not depend on BlockHighlight; the Finally block
                            ' removes it either way.
                            Call CsGetEntity.Highlight(BlkId, True)
                            m_Result = sdResult.Success
                        Else
                            m_Result = sdResult.Canceled
                        End If
                    End If
                    If m_Result = sdResult.Success Then
                        ' AllowNone means Enter returns PromptStatus.None, which is treated
                        ' like a cancel, so m_sPoint keeps its earlier value.
                        Dim OptPt As New PromptPointOptions(vbCrLf & m_PromptPoint) With {.AllowNone = True}
                        Dim PtRes As PromptPointResult = Ed.GetPoint(OptPt)
                        Select Case PtRes.Status
                            Case PromptStatus.Cancel, PromptStatus.None
                                m_Result = sdResult.Canceled
                            Case PromptStatus.OK
                                m_sPoint = PtRes.Value
                                Dim Angle As Double = CsGeometrie.GetAngle(m_sPoint, m_Blk.Position, AglResult.Degres)
                                Dim Distance As Double = Math.Abs(m_Blk.Position.DistanceTo(m_sPoint))
                                m_Result = sdResult.Success
                        End Select
                    End If
                End If
            Else
                ' Without ObjectAndPoint, a plain point is asked for only when CsPts gave no
                ' point. Enter returns PromptStatus.None, which matches no case, so the result
                ' stays Canceled and m_sPoint is unchanged.
                If m_Result = sdResult.Canceled And m_Pts.AsPts = False Then
                    Dim OptPt As New PromptPointOptions(vbCrLf & m_PromptPoint) With {.AllowNone = True}
                    Dim PtRes As PromptPointResult = Ed.GetPoint(OptPt)
                    Select Case PtRes.Status
                        Case PromptStatus.Cancel
                            m_Result = sdResult.Canceled
                        Case PromptStatus.OK
                            m_sPoint = PtRes.Value
                            If IsNothing(m_Blk) = False Then
                                Dim Angle As Double = CsGeometrie.GetAngle(m_sPoint, m_Blk.Position, AglResult.Degres)
                                Dim Distance As Double = Math.Abs(m_Blk.Position.DistanceTo(m_sPoint))
                            End If
                            m_Result = sdResult.Success
                    End Select
                End If
            End If
            If IsNothing(m_Blk) = False Then
                ' For a dynamic block the name comes from CsDynBlocks.GetDynBlocName rather than
                ' Name, since a dynamic block reference's Name can be an anonymous block name.
                If m_Blk.IsDynamicBlock Then
                    m_BlockName = CsDynBlocks.GetDynBlocName(m_Blk)
                Else
                    m_BlockName = m_Blk.Name
                End If
            End If
            ' Under Option Compare Text this comparison ignores case.
            If m_BlockName = "SSDYNTUPE" Then
                m_IsEuTpe = True
            Else
                m_IsEuTpe = False
            End If
            Tr.Commit()
        Catch ex As Exception
            MessageBox.Show("GetPointSoudure Error" & vbCrLf & _
                            ex.Message, "GetPointSoudure", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Tr.Abort()
            ' Any exception turns into sError; the message box is the only other report.
            m_Result = sdResult.sError
        Finally
            If Tr IsNot Nothing Then Tr.Dispose()
            ' A highlight set during the call, by either path, is removed here whenever a block
            ' was set, so callers get the block back unhighlighted.
            If m_Blk IsNot Nothing Then Call CsGetEntity.Highlight(m_Blk.ObjectId, False)
        End Try
        Return m_Result
    End Function

End Class
