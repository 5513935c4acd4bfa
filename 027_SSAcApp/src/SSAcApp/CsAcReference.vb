' Provides two AutoCAD commands that show a grid of symbol reference data in a modal CFAcReference
' dialog, plus the handler that selects symbols in the drawing from that grid. Both commands run
' only with a valid licence and then call GetDlgReference. GetDlgReference stores the data set in
' the shared Ds_Reference field so that the AcSelection handler, which fires while the dialog is
' open, can walk every row. Changes are written back only when the dialog closes with OK and
' reports changed data.
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports TelreNex
Namespace SSAcApp
Public Class CsAcReference

    Private Shared Ds_Reference As New DsReference
    Private Shared WithEvents ObjCFAcReference As CFAcReference

    <CommandMethod("SSGETREFERENCE")> _
    Public Sub GetSSReference()
        'Ouverture d'une form pour affichage de la reference au SS
        If CsApplication.AcLicence.IsValidLicence = True Then
            ' Loads reference data from the drawing's record and shows it. An empty or missing
            ' data set makes GetDlgReference do nothing.
            Dim DataSetRef As DsReference = LorbeNia.CsSymReference.GetXrdReference
            Call GetDlgReference(DataSetRef)
        End If
    End Sub

    <CommandMethod("SSETSYMINFOS")> _
    Public Sub SetSymInfos()
        'Ajout ou modifie sur les symboles des informations hors système
        If CsApplication.AcLicence.IsValidLicence = True Then
            Dim ObjInfo As New MelviBex.InformationItem
            ' Adds or updates information on a symbol, then shows the reference data only for the
            ' object id that call returns.
            Dim ObjId As ObjectId = LorbeNia.CsSymInformations.SetInformations(ObjInfo)

            Dim IdsCol As New ObjectIdCollection
            IdsCol.Add(ObjId)

            Dim DataSetRef As DsReference = LorbeNia.CsSymReference.GetIdsReference(IdsCol)
            Call GetDlgReference(DataSetRef)

        End If

    End Sub

    ''' <summary>
    ''' Does nothing when the data set is Nothing or its TblEntity table has no rows.
    ''' </summary>
    Public Shared Sub GetDlgReference(ByVal DataSetRef As System.Data.DataSet)
        'Affiche la liste des reference des symboles selectionnes
        If Not DataSetRef Is Nothing Then
            If DataSetRef.Tables("TblEntity").Rows.Count > 0 Then
                Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
                ed.WriteMessage(vbCrLf & "Création d'une liste ....")
                ' Lets the command-line message appear before the modal dialog blocks the thread.
                System.Windows.Forms.Application.DoEvents()
                ' Ds_Reference must be set before the form is created, because the selection
                ' handler reads its rows.
                Ds_Reference = CType(DataSetRef, DsReference)
                ObjCFAcReference = New CFAcReference
                With ObjCFAcReference
                    .DataSource = CType(DataSetRef, DsReference)
                    .ShowDialog()
                    Select Case .DialogResult
                        Case System.Windows.Forms.DialogResult.OK
                            If .DataChanged = True Then
                                ' Cancel and Retry fall through without saving, so edits are kept
                                ' only on OK.
                                Call LorbeNia.CsSymReference.SetDataChanged(.DataSource)
                            End If
                        Case System.Windows.Forms.DialogResult.Cancel
                        Case System.Windows.Forms.DialogResult.Retry
                    End Select
                    .Dispose()
                End With
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs when the user selects rows in the dialog. First it removes the highlight from every
    ''' entity listed in the data set. Then it maps each selected row's Handle to an ObjectId.
    ''' </summary>
    Private Shared Sub ObjCFAcReference_AcSelection(ByVal sender As Object, ByVal e As CFAcReference.AcReferenceEventArgs) Handles ObjCFAcReference.AcSelection
        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim tr As Transaction = db.TransactionManager.StartTransaction()

        Try

            If e.SelectedRows.Count > 0 Then


                For Each Row As DataRow In Ds_Reference.Tables("TblEntity").Rows
                    ' The Handle column value must convert to Long, and GetObjectId is called with
                    ' createIfNotFound set to False.
                    Dim l_Handle As Long = CLng(Row.Item("Handle"))
                    Dim h As Handle = New Handle(l_Handle)
                    Dim ent As Entity = CType(tr.GetObject(db.GetObjectId(False, h, 0), OpenMode.ForRead, False), Entity)
                    ent.Unhighlight()
                Next

                Dim l_IdsCol As New ObjectIdCollection
                Dim l_ids(e.SelectedRows.Count - 1) As ObjectId

                For i = 0 To e.SelectedRows.Count - 1
                    Dim l_Handle As Long = CLng(e.SelectedRows.Item(i).Cells.Item("Handle").Value)
                    Dim h As Handle = New Handle(l_Handle)
                    l_ids(i) = db.GetObjectId(False, h, 0)

                    l_IdsCol.Add(l_ids(i))
                    Dim ent As Entity = CType(tr.GetObject(l_ids(i), OpenMode.ForRead, False), Entity)

                    ' Option 1 highlights the selected entities, and option 0 makes them the
                    ' editor's implied (pickfirst) selection. Any other option value only clears
                    ' highlighting.
                    If e.SelectOption.CheckedIndex = 1 Then
                        ent.Highlight()
                    End If
                Next

                If l_ids.Length > 0 Then
                    Dim l_ssYellow As SelectionSet = SelectionSet.FromObjectIds(l_ids)
                    If e.SelectOption.CheckedIndex = 0 Then
                        Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor.SetImpliedSelection(l_ids)
                    End If
                End If

            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
        Finally
            ' The transaction is committed even after an error, because entities were opened only
            ' for read. The screen is then refreshed so the highlight changes show.
            tr.Commit()
            tr.Dispose()
            ed.UpdateScreen()
        End Try
    End Sub

End Class
End Namespace
