' Reads and writes the attribute texts of a multileader whose content is a block.
' GetMleaderAttribute walks the attribute definitions in the leader's block content, gets the
' matching attribute reference from the leader and appends a tag/text item to the collection this
' object holds. SetMleaderAttribute walks the same definitions and writes back the text of each
' supplied item whose tag matches. Both work in one transaction on the working database, commit on
' success, and on an AutoCAD runtime error show a warning box and abort. Tags compare without
' regard to case because of Option Compare Text.
Option Compare Text

Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.ApplicationServices
Imports System.Windows.Forms

Public Class CsMleaderAttribute
    ''' <summary>
    ''' Filled only by GetMleaderAttribute, which appends and never clears it, so a second call on
    ''' the same instance adds its items after those already gathered.
    ''' </summary>
    Private m_AttributeColl As New MleaderAttributeColl
    Private m_MLeader As MLeader

    ReadOnly Property Mleader() As MLeader
        Get
            Return m_MLeader
        End Get
    End Property
    ''' <summary>
    ''' Attributes definitie coll
    ''' </summary>
    ReadOnly Property AttributeColl() As MleaderAttributeColl
        Get
            ' Hands out the same collection object that GetMleaderAttribute fills and returns.
            AttributeColl = m_AttributeColl
        End Get
    End Property
    Public Function GetMleaderAttribute(ByVal ObjId As ObjectId) As MleaderAttributeColl
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Using tr As Transaction = db.TransactionManager.StartTransaction()
            Try
                ' An invalid or erased id skips all work; the empty transaction is still committed
                ' and the collection comes back unchanged.
                If ObjId.IsValid And ObjId.IsErased = False And ObjId.IsEffectivelyErased = False Then
                    Dim ent As Entity = tr.GetObject(ObjId, OpenMode.ForRead, False)
                    If TypeOf (ent) Is MLeader Then
                        Dim mld As MLeader = ent

                        If mld.BlockContentId.IsValid = True Then
                            Dim blkdef As BlockTableRecord = tr.GetObject(mld.BlockContentId, OpenMode.ForRead, False)

                            ' The loop reuses the parameter ObjId as its variable; the leader's
                            ' own id is no longer needed once mld is open.
                            For Each ObjId In blkdef
                                Dim ent2 As Entity = tr.GetObject(ObjId, OpenMode.ForRead, False)
                                If TypeOf (ent2) Is AttributeDefinition Then
                                    ' We've found our defintions. 
                                    Dim BD As AttributeDefinition = ent2
                                    ' Now we can get the corresponding AttributeReference
                                    ' from our MLeader object
                                    Dim BR As AttributeReference = mld.GetBlockAttribute(BD.ObjectId)
                                    Dim ai As New MleaderAttributeItem
                                    ai.Tag = BR.Tag
                                    ai.Text = BR.TextString
                                    m_AttributeColl.Add(ai)
                                    BR.Dispose()
                                End If
                            Next
                        End If
                    End If
                End If
                tr.Commit()
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                MessageBox.Show("GetMleaderAttribute Error" & vbCrLf & ex.Message, "GetMleaderAttribute", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                tr.Abort()
            End Try
        End Using
        ' If a runtime error stopped the walk, the items added before it stay in the collection
        ' and are still returned.
        Return m_AttributeColl
    End Function
    Public Function SetMleaderAttribute(ByVal ObjId As ObjectId, ByVal AttributeColl As MleaderAttributeColl) As Integer
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Using tr As Transaction = db.TransactionManager.StartTransaction()
            SetMleaderAttribute = 0
            Try
                If ObjId.IsValid And ObjId.IsErased = False And ObjId.IsEffectivelyErased = False Then
                    Dim ent As DBObject = tr.GetObject(ObjId, OpenMode.ForWrite, False)
                    If TypeOf (ent) Is MLeader Then
                        Dim mld As MLeader = ent
                        If mld.BlockContentId.IsValid = True Then
                            Dim blkdef As BlockTableRecord = tr.GetObject(mld.BlockContentId, OpenMode.ForWrite, False)

                            For Each ObjId In blkdef
                                Dim ent2 As Entity = tr.GetObject(ObjId, OpenMode.ForWrite, False)
                                If TypeOf (ent2) Is AttributeDefinition Then
                                    ' We've found our defintions. 
                                    Dim BD As AttributeDefinition = ent2
                                    ' Now we can get the corresponding AttributeReference
                                    ' from our MLeader object
                                    Dim BR As AttributeReference = mld.GetBlockAttribute(BD.ObjectId)

                                    ' Every item with a matching tag writes and counts, so
                                    ' duplicate tags in the input are all applied and the last
                                    ' wins: items "A" then "a" against a definition tagged "A"
                                    ' give two writes, a count of 2 and the second item's text.
                                    For Each ai As MleaderAttributeItem In AttributeColl
                                        If BR.Tag = ai.Tag Then
                                            BR.TextString = ai.Text
                                            mld.SetBlockAttribute(BD.ObjectId, BR)
                                            SetMleaderAttribute += 1
                                        End If
                                    Next
                                    BR.Dispose()
                                End If
                            Next
                        End If
                    End If
                End If
                ' After an error the abort discards the writes, but the function still returns the
                ' count reached before the error.
                tr.Commit()
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                MessageBox.Show("SetMleaderAttribute Error" & vbCrLf & ex.Message, "SetMleaderAttribute", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                tr.Abort()
            End Try
        End Using
    End Function
End Class
