' Stores and reads SELREVEL data as Xrecords in an AutoCAD drawing, either directly in the named
' objects dictionary or in the extension dictionary of single objects. Writers build a
' ResultBuffer of TypedValues, wrap it in a new Xrecord and SetAt it under a fixed key, which
' replaces any earlier entry of that key; readers open the same key and flatten the record back
' into an ArrayList. Symbol properties live in three parallel records (data, label, format) that
' SetXrdProperty writes together and GetXrdProperty zips back by position, so their lengths and
' order must match. IsSSobject, IsSSblock and GetXrdProperty leave their findings in shared fields
' exposed by the read-only properties, which therefore describe only the most recent call. Option
' Compare Text makes every = and <> string comparison in this file case-insensitive, including key
' and label matching.
Option Compare Text

Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports MelviBex

Public Class CsXrecord

    'Nom des Dictionnaire
    Public Const DIC_SYMBOLE_NAME As String = "SS_SYM_DICTIONARY"

    'Dictionaire contenu dans le Dictionnaire Symbole
    Public Const DIC_APPLICATION_NAME As String = "SELREVEL_APPLICATION"
    ''' <summary>
    ''' GetAppXrecord looks for this sub-dictionary in the named objects dictionary and reads a
    ''' record from it.
    ''' </summary>
    Public Const DIC_DICTIONARY_NAME As String = "SELREVEL_DICTIONARY"

    'Nom des Xrecord avec les données concernant les Applications
    Public Const XRD_APPLICATION_NAME As String = "SS_APP_XRECORD"
    ''' <summary>
    ''' SetXrdSym creates the application, project, group and symbol records under these keys on one
    ''' object; the symbol record is also what IsSSobject, IsSSobjectType and IsSpecOjectType read
    ''' to recognise an object.
    ''' </summary>
    Public Const XRD_PROJET_NAME As String = "SS_PRJ_XRECORD"
    Public Const XRD_GROUPE_NAME As String = "SS_GRP_XRECORD"
    Public Const XRD_SYMBOLE_NAME As String = "SS_SYM_XRECORD"
    Public Const XRD_REFERENCE_NAME As String = "SS_REF_XRECORD"
    ''' <summary>
    ''' Key of the record holding handles, written by SetXrdIds(ObjectId, ObjectIdCollection) and
    ''' read back by GetXrdIds(ObjectId).
    ''' </summary>
    Public Const XRD_IDSDEPEND_NAME As String = "SS_IDS_XRECORD"
    Public Const XRD_COUPEINFOS_NAME As String = "SS_CPI_XRECORD"
    Public Const XRD_INSOPTIONS_NAME As String = "SS_INSOPT_XRECORD"
    Public Const XRD_CADNORM_NAME As String = "SS_CADNORM_XRECORD"

    'Nom des Xrecord avec les données concernant les propriétés des symboles
    Public Const XRD_DATA_NAME As String = "SS_PRP_DATA"
    ''' <summary>
    ''' The data, label and format records are parallel: entry i of each describes the same
    ''' property, so they are always rewritten together by SetXrdProperty.
    ''' </summary>
    Public Const XRD_LABEL_NAME As String = "SS_PRP_LABEL"                  'Libellé de la propriété
    Public Const XRD_FORMAT_NAME As String = "SS_PRP_FORMAT"                'Format de la propriété

    'Valeurs communes à l'appication
    Public Const SS_PROP_APPNAME As String = "SELREVEL"
    Public Const SS_PROP_RESERVED As String = "RESERVED"

    'Valeurs des index des Xrecords
    Public Const XRD_INDEX_APPNAME As Integer = 0
    ''' <summary>
    ''' IsSSobject takes the value at this position of the data record as the object type once the
    ''' value at index 0 matches the requested application name.
    ''' </summary>
    Public Const XRD_INDEX_APPVERSION As Integer = 1
    ''' <summary>
    ''' Position of the object type in the symbol record, i.e. its 41st value; the ten-entry symbol
    ''' record written by SetXrdSym is shorter, so IsSSobject leaves the type empty for it.
    ''' </summary>
    Public Const XRD_INDEX_OBJECTTYPE As Integer = 40


    'Variables privées
    Private Shared CollData As New ArrayList


    'Variables>Properties
    Private Shared m_ObjetType As String = String.Empty
    ''' <summary>
    ''' Results of the latest IsSSobject, IsSSblock or GetXrdProperty call, shared by every caller;
    ''' each call overwrites them.
    ''' </summary>
    Private Shared m_IsSSObjet As Boolean = False
    Private Shared m_BlockName As String = String.Empty
    Private Shared m_LayerName As String = String.Empty
    ''' <summary>
    ''' Replaced by the record list when IsSSobject finds a record, but not reset when it finds
    ''' none, so it can still hold a previous object's values.
    ''' </summary>
    Private Shared m_Properties As New ArrayList


#Region "PROPRIETES>>>>>"

    ''' <summary>
    ''' Empty after IsSSobject unless a data or symbol record supplied a type.
    ''' </summary>
    Public Shared ReadOnly Property ObjetType() As String
        Get
            Return m_ObjetType
        End Get
    End Property

    ''' <summary>
    ''' Same value that the last IsSSobject call returned.
    ''' </summary>
    Public Shared ReadOnly Property IsSSObjet() As Boolean
        Get
            Return m_IsSSObjet
        End Get
    End Property

    ''' <summary>
    ''' Filled only by IsSSblock when a non-empty block name was asked for and the object is a block
    ''' reference; IsSSobject clears it first.
    ''' </summary>
    Public Shared ReadOnly Property BlockName() As String
        Get
            Return m_BlockName
        End Get
    End Property

    ''' <summary>
    ''' Set to the entity's layer by GetXrdProperty; IsSSobject clears it.
    ''' </summary>
    Public Shared ReadOnly Property LayerName() As String
        Get
            Return m_LayerName
        End Get
    End Property

    ''' <summary>
    ''' Returns the shared list instance itself, so a caller that changes it changes what later
    ''' readers see.
    ''' </summary>
    Public Shared ReadOnly Property Properties() As ArrayList
        Get
            Return m_Properties
        End Get
    End Property

#End Region

