' Runs the SSGETMATERIEL command, which shows a shared modal CFsMateriel dialog loaded with the
' data and catalogue servers' datasets, connection and Tarif. Each time the dialog closes with
' Retry, the user selects drawing objects and GetXrdMatériel turns their stored information and
' references into sMat_Reference rows tagged with the dialog's NoSortie. The dialog is then shown
' again with those rows and the drawing name. The shared ObjsMateriel field links the command to
' the form's event handlers: DataUpdated writes changes back through the data server,
' LoadCatalogue swaps in a newly filled catalogue, and FormClosed clears the field unless the
' dialog closed with Retry.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports LorbeNia
Imports Autodesk.AutoCAD.DatabaseServices
Imports LanvoVia
Imports Selrevel.WPF.Licence.Manager
Imports Selrevel.Class.Licence
Imports System.Windows.Forms
Imports TelreNex
Imports MelviBex
Namespace SSAcApp
Public Class CsSymMateriel
    Private SymRef As New CsSymReference
    ''' <summary>
    ''' Shared and WithEvents, so the shared handlers below serve whichever dialog instance the
    ''' field holds; assigning Nothing also detaches them from that form.
    ''' </summary>
    Public Shared WithEvents ObjsMateriel As CFsMateriel

#Region "Matériel"

    <CommandMethod("SSGETMATERIEL")> _
    Public Sub CmdsMatériel()
        ' With an expired licence the command does nothing at all, not even a message.
        If CsApplication.AcLicenceManager.LicenceStatus <> LicStatus.Expired Then
            Dim ObjDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
            Dim Ed As Editor = ObjDoc.Editor
            Ed.WriteMessage(vbCrLf & "Ouvre le dialogue ....")

            ' A dialog is built and configured only when the field is empty; the FormClosed
            ' handler clears it after any close other than Retry, so a new command after such a
            ' close starts here.
            If ObjsMateriel Is Nothing Then
                ObjsMateriel = New CFsMateriel

                'Parametre d'initialisation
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

            'Affichage de la fenetre
            With ObjsMateriel
                ' Retry is the dialog's request to pick objects: the modal dialog closes, the
                ' selection is collected into SelectedReferences along with the drawing name, and
                ' the loop shows the dialog again; any other result ends the loop.
                Do
                    ' Called through the field, which is still set after a Retry because the
                    ' FormClosed handler keeps it in that case.
                    ObjsMateriel.ShowDialog()
                    If .DialogResult = DialogResult.Retry Then
                        .SelectedReferences = GetXrdMatériel(.NoSortie)
                        .DwgName = GetDocName()
                    End If
                Loop Until .DialogResult <> DialogResult.Retry

                ' The With block holds its own reference to the form, so the checks below and
                ' Dispose still reach it after FormClosed or the Abort case has set the shared
                ' field to Nothing.
                Select Case .DialogResult
                    Case DialogResult.Abort
                        ObjsMateriel = Nothing

                    Case Else
                        ' For svcPointerObject selections, the handles in HandleColl are passed to
                        ' SetHighlight with False before the dialog is disposed.
                        If .TypeSelect = SelMatType.svcPointerObject Then
                            CsSelectionSet.SetHighlight(.HandleColl, False)
                        End If
                End Select
                .Dispose()
            End With
        End If
    End Sub

    Private Shared Sub ObjsMateriel_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles ObjsMateriel.FormClosing
        Select Case e.CloseReason
            Case CloseReason.None

            Case CloseReason.UserClosing

        End Select
    End Sub

    Private Shared Sub ObjsMateriel_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ObjsMateriel.FormClosed
        ' Keeping the field on Retry lets the command loop reopen the same form with its state;
        ' any other result drops it so the next command creates a new one.
        If ObjsMateriel.DialogResult <> Windows.Forms.DialogResult.Retry Then
            ObjsMateriel = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Saves the dialog's changes: they are merged into the shared DataSetDatas,
    ''' UpdateMaterielDatas writes the table, and the error flag and the added, deleted and modified
    ''' counts are copied into e so the dialog can read the outcome.
    ''' </summary>
    Private Shared Sub ObjsMateriel_DataUpdated(ByVal sender As Object, ByVal e As TelreNex.UpdateDataEndEventArgs) Handles ObjsMateriel.DataUpdated
        'Enregistrement des Changements dans la Base de Données
        Try
            'Mise à jour des Données
            CsApplication.ObjDatasServer.DataSetDatas.Merge(e.DataSetChange)
            'Mise à jour de la Table Matériel
            Dim UpdateStatus As TelreNex.UpdateDataEndStatus = CsApplication.ObjDatasServer.UpdateMaterielDatas
            'Erreur de Mise à Jour
            e.UpdateError = UpdateStatus.UpdateError
            e.DatasAdded = UpdateStatus.DatasAdded
            e.DatasDeleted = UpdateStatus.DatasDeleted
            e.DatasModified = UpdateStatus.DatasModified
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions are caught; after one, e keeps whatever values it
            ' had on entry and the user sees this message.
            MessageBox.Show("Erreur lors de l'enregistrement des listes Matériels !." & vbCrLf & ex.Message _
                                    , "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The dialog's catalogue and Tarif are replaced only when FillDatas reports success for
    ''' e.TarifName; on False the form keeps the ones it already had.
    ''' </summary>
    Private Shared Sub ObjsMateriel_LoadCatalogue(ByVal sender As Object, ByVal e As ObnoTia.LoadCatalogueEndEventArgs) Handles ObjsMateriel.LoadCatalogue
        'Remplissage des Tables de Famille
        If CsApplication.ObjCatalogueServer.FillDatas(e.TarifName, False, False) Then
            With ObjsMateriel
                .DataSet_Catalogue = CsApplication.ObjCatalogueServer.DataSetCatalogue
                .Tarif = CsApplication.ObjCatalogueServer.Tarif
            End With
        End If
    End Sub

#End Region

#Region "Xrd Informations"
    'Lecture des Informations portées par les Entités
    Private Function GetDocName() As String
        ' Name of the active document, passed to the dialog as DwgName after each Retry selection.
        Dim Doc As Document = Core.Application.DocumentManager.MdiActiveDocument
        Return Doc.Name
    End Function

    ''' <summary>
    ''' Prompts for a selection and returns one row per stored reference, or one row built from the
    ''' entity's own information when it has no references; entities without an extension
    ''' dictionary, without information, or with Qte 0 give no row. Rows come from NewRow on the
    ''' shared sMat_Reference table and are only collected in the array. An empty selection returns
    ''' the initial empty array, not Nothing.
    ''' </summary>
    Private Function GetXrdMatériel(ByVal NoSortie As String) As DsDatas.sMat_ReferenceRow()
        Dim Rows() As DsDatas.sMat_ReferenceRow = {}
        Dim SelectedId As ObjectId
        Dim ObjCollection As New ObjectIdCollection
        ObjCollection = CsGetEntity.GetSelection(vbCrLf & "Sélectionnez des Objets : ")
        If ObjCollection.Count > 0 Then
            Core.Application.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbCrLf & "Collecte les Informations ....")
            ' One transaction covers all the reads; entities are opened ForRead, so the Commit
            ' below changes nothing in the drawing.
            Using Trans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
                Try
                    For Each SelectedId In ObjCollection
                        If SelectedId.IsValid And Not SelectedId.IsErased And Not SelectedId.IsEffectivelyErased Then
                            Dim acEnt As Entity = Trans.GetObject(SelectedId, OpenMode.ForRead, False)
                            If acEnt.ExtensionDictionary <> ObjectId.Null Then
                                Dim Information As InformationItem = CsSymInformations.GetXrdInformations(acEnt.ObjectId)
                                'Enregistrement de la Reference des Informations
                                If Information IsNot Nothing AndAlso Information.Qte <> 0 Then
                                    Dim XrdReference As ReferenceColl = CsSymReference.GetCollReference(acEnt.ObjectId)
                                    If XrdReference.Count > 0 Then
                                        Dim Ref As ReferenceItem
                                        For i As Integer = 0 To XrdReference.Count - 1
                                            'Ajout de la Reference a la Table de Données
                                            Ref = XrdReference(i)
                                            Dim Row As DsDatas.sMat_ReferenceRow = _
                                            CType(CsDatasOleDbServer.SharedDsDatas.sMat_Reference.NewRow, DsDatas.sMat_ReferenceRow)
                                            With Row
                                                .NoSortie = NoSortie
                                                ' Index is the row's position in the returned array,
                                                ' so indexes run 0, 1, 2 across all entities and
                                                ' references in selection order.
                                                .Index = Rows.Length
                                                .Handle = acEnt.ObjectId.Handle.Value
                                                .ObjectType = Information.ObjectType
                                                .Tarif = Ref.Tarif
                                                .NoTarifCAN = 0
                                                .NoCAN = 0
                                                .NoArticle = Ref.NoArticle
                                                .Qte = Ref.Qte

                                                .Désignation = Ref.Désignation
                                                .Unité = ""
                                                .EDV = 0
                                                .Unité = ""
                                                .Dimension = ""
                                                .NoTroncon = 0
                                                .Longueur = 0

                                                .PrixNet = 0
                                                .PrixBrut = 0
                                                .PrixPrefab = 0

                                                ' Grows the array by one and fills the new last
                                                ' slot: with 2 rows, ReDim Preserve Rows(2) gives
                                                ' length 3 and the row goes to index 2, matching the
                                                ' Index set above.
                                                ReDim Preserve Rows(Rows.Length)
                                                Rows.SetValue(Row, Rows.Length - 1)
                                            End With
                                        Next
                                    Else
                                        If Information IsNot Nothing Then
                                            Dim Row As DsDatas.sMat_ReferenceRow = _
                                                CType(CsDatasOleDbServer.SharedDsDatas.sMat_Reference.NewRow, DsDatas.sMat_ReferenceRow)
                                            With Row
                                                .NoSortie = NoSortie
                                                .Index = Rows.Length
                                                .Handle = acEnt.ObjectId.Handle.Value
                                                .ObjectType = Information.ObjectType
                                                .Tarif = Information.Tarif
                                                .NoTarifCAN = 0
                                                .NoCAN = 0
                                                .NoArticle = Information.NoArticle
                                                ' With a length, the quantity is derived from it:
                                                ' Longueur 1234.56 gives Qte Round(12.3456, 3) =
                                                ' 12.346 and Longueur 1234.6; otherwise Qte comes
                                                ' from Information and Longueur is 0.
                                                If Information.Longueur > 0 Then
                                                    .Qte = Math.Round(Information.Longueur / 100, 3)
                                                    .Longueur = Math.Round(Information.Longueur, 1)
                                                Else
                                                    .Qte = Information.Qte
                                                    .Longueur = 0
                                                End If
                                                .Désignation = Information.Désignation
                                                .Unité = ""
                                                .EDV = 0
                                                .Dimension = ""
                                                .NoTroncon = Information.NoTroncon

                                                .PrixNet = 0
                                                .PrixBrut = 0
                                                .PrixPrefab = 0

                                                ReDim Preserve Rows(Rows.Length)
                                                Rows.SetValue(Row, Rows.Length - 1)

                                            End With
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Next
                    Trans.Commit()
                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    MessageBox.Show("Erreur lors de la collecte des Réferences !." & vbCrLf & ex.Message _
                                    , "GetXrdMatériel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' After an AutoCAD runtime exception the transaction is aborted, but rows
                    ' gathered before the failure are still returned.
                    Trans.Abort()
                End Try
            End Using
        End If
        Return Rows
    End Function

    ''' <summary>
    ''' Next free Index for a NoSortie in the shared sMat_Reference table, found as Max([Index])
    ''' over matching rows plus one: a maximum of 4 gives 5, and with no matching rows Compute
    ''' yields DBNull and the result is 0.
    ''' </summary>
    Private Function GetNewRefIndex(ByVal NoSortie As String) As Integer
        Dim NewIndex As Integer = 0
        ' Single quotes in NoSortie are doubled so the value stays one string literal in the
        ' filter expression.
        Dim Result As Object = CsDatasOleDbServer.SharedDsDatas.sMat_Reference.Compute("Max([Index])", "NoSortie ='" & Replace(NoSortie, "'", "''") & "'")
        'Recherche du dernier 
        If Result IsNot Nothing AndAlso Result IsNot DBNull.Value Then
            NewIndex = CInt(Result) + 1
        End If
        Return NewIndex
    End Function

#End Region

End Class
End Namespace
