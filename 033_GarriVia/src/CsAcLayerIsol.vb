' Isolates a named group of layers in the active AutoCAD drawing, undoes that isolation, and works
' out from data tables which layers belong to a group. GetFilterLayers finds the rows for a group.
' Each row resolves names by plain or wildcard layer name, by alias, or by alias group, and the
' results are merged without duplicates. That list is then passed to LayerFilterOn or
' LayerFilterOff, which switch layers on or off for the whole drawing in model space, or freeze
' and thaw them in the current viewport otherwise. Option Compare Text makes the = and <> string
' tests here case-insensitive, but not String.Contains or ArrayList.Contains.
Option Compare Text

Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput

Imports MelviBex
Imports LorbeNia
Imports TelreNex

''' <summary>
''' Every member is Shared and holds no state of its own. The flag CsAcAppTools.m_LyIsolXrefFlag and
''' the data sets reached through CsAcAppTools and CsAcDatasOleDbServer are read here but set
''' elsewhere.
''' </summary>
Public Class CsAcLayerIsol

#Region "  Methode Shared LayerFilterOn(isoler le Groupe de layer)"
  ''' <summary>
  ''' Makes the layers in Layers visible and hides the others, while keeping CurLayerName visible.
  ''' With an empty list nothing is changed, but the transaction is still committed and the drawing
  ''' regenerated.
  ''' </summary>
  Public Shared Sub LayerFilterOn(ByVal Layers As ArrayList, ByVal CurLayerName As String)

    Dim LayerName As String
    Dim oEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor
    Dim oDb As Database = HostApplicationServices.WorkingDatabase
    Dim oTm As TransactionManager = oDb.TransactionManager
    Dim oTr As Transaction = oTm.StartTransaction
    Dim oLyTb As LayerTable = oTr.GetObject(oDb.LayerTableId, _
                                                    OpenMode.ForRead)
    Dim oLyTbRc As LayerTableRecord
    Dim ObjectId As ObjectId
    Dim Layer, TmeVar As Integer
    Dim BlockId As ObjectId

    Dim ViewportId As ObjectId
    Dim ViewportIds As ObjectIdCollection
    Dim OView As Viewport

    Try
      If Layers.Count > 0 Then
        BlockId = oDb.CurrentSpaceId

        Dim aBtr As BlockTableRecord = _
        oTr.GetObject(BlockId, OpenMode.ForRead, False)

        ' The layer-wide path is taken only when TILEMODE is 1 and the current space is model
        ' space. A layout, or model space entered through a floating viewport, takes the
        ' per-viewport path instead.
        TmeVar = CInt(Application.GetSystemVariable("TILEMODE"))

        If aBtr.Name = "*MODEL_SPACE" And TmeVar = 1 Then
          ' First pass: every layer except the current one is turned off. Records are opened with
          ' openErased True, so erased ones are visited too. When m_LyIsolXrefFlag is True,
          ' xref-dependent layers keep their state.
          For Each ObjectId In oLyTb
            oLyTbRc = oTr.GetObject(ObjectId, OpenMode.ForWrite, True)
            If oLyTbRc.Name = CurLayerName Then
              'On remets en On si OuBlier
              oLyTbRc.IsOff = False
            Else
              If CsAcAppTools.m_LyIsolXrefFlag = True Then
                If oLyTbRc.IsDependent = False Then
                  oLyTbRc.IsOff = True
                End If
              Else
                oLyTbRc.IsOff = True
              End If
            End If
          Next

          ' This second pass must follow the first, because it turns group layers back on and also
          ' unlocks and thaws them. Example: layers A, B and C with current layer A and group [B]
          ' end with A on, B on, unlocked and thawed, and C off.
          For Layer = 0 To Layers.Count - 1
            LayerName = Layers.Item(Layer).ToString
            If LayerName <> CurLayerName Then
              ' Plain names from a group row are never checked against the drawing, so names with
              ' no layer are skipped here.
              If oLyTb.Has(LayerName) Then
                ObjectId = oLyTb.Item(LayerName)
                Dim oLyTbRc1 As LayerTableRecord
                oLyTbRc1 = oTr.GetObject(ObjectId, OpenMode.ForWrite, True)
                oLyTbRc1.IsOff = False
                oLyTbRc1.IsLocked = False
                oLyTbRc1.IsFrozen = False
              End If
            End If
          Next

        Else
          ' Get the ObjectId of the current viewport.
          ViewportId = oEd.CurrentViewportObjectId

          ' If ViewPortId is valid, get the viewport's current view.
          If ViewportId.IsValid Then

            ' Create (or reset) an ObjectIdCollection to hold the
            ' ObjectIds of the layers to disable.
            ViewportIds = New ObjectIdCollection

            ' Get the Viewport
            OView = oTr.GetObject(ViewportId, OpenMode.ForWrite, False)


            ' Thaw all layers in the viewport first.
            OView.ThawAllLayersInViewport()
            ' Per-viewport path: after every layer is thawed in this viewport, the layers that are
            ' neither in the group nor current are collected and then frozen in this viewport
            ' only.
            Dim oLyTbw As LayerTable = oTr.GetObject(oDb.LayerTableId, OpenMode.ForWrite, True)
            oLyTbw.GetEnumerator()

            'Lecture et modifi des Caclques
            For Each ObjectId In oLyTbw
              Dim oLyTbRc1 As LayerTableRecord
              oLyTbRc1 = oTr.GetObject(ObjectId, OpenMode.ForWrite, True)
              ' Every visited layer is unlocked, whether it will be frozen in the viewport or
              ' shown.
              oLyTbRc1.IsLocked = False
              ' The empty Then branch leaves xref-dependent layers fully untouched when the flag
              ' is set. They are neither frozen in the viewport nor turned on.
              If CsAcAppTools.m_LyIsolXrefFlag = True And oLyTbRc1.IsDependent Then
              Else
                ' ArrayList.Contains compares strings ordinally and case-sensitively, unlike the
                ' <> test, which follows Option Compare Text. Example: a group entry "murs" does
                ' not match a layer named "MURS", so that layer is frozen in the viewport.
                If Layers.Contains(oLyTbRc1.Name) = False And oLyTbRc1.Name <> CurLayerName Then
                  ' String.Contains is case-sensitive. Any name holding uppercase "XREF" is left
                  ' out of the freeze set, even when the xref flag is off.
                  If oLyTbRc1.Name.Contains("XREF") = False Then
                    ' AjouteEcrit du layer dans l' ArrayList
                    ViewportIds.Add(ObjectId)
                  End If
                Else
                  ' Group and current layers are also turned on and thawed for the whole drawing,
                  ' because a layer frozen or off at the drawing level would stay hidden despite
                  ' being thawed in the viewport.
                  If oLyTbRc1.IsOff = True Or oLyTbRc1.IsFrozen = True Then
                    oLyTbRc1.IsOff = False
                    oLyTbRc1.IsFrozen = False
                  End If
                End If
              End If
            Next


            ' Freeze the layers in the current viewport.
            If ViewportIds.Count > 0 Then
              ' FreezeLayersInViewport takes an enumerator of ObjectIds. It is called only when
              ' there is at least one layer to freeze.
              OView.FreezeLayersInViewport(ViewportIds.GetEnumerator)
            End If
          End If

        End If
      End If
      ' Commit runs on every path without an exception, even when nothing was changed. Regen then
      ' redraws so the new layer states show.
      oTr.Commit()
      oEd.Regen()
    Catch ex As Autodesk.AutoCAD.Runtime.Exception
      Dim e As Autodesk.AutoCAD.Runtime.Exception = ex
      ' Only AutoCAD runtime exceptions are caught and aborted. Any other exception propagates,
      ' and Finally still disposes the transaction.
      oTr.Abort()
    Finally
      If Not oTr Is Nothing Then
        oTr.Dispose()
      End If
    End Try

  End Sub
