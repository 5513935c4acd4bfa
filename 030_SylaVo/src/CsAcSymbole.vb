' SSCSYMBOLE saves a symbol, driven by the CFAcSymbole dialog, either as a separate drawing file
' or as a block definition in the current drawing. The dialog is shown again and again: when it
' closes with a button request, the command performs the object selection or base point pick in
' the editor and reopens the dialog with the results, until the dialog ends with OK or Cancel. On
' OK, the file path either saves the whole working database or copies the selected objects into a
' new document and queues commands there to move, view and save it. The block path gathers model
' space or selected entities and passes them to CreateBlock, while GetPointBase, GetAllEntity and
' SelectionIsValid supply the base point and the object IDs.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports System.Windows.Forms

Imports CsAcAppUtils.AcLicence
Imports SSAcShared.CsGetEntity
Imports CFAcSymbole

Public Class CsAcSymbole

    ''' <summary>
    ''' The Session flag makes the command run in the application context. That is why document
    ''' locks are taken below before drawings are modified, and why a new document can be created
    ''' and commands queued to it.
    ''' </summary>
    <CommandMethod("SSCSYMBOLE", CommandFlags.Session)> Public Sub Csymbole()
        If CsAcAppUtils.AcLicence.IsValidLicence() Then
            Dim cAcDb As Database = HostApplicationServices.WorkingDatabase
            Dim cDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
            Dim oEditor As Editor = cDoc.Editor
            Dim IdColl As New ObjectIdCollection
            Try
                ' This local variable shadows the class name; everything in the With block refers
                ' to this one dialog instance.
                Dim CsAcSymbole As New CFAcSymbole
                With CsAcSymbole
                    .AllDrawing = True
                    .BtnResult = acsBtnResult.None
                    ' Each pass shows the dialog modally. When it closes with a button request
                    ' rather than OK or Cancel, the request is served here and the loop reopens
                    ' the dialog with the updated values.
                    Do
                        Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(CsAcSymbole)
                        ' Lets pending window messages be processed after the dialog closes and
                        ' before the editor prompts for input.
                        System.Windows.Forms.Application.DoEvents()
                        'traite la demande de pointage, ou de selection entité retour dialog
                        Select Case .BtnResult
                            ' The selected IDs are kept in IdColl for the file path, and their
                            ' count is handed back to the dialog through SelectionCount.
                            Case acsBtnResult.eSelect : IdColl = GetSelection("Choix des objets :")
                                .BtnResult = acsBtnResult.eSelect : .SelectionCount = IdColl.Count
                            Case acsBtnResult.PickPointBase
                                Dim OPtions As New PromptPointOptions("Spécifiez un Point de base ")
                                Dim pPtRes As PromptPointResult = oEditor.GetPoint(OPtions)
                                If pPtRes.Status = PromptStatus.OK Then
                                    ' A cancelled pick leaves the dialog's previous base point
                                    ' coordinates unchanged.
                                    .PtBaseX = pPtRes.Value.X : .PtBaseY = pPtRes.Value.Y : .PtBaseZ = pPtRes.Value.Z
                                End If
                        End Select
                    Loop Until (.DialogResult = DialogResult.OK Or .DialogResult = DialogResult.Cancel)
                    If .DialogResult = DialogResult.OK Then
                        ' sPointBase holds the base point from the dialog, while UserPoint, the
                        ' origin, is used below to decide whether the new drawing needs moving.
                        Dim sPointBase As New Point3d(.PtBaseX, .PtBaseY, .PtBaseZ)
                        Dim UserPoint As New Point3d(0, 0, 0)
                        Select Case .SaveIn
                            Case acsSaveIn.File
                                ' SAVE SYMBOLE FICHIER
                                Dim OSymboleFile As String = .SymbolPath & .SymbolName & ".dwg"
                                Dim OActiveDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
                                If .AllDrawing Then
                                    ' ENREGISTRE DESSIN COURANT EN TANT QUE SYMBOLE
                                    If OActiveDoc.Name <> OSymboleFile Then 'Controle qu'on enregistre pas sa propre sauvegarde
                                        Try
                                            If System.IO.File.Exists(OSymboleFile) Then
                                                ' Only a Yes answer overwrites an existing file; No
                                                ' leaves it in place and nothing is saved.
                                                Select Case MessageBox.Show("< " & OSymboleFile & "> existe déjà !. " & vbNewLine & "Voulez-vous le remplacer ?.", "Enregistre un Symbole", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                                                    Case System.Windows.Forms.DialogResult.Yes
                                                        cAcDb.SaveAs(OSymboleFile, DwgVersion.AC1024)
                                                End Select
                                            Else
                                                cAcDb.SaveAs(OSymboleFile, DwgVersion.AC1024)
                                            End If
                                        Catch ex As Autodesk.AutoCAD.Runtime.Exception
                                            MessageBox.Show("Une Erreur c'est produite lors de l'enregistrement du Symbole !." & vbNewLine & "< " & OSymboleFile & " >" & vbNewLine & vbNewLine & ex.Message, "Enregistre un Symbole", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        End Try
                                    End If
                                ElseIf SelectionIsValid(IdColl) Then
                                    ' ENREGISTRE SELECTION SOUS SYMBOLE
                                    Dim oBasePoint As Point3d = GetPointBase(.OptionInsBase, sPointBase)
                                    Dim AcDocs As DocumentCollection = Core.Application.DocumentManager
                                    If OActiveDoc.Name <> OSymboleFile Then 'Controle qu'on enregistre pas sa propre sauvegarde
                                        'Creer un nouveau dessin !
                                        ' SELECTION
                                        Dim AcDocSym As Document = AcDocs.Add("")
                                        Dim NewDb As Database = AcDocSym.Database
                                        ' The new document must be locked because this Session
                                        ' command changes its database from the application
                                        ' context.
                                        Using docLock As DocumentLock = AcDocSym.LockDocument
                                            Try
                                                Dim idMapping As New IdMapping
                                                Dim ModelSpace As ObjectId
                                                ' This transaction only fetches the model space ID
                                                ' and ends without Commit; the cloning happens after
                                                ' it.
                                                Using cTrans As Transaction = NewDb.TransactionManager.StartTransaction()
                                                    Dim BtAc As BlockTable = cTrans.GetObject(NewDb.BlockTableId, OpenMode.ForWrite)
                                                    ModelSpace = BtAc(BlockTableRecord.ModelSpace)
                                                End Using
                                                ' WblockCloneObjects copies between databases. With
                                                ' DuplicateRecordCloning.Ignore, records such as
                                                ' layers or linetypes that already exist in the new
                                                ' drawing are kept rather than replaced.
                                                cAcDb.WblockCloneObjects(IdColl, ModelSpace, idMapping, DuplicateRecordCloning.Ignore, False) 'Copie les objects en selection ds nouveau dossier
                                            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                                                MessageBox.Show("Une Erreur c'est produite lors de l'enregistrement du Symbole !." & vbNewLine & "< " & OSymboleFile & " >" & vbNewLine & vbNewLine & ex.Message, "Enregistre un Symbole", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                            End Try
                                        End Using 'de finally documentlock dispose

                                        'Deplacer L'origine par rapport à la selection si besoin
                                        If Not oBasePoint.Equals(UserPoint) Then
                                            ' Invariant culture keeps a dot as the decimal
                                            ' separator so the comma-separated coordinate stays
                                            ' readable by the command. For example, X = 12.5 is
                                            ' written as 12.5 rather than 12,5 under a French
                                            ' locale, giving 12.5,3,0.
                                            Dim ScriptCommand As String = oBasePoint.X.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & oBasePoint.Y.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & oBasePoint.Z.ToString(System.Globalization.CultureInfo.InvariantCulture)
                                            ' SendStringToExecute queues the text instead of
                                            ' running it at once. The three strings therefore run
                                            ' in the new document, in the order they were queued,
                                            ' after this command returns, and each vbCr acts as
                                            ' Enter between inputs.
                                            AcDocSym.SendStringToExecute("_SSDISPLACEMENT" & vbCr & "Tous" & vbCr & ScriptCommand & vbCr, True, False, True)
                                        End If
                                        'ZOOM EMPRISE
                                        AcDocSym.SendStringToExecute("_SSCVIEW ", True, False, False)
                                        'SAUVEGARDE LE DESSIN EN TANT QUE SYMBOLE
                                        AcDocSym.SendStringToExecute("_SSQSAVE" & vbCr & OSymboleFile & vbCr, True, False, False)
                                    End If 'de if symbolefile   
                                End If
                            Case acsSaveIn.Block
                                ' The active document is locked because CreateBlock writes to the
                                ' working database.
                                Dim oDocLock As DocumentLock = Core.Application.DocumentManager.MdiActiveDocument.LockDocument
                                Dim AllEntIds As ObjectIdCollection = New ObjectIdCollection
                                If .AllDrawing Then AllEntIds = GetAllEntity()
                                ' The collection was created empty just above, so when AllDrawing
                                ' is off this always prompts for a selection.
                                If .AllDrawing = False AndAlso AllEntIds.Count = 0 Then AllEntIds = GetSelection("Choix des objets :")
                                ' An empty collection, from a cancelled selection or an empty
                                ' model space, creates no block.
                                If AllEntIds.Count > 0 Then
                                    'Creation d'un nouveau block
                                    Dim oBasePoint As Point3d = GetPointBase(.OptionInsBase, sPointBase)
                                    CreateBlock(.SymbolName, AllEntIds, oBasePoint)
                                End If
                                oDocLock.Dispose()
                        End Select
                    End If
                    CsAcSymbole = Nothing
                End With
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                oEditor.WriteMessage("Error SSDWGCLEANER")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns PtBase unchanged unless OptionInsBase asks for a pick and the user confirms a point,
    ''' so a cancelled pick falls back to the point from the dialog.
    ''' </summary>
    Private Function GetPointBase(ByVal OptionInsBase As Boolean, ByVal PtBase As Point3d) As Point3d
        Dim cDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim oEditor As Editor = cDoc.Editor
        Dim oBasePoint As Point3d = PtBase
        If OptionInsBase Then
            ' POINT DE BASE
            Dim OPtions As New PromptPointOptions("Spécifiez un Point de base ")
            Dim pPtRes As PromptPointResult = oEditor.GetPoint(OPtions)
            If pPtRes.Status = PromptStatus.OK Then
                oBasePoint = pPtRes.Value
            End If
        End If
        Return oBasePoint
    End Function

    ''' <summary>
    ''' Returns the ID of the block named BlockName. An existing definition is returned as is,
    ''' without adding the given entities. Otherwise a new definition is filled with clones of the
    ''' entities, moved so that the base point lands on the block origin, and ObjectId.Null is
    ''' returned if an exception aborts the transaction.
    ''' </summary>
    Public Function CreateBlock(ByVal BlockName As String, ByVal ObjectIdColl As ObjectIdCollection, ByVal sPointBase As Point3d) As ObjectId
        Dim cDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim oEditor As Editor = cDoc.Editor
        Dim cAcDb As Database = HostApplicationServices.WorkingDatabase
        Dim cTrans As Transaction = cAcDb.TransactionManager.StartTransaction
        Dim oBkTbl As BlockTable
        Dim oBkTblRec As BlockTableRecord
        Dim oBkId As ObjectId
        Dim myAllObjId As ObjectId
        Dim AcEntity As Entity
        Using cTrans
            Try
                oBkTbl = cTrans.GetObject(cAcDb.BlockTableId, OpenMode.ForWrite)
                If oBkTbl.Has(BlockName) Then
                    oBkId = oBkTbl(BlockName)
                Else
                    oBkTblRec = New BlockTableRecord With {.Name = BlockName}
                    oBkId = oBkTbl.Add(oBkTblRec) : cTrans.AddNewlyCreatedDBObject(oBkTblRec, True)
                    Dim FirPointBase As Point3d = New Point3d(0, 0, 0)
                    ' The vector from the base point to the origin moves the clones: with a base
                    ' of (10,5,0) the shift is (-10,-5,0), so an entity at (12,7,0) ends up at
                    ' (2,2,0) in the block.
                    Dim oMat3d As Matrix3d = Matrix3d.Displacement(sPointBase.GetVectorTo(FirPointBase))
                    For Each myAllObjId In ObjectIdColl
                        ' Invalid or erased IDs are skipped without any message.
                        If myAllObjId.IsValid And Not myAllObjId.IsErased Then
                            AcEntity = CType(cTrans.GetObject(myAllObjId, OpenMode.ForWrite), Entity)
                            ' Only the clone is transformed and appended; the original entity
                            ' stays where it is.
                            AcEntity = AcEntity.Clone
                            AcEntity.TransformBy(oMat3d)
                            oBkTblRec.AppendEntity(AcEntity)
                            ' Each clone is registered with the transaction after it is appended
                            ' so that it is committed together with the new definition.
                            cTrans.AddNewlyCreatedDBObject(AcEntity, True)
                        End If
                    Next
                End If
                cTrans.Commit()
            Catch ex As System.Exception
                oEditor.WriteMessage("*Error CreateBlock*") : cTrans.Abort() : oBkId = ObjectId.Null
            End Try
        End Using
        'Renvoi object id de la def de block existante
        Return oBkId
    End Function

    ''' <summary>
    ''' Collects the ID of each object in model space only, in iteration order; layouts are not
    ''' read.
    ''' </summary>
    Public Function GetAllEntity() As ObjectIdCollection
        Dim cDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim oEditor As Editor = cDoc.Editor
        Dim cAcDb As Database = HostApplicationServices.WorkingDatabase
        Dim cTrans As Transaction = cAcDb.TransactionManager.StartTransaction
        Dim AllObjIds As New ObjectIdCollection
        Using cTrans
            Try
                Dim oBlockTable As BlockTable = cTrans.GetObject(cAcDb.BlockTableId, OpenMode.ForWrite)
                Dim oModSpace As BlockTableRecord = cTrans.GetObject(oBlockTable.Item(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                For Each myAllObjId As ObjectId In oModSpace : AllObjIds.Add(myAllObjId) : Next
                cTrans.Commit()
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                ' On failure the IDs gathered so far are still returned, and there may be none.
                oEditor.WriteMessage("*Error GetAllEntity*") : cTrans.Abort()
            End Try
        End Using
        Return AllObjIds
    End Function

    ''' <summary>
    ''' Takes IdColl ByRef so that a fresh selection replaces the caller's collection when it is
    ''' Nothing or empty. Returns True only if the resulting collection holds at least one ID.
    ''' </summary>
    Private Function SelectionIsValid(ByRef IdColl As ObjectIdCollection) As Boolean
        If IdColl Is Nothing Then
            IdColl = GetSelection("Choix des objets :")
        Else
            If IdColl.Count = 0 Then IdColl = GetSelection("Choix des objets :")
        End If
        If IdColl IsNot Nothing AndAlso IdColl.Count > 0 Then Return True
        Return False
    End Function

End Class
