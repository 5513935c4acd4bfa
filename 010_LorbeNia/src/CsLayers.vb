' Reads and edits the layer table of the AutoCAD working database, and moves entities and block
' contents from one layer to another, with each public call opening and closing its own
' transaction. Listing calls turn each layer record into a LayerItem, fill a shared cache of 256
' colour bitmaps on first use, and sort the result. Write calls look a layer up by name, then
' create, recolour, rename, show or hide, freeze, lock or erase it, and commit. RenameLayers
' chains several of these calls: it makes layer 0 current, renames each matching layer, reapplies
' its properties, then rewrites the layers of model-space entities and block contents while
' raising StatusBar progress events. With Option Compare Text, the VB = and <> operators on names
' ignore case, while the StartsWith and IndexOf calls keep their own .NET comparison rules.
Option Compare Text

Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Colors
Imports System.Drawing
Imports System.Windows.Forms
Imports Infragistics.Win
Imports MelviBex
Imports TelreNex


''' <summary>
''' Every member is Shared, so each call works on whatever database is the working database at the
''' time of the call. Nothing ties one call to a drawing used by an earlier call, apart from the
''' bitmap cache.
''' </summary>
Public Class CsLayers

    ''' <summary>
    ''' Cache of colour bitmaps, filled by SetCollBitmap the first time LstLayers runs and reused
    ''' after that. LstLayers looks a layer's bitmap up in it with the layer's ACI colour index, and
    ''' its error path reads entry 1.
    ''' </summary>
    Private Shared BitmapColl As MelviBex.BitmapColl

    ''' <summary>
    ''' Progress event raised with a Nothing sender by RenameLayers, SetAllEntLayerName and
    ''' SetRefBlockLayerName. The first raise passes the arguments as constructed; each later raise
    ''' sets Start to False and adds one to Value, so a listener can size its bar on the first event
    ''' and advance it on the rest.
    ''' </summary>
    Public Shared Event StatusBar(ByVal sender As Object, ByVal e As LayerStatusBarEventArgs)


    ''' <summary>
    ''' Builds the bitmap list by adding entries in colour-index order from 0 to 255. The position
    ''' of each bitmap therefore follows its ACI index, which is what the BitmapColl(.ColorIndex)
    ''' lookup in LstLayers depends on.
    ''' </summary>
    Public Shared Function SetCollBitmap() As MelviBex.BitmapColl
        ' Fonction qui créer une collection de bitmap pour les index de couleur
        Dim Idx As Integer
        Dim ListBitmap As New MelviBex.BitmapColl
        ' Création des bitmaps 
        For Idx = 0 To 255
            ' One bitmap per index, taken from CsAcColor.GetColorBitmap, so the list always holds
            ' 256 entries.
            ListBitmap.add(CsAcColor.GetColorBitmap(Idx))
        Next
        Return ListBitmap
    End Function


    '****************************************************************************************************
    '* Procédure de mise à jour des calques
    '****************************************************************************************************

    Public Shared Function SetLayers(ByVal lColl As LayerColl, ByVal MajColor As Boolean) As Boolean
        ' Walks the collection inside one outer transaction. A layer that exists has only its ACI
        ' colour set, and only when MajColor is True. A missing layer is handed to CreateLayer,
        ' which opens a transaction nested inside this one. The result is True after commit and
        ' False after an AutoCAD exception, and the editor regenerates in both cases. An active
        ' document is required because its editor writes messages and runs the regeneration.
        Dim Doc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Doc.Editor
        Dim TrLayerId As ObjectId
        Dim TrLayerTable As LayerTable
        ' The transaction starts outside Try so that the Finally block can always dispose it.
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Try
            If Not lColl Is Nothing Then
                If lColl.Count > 0 Then
                    ' This instance is replaced on the first iteration of the For Each loop; only
                    ' the loop variable matters.
                    Dim lItem As New LayerItem
                    ' Mise a jour des calques
                    For Each lItem In lColl
                        ' Selection du calque existant
                        TrLayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForWrite)
                        ' The table is read again on every pass, so a name created earlier in the
                        ' loop by CreateLayer's nested transaction is found. For example, if "A"
                        ' is missing and appears twice, the first pass creates it and the second
                        ' pass only recolours it when MajColor is True. A missing name is passed
                        ' to CreateLayer with SetLayerActif False and MajColor as its MajLayer
                        ' flag. For a brand-new layer that flag changes nothing, so all of the
                        ' item's properties are applied.
                        If TrLayerTable.Has(lItem.LayerName) Then
                            If MajColor Then
                                TrLayerId = TrLayerTable(lItem.LayerName)
                                ' The third argument True opens the record even if it is flagged
                                ' erased.
                                With CType(Tr.GetObject(TrLayerId, OpenMode.ForWrite, True), LayerTableRecord)
                                    ' The colour index is applied as given, with no range check,
                                    ' whereas the SetLayerColor overloads skip indices outside 1
                                    ' to 255.
                                    .Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(ColorMethod.ByAci, lItem.ColorIndex)
                                End With
                            End If
                        Else
                            ' Creation du calque
                            CreateLayer(lItem, False, MajColor)
                        End If
                    Next
                End If
            End If
            ' Validation de la transaction
            Tr.Commit()
            ' True here means the whole loop committed, not that any layer actually changed.
            Return True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Annulation de la transaction
            Tr.Abort()
            ' Only AutoCAD runtime exceptions reach this message; the abort rolls back every
            ' recolouring made in this call.
            Ed.WriteMessage(vbCrLf + "SetLayers *Error*")
            Return False
        Finally
            ' Libération de la mémoire allouer à la transaction
            If Not Tr Is Nothing Then
                ' Regen runs after disposal, so the view shows the committed colours; it also runs
                ' after a failed call.
                Tr.Dispose()
            End If
            ' Relance du rafraichissement de la vue
            Ed.Regen()
        End Try
    End Function
    ''' <summary>
    ''' Single-item version of the collection overload. It follows the same rules: recolour an
    ''' existing layer only when MajColor is True, otherwise create the layer through CreateLayer.
    ''' It also returns True or False and regenerates in the same way. A Nothing item commits an
    ''' empty transaction and returns True.
    ''' </summary>
    Public Shared Function SetLayers(ByVal lItem As LayerItem, ByVal MajColor As Boolean) As Boolean
        Dim Doc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Doc.Editor
        Dim TrLayerId As ObjectId
        Dim TrLayerTable As LayerTable
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Try
            If Not lItem Is Nothing Then
                ' Mise a jour du calque
                ' Selection du calque existant
                TrLayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForWrite)
                ' An existing name goes down the recolour path; a missing one goes to CreateLayer,
                ' which takes all of its properties from the item.
                If TrLayerTable.Has(lItem.LayerName) Then
                    If MajColor Then
                        TrLayerId = TrLayerTable(lItem.LayerName)
                        With TrLayerTable
                            ' This IsErased test and the Erase(False) call act on the layer table
                            ' object held in TrLayerTable, before the layer record is opened.
                            If .IsErased Then
                                .Erase(False)
                            End If
                        End With
                        ' Here the record is opened without the open-erased flag that the
                        ' collection overload passes.
                        With CType(Tr.GetObject(TrLayerId, OpenMode.ForWrite), LayerTableRecord)
                            .Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(ColorMethod.ByAci, lItem.ColorIndex)
                        End With
                    End If
                Else
                    ' Creation du calque
                    CreateLayer(lItem, False, MajColor)
                End If
            End If

            ' Validation de la transaction
            Tr.Commit()

            ' Reached only after Commit, so True means the transaction was committed.
            Return True

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Annulation de la transaction
            Tr.Abort()
            Ed.WriteMessage(vbCrLf + "SetLayers *Error*")
            Return False
        Finally
            ' Libération de la mémoire allouer à la transaction
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
            ' Relance du rafraichissement de la vue
            Ed.Regen()
        End Try
    End Function



    '****************************************************************************************************
    '* Procédure de mise à jour de la couleur du calque
    '****************************************************************************************************

    Public Shared Sub SetLayerColor(ByVal LayerName As String, ByVal ColorIndex As Short)
        ' The name is trimmed before both the emptiness test and the lookup, so " WALL " and
        ' "WALL" reach the same layer.
        LayerName = LayerName.Trim
        ' Because of Option Compare Text, a name that trims to nothing compares equal to "" and
        ' the method returns before any database work.
        If LayerName = "" Then Exit Sub
        ' Only indices from 1 to 255 get through. 0 and 256, the ACI ByBlock and ByLayer values,
        ' return before a transaction opens; for example, ColorIndex 256 leaves the layer
        ' unchanged.
        If ColorIndex <= 0 Or ColorIndex >= 256 Then Exit Sub
        ' Mise a jour de la couleur du calque
        Dim Doc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Doc.Editor
        Dim TrLayerId As ObjectId
        Dim TrLayerTable As LayerTable
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        ' The layer table is opened for write before the Try block and reused for the lookup
        ' below.
        TrLayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForWrite)
        Try
            ' Selection du calque existant
            If TrLayerTable.Has(LayerName) Then
                TrLayerId = TrLayerTable(LayerName)
                ' Only a valid id that is not erased is recoloured; an erased layer is left as it
                ' is, not restored.
                If TrLayerId.IsValid And Not TrLayerId.IsErased Then
                    With CType(Tr.GetObject(TrLayerId, OpenMode.ForWrite), LayerTableRecord)
                        .Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(ColorMethod.ByAci, ColorIndex)
                    End With
                End If
            End If
            ' Validation de la transaction
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Annulation de la transaction
            Tr.Abort()
            ' Unlike SetLayers, this method does not regenerate, so the caller decides when the
            ' screen refreshes.
            Ed.WriteMessage(vbCrLf + "SetLayerColor *Error*")
        Finally
            ' Libération de la mémoire allouer à la transaction
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Recolours many layers in one transaction, applying the same per-item rules as the single
    ''' overload: trimmed, non-empty name, index from 1 to 255, existing and not erased. Entries
    ''' that fail a rule are skipped one by one with Continue For instead of stopping the loop. For
    ''' example, ("A",3), ("",5) and ("B",0) recolour only A. A Nothing or empty collection never
    ''' opens a transaction.
    ''' </summary>
    Public Shared Sub SetLayerColor(ByVal lColl As LayerColl)
        If Not lColl Is Nothing Then
            If lColl.Count > 0 Then
                Dim LayerName As String
                Dim ColorIndex As Short
                ' Mise a jour de la couleur du calque
                Dim Doc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
                Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
                Dim Ed As Editor = Doc.Editor
                Dim TrLayerTable As LayerTable
                Dim TrLayerId As ObjectId
                Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
                ' Opened once, before the loop, and shared by every item in the collection.
                TrLayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForWrite)
                Try
                    ' Selection du calque existant
                    For Each lItem As LayerItem In lColl
                        LayerName = lItem.LayerName.Trim
                        ColorIndex = lItem.ColorIndex
                        ' Skips an item whose name is empty after trimming and moves on to the
                        ' next one.
                        If LayerName = "" Then Continue For
                        ' Skips an index of 0 or of 256 and above, matching the single-name
                        ' overload.
                        If ColorIndex <= 0 Or ColorIndex >= 256 Then Continue For
                        If TrLayerTable.Has(LayerName) Then
                            TrLayerId = TrLayerTable(LayerName)
                            ' Erased or invalid ids are skipped rather than restored.
                            If TrLayerId.IsValid And Not TrLayerId.IsErased Then
                                With CType(Tr.GetObject(TrLayerId, OpenMode.ForWrite), LayerTableRecord)
                                    .Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(ColorMethod.ByAci, ColorIndex)
                                End With
                            End If
                        End If
                    Next
                    ' Validation de la transaction
                    Tr.Commit()
                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    ' Annulation de la transaction
                    Tr.Abort()
                    ' One failure aborts the whole batch, so no item from this call keeps its new
                    ' colour.
                    Ed.WriteMessage(vbCrLf + "SetLayerColor *Error*")
                Finally
                    ' Libération de la mémoire allouer à la transaction
                    If Not Tr Is Nothing Then
                        Tr.Dispose()
                    End If
                End Try
            End If
        End If
    End Sub

    '*******************************************************************
    ' Mise a jour du calque d'un nom de calque,
    ' sinon creation si aucun calque ne corresppond
    Public Shared Function SetLayerRef(ByVal lItem As MelviBex.LayerItem, ByVal StrLayerName As String) As Boolean
        ' recherche du calque pour le renommer
        Dim Doc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        ' When a layer named StrLayerName exists, this method toggles its frozen state, after
        ' making layer 0 current if that layer is the current one. When the name is missing, it
        ' creates the layer from lItem, or from a default item, and makes the new layer current.
        Dim ED As Editor = Doc.Editor
        Try
            ' The False argument means the lookup never changes the current layer; it only returns
            ' the id, or Null when the name is absent.
            Dim LyId As ObjectId = ExistLayer(StrLayerName, False)
            ' Null or invalid ids send control to the creation branch below.
            If Not LyId.IsNull And LyId.IsValid Then
                ' Mise a jour du calque
                Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
                Dim TrLayerTable As LayerTable
                Dim TrLayerTableRef As LayerTableRecord
                Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
                Try
                    ' The current layer cannot be frozen, so layer 0 becomes current first.
                    ' GetCurLayerName opens its own transaction, nested in Tr, to read the current
                    ' name, and the = test ignores case.
                    If GetCurLayerName() = StrLayerName Then
                        TrLayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForRead)
                        ' Layer "0" is present in every drawing, so this lookup needs no Has test.
                        acDb.Clayer = TrLayerTable("0")
                    End If
                    ' The record is opened for write so that both its name and its frozen flag can
                    ' change.
                    TrLayerTableRef = Tr.GetObject(LyId, OpenMode.ForWrite)
                    ' The name written back is the same name that was looked up, so this line
                    ' keeps the name as it is.
                    TrLayerTableRef.Name = StrLayerName
                    ' A toggle, not a fixed setting: two calls in a row bring the layer back to
                    ' its first frozen state.
                    TrLayerTableRef.IsFrozen = Not TrLayerTableRef.IsFrozen
                    Tr.Commit()
                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    Tr.Abort()
                    ED.WriteMessage(vbCrLf + "SetLayerRef *Error*")
                Finally
                    If Not Tr Is Nothing Then
                        Tr.Dispose()
                    End If
                    ' SendStringToExecute queues REGEN for after the current command rather than
                    ' running it now. The False arguments mean the document is not activated and
                    ' the command is not echoed. It is queued on both success and failure.
                    Doc.SendStringToExecute("_REGEN" + vbCr, False, True, False)
                End Try
                ' True is returned even when the inner Catch aborted the toggle, because that
                ' Catch swallows the exception.
                Return True
            Else
                ' The caller's item is used as given when one is supplied.
                Dim LItemNew As MelviBex.LayerItem = lItem
                If LItemNew Is Nothing Then
                    ' Default layer: thawed, on, unlocked, ACI 7 and Continuous linetype. The True
                    ' passed to CreateLayer below makes it current.
                    LItemNew = New LayerItem With {.LayerName = StrLayerName, .Freeze = False, .LayerOn = True, .Lock = False, .ColorIndex = 7, .LineType = "Continuous", .ColorBitmap = Nothing}
                End If
                ' Creation du calque
                CreateLayer(LItemNew, True, False)
            End If
            Return True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only an AutoCAD exception thrown outside the inner Try, for example during creation,
            ' yields False.
            Return False
        End Try
    End Function


    '
    ' Procédure de list de calque s'étant par en fonction d'une liste
    Public Shared Function LstLayersFiltered(ByVal ListOfStartFilter As List(Of String), ByVal Desc As Boolean, ByVal XrefLayers As Boolean) As LayerColl
        ' A Nothing or empty filter returns the full list object unchanged. Otherwise prefixes are
        ' the outer loop and layers the inner one, so results are grouped by prefix in the
        ' filter's order, each group keeping the sorted order of the full list. A layer that
        ' matches two prefixes is added once per prefix. For example, filters {"A","AB"} over
        ' "AB1" and "B1" give "AB1","AB1".
        Dim lColl As LayerColl = LstLayers(Desc, XrefLayers)
        ' This new collection is kept only when real filtering happens; the first two branches
        ' replace it with the full list.
        Dim lCollNew As New LayerColl
        If ListOfStartFilter Is Nothing Then
            lCollNew = lColl
        ElseIf ListOfStartFilter.Count = 0 Then
            lCollNew = lColl
        Else
            For Each lstStr As String In ListOfStartFilter
                For Each lItem As LayerItem In lColl
                    ' StartsWith is a .NET call and is not affected by Option Compare Text, so
                    ' prefix matching follows its own case and culture rules.
                    If lItem.LayerName.StartsWith(lstStr) Then
                        lCollNew.add(lItem)
                    End If
                Next
            Next
        End If
        ' The returned collection holds the same LayerItem objects as the full list, not copies.
        Return lCollNew
    End Function

    '
    ' Procedure de creation d'une collection de calque et avec un alias dans la description.
    '
    Public Shared Function LstLayers(ByVal Desc As Boolean, ByVal XrefLayers As Boolean) As LayerColl
        ' Shorthand for the full overload with alias filtering off.
        Return LstLayers(Desc, XrefLayers, False)
    End Function
    ''' <summary>
    ''' Lists the layers of the working database as LayerItem objects, each with its flags, colour,
    ''' linetype, lineweight, description, handle and cached colour bitmap. XrefLayers chooses
    ''' between local and xref-dependent layers. HasAliasInDescription keeps only layers whose
    ''' description carries an alias tag. The list is sorted by LayersSort built with Desc. On an
    ''' AutoCAD exception it returns what was collected so far plus a layer "0" entry.
    ''' </summary>
    Public Shared Function LstLayers(ByVal Desc As Boolean, ByVal XrefLayers As Boolean, ByVal HasAliasInDescription As Boolean) As LayerColl
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Doc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Dim lColl As New LayerColl
        Try
            ' Creation des bitmaps dans la liste des Bitmaps
            If BitmapColl Is Nothing Then BitmapColl = SetCollBitmap()

            ' Ouverture de la table
            Dim Layers As LayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForRead)
            If Not Layers Is Nothing Then
                ' Iterating a LayerTable yields the ObjectId of each record, including
                ' xref-dependent ones; the test below separates them.
                For Each ob As ObjectId In Layers
                    Dim Layer As LayerTableRecord = Tr.GetObject(ob, OpenMode.ForRead)
                    If Not Layer Is Nothing Then
                        ' The Xor is False exactly when IsDependent equals XrefLayers. With
                        ' XrefLayers False only local layers pass; with True only xref-dependent
                        ' layers pass. A drawing's own layers and those of its attached references
                        ' are therefore never listed together.
                        If (Layer.IsDependent Xor XrefLayers) = False Then
                            Dim LayerItm As New MelviBex.LayerItem
                            With LayerItm
                                .LayerName = Layer.Name
                                ' The alias is the text between "[ALIAS!" and the next "]" in the
                                ' description, and is empty when there is no tag.
                                .AliasName = ExtractAliasName(Layer.Description)
                                .Freeze = Layer.IsFrozen
                                .LayerOn = Not Layer.IsOff
                                .Lock = Layer.IsLocked
                                ' The layer's ACI index, which also selects its bitmap from the
                                ' cache two steps below.
                                .ColorIndex = Layer.Color.ColorIndex
                                ' Resolves the linetype id to a name through CsLineType, so the
                                ' item carries a name rather than an id.
                                .LineType = CsLineType.GetLineTypeName(Layer.LinetypeObjectId)
                                .LineWeight = Layer.LineWeight
                                .ColorBitmap = BitmapColl(.ColorIndex)
                                .Description = Layer.Description
                                ' The handle is stored as its numeric value, not as the ObjectId,
                                ' so it stays meaningful outside this transaction.
                                .Handle = ob.Handle.Value
                            End With
                            ' With alias filtering on, a layer whose description has no tag, or an
                            ' empty "[ALIAS!]" tag, is left out of the list.
                            If HasAliasInDescription Then
                                If LayerItm.AliasName <> String.Empty Then
                                    lColl.add(LayerItm)
                                End If
                            Else
                                lColl.add(LayerItm)
                            End If
                        End If
                    End If
                Next
            End If
            ' Trie de la liste
            Dim ColSrt As New LayersSort(Desc)
            ' The order comes entirely from the LayersSort comparer, which is built with the Desc
            ' flag.
            lColl.Sort(ColSrt)
            ' The transaction only read data; it is committed rather than aborted all the same.
            Tr.Commit()
            ' Retour de la liste
            Return lColl
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' On failure the caller still gets a usable list: whatever was gathered before the
            ' exception, plus an entry named "0" with ACI 1 and the cached bitmap for index 1.
            Dim LayItem As New LayerItem
            LayItem.LayerName = "0"
            LayItem.ColorIndex = 1
            LayItem.ColorBitmap = BitmapColl(1)
            lColl.add(LayItem)
            Tr.Abort()
            ' Retour de la liste
            Return lColl
        Finally
            ' Libération des variables allouées en mémoire
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Builds an Infragistics ValueList of local layers, ordered with Desc False, for a combo or
    ''' grid editor. Each item's data value and display text are both the layer name.
    ''' </summary>
    Public Shared Function LstLayers() As ValueList
        ' Liste de retour
        Dim ListReturn As New ValueList
        Dim ListLayers As LayerColl
        ' Création de la collection de calques LayerColl
        ListLayers = LstLayers(False, False)
        Try
            If Not ListLayers Is Nothing Then
                Dim ItmValue As ValueListItem
                For Each Layitm As LayerItem In ListLayers
                    ' ValueListItems.Add takes the data value first and the display text second;
                    ' both are the layer name here.
                    ItmValue = ListReturn.ValueListItems.Add(Layitm.LayerName, Layitm.LayerName)
                    ' A new bitmap is requested from CsAcColor for each item instead of using the
                    ' shared BitmapColl cache.
                    ItmValue.Appearance.Image = CsAcColor.GetColorBitmap(Layitm.ColorIndex)
                Next
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Shows a modal message box instead of writing to the command line; the ValueList
            ' built up to this point is still returned.
            MessageBox.Show("Une Erreur c'est produite lors de l'obtension de la liste des Calques !.", "Error LstLayers", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return ListReturn
    End Function
    ' Création d'une liste de nom de calque sous forme de tableau ArrayList
    Public Shared Function LstArrLayer(ByVal Desc As Boolean, ByVal XrefLayers As Boolean) As ArrayList
        ' Returns the names only, in the same order and with the same Xref filtering as LstLayers.
        Dim ListLayer As LayerColl = LstLayers(Desc, XrefLayers)
        ' ecriture des calques dans la comboList
        Dim ListReturn As New ArrayList
        For Each Layitm As LayerItem In ListLayer
            ListReturn.Add(Layitm.LayerName)
        Next
        Return ListReturn
    End Function
    'Extraction du nom de l'alias d'un calque dans sa description.
    Public Shared Function ExtractAliasName(ByVal LayerDescription As String) As String
        ' Reads the alias out of a "[ALIAS!…]" tag anywhere in the description. The tag prefix is
        ' seven characters long, which is where the 7 in the Substring calls comes from. The
        ' result is String.Empty when there is no tag or no closing bracket.
        Dim Alias_ = String.Empty
        Try
            ' Under VB string comparison, a Nothing description equals String.Empty, so Nothing
            ' also returns an empty alias.
            If LayerDescription <> String.Empty Then
                ' Tag at the start: "[ALIAS!W]" gives the first "]" at index 8, so Substring(7, 1)
                ' = "W". An empty tag "[ALIAS!]" gives index 7 and an empty alias.
                If LayerDescription.StartsWith("[ALIAS!") Then
                    Dim LastIndex As Integer = LayerDescription.IndexOf("]")
                    ' With no "]" anywhere, the alias stays empty.
                    If LastIndex <> -1 Then
                        Alias_ = LayerDescription.Substring(7, LastIndex - 7)
                    End If
                Else
                    ' When the tag is not at the start, the alias ends at the first "]" after the
                    ' tag. Example: "Walls [ALIAS!W]" gives FirstIndex 6 and LastIndex 14, then
                    ' Substring(13, 1) = "W".
                    Dim FirstIndex As Integer = LayerDescription.IndexOf("[ALIAS!")
                    ' When the tag is absent, FirstIndex is -1 and this search starts at index 0;
                    ' the test below discards that case.
                    Dim LastIndex As Integer = LayerDescription.IndexOf("]", FirstIndex + 1)
                    ' Both indices must be found; VB's And evaluates both sides, which is harmless
                    ' here because both are plain integers.
                    If FirstIndex <> -1 And LastIndex <> -1 Then

                        Alias_ = LayerDescription.Substring(FirstIndex + 7, LastIndex - (FirstIndex + 7))
                    End If
                End If
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
        End Try
        ' Also returned when an AutoCAD exception is swallowed above.
        Return Alias_
    End Function
    ' Création d'un calque
    Public Shared Function CreateLayer(ByVal lItem As LayerItem, ByVal SetLayerActif As Boolean, ByVal MajLayer As Boolean) As ObjectId
        ' Objet de retour
        Dim LyId As ObjectId = ObjectId.Null
        ' Open the Layer table for read
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        ' Creates the item's layer when the name is missing. When the name exists and MajLayer is
        ' True, it refreshes that layer's properties. It then makes the layer current if
        ' SetLayerActif is True, and afterwards writes "[ALIAS!alias]" into the description. The
        ' result is the layer id; it is ObjectId.Null when the name is Nothing or empty, and after
        ' an AutoCAD exception, because the function's default ObjectId result is Null.
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        ' Opened for write, so that a new record can be added to the table.
        Dim LayerTable As LayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForWrite)
        Try
            ' Using disposes the transaction when the block ends; the commit below must run inside
            ' the block for the changes to stay.
            Using Tr
                ' check if layer exists
                If LayerTable.Has(lItem.LayerName) Then
                    ' The indexer gives the id for a name that Has has just confirmed.
                    LyId = LayerTable(lItem.LayerName)
                    ' Entered only if the indexer gave a null id for a name that exists. The
                    ' record is then reopened with the open-erased flag, and if it is erased under
                    ' this name it is restored and given every property of the item.
                    If LyId = ObjectId.Null Then
                        ' Get the layer table record
                        Dim DwgLayer As LayerTableRecord = Tr.GetObject(LayerTable(lItem.LayerName), OpenMode.ForWrite, True)
                        ' Option Compare Text makes this name test ignore case.
                        If DwgLayer.Name = lItem.LayerName And DwgLayer.IsErased Then
                            DwgLayer.Erase(False)
                            DwgLayer.IsFrozen = lItem.Freeze
                            DwgLayer.IsOff = Not (lItem.LayerOn)
                            DwgLayer.IsLocked = lItem.Lock
                            ' Linetype resolution used in every path of this method: look the name
                            ' up through CsLineType.GetLineType. If that id is unusable, call
                            ' SetLineTypeName and test the new id. If both fail, the record keeps
                            ' the linetype it already had.
                            Dim LinetypeId As ObjectId = CsLineType.GetLineType(lItem.LineType)
                            If LinetypeId.IsValid And Not (LinetypeId.IsErased) Then
                                ' add linetype to layer
                                DwgLayer.LinetypeObjectId = LinetypeId
                            Else
                                LinetypeId = CsLineType.SetLineTypeName(lItem.LineType)
                                If LinetypeId.IsValid And Not (LinetypeId.IsErased) Then
                                    ' add linetype to layer
                                    DwgLayer.LinetypeObjectId = LinetypeId
                                End If
                            End If
                            DwgLayer.LineWeight = lItem.LineWeight
                        End If
                        LyId = LayerTable(lItem.LayerName)
                    End If
                    ' Refresh of an existing layer, done only when MajLayer is True and the id is
                    ' valid and not erased.
                    If MajLayer Then
                        If LyId.IsValid And Not (LyId.IsErased) Then
                            ' The current layer is read to compare names, because AutoCAD refuses
                            ' freeze changes on the current layer.
                            Dim CurLayer As LayerTableRecord = Tr.GetObject(acDb.Clayer, OpenMode.ForRead)
                            Dim DwgLayer As LayerTableRecord = Tr.GetObject(LyId, OpenMode.ForWrite)
                            ' For the current layer only the colour below is applied. Its frozen,
                            ' off and locked flags, its linetype and its lineweight are left
                            ' unchanged.
                            If CurLayer.Name <> lItem.LayerName Then
                                DwgLayer.IsFrozen = lItem.Freeze
                                DwgLayer.IsOff = Not (lItem.LayerOn)
                                DwgLayer.IsLocked = lItem.Lock
                                Dim LinetypeId As ObjectId = CsLineType.GetLineType(lItem.LineType)
                                If LinetypeId.IsValid And Not (LinetypeId.IsErased) Then
                                    ' add linetype to layer
                                    DwgLayer.LinetypeObjectId = LinetypeId
                                Else
                                    LinetypeId = CsLineType.SetLineTypeName(lItem.LineType)
                                    If LinetypeId.IsValid And Not (LinetypeId.IsErased) Then
                                        ' add linetype to layer
                                        DwgLayer.LinetypeObjectId = LinetypeId
                                    End If
                                End If
                                DwgLayer.LineWeight = lItem.LineWeight
                            End If
                            ' add color to the layer
                            DwgLayer.Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(ColorMethod.ByAci, lItem.ColorIndex)
                        End If
                    End If
                ElseIf Not lItem.LayerName Is Nothing Then
                    ' A Nothing or empty name creates nothing; LyId stays Null, and the IsValid
                    ' test below also skips making a layer current.
                    If lItem.LayerName <> String.Empty Then
                        ' Create a layer 
                        Dim DwgNewLayer As New LayerTableRecord()
                        DwgNewLayer.Name = lItem.LayerName
                        ' set the layer properties
                        DwgNewLayer.IsFrozen = lItem.Freeze
                        DwgNewLayer.IsOff = Not (lItem.LayerOn)
                        DwgNewLayer.IsLocked = lItem.Lock
                        ' The colour index is applied without a range check.
                        DwgNewLayer.Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(ColorMethod.ByAci, lItem.ColorIndex)

                        Dim LinetypeId As ObjectId = CsLineType.GetLineType(lItem.LineType)
                        If LinetypeId.IsValid And Not (LinetypeId.IsErased) Then
                            ' add linetype to layer
                            DwgNewLayer.LinetypeObjectId = LinetypeId
                        Else
                            LinetypeId = CsLineType.SetLineTypeName(lItem.LineType)
                            If LinetypeId.IsValid And Not (LinetypeId.IsErased) Then
                                ' add linetype to layer
                                DwgNewLayer.LinetypeObjectId = LinetypeId
                            End If
                        End If
                        DwgNewLayer.LineWeight = lItem.LineWeight

                        ' Open the Layer table for write
                        LyId = LayerTable.Add(DwgNewLayer)
                        ' Add the new layer to the Layer table
                        Tr.AddNewlyCreatedDBObject(DwgNewLayer, True)
                    End If
                End If
                ' Becomes current only when the id is valid and not erased, which excludes the
                ' empty-name case.
                If SetLayerActif Then
                    If LyId.IsValid And Not (LyId.IsErased) Then acDb.Clayer = LyId
                End If
                ' Validation de la transaction
                Tr.Commit()
            End Using
            ' Runs after the Using block, so the layer has already been committed and
            ' LayerDescription can find it in its own transaction. AliasName "W" gives
            ' "[ALIAS!W]", which ExtractAliasName reads back as "W". An empty alias gives
            ' "[ALIAS!]", which still replaces any existing description.
            LayerDescription(lItem.LayerName, "[ALIAS!" + lItem.AliasName + "]")
            ' Returns the id found or created above; it is still Null when nothing was created.
            Return LyId
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
        End Try
    End Function
    ''' <summary>
    ''' Writes a description to a named layer in its own transaction. A missing layer or an empty
    ''' description leaves the record unchanged, but the transaction is still committed. AutoCAD
    ''' exceptions are swallowed, and disposing the uncommitted transaction rolls its changes back.
    ''' </summary>
    Public Shared Sub LayerDescription(layerName As String, Description As String)
        'récupération de la base de données dans un document Autocad
        Dim db As Database = HostApplicationServices.WorkingDatabase
            'Démarrage de la transaction
            Using tr As Transaction = db.TransactionManager.StartTransaction()
                Try
                    ' TryCast gives Nothing instead of throwing if the object is not a LayerTable.
                    Dim lyr As LayerTable = TryCast(tr.GetObject(db.LayerTableId, OpenMode.ForRead, False), LayerTable)
                    If lyr.Has(layerName) Then
                        Dim lyrTableRecord As LayerTableRecord = tr.GetObject(lyr(layerName), OpenMode.ForWrite, False)
                        ' An empty description never clears an existing one; only non-empty text
                        ' is written.
                        If Description <> String.Empty Then
                            lyrTableRecord.Description = Description
                        End If
                    End If
                    tr.Commit()
                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    ' Traitement de l'exception
                End Try
            End Using
    End Sub
    ''' <summary>
    ''' Returns the id of an existing layer without changing it; the colour argument is then
    ''' ignored. A missing name gets a new layer that is thawed, on, unlocked and has the given ACI
    ''' colour, with no linetype or lineweight set here. The layer can also be made current. An
    ''' AutoCAD exception returns ObjectId.Null.
    ''' </summary>
    Public Shared Function CreateLayer(ByVal LayerName As String, ByVal LayerColorIndex As Short, ByVal SetLayerActif As Boolean) As ObjectId
        ' Open the Layer table for read
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Dim LayerTable As LayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForWrite)
        Try
            Dim LyId As ObjectId
            Using Tr
                ' check if layer exists
                If LayerTable.Has(LayerName) Then
                    LyId = LayerTable(LayerName)
                    ' The record is opened for write, including when it is erased, but none of its
                    ' properties are changed.
                    Dim DwgLayer As LayerTableRecord = Tr.GetObject(LyId, OpenMode.ForWrite, True)
                Else
                    ' Create a layer called via a variable
                    Dim DwgNewLayer As New LayerTableRecord()
                    ' Sets name of layer
                    DwgNewLayer.Name = LayerName

                    ' Set its properties
                    DwgNewLayer.IsFrozen = False
                    DwgNewLayer.IsOff = False
                    DwgNewLayer.IsLocked = False
                    ' The colour index is applied as given; no range test is made.
                    DwgNewLayer.Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(ColorMethod.ByAci, LayerColorIndex)
                    ' Open the Layer table for write
                    LyId = LayerTable.Add(DwgNewLayer)
                    ' Add the new layer to the Layer table and the transaction
                    Tr.AddNewlyCreatedDBObject(DwgNewLayer, True)
                End If
                If SetLayerActif Then
                    ' The current layer changes only for a valid id that is not erased.
                    If LyId.IsValid And Not (LyId.IsErased) Then acDb.Clayer = LyId
                End If
                ' Validation de la transaction
                Tr.Commit()
            End Using
            ' This is either the existing id or the id of the new record.
            Return LyId
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Return ObjectId.Null
        End Try
    End Function
    ' Vérifie si un calque existe
    Public Shared Function ExistLayer(ByVal LayerName As String, ByVal SetCurrentLayer As Boolean) As ObjectId
        ' Returns the layer's id, or ObjectId.Null when the name is absent or an AutoCAD exception
        ' occurs. When SetCurrentLayer is True and the layer exists, it also becomes current.
        ' Several methods rely on the Null result, testing IsValid on it to decide whether to
        ' create the layer.
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Dim LayerTable As LayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForRead)
        Try
            ' check if layer exists
            If LayerTable.Has(LayerName) Then
                ' In VB, assigning to the function's name sets its return value, which is returned
                ' when the method ends.
                ExistLayer = LayerTable(LayerName)
                If SetCurrentLayer Then
                    ' Clayer is a database property, so the current layer can be changed even
                    ' though the table was opened only for read.
                    acDb.Clayer = ExistLayer
                End If
            Else
                ' Retour Null
                ExistLayer = ObjectId.Null
            End If
            ' Validation de la transaction
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Annulation de la transaction
            Tr.Abort()
            ' Retour Null
            Return ObjectId.Null
        Finally
            ' Libération de la mémoire allouer à la transaction
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Function
    ' Vérifie si un calque existe
    Public Shared Function ExistLayer(ByVal LayerName As String) As Boolean
        ' Boolean overload: VB picks it by argument count, so ExistLayer(name) returns True or
        ' False, while ExistLayer(name, flag) returns an id.
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Dim LayerTable As LayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForRead)
        Try
            ' check if layer exists
            ExistLayer = LayerTable.Has(LayerName)
            ' Validation de la transaction
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Annulation de la transaction
            Tr.Abort()
            ' Retour False
            Return False
        Finally
            ' Libération de la mémoire allouer à la transaction
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Makes the named layer current and ready to draw on: restored if erased, thawed unless
    ''' already current, on, unlocked, and given the ACI colour with no range check. When the name
    ''' is missing, the result was never assigned, so the default ObjectId, which is Null, is
    ''' returned after an empty commit. An AutoCAD exception also returns Null.
    ''' </summary>
    Public Shared Function SetCurLayerName(ByVal LayerName As String, ByVal ColorIndex As Short) As ObjectId
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Try
            Dim LayerTable As LayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForWrite)
            If LayerTable.Has(LayerName) Then
                SetCurLayerName = LayerTable(LayerName)
                ' The two True arguments open the record even when it is erased or on a locked
                ' layer.
                With CType(Tr.GetObject(SetCurLayerName, OpenMode.ForWrite, True, True), LayerTableRecord)
                    If .IsErased Then .Erase(False)
                    ' Only a layer that is not already current is thawed, because AutoCAD refuses
                    ' freeze changes on the current layer.
                    If Not acDb.Clayer.Equals(SetCurLayerName) Then
                        .IsFrozen = False
                    End If
                    .IsOff = False
                    .IsLocked = False
                    .Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(ColorMethod.ByAci, ColorIndex)
                End With
                ' The current layer is switched only after the record has been thawed, turned on
                ' and unlocked.
                acDb.Clayer = SetCurLayerName
            End If
            Tr.Commit()
            Return SetCurLayerName
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
            Return ObjectId.Null
        Finally
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Same preparation as the colour overload but leaves the colour alone. The table is opened for
    ''' read only, because only the record is written.
    ''' </summary>
    Public Shared Function SetCurLayerName(ByVal LayerName As String) As ObjectId
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Dim LayerTable As LayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForRead)
        Try
            If LayerTable.Has(LayerName) Then
                SetCurLayerName = LayerTable(LayerName)
                With CType(Tr.GetObject(SetCurLayerName, OpenMode.ForWrite, True), LayerTableRecord)
                    If .IsErased Then .Erase(False)
                    If Not acDb.Clayer.Equals(SetCurLayerName) Then
                        .IsFrozen = False
                    End If
                    .IsOff = False
                    .IsLocked = False
                End With
                acDb.Clayer = SetCurLayerName
            End If
            Tr.Commit()
            Return SetCurLayerName
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
            Return ObjectId.Null
        Finally
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Restores, thaws, turns on and unlocks the named layer exactly as SetCurLayerName does, but
    ''' leaves the current layer where it is. This prepares a layer for use without switching to it.
    ''' Returns the id, Null when the name is missing, or Null after an AutoCAD exception.
    ''' </summary>
    Public Shared Function ActiveLayerName(ByVal LayerName As String) As ObjectId
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Dim LayerTable As LayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForRead)
        Try
            If LayerTable.Has(LayerName) Then
                ActiveLayerName = LayerTable(LayerName)
                With CType(Tr.GetObject(ActiveLayerName, OpenMode.ForWrite, True), LayerTableRecord)
                    If .IsErased Then .Erase(False)
                    If Not acDb.Clayer.Equals(ActiveLayerName) Then
                        .IsFrozen = False
                    End If
                    .IsOff = False
                    .IsLocked = False
                End With
            End If
            Tr.Commit()
            Return ActiveLayerName
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
            Return ObjectId.Null
        Finally
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Function

    ' Mise a jour du mode à allumer ou a eteindre
    Public Shared Sub LayerOnOff(ByVal LayerName As String, ByVal LayerOn As Boolean, ByVal LayersFrozen As Boolean)
        ' Mise a jour du calque
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        ' Sets the layer's off state from LayerOn and its frozen state from LayersFrozen, and
        ' always unlocks it. For example, LayerOn False and LayersFrozen True leave it off, frozen
        ' and unlocked. A missing name commits an empty transaction.
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Dim LayerTable As LayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForRead)
        Try
            ' Selection du calque existant
            If LayerTable.Has(LayerName) Then
                Dim LyId As ObjectId = LayerTable(LayerName)
                ' The True argument opens the record even when it is erased.
                With CType(Tr.GetObject(LyId, OpenMode.ForWrite, True), LayerTableRecord)
                    .IsOff = Not (LayerOn)
                    .IsLocked = False
                    .IsFrozen = LayersFrozen
                End With
            End If
            ' Validation de la transaction
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Annulation de la transaction
            Tr.Abort()
        Finally
            ' Libération de la mémoire allouer à la transaction
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Sub
    ' Mise a jour du mode geler ou non
    Public Shared Sub LayerFrozenNotFrozen(ByVal LayerName As String, ByVal LayerFrozen As Boolean, ByVal LayersOn As Boolean)
        ' Mise a jour du calque
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        ' Writes the same three flags as LayerOnOff: off from LayersOn, frozen from LayerFrozen,
        ' and always unlocked. Only the order of the parameters differs.
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Dim LayerTable As LayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForRead)
        Try
            ' Selection du calque existant
            If LayerTable.Has(LayerName) Then
                Dim LyId As ObjectId = LayerTable(LayerName)
                With CType(Tr.GetObject(LyId, OpenMode.ForWrite, True), LayerTableRecord)
                    .IsOff = Not (LayersOn)
                    .IsLocked = False
                    .IsFrozen = LayerFrozen
                End With
            End If
            ' Validation de la transaction
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Annulation de la transaction
            Tr.Abort()
        Finally
            ' Libération de la mémoire allouer à la transaction
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Toggles the off state, then makes the frozen state follow it, and always unlocks. A layer
    ''' that is on ends up off and frozen; a layer that is off ends up on and thawed.
    ''' </summary>
    Public Shared Sub LayerOnFlip(ByVal LayerName As String)
        ' Inverse le mode On
        ' Mise a jour du calque
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Dim LayerTable As LayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForRead)
        Try
            ' Selection du calque existant
            If LayerTable.Has(LayerName) Then
                Dim LyId As ObjectId = LayerTable(LayerName)
                With CType(Tr.GetObject(LyId, OpenMode.ForWrite, True), LayerTableRecord)
                    ' The off state is read and written first, so the frozen assignment two lines
                    ' below uses the new value.
                    .IsOff = Not .IsOff
                    .IsLocked = False
                    .IsFrozen = .IsOff
                End With
            End If
            ' Validation de la transaction
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Annulation de la transaction
            Tr.Abort()
        Finally
            ' Libération de la mémoire allouer à la transaction
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Toggles the frozen state, then makes the off state follow it, and always unlocks. A thawed
    ''' layer ends up frozen and off; a frozen one ends up thawed and on.
    ''' </summary>
    Public Shared Sub LayerFrozenFlip(ByVal LayerName As String)
        ' Inverse le mode Geler
        ' Mise a jour du calque
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Dim LayerTable As LayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForRead)
        Try
            ' Selection du calque existant
            If LayerTable.Has(LayerName) Then
                Dim LyId As ObjectId = LayerTable(LayerName)
                With CType(Tr.GetObject(LyId, OpenMode.ForWrite, True), LayerTableRecord)
                    .IsLocked = False
                    .IsFrozen = Not .IsFrozen
                    ' Reads the frozen value just written, so the two flags always end equal.
                    .IsOff = .IsFrozen
                End With
            End If
            ' Validation de la transaction
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Annulation de la transaction
            Tr.Abort()
        Finally
            ' Libération de la mémoire allouer à la transaction
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Returns the layer's ACI index, or DefColorIndex when the name is missing or an AutoCAD
    ''' exception occurs, because the default is assigned before any lookup.
    ''' </summary>
    Public Shared Function GetLayerIndexColor(ByVal LayerName As String, ByVal DefColorIndex As Short) As Short
        ' Retour de la couleur par defaut, si aucun calque n'est reconnu
        GetLayerIndexColor = DefColorIndex

        Dim newLyId As ObjectId
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Try
            Dim LayerTable As LayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForRead)
            If LayerTable.Has(LayerName) Then
                newLyId = LayerTable(LayerName)
                ' The record is opened even when it is erased, so an erased layer still reports
                ' its colour.
                GetLayerIndexColor = CType(Tr.GetObject(newLyId, OpenMode.ForRead, True), LayerTableRecord).Color.ColorIndex
            End If
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
        Finally
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Function
    ' Récupération de la couleur du calque courant
    Public Shared Function GetCurLayerColorIndex() As Short
        ' Returns the current layer's ACI index. It falls back to 1 when that index is not
        ' positive or when reading fails.
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Try
            ' recupùeration du calque courant
            Dim CurLayer As LayerTableRecord = Tr.GetObject(acDb.Clayer, OpenMode.ForRead)
            If CurLayer.Color.ColorIndex > 0 And GetCurLayerColorIndex < 256 Then
                GetCurLayerColorIndex = CurLayer.Color.ColorIndex
            Else
                GetCurLayerColorIndex = 1
            End If
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
            GetCurLayerColorIndex = 1
        Finally
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Function
    ' Récupération du nom du calque courant
    Public Shared Function GetCurLayerName() As String
        ' Returns the current layer's name, or String.Empty after an AutoCAD exception. Callers
        ' such as SetEntLayerCurrent and MajLayers compare against or assign this name.
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Try
            ' recupùeration du calque courant
            Dim CurLayer As LayerTableRecord = Tr.GetObject(acDb.Clayer, OpenMode.ForRead)
            Tr.Commit()
            GetCurLayerName = CurLayer.Name
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
            GetCurLayerName = String.Empty
        Finally
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns the current layer's id by opening the record that Clayer points to, or ObjectId.Null
    ''' after an AutoCAD exception.
    ''' </summary>
    Public Shared Function GetCurLayerId() As ObjectId
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Try
            ' recupùeration du calque courant
            Dim CurLayer As LayerTableRecord = Tr.GetObject(acDb.Clayer, OpenMode.ForRead)
            Tr.Commit()
            GetCurLayerId = CurLayer.ObjectId
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
            GetCurLayerId = ObjectId.Null
        Finally
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Function
    ' Mise a jour du calque d'une entité graphique 
    Public Shared Sub SetEntLayerId(ByVal ObjId As ObjectId, ByVal LayerId As ObjectId)
        ' Change AutoCAD layer
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        ' Moves one entity to the layer given by id. An AutoCAD exception, for example from an id
        ' that is not an entity, aborts silently and leaves the entity unchanged.
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Try
            Dim OEntity As Entity = Tr.GetObject(ObjId, OpenMode.ForWrite)
            OEntity.LayerId = LayerId
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
        Finally
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Sub
    ' Mise a jour du calque d'une entité graphique 
    Public Shared Sub SetEntLayerName(ByVal ObjId As ObjectId, ByVal LayerName As String)
        ' Change AutoCAD layer
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        ' Moves one entity to a layer given by name. The name has to match an existing layer,
        ' otherwise the assignment fails and the transaction aborts silently.
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Try
            Dim OEntity As Entity = Tr.GetObject(ObjId, OpenMode.ForWrite)
            OEntity.Layer = LayerName
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
        Finally
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Moves every model-space entity to LayerName, or only those whose own Linetype string equals
    ''' LineTypeFilter. It first unlocks all layers through LockLayers(False) in a separate
    ''' transaction, so entities on locked layers can be opened for write. Those layers stay
    ''' unlocked afterwards.
    ''' </summary>
    Public Shared Sub SetAllEntLayerName(ByVal LayerName As String, Optional ByVal LineTypeFilter As String = "")
        ' Deverouilla le calque
        LockLayers(False)
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Try
            ' Change AutoCAD layer
            Using Tr
                ' Open the Block table
                Dim TabBlock As BlockTable = Tr.GetObject(acDb.BlockTableId, OpenMode.ForWrite)
                ' Open the Block table record
                Dim TabBlockRecord As BlockTableRecord = Tr.GetObject(TabBlock(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                ' Open and modify each entity in the space.
                Dim OId As ObjectId
                Dim Entity As Entity
                For Each OId In TabBlockRecord
                    ' Open the Entity for modify
                    Entity = Tr.GetObject(OId, OpenMode.ForWrite, False)
                    ' The = operator ignores case under Option Compare Text, so "DASHED" matches
                    ' "Dashed". Entities whose linetype is "ByLayer" do not match a named filter,
                    ' even when their layer uses that linetype.
                    If LineTypeFilter <> String.Empty Then
                        If Entity.Linetype = LineTypeFilter Then
                            Entity.Layer = LayerName
                        End If
                    Else
                        Entity.Layer = LayerName
                    End If
                Next
                Tr.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
        Finally
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Sub
    ' Mise a jour du calque de l'entité par rapport au calque courant
    Public Shared Sub SetEntLayerCurrent(ByVal ObjId As ObjectId)
        ' The name is read in its own transaction before the entity is opened. That name is then
        ' assigned to the entity.
        Dim CuLyName As String = CsLayers.GetCurLayerName
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Try
            ' Change AutoCAD layer
            Dim OEntity As Entity = Tr.GetObject(ObjId, OpenMode.ForWrite)
            OEntity.Layer = CuLyName
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
        Finally
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Gives the target (Cible) entity the layer of the source entity. Both are opened for write,
    ''' so a source on a locked layer makes the call abort silently.
    ''' </summary>
    Public Shared Sub SetEntLayerIdToLayerId(ByVal ObjIdSource As ObjectId, ByVal ObjIdCible As ObjectId)
        ' Change AutoCAD layer
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Try
            Dim OEntityCible As Entity = Tr.GetObject(ObjIdCible, OpenMode.ForWrite)
            Dim OEntitySource As Entity = Tr.GetObject(ObjIdSource, OpenMode.ForWrite)
            OEntityCible.LayerId = OEntitySource.LayerId
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
        Finally
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Sub
    ' Lock de tous les calques
    Public Shared Sub LockLayers(ByVal Locked As Boolean)
        ' Mise a jour du calque
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        ' Sets the lock flag of every layer record, xref-dependent ones included, in one
        ' transaction. Any AutoCAD exception aborts the whole change.
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Try
            ' Ouverture de la tabla de calque
            Dim Layers As LayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForWrite)
            If Not Layers Is Nothing Then
                For Each sId As ObjectId In Layers
                    With CType(Tr.GetObject(sId, OpenMode.ForWrite), LayerTableRecord)
                        .IsLocked = Locked
                    End With
                Next
            End If
            ' Validation de la transaction
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Annulation de la transaction
            Tr.Abort()
        Finally
            ' Libération de la mémoire allouer à la transaction
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Sub
    'Modif Couleur 
    Public Shared Sub ModLayersColor(ByVal ColorIndex As Short)
        ' Mise a jour du calque
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        ' Gives every layer, the current one included, the same ACI colour in one transaction,
        ' with no range check on the index.
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Try
            ' Ouverture de la tabla de calque
            Dim Layers As LayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForWrite)
            If Not Layers Is Nothing Then
                For Each sId As ObjectId In Layers
                    With CType(Tr.GetObject(sId, OpenMode.ForWrite), LayerTableRecord)
                        .Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(ColorMethod.ByAci, ColorIndex)
                    End With
                Next
            End If
            ' Validation de la transaction
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Annulation de la transaction
            Tr.Abort()
        Finally
            ' Libération de la mémoire allouer à la transaction
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Sub

    ' Modification du nom d'un calque
    Public Shared Function LayerRename(ByVal HoldLayerName As String, ByVal NewLayerName As String) As ObjectId
        ' Renames a layer under several rules. The old name must not be empty, "0" or "ASHADE".
        ' The new name is trimmed and must not start with * or %, be empty, "0" or "ASHADE". The
        ' new name must be free and the old one present. For example, ("Murs", "  Walls ") renames
        ' Murs to "Walls" when "Walls" is absent. Because of Option Compare Text, "ashade" is
        ' refused too. Returns the renamed layer's id, or Null when nothing was renamed.
        LayerRename = ObjectId.Null
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        ' The table is opened before the Using block and read for both the existence tests and the
        ' indexer.
        Dim Layers As LayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForRead)
        Try
            ' Verifie si le calque existe
            Using Tr
                ' Trimming happens before every test, so a name made only of spaces is treated as
                ' empty.
                NewLayerName = NewLayerName.Trim
                If HoldLayerName <> String.Empty And HoldLayerName <> "0" And HoldLayerName <> "ASHADE" Then
                    If NewLayerName.StartsWith("*") Or NewLayerName.StartsWith("%") Or NewLayerName = String.Empty Or NewLayerName = "0" Or NewLayerName = "ASHADE" Then
                        ' Refused names only produce a command-line message and the method returns
                        ' Null, without throwing.
                        Ed.WriteMessage(vbCrLf + "*Erreur* Nom du calque : " & NewLayerName)
                    ElseIf Layers.Has(NewLayerName) = False And Layers.Has(HoldLayerName) Then
                        LayerRename = Layers(HoldLayerName)
                        Dim DwgLayer As LayerTableRecord = Tr.GetObject(LayerRename, OpenMode.ForWrite, True)
                        ' An erased record is restored before renaming, so the returned id refers
                        ' to a live layer.
                        If DwgLayer.IsErased Then DwgLayer.Erase(False)
                        DwgLayer.Name = NewLayerName
                    End If
                End If
                ' Committed whether or not a rename happened.
                Tr.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            LayerRename = ObjectId.Null
            ' Unlike most methods here, the message includes the exception text.
            Ed.WriteMessage(vbCrLf + "*Erreur* LayerRename : " & ex.Message)
        End Try
    End Function

    ' Active des calques avec un prefixe
    Public Shared Sub IsolLayers(ByVal PrefixFilter As String, ByVal NotFilter As Boolean)
        ' Mise a jour du calque
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        ' Only turns layers off, never on. With NotFilter True, the layers whose names start with
        ' PrefixFilter go off. With NotFilter False, every other layer goes off. For example,
        ' prefix "EL" with NotFilter False leaves "ELEC" unchanged and turns "PLOMB" off. Layers
        ' that were already off stay off either way.
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Try
            ' Ouverture de la tabla de calque
            Dim Layers As LayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForWrite)
            If Not Layers Is Nothing Then
                For Each sId As ObjectId In Layers
                    Dim DwgLayer As LayerTableRecord = Tr.GetObject(sId, OpenMode.ForWrite)
                    If NotFilter Then
                        ' The prefix test is ordinal and ignores case, so "el" and "EL" give the
                        ' same result.
                        If DwgLayer.Name.StartsWith(PrefixFilter, StringComparison.OrdinalIgnoreCase) Then
                            DwgLayer.IsOff = True
                        End If
                    Else
                        If Not DwgLayer.Name.StartsWith(PrefixFilter, StringComparison.OrdinalIgnoreCase) Then
                            DwgLayer.IsOff = True
                        End If
                    End If
                    DwgLayer = Nothing
                Next
            End If
            ' Validation de la transaction
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Annulation de la transaction
            Tr.Abort()
        Finally
            ' Libération de la mémoire allouer à la transaction
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Checks the name (not empty) and the colour (1 to 255) and creates the layer when it is
    ''' missing; an existing layer keeps its colour. With no preselected objects, it makes the layer
    ''' current and sets the database's current entity colour to DbColorIndex. With a preselection,
    ''' it clears the selection and moves every selected entity to the layer, with colour ByLayer.
    ''' </summary>
    Public Shared Sub SetLayerOn(ByVal LayerName As String, ByVal LayerColorIndex As Short, ByVal DbColorIndex As Short, Optional ByVal LineWeight As LineWeight = LineWeight.ByLwDefault, Optional ByVal LineType As String = "Continuous")
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Try
            Dim NoExecute As Boolean
            If LayerName <> String.Empty Then
                If LayerColorIndex > 0 And LayerColorIndex < 256 Then
                    ' ExistLayer returns Null for a missing name, and IsValid is False on Null,
                    ' which leads to creation.
                    If Not ExistLayer(LayerName, False).IsValid Then
                        ' Creation du calque
                        CreateLayer(New LayerItem With {.LayerName = LayerName, .Freeze = False, .LayerOn = True, .Lock = False, .ColorIndex = LayerColorIndex, .LineType = LineType, .LineWeight = LineWeight, .ColorBitmap = Nothing}, False, False)
                    End If
                Else
                    ' A colour outside 1 to 255 only prints a message and sets NoExecute; nothing
                    ' else happens.
                    Ed.WriteMessage("*Error LayerColor*")
                    NoExecute = True
                End If
            Else
                Ed.WriteMessage("*Error LayerName*")
                NoExecute = True
            End If
            If Not NoExecute Then
                ' SelectImplied reads the pickfirst set. Its status is Error when nothing was
                ' selected before the call.
                Dim aResPrompt As PromptSelectionResult = Ed.SelectImplied
                If aResPrompt.Status = PromptStatus.Error Then
                    SetCurLayerName(LayerName)
                    ' DbColorIndex sets the colour of new entities; it is not checked against any
                    ' range.
                    acDb.Cecolor = Autodesk.AutoCAD.Colors.Color.FromColorIndex(ColorMethod.ByAci, DbColorIndex)
                Else
                    Dim aIds() As ObjectId = Nothing
                    ' Passing Nothing clears the pickfirst set, so the objects are no longer
                    ' highlighted as selected after the change.
                    Ed.SetImpliedSelection(aIds)
                End If
                ' The status read earlier is tested again, so entities are moved even though the
                ' selection was cleared on the previous line.
                If aResPrompt.Status = PromptStatus.OK Then
                    Dim tr As Transaction = acDb.TransactionManager.StartTransaction()
                    Try
                        For Each ObjId As ObjectId In aResPrompt.Value.GetObjectIds()
                            Dim Entity As Entity
                            Entity = tr.GetObject(ObjId, OpenMode.ForWrite)
                            Entity.Layer = LayerName
                            ' ACI 256 means ByLayer, so the entities take the colour of their new
                            ' layer.
                            Entity.ColorIndex = 256
                        Next
                        tr.Commit()
                    Catch ex As Autodesk.AutoCAD.Runtime.Exception
                        Ed.WriteMessage(ex.Message)
                        tr.Abort()
                    End Try
                End If
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Item-based version of the method above. A missing layer is created from every property of
    ''' the item through CreateLayer, which also writes its alias description. A Nothing item, an
    ''' empty name or a colour outside 1 to 255 only prints a message.
    ''' </summary>
    Public Shared Sub SetLayerOn(ByVal LayerItem As LayerItem, ByVal DbColorIndex As Short)
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Try
            Dim NoExecute As Boolean
            If Not LayerItem Is Nothing Then
                If LayerItem.LayerName <> "" Then
                    If LayerItem.ColorIndex > 0 And LayerItem.ColorIndex < 256 Then
                        If Not ExistLayer(LayerItem.LayerName, False).IsValid Then
                            ' Creation du calque
                            CreateLayer(LayerItem, False, False)
                        End If
                    Else
                        Ed.WriteMessage("*Error LayerColor*")
                        NoExecute = True
                    End If
                Else
                    Ed.WriteMessage("*Error LayerName*")
                    NoExecute = True
                End If
            Else
                Ed.WriteMessage("*Error SetLayerOn*")
                NoExecute = True
            End If
            If Not NoExecute Then
                Dim aResPrompt As PromptSelectionResult = Ed.SelectImplied
                If aResPrompt.Status = PromptStatus.Error Then
                    ' Without a preselection, the item's layer is made current and the entity
                    ' colour is set to DbColorIndex.
                    SetCurLayerName(LayerItem.LayerName)
                    acDb.Cecolor = Autodesk.AutoCAD.Colors.Color.FromColorIndex(ColorMethod.ByAci, DbColorIndex)
                Else
                    Dim aIds() As ObjectId = Nothing
                    Ed.SetImpliedSelection(aIds)
                End If
                If aResPrompt.Status = PromptStatus.OK Then
                    Dim tr As Transaction = acDb.TransactionManager.StartTransaction()
                    Try
                        For Each ObjId As ObjectId In aResPrompt.Value.GetObjectIds()
                            Dim Entity As Entity
                            Entity = tr.GetObject(ObjId, OpenMode.ForWrite)
                            Entity.Layer = LayerItem.LayerName
                            Entity.ColorIndex = 256
                        Next
                        tr.Commit()
                    Catch ex As Autodesk.AutoCAD.Runtime.Exception
                        Ed.WriteMessage(ex.Message)
                        tr.Abort()
                    End Try
                End If
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Updates an existing layer: restores it if erased, sets its colour only for 1 to 255, and
    ''' sets its lineweight and linetype using the same two-step linetype lookup as CreateLayer. Its
    ''' frozen, off and locked flags are not touched. A missing or empty name commits nothing and
    ''' still returns True, so True only means no AutoCAD exception occurred.
    ''' </summary>
    Public Shared Function MajLayer(ByVal LayerName As String, ByVal LayerColorIndex As Short, Optional ByVal LineWeight As LineWeight = LineWeight.ByLwDefault, Optional ByVal LineType As String = "Continuous") As Boolean
        ' Creation du calque
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim TrLyId As ObjectId
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Dim LayerTable As LayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForRead)
        Try
            ' check if layer exists
            If LayerName <> String.Empty AndAlso LayerTable.Has(LayerName) Then
                TrLyId = LayerTable(LayerName)
                ' Open the Layer table for write
                With CType(Tr.GetObject(TrLyId, OpenMode.ForWrite, True), LayerTableRecord)
                    If .IsErased Then .Erase(False)
                    ' An index of 0 or 256 keeps the layer's existing colour instead of setting
                    ' ByBlock or ByLayer.
                    If LayerColorIndex > 0 And LayerColorIndex < 256 Then .Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(ColorMethod.ByAci, LayerColorIndex)
                    .LineWeight = LineWeight
                    Dim LinetypeId As ObjectId = CsLineType.GetLineType(LineType)
                    If LinetypeId.IsValid And Not (LinetypeId.IsErased) Then
                        ' add linetype to layer
                        .LinetypeObjectId = LinetypeId
                    Else
                        LinetypeId = CsLineType.SetLineTypeName(LineType)
                        If LinetypeId.IsValid And Not (LinetypeId.IsErased) Then
                            ' add linetype to layer
                            .LinetypeObjectId = LinetypeId
                        End If
                    End If
                End With
            End If
            Tr.Commit()
            MajLayer = True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
            Ed.WriteMessage(vbCrLf + "MajLayer *Error*")
            MajLayer = False
        Finally
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Function

    ' Mise a jour du calque de l'entité par rapport a la collection envoyé en parametre
    Public Shared Function MajLayers(ByVal LayersColl As LayerColl) As Boolean
        ' The current layer name is read before the transaction opens and used to protect that
        ' layer below. An empty collection skips all work and returns the default False.
        Dim CurLayerName As String = GetCurLayerName()
        'J'ajoute une verification au cas ou la collection envoyée ne contient aucun element.
        If LayersColl.Count > 0 Then
            Dim TrLyId As ObjectId
            Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
            Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
            Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
            Dim LayerTable As LayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForRead)
            Try
                ' All items share one transaction; one AutoCAD exception aborts every update made
                ' in this call.
                For Each LayItm As MelviBex.LayerItem In LayersColl
                    ' check if layer exists
                    If LayItm.LayerName <> String.Empty AndAlso LayerTable.Has(LayItm.LayerName) Then
                        TrLyId = LayerTable(LayItm.LayerName)
                        ' Open the Layer table for write
                        With CType(Tr.GetObject(TrLyId, OpenMode.ForWrite, True), LayerTableRecord)
                            If .IsErased Then .Erase(False)
                            ' Out-of-range indices leave the colour as it is; lineweight and
                            ' linetype are still applied.
                            If LayItm.ColorIndex > 0 And LayItm.ColorIndex < 256 Then .Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(ColorMethod.ByAci, LayItm.ColorIndex)
                            .LineWeight = LayItm.LineWeight
                            Dim LinetypeId As ObjectId = CsLineType.GetLineType(LayItm.LineType)
                            If LinetypeId.IsValid And Not (LinetypeId.IsErased) Then
                                ' add linetype to layer
                                .LinetypeObjectId = LinetypeId
                            Else
                                LinetypeId = CsLineType.SetLineTypeName(LayItm.LineType)
                                If LinetypeId.IsValid And Not (LinetypeId.IsErased) Then
                                    ' add linetype to layer
                                    .LinetypeObjectId = LinetypeId
                                End If
                            End If
                            ' This test ignores case under Option Compare Text. For the current
                            ' layer the colour, lineweight and linetype still change, but its
                            ' frozen, off and locked flags are left alone.
                            If LayItm.LayerName <> CurLayerName Then
                                ' les paramètres IsFrozen, IsOff, IsLocked du Calque courant ne peut être modifié sous peine de Crash.
                                .IsFrozen = LayItm.Freeze
                                .IsOff = Not (LayItm.LayerOn)
                                .IsLocked = LayItm.Lock
                            End If
                        End With
                    End If
                Next
                Tr.Commit()
                MajLayers = True
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                Tr.Abort()
                Ed.WriteMessage(vbCrLf + "MajLayers *Error*")
                MajLayers = False
            Finally
                If Not Tr Is Nothing Then
                    Tr.Dispose()
                End If
            End Try
        End If
    End Function

    ''' <summary>
    ''' Single-item version of the collection update. It applies the same rules but returns True
    ''' even when the name is missing. It differs from MajLayer by also setting the frozen, off and
    ''' locked flags of layers that are not current.
    ''' </summary>
    Public Shared Function MajLayers(ByVal lItem As MelviBex.LayerItem) As Boolean
        Dim CurLayerName As String = GetCurLayerName()
        Dim TrLyId As ObjectId
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Dim LayerTable As LayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForRead)
        Try
            ' check if layer exists
            If lItem.LayerName <> String.Empty AndAlso LayerTable.Has(lItem.LayerName) Then
                TrLyId = LayerTable(lItem.LayerName)
                ' Open the Layer table for write
                With CType(Tr.GetObject(TrLyId, OpenMode.ForWrite, True), LayerTableRecord)
                    If .IsErased Then .Erase(False)
                    If lItem.ColorIndex > 0 And lItem.ColorIndex < 256 Then .Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(ColorMethod.ByAci, lItem.ColorIndex)
                    .LineWeight = lItem.LineWeight
                    Dim LinetypeId As ObjectId = CsLineType.GetLineType(lItem.LineType)
                    If LinetypeId.IsValid And Not (LinetypeId.IsErased) Then
                        ' add linetype to layer
                        .LinetypeObjectId = LinetypeId
                    Else
                        LinetypeId = CsLineType.SetLineTypeName(lItem.LineType)
                        If LinetypeId.IsValid And Not (LinetypeId.IsErased) Then
                            ' add linetype to layer
                            .LinetypeObjectId = LinetypeId
                        End If
                    End If
                    If lItem.LayerName <> CurLayerName Then
                        ' les paramètres IsFrozen, IsOff, IsLocked du Calque courant ne peut être modifié sous peine de Crash.
                        .IsFrozen = lItem.Freeze
                        .IsOff = Not (lItem.LayerOn)
                        .IsLocked = lItem.Lock
                    End If
                End With
            End If
            Tr.Commit()
            MajLayers = True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
            Ed.WriteMessage(vbCrLf + "MajLayers *Error*")
            MajLayers = False
        Finally
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Renames every local layer whose name starts with FindStart by swapping that prefix for
    ''' ReplaceStart. Layers starting with SSYM, SSXREF or SS_XREF are skipped. It then reapplies
    ''' each renamed layer's listed properties and, using the collection, rewrites the layers of
    ''' model-space entities and block-definition entities. For example, FindStart "OLD_" and
    ''' ReplaceStart "NEW_" turn "OLD_MUR" into "NEW_MUR".
    ''' </summary>
    Public Shared Function RenameLayers(ByVal FindStart As String, ByVal ReplaceStart As String, Optional ByVal StatusMessage As String = "") As Boolean
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        ' The properties captured here are the ones MajLayers writes back after each rename.
        Dim LyColl As LayerColl = LstLayers(False, False)
        Dim LyColNew As New LayerColl
        If StatusMessage = String.Empty Then StatusMessage = "Renomme les calques..."

        Try
            ' Layer 0 is made current first, so no renamed layer is current and MajLayers can also
            ' set its frozen, off and locked flags.
            SetCurLayerName("0")
            ' Recuperation des calques qui corresponde au debut
            Dim Ent As Integer
            Dim Calq As Integer
            For Each LyItm As LayerItem In LyColl
                ' StartsWith is a .NET call and does not follow Option Compare Text.
                If LyItm.LayerName.StartsWith(FindStart) Then
                    If LyItm.LayerName.StartsWith("SSYM") Or LyItm.LayerName.StartsWith("SSXREF") Or LyItm.LayerName.StartsWith("SS_XREF") Then
                        Continue For
                    End If
                    ' The new name is ReplaceStart followed by whatever comes after the matched
                    ' prefix.
                    LyItm.LayerNewName = ReplaceStart & LyItm.LayerName.Substring(FindStart.Length)
                    LyColNew.add(LyItm)
                End If
            Next
            If LyColNew.Count > 0 Then
                ' Progress runs from 0 to the number of layers to rename.
                Dim EArgs As New LayerStatusBarEventArgs(0, LyColNew.Count, StatusMessage)
                RaiseEvent StatusBar(Nothing, EArgs)
                ' Ent is still zero at this point, so the line shows 0 followed by the status
                ' message.
                Ed.WriteMessage(vbCrLf + Ent.ToString + StatusMessage)
                For Each LyItem As LayerItem In LyColNew
                    If LyItem.LayerNewName <> String.Empty Then
                        ' When the target name already exists, LayerRename is not called and the
                        ' item keeps its original LayerName alongside its LayerNewName.
                        If ExistLayer(LyItem.LayerNewName) = False Then
                            LayerRename(LyItem.LayerName, LyItem.LayerNewName)
                            ' The item takes its new name so that MajLayers finds the renamed
                            ' record.
                            LyItem.LayerName = LyItem.LayerNewName
                            MajLayers(LyItem)
                        End If

                    End If
                    ' Progress advances for every item, whether or not it was renamed.
                    EArgs.Start = False
                    EArgs.Value += 1
                    RaiseEvent StatusBar(Nothing, EArgs)
                Next
                ' Update des entités par rapport a leurs calques
                Ent = SetAllEntLayerName(LyColNew)
                Ed.WriteMessage(vbCrLf + Ent.ToString + " Entité(s) Modifié(s)...")
                ' Update des définitions de bloc par rapport a leurs calques
                Calq = SetRefBlockLayerName(LyColNew)
                Ed.WriteMessage(vbCrLf + Calq.ToString + " Définition de bloc(s) Modifié(s)...")

            End If
            ' True even when individual renames failed, because LayerRename and the entity passes
            ' catch their own AutoCAD exceptions.
            Return True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf + "RenameLayers *Error*")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Unlocks all layers, then walks model space. Each entity whose layer name is found in the
    ''' collection moves to that item's LayerNewName, when that name is not empty and differs from
    ''' the current one. Returns the number of entities changed. If an AutoCAD exception interrupts
    ''' the loop, the Using disposes the transaction uncommitted, rolling the changes back, and the
    ''' count reached so far is still returned.
    ''' </summary>
    Public Shared Function SetAllEntLayerName(ByVal LayerNameColl As LayerColl) As Integer
        ' Deverouilla le calque
        LockLayers(False)
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Dim i As Integer
        ' The progress bar's maximum comes from CsGetEntity.GetAllEntities.Count, while Value
        ' advances once per model-space entity.
        Dim Taille As Integer = CsGetEntity.GetAllEntities.Count()
        Try
            ' Change AutoCAD layer
            Using Tr
                ' Open the Block table
                Dim TabBlock As BlockTable = Tr.GetObject(acDb.BlockTableId, OpenMode.ForWrite)
                ' Open the Block table record
                Dim TabBlockRecord As BlockTableRecord = Tr.GetObject(TabBlock(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                ' Open and modify each entity in the space.
                Dim OId As ObjectId
                Dim Entity As Entity
                Dim EArgs As New LayerStatusBarEventArgs(0, Taille, "Traitement des Entitées...")
                RaiseEvent StatusBar(Nothing, EArgs)
                For Each OId In TabBlockRecord
                    ' Open the Entity for modify
                    Entity = Tr.GetObject(OId, OpenMode.ForWrite, False)
                    Dim LayerName As String
                    ' The lookup uses the entity's present layer name as the key.
                    Dim KeyLayerSrc As Boolean = LayerNameColl.ExistLayerName(Entity.Layer)
                    If KeyLayerSrc Then
                        LayerName = LayerNameColl.Key(Entity.Layer).LayerNewName
                        If LayerName <> String.Empty Then
                            ' Entities already on the target layer are not counted.
                            If Entity.Layer <> LayerName Then
                                Entity.Layer = LayerName
                                i += 1
                            End If
                        End If
                    End If
                    EArgs.Start = False
                    EArgs.Value += 1
                    RaiseEvent StatusBar(Nothing, EArgs)
                Next
                Tr.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
        End Try
        Return i
    End Function
    ''' <summary>
    ''' Does the same remapping as SetAllEntLayerName, but inside block definitions, after unlocking
    ''' all layers. Records whose names start with "*" are skipped, which covers model space, paper
    ''' space and anonymous blocks. Returns the number of entities changed. Progress advances once
    ''' per block-table record, skipped ones included, with the maximum taken from
    ''' CsBlocks.GetAllBlockDefinition.Count.
    ''' </summary>
    Public Shared Function SetRefBlockLayerName(ByVal LayerNameColl As LayerColl) As Integer
        ' Deverouilla le calque
        LockLayers(False)
        Dim acDoc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Dim i As Integer
        Dim Taille As Integer = CsBlocks.GetAllBlockDefinition.Count()
        Try
            ' Change AutoCAD Layer
            Using Tr
                ' Get the block table
                Dim TabBlock As BlockTable = Tr.GetObject(acDb.BlockTableId, OpenMode.ForWrite)
                Dim EArgs As New LayerStatusBarEventArgs(0, Taille, "Traitement des définitions de Bloc...")
                RaiseEvent StatusBar(Nothing, EArgs)
                For Each objId As ObjectId In TabBlock
                    Dim BlockTDef As BlockTableRecord = Tr.GetObject(objId, OpenMode.ForWrite, False)
                    ' Excluding "*" records leaves model space to SetAllEntLayerName and leaves
                    ' layouts and anonymous blocks unchanged.
                    If BlockTDef.Name.StartsWith("*") = False Then
                        ' Change the Layer of each entity
                        For Each IdRef As ObjectId In BlockTDef
                            ' Erased or invalid ids inside a definition are skipped before being
                            ' opened.
                            If IdRef.IsErased = False And IdRef.IsValid Then
                                Dim EntityInBlock As Entity = Tr.GetObject(IdRef, OpenMode.ForWrite, False)
                                Dim KeyLayerSrc As Boolean = LayerNameColl.ExistLayerName(EntityInBlock.Layer)
                                If KeyLayerSrc Then
                                    Dim LayerName As String = LayerNameColl.Key(EntityInBlock.Layer).LayerNewName
                                    If LayerName <> String.Empty Then
                                        If EntityInBlock.Layer <> LayerName Then
                                            ' The collection is queried again here, which gives
                                            ' the same LayerNewName as the value just tested.
                                            EntityInBlock.Layer = LayerNameColl.Key(EntityInBlock.Layer).LayerNewName
                                            i += 1
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    End If
                    EArgs.Start = False
                    EArgs.Value += 1
                    RaiseEvent StatusBar(Nothing, EArgs)
                Next
                Tr.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
        End Try
        Return i
    End Function

    ''' <summary>
    ''' Returns how many layers EraseLayer actually removed. The function result starts at 0 and
    ''' goes up by one for each success; each call makes layer 0 current before it tries to erase.
    ''' </summary>
    Public Shared Function EraseLayers(ByVal LayerNameColl As LayerColl) As Integer
        For Each Lyitm As LayerItem In LayerNameColl
            If EraseLayer(Lyitm.LayerName) Then EraseLayers += 1
        Next Lyitm
    End Function
    ''' <summary>
    ''' Makes layer 0 current first, because the current layer cannot be erased. It then erases the
    ''' named layer only when the record reports IsUsed False and is not already erased. Returns
    ''' True only when it erased the layer. An AutoCAD exception is swallowed, and the uncommitted
    ''' transaction is rolled back when the Using block disposes it.
    ''' </summary>
    Public Shared Function EraseLayer(ByVal LayerName As String) As Boolean
        SetCurLayerName("0")
        Dim acDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = acDb.TransactionManager.StartTransaction()
        Dim LayerTable As LayerTable = Tr.GetObject(acDb.LayerTableId, OpenMode.ForWrite)
        Try
            Using Tr
                If LayerName <> String.Empty Then
                    If LayerTable.Has(LayerName) Then
                        Dim LyerId As ObjectId = LayerTable.Item(LayerName)
                        Dim DwgLayer As LayerTableRecord = Tr.GetObject(LyerId, OpenMode.ForWrite, True)
                        ' Layers that report IsUsed True are kept and the result stays False.
                        If DwgLayer.IsUsed = False And DwgLayer.IsErased = False Then
                            Dim obj As DBObject = DwgLayer
                            ' Erase with no argument flags the record as erased; the commit below
                            ' makes that final.
                            obj.Erase()
                            EraseLayer = True
                        End If
                    End If
                End If
                ' Also committed when nothing was erased, since the empty-name and missing-layer
                ' cases reach this point too.
                Tr.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception

        End Try

    End Function

End Class
