' Registers the SSGETMATERIEL command, which shows one shared, modal CFsMateriel dialog wired to
' the application's data server and catalogue server. Closing the dialog with Retry lets the user
' pick objects in the drawing. Rows are then built from each picked entity's information and
' reference data, passed back to the dialog, and the dialog is shown again. Shared handlers for
' the dialog's events merge and save edited data, reload the catalogue on request, and clear the
' shared field when the form closes.
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports MelviBex
Imports LanvoVia
Imports TelreNex

Imports LorbeNia

Namespace SSAcApp
Public Class CsSymMateriel
    Private SymRef As New CsSymReference
    ''' <summary>
    ''' Shared and WithEvents, so the Handles clauses below attach to whatever instance is assigned
    ''' here, and assigning Nothing detaches them; there is one dialog for every document.
    ''' </summary>
    Public Shared WithEvents ObjsMateriel As CFsMateriel

#Region "Commande AutoCAD"
    <Autodesk.AutoCAD.Runtime.CommandMethod("SSGETMATERIEL")> _
    Public Sub CmdsMatériel()

        ' Controle si application activé
        If CsApplication.AcLicence.IsValidLicence() = False Then Exit Sub

        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        Ed.WriteMessage(ControlChars.CrLf & "Ouvre le dialogue ....")

        ' The form is built and configured only when the shared field is Nothing, which the
        ' FormClosed handler arranges after every close except Retry.
        If ObjsMateriel Is Nothing Then

            ObjsMateriel = New CFsMateriel
            With ObjsMateriel
                .FormShowMode = frmShowMode.Modal
                .DialogResult = DialogResult.None
                .DataSet_Datas = CsApplication.ObjDatasServer.DataSetDatas
                .DataConnection = CsApplication.ObjDatasServer.Connection
                .Tarif = CsApplication.ObjCatalogueServer.Tarif
                .DataSet_Catalogue = CsApplication.ObjCatalogueServer.DataSetCatalogue
                .StartPosition = FormStartPosition.CenterParent
            End With
        End If

        With ObjsMateriel
            ' Each Retry closes the dialog so the drawing can be used for selection; the collected
            ' rows and drawing name are loaded into the form before ShowDialog runs again on the
            ' same instance.
            Do
                ObjsMateriel.ShowDialog()
                If .DialogResult = Windows.Forms.DialogResult.Retry Then
                    'Collecte des Réferences Materiels du dessin
                    .SelectedReferences = GetXrdMatériel(.NoSortie)
                    .DwgName = GetDocName()
                End If
            Loop While .DialogResult = DialogResult.Retry

            ' Cancel and any other non-Abort result fall through to the highlight reset and
            ' Dispose below; Abort disposes at once and skips the highlight reset.
            Select Case .DialogResult
                Case DialogResult.Cancel
                Case DialogResult.Abort
                    ObjsMateriel = Nothing
                    ' The With block holds its own reference, so this still reaches the form after
                    ' the field has been set to Nothing.
                    .Dispose()
                    Exit Sub
            End Select

            ' In selection mode, highlighting is turned off on the entities listed in HandleColl
            ' before the form is disposed.
            If .TypeSelect = SelMatType.Selection Then 'Selection 
                CsSelectionSet.SetHighlight(.HandleColl, False)
            End If
            .Dispose()
        End With
    End Sub

#End Region

