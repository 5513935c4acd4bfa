Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Runtime
Imports MelviBex

''' <summary>
''' Keeps the handles of an object's linked objects in an Xrecord named XRD_IDSDEPEND_NAME. The
''' backing list is Shared, so every method reloads it from the drawing before use. The list then
''' belongs to whichever object was read last.
''' </summary>
Public Class CsSymDependency

    ''Atencion !!! Esta variable no se debe de manipular, solo se usa para dar acceso a su valor
    Private Shared m_iCollDependency As New ArrayList

    '**********************************************************
    '** Creación XRECORD de Id asignados
    '**********************************************************
    Public Const XRD_IDSDEPEND_NAME As String = "SS_IDS_XRECORD"


    '*****************************************************************
    ' Propiedad Dependency : Gestionar coleccion Dependency almacena Xrecord
    '*****************************************************************


    Public Property Dependency() As ArrayList
        Get
            ' Returns the list of the object last loaded by any instance, not of a particular
            ' object.
            Return m_iCollDependency
        End Get
        Set(ByVal value As ArrayList)
            ' Setting the list writes nothing to the drawing, and the next method call replaces it
            ' with data loaded from the Xrecord.
            m_iCollDependency = value
        End Set
    End Property

    '*********************************************************************
    'Añade elementos a la colección de Dependency 
    '*********************************************************************
    Public Sub Add(ByVal ObjId As ObjectId, ByVal AddId As ObjectId)
        ' llenar los datos de la colección con los datos desde el archivo XRECORD
        m_iCollDependency = CsXrecord.GetXrdIds(CsSymDependency.XRD_IDSDEPEND_NAME, ObjId) 'Mantiene objeto de la colección actualizado
        ' Handle values are stored instead of ObjectIds because handles persist in the drawing
        ' across sessions and ObjectIds do not. There is no duplicate check, so adding the same id
        ' twice stores it twice.
        m_iCollDependency.Add(AddId.Handle.Value)
        ' The whole list is written back, replacing the previous Xrecord contents.
        CsXrecord.SetXrdIds(XRD_IDSDEPEND_NAME, ObjId, m_iCollDependency)
    End Sub

    '*****************************************************************
    ' Elimina elementos a la colección de Dependency 
    '*****************************************************************
    Public Sub Remove(ByVal ObjId As ObjectId, ByVal RemoveId As ObjectId)
        ' llenar los datos de la colección con los datos desde el archivo XRECORD

        m_iCollDependency = CsXrecord.GetXrdIds(CsSymDependency.XRD_IDSDEPEND_NAME, ObjId) 'Mantiene objeto de la colección actualizado
        'Elimina el objeto 
        If m_iCollDependency.Count > 0 Then
            Dim bFlag As Boolean
            Do
                ' ArrayList.Remove drops only the first match, so this repeats until no copy of
                ' the handle is left. The extra pass after the last copy does nothing, because
                ' Remove ignores a missing item.
                bFlag = m_iCollDependency.Contains(RemoveId.Handle.Value)
                m_iCollDependency.Remove(RemoveId.Handle.Value)
            Loop While bFlag
            ' The list is written only when it had entries, so an object with no list is not given
            ' one.
            CsXrecord.SetXrdIds(XRD_IDSDEPEND_NAME, ObjId, m_iCollDependency)
        End If
    End Sub


    '*****************************************************************
    ' Elimina todos elementos a la colección de Dependency 
    '*****************************************************************
    Public Sub Clear(ByVal ObjId As ObjectId)
        ' llenar los datos de la colección con los datos desde el archivo XRECORD

        m_iCollDependency = CsXrecord.GetXrdIds(CsSymDependency.XRD_IDSDEPEND_NAME, ObjId) 'Mantiene objeto de la colección actualizado
        'Elimina el objeto 
        If m_iCollDependency.Count > 0 Then

            m_iCollDependency.Clear()


            ' This writes an empty list instead of going through CsXrecord.ClearXrecord as
            ' ClearDependency does.
            CsXrecord.SetXrdIds(CsSymDependency.XRD_IDSDEPEND_NAME, ObjId, m_iCollDependency)
        End If
    End Sub

    '*****************************************************************
    ' Actualizar referencias, eliminar Ids no validos de la Collection
    '*****************************************************************

    Public Sub Refresh(ByVal ObjId As ObjectId)
        ' llenar los datos de la colección con los datos desde el archivo XRECORD
        m_iCollDependency = CsXrecord.GetXrdIds(CsSymDependency.XRD_IDSDEPEND_NAME, ObjId) 'Mantiene objeto de la colección actualizado

        ' Any failure outside the per-item handling leaves the Xrecord unwritten.
        Try
            If m_iCollDependency.Count > 0 Then
                Dim iDb As Database = HostApplicationServices.WorkingDatabase
                Dim i As Integer
                Dim objId_ As ObjectId
                Dim handle As Handle
                For i = m_iCollDependency.Count - 1 To 0 Step -1
                    Try
                        ' si el objeto no existe, se borra del XRECORD
                        handle = New Handle(m_iCollDependency.Item(i))
                        ' A handle that resolves to an invalid id and one that throws are both
                        ' treated as a stale link and dropped.
                        objId_ = iDb.GetObjectId(False, handle, 0)

                        ' Only unresolved ids are dropped here. An id that resolves to an erased
                        ' object stays, unlike in GetDependency.
                        If objId_.IsValid = False Then
                            ' Actualiza la colección
                            m_iCollDependency.RemoveAt(i)
                        End If

                    Catch
                        ' si el objeto no existe, se borra del XRECORD
                        ' Actualiza la colección
                        m_iCollDependency.RemoveAt(i)
                    End Try
                Next
                'Actualiza XRECORD
                CsXrecord.SetXrdIds(XRD_IDSDEPEND_NAME, ObjId, m_iCollDependency)
            End If
        Catch ex As Exception
        End Try

    End Sub

    '*****************************************************************
    '  Resaltar Objeto Dependency asociados 
    '*****************************************************************
    Public Sub DepHighlight(ByVal ObjId As ObjectId, ByVal UnHighlight As Boolean)
        ' llenar los datos de la colección con los datos desde el archivo XRECORD
        m_iCollDependency = CsXrecord.GetXrdIds(XRD_IDSDEPEND_NAME, ObjId) 'Mantiene objeto de la colección actualizado
       
        Dim AcDb As Database = HostApplicationServices.WorkingDatabase

        Dim Ent As Entity
        Using Tm As Transaction = AcDb.TransactionManager.StartTransaction
            Try
                ' With an empty list nothing is committed, and the Using block aborts the
                ' transaction on dispose. Nothing had been changed.
                If m_iCollDependency.Count > 0 Then
                    Dim i As Integer
                    Dim objId_ As ObjectId
                    Dim handle As Handle
                    For i = 0 To m_iCollDependency.Count - 1
                        handle = New Handle(m_iCollDependency.Item(i))
                        objId_ = AcDb.GetObjectId(False, handle, 0)
                        ' Links that no longer resolve are skipped but stay in the list.
                        If objId_.IsValid Then
                            Ent = Tm.GetObject(objId_, OpenMode.ForWrite)
                            'Resaltar entidades dependency
                            Dim fsp_ids As ObjectId() = New ObjectId(0) {}
                            fsp_ids(0) = objId_
                            ' SubentityType.Null with a zero index addresses the entity as a whole
                            ' rather than one of its faces or edges.
                            Dim ss As New SubentityId(SubentityType.Null, IntPtr.Zero)
                            Dim fsp As New FullSubentityPath(fsp_ids, ss)
                            If UnHighlight Then
                                Ent.Unhighlight(fsp, True)
                            Else
                                Ent.Highlight(fsp, True)
                            End If

                        End If
                    Next
                    ' The commit comes before the Xrecord is rewritten. The list itself is written
                    ' back unchanged.
                    Tm.Commit()
                    'Actualiza XRECORD
                    CsXrecord.SetXrdIds(XRD_IDSDEPEND_NAME, ObjId, m_iCollDependency)
                End If
            Catch ex As Exception
                ' On failure the transaction is aborted and the Xrecord is not rewritten.
                Tm.Abort()
            End Try
        End Using

    End Sub


    '*****************************************************************
    '  Elimina Objetos Dependency asociados 
    '*****************************************************************
    Public Sub Delete(ByVal ObjId As ObjectId)
        Dim AcDb As Database = HostApplicationServices.WorkingDatabase

        Dim Ent As Entity
        Using Tm As Transaction = AcDb.TransactionManager.StartTransaction
            ' Nothing happens unless the owning object still exists. Otherwise the transaction is
            ' disposed uncommitted.
            If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
                ' llenar los datos de la colección con los datos desde el archivo XRECORD
                m_iCollDependency = CsXrecord.GetXrdIds(XRD_IDSDEPEND_NAME, ObjId) 'Mantiene objeto de la colección actualizado
                Try
                    If m_iCollDependency.Count > 0 Then
                        Dim i As Integer
                        Dim objId_ As ObjectId
                        Dim handle As Handle


                        For i = 0 To m_iCollDependency.Count - 1
                            handle = New Handle(m_iCollDependency.Item(i))
                            ' Each linked object is erased inside its own Try, so one that cannot
                            ' be opened or erased does not stop the rest.
                            Try

                                objId_ = AcDb.GetObjectId(False, handle, 0)
                                ' Links that are already erased are skipped.
                                If objId_.IsValid And Not objId_.IsErased Then
                                    Ent = Tm.GetObject(objId_, OpenMode.ForWrite)
                                    'Eliminar entidades dependency
                                    Ent.Erase()
                                End If
                            Catch ex As Exception
                            End Try
                        Next

                    End If

                    ' All erasures are committed together. The owner's list is not rewritten, so
                    ' it keeps the erased handles until GetDependency or GetIdColDependency drops
                    ' them.
                    Tm.Commit()

                Catch ex As Exception
                    Tm.Abort()
                End Try
            End If
        End Using

    End Sub
    '*****************************************************************
    '  Devuelve coleccion  Dependecy con los objetos de la coleccion  
    '*****************************************************************
    Public Function GetDependency(ByVal ObjId As ObjectId) As ArrayList

        ' The function name doubles as the result variable.
        GetDependency = New ArrayList
        ' llenar los datos de la colección con los datos desde el archivo XRECORD
        m_iCollDependency = CsXrecord.GetXrdIds(XRD_IDSDEPEND_NAME, ObjId) 'Mantiene objeto de la colección actualizada
        Dim bActualizar As Boolean
        Try
            If m_iCollDependency.Count > 0 Then
                Dim iDb As Database = HostApplicationServices.WorkingDatabase
                Dim i As Integer
                Dim objId_ As ObjectId
                Dim handle As Handle

                For i = m_iCollDependency.Count - 1 To 0 Step -1
                    Try
                        ' si el objeto no existe, se borra del XRECORD
                        handle = New Handle(m_iCollDependency.Item(i))
                        objId_ = iDb.GetObjectId(False, handle, 0)

                        ' Only live objects are returned. Invalid or erased links are dropped from
                        ' the stored list.
                        If objId_.IsValid And Not objId_.IsErased Then

                            GetDependency.Insert(0, objId_)
                        Else
                            ' Actualiza la colección
                            m_iCollDependency.RemoveAt(i)
                            bActualizar = True
                        End If

                    Catch
                        ' si el objeto no existe, se borra del XRECORD
                        ' Actualiza la colección
                        m_iCollDependency.RemoveAt(i)
                        bActualizar = True
                    End Try
                Next
                ' The Xrecord is rewritten only when a link was dropped, so a read with no stale
                ' links leaves the drawing untouched.
                If bActualizar Then
                    'Actualiza XRECORD
                    CsXrecord.SetXrdIds(XRD_IDSDEPEND_NAME, ObjId, m_iCollDependency)
                End If
            End If
        Catch

            ' Any failure outside the per-item handling returns an empty list rather than a
            ' partial one.
            GetDependency.Clear()
        End Try


    End Function
    '*****************************************************************
    '  Devuelve coleccion  Dependecy con los objetos de la coleccion  (idCollection)
    '*****************************************************************
    Public Function GetIdColDependency(ByVal ObjId As ObjectId) As ObjectIdCollection

        ' Same rules as GetDependency, but returning an ObjectIdCollection instead of an
        ' ArrayList.
        GetIdColDependency = New ObjectIdCollection
        ' llenar los datos de la colección con los datos desde el archivo XRECORD
        m_iCollDependency = CsXrecord.GetXrdIds(XRD_IDSDEPEND_NAME, ObjId) 'Mantiene objeto de la colección actualizada
        Dim bActualizar As Boolean
        Try
            If m_iCollDependency.Count > 0 Then
                Dim iDb As Database = HostApplicationServices.WorkingDatabase
                Dim i As Integer
                Dim objId_ As ObjectId
                Dim handle As Handle

                For i = m_iCollDependency.Count - 1 To 0 Step -1
                    Try
                        ' si el objeto no existe, se borra del XRECORD
                        handle = New Handle(m_iCollDependency.Item(i))
                        objId_ = iDb.GetObjectId(False, handle, 0)

                        If objId_.IsValid And Not objId_.IsErased Then

                            GetIdColDependency.Insert(0, objId_)
                        Else
                            ' Actualiza la colección
                            m_iCollDependency.RemoveAt(i)
                            bActualizar = True
                        End If

                    Catch
                        ' si el objeto no existe, se borra del XRECORD
                        ' Actualiza la colección
                        m_iCollDependency.RemoveAt(i)
                        bActualizar = True
                    End Try
                Next
                If bActualizar Then
                    'Actualiza XRECORD
                    CsXrecord.SetXrdIds(XRD_IDSDEPEND_NAME, ObjId, m_iCollDependency)
                End If
            End If
        Catch

            ' Any failure outside the per-item handling returns an empty collection rather than a
            ' partial one.
            GetIdColDependency.Clear()
        End Try


    End Function

    '*****************************************************************
    '  Marcar entidad como dependecy de un entidad
    '*****************************************************************
    Public Function AsDependency(ByVal ObjId As ObjectId) As Boolean
        ' This is a read-only check. Returning inside the Using leaves the transaction
        ' uncommitted, which loses nothing because nothing is opened for write.
        Using Tm As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()

            Try

                Dim Ent As Entity = Tm.GetObject(ObjId, OpenMode.ForRead)
                If Ent.ExtensionDictionary.IsValid Then
                    Dim oDb As DBDictionary = Tm.GetObject(Ent.ExtensionDictionary, OpenMode.ForRead)
                    ' True depends only on the entry being present, not on it holding any handles.
                    If oDb.Contains(CsSymDependency.XRD_IDSDEPEND_NAME) Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Catch
                Tm.Abort()
                ' Any failure, such as an id that cannot be opened, reads as False.
                Return False
            End Try

        End Using

    End Function

    Public Sub ClearDependency(ByVal ObjectId As ObjectId)

        ' This goes through CsXrecord.ClearXrecord instead of writing an empty list as Clear does.
        CsXrecord.ClearXrecord(CsSymDependency.XRD_IDSDEPEND_NAME, ObjectId)

    End Sub

    '*****************************************************************
    '* Pasa una variable Decimal a Hexadecimal
    '*****************************************************************
    Private Function Decimal2Hex(ByVal Dec As Long) As String
        ' Uppercase hex with no prefix. For example, 255 gives "FF" and 4096 gives "1000".
        Return Dec.ToString("X")
    End Function

End Class
