' Stores and reads pipe information as a fixed-position list in the "SS_SYM_XRECORD" xrecord of a
' block reference. It also offers two commands: one copies this information from a picked object
' and the other pastes it onto another. SetXrdTpeInfos builds a 101-slot list in which each field
' has its own index and unused slots hold "RESERVED"; GetXrdTpeInfos reads the same indices back
' into a TpeInfosItem. The copy command keeps the item in an instance field, so paste only works
' after a successful copy on the same command-class instance. A copy that finds nothing sets the
' field to Nothing, which blocks paste until the next copy.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports LorbeNia
Imports System.Windows.Forms

Public Class CsEuTpeXrecord
    Private TpeInfosItem As TpeInfosItem

    Public Sub New()
    End Sub

    <CommandMethod("SSCOPYTPEINFOS")> _
    Public Sub CmdCopyTpeInfos()
        TpeInfosItem = CopyTpeInfos(True)
    End Sub

    <CommandMethod("SSPASTETPEINFOS")> _
    Public Sub CmdPasteTpeInfos()
        If TpeInfosItem IsNot Nothing Then
            ' The item is not cleared by pasting, so one copy can be pasted onto any number of
            ' objects.
            PasteTpeInfos(TpeInfosItem)
        Else
            MessageBox.Show("Aucune informations à Coller !.", "Coller les Informations d'un Tuyau Pe", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Msg only controls whether the "nothing to copy" box is shown. The result is Nothing when
    ''' no object is picked, or when the object is not a block reference holding a record.
    ''' </summary>
    Public Shared Function CopyTpeInfos(ByVal Msg As Boolean) As TpeInfosItem
        Dim TpeInfosItem As TpeInfosItem = Nothing
        Dim ObjId As ObjectId = CsGetEntity.GetEntity(vbCrLf & "Sélectionnez un Tuyau Pe : ")
        If ObjId <> ObjectId.Null Then
            ' GetXrdTpeInfos always returns a new item, even for an object without a record, so
            ' the next line is what turns those cases into Nothing.
            TpeInfosItem = GetXrdTpeInfos(ObjId)
            If Not ObjId.ObjectClass.IsDerivedFrom(RXObject.GetClass(GetType(BlockReference))) OrElse CsXrecord.GetXrecord("SS_SYM_XRECORD", ObjId).Count = 0 Then TpeInfosItem = Nothing
            If TpeInfosItem Is Nothing Then
                If Msg Then MessageBox.Show("Cet Objet ne contient pas d'informations à Copier !.", "Copie les Informations d'un Tuyau Pe", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        Return TpeInfosItem
    End Function

    ''' <summary>
    ''' Returns the picked id, or ObjectId.Null when nothing was picked, in which case nothing is
    ''' written.
    ''' </summary>
    Public Shared Function PasteTpeInfos(ByVal Item As TpeInfosItem) As ObjectId
        Dim ObjId As ObjectId = CsGetEntity.GetEntity(vbCrLf & "Sélectionnez un Tuyau Pe : ")
        If ObjId <> ObjectId.Null Then
            SetXrdTpeInfos(ObjId, Item)
        End If
        Return ObjId
    End Function

    Public Shared Sub ClearXrdTpeInfos(ByVal ObjectId As ObjectId)
        Call CsXrecord.ClearXrecord("SS_SYM_XRECORD", ObjectId)
    End Sub

    Public Shared Sub SetXrdTpeInfos(ByVal ObjectId As ObjectId, ByVal Item As TpeInfosItem)
        Try
            ' A Nothing item writes nothing and leaves any existing record as it is.
            If Item IsNot Nothing Then
                Dim ListInfos As ArrayList = New ArrayList
                Dim I As Integer
                ' Creates 101 empty slots, indices 0 to 100; the assignments below fill 0 to 99,
                ' so index 100 stays an empty string. These indices are the record format shared
                ' with GetXrdTpeInfos, so a field must keep its index or both methods must change
                ' together.
                For I = 0 To 100
                    ListInfos.Add("")
                Next
                ListInfos(0) = "SELREVEL"
                ' The version is read from the registry at write time; it is not the AppVersion
                ' that was read from the copied record.
                ListInfos(1) = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKEY_LOCAL_MACHINE, "SSAPPLICATION", "AppVersion", "", False)
                ListInfos(2) = Item.AppGroupe
                ListInfos(3) = Item.AppModule
                ListInfos(4) = Item.AppMacro
                ListInfos(5) = "RESERVED"
                ListInfos(6) = "RESERVED"
                ListInfos(7) = "RESERVED"
                ListInfos(8) = "RESERVED"
                ListInfos(9) = "RESERVED"
                ListInfos(10) = Item.HandleEti
                ListInfos(11) = "RESERVED"
                ListInfos(12) = "RESERVED"
                ListInfos(13) = "RESERVED"
                ListInfos(14) = "RESERVED"
                ListInfos(15) = "RESERVED"
                ListInfos(16) = "RESERVED"
                ListInfos(17) = "RESERVED"
                ListInfos(18) = "RESERVED"
                ListInfos(19) = "RESERVED"
                ListInfos(20) = Item.HandleUn1
                ' Enums are stored as integers and points as their ToString text, which the reader
                ' turns back with CsGeometrie.Point3DFromString.
                ListInfos(21) = Convert.ToInt32(Item.TypeSoudure1)
                ListInfos(22) = Item.PtSoudure1.ToString
                ListInfos(23) = "RESERVED"
                ListInfos(24) = "RESERVED"
                ListInfos(25) = "RESERVED"
                ListInfos(26) = "RESERVED"
                ListInfos(27) = "RESERVED"
                ListInfos(28) = "RESERVED"
                ListInfos(29) = "RESERVED"
                ListInfos(30) = Item.HandleUn2
                ListInfos(31) = Convert.ToInt32(Item.TypeSoudure2)
                ListInfos(32) = Item.PtSoudure2.ToString
                ListInfos(33) = "RESERVED"
                ListInfos(34) = "RESERVED"
                ListInfos(35) = "RESERVED"
                ListInfos(36) = "RESERVED"
                ListInfos(37) = "RESERVED"
                ListInfos(38) = "RESERVED"
                ListInfos(39) = "RESERVED"
                ListInfos(40) = Item.ObjectType
                ListInfos(41) = Item.SymboleName
                ListInfos(42) = Item.NbReference
                ListInfos(43) = Item.Tarif
                ' Slot 44 is written empty. The reader joins slots 43 and 44 with a space and
                ' trims, so a tarif of "T1" reads back as "T1".
                ListInfos(44) = String.Empty
                ListInfos(45) = Item.NoArticle
                ListInfos(46) = Item.Désignation
                ListInfos(47) = Item.TexteEti
                ListInfos(48) = String.Empty
                ListInfos(49) = Item.SymbolePath
                ListInfos(50) = "RESERVED"
                ListInfos(51) = "RESERVED"
                ListInfos(52) = "RESERVED"
                ListInfos(53) = "RESERVED"
                ListInfos(54) = "RESERVED"
                ListInfos(55) = "RESERVED"
                ListInfos(56) = "RESERVED"
                ListInfos(57) = "RESERVED"
                ListInfos(58) = "RESERVED"
                ListInfos(59) = "RESERVED"
                ListInfos(60) = Item.NoTroncon
                ListInfos(61) = Item.Longueur
                ListInfos(62) = Item.Qte
                ListInfos(63) = Item.Diamètre
                ListInfos(64) = Item.HandleTpe
                ListInfos(65) = Convert.ToInt32(Item.TypePe)
                ListInfos(66) = "RESERVED"
                ListInfos(67) = "RESERVED"
                ListInfos(68) = "RESERVED"
                ListInfos(69) = "RESERVED"
                ListInfos(70) = "RESERVED"
                ListInfos(71) = "RESERVED"
                ListInfos(72) = "RESERVED"
                ListInfos(73) = "RESERVED"
                ListInfos(74) = "RESERVED"
                ListInfos(75) = "RESERVED"
                ListInfos(76) = "RESERVED"
                ListInfos(77) = "RESERVED"
                ListInfos(78) = "RESERVED"
                ListInfos(79) = "RESERVED"
                ' Slot 80 repeats the diameter and slots 81 to 84 hold zeros; GetXrdTpeInfos reads
                ' none of these slots.
                ListInfos(80) = Item.Diamètre
                ListInfos(81) = 0
                ListInfos(82) = 0
                ListInfos(83) = 0
                ListInfos(84) = 0
                ListInfos(85) = "RESERVED"
                ListInfos(86) = "RESERVED"
                ListInfos(87) = "RESERVED"
                ListInfos(88) = "RESERVED"
                ListInfos(89) = "RESERVED"
                ' The view is stored as an integer and read back through GetTypeView.
                ListInfos(90) = Convert.ToInt32(Item.Vue)
                ListInfos(91) = "RESERVED"
                ListInfos(92) = "RESERVED"
                ListInfos(93) = "RESERVED"
                ListInfos(94) = "RESERVED"
                ListInfos(95) = "RESERVED"
                ListInfos(96) = "RESERVED"
                ListInfos(97) = "RESERVED"
                ListInfos(98) = "RESERVED"
                ListInfos(99) = "RESERVED"
                Call CsXrecord.ClearXrecord("SS_SYM_XRECORD", ObjectId)
                Call CsXrecord.SetXrecord("SS_SYM_XRECORD", ObjectId, ListInfos)
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'inscription des Informations !." & vbCrLf & _
                           ex.Message, "SetXrdInformations", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The transaction only opens the entity to check that it is a block reference; the record
    ''' itself is read through CsXrecord.GetXrecord.
    ''' </summary>
    Public Shared Function GetXrdTpeInfos(ByVal ObjId As ObjectId) As TpeInfosItem
        Dim DB As Database = HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Tr As Transaction = DB.TransactionManager.StartTransaction
        Dim TpeInfosItem As TpeInfosItem = New TpeInfosItem
        Try
            ' An invalid or erased id, a non-block entity or an empty record all give a default
            ' TpeInfosItem rather than Nothing.
            If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
                Dim [Object] As Entity = DirectCast(Tr.GetObject(ObjId, OpenMode.ForRead, False), Entity)
                If TypeOf [Object] Is BlockReference Then
                    Dim Blk As BlockReference = [Object]
                    Dim ListInfos As ArrayList = New ArrayList
                    ListInfos = CsXrecord.GetXrecord("SS_SYM_XRECORD", ObjId)
                    If ListInfos.Count > 0 Then
                        ' SetXrdTpeInfos writes a fixed marker string into slot 0 rather than an
                        ' item field, so AppName receives that marker after a round trip.
                        TpeInfosItem.AppName = ListInfos(0).ToString
                        TpeInfosItem.AppVersion = ListInfos(1).ToString
                        TpeInfosItem.AppGroupe = ListInfos(2).ToString
                        TpeInfosItem.AppModule = ListInfos(3).ToString
                        TpeInfosItem.AppMacro = ListInfos(4).ToString
                        TpeInfosItem.HandleEti = MelviBex.CsStringConverter.ConvertToLong(ListInfos(10).ToString, 0, 0)
                        TpeInfosItem.HandleUn1 = MelviBex.CsStringConverter.ConvertToLong(ListInfos(20).ToString, 0, 0)
                        ' Enum slots are assigned straight from the stored object and rely on
                        ' implicit conversion. Handle and numeric slots instead go through
                        ' CsStringConverter with 0 passed as both extra arguments.
                        TpeInfosItem.TypeSoudure1 = ListInfos(21)
                        TpeInfosItem.PtSoudure1 = CsGeometrie.Point3DFromString(ListInfos(22).ToString)
                        TpeInfosItem.HandleUn2 = MelviBex.CsStringConverter.ConvertToLong(ListInfos(30).ToString, 0, 0)
                        TpeInfosItem.TypeSoudure2 = ListInfos(31)
                        TpeInfosItem.PtSoudure2 = CsGeometrie.Point3DFromString(ListInfos(32).ToString)
                        TpeInfosItem.ObjectType = ListInfos(40).ToString
                        TpeInfosItem.SymboleName = ListInfos(41).ToString
                        TpeInfosItem.NbReference = ListInfos(42)
                        TpeInfosItem.Tarif = ConvertToNewTarif(ListInfos(43).ToString, ListInfos(44).ToString)
                        TpeInfosItem.NoArticle = ListInfos(45).ToString
                        TpeInfosItem.Désignation = ListInfos(46).ToString
                        TpeInfosItem.TexteEti = ListInfos(47).ToString
                        TpeInfosItem.Vue = GetTypeView(ListInfos(90))
                        TpeInfosItem.SymbolePath = ListInfos(49).ToString
                        TpeInfosItem.NoTroncon = MelviBex.CsStringConverter.ConvertToInteger(ListInfos(60).ToString, 0, 0)
                        TpeInfosItem.Longueur = MelviBex.CsStringConverter.ConvertToDouble(ListInfos(61).ToString, 0, 0)
                        ' Qte is the only field converted with 1 instead of 0 in both extra
                        ' arguments.
                        TpeInfosItem.Qte = MelviBex.CsStringConverter.ConvertToDouble(ListInfos(62).ToString, 1, 1)
                        TpeInfosItem.Diamètre = MelviBex.CsStringConverter.ConvertToDouble(ListInfos(63).ToString, 0, 0)
                        TpeInfosItem.HandleTpe = MelviBex.CsStringConverter.ConvertToLong(ListInfos(64).ToString, 0, 0)
                        TpeInfosItem.TypePe = ListInfos(65)
                    End If
                End If
            End If
            ' Committed even though nothing is modified, so the transaction ends normally before
            ' disposal.
            Tr.Commit()
        Catch ex As Exception
            MessageBox.Show("Erreur lors de la collecte des Informations !." & vbCrLf & _
                            ex.Message, "GetXrdInformations", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' After an error, the returned item keeps the fields that were set before the failure
            ' and defaults for the rest.
            Tr.Abort()
        Finally
            If Tr IsNot Nothing Then
                Tr.Dispose()
            End If
        End Try
        Return TpeInfosItem
    End Function

    ''' <summary>
    ''' Maps a view to its French label; values outside the four named members give "Indéterminée".
    ''' </summary>
    Private Shared Function GetStringTypeView(ByVal Vue As MelviBex.TypeView) As String
        Dim Result As String
        Select Case CType(Vue, MelviBex.TypeView)
            Case MelviBex.TypeView.Avant
                Result = "Avant"
            Case MelviBex.TypeView.Cote
                Result = "Côté"
            Case MelviBex.TypeView.Dessus
                Result = "Dessus"
            Case MelviBex.TypeView.None
                Result = "Tous"
            Case Else
                Result = "Indéterminée"
        End Select
        Return Result
    End Function

    ''' <summary>
    ''' Turns a stored view value back into a TypeView. For example, 2 or "2" gives the member with
    ''' value 2, while 7 or non-numeric text gives None. A number too large for Int16 makes
    ''' Convert.ToInt16 throw, and the Catch then also returns None.
    ''' </summary>
    Private Shared Function GetTypeView(ByVal Value As Object) As MelviBex.TypeView
        Dim INumVue As Integer
        Try
            If IsNumeric(Value) Then
                INumVue = Convert.ToInt16(Value)
                If INumVue > 3 Then
                    Return MelviBex.TypeView.None
                Else
                    Return CType(INumVue, MelviBex.TypeView)
                End If
            Else
                Return MelviBex.TypeView.None
            End If
        Catch ex As Exception
            Return MelviBex.TypeView.None
        End Try
    End Function

    ''' <summary>
    ''' Joins the tarif and material slots. For example, "T1" and "M" give "T1 M", while "T1" and ""
    ''' give "T1 ", which is trimmed to "T1".
    ''' </summary>
    Private Shared Function ConvertToNewTarif(ByVal Tarif As String, ByVal Matériel As String) As String
        Return (Tarif + " " + Matériel).Trim
    End Function

End Class