#End Region

#Region "  Methode Shared LayerFilterOff (sortir du groupe de layer)"
  ''' <summary>
  ''' Hides the group again. In model space, group layers are turned off. Otherwise all layers are
  ''' thawed in the current viewport and then the group layers are frozen in it. Layers that
  ''' LayerFilterOn turned off outside the group are not turned back on here.
  ''' </summary>
  Public Shared Sub LayerFilterOff(ByVal Layers As ArrayList, ByVal CurLayerName As String)

    Dim LayerName As String
    Dim oEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor
    Dim oDb As Database = HostApplicationServices.WorkingDatabase
    Dim oTm As TransactionManager = oDb.TransactionManager
    Dim oTr As Transaction = oTm.StartTransaction
    Dim oLyTb As LayerTable = oTr.GetObject(oDb.LayerTableId, _
                                                    OpenMode.ForRead)
    Dim oLyTbRc As LayerTableRecord
    Dim ObjectId As ObjectId
    Dim Layer, TmeVar As Integer
    Dim BlockId As ObjectId

    Dim ViewportId As ObjectId
    Dim ViewportIds As ObjectIdCollection
    Dim OView As Viewport

    Try
      If Layers.Count > 0 Then
        BlockId = oDb.CurrentSpaceId

        Dim aBtr As BlockTableRecord = _
        oTr.GetObject(BlockId, OpenMode.ForRead, False)

        TmeVar = CInt(Application.GetSystemVariable("TILEMODE"))

        If aBtr.Name = "*MODEL_SPACE" And TmeVar = 1 Then

          ' When the current layer is in the group, layer "0" is made current before the group is
          ' hidden. This test is case-sensitive because it uses ArrayList.Contains.
          If Layers.Contains(CurLayerName) Then
            CsLayers.SetCurLayerName("0")
          End If

          ' Group layers that exist are only turned off. Their lock and freeze states are left as
          ' they are.
          For Layer = 0 To Layers.Count - 1
            LayerName = Layers.Item(Layer).ToString
            If oLyTb.Has(LayerName) Then
              ObjectId = oLyTb.Item(LayerName)
              Dim oLyTbRc1 As LayerTableRecord
              oLyTbRc1 = oTr.GetObject(ObjectId, OpenMode.ForWrite, True)
              oLyTbRc1.IsOff = True
            End If
          Next

        Else

          ' Get the ObjectId of the current viewport.
          ViewportId = oEd.CurrentViewportObjectId
          ' If ViewPortId is valid, get the viewport's current view.
          If ViewportId.IsValid Then

            ' Create (or reset) an ObjectIdCollection to hold the
            ' ObjectIds of the layers to disable.
            ViewportIds = New ObjectIdCollection

            ' Get the Viewport
            OView = oTr.GetObject(ViewportId, OpenMode.ForWrite, False)

            ' Thaw all layers in the viewport first.
            OView.ThawAllLayersInViewport()
            ' In the viewport, everything outside the group is visible after the thaw, subject to
            ' each layer's drawing-level on and frozen state, and only group layers are frozen.
            Dim oLyTbw As LayerTable = oTr.GetObject(oDb.LayerTableId, OpenMode.ForWrite, True)
            oLyTbw.GetEnumerator()


            'Lecture et modifi des Caclques
            For Each ObjectId In oLyTbw
              Dim oLyTbRc1 As LayerTableRecord
              oLyTbRc1 = oTr.GetObject(ObjectId, OpenMode.ForWrite, True)

              ' Every layer is unlocked, whether it is in the group or not.
              oLyTbRc1.IsLocked = False

              If Layers.Contains(oLyTbRc1.Name) = True Then
                ' AjouteEcrit du layer dans l' ArrayList
                ViewportIds.Add(ObjectId)
              End If
            Next

            ' Freeze the layers in the current viewport.
            If ViewportIds.Count > 0 Then
              OView.FreezeLayersInViewport(ViewportIds.GetEnumerator)
            End If
          End If
        End If
      End If
      oTr.Commit()
      oEd.Regen()
    Catch ex As Autodesk.AutoCAD.Runtime.Exception
      Dim e As Autodesk.AutoCAD.Runtime.Exception = ex
      ' On an error only a message is written. Because the transaction is disposed in Finally
      ' without a Commit, its changes are rolled back.
      oEd.WriteMessage(vbCrLf & "*Error LayerFilterOff*")
    Finally
      If Not oTr Is Nothing Then
        oTr.Dispose()
      End If
    End Try

  End Sub
#End Region

#Region "  Methode Shared GetFilterLayers (Obtient la liste des calques a isoler)"
  ''' <summary>
  ''' Resolves a group name into the list of layer names to isolate. The layer list from
  ''' CsLayers.LstLayers is built once and shared by every resolver call. An empty list is returned
  ''' on any failure.
  ''' </summary>
  Public Shared Function GetFilterLayers(ByVal GroupeName As String) As ArrayList
    Dim oEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor
    Dim OutArrayLayers As New ArrayList
    Dim tmpArray As ArrayList
    Dim Layerscoll As LayerColl = CsLayers.LstLayers(False, False)
    Dim ErreurFlag As Boolean
    Dim row As DsAcLyIsol.LyIsol_LayersNameRow
    Dim Rows As DataRow()

    Try
      ' The table comes from a data set held on CsAcAppTools.ObjAcDatasServer, which must already
      ' be loaded. If the table is Nothing, no prompt is shown and an empty list is returned.
      Dim LyIsolTable As DsAcLyIsol.LyIsol_LayersNameDataTable = CsAcAppTools.ObjAcDatasServer.DataSetLyIsol.LyIsol_LayersName

      If Not LyIsolTable Is Nothing Then
        If LyIsolTable.Rows.Count > 0 Then
          ' Single quotes are doubled so the Select filter stays valid. Example: "l'etage" becomes
          ' GroupeName='l''etage'.
          Rows = LyIsolTable.Select("GroupeName='" & Replace(GroupeName, "'", "''") & "'")
          If Rows.Length > 0 Then
            For Each row In Rows
              ' Rows whose ItemUse is not 0, 1 or 2 add nothing.
              Select Case row.ItemUse
                Case 0 ' LayerName
                  tmpArray = GetLayerNameIsol(row, Layerscoll)
                  Call AddRangeArrLayers(OutArrayLayers, tmpArray)
                Case 1 ' AliasName
                  tmpArray = GetAliasNameIsol(row, Layerscoll)
                  Call AddRangeArrLayers(OutArrayLayers, tmpArray)
                Case 2 ' AliasGroupeName
                  tmpArray = GetAliasGroupeNameIsol(row, Layerscoll)
                  Call AddRangeArrLayers(OutArrayLayers, tmpArray)
              End Select
            Next
          Else
            ErreurFlag = True
          End If
        Else
          ErreurFlag = True
        End If
      End If

      ' The flag is set when the table has no rows or no row matches the group. A Yes answer
      ' queues the SSLAYERISOL command through SendStringToExecute, where the trailing space acts
      ' as Enter. The list returned is empty either way.
      If ErreurFlag Then
        If MessageBox.Show("Le Nom du groupe <" & GroupeName & "> n'existe pas, ou il n'y a pas d'éléments a isoler dans le groupe !." & vbCrLf & _
          "Voulez-vous consultez le fichier avec la commande : SSLAYERISOL", "LayerIsol", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
          Application.DocumentManager.MdiActiveDocument.SendStringToExecute("_SSLAYERISOL ", True, False, False)
        End If
      End If

    Catch ex As Autodesk.AutoCAD.Runtime.Exception
      Dim e As Autodesk.AutoCAD.Runtime.Exception = ex
      oEd.WriteMessage("*Error GetFilterLayers*")
    End Try

    Return OutArrayLayers
  End Function
#End Region

#Region "  Methode AddRangeArrLayers  (Ajoutes des Calques a la liste array des calques  a isoler)"
  ''' <summary>
  ''' Appends items in order and skips any already present, using case-sensitive equality for
  ''' strings. Example: [A, B] plus [B, C] gives [A, B, C].
  ''' </summary>
  Private Shared Sub AddRangeArrLayers(ByRef ArrLayers As ArrayList, ByVal RangeArrList As ArrayList)
    For Each item As Object In RangeArrList
      If Not ArrLayers.Contains(item) Then
        ArrLayers.Add(item)
      End If
    Next
  End Sub
#End Region

#Region "  Methode GetLayerNameIsol  (Obtient la liste <arraylist> des calques a isoler par Nom de calques )"
  ''' <summary>
  ''' Resolves a LayerName row into layer names.
  ''' </summary>
  Private Shared Function GetLayerNameIsol(ByVal iRow As DsAcLyIsol.LyIsol_LayersNameRow, ByVal LyColl As LayerColl) As ArrayList
    Dim TmpArrayList As New ArrayList
    Dim tmp_LayerName As String
    Try
      tmp_LayerName = iRow("LayerName").ToString
      ' "ABC*" matches names that start with ABC, ignoring case. "*ABC" or "*ABC*" matches names
      ' containing ABC, case-sensitively, and "*" alone matches every layer. A star only in the
      ' middle, as in "A*B", matches nothing. A name without a star is added unchecked.
      If tmp_LayerName.Contains("*") Then
        'On a un caractére joker
        If tmp_LayerName.EndsWith("*") And Not tmp_LayerName.StartsWith("*") Then
          'Commence par
          tmp_LayerName = tmp_LayerName.Replace("*", "")
          For Each item As LayerItem In LyColl
            If item.LayerName.StartsWith(tmp_LayerName, StringComparison.OrdinalIgnoreCase) Then
              TmpArrayList.Add(item.LayerName)
            End If
          Next
        End If
        ' The prefix branch has already stripped the stars, so this test fails after it runs and
        ' the two branches never both add names.
        If tmp_LayerName.StartsWith("*") Then
          'Contient Commence par
          tmp_LayerName = tmp_LayerName.Replace("*", "")
          For Each item As LayerItem In LyColl
            If item.LayerName.Contains(tmp_LayerName) Then
              TmpArrayList.Add(item.LayerName)
            End If
          Next
        End If
      Else
        'Ajout simple du Nom de calques
        TmpArrayList.Add(tmp_LayerName)
      End If
    Catch ex As Autodesk.AutoCAD.Runtime.Exception
      Dim e As Autodesk.AutoCAD.Runtime.Exception = ex
      MessageBox.Show("Une Erreur c'est produite lors de l'obtension du Nom d'un Calque !.", "Error GetLayerNameIsol", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
    Return TmpArrayList
  End Function
#End Region

#Region "  Methode GetAliasNameIsol  (Obtient la liste <arraylist> des calques a isoler par Nom d'alias )"
  ''' <summary>
  ''' Looks up alias rows by AliasName, using LIKE when the value contains a star and equality
  ''' otherwise. Each row's LayerName and Categorie go through AddCadnormPrefix, and only the names
  ''' found in LyColl are kept.
  ''' </summary>
  Private Shared Function GetAliasNameIsol(ByVal iRow As DsAcLyIsol.LyIsol_LayersNameRow, ByVal LyColl As LayerColl) As ArrayList
    Dim TmpArrayList As New ArrayList
    Dim tmp_LayerName As String
    Dim tmp_AliasName As String
    Dim tmp_Alias As DsAcCadNorm.CadNorm_AliasDataTable
    Dim Prow As DsAcCadNorm.CadNorm_AliasRow
    Dim rows As DsAcCadNorm.CadNorm_AliasRow()
    Try
      tmp_AliasName = iRow("AliasName").ToString
      tmp_Alias = CsAcDatasOleDbServer.SharedDsAcCadNorm.CadNorm_Alias

      If tmp_AliasName.Contains("*") Then
        If tmp_Alias.Rows.Count > 0 Then
          ' In a DataTable LIKE filter, a star at the start or end of the pattern acts as a
          ' wildcard.
          rows = tmp_Alias.Select("AliasName LIKE '" & Replace(tmp_AliasName, "'", "''") & "'")
          If rows.Length > 0 Then
            For Each Prow In rows
              tmp_LayerName = CsAcCadNormes.AddCadnormPrefix(Prow.LayerName, Prow.Categorie)
              If LyColl.ExistLayerName(tmp_LayerName) Then
                TmpArrayList.Add(tmp_LayerName)
              End If
            Next
          End If
        End If
      Else
        ' This branch does not test Rows.Count first, but an empty table just yields no rows.
        rows = tmp_Alias.Select("AliasName ='" & Replace(tmp_AliasName, "'", "''") & "'")
        For Each Prow In rows
          tmp_LayerName = CsAcCadNormes.AddCadnormPrefix(Prow.LayerName, Prow.Categorie)
          If LyColl.ExistLayerName(tmp_LayerName) Then
            TmpArrayList.Add(tmp_LayerName)
          End If
        Next
      End If
    Catch ex As Autodesk.AutoCAD.Runtime.Exception
      Dim e As Autodesk.AutoCAD.Runtime.Exception = ex
      MessageBox.Show("Une Erreur c'est produite lors de l'obtension de l'Alias !.", "Error GetAliasNameIsol", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
    Return TmpArrayList
  End Function
#End Region

#Region "  Methode GetAliasGroupeNameIsol  (Obtient la liste <arraylist> des calques a isoler par Nom d'alias Groupe )"
  ''' <summary>
  ''' Looks up group-alias rows by GroupeName and maps each AliasName to a layer name through
  ''' GetAliasLayer. Empty results and names missing from LyColl are dropped.
  ''' </summary>
  Private Shared Function GetAliasGroupeNameIsol(ByVal iRow As DsAcLyIsol.LyIsol_LayersNameRow, ByVal LyColl As LayerColl) As ArrayList
    Dim TmpArrayList As New ArrayList
    Dim tmp_LayerName As String
    Dim tmp_GroupeAliasName As String
    Dim tmp_GroupeAlias As DsAcCadNorm.CadNorm_Groupe_AliasDataTable
    Dim Prow As DsAcCadNorm.CadNorm_Groupe_AliasRow
    Dim rows As DsAcCadNorm.CadNorm_Groupe_AliasRow()
    Try
      tmp_GroupeAliasName = iRow("AliasGroupeName").ToString
      tmp_GroupeAlias = CsAcDatasOleDbServer.SharedDsAcCadNorm.CadNorm_Groupe_Alias

      If tmp_GroupeAliasName.Contains("*") Then
        If tmp_GroupeAlias.Rows.Count > 0 Then
          rows = tmp_GroupeAlias.Select("GroupeName LIKE '" & Replace(tmp_GroupeAliasName, "'", "''") & "'")
          If rows.Length > 0 Then
            For Each Prow In rows
              tmp_LayerName = CsAcCadNormes.GetAliasLayer(Prow.AliasName, TypeCadNorm.LayerName)
              If Not tmp_LayerName = String.Empty Then
                If LyColl.ExistLayerName(tmp_LayerName) Then
                  TmpArrayList.Add(tmp_LayerName)
                End If
              End If
            Next
          End If
        End If
      Else
        ' LIKE is used here too, and a pattern with no star behaves as an equality test, so this
        ' branch gives the same rows as an exact lookup.
        rows = tmp_GroupeAlias.Select("GroupeName LIKE '" & Replace(tmp_GroupeAliasName, "'", "''") & "'")
        If rows.Length > 0 Then
          For Each Prow In rows
            ' Obtention du Nom de Calques
            tmp_LayerName = CsAcCadNormes.GetAliasLayer(Prow.AliasName, TypeCadNorm.LayerName)
            If Not tmp_LayerName = String.Empty Then
              If LyColl.ExistLayerName(tmp_LayerName) Then
                TmpArrayList.Add(tmp_LayerName)
              End If
            End If
          Next
        End If
      End If
    Catch ex As Autodesk.AutoCAD.Runtime.Exception
      Dim e As Autodesk.AutoCAD.Runtime.Exception = ex
      Call MessageBox.Show("Une Erreur c'est produite lors de l'obtension du groupe d'Alias !.", "Error GetAliasGroupeNameIsol", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
    Return TmpArrayList
  End Function
#End Region

#Region " Methode Shared GetTblGroupesName (Obtient un tableau de dataBase des noms de groupes pour le LayerIsol)"
  ''' <summary>
  ''' Opens the database connection and, only when it reports a valid database, fills the group-name
  ''' table from the adapter. Otherwise it returns Nothing.
  ''' </summary>
  Public Shared Function GetTblGroupesName() As DsAcLyIsol.LyIsol_GroupeNameDataTable
    Dim cn As CsDatasOleDbConnection = Nothing
    Dim Ds As New DsAcDatas
    Dim adp As New DsAcLyIsolTableAdapters.LyIsol_GroupeNameTableAdapter
    Dim tbl As DsAcLyIsol.LyIsol_GroupeNameDataTable = Nothing
    Dim oEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor
    Dim array As New ArrayList
    Try

      cn = New CsDatasOleDbConnection(True)
      If cn.DataBaseIsValid Then
        tbl = adp.GetData()
      End If

    Catch ex As Autodesk.AutoCAD.Runtime.Exception
      Dim e As Autodesk.AutoCAD.Runtime.Exception = ex
      oEd.WriteMessage("*Error GetGroupesName*")
    Finally
      ' The connection is closed here only if it is still open.
      If cn.DataBaseIsValid Then
        If cn.Connection.State = ConnectionState.Open Then
          cn.Connection.Close()
        End If
      End If
    End Try
    Return tbl
  End Function
#End Region

#Region " Methode Shared GetArrGroupesName (Obtient un tableau des noms de groupes pour le LayerIsol)"
  ''' <summary>
  ''' Flattens the group-name table into a list of names. A Nothing or empty table gives an empty
  ''' list, so callers never receive Nothing.
  ''' </summary>
  Public Shared Function GetArrGroupesName() As ArrayList
    Dim TmpArrayList As New ArrayList
    Dim Row As DsAcLyIsol.LyIsol_GroupeNameRow
    Dim OutTabl As DsAcLyIsol.LyIsol_GroupeNameDataTable

    OutTabl = GetTblGroupesName()
    If Not OutTabl Is Nothing Then
      If OutTabl.Rows.Count > 0 Then
        For Each Row In OutTabl
          TmpArrayList.Add(Row.GroupeName)
        Next
      End If
    End If

    Return TmpArrayList
  End Function
#End Region

End Class
