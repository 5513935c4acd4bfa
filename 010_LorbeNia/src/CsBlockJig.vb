' Lets the user place a named block definition from the current drawing into model space by
' dragging a new block reference with the cursor. InsertBlockJig opens the block table, builds a
' reference at the origin and hands it to the nested BlockJig, whose Sampler reads the cursor
' point and whose Update moves the reference there. Only when the drag ends with OK is the
' reference appended to model space and registered with the transaction. The SSBLKJIG command runs
' this for one fixed block name.
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.ApplicationServices
Public Class CsBlockJig
    Public Sub InsertBlockJig(BlockName As String)
        Dim Bt As BlockTable
        Dim Map As Matrix3d
        Dim InsertLayer As String
        Dim DbMain As Database = HostApplicationServices.WorkingDatabase
        Dim EdMain As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor()
        Dim Trans1 As Transaction = DbMain.TransactionManager.StartTransaction
        Try
            Bt = DirectCast(Trans1.GetObject(DbMain.BlockTableId, OpenMode.ForRead), BlockTable)
            ' A missing name only prints a message; the transaction is still committed with
            ' nothing added.
            If Bt.Has(BlockName) = False Then
                EdMain.WriteMessage(vbCrLf & "Bloc non trouver !.")
            Else
                Dim BtrId As ObjectId = Bt.Item(BlockName)

                Dim InsertPosition As Point3d = New Point3d(0, 0, 0)

                Dim blDef As BlockReference = New BlockReference(InsertPosition, BtrId)
                Dim jigBlkDef As BlockJig = New BlockJig(blDef)

                Dim result As Boolean = False
                Dim Cancelled As Boolean = False
                Dim Continued As Boolean = False
                Dim InsertProcess As Boolean = True
                Dim DbBlkDef As BlockTableRecord
                Dim pRes As PromptResult
                ' Enter without a point (status None) starts another drag; OK or Cancel leave, and
                ' any other status also ends the loop because Continued is then False.
                Do
                    pRes = EdMain.Drag(jigBlkDef)
                    result = pRes.Status = PromptStatus.OK
                    Cancelled = pRes.Status = PromptStatus.Cancel
                    Continued = pRes.Status = PromptStatus.None

                    If Cancelled = True Or result = True Then
                        Exit Do
                    End If

                Loop While Continued = True

                If result = True Then
                    Dim BlkRef As BlockTableRecord
                    Dim Ms As BlockTableRecord
                    DbBlkDef = DirectCast(Trans1.GetObject(Bt(BlockTableRecord.ModelSpace), OpenMode.ForWrite), BlockTableRecord)
                    Ms = Trans1.GetObject(Bt.Item(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                    ' GetEntity returns the reference given to the jig, now at the last sampled
                    ' position; it must be appended before AddNewlyCreatedDBObject registers it.
                    Ms.AppendEntity(jigBlkDef.GetEntity())
                    Trans1.AddNewlyCreatedDBObject(jigBlkDef.GetEntity(), True)

                Else
                    ' A reference never added to the database is disposed here.
                    blDef.Dispose()
                End If
            End If
            Trans1.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors de l'insertion d'un Symbole !." & vbCrLf & ex.Message, "InsertBlockJig", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Trans1.Abort()
        Finally
            Trans1.Dispose()
        End Try
    End Sub
    <CommandMethod("SSBLKJIG")>
    Public Sub CmdInsertSym()
        InsertBlockJig("GBT_M771C110")
    End Sub

    Private Enum iProcess
        None = 0
        Insert = 1
        Rotate = 2
        Mirror = 3
    End Enum
    Private Class BlockJig
        Inherits EntityJig

        Private m_InsertPoint As Point3d
        Private m_ActualPoint As Point3d
        Private m_CurProcess As iProcess = iProcess.Insert
        Public Sub New(br As BlockReference)
            MyBase.New(br)


            m_InsertPoint = br.Position

        End Sub
        ''' <summary>
        ''' Each sample reads one point; the prompt text follows the current step, and the input
        ''' controls accept 3D coordinates while rejecting zero and negative responses.
        ''' </summary>
        Protected Overrides Function Sampler(prompts As JigPrompts) As SamplerStatus

            Dim Options As New JigPromptPointOptions() With {.UserInputControls = UserInputControls.Accept3dCoordinates Or UserInputControls.NoNegativeResponseAccepted Or UserInputControls.NoZeroResponseAccepted}
            Select Case m_CurProcess
                Case iProcess.Insert
                    Options.Message = vbCrLf & "Spécifiez le point d'insertion : "
                Case iProcess.Rotate
                    Options.Message = vbCrLf & "Spécifiez la rotation : "
                Case iProcess.Mirror
                    Options.Message = vbCrLf & "Spécifiez la Symétrie : "

            End Select
            Dim prRes As PromptPointResult = prompts.AcquirePoint(Options)


            ' Returning NoChange when the cursor has not moved lets the jig skip Update and the
            ' redraw.
            If m_ActualPoint = prRes.Value Then
                Return SamplerStatus.NoChange
            Else
                m_ActualPoint = prRes.Value
                Return SamplerStatus.OK
            End If

        End Function
        Protected Overrides Function Update() As Boolean
            m_InsertPoint = m_ActualPoint
            Try
                DirectCast(Entity, BlockReference).Position = m_InsertPoint

            Catch ex As System.Exception
                Return False
            End Try

            Return True
        End Function
        Public Function GetEntity() As Entity
            Return Entity
        End Function

    End Class


End Class
