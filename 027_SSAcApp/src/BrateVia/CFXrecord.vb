' A form that lets the user pick a drawing entity and browse its extension dictionary. GetObjet
' prompts for the entity, lists the dictionary's entry keys in LstDic, selects the first key and
' fills LstXrecord with the values that LorbeNia.CsXrecord.GetXrecord returns for that key. Later
' selection changes in LstDic refill LstXrecord through SetLstXRecord, using the ObjId kept from
' the last pick. Option Compare Text makes the string comparisons here case-insensitive.
Option Compare Text

Namespace BrateVia
Public Class CFXrecord

    Private ObjId As Autodesk.AutoCAD.DatabaseServices.ObjectId
    ''' <summary>
    ''' While True, the LstDic selection handler exits at once, so the lists can be rebuilt without
    ''' triggering it.
    ''' </summary>
    Private DisabledEvents As Boolean

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Sets the flag before hiding the form. It stays set until GetObjet finishes, so list changes
    ''' made in between do not reach SetLstXRecord.
    ''' </summary>
    Private Sub BtnSelEntity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelEntity.Click
        DisabledEvents = True
        Me.Hide()
    End Sub

    Public Sub GetObjet()
        ObjId = LorbeNia.CsGetEntity.GetEntity(vbCrLf & "Sélectionnez un Objet  : ")
        LstDic.Items.Clear()
        LstXrecord.Items.Clear()
        ' Only a valid id whose object is not erased is read. Otherwise both lists stay empty.
        If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
            Dim Db As Autodesk.AutoCAD.DatabaseServices.Database
            Db = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase

            Dim IdTr As Autodesk.AutoCAD.DatabaseServices.Transaction
            IdTr = Db.TransactionManager.StartTransaction
            Try
                Dim DbObject As Autodesk.AutoCAD.DatabaseServices.Entity
                DbObject = IdTr.GetObject(ObjId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead, False)
                ' An entity with no extension dictionary has an invalid id here, and the lists are
                ' left empty.
                If DbObject.ExtensionDictionary.IsValid Then
                    Dim IdDict As Autodesk.AutoCAD.DatabaseServices.DBDictionary
                    IdDict = IdTr.GetObject(DbObject.ExtensionDictionary, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead, False)
                    If IdDict.Count > 0 Then
                        Dim ent As DictionaryEntry
                        LstDic.Items.Clear()
                        LstXrecord.Items.Clear()
                        For Each ent In IdDict
                            With LstDic
                                .Items.Add(0, ent.Key)
                            End With
                        Next
                        ' Selecting the first key gives GetXrecord a name to look up.
                        LstDic.SelectedIndex = 0
                        Dim ArrayXrecord As New ArrayList
                        ArrayXrecord = LorbeNia.CsXrecord.GetXrecord(LstDic.SelectedItem.DisplayText, ObjId)
                        If ArrayXrecord.Count > 0 Then
                            Dim iXr As Integer
                            For iXr = 0 To ArrayXrecord.Count - 1
                                LstXrecord.Items.Add("(" & iXr.ToString & ") " & ArrayXrecord(iXr).ToString)
                            Next
                        End If
                    End If
                End If
                IdTr.Commit()
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                ' Only AutoCAD runtime exceptions are caught. Any other exception still runs
                ' Finally, then propagates.
                IdTr.Abort()
            Finally
                IdTr.Dispose()
                ' Runs even after an abort and clears LstXrecord again. The list that stays shown
                ' is therefore the tab-separated form built by SetLstXRecord.
                SetLstXRecord()
            End Try
        End If
        ' Reached whether or not the pick was valid, so selection events resume either way.
        DisabledEvents = False

    End Sub

    Private Sub SetLstXRecord()
        Dim ArrayXr As New ArrayList
        LstXrecord.Items.Clear()
        If LstDic.SelectedItem Is Nothing Then
            Exit Sub
        End If

        ' An empty key name leaves LstXrecord empty.
        If LstDic.SelectedItem.DisplayText = "" Then
            Exit Sub
        Else
            ArrayXr = LorbeNia.CsXrecord.GetXrecord(LstDic.SelectedItem.DisplayText, ObjId)
            If ArrayXr.Count > 0 Then
                Dim iXr As Integer
                For iXr = 0 To ArrayXr.Count - 1
                    ' Each item shows its index, a tab and the value, e.g. "(2) " followed by a
                    ' tab and "10.5".
                    LstXrecord.Items.Add("(" & iXr.ToString & ") " & Chr(9) & ArrayXr(iXr).ToString)
                Next
            End If
        End If

    End Sub

    Private Sub LstDic_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstDic.SelectionChanged
        If DisabledEvents = True Then Exit Sub
        SetLstXRecord()
        DisabledEvents = False
    End Sub
End Class
End Namespace
