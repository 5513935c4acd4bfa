' Copies, pastes and edits the attribute values of AutoCAD block references, passing them around
' as ArrayLists of AcAttribute items that each hold a tag and a text. GetBlockAttribute reads such
' a list from a selected or given block. SetBlockAttribute writes a list back, giving each
' attribute of the target the text that GetTagAttribute finds for its tag. SetPrpAttribute turns a
' property collection into such a list before writing it, and MajAttrDependency pushes an object's
' properties to its matching dependent blocks. Option Compare Text makes every tag and label
' comparison below case-insensitive.
Option Compare Text
Imports Autodesk.AutoCAD.ApplicationServices.Core.Application
Imports Autodesk.AutoCAD.DatabaseServices.HostApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports LorbeNia.SsEnums
Imports LorbeNia.CsGeneral
Imports LorbeNia.CsDatabase
Imports LorbeNia.CsBlocks.Blocks


Public Class CsBlockAttribute

    ''' <summary>
    ''' Looks up a tag in a list of AcAttribute items. The loop does not stop at a match, so with
    ''' duplicate tags the last one wins. No match, an empty list or any exception (a Nothing list
    ''' included) gives String.Empty, and the Set methods then write that empty value into the
    ''' attribute.
    ''' </summary>
    Private Shared Function GetTagAttribute(ByVal CollAttribute As ArrayList, ByVal StrTag As String) As String
        Dim retValue As String = String.Empty
        Try
            If CollAttribute.Count > 0 Then
                Dim DataAtt As AcAttribute
                For i As Integer = 0 To CollAttribute.Count - 1
                    DataAtt = CollAttribute.Item(i)
                    If DataAtt.Tag = StrTag Then
                        retValue = DataAtt.Texte
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
        Return retValue
    End Function

    '-------------------------------------------------------------------------------------------------------------------
    'Cette fonction permet de récupérer les attributes d'un Bloc dans un Collection
    '-------------------------------------------------------------------------------------------------------------------
    Public Shared Function GetBlockAttribute() As ArrayList
        Dim RetValue As New ArrayList
        Dim BlkObjId As ObjectId = CsGetEntity.SelectBlock(vbLf & "Sélectionnez un bloc contenant des Attribluts", "")
        ' Only a valid, not erased id is read. Otherwise the caller gets an empty list rather than
        ' Nothing.
        If BlkObjId.IsValid And Not BlkObjId.IsErased And Not BlkObjId.IsEffectivelyErased Then
            RetValue = GetBlockAttribute(BlkObjId)
        End If
        Return RetValue
    End Function
    '-------------------------------------------------------------------------------------------------------------------
    'Cette fonction permet de récupérer les attributes d'un Bloc dans un Collection (Tag/Value)
    '-------------------------------------------------------------------------------------------------------------------
    Public Shared Function GetBlockAttribute(ByVal BlkObjId As ObjectId) As ArrayList
        ' Reads the block reference and its attribute references read-only and copies each tag and
        ' TextString into the list, in the collection's order. The result is an empty list for an
        ' invalid id or a block without attributes, and Nothing after an error, so callers must
        ' test for Nothing before using Count.
        Dim Tr As Transaction = WorkingDatabase.TransactionManager.StartTransaction()
        Dim TmpCollAttribute As New ArrayList
        Dim Ed As Editor = DocumentManager.MdiActiveDocument.Editor
        Dim RetValue As New ArrayList
        Using Tr
            Try
                If BlkObjId.IsValid And Not BlkObjId.IsErased And Not BlkObjId.IsEffectivelyErased Then

                    ' The cast throws when the id is not a block reference; that lands in the
                    ' Catch and yields Nothing.
                    Dim AttColl As AttributeCollection = CType(Tr.GetObject(BlkObjId, OpenMode.ForRead), BlockReference).AttributeCollection
                    If AttColl.Count > 0 Then
                        Dim AttrefObjId As ObjectId
                        Dim DataAtt As AcAttribute
                        ' The message is written before any attribute is read and picks singular
                        ' or plural from the count: 1 gives "attribut Copié", 3 gives "attributs
                        ' Copiés".
                        If AttColl.Count = 1 Then
                            Ed.WriteMessage(vbLf & AttColl.Count.ToString & " attribut Copié")
                        Else
                            Ed.WriteMessage(vbLf & AttColl.Count.ToString & " attributs Copiés")
                        End If
                        For Each AttrefObjId In AttColl
                            Dim AttRef As DBObject = Tr.GetObject(AttrefObjId, OpenMode.ForRead)
                            Dim attr As AttributeReference = CType(AttRef, AttributeReference)
                            DataAtt.Tag = attr.Tag
                            DataAtt.Texte = attr.TextString
                            TmpCollAttribute.Add(DataAtt)
                        Next
                    End If
                End If
                Tr.Commit()
            Catch ex As Exception
                MessageBox.Show("Une Erreur c'est produite lors de la Copy des Attributs d'un Bloc !." & vbLf & ex.Message, "Copy Attributs", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Tr.Abort()
                ' Returning inside Using still disposes the transaction.
                Return Nothing
            End Try
        End Using
        RetValue = TmpCollAttribute
        Return RetValue
    End Function
    '-------------------------------------------------------------------------------------------------------------------
    'Cette procédure permet de coller les attributes d'un Bloc dans un autre Bloc
    '-------------------------------------------------------------------------------------------------------------------
    Public Shared Sub SetBlockAttribute(ByVal CollAttribute As ArrayList)
        ' Pastes a list such as one from GetBlockAttribute onto a block the user picks. Each
        ' attribute of the target gets the text whose tag matches its own. Attributes with no
        ' matching tag in the list are set to an empty string rather than left as they were.
        Dim Tr As Transaction = WorkingDatabase.TransactionManager.StartTransaction()
        Using Tr
            Try
                ' The prompt runs while the transaction is open. An invalid pick commits with no
                ' change.
                Dim BlkObjId As ObjectId = CsGetEntity.SelectBlock(vbLf & "Sélectionnez un Bloc", "")
                If BlkObjId.IsValid And Not BlkObjId.IsErased And Not BlkObjId.IsEffectivelyErased Then
                    ' The block reference itself only needs read access, because each attribute
                    ' reference is a separate object that is opened for write on its own.
                    Dim AttColl As AttributeCollection = CType(Tr.GetObject(BlkObjId, OpenMode.ForRead), BlockReference).AttributeCollection
                    If AttColl.Count > 0 Then
                        Dim AttrefObjId As ObjectId
                        For Each AttrefObjId In AttColl
                            Dim AttRef As DBObject = Tr.GetObject(AttrefObjId, OpenMode.ForWrite)
                            Dim attr As AttributeReference = CType(AttRef, AttributeReference)
                            attr.TextString = GetTagAttribute(CollAttribute, attr.Tag)
                        Next
                    End If
                End If
                Tr.Commit()
            Catch ex As Exception
                MessageBox.Show("Une Erreur c'est produite lors du Collage d'attributs vers un Bloc !." & vbLf & ex.Message, "Colle des Attributs", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Abort undoes any attribute already changed in the loop, so the paste applies in
                ' full or not at all.
                Tr.Abort()
                Return
            End Try
        End Using
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    'Cette fonction permet de coller les attributes dans un Bloc donné
    '-------------------------------------------------------------------------------------------------------------------
    Public Shared Function SetBlockAttribute(ByVal ObjId As ObjectId, ByVal CollAttribute As ArrayList) As Boolean
        ' Follows the same pasting rule as the interactive overload, for a known id and without
        ' any message, so attributes whose tag is not in the list are emptied. A non-block entity
        ' commits with no change and still returns True. On an exception the transaction is
        ' disposed without Commit, which discards the edits, and the function falls through to its
        ' default value False.
        Dim TmpDb As Database = WorkingDatabase
        Try
            Dim BlkTransaction As Transaction = TmpDb.TransactionManager.StartTransaction()
            Using BlkTransaction
                Dim Ent As Entity = CType(BlkTransaction.GetObject(ObjId, OpenMode.ForWrite), Entity)
                If TypeOf Ent Is BlockReference Then
                    Dim AttColl As AttributeCollection = DirectCast(Ent, BlockReference).AttributeCollection
                    If AttColl.Count > 0 Then
                        Dim AttrefObjId As ObjectId
                        For Each AttrefObjId In AttColl
                            Dim attr As AttributeReference = CType(BlkTransaction.GetObject(AttrefObjId, OpenMode.ForWrite), AttributeReference)
                            attr.TextString = GetTagAttribute(CollAttribute, attr.Tag)
                        Next
                    End If
                End If
                BlkTransaction.Commit()
                Return True
            End Using
        Catch ex As Exception
        End Try
    End Function

    '-------------------------------------------------------------------------------------------------------------------
    'Cette Fonction chercher un attribut par rapport au Tag et modifier sa valeur
    Public Shared Function EditAttribute(ByVal Blk As BlockReference, ByVal AttTag As String, ByVal NewValue As String) As Boolean
        ' Blk must already be open in a live transaction, since its AttributeCollection is read
        ' directly. Attributes are opened for read and upgraded to write only when the tag
        ' matches. Every matching attribute is changed, and True is returned even when no tag
        ' matched. An exception gives the default False.
        Dim TmpDb As Database = WorkingDatabase
        Try
            Dim BlkTransaction As Transaction = TmpDb.TransactionManager.StartTransaction()
            Using BlkTransaction
                Dim AttColl As AttributeCollection = Blk.AttributeCollection
                If AttColl.Count > 0 Then
                    Dim AttrefObjId As ObjectId
                    For Each AttrefObjId In AttColl
                        Dim attr As AttributeReference = CType(BlkTransaction.GetObject(AttrefObjId, OpenMode.ForRead), AttributeReference)
                        If attr.Tag = AttTag Then attr.UpgradeOpen() : attr.TextString = NewValue
                    Next
                End If
                BlkTransaction.Commit()
                Return True
            End Using
        Catch ex As Exception
        End Try
    End Function
    '-------------------------------------------------------------------------------------------------------------------
    'Cette Fonction chercher un attribut par rapport au Tag et modifier sa valeur
    Public Shared Function EditAttribute(ByVal ObjId As ObjectId, ByVal AttTag As String, ByVal NewValue As String) As Boolean
        ' Opens the entity and hands it to the BlockReference overload, so the block stays open in
        ' this transaction during the inner call. A non-block id returns True with no change.
        Dim TmpDb As Database = WorkingDatabase
        Try
            Dim BlkTransaction As Transaction = TmpDb.TransactionManager.StartTransaction()
            Using BlkTransaction
                Dim Ent As Entity = CType(BlkTransaction.GetObject(ObjId, OpenMode.ForWrite), Entity)
                If TypeOf Ent Is BlockReference Then
                    ' This call starts a nested transaction on the same manager. Its edits only
                    ' persist when this outer transaction commits. A False result returns False
                    ' without committing.
                    If Not EditAttribute(DirectCast(Ent, BlockReference), AttTag, NewValue) Then Return False
                End If
                BlkTransaction.Commit()
                Return True
            End Using
        Catch ex As Exception

        End Try
    End Function

    '-------------------------------------------------------------------------------------------------------------------
    'Cette procédure permet de coller les propriétés dans les attributes d'un Bloc
    '-------------------------------------------------------------------------------------------------------------------
    Public Shared Function SetPrpAttribute(ByVal ObjId As ObjectId, ByVal PrpColl As PropertiesColl) As Boolean
        ' Builds one AcAttribute per property, with the tag taken from Label and the text from
        ' Data, then writes the list with SetBlockAttribute. Block attributes whose tag matches no
        ' label are therefore emptied. Returns that call's result, or False if building the list
        ' throws.
        Try
            Dim TmpCollAttribute As New ArrayList
            For Each PrpItem As PropertiesItem In PrpColl
                Dim DataAtt As AcAttribute
                DataAtt.Tag = PrpItem.Label
                ' Under Option Compare Text a Nothing DataFormat compares equal to "", so both
                ' cases fall back to Data.ToString.
                If PrpItem.DataFormat <> "" Then
                    ' Any failure in a conversion, a Key lookup or String.Format is caught here,
                    ' and the raw Data.ToString is used instead.
                    Try
                        ' The DXF extended-data code in DataType chooses the numeric conversion
                        ' applied before formatting. Other codes ignore DataFormat.
                        Select Case PrpItem.DataType
                            Case DxfCode.ExtendedDataInteger16
                                DataAtt.Texte = String.Format(PrpItem.DataFormat, CShort(PrpItem.Data))
                            Case DxfCode.ExtendedDataInteger32
                                DataAtt.Texte = String.Format(PrpItem.DataFormat, CInt(PrpItem.Data))
                            Case DxfCode.ExtendedDataReal
                                Select Case PrpItem.Label
                                    ' For ECART_ZE, the count NB_ZE is put in front when both the
                                    ' count and the spacing are positive. NB_ZE 3, data 1.5 and
                                    ' format "{0:0.00}" give "3 x 1.50", with the decimal mark
                                    ' following the current culture. A zero count gives just
                                    ' "1.50".
                                    Case "ECART_ZE"
                                        Dim NbZe As Integer = CInt(PrpColl.Key("NB_ZE").Data)
                                        Dim EcartZe As Double = CDbl(PrpColl.Key("ECART_ZE").Data)
                                        If NbZe > 0 And EcartZe > 0 Then
                                            DataAtt.Texte = NbZe.ToString & " x " & String.Format(PrpItem.DataFormat, CDbl(PrpItem.Data))
                                        Else
                                            DataAtt.Texte = String.Format(PrpItem.DataFormat, CDbl(PrpItem.Data))
                                        End If

                                    ' ECART_ZI follows the same rule with the count NB_ZI.
                                    Case "ECART_ZI"
                                        Dim NbZi As Integer = CInt(PrpColl.Key("NB_ZI").Data)
                                        Dim EcartZi As Double = CDbl(PrpColl.Key("ECART_ZI").Data)
                                        If NbZi > 0 And EcartZi > 0 Then
                                            DataAtt.Texte = NbZi.ToString & " x " & String.Format(PrpItem.DataFormat, CDbl(PrpItem.Data))
                                        Else
                                            DataAtt.Texte = String.Format(PrpItem.DataFormat, CDbl(PrpItem.Data))
                                        End If

                                    Case Else
                                        DataAtt.Texte = String.Format(PrpItem.DataFormat, CDbl(PrpItem.Data))
                                End Select
                            Case Else
                                DataAtt.Texte = PrpItem.Data.ToString
                        End Select

                    Catch
                        DataAtt.Texte = PrpItem.Data.ToString
                    End Try
                Else
                    DataAtt.Texte = PrpItem.Data.ToString
                End If
                TmpCollAttribute.Add(DataAtt)
            Next
            Return SetBlockAttribute(ObjId, TmpCollAttribute)
        Catch ex As Exception
            Return False
        End Try
    End Function
    '-------------------------------------------------------------------------------------------------------------------
    'Cette fonction permet de mettre jour les attributs d'un objet dépendant à un Bloc
    '-------------------------------------------------------------------------------------------------------------------
    Public Shared Function MajAttrDependency(ByVal ObjId As ObjectId, ByVal StrBlockName As String) As Boolean
        ' For each object depending on ObjId for which CsXrecord.IsSSblock returns True with
        ' StrBlockName, the properties of ObjId are read and written to that object's attributes
        ' through SetPrpAttribute. The properties are read again for each matching dependency, and
        ' an empty collection leaves that dependency untouched. The result of SetPrpAttribute is
        ' ignored, so True only means no exception escaped, including when ObjId is invalid or
        ' nothing matched.
        Try
            If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
                Dim CollDependency As New ArrayList
                Dim TmpObjectAcad As New CsSymDependency
                CollDependency = TmpObjectAcad.GetDependency(ObjId)
                If CollDependency.Count > 0 Then
                    For i As Integer = 0 To CollDependency.Count - 1
                        If CsXrecord.IsSSblock(CollDependency.Item(i), StrBlockName) Then
                            Dim PrpTmp As New CsSymProperties
                            Dim PrpColl As PropertiesColl = PrpTmp.GetAtProperties(ObjId)
                            If PrpColl.Count > 0 Then
                                SetPrpAttribute(CollDependency.Item(i), PrpColl)
                            End If
                        End If
                    Next
                End If
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
