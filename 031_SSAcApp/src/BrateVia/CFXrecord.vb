' Shows the data stores attached to a picked drawing entity. The user picks an entity, and the
' keys of its extension dictionary fill LstDic. The values of the Xrecord under the selected key
' fill LstXrecord. ObjId and DisabledEvents are shared by the pick, the refresh and the selection
' handler. DisabledEvents keeps selection events from refreshing the lists while GetObjet is
' filling them.
Option Compare Text
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Runtime
Imports BriviToShared
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput

Namespace BrateVia
Public Class CFXrecord

    ''' <summary>
    ''' Entity picked by GetObjet; SetLstXRecord reads its Xrecords again each time the dictionary
    ''' selection changes.
    ''' </summary>
    Dim ObjId As ObjectId
    ''' <summary>
    ''' Set by the pick button and cleared at the end of GetObjet, so LstDic_SelectionChanged
    ''' ignores selection changes made while the lists are rebuilt.
    ''' </summary>
    Dim DisabledEvents As Boolean

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Sets the flag before hiding, so the dialog is out of the way while the user picks an entity.
    ''' </summary>
    Private Sub BtnSelEntity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelEntity.Click

        '' Disable events
        DisabledEvents = True

        '' --- Hide dialog
        Hide()

    End Sub

    Public Sub GetObjet()
        '' --- Get Object
        ObjId = CsGetEntity.GetEntity(vbCrLf & "Sélectionnez un Objet  : ")
        LstDic.Items.Clear()
        LstXrecord.Items.Clear()

        '' --- Object selected
        If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
            '' --- Start Transaction
            Using lTrans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
                Try
                    '' --- Get Entity
                    Dim ent As Entity = lTrans.GetObject(ObjId, OpenMode.ForRead, False)
                    '' --- Extension Dic
                    If ent.ExtensionDictionary.IsValid Then

                        '' --- ext dic found
                        Dim edic As DBDictionary = lTrans.GetObject(ent.ExtensionDictionary, OpenMode.ForRead, False)

                        ' An object with no stores leaves both lists empty.
                        If edic.Count > 0 Then
                            LstDic.Items.Clear()
                            LstXrecord.Items.Clear()
                            For Each ed As DictionaryEntry In edic
                                LstDic.Items.Add(0, ed.Key)
                            Next
                            ' Selects the first key so that its Xrecord is shown at once; the flag
                            ' stops this selection from triggering the handler.
                            LstDic.SelectedIndex = 0

                            '' ---- Use first
                            Dim Xlist As New ArrayList
                            Xlist = CsXrecord.GetXrecord(LstDic.SelectedItem.DisplayText, ObjId)

                            '' --- Display list    
                            If Xlist.Count > 0 Then
                                ' Each entry is shown with its position, so a first value "A"
                                ' appears as "(0) A".
                                For i = 0 To Xlist.Count - 1
                                    LstXrecord.Items.Add("(" & i.ToString & ") " & Xlist.Item(i).ToString)
                                Next
                            End If

                        End If
                    End If

                    '' --- Commit Transaction
                    lTrans.Commit()
                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    ' Only AutoCAD exceptions are caught here; other exceptions still pass through
                    ' the Finally before propagating.
                    lTrans.Abort()
                Finally
                    ' Runs on success or abort, so LstXrecord is always rebuilt from the current
                    ' selection in the tab-separated format.
                    SetLstXRecord()
                End Try
            End Using
        End If

        '' --- Enable events
        DisabledEvents = False

    End Sub

    Private Sub SetLstXRecord()
        Dim Xlist As New ArrayList
        LstXrecord.Items.Clear()
        ' With no selected key, or an empty key name, LstXrecord is left empty.
        If LstDic.SelectedItem IsNot Nothing Then
            If LstDic.SelectedItem.DisplayText <> "" Then
                Xlist = CsXrecord.GetXrecord(LstDic.SelectedItem.DisplayText, ObjId)

                If Xlist.Count > 0 Then
                    For i = 0 To Xlist.Count - 1
                        LstXrecord.Items.Add("(" & i.ToString & ") " & vbTab & Xlist.Item(i).ToString)
                    Next
                End If
            End If
        End If
    End Sub

    Private Sub LstDic_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstDic.SelectionChanged
        If Not DisabledEvents Then
            SetLstXRecord()
            DisabledEvents = False
        End If
    End Sub
End Class
End Namespace