#Region "<<<<< SELREVEL_APPLICATION >>>>>"

    'Sauvegarde des données dans le Dictionnaire déclaré
    Public Shared Function SetDataToNOD(ByVal XrecordName As String, ByVal Data As ResultBuffer) As Boolean
        ' Stores Data as a new Xrecord directly in the active document's named objects dictionary
        ' under XrecordName, replacing any entry with that key. Returns True after commit; on
        ' failure it shows a message box, aborts and falls through to the default False.
        Dim NamedDictionary As DBDictionary
        Dim NewXrec As Xrecord
        Dim Oed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' Modifying the database from outside a command context, such as a modeless dialog,
        ' requires the document lock; the nested Using blocks end the transaction before releasing
        ' the lock.
        Using tmpDoc As Autodesk.AutoCAD.ApplicationServices.DocumentLock = Application.DocumentManager.MdiActiveDocument.LockDocument()
            Using tmpTrans As Transaction = Oed.Document.Database.TransactionManager.StartTransaction()
                Try
                    NamedDictionary = tmpTrans.GetObject(Oed.Document.Database.NamedObjectsDictionaryId, OpenMode.ForWrite)
                    NewXrec = New Xrecord
                    NewXrec.Data = Data
                    NamedDictionary.SetAt(XrecordName, NewXrec)
                    ' The transaction takes over the new Xrecord so it is saved with the commit or
                    ' discarded with the abort.
                    tmpTrans.AddNewlyCreatedDBObject(NewXrec, True)
                    tmpTrans.Commit()
                    Return True
                Catch ex As Exception
                    MessageBox.Show("Erreur lors de l'insertion des Informations !." + vbCrLf + ex.Message, "SetDataToNOD", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    tmpTrans.Abort()
                End Try
            End Using
        End Using
    End Function

    'Retourne les données contenues dans le dictionnaire déclaré
    Public Shared Function GetDataToNOD(ByVal XrecordName As String) As ArrayList
        ' Returns each value of the named top-level Xrecord as stored (not converted to text), in
        ' record order; the list is empty when the key is absent or the record has no data.
        Dim aCollData As New ArrayList
        Dim tmpDb As Database = HostApplicationServices.WorkingDatabase

        Using tmpDoc As Autodesk.AutoCAD.ApplicationServices.DocumentLock = Application.DocumentManager.MdiActiveDocument.LockDocument()
            Using tmpTrans As Transaction = tmpDb.TransactionManager.StartTransaction()
                Try
                    Dim DictionaryNODid As ObjectId = tmpDb.NamedObjectsDictionaryId
                    Dim DictionaryNOD As DBDictionary = tmpTrans.GetObject(DictionaryNODid, OpenMode.ForRead, False)
                    If DictionaryNOD.Contains(XrecordName) Then
                        Dim XrecorId As ObjectId = DictionaryNOD.GetAt(XrecordName)
                        Dim XrecorObj As Xrecord = tmpTrans.GetObject(XrecorId, OpenMode.ForRead)
                        If Not XrecorObj.Data Is Nothing Then
                            Dim rbIt As ResultBufferEnumerator = XrecorObj.Data.GetEnumerator()
                            While rbIt.MoveNext()
                                Dim rb As TypedValue = rbIt.Current
                                aCollData.Add(rb.Value)
                            End While
                        End If
                    End If
                    ' Committing a read-only transaction ends it without changing anything.
                    tmpTrans.Commit()
                Catch ex As Exception
                    MessageBox.Show("Erreur lors de l'insertion des Informations !." + vbCrLf + ex.Message, "GetDataToNOD", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    tmpTrans.Abort()
                End Try
            End Using
        End Using

        Return aCollData
    End Function

    'Suppression du dictionaire contenu dans SELREVEL_APPLICATION
    'correpondant au dictionnaire point podé en param
    Public Shared Function ClearDataToNOD(ByVal XrecordName As String) As Boolean
        ' Removes the top-level entry named XrecordName; returns True after commit even when the
        ' key was absent, and False by default after a failure shown in a message box.
        Dim tmpDb As Database = HostApplicationServices.WorkingDatabase

        Using tmpDoc As Autodesk.AutoCAD.ApplicationServices.DocumentLock = Application.DocumentManager.MdiActiveDocument.LockDocument()
            Using tmpTrans As Transaction = tmpDb.TransactionManager.StartTransaction()
                Try
                    Dim DictionaryNODid = tmpDb.NamedObjectsDictionaryId
                    Dim DictionaryNOD As DBDictionary = tmpTrans.GetObject(DictionaryNODid, OpenMode.ForWrite, False)
                    If DictionaryNOD.Contains(XrecordName) Then
                        DictionaryNOD.Remove(XrecordName)
                    End If
                    tmpTrans.Commit()
                    Return True
                Catch ex As Exception
                    MessageBox.Show("Erreur lors de l'insertion des Informations !." + vbCrLf + ex.Message, "ClearDataToNOD", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    tmpTrans.Abort()
                End Try
            End Using
        End Using
    End Function

    'Verifie, suivant un dictionnaire l'existance du Xrecord coresspondant
    'Retourne un boolean
    Public Shared Function AsDataToNOD(ByVal XrecordName As String) As Boolean
        ' Reports whether the named objects dictionary has an entry with this key, whatever its
        ' type; on failure shows a message box and returns False.
        Dim tmpDb As Database = HostApplicationServices.WorkingDatabase

        Using tmpDoc As Autodesk.AutoCAD.ApplicationServices.DocumentLock = Application.DocumentManager.MdiActiveDocument.LockDocument()
            Using tmpTrans As Transaction = tmpDb.TransactionManager.StartTransaction()
                Try
                    Dim DictionaryNOD As DBDictionary = tmpTrans.GetObject(tmpDb.NamedObjectsDictionaryId, OpenMode.ForRead, False)
                    Dim bFound As Boolean = DictionaryNOD.Contains(XrecordName)
                    tmpTrans.Commit()
                    Return bFound
                Catch ex As Exception
                    MessageBox.Show("Erreur lors de l'insertion des Informations !." + vbCrLf + ex.Message, "AsDataToNOD", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    tmpTrans.Abort()
                End Try
            End Using
        End Using
    End Function

    'Retourne les données du Xrecord de l'application
    Public Shared Function GetAppXrecord() As ArrayList
        ' Reads the record "SELREVEL_XRECORD" inside the SELREVEL_DICTIONARY sub-dictionary of the named
        ' objects dictionary. Read-only, so no document lock is taken. Any failure is silent and
        ' returns what was collected so far.
        Dim tmpDb As Database = HostApplicationServices.WorkingDatabase
        Dim tmpTrans As Transaction = tmpDb.TransactionManager.StartTransaction()
        Dim aCollData As New ArrayList

        Try
            Using tmpTrans
                Dim NOD As DBDictionary = tmpTrans.GetObject(tmpDb.NamedObjectsDictionaryId, OpenMode.ForRead, False)
                If ExistDictionary(NOD, DIC_DICTIONARY_NAME) Then
                    Dim nDic As DBDictionary = tmpTrans.GetObject(NOD.GetAt(DIC_DICTIONARY_NAME), OpenMode.ForRead)
                    ' ExistDictionary checks any key, so here it finds the Xrecord entry, not only
                    ' sub-dictionaries.
                    If ExistDictionary(nDic, "SELREVEL_XRECORD") Then
                        Dim nRecord As Xrecord = tmpTrans.GetObject(nDic.GetAt("SELREVEL_XRECORD"), OpenMode.ForRead)
                        ' AsArray is rebuilt on each pass; every value is turned into text by
                        ' CStr, so numeric entries come back as strings.
                        If nRecord.Data.AsArray().Length > 0 Then
                            Dim i As Integer
                            Dim nValue As TypedValue
                            For i = 0 To nRecord.Data.AsArray().Length - 1
                                nValue = nRecord.Data.AsArray()(i)
                                aCollData.Add(CStr(nValue.Value))
                            Next
                        End If
                    End If
                End If
                tmpTrans.Commit()
            End Using
        Catch ex As Exception
            tmpTrans.Abort()
        End Try

        Return aCollData
    End Function

    'Initialise les Xrecords d'un symbole
    Public Shared Sub SetXrdSym(ByVal ObjId As ObjectId)
        ' Writes four blank string records (group code 1) onto the object: application with ten
        ' values, the first two being the application name and the version from
        ' CsFileFolder.GetAppVersion, then project with twenty, group with ten and symbol with
        ' ten. Each SetXrecord call runs its own transaction, so a failure midway keeps the
        ' records already written.
        If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
            ' CollData is a shared scratch list; SetXrecord copies its values into a ResultBuffer
            ' before returning, so clearing and refilling it for the next record is fine.
            CollData.Clear()
            CollData.Add(SS_PROP_APPNAME)
            CollData.Add(CsFileFolder.GetAppVersion())
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            SetXrecord(XRD_APPLICATION_NAME, ObjId, CollData)

            ' Project record: twenty empty strings.
            CollData.Clear()
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            SetXrecord(XRD_PROJET_NAME, ObjId, CollData)

            ' Group record: ten empty strings.
            CollData.Clear()
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            SetXrecord(XRD_GROUPE_NAME, ObjId, CollData)

            ' Symbol record: ten empty strings, so a freshly initialised symbol has an empty value
            ' at index 0 and fewer than 41 entries.
            CollData.Clear()
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            CollData.Add("")
            SetXrecord(XRD_SYMBOLE_NAME, ObjId, CollData)
        End If
    End Sub

    'Création du dictionnaire des symboles
    Public Shared Function CreateDicSym() As Boolean
        ' True when CreateDictionary produced a usable id; otherwise the function falls through
        ' and returns False.
        Dim DicId As ObjectId = CreateDictionary(DIC_SYMBOLE_NAME)
        If DicId.IsValid And Not DicId.IsErased And Not DicId.IsEffectivelyErased Then
            Return True
        End If
    End Function

    'Création du dictionnaire point
    Public Shared Function CreateDictionary(ByVal DictionaryName As String) As ObjectId
        ' Returns the id of the named sub-dictionary of the named objects dictionary, creating it
        ' when missing; ObjectId.Null after a failure shown in a message box. An existing
        ' dictionary is reopened but left unchanged.
        Dim XrecordId As ObjectId = ObjectId.Null
        Dim tmpDb As Database = HostApplicationServices.WorkingDatabase
        Dim tmpTrans As Transaction = tmpDb.TransactionManager.StartTransaction()

        Try
            Using tmpDoc As Autodesk.AutoCAD.ApplicationServices.DocumentLock = Application.DocumentManager.MdiActiveDocument.LockDocument()
                Using (tmpTrans)
                    Dim NOD As DBDictionary = tmpTrans.GetObject(tmpDb.NamedObjectsDictionaryId, OpenMode.ForWrite, False)
                    Dim newDic As DBDictionary

                    'Si le dictionnaire existe ?
                    If ExistDictionary(NOD, DictionaryName) Then
                        newDic = tmpTrans.GetObject(NOD.GetAt(DictionaryName), OpenMode.ForWrite)
                    Else
                        'si le dictionnaire n'existe pas
                        NOD.UpgradeOpen()
                        ' SetAt makes the named objects dictionary the owner of the new
                        ' dictionary; AddNewlyCreatedDBObject then ties it to the transaction.
                        newDic = New DBDictionary
                        NOD.SetAt(DictionaryName, newDic)
                        tmpTrans.AddNewlyCreatedDBObject(newDic, True)
                    End If

                    tmpTrans.Commit()
                    ' The ObjectId stays usable after the transaction has ended, so reading it
                    ' after Commit is fine.
                    XrecordId = newDic.ObjectId
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Erreur lors de la création d'un Dictionnaire !." + vbCrLf + ex.Message, "Create Dictionary", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tmpTrans.Abort()
        End Try

        Return XrecordId

    End Function

    ''' <summary>
    ''' Depth-first walk that writes each dictionary key, prefixed with "&gt;&gt;&gt;&gt; ", to the
    ''' command line and recurses into its value; a non-dictionary prints only its type name. For a
    ''' dictionary holding an empty sub-dictionary "A" and an Xrecord "B", the output is
    ''' "&gt;&gt;&gt;&gt; A", "&gt;&gt;&gt;&gt; B", "Type : Xrecord". Trans is the caller's and must
    ''' stay open for the whole walk.
    ''' </summary>
    Public Shared Sub GetTypeDict(ByVal Trans As Transaction, ByVal Obj As Object)
        Dim Oed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        If TypeOf Obj Is DBDictionary Then
            Dim dict As DBDictionary = CType(Obj, DBDictionary)
            For Each entry As DBDictionaryEntry In dict
                Oed.WriteMessage(vbCrLf & ">>>> " & entry.Key)
                Dim subobj As Object = Trans.GetObject(entry.Value, OpenMode.ForRead, False)
                GetTypeDict(Trans, subobj)
            Next
        Else
            'affiche le type de l'objet si ce n'est pas un dictionnaire
            Oed.WriteMessage(vbCrLf & "Type : " & Obj.GetType().Name)
        End If
    End Sub

    ''' <summary>
    ''' Entity overload: Ent is used as passed and is not reopened through tmpTrans, so its open
    ''' mode, which CreateExtensionDictionary needs to be write, comes from the caller. An empty
    ''' list produces an empty record that still replaces the existing one.
    ''' </summary>
    Public Shared Function SetXrecord(ByVal XrecordName As String, ByVal Ent As Entity, ByVal iCollData As ArrayList) As Boolean
        Dim tmpTrans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
        Try
            Using (tmpTrans)
                ' With Count = 0, nCnt is -1 and the loop body never runs.
                Dim nCnt As Integer = iCollData.Count - 1
                Dim data As New ResultBuffer
                For n As Integer = 0 To nCnt
                    ' The type integer can be seen in the DXF reference
                    ' TypeEnum will be provided by the DB team for the next version
                    data.Add(New TypedValue(1, iCollData.Item(n)))
                Next

                ' Now create the XRECORD
                Dim newXrecord As New Xrecord
                newXrecord.Data = data

                ' Add the XRECORD into the EXTENSION DICTIONARY of the EDGE BLOCK
                Dim nExtId As ObjectId = Ent.ExtensionDictionary
                ' A null ExtensionDictionary means the object has none yet, so one is created
                ' before SetAt.
                If Not nExtId.IsValid Then
                    Ent.CreateExtensionDictionary()
                End If

                ' Ent.ExtensionDictionary is read again because nExtId still holds the null id
                ' when the dictionary was just created.
                Dim EntExtDic As DBDictionary = tmpTrans.GetObject(Ent.ExtensionDictionary, OpenMode.ForWrite, False)
                EntExtDic.SetAt(XrecordName, newXrecord)
                tmpTrans.AddNewlyCreatedDBObject(newXrecord, True)

                tmpTrans.Commit()
            End Using
            Return True
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'insertion des Informations !." + vbCrLf + ex.Message, "SetXrecord", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tmpTrans.Abort()
        End Try
    End Function

    ''' <summary>
    ''' ObjectId overload: does nothing and returns False when the id is invalid or erased or the
    ''' list is empty; otherwise the object is opened for write here so its extension dictionary can
    ''' be created.
    ''' </summary>
    Public Shared Function SetXrecord(ByVal XrecordName As String, ByVal ObjId As ObjectId, ByVal iCollData As ArrayList) As Boolean
        If ObjId.IsValid And Not ObjId.IsErased And iCollData.Count > 0 Then
            Dim tmpTrans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
            Try
                Using (tmpTrans)
                    Dim nCnt As Integer = iCollData.Count - 1
                    Dim data As New ResultBuffer
                    For n As Integer = 0 To nCnt
                        ' The type integer can be seen in the DXF reference
                        ' TypeEnum will be provided by the DB team for the next version
                        data.Add(New TypedValue(1, iCollData.Item(n)))
                    Next

                    ' Now create the XRECORD
                    Dim newXrecord As New Xrecord
                    newXrecord.Data = data

                    ' Add the XRECORD into the EXTENSION DICTIONARY of the EDGE BLOCK
                    Dim nObj As DBObject = tmpTrans.GetObject(ObjId, OpenMode.ForWrite, False)
                    Dim nExtId As ObjectId = nObj.ExtensionDictionary
                    If Not nExtId.IsValid Then
                        nObj.CreateExtensionDictionary()
                    End If

                    ' Re-reading nObj.ExtensionDictionary picks up a dictionary created just
                    ' above.
                    Dim EntExtDic As DBDictionary = tmpTrans.GetObject(nObj.ExtensionDictionary, OpenMode.ForWrite, False)
                    EntExtDic.SetAt(XrecordName, newXrecord)
                    tmpTrans.AddNewlyCreatedDBObject(newXrecord, True)

                    tmpTrans.Commit()
                End Using
                Return True
            Catch ex As Exception
                MessageBox.Show("Erreur lors de l'insertion des Informations !." + vbCrLf + ex.Message, "SetXrecord", MessageBoxButtons.OK, MessageBoxIcon.Error)
                tmpTrans.Abort()
            End Try
        End If
    End Function

    ''' <summary>
    ''' Returns every value of the object's named Xrecord as a string via CStr, in record order. The
    ''' list is empty when the object has no extension dictionary, the key is missing, the entry is
    ''' not an Xrecord, or its data is Nothing.
    ''' </summary>
    Public Shared Function GetXrecord(ByVal XrecordName As String, ByVal ObjId As ObjectId) As ArrayList

        'https://forums.autodesk.com/autodesk/attachments/autodesk/152/678545/1/xrecord_get.txt

        Dim aCollData As New ArrayList
        Dim Index As Integer
        Dim tmpDb As Database = HostApplicationServices.WorkingDatabase
        Dim Oed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim tmpTrans As Transaction = tmpDb.TransactionManager.StartTransaction()

        Try
            Using tmpTrans
                Dim nObj As DBObject = tmpTrans.GetObject(ObjId, OpenMode.ForRead, False)
                If nObj.ExtensionDictionary.IsValid Then
                    Dim nDic As DBDictionary = tmpTrans.GetObject(nObj.ExtensionDictionary, OpenMode.ForRead, False)
                    If ExistDictionary(nDic, XrecordName) Then
                        Dim nXrecObj As DBObject = tmpTrans.GetObject(nDic.GetAt(XrecordName), OpenMode.ForRead)
                        ' A key in an extension dictionary can hold a sub-dictionary; the type
                        ' check skips anything that is not an Xrecord.
                        If TypeOf (nXrecObj) Is Xrecord Then
                            Try
                                Dim rb As Xrecord = nXrecObj
                                If Not rb.Data Is Nothing Then
                                    Dim nVal As TypedValue() = rb.Data.AsArray()
                                    If nVal.Length > 0 Then
                                        For Index = 0 To nVal.Length - 1
                                            aCollData.Add(CStr(nVal(Index).Value))
                                        Next
                                    End If
                                End If
                            Catch
                                ' Reached when a value cannot be converted by CStr; the values
                                ' read before it are kept and returned.
                                Oed.WriteMessage(vbCrLf & "*Error GetXrecord > TypedValue*")
                            End Try
                        End If
                    End If
                End If

                tmpTrans.Commit()
                Return aCollData

            End Using
        Catch ex As Exception
            Oed.WriteMessage(vbCrLf & "GetXrecord ***Error***")
            Oed.WriteMessage(vbCrLf & "Error : " + ex.Message)
            Oed.WriteMessage(vbCrLf & aCollData.Count.ToString + " Datas Returned")
            Oed.WriteMessage(vbCrLf & "XrecordName = " + XrecordName)
            ' Index reports how far the loop got, 0 when no value was read.
            Oed.WriteMessage(vbCrLf & "index Record = " + Index.ToString)
            tmpTrans.Abort()
            Return aCollData
        End Try

    End Function

    ''' <summary>
    ''' Removes the entry by its id from the object's extension dictionary. Returns True after
    ''' commit even when nothing was removed; any failure, including an ObjId that is not an Entity,
    ''' aborts silently and returns False by default.
    ''' </summary>
    Public Shared Function ClearXrecord(ByVal XrecordName As String, ByVal ObjId As ObjectId) As Boolean

        'https://forums.autodesk.com/autodesk/attachments/autodesk/152/678545/1/xrecord_get.txt

        Dim tmpDb As Database = HostApplicationServices.WorkingDatabase
        Dim Oed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim tmpTrans As Transaction = tmpDb.TransactionManager.StartTransaction()

        Try
            Using tmpTrans
                Dim nObj As Entity = tmpTrans.GetObject(ObjId, OpenMode.ForWrite, False)
                Dim nExtId As ObjectId = nObj.ExtensionDictionary
                If nExtId.IsValid Then
                    Dim nDic As DBDictionary = tmpTrans.GetObject(nExtId, OpenMode.ForWrite, False)
                    If nDic.Contains(XrecordName) Then
                        nDic.Remove(nDic.GetAt(XrecordName))
                    End If
                End If
                tmpTrans.Commit()
                Return True
            End Using
        Catch ex As Exception
            tmpTrans.Abort()
        End Try

    End Function

    'Met à jour les données d'un symbole
    Public Shared Function SetXrdProperty(ByVal ObjId As ObjectId, ByVal CollXrdProperty As ArrayList) As Boolean
        ' Replaces the label, data and format records from CollXrdProperty in one transaction,
        ' keeping positions aligned. For two properties (A, type 1, "x", "f1") and (B, type 1,
        ' "y", "f2") the records become [A, B], [x, y] and [f1, f2]. Returns False without writing
        ' when the id is invalid or erased or the list is empty.
        If ObjId.IsValid And Not ObjId.IsErased And CollXrdProperty.Count > 0 Then
            Dim tmpDb As Database = HostApplicationServices.WorkingDatabase
            Dim tmpTrans As Transaction = tmpDb.TransactionManager.StartTransaction()
            ' Undo recording is off for the whole write, so these changes do not enter the undo
            ' history; Finally turns it back on after success and failure alike.
            tmpDb.DisableUndoRecording(True)
            Try
                Using tmpTrans
                    Dim nEnt As Entity = tmpTrans.GetObject(ObjId, OpenMode.ForWrite, False)
                    Dim i As Integer
                    Dim oXrdProperty As XrdProperty
                    Dim data As New ResultBuffer
                    For i = 0 To CollXrdProperty.Count - 1
                        oXrdProperty = CollXrdProperty.Item(i)
                        data.Add(New TypedValue(1, oXrdProperty.Label))
                    Next
                    Dim newXrecordLabel As New Xrecord
                    newXrecordLabel.Data = data

                    data = New ResultBuffer
                    For i = 0 To CollXrdProperty.Count - 1
                        oXrdProperty = CollXrdProperty.Item(i)
                        ' The data record uses each property's own DataType as the TypedValue type
                        ' code, so Data must be a value that code accepts; label and format are
                        ' always group code 1 text.
                        data.Add(New TypedValue(oXrdProperty.DataType, oXrdProperty.Data))
                    Next
                    Dim newXrecordData As New Xrecord
                    newXrecordData.Data = data

                    data = New ResultBuffer
                    For i = 0 To CollXrdProperty.Count - 1
                        oXrdProperty = CollXrdProperty.Item(i)
                        data.Add(New TypedValue(1, oXrdProperty.DataFormat))
                    Next
                    Dim newXrecordFormat As New Xrecord
                    newXrecordFormat.Data = data

                    Dim nExtId As ObjectId = nEnt.ExtensionDictionary
                    If Not nExtId.IsValid Then
                        nEnt.CreateExtensionDictionary()
                    End If

                    Dim nExtDict As DBDictionary = tmpTrans.GetObject(nEnt.ExtensionDictionary, OpenMode.ForWrite, False)

                    ' All three SetAt calls share one transaction, so either all three records are
                    ' committed or the Catch aborts them together.
                    nExtDict.SetAt(XRD_DATA_NAME, newXrecordData)
                    tmpTrans.AddNewlyCreatedDBObject(newXrecordData, True)

                    nExtDict.SetAt(XRD_LABEL_NAME, newXrecordLabel)
                    tmpTrans.AddNewlyCreatedDBObject(newXrecordLabel, True)

                    nExtDict.SetAt(XRD_FORMAT_NAME, newXrecordFormat)
                    tmpTrans.AddNewlyCreatedDBObject(newXrecordFormat, True)

                    tmpTrans.Commit()
                End Using
                Return True
            Catch ex As Exception
                MessageBox.Show("Erreur lors de l'insertion des Informations !." + vbCrLf + ex.Message, "SetXrdProperty", MessageBoxButtons.OK, MessageBoxIcon.Error)
                tmpTrans.Abort()
            Finally
                tmpDb.DisableUndoRecording(False)
            End Try
        End If
    End Function

    'Met à jour les données d'un symbole
    Public Shared Function SetXrdFormatProperty(ByVal ObjId As ObjectId, ByVal CollXrdProperty As ArrayList) As Boolean
        ' Rewrites only the format record, leaving data and label untouched, so the list must have
        ' the same count and order as the stored properties to stay aligned. Undo recording stays
        ' on here.
        Dim tmpDb As Database = HostApplicationServices.WorkingDatabase

        If ObjId.IsValid And Not ObjId.IsErased And CollXrdProperty.Count > 0 Then
            Dim tmpTrans As Transaction = tmpDb.TransactionManager.StartTransaction()
            Try
                Using tmpTrans
                    Dim nEnt As Entity = tmpTrans.GetObject(ObjId, OpenMode.ForWrite, False)
                    Dim i As Integer
                    Dim oXrdProperty As XrdProperty

                    Dim data As New ResultBuffer
                    For i = 0 To CollXrdProperty.Count - 1
                        oXrdProperty = CollXrdProperty.Item(i)
                        data.Add(New TypedValue(1, oXrdProperty.DataFormat))
                    Next
                    Dim newXrecordFormat As New Xrecord
                    newXrecordFormat.Data = data

                    Dim nExtId As ObjectId = nEnt.ExtensionDictionary
                    If Not nExtId.IsValid Then
                        nEnt.CreateExtensionDictionary()
                    End If
                    Dim nExtDict As DBDictionary = tmpTrans.GetObject(nEnt.ExtensionDictionary, OpenMode.ForWrite, False)
                    nExtDict.SetAt(XRD_FORMAT_NAME, newXrecordFormat)
                    tmpTrans.AddNewlyCreatedDBObject(newXrecordFormat, True)

                    tmpTrans.Commit()
                End Using
                Return True
            Catch ex As Exception
                MessageBox.Show("Erreur lors de l'insertion des Informations !." + vbCrLf + ex.Message, "SetXrdFormatProperty", MessageBoxButtons.OK, MessageBoxIcon.Error)
                tmpTrans.Abort()
            End Try
        End If

    End Function

    'Recup les propriétés d'un Objet
    Public Shared Function GetXrdProperty(ByVal ObjId As ObjectId) As ArrayList
        ' Rebuilds the property list from the three parallel records: the data record sets how
        ' many entries there are and their Data and DataType, then label and format values are
        ' written into the entries at the same positions. Also records the entity's layer in
        ' m_LayerName.
        Dim tmpDb As Database = HostApplicationServices.WorkingDatabase
        Dim Oed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim tmpTrans As Transaction = tmpDb.TransactionManager.StartTransaction()
        Dim oXrdProperty As New XrdProperty
        Dim aCollXrdProperty As New ArrayList

        ' Cleared first so a failed read leaves no layer from a previous object.
        m_LayerName = ""

        Try
            Using tmpTrans
                Dim objtmp As Entity = tmpTrans.GetObject(ObjId, OpenMode.ForRead, False)
                m_LayerName = objtmp.Layer
                If objtmp.ExtensionDictionary.IsValid Then
                    Dim nDic As DBDictionary = tmpTrans.GetObject(objtmp.ExtensionDictionary, OpenMode.ForRead, False)
                    If ExistDictionary(nDic, XRD_DATA_NAME) Then
                        Dim nRecord As Xrecord = tmpTrans.GetObject(nDic.GetAt(XRD_DATA_NAME), OpenMode.ForRead)
                        Dim nValue As TypedValue()
                        Dim i As Integer
                        Try
                            ' A record with Nothing data makes AsArray throw; the inner Catch
                            ' reports it and the method continues with the next record.
                            nValue = nRecord.Data.AsArray()
                            If nValue.Length > 0 Then
                                For i = 0 To nValue.Length - 1
                                    oXrdProperty.Data = nValue(i).Value
                                    oXrdProperty.DataType = nValue(i).TypeCode
                                    aCollXrdProperty.Add(oXrdProperty)
                                Next
                            End If
                        Catch
                            Oed.WriteMessage(vbCrLf & "*Error GetXrdProperty > TypedValue*")
                        End Try
                    End If
                    If ExistDictionary(nDic, XRD_LABEL_NAME) Then
                        Dim nRecord As Xrecord = tmpTrans.GetObject(nDic.GetAt(XRD_LABEL_NAME), OpenMode.ForRead)
                        Dim nValue As TypedValue()
                        Dim i As Integer
                        Try
                            nValue = nRecord.Data.AsArray()
                            If nValue.Length > 0 Then
                                For i = 0 To nValue.Length - 1
                                    ' Labels are matched by position; a label record longer than
                                    ' the data record makes Item(i) throw, and the inner Catch
                                    ' keeps the entries already filled.
                                    oXrdProperty = aCollXrdProperty.Item(i)
                                    oXrdProperty.Label = nValue(i).Value
                                    aCollXrdProperty.Item(i) = oXrdProperty
                                Next
                            End If
                        Catch
                            Oed.WriteMessage(vbCrLf & "*Error GetXrdProperty > TypedValue*")
                        End Try
                    End If
                    If ExistDictionary(nDic, XRD_FORMAT_NAME) Then
                        Dim nRecord As Xrecord = tmpTrans.GetObject(nDic.GetAt(XRD_FORMAT_NAME), OpenMode.ForRead)
                        Dim nValue As TypedValue()
                        Dim i As Integer
                        Try
                            nValue = nRecord.Data.AsArray()
                            If nValue.Length > 0 Then
                                For i = 0 To nValue.Length - 1
                                    oXrdProperty = aCollXrdProperty.Item(i)
                                    oXrdProperty.DataFormat = nValue(i).Value
                                    aCollXrdProperty.Item(i) = oXrdProperty
                                Next
                            End If
                        Catch
                            Oed.WriteMessage(vbCrLf & "*Error GetXrdProperty > TypedValue*")
                        End Try
                    End If
                End If
                tmpTrans.Commit()
                Return aCollXrdProperty
            End Using
        Catch ex As Exception
            ' Any failure outside the per-record handlers returns an empty list, discarding
            ' partial results.
            aCollXrdProperty.Clear()
            tmpTrans.Abort()
            Return aCollXrdProperty
        End Try
    End Function

    ''Mise à jour de la valeur d'une propriété
    Public Shared Function MajXrdProperty(ByVal ObjId As ObjectId, ByVal StrPropertyName As String, ByVal ObjPropertyValue As Object) As Boolean

        Try
            ' Sets the Data of the first property whose label equals StrPropertyName
            ' (case-insensitively) and rewrites all three records through SetXrdProperty,
            ' returning its result. For labels [Diam, Long] and name "long", the second entry
            ' changes. An empty name, an unusable id, no properties or no matching label all
            ' return True without writing.
            If StrPropertyName <> "" Then
                If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
                    'Récup des propriétés de l'objet
                    Dim aCollXrdProperty As New ArrayList
                    aCollXrdProperty = GetXrdProperty(ObjId)
                    If aCollXrdProperty.Count > 0 Then
                        Dim SSProperty As XrdProperty
                        Dim i As Integer
                        For i = 0 To aCollXrdProperty.Count - 1
                            SSProperty = aCollXrdProperty.Item(i)
                            ' Only the first matching label is updated; the method returns right
                            ' after writing.
                            If SSProperty.Label = StrPropertyName Then
                                SSProperty.Data = ObjPropertyValue
                                aCollXrdProperty.Item(i) = SSProperty
                                Return SetXrdProperty(ObjId, aCollXrdProperty)
                            End If
                        Next
                    End If
                End If
            End If
            Return True

        Catch ex As Exception
            ' After the message box the function falls through and returns False.
            MessageBox.Show("Erreur lors de la mise à jour des Informations !." + vbCrLf + ex.Message, "MajXrdProperty", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    'Mise à jour des propriétés de l'objet sans changer les format de données ni les isLabel dans le cas ou la colection contient toutes les propriétés.
    Public Shared Function MajXrdProperties(ByVal ObjId As ObjectId, ByVal CollXrdProperty As ArrayList) As Boolean
        ' Merges CollXrdProperty into the stored properties by label: each incoming entry copies
        ' its Data and DataFormat onto the first stored entry with the same label, while the
        ' stored DataType is kept. Incoming labels with no stored match are ignored. Returns
        ' SetXrdProperty's result, or False when nothing was read or written.
        Dim bAns As Boolean
        Dim Data As Object
        Dim DataType As String
        Dim DataFormat As String
        Dim iCol As XrdProperty
        Dim oXrd As XrdProperty
        Dim i As Integer, n As Integer

        Try
            If CollXrdProperty.Count > 0 Then
                If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
                    'Récup des propriétés de l'objet
                    Dim aCollXrdProperty As New ArrayList
                    aCollXrdProperty = GetXrdProperty(ObjId)
                    If aCollXrdProperty.Count > 0 Then

                        For i = 0 To CollXrdProperty.Count - 1
                            iCol = CollXrdProperty.Item(i)
                            ' The local named DataType holds the label; matching is done on labels
                            ' only.
                            DataType = iCol.Label
                            Data = iCol.Data
                            DataFormat = iCol.DataFormat

                            For n = 0 To aCollXrdProperty.Count - 1
                                oXrd = aCollXrdProperty.Item(n)
                                If oXrd.Label = DataType Then
                                    oXrd.Data = Data
                                    oXrd.DataFormat = DataFormat
                                    aCollXrdProperty.Item(n) = oXrd
                                    Exit For
                                End If
                            Next
                        Next

                        ' Everything is written back in one SetXrdProperty call after all incoming
                        ' entries are merged.
                        bAns = SetXrdProperty(ObjId, aCollXrdProperty)

                    End If
                End If
            End If


            Return bAns

        Catch ex As Exception
            Return False
        End Try

    End Function

    'Efface les propriétés.
    Public Shared Sub ClearXrdProperties(ByVal ObjId As ObjectId)
        ' Each removal runs in its own transaction, so a failure on one key does not stop the
        ' others.
        ClearXrecord(XRD_DATA_NAME, ObjId)
        ClearXrecord(XRD_LABEL_NAME, ObjId)
        ClearXrecord(XRD_FORMAT_NAME, ObjId)
    End Sub

    'Met à jour les ids des Entity ou Symbol Depends
    Public Shared Function SetXrdIds(ByVal ObjId As ObjectId, ByVal iCollIds As ObjectIdCollection) As Boolean
        ' Stores the handles of the given ids as group code 5 entries in the record under
        ' XRD_IDSDEPEND_NAME, replacing the previous record; an empty collection writes an empty
        ' record. Returns False without writing when the id is invalid or erased.
        If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
            Dim tmpTrans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
            Try
                Using tmpTrans
                    Dim nCnt As Integer = iCollIds.Count - 1
                    Dim nEnt As Entity = tmpTrans.GetObject(ObjId, OpenMode.ForWrite, False)
                    Dim data As New ResultBuffer
                    For i As Integer = 0 To nCnt
                        ' Handles are kept rather than ObjectIds because a handle persists with
                        ' the drawing while an ObjectId is only valid for the current session.
                        data.Add(New TypedValue(5, iCollIds.Item(i).Handle))
                    Next

                    ' Now create the XRECORD contenant les handles des entités appartenant à une Ligne fourreaux
                    Dim newXrecord As New Xrecord
                    newXrecord.Data = data

                    Dim nExtId As ObjectId = nEnt.ExtensionDictionary
                    If Not nExtId.IsValid Then
                        nEnt.CreateExtensionDictionary()
                    End If

                    Dim nExtDict As DBDictionary = tmpTrans.GetObject(nEnt.ExtensionDictionary, OpenMode.ForWrite, False)
                    nExtDict.SetAt(XRD_IDSDEPEND_NAME, newXrecord)
                    tmpTrans.AddNewlyCreatedDBObject(newXrecord, True)

                    tmpTrans.Commit()
                End Using
                Return True
            Catch ex As Exception
                MessageBox.Show("Erreur lors de l'insertion des Informations !." + vbCrLf + ex.Message, "SetXrdIds", MessageBoxButtons.OK, MessageBoxIcon.Error)
                tmpTrans.Abort()
            End Try
        End If
    End Function

    'Enregistre les handles des entites appartenant a l'objet specifié
    Public Shared Function SetXrdIds(ByVal XrecordName As String, ByVal ObjId As ObjectId, ByVal iCollData As ArrayList) As Boolean
        ' Stores each list value under group code 1071, a 32-bit integer code, in the record named
        ' XrecordName; GetXrdIds(String, ObjectId) turns these numbers back into handles.
        If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
            Dim tmpTrans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
            Try
                Using tmpTrans
                    Dim nCnt As Integer = iCollData.Count - 1
                    Dim nEnt As Entity = tmpTrans.GetObject(ObjId, OpenMode.ForWrite, False)
                    Dim data As New ResultBuffer
                    For i As Integer = 0 To nCnt
                        data.Add(New TypedValue(1071, iCollData.Item(i)))
                    Next

                    ' Now create the XRECORD contenant les handles des entités appartenant à une Ligne fourreaux
                    Dim newXrecord As New Xrecord
                    newXrecord.Data = data

                    Dim nExtId As ObjectId = nEnt.ExtensionDictionary
                    If Not nExtId.IsValid Then
                        nEnt.CreateExtensionDictionary()
                    End If

                    Dim nExtDict As DBDictionary = tmpTrans.GetObject(nEnt.ExtensionDictionary, OpenMode.ForWrite, False)
                    nExtDict.SetAt(XrecordName, newXrecord)
                    tmpTrans.AddNewlyCreatedDBObject(newXrecord, True)

                    tmpTrans.Commit()
                End Using
                Return True
            Catch ex As Exception
                MessageBox.Show("Erreur lors de l'insertion des Informations !." + vbCrLf + ex.Message, "SetXrdIds", MessageBoxButtons.OK, MessageBoxIcon.Error)
                tmpTrans.Abort()
            End Try
        End If
    End Function


    ''' <summary>
    ''' Resolves the stored handles to ObjectIds of the working database, keeping only ids that are
    ''' valid and not erased. A failed conversion or lookup skips that entry silently; an unusable
    ''' ObjId or any outer failure returns an empty collection.
    ''' </summary>
    Public Shared Function GetXrdIds(ByVal ObjId As ObjectId) As ObjectIdCollection
        Dim GetIds As New ObjectIdCollection

        If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
            Dim tmpDB As Database = HostApplicationServices.WorkingDatabase
            Dim tmpTrans As Transaction = tmpDB.TransactionManager.StartTransaction()
            Try
                Using tmpTrans
                    Dim nObj As DBObject = tmpTrans.GetObject(ObjId, OpenMode.ForRead, False)
                    If nObj.ExtensionDictionary.IsValid Then
                        Dim nDic As DBDictionary = tmpTrans.GetObject(nObj.ExtensionDictionary, OpenMode.ForRead, False)
                        If ExistDictionary(nDic, XRD_IDSDEPEND_NAME) Then
                            Dim nRecord As Xrecord = tmpTrans.GetObject(nDic.GetAt(XRD_IDSDEPEND_NAME), OpenMode.ForRead)
                            If nRecord.Data.AsArray().Length > 0 Then
                                For i As Integer = 0 To nRecord.Data.AsArray().Length - 1
                                    Try
                                        Dim dataObj As TypedValue = nRecord.Data.AsArray()(i)
                                        Dim idObj As ObjectId
                                        Dim HandleObj = CType(dataObj.Value, Handle)
                                        ' createIfNotFound is False, so a handle with no object
                                        ' yields an id that the next check rejects.
                                        idObj = tmpDB.GetObjectId(False, HandleObj, 0)
                                        If idObj.IsValid And Not idObj.IsErased Then
                                            GetIds.Add(idObj)
                                        End If
                                    Catch ex As Exception
                                    End Try
                                Next
                            End If
                        End If
                    End If
                    tmpTrans.Commit()
                End Using
            Catch ex As Exception
                tmpTrans.Abort()
            End Try
        End If

        Return GetIds

    End Function

    'Get en function des handles des entites appartenant a l'objet specifié
    Public Shared Function GetXrdIds(ByVal XrecordName As String, ByVal ObjId As ObjectId) As ArrayList
        ' Returns the stored numbers themselves, not ObjectIds, keeping only those whose handle
        ' resolves to a live object. A stored 677 becomes Handle(677); if that resolves, 677 is
        ' added as a Long, otherwise it is dropped.
        Dim iCollIds As New ArrayList
        If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
            Dim tmpDB As Database = HostApplicationServices.WorkingDatabase
            Dim tmpTrans As Transaction = tmpDB.TransactionManager.StartTransaction()
            Try
                Using tmpTrans
                    Dim nObj As DBObject = tmpTrans.GetObject(ObjId, OpenMode.ForRead, False)
                    If nObj.ExtensionDictionary.IsValid Then
                        Dim nDic As DBDictionary = tmpTrans.GetObject(nObj.ExtensionDictionary, OpenMode.ForRead, False)
                        If ExistDictionary(nDic, XrecordName) Then
                            Dim nRecord As Xrecord = tmpTrans.GetObject(nDic.GetAt(XrecordName), OpenMode.ForRead)
                            If nRecord.Data.AsArray().Length > 0 Then
                                For i As Integer = 0 To nRecord.Data.AsArray().Length - 1
                                    Try
                                        Dim data As TypedValue = nRecord.Data.AsArray()(i)
                                        Dim HandleHex As Handle = New Handle(CLng(data.Value))
                                        Dim idObj As ObjectId = tmpDB.GetObjectId(False, HandleHex, 0)
                                        If idObj.IsValid And Not idObj.IsErased Then
                                            iCollIds.Add(CLng(data.Value))
                                        End If
                                    Catch ex As Exception
                                    End Try
                                Next
                            End If
                        End If
                    End If
                    tmpTrans.Commit()
                End Using
            Catch ex As Exception
                tmpTrans.Abort()
            End Try
        End If

        Return iCollIds

    End Function

    ''' <summary>
    ''' Decides whether the object carries SELREVEL data and optionally filters by object type and
    ''' block name, leaving the results in the shared fields. The data record is tried first; only
    ''' when it is empty is the symbol record used, and then any application name is accepted.
    ''' </summary>
    Public Shared Function IsSSobject(ByVal ObjId As ObjectId, ByVal StrAppName As String, Optional ByVal CollObjetType As ArrayList = Nothing, Optional ByVal StrBlockName As String = "") As Boolean
        Dim aCollData As New ArrayList
        Dim IsSSObjet As Boolean

        m_ObjetType = ""
        m_IsSSObjet = False
        m_BlockName = ""
        m_LayerName = ""

        ' A non-empty data record whose first value differs from StrAppName leaves the result
        ' False, and the symbol record is not consulted in that case.
        aCollData = GetXrecord(XRD_DATA_NAME, ObjId)
        If aCollData.Count > 0 Then
            If CStr(aCollData.Item(XRD_INDEX_APPNAME)) = StrAppName Then
                m_ObjetType = CStr(aCollData.Item(XRD_INDEX_APPVERSION))
                m_Properties = aCollData
                IsSSObjet = True
            End If
        Else
            aCollData.Clear()
            aCollData = GetXrecord(XRD_SYMBOLE_NAME, ObjId)
            If aCollData.Count > 0 Then
                ' A symbol record shorter than 41 entries leaves the object type empty.
                If aCollData.Count > XRD_INDEX_OBJECTTYPE Then
                    m_ObjetType = CStr(aCollData.Item(XRD_INDEX_OBJECTTYPE))
                End If
                m_Properties = aCollData
                IsSSObjet = True
            End If
        End If

        ' With a type list, the loop sets False on each mismatch and stops at the first match. For
        ' types ["A", "B"] and m_ObjetType "b", the first pass gives False and the second matches,
        ' giving True or the IsSSblock result. An empty list leaves the earlier result unchanged.
        If Not CollObjetType Is Nothing Then
            For Each ValObjetType In CollObjetType
                If CStr(ValObjetType) = m_ObjetType Then
                    If StrBlockName <> "" Then
                        IsSSObjet = IsSSblock(ObjId, StrBlockName)
                    Else
                        IsSSObjet = True
                    End If
                    Exit For
                Else
                    IsSSObjet = False
                End If
            Next
        Else
            ' Without a type list, only the block name filter can change the result.
            If StrBlockName <> "" Then
                IsSSObjet = IsSSblock(ObjId, StrBlockName)
            End If
        End If

        m_IsSSObjet = IsSSObjet
        Return IsSSObjet
    End Function

    ''' <summary>
    ''' True when the extension dictionary has the XRD_SYMBOLE_NAME key; otherwise both literal keys
    ''' "SSData" and "SSLabel" must be present. An object with no extension dictionary, or any
    ''' failure, gives False.
    ''' </summary>
    Public Shared Function IsSSobject(ByVal ObjId As ObjectId) As Boolean
        Dim bAns As Boolean
        Dim tmpTrans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
        Try
            Using tmpTrans
                Dim nObj As Entity = tmpTrans.GetObject(ObjId, OpenMode.ForRead, False)
                If nObj.ExtensionDictionary.IsValid Then
                    Dim nDic As DBDictionary = tmpTrans.GetObject(nObj.ExtensionDictionary, OpenMode.ForRead)

                    For Each de As System.Collections.DictionaryEntry In nDic
                        If UCase(CStr(de.Key)) = UCase(XRD_SYMBOLE_NAME) Then
                            If nDic.GetAt(XRD_SYMBOLE_NAME).IsValid Then
                                Return True
                            Else
                                Return False
                            End If
                        End If
                    Next

                    Dim bData As Boolean = False
                    For Each de As System.Collections.DictionaryEntry In nDic
                        If UCase(CStr(de.Key)) = UCase("SSData") Then
                            bData = True
                            Exit For
                        End If
                    Next

                    Dim bLabel As Boolean = False
                    For Each de As System.Collections.DictionaryEntry In nDic
                        If UCase(CStr(de.Key)) = UCase("SSLabel") Then
                            bLabel = True
                            Exit For
                        End If
                    Next

                    If bData = True And bLabel = True Then
                        If nDic.GetAt("SSData").IsValid And nDic.GetAt("SSLabel").IsValid Then
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If

                End If
                tmpTrans.Commit()
            End Using
            bAns = False
        Catch ex As Exception
            tmpTrans.Abort()
        End Try
        Return bAns
    End Function

    ''' <summary>
    ''' True when the object is a block reference and either no name is given or its block table
    ''' record name equals StrBlockName, compared case-insensitively. With a name given, m_BlockName
    ''' receives the actual definition name even when it does not match. Non-block entities and
    ''' failures give False.
    ''' </summary>
    Public Shared Function IsSSblock(ByVal ObjId As ObjectId, ByVal StrBlockName As String) As Boolean
        Dim bAns As Boolean
        Dim tmpTrans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
        Try
            Using tmpTrans
                Dim blkRec As BlockTableRecord
                Dim nObj As Entity = tmpTrans.GetObject(ObjId, OpenMode.ForRead, False)
                If TypeOf (nObj) Is BlockReference Then
                    If StrBlockName = "" Then
                        bAns = True
                    Else
                        Dim blkRef As BlockReference = nObj
                        blkRec = tmpTrans.GetObject(blkRef.BlockTableRecord, OpenMode.ForRead, False)
                        m_BlockName = blkRec.Name
                        If blkRec.Name = StrBlockName Then
                            bAns = True
                        End If
                    End If
                End If
                tmpTrans.Commit()
            End Using
        Catch ex As Exception
            tmpTrans.Abort()
        End Try
        Return bAns
    End Function

    ''' <summary>
    ''' Checks the symbol record's first value against AppName, then, when given, its value at index
    ''' 40 against ObjetType and the block name through IsSSblock. A missing record or a different
    ''' application name falls through to False.
    ''' </summary>
    Public Shared Function IsSSobjectType(ByVal ObjId As ObjectId, ByVal AppName As String, Optional ByVal ObjetType As String = "", Optional ByVal BlockName As String = "") As Boolean
        Dim aCollData As New ArrayList

        aCollData = GetXrecord(XRD_SYMBOLE_NAME, ObjId)
        If aCollData.Count > 0 Then
            If CStr(aCollData.Item(XRD_INDEX_APPNAME)) = AppName Then
                Dim bAns As Boolean
                bAns = True
                If ObjetType <> "" Then
                    If CStr(aCollData.Item(XRD_INDEX_OBJECTTYPE)) = ObjetType Then
                        bAns = True
                        If BlockName <> "" Then
                            bAns = IsSSblock(ObjId, BlockName)
                        Else
                            bAns = True
                        End If
                    Else
                        Return False
                    End If
                Else
                    If BlockName <> "" Then
                        bAns = IsSSblock(ObjId, BlockName)
                    Else
                        bAns = True
                    End If
                End If
                Return bAns
            End If
        End If
    End Function


    ''' <summary>
    ''' Same check as IsSSobjectType with the application fixed to SS_PROP_APPNAME and no block
    ''' filter; an empty ObjetType returns False.
    ''' </summary>
    Public Shared Function IsSpecOjectType(ByVal ObjId As ObjectId, ByVal ObjetType As String) As Boolean
        Dim aCollData As New ArrayList

        aCollData = GetXrecord(XRD_SYMBOLE_NAME, ObjId)
        If aCollData.Count > 0 Then
            If CStr(aCollData.Item(XRD_INDEX_APPNAME)) = SS_PROP_APPNAME Then
                If ObjetType <> String.Empty Then
                    If CStr(aCollData.Item(XRD_INDEX_OBJECTTYPE)) = ObjetType Then
                        Return True
                    End If
                End If
            End If
        End If
    End Function


    ''' <summary>
    ''' True when the object's extension dictionary has an entry named XrecordName, of any type.
    ''' Returning inside Using disposes the uncommitted read-only transaction, which has nothing to
    ''' keep; a failure prints a message and returns False.
    ''' </summary>
    Public Shared Function AsDictionary(ByVal XrecordName As String, ByVal ObjId As ObjectId) As Boolean
        Dim tmpDb As Database = HostApplicationServices.WorkingDatabase
        Dim Oed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim tmpTrans As Transaction = tmpDb.TransactionManager.StartTransaction()

        Try
            Using tmpTrans
                Dim nObj As DBObject = tmpTrans.GetObject(ObjId, OpenMode.ForRead, False)
                If nObj.ExtensionDictionary.IsValid Then
                    Dim nDic As DBDictionary = tmpTrans.GetObject(nObj.ExtensionDictionary, OpenMode.ForRead, False)
                    If ExistDictionary(nDic, XrecordName) Then Return True
                End If
                tmpTrans.Commit()
            End Using
        Catch ex As Exception
            Oed.WriteMessage(vbCrLf & "AsDictionary ***Error***")
        End Try

    End Function

    'Efface un dictionnaire par rapport à l'objet
    Public Shared Function EraseDictionary(ByVal XrecordName As String, ByVal ObjId As ObjectId) As Boolean
        ' Removes the named entry from the object's extension dictionary. The object is only read;
        ' the dictionary is opened for write. Returns True after commit even when the key was
        ' absent.
        Dim tmpDb As Database = HostApplicationServices.WorkingDatabase
        Dim Oed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim tmpTrans As Transaction = tmpDb.TransactionManager.StartTransaction()

        Try
            Using tmpTrans
                Dim nObj As DBObject = tmpTrans.GetObject(ObjId, OpenMode.ForRead, False)
                If nObj.ExtensionDictionary.IsValid Then
                    Dim nDic As DBDictionary = tmpTrans.GetObject(nObj.ExtensionDictionary, OpenMode.ForWrite, False)
                    If ExistDictionary(nDic, XrecordName) Then
                        nDic.Remove(XrecordName)
                    End If
                End If
                tmpTrans.Commit()
            End Using
            Return True
        Catch ex As Exception
            Oed.WriteMessage(vbCrLf & "EraseDictionary ***Error***")
        End Try
    End Function

#End Region

#Region "<<<<< Dictionaries >>>>>"

    'Méthode pour vérifier l'existance d'un dictionary
    Public Shared Function ExistDictionary(ByVal Dictionary As DBDictionary, ByVal DictionaryName As String) As Boolean
        ' Linear scan of the dictionary's keys using = under Option Compare Text, so "ss_prp_data"
        ' finds "SS_PRP_DATA". Works for any entry type, not only sub-dictionaries. An empty
        ' dictionary, no match or any exception returns False.
        Try
            If Dictionary.Count > 0 Then
                For Each de As System.Collections.DictionaryEntry In Dictionary
                    If CStr(de.Key) = DictionaryName Then Return True
                Next de
            End If
        Catch ex As Exception
        End Try
    End Function

#End Region

End Class