#Region "Events ObjsMateriel"
    ''' <summary>
    ''' No case sets e.Cancel, so every close request proceeds; UserClosing returns early and the
    ''' other cases are empty.
    ''' </summary>
    Private Shared Sub ObjsMateriel_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles ObjsMateriel.FormClosing
        Select Case e.CloseReason
            Case CloseReason.None

            Case CloseReason.UserClosing
                Exit Sub
            Case CloseReason.ApplicationExitCall

            Case CloseReason.FormOwnerClosing

            Case CloseReason.MdiFormClosing

        End Select
    End Sub
    ''' <summary>
    ''' Runs inside ShowDialog before it returns. It clears the shared field for every result except
    ''' Retry, so the Retry loop keeps its instance and the next command run builds a fresh form.
    ''' The command's With reference is unaffected.
    ''' </summary>
    Private Shared Sub ObjsMateriel_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ObjsMateriel.FormClosed

        With ObjsMateriel
            Select Case .DialogResult
                Case DialogResult.Cancel

                Case DialogResult.Retry
                    Exit Sub
                Case DialogResult.Abort

            End Select
        End With
        ObjsMateriel = Nothing
    End Sub

    ''' <summary>
    ''' Merges the dialog's changed rows into the server's DataSetDatas, saves them with
    ''' UpdateMaterielDatas, then copies the error flag and the added, deleted and modified counts
    ''' back into the event args for the dialog to read.
    ''' </summary>
    Private Shared Sub ObjsMateriel_DataUpdated(ByVal sender As Object, ByVal e As TelreNex.UpdateDataEndEventArgs) Handles ObjsMateriel.DataUpdated
        Dim UpdateStatus As TelreNex.UpdateDataEndStatus

        Try
            CsApplication.ObjDatasServer.DataSetDatas.Merge(e.DataSetChange)
            ' Selecting on the constant 0 means the single Case 0 branch always runs.
            Select Case 0
                Case 0
                    UpdateStatus = CsApplication.ObjDatasServer.UpdateMaterielDatas()
                    If UpdateStatus.UpdateError = True Then
                        e.UpdateError = True
                    Else
                        e.UpdateError = False
                    End If
                    e.DatasAdded = UpdateStatus.DatasAdded
                    e.DatasDeleted = UpdateStatus.DatasDeleted
                    e.DatasModified = UpdateStatus.DatasModified
            End Select

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors de l'enregistrement des listes Matériels !." & ControlChars.CrLf & _
                            ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Name : ObjsMateriel_LoadCatalogue
    ''' </summary>
    ''' <param name="sender">Object</param>
    ''' <param name="e">LoadCatalogueEndEventArgs</param>
    Private Shared Sub ObjsMateriel_LoadCatalogue(ByVal sender As Object, ByVal e As ObnoTia.LoadCatalogueEndEventArgs) Handles ObjsMateriel.LoadCatalogue

        ' Loads the tariff named by the event. Only on a True result does the dialog receive the
        ' server's refreshed catalogue and tariff; otherwise it keeps the ones it has.
        Dim blnRep As Boolean = CsApplication.ObjCatalogueServer.FillDatas(e.TarifName, False, False)

        If blnRep Then
            With ObjsMateriel
                .DataSet_Catalogue = CsApplication.ObjCatalogueServer.DataSetCatalogue
                .Tarif = CsApplication.ObjCatalogueServer.Tarif
            End With
        End If
    End Sub
#End Region

#Region "Méthodes Shared"

#End Region

#Region "Méthodes Privées"

    ''' <summary>
    ''' Supplies the active document's Name, stored by the command in the dialog's DwgName after
    ''' each selection.
    ''' </summary>
    Private Function GetDocName() As String
        Dim Doc As Autodesk.AutoCAD.ApplicationServices.Document

        Doc = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Return Doc.Name
    End Function

    ''' <summary>
    ''' Prompts for a selection. Each entity that is valid, not erased, has an extension dictionary
    ''' and has information with nonzero Qte produces one row per item in its reference collection,
    ''' or else a single row built from the information itself. Every row gets the given NoSortie.
    ''' </summary>
    Private Function GetXrdMatériel(ByVal NoSortie As String) As DsDatas.sMat_ReferenceRow()
        ' Declaring the upper bound -1 creates a zero-length array, so an empty selection returns
        ' an empty array.
        Dim objGrdMatériel_Rows(-1) As DsDatas.sMat_ReferenceRow

        Dim rowMaterielNew As DsDatas.sMat_ReferenceRow
        Dim ObjectId As Autodesk.AutoCAD.DatabaseServices.ObjectId
        Dim collObjectId As New ObjectIdCollection
        Dim i As Integer

        collObjectId = CsGetEntity.GetSelection(ControlChars.CrLf & "Sélectionnez des Objets : ")

        If collObjectId.Count > 0 Then
            Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

            Ed.WriteMessage(ControlChars.CrLf & "Collecte les Informations ....")
            Dim DataBase As Autodesk.AutoCAD.DatabaseServices.Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
            Dim Tm As Autodesk.AutoCAD.DatabaseServices.TransactionManager = DataBase.TransactionManager
            Using Transaction As Autodesk.AutoCAD.DatabaseServices.Transaction = Tm.StartTransaction
                Try
                    Dim Ent As Entity

                    For Each ObjectId In collObjectId
                        ' Invalid or erased ids are skipped without opening them.
                        If ObjectId.IsValid And Not ObjectId.IsErased And Not ObjectId.IsEffectivelyErased Then
                            Ent = CType(Transaction.GetObject(ObjectId, OpenMode.ForRead, False), Entity)
                            If Ent.ExtensionDictionary <> Autodesk.AutoCAD.DatabaseServices.ObjectId.Null Then
                                Dim objInf As InformationItem
                                objInf = CsSymInformations.GetXrdInformations(Ent.ObjectId)

                                If Not objInf Is Nothing Then
                                    ' Entities whose information has Qte 0 produce no rows, even
                                    ' if they carry references.
                                    If objInf.Qte <> 0 Then
                                        Dim collRef As ReferenceColl
                                        collRef = CsSymReference.GetCollReference(Ent.ObjectId)
                                        If collRef.Count > 0 Then
                                            Dim objRef As ReferenceItem
                                            For i = 0 To collRef.Count - 1
                                                objRef = collRef.Item(i)
                                                ' NewRow gives a row with the shared table's schema
                                                ' that is not added to the table; only the returned
                                                ' array holds it.
                                                rowMaterielNew = CType(CsDatasOleDbServer.SharedDsDatas.sMat_Reference.NewRow(), DsDatas.sMat_ReferenceRow)
                                                With rowMaterielNew
                                                    .NoSortie = NoSortie
                                                    ' Index is the array length before the append, so
                                                    ' rows are numbered 0, 1, 2… matching their array
                                                    ' positions.
                                                    .Index = objGrdMatériel_Rows.Length
                                                    .Handle = CInt(Ent.ObjectId.Handle.Value)
                                                    .ObjectType = objInf.ObjectType
                                                    .Tarif = objRef.Tarif
                                                    .NoTarifCAN = 0
                                                    .NoCAN = 0
                                                    .NoArticle = objRef.NoArticle
                                                    .Qte = objRef.Qte
                                                    .Désignation = objRef.Désignation
                                                    .Unité = ""
                                                    .EDV = 0
                                                    .Unité = ""
                                                    .Dimension = ""
                                                    .NoTroncon = 0
                                                    .Longueur = 0
                                                    .PrixNet = 0
                                                    .PrixBrut = 0
                                                    .PrixPrefab = 0
                                                End With
                                                ' The array grows by one slot per row, and the new
                                                ' last slot receives the row.
                                                ReDim Preserve objGrdMatériel_Rows(objGrdMatériel_Rows.Length)
                                                objGrdMatériel_Rows(objGrdMatériel_Rows.Length - 1) = rowMaterielNew
                                            Next
                                        Else
                                            'Contrôle s'il y a des Références
                                            '-----------------------------------
                                            If Not objInf Is Nothing Then
                                                ' Fallback row built from the entity's information
                                                ' when it has no references; unlike reference rows,
                                                ' it carries NoTroncon and a length.
                                                rowMaterielNew = CType(CsDatasOleDbServer.SharedDsDatas.sMat_Reference.NewRow(), DsDatas.sMat_ReferenceRow)
                                                With rowMaterielNew
                                                    .NoSortie = NoSortie
                                                    .Index = objGrdMatériel_Rows.Length
                                                    .Handle = CInt(Ent.ObjectId.Handle.Value)
                                                    .ObjectType = objInf.ObjectType
                                                    .Tarif = objInf.Tarif
                                                    .NoTarifCAN = 0
                                                    .NoCAN = 0
                                                    .NoArticle = objInf.NoArticle
                                                    ' A positive length sets Qte to length/100 to three
                                                    ' decimals and keeps the length to one decimal; for
                                                    ' example, 1234.56 gives Qte 12.346 and Longueur
                                                    ' 1234.6. Otherwise Qte is taken as is and Longueur
                                                    ' is 0.
                                                    If objInf.Longueur > 0 Then
                                                        .Qte = Math.Round(objInf.Longueur / 100, 3)
                                                        .Longueur = Math.Round(objInf.Longueur, 1)
                                                    Else
                                                        .Qte = objInf.Qte
                                                        .Longueur = 0
                                                    End If
                                                    .Désignation = objInf.Désignation
                                                    .Unité = ""
                                                    .EDV = 0
                                                    .Dimension = ""
                                                    .NoTroncon = objInf.NoTroncon
                                                    .PrixNet = 0
                                                    .PrixBrut = 0
                                                    .PrixPrefab = 0
                                                End With
                                                ReDim Preserve objGrdMatériel_Rows(objGrdMatériel_Rows.Length)
                                                objGrdMatériel_Rows(objGrdMatériel_Rows.Length - 1) = rowMaterielNew
                                            End If
                                        End If

                                    End If
                                End If
                            End If
                        End If
                    Next

                    ' The transaction only reads entities, and it is committed after the loop
                    ' completes.
                    Transaction.Commit()

                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    ' On an AutoCAD runtime exception, the error is shown and the transaction
                    ' aborted; rows collected before the failure are still returned.
                    MessageBox.Show("Erreur lors de la collecte des Réferences !." & ControlChars.CrLf & _
                                    ex.Message, "GetXrdMatériel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Transaction.Abort()
                End Try
            End Using

        End If

        Return objGrdMatériel_Rows
    End Function


    ''' <summary>
    ''' Returns one more than the largest Index among the shared table's rows with this NoSortie, or
    ''' 0 when none match and Compute yields DBNull; for example, indexes 0 to 4 give 5.
    ''' </summary>
    Private Function GetNewRefIndex(ByVal NoSortie As String) As Integer
        Dim i As Integer

        Dim ObjValue As Object
        ' Single quotes in NoSortie are doubled, so the value stays one literal inside the filter
        ' expression.
        ObjValue = CsDatasOleDbServer.SharedDsDatas.sMat_Reference.Compute("Max([Index])", "NoSortie ='" & Replace(NoSortie, "'", "''") & "'")

        If Not ObjValue Is Nothing Then
            If ObjValue IsNot System.DBNull.Value Then
                i = CInt(ObjValue) + 1
            End If
        End If

        Return i
    End Function

#End Region


End Class
End Namespace
