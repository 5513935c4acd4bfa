' Stores a fixed set of named variables in the drawing: a dictionary under the named objects
' dictionary holds two parallel 40-entry xrecords, one of names and one of values. A name's
' position in the names xrecord is the index of its value in the data xrecord, and that index also
' fixes the value's type (0–19 text, 20–29 Int32, 30–39 Real). GetVar and SetVar each call NewVar
' first, which builds the dictionary and any missing xrecord, then scan the names and read or
' rewrite the value at the same index. DwgGetVar and DwgSetVar wrap them with upper-cased names
' and fallbacks, and CtrlGoodVars rebuilds the names xrecord when expected names are absent.
' Option Compare Text makes the name comparisons here case-insensitive.
Option Compare Text

Imports MelviBex
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices

Public Class CsXrdVariable
    ''' <summary>
    ''' Key of the application's sub-dictionary inside the drawing's named objects dictionary; every
    ''' lookup below starts from this entry.
    ''' </summary>
    Public Const XRD_VAR_NOD_NAME = "SELREVEL_APPLICATION"
    ''' <summary>
    ''' Key of the xrecord holding the 40 variable names, searched in order to find an index.
    ''' </summary>
    Public Const XRD_VAR_VARNAME = "APP_VARNAME"
    ''' <summary>
    ''' Key of the xrecord holding the 40 values, read and written at the index found in the names
    ''' xrecord.
    ''' </summary>
    Public Const XRD_VAR_VARDATA = "APP_VARDATAS"

    ''' <summary>
    ''' Name stored at index 0 of the names xrecord, so its value is the text at index 0 of the data
    ''' xrecord ("SELREVEL" on creation).
    ''' </summary>
    Public Const XRD_VAR_APPNAME = "APPNAME"
    ''' <summary>
    ''' Name stored at index 1; its value is initialised from CsFileFolder.GetAppVersion, and
    ''' CtrlGoodVars treats an empty result as a layout to rebuild.
    ''' </summary>
    Public Const XRD_VAR_APPVERSION = "VERSION"

    ''' <summary>
    ''' Name stored at index 2; CtrlGoodVars checks for its presence to tell whether the names
    ''' xrecord has the current layout.
    ''' </summary>
    Public Const XRD_VAR_CADNORM_DWGPREFIX = "DWGPREFIX"


    ''' <summary>
    ''' Reads a variable and converts it to T, falling back to DefautValue when the stored value is
    ''' Nothing, an empty string or fails the conversion. Example: DwgGetVar(Of String)("version",
    ''' "") upper-cases to "VERSION", which matches index 1 and returns the version text stored
    ''' there. The fallback conversion at the end runs outside the Try, so a default that cannot
    ''' convert to T raises to the caller.
    ''' </summary>
    Public Shared Function DwgGetVar(Of T)(ByVal VarName As String, ByVal DefautValue As Object) As T
        ' GetVar returns a default TypedValue when the name is unknown or the read fails, so
        ' .Value is Nothing and the default is taken below.
        Dim Value As Object = GetVar(VarName.ToUpper).Value
        Try
            If Value Is Nothing Then
                Value = DefautValue
            End If
            If TypeOf (Value) Is String Then
                ' Empty text is treated like a missing value, which covers the empty strings
                ' NewVar writes into indexes 2–19.
                If CStr(Value) = String.Empty Then Value = DefautValue
            End If
            Return CType(Value, T)
        Catch ex As Exception
            Value = DefautValue
        End Try
        DwgGetVar = CType(Value, T)
    End Function
    ''' <summary>
    ''' Writes a variable through SetVar and returns the stored value; any exception is swallowed
    ''' and Nothing is returned. Passing Nothing as Value makes SetVar prompt the user on the
    ''' command line.
    ''' </summary>
    Public Shared Function DwgSetVar(ByVal VarName As String, ByVal Value As Object) As Object
        DwgSetVar = Nothing
        Try
            DwgSetVar = SetVar(VarName.ToUpper, Value).Value
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Tells whether the application's sub-dictionary exists; the transaction is only disposed,
    ''' never committed, since nothing is changed, and any exception leaves the result False.
    ''' </summary>
    Public Shared Function ExistDicNod() As Boolean
        Dim db = HostApplicationServices.WorkingDatabase
        Dim tr = db.TransactionManager.StartTransaction
        Try
            Using (tr)
                Dim dict = DirectCast(tr.GetObject(db.NamedObjectsDictionaryId, OpenMode.ForRead, False), DBDictionary)
                ''ouverture en lecture du dictionnaire + check presence ou non du sous dict
                ExistDicNod = dict.Contains(XRD_VAR_NOD_NAME)
            End Using
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns the ObjectId of the application's sub-dictionary, or ObjectId.Null when it is absent
    ''' or the read fails.
    ''' </summary>
    Public Shared Function GetIdDicNod() As ObjectId
        GetIdDicNod = ObjectId.Null
        Dim db = HostApplicationServices.WorkingDatabase
        Dim tr = db.TransactionManager.StartTransaction
        Try
            Using (tr)

                Dim dict = DirectCast(tr.GetObject(db.NamedObjectsDictionaryId, OpenMode.ForRead, False), DBDictionary)
                ''ouverture en lecture du dictionnaire + check presence ou non du sous dict
                If dict.Contains(XRD_VAR_NOD_NAME) Then GetIdDicNod = dict.GetAt(XRD_VAR_NOD_NAME)

            End Using
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Makes sure the sub-dictionary and both xrecords exist, creating only the missing parts, and
    ''' returns True once the transaction commits. It returns False when no valid dictionary id is
    ''' obtained or when an error occurs, in which case a message box reports it. Because GetVar and
    ''' SetVar call it on every access, even a read may open a write transaction and modify the
    ''' drawing the first time.
    ''' </summary>
    Public Shared Function NewVar() As Boolean

        Dim Id As ObjectId
        ''test si le nod et le sous dico Xrecord existe sinon on les crée
        If Not ExistDicNod() Then
            ' The dictionary is created through CsXrecord; its returned id is checked with IsValid
            ' before any write.
            Id = CsXrecord.CreateDictionary(XRD_VAR_NOD_NAME)
        Else
            Id = GetIdDicNod()
        End If
        ''ok donc la structure xrecord existe
        If Id.IsValid Then
            ''ouvrir ensuite en écriture si pas encore les variables on les crées
            Dim tr = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
            Try
                ' The document lock is taken before opening the dictionary for write, so the
                ' changes can be made from code running outside a command.
                Using (Application.DocumentManager.MdiActiveDocument.LockDocument)
                    Using (tr)
                        Dim dict = DirectCast(tr.GetObject(Id, OpenMode.ForWrite), DBDictionary)
                        ''ouverture en écriture du dictionnaire + check presence ou non du sous dict
                        ''creation ou recuperation du sous dico VARNAME

                        Dim Xrec As Xrecord
                        ' An existing names xrecord is kept as it is, so names already stored are
                        ' never overwritten here.
                        If CsXrecord.ExistDictionary(dict, XRD_VAR_VARNAME) Then
                            Xrec = CType(tr.GetObject(dict.GetAt(XRD_VAR_VARNAME), OpenMode.ForRead), Xrecord)
                        Else
                            ''pas de dictionnaire donc on le crée avec ses données

                            Dim newXrec As New Xrecord
                            ' Exactly 40 text entries: the three known names at 0–2 and
                            ' placeholders after. SetVar later rebuilds the data from indexes 0 to
                            ' 39, so both xrecords must keep this length.
                            newXrec.Data = New ResultBuffer(New TypedValue() _
                                        {New TypedValue(DxfCode.Text, XRD_VAR_APPNAME),
                                        New TypedValue(DxfCode.Text, XRD_VAR_APPVERSION),
                                        New TypedValue(DxfCode.Text, XRD_VAR_CADNORM_DWGPREFIX),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED"),
                                        New TypedValue(DxfCode.Text, "RESERVED")})
                            Xrec = newXrec
                            ' The new xrecord must be added to the dictionary and registered with
                            ' the transaction before commit, or it would not be saved in the
                            ' database.
                            dict.SetAt(XRD_VAR_VARNAME, Xrec)
                            tr.AddNewlyCreatedDBObject(Xrec, True)
                        End If

                        Dim XrecD As Xrecord
                        ' An existing data xrecord is kept, so values survive when ClearVar
                        ' removes only the names xrecord and this method recreates it.
                        If CsXrecord.ExistDictionary(dict, XRD_VAR_VARDATA) Then
                            XrecD = CType(tr.GetObject(dict.GetAt(XRD_VAR_VARDATA), OpenMode.ForRead), Xrecord)
                        Else
                            ''pas de dictionnaire donc on le crée avec ses données
                            Dim newXrec As New Xrecord

                            ' Typed slots matching the ranges in GetOptionalValue and
                            ' GetVarNewValue: 20 text (index 0 "SELREVEL", index 1 the application
                            ' version, the rest empty), then 10 Int32 zeros and 10 Real zeros.
                            newXrec.Data = New ResultBuffer(New TypedValue() _
                                        {New TypedValue(DxfCode.Text, "SELREVEL"),
                                        New TypedValue(DxfCode.Text, CsFileFolder.GetAppVersion),
                                        New TypedValue(DxfCode.Text, ""),
                                        New TypedValue(DxfCode.Text, ""),
                                        New TypedValue(DxfCode.Text, ""),
                                        New TypedValue(DxfCode.Text, ""),
                                        New TypedValue(DxfCode.Text, ""),
                                        New TypedValue(DxfCode.Text, ""),
                                        New TypedValue(DxfCode.Text, ""),
                                        New TypedValue(DxfCode.Text, ""),
                                        New TypedValue(DxfCode.Text, ""),
                                        New TypedValue(DxfCode.Text, ""),
                                        New TypedValue(DxfCode.Text, ""),
                                        New TypedValue(DxfCode.Text, ""),
                                        New TypedValue(DxfCode.Text, ""),
                                        New TypedValue(DxfCode.Text, ""),
                                        New TypedValue(DxfCode.Text, ""),
                                        New TypedValue(DxfCode.Text, ""),
                                        New TypedValue(DxfCode.Text, ""),
                                        New TypedValue(DxfCode.Text, ""),
                                        New TypedValue(DxfCode.Int32, 0),
                                        New TypedValue(DxfCode.Int32, 0),
                                        New TypedValue(DxfCode.Int32, 0),
                                        New TypedValue(DxfCode.Int32, 0),
                                        New TypedValue(DxfCode.Int32, 0),
                                        New TypedValue(DxfCode.Int32, 0),
                                        New TypedValue(DxfCode.Int32, 0),
                                        New TypedValue(DxfCode.Int32, 0),
                                        New TypedValue(DxfCode.Int32, 0),
                                        New TypedValue(DxfCode.Int32, 0),
                                        New TypedValue(DxfCode.Real, 0),
                                        New TypedValue(DxfCode.Real, 0),
                                        New TypedValue(DxfCode.Real, 0),
                                        New TypedValue(DxfCode.Real, 0),
                                        New TypedValue(DxfCode.Real, 0),
                                        New TypedValue(DxfCode.Real, 0),
                                        New TypedValue(DxfCode.Real, 0),
                                        New TypedValue(DxfCode.Real, 0),
                                        New TypedValue(DxfCode.Real, 0),
                                        New TypedValue(DxfCode.Real, 0)})
                            XrecD = newXrec
                            dict.SetAt(XRD_VAR_VARDATA, XrecD)
                            tr.AddNewlyCreatedDBObject(XrecD, True)
                        End If
                        tr.Commit()
                    End Using
                End Using
                NewVar = True
            Catch ex As Exception
                MessageBox.Show("New Vars Error" & vbCrLf & ex.Message, "Error New", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Function
    ''' <summary>
    ''' Finds VarName in the names xrecord and returns the TypedValue at the same index in the data
    ''' xrecord, or a default TypedValue when NewVar fails, the name is absent or an error occurs.
    ''' The search stops at the first match, so for a name held twice, such as the placeholder text
    ''' at 3–39, index 3 is the one used.
    ''' </summary>
    Public Shared Function GetVar(ByVal VarName As String) As TypedValue
        GetVar = Nothing
        If NewVar() Then
            Dim db = HostApplicationServices.WorkingDatabase
            Dim tr = db.TransactionManager.StartTransaction
            Try
                ''ouvrir le dico principal en lecture
                Using (tr)
                    Dim dict = DirectCast(tr.GetObject(db.NamedObjectsDictionaryId, OpenMode.ForRead, False), DBDictionary)
                    Dim dictVar As DBDictionary, Xrec As Xrecord
                    Dim IndexVar As Integer = -1
                    ' GetAt throws if the sub-dictionary is missing; NewVar has just created it,
                    ' and any exception is caught and yields the default result.
                    dictVar = DirectCast(tr.GetObject(dict.GetAt(XRD_VAR_NOD_NAME), OpenMode.ForRead), DBDictionary)
                    CsXrecord.ExistDictionary(dictVar, XRD_VAR_VARNAME)
                    ''recuperer les valeurs des variables
                    If dictVar.Contains(XRD_VAR_VARNAME) Then
                        Xrec = DirectCast(tr.GetObject(dictVar.GetAt(XRD_VAR_VARNAME), OpenMode.ForRead), Xrecord)
                        If Not Xrec.Data Is Nothing Then
                            If Xrec.Data.AsArray.Length > 0 Then
                                For i As Integer = 0 To Xrec.Data.AsArray.Length - 1
                                    Dim exitplease = False
                                    With Xrec.Data.AsArray(i)
                                        ' The comparison follows Option Compare Text, so "version"
                                        ' and "VERSION" both match index 1.
                                        If CStr(.Value) = VarName Then
                                            IndexVar = i
                                            exitplease = True
                                        End If
                                    End With
                                    If exitplease Then Exit For
                                Next
                            End If

                            'si on l'a trouver on la retourne
                            If IndexVar = -1 Then
                            Else
                                Xrec = DirectCast(tr.GetObject(dictVar.GetAt(XRD_VAR_VARDATA), OpenMode.ForRead), Xrecord)
                                If Xrec.Data.AsArray.Length > 0 Then
                                    ' Name and value share the position: a name found at index 2
                                    ' returns data entry 2.
                                    GetVar = Xrec.Data.AsArray(IndexVar)
                                End If
                            End If
                        End If
                    End If

                    ' The transaction commits without changes; disposal by Using follows.
                    tr.Commit()
                End Using
            Catch ex As Exception

            End Try
        End If
    End Function
    ''' <summary>
    ''' Tells whether VarName appears in the names xrecord without creating anything, unlike GetVar.
    ''' If the sub-dictionary is missing, GetAt throws and the caught exception leaves the result
    ''' False.
    ''' </summary>
    Public Shared Function AsVarName(ByVal VarName As String) As Boolean
        Dim db = HostApplicationServices.WorkingDatabase
        Dim tr = db.TransactionManager.StartTransaction
        Try
            Using (tr)
                Dim dict = DirectCast(tr.GetObject(db.NamedObjectsDictionaryId, OpenMode.ForRead, False), DBDictionary)
                Dim dictVar As DBDictionary, Xrec As Xrecord
                dictVar = DirectCast(tr.GetObject(dict.GetAt(XRD_VAR_NOD_NAME), OpenMode.ForRead), DBDictionary)
                ''recuperer les valeurs des variables
                If dictVar.Contains(XRD_VAR_VARNAME) Then
                    Xrec = DirectCast(tr.GetObject(dictVar.GetAt(XRD_VAR_VARNAME), OpenMode.ForRead), Xrecord)
                    If Not Xrec.Data Is Nothing Then
                        If Xrec.Data.AsArray.Length > 0 Then
                            For i As Integer = 0 To Xrec.Data.AsArray.Length - 1
                                With Xrec.Data.AsArray(i)
                                    If CStr(.Value) = VarName Then
                                        AsVarName = True
                                        Exit For
                                    End If
                                End With
                            Next
                        End If

                    End If
                End If

                tr.Commit()
            End Using
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Removes only the names xrecord, leaving the data xrecord and its values in place, so a later
    ''' NewVar recreates the names list over the existing values. Returns True after commit; a
    ''' missing sub-dictionary makes GetAt throw and the result stays False.
    ''' </summary>
    Public Shared Function ClearVar() As Boolean
        Dim db = HostApplicationServices.WorkingDatabase
        Dim ed = Application.DocumentManager.MdiActiveDocument.Editor
        Dim tr = db.TransactionManager.StartTransaction
        Try

            ''ouvrir le dico principal en écriture
            Using (tr)
                Dim dict = DirectCast(tr.GetObject(db.NamedObjectsDictionaryId, OpenMode.ForWrite, False), DBDictionary)
                Dim dictVar As DBDictionary
                dictVar = DirectCast(tr.GetObject(dict.GetAt(XRD_VAR_NOD_NAME), OpenMode.ForWrite), DBDictionary)
                If dictVar.Contains(XRD_VAR_VARNAME) Then
                    dictVar.Remove(dictVar.GetAt(XRD_VAR_VARNAME))
                End If

                tr.Commit()
            End Using
            ClearVar = True
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Checks that the stored layout is current: the VERSION value must be non-empty and the
    ''' DWGPREFIX name must be present. Otherwise the names xrecord is removed and, when SetNewVars
    ''' is True, rebuilt by NewVar with the 40 current names. Example: a names xrecord lacking
    ''' DWGPREFIX gives asprefix False, so the names are rebuilt while the data xrecord is kept
    ''' unchanged.
    ''' </summary>
    Public Shared Sub CtrlGoodVars(ByVal SetNewVars As Boolean)
        If Not Application.DocumentManager.MdiActiveDocument Is Nothing Then
            Dim ed = Application.DocumentManager.MdiActiveDocument.Editor
            ' Reading through DwgGetVar runs NewVar, so the structure exists before AsVarName
            ' below opens it.
            Dim ver As String = DwgGetVar(Of String)(CsXrdVariable.XRD_VAR_APPVERSION, String.Empty)
            Dim asprefix As Boolean = AsVarName(CsXrdVariable.XRD_VAR_CADNORM_DWGPREFIX)
            If ver = String.Empty Or Not asprefix Then
                ClearVar()
                If SetNewVars Then
                    NewVar()
                    ed.WriteMessage(vbCrLf & "Système de variables SELREVEL mis à jour...")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the variable VarName and returns its new TypedValue, or Nothing when NewVar fails, the
    ''' name is unknown or an error aborts the transaction. With Value omitted, GetVarNewValue
    ''' prompts the user for the value; otherwise GetOptionalValue converts Value to the type fixed
    ''' by the index. The Finally block disposes the transaction on every path.
    ''' </summary>
    Public Shared Function SetVar(ByVal VarName As String, Optional ByVal Value As Object = Nothing) As TypedValue
        SetVar = Nothing
        If NewVar() Then
            Dim db = HostApplicationServices.WorkingDatabase
            Dim ed = Application.DocumentManager.MdiActiveDocument.Editor
            Dim tr = db.TransactionManager.StartTransaction
            Try

                ''ouvrir le dico principal en écriture
                Dim dict = DirectCast(tr.GetObject(db.NamedObjectsDictionaryId, OpenMode.ForWrite, False), DBDictionary)
                Dim dictVar As DBDictionary, Xrec As Xrecord
                Dim tvl() As TypedValue, IndexVar As Integer = -1
                dictVar = DirectCast(tr.GetObject(dict.GetAt(XRD_VAR_NOD_NAME), OpenMode.ForWrite), DBDictionary)
                ' A missing names xrecord makes GetAt throw; the Catch aborts so nothing is
                ' written.
                Xrec = DirectCast(tr.GetObject(dictVar.GetAt(XRD_VAR_VARNAME), OpenMode.ForWrite), Xrecord)
                If Not Xrec.Data Is Nothing Then
                    If Xrec.Data.AsArray.Length > 0 Then
                        For i As Integer = 0 To Xrec.Data.AsArray.Length - 1
                            With Xrec.Data.AsArray(i)
                                If CStr(.Value) = VarName Then
                                    IndexVar = i
                                    Exit For
                                End If
                            End With
                        Next
                        ''check si l'index est bon
                        If IndexVar = -1 Then
                            SetVar = Nothing
                        Else
                            Xrec = DirectCast(tr.GetObject(dictVar.GetAt(XRD_VAR_VARDATA), OpenMode.ForWrite), Xrecord)
                            If Not Xrec.Data Is Nothing Then
                                If Xrec.Data.AsArray.Length > 0 Then
                                    ''modification de la valeur à l'IndexVar
                                    ReDim tvl(Xrec.Data.AsArray.Length - 1)
                                    For i As Integer = 0 To Xrec.Data.AsArray.Length - 1
                                        tvl.SetValue(Xrec.Data.AsArray(i), i)
                                    Next
                                    ''modifier avec la nouvelle valeur
                                    If Value Is Nothing Then
                                        ' When the helper returns False, tvl still holds the
                                        ' stored entry at IndexVar, so the rewrite below leaves
                                        ' that value as it was.
                                        If Not GetVarNewValue(IndexVar, Xrec, tvl) Then
                                            SetVar = Nothing
                                        End If
                                    Else
                                        If Not GetOptionalValue(IndexVar, Xrec, tvl, Value) Then
                                            ed.WriteMessage("Variable *Error*")
                                            SetVar = Nothing
                                        End If
                                    End If
                                    ' The data is rebuilt from exactly indexes 0 to 39; a data
                                    ' xrecord with fewer entries throws IndexOutOfRange and the
                                    ' transaction is aborted.
                                    Xrec.Data = New ResultBuffer(New TypedValue() _
                                            {tvl(0), tvl(1), tvl(2), tvl(3), tvl(4) _
                                                , tvl(5), tvl(6), tvl(7), tvl(8), tvl(9) _
                                                , tvl(10), tvl(11), tvl(12), tvl(13), tvl(14) _
                                                , tvl(15), tvl(16), tvl(17), tvl(18), tvl(19) _
                                                , tvl(20), tvl(21), tvl(22), tvl(23), tvl(24) _
                                                , tvl(25), tvl(26), tvl(27), tvl(28), tvl(29) _
                                                , tvl(30), tvl(31), tvl(32), tvl(33), tvl(34) _
                                                , tvl(35), tvl(36), tvl(37), tvl(38), tvl(39)})
                                    ''sauvegarder les nouvelles donnees
                                    tr.Commit()
                                    Return tvl(IndexVar)
                                Else
                                    SetVar = Nothing
                                End If
                            End If
                        End If
                    End If
                Else

                    SetVar = Nothing
                End If
                tr.Commit()
            Catch ex As Exception
                tr.Abort()
            Finally
                If Not tr Is Nothing Then tr.Dispose()
            End Try
        End If
    End Function
    ''' <summary>
    ''' Converts Value to the type implied by IndexVar and stores it in XrecList: indexes 0–19 as
    ''' text, 20–29 as Int32 once IsInt32 accepts it, 30–39 as Real once IsDouble accepts it.
    ''' Example: index 25 with "12" stores Int32 12, while "abc" returns False and leaves the entry
    ''' unchanged. An index outside 0–39 matches no case and returns False.
    ''' </summary>
    Private Shared Function GetOptionalValue(ByVal IndexVar As Integer, ByVal XrecDict As Xrecord _
                                     , ByRef XrecList() As TypedValue, ByVal Value As Object) As Boolean
        Try
            Select Case IndexVar
                Case 0 To 19 'string
                    ''recuperer la valeur 
                    XrecList.SetValue(New TypedValue(DxfCode.Text, Value), IndexVar)
                    Return True
                Case 20 To 29 'integer
                    ''recupere la valeur            
                    If IsInt32(Value) Then
                        XrecList.SetValue(New TypedValue(DxfCode.Int32, Convert.ToInt32(Value)), IndexVar)
                        Return True
                    Else
                        Return False
                    End If
                Case 30 To 39 'Double
                    If IsDouble(Value) Then
                        XrecList.SetValue(New TypedValue(DxfCode.Real, Convert.ToDouble(Value)), IndexVar)
                        Return True
                    Else
                        Return False
                    End If
            End Select
        Catch ex As Exception
            Return False
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Prompts on the command line for the new value, showing the current one in angle brackets,
    ''' and stores it in XrecList at IndexVar. Cancelling, or empty text for indexes 0–19, returns
    ''' False so the stored value is kept. An index outside 0–39 matches no case and returns True
    ''' without changing the list.
    ''' </summary>
    Private Shared Function GetVarNewValue(ByVal IndexVar As Integer, ByVal XrecDict As Xrecord, _
                                           ByRef XrecList() As TypedValue) As Boolean
        Dim ed = Application.DocumentManager.MdiActiveDocument.Editor
        Try
            Select Case IndexVar
                Case 0 To 19 'string
                    ''recuperer la valeur 
                    Dim pso As New PromptStringOptions(vbCrLf & "Nouvelle Valeur (Texte)<" & CStr(XrecDict.Data.AsArray()(IndexVar).Value) & "> : ")
                    pso.AllowSpaces = True
                    Dim psr As PromptResult = ed.GetString(pso)

                    ' An empty reply is rejected separately because GetString reports OK for it.
                    If psr.Status = PromptStatus.OK Then
                        If Not psr.StringResult = "" Then
                            XrecList.SetValue(New TypedValue(DxfCode.Text, psr.StringResult), IndexVar)
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If
                Case 20 To 29 'integer
                    ''recupere la valeur
                    Dim pio As New PromptIntegerOptions(vbCrLf & "Nouvelle Valeur (Integer)<" & CStr(XrecDict.Data.AsArray()(IndexVar).Value) & "> : ") With {
                        .AllowArbitraryInput = False,
                        .AllowNone = False
                    }

                    Dim pir As PromptIntegerResult = ed.GetInteger(pio)
                    If pir.Status = PromptStatus.OK Then
                        XrecList.SetValue(New TypedValue(DxfCode.Int32, pir.Value), IndexVar)
                    Else
                        Return False
                    End If
                Case 30 To 39 'Double
                    Dim pio As New PromptDoubleOptions(vbCrLf & "Nouvelle Valeur (Double)<" & CStr(XrecDict.Data.AsArray()(IndexVar).Value) & "> : ") With {
                        .AllowArbitraryInput = False,
                        .AllowNone = False
                    }
                    Dim pir As PromptDoubleResult = ed.GetDouble(pio)
                    If pir.Status = PromptStatus.OK Then
                        XrecList.SetValue(New TypedValue(DxfCode.Real, pir.Value), IndexVar)
                    Else
                        Return False
                    End If
            End Select
        Catch ex As Exception
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Tests whether Convert.ToInt32 accepts Value. Strings must be whole-number text ("12" passes,
    ''' "1.5" fails), while a Double is rounded to the nearest even integer, so 1.5 passes and
    ''' GetOptionalValue then stores 2.
    ''' </summary>
    Private Shared Function IsInt32(ByVal Value As Object) As Boolean
        Try
            Dim ParsedValue = CDbl(Convert.ToInt32(Value))
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Private Shared Function IsDouble(ByVal Value As Object) As Boolean
        Try
            Dim ParsedValue = Convert.ToDouble(Value)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
End Class
