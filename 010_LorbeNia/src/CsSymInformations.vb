' Stores symbol information for AutoCAD entities as an indexed list in the "SS_SYM_XRECORD"
' Xrecord, reads it back, and filters entity sets by the object type kept in that record.
' SetInfosItem places an InformationItem's fields at fixed slot numbers, and GetXrdInformations
' reads the same slot numbers back, so the two must stay in step whenever a slot changes.
' GetInformations and SetInformations add entity selection and the reference collection handled by
' CsSymReference around that pair. Option Compare Text makes every = and Select Case string test
' below case-insensitive. AutoCAD errors are reported in message boxes and are not rethrown.
Option Compare Text
Imports SSAcApp = SSAutoCAD24r3.basGeneral
Imports SSADB = SSAwDatas.CsDatabase


Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.GraphicsInterface

Imports System.Windows.Forms

Imports MelviBex


Public Class CsSymInformations
	Public Const DEF_SYMINFO_OBJECTTYPE As String = "SS_SYMBOLE"
	Public Const DEF_SYMINFO_BlockName As String = "SS_SYMBOLE"
	''' <summary>
	''' SetInfosItem writes this value into slot 0 of every record, and GetXrdInformations reads
	''' slot 0 back as AppName.
	''' </summary>
	Public Const DEF_SYMINFO_TARIF As String = "SELREVEL"
	Public Const DEF_SYMINFO_NOARTICLE As String = "999.999"
	Public Const DEF_SYMINFO_DESIGNATION As String = "Symbole SELREVEL"

	''' <summary>
	''' Passes String.Empty as the version, which selects the branch that matches on object type
	''' alone.
	''' </summary>
	Public Shared Function FilterObjectType(ByVal ObjIds As ObjectIdCollection, ByVal XrecordName As String, ByVal TypesName() As String) As ObjectIdCollection
		Return FilterObjectType(ObjIds, XrecordName, TypesName, String.Empty)
	End Function
	''' <summary>Analyse les ObjectId et déduit une collection ne contenant que ceux qui sont passés en paramètre</summary>
	''' <param name="ObjIds">Collection d'ObjectId que l'on souhaite filtrer</param>
	''' <param name="XrecordName">Nom du dictionnaire à vérifier</param>
	''' <param name="TypesName">Tableau des types d'objet que l'on souhaite récupérer ex: {"Bornes - Coffrets", "Eclairage Public"}</param>
	''' <param name="Version">Permet de filtrer sur une version spécifique</param>
	''' <returns>ObjectIdCollection</returns>
	Public Shared Function FilterObjectType(ByVal ObjIds As ObjectIdCollection, ByVal XrecordName As String, ByVal TypesName() As String, ByVal Version As String) As ObjectIdCollection
		' One transaction is opened on the working database for the whole scan, and the Finally
		' block disposes of it whether or not it committed.
		Dim CurDb As Database = HostApplicationServices.WorkingDatabase
		Dim TR As Transaction = CurDb.TransactionManager.StartTransaction
		Dim AcDocEd As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
		Dim AcObjIds As New ObjectIdCollection
		Try
			If ObjIds IsNot Nothing Then
				If ObjIds.Count > 0 Then

					For Each _ObjectId As ObjectId In ObjIds
						' Invalid or erased ids are skipped before any open, so GetObject is only
						' called on live objects.
						If _ObjectId.IsValid And Not _ObjectId.IsErased And Not _ObjectId.IsEffectivelyErased Then
							'Vérifie si _ObjectId existe'
							TR.GetObject(_ObjectId, OpenMode.ForRead, False)

							Dim Ett As Entity = TR.GetObject(_ObjectId, OpenMode.ForRead, False) 'This returns an entity
							' Entities without an extension dictionary cannot carry the record and
							' are left out of the result.
							If Ett.ExtensionDictionary.IsValid Then
								Dim Dict As DBDictionary = TR.GetObject(Ett.ExtensionDictionary, OpenMode.ForRead, False)
								If CsXrecord.ExistDictionary(Dict, XrecordName) Then
									Dim Xrecord As Xrecord = TR.GetObject(Dict.GetAt(XrecordName), OpenMode.ForRead)
									If (Not Xrecord.Data Is Nothing) Then
										Try
											' Slot 40 holds the object type and slot 1 the
											' application version written by SetInfosItem. A
											' record shorter than 41 entries makes the index
											' throw, which the inner Catch logs before moving on
											' to the next id.
											Dim Records() As TypedValue = Xrecord.Data.AsArray
											If Records.Length > 0 Then
												If Version = String.Empty Then
													'Récupère tous les objets ayant le type passé en argument'
													'<Entry ID="40" PropName="ObjectType">Type de l'objet</Entry>
													'<Entry ID="41" PropName="BlockName">Nom du bloc d'insertion</Entry>'
													For Index As Integer = 0 To TypesName.Length - 1
														' The match is case-insensitive, so a stored
														' "eclairage public" matches "Eclairage Public". A
														' type listed twice in TypesName adds the same id
														' twice.
														If (Records(40).Value).ToString = TypesName(Index) Then
															AcObjIds.Add(_ObjectId)
														End If
													Next
												Else
													'Récupère tous les objets ayant le type passé en argument'
													'<Entry ID="40" PropName="ObjectType">Type de l'objet</Entry>
													'<Entry ID="41" PropName="BlockName">Nom du bloc d'insertion</Entry>'
													For Index As Integer = 0 To TypesName.Length - 1
														' Version is compared with slot 1, which
														' SetInfosItem fills from CsFileFolder.GetAppVersion
														' and not from the item's own AppVersion.
														If (Records(40).Value).ToString = TypesName(Index) And (Records(1).Value).ToString = Version Then
															AcObjIds.Add(_ObjectId)
														End If
													Next
												End If
											End If
										Catch exc As System.Exception
											AcDocEd.WriteMessage(vbCrLf & "*Error FilterObjectType > TypedValue*")
										End Try
									End If
								End If
							End If
						End If
					Next
				End If
			End If
			' The commit is reached after a read-only scan. Only an AutoCAD exception leads to
			' Abort.
			TR.Commit()
		Catch exc As Autodesk.AutoCAD.Runtime.Exception
			TR.Abort()
		Finally
			If TR IsNot Nothing Then TR.Dispose()
		End Try
		' A Nothing or empty input collection yields an empty collection, not Nothing.
		Return AcObjIds
	End Function

	''' <summary>
	''' Returns an empty string for a null id or when the entity has no readable record.
	''' NoInfosMessage only decides whether the user is told.
	''' </summary>
	Public Shared Function GetObjectType(ByVal ObjectId As ObjectId, ByVal NoInfosMessage As Boolean) As String
		Dim ObjectType As String = String.Empty
		Dim ItemInfos As InformationItem = Nothing
		If ObjectId <> ObjectId.Null Then
			ItemInfos = GetXrdInformations(ObjectId)
			If ItemInfos Is Nothing Then
				If NoInfosMessage Then MessageBox.Show("Cette Objet ne contient pas d'informations !.", "Informations SELREVEL", MessageBoxButtons.OK, MessageBoxIcon.Information)
			Else
				ObjectType = ItemInfos.ObjectType
			End If
		End If
		Return ObjectType
	End Function

	''' <summary>
	''' Prompts for one entity. Returns Nothing if the user cancels or if the entity has no record.
	''' </summary>
	Public Shared Function GetInformations(ByVal NoInfosMessage As Boolean) As InformationItem
		Dim ItemInfos As InformationItem = Nothing
		Dim _CsSymProperties As New CsSymProperties
		Dim QColl As PropertiesColl

		Dim ObjectId As ObjectId = CsGetEntity.GetEntity(vbCrLf & "Sélectionnez un Objet : ")
		If ObjectId <> ObjectId.Null Then
			If _CsSymProperties.AsProperties(ObjectId) Then
				QColl = _CsSymProperties.GetAt(ObjectId)
				If QColl.Count > 0 Then
					Dim ObjectType As String = _CsSymProperties.ObjectType
					Dim TypeName As String = _CsSymProperties.TypeName

					Dim PosX As Double = CType(QColl.Item(100).Data, Double)
					Dim PosY As Double = CType(QColl.Item(101).Data, Double)
					Dim PosZ As Double = CType(QColl.Item(102).Data, Double)
					Dim Rot As Double = CType(QColl.Item(103).Data, Double)
				End If
			End If
			ItemInfos = GetXrdInformations(ObjectId)
			If ItemInfos Is Nothing Then
				If NoInfosMessage Then MessageBox.Show("Cette Objet ne contient pas d'informations !.", "Informations SELREVEL", MessageBoxButtons.OK, MessageBoxIcon.Information)
			Else
				Dim Coll As ReferenceColl = CsSymReference.GetCollReference(ObjectId)
				If Coll IsNot Nothing Then
					If Coll.Count > 0 Then ItemInfos.Reference = Coll
				End If
			End If
		End If
		Return ItemInfos
	End Function
	''' <summary>
	''' This overload starts from a new, empty InformationItem. A null id or a missing dictionary
	''' therefore returns that empty item, while a dictionary whose record cannot be read returns
	''' Nothing.
	''' </summary>
	Public Shared Function GetInformations(ByVal ObjectId As ObjectId) As InformationItem
		Dim ItemInfos As New InformationItem
		If ObjectId <> ObjectId.Null Then
			'Assure que le XRecord existe'
			If CsXrecord.AsDictionary("SS_SYM_XRECORD", ObjectId) Then
				ItemInfos = GetXrdInformations(ObjectId)

				If ItemInfos IsNot Nothing Then
					Dim Coll As MelviBex.ReferenceColl = CsSymReference.GetCollReference(ObjectId)
					If Coll IsNot Nothing Then
						If Coll.Count > 0 Then ItemInfos.Reference = Coll
					End If
				End If
			End If
		End If
		Return ItemInfos
	End Function

	Public Shared Function GetXrdInformations(ByVal ObjectId As ObjectId) As InformationItem
		'Recupère les informations sommaires'
		Dim ItemInfos As InformationItem = Nothing
		Try
			If ObjectId <> ObjectId.Null Then

				'Récupère les informations du dictionnaire 
				Dim Result As New ArrayList
				' The returned list is indexed by slot number, matching the layout built by
				' SetInfosItem.
				Result = CsXrecord.GetXrecord("SS_SYM_XRECORD", ObjectId)
				If Result.Count > 0 Then
					Dim Item As New InformationItem
					Dim AConvert As TypeView
					' Text other than the four known spellings falls back to TypeView.Tous. The
					' stored "Indéterminée" maps to Tous as well, so Tous survives a write and
					' read cycle.
					Select Case Result.Item(90).ToString
						Case "Indéterminée"
							AConvert = TypeView.Tous
						Case "Côté"
							AConvert = TypeView.Côté
						Case "Dessus"
							AConvert = TypeView.Dessus
						Case "Avant"
							AConvert = TypeView.Avant
						Case Else
							AConvert = TypeView.Tous
					End Select

					' Slot 64 holds the handle written by SetInfosItem. An empty or non-numeric
					' slot becomes 0.
					Item.Handle = GetSymHandle(Result.Item(64))
					Item.AppName = Result.Item(0).ToString
					Item.AppVersion = Result.Item(1).ToString
					Item.AppGroupe = Result.Item(2).ToString
					Item.AppModule = Result.Item(3).ToString
					Item.AppMacro = Result.Item(4).ToString

					' Type, file and block are read from slots 40 and 50 to 53. SetInfosItem also
					' writes BlockName to slot 41 and FileName to slot 49, but those copies are
					' not read here.
					Item.ObjectType = Result.Item(40).ToString
					Item.FilePath = Result.Item(50).ToString
					Item.FileShortPath = Result.Item(51).ToString
					Item.FileName = Result.Item(52).ToString
					Item.BlockName = Result.Item(53).ToString

					Item.NbReference = CInt(Result.Item(42))
					' Slots 43 and 44 are joined with a space and trimmed. A record written by
					' SetInfosItem has the whole tarif in slot 43 and "" in slot 44, so "T12" & "
					' " & "" gives "T12". A record with "T12" and "Rouge" gives "T12 Rouge".
					Item.Tarif = ConvertToNewTarif(Result.Item(43).ToString(), Result.Item(44).ToString())

					Item.NoArticle = Result.Item(45).ToString()
					Item.Désignation = Result.Item(46).ToString()
					Item.TexteEti = Result.Item(47).ToString

					Item.Vue = AConvert


					Item.NoTroncon = CsStringConverter.ConvertToInteger(Result.Item(60).ToString(), 0, 0)
					Item.Longueur = CsStringConverter.ConvertToDouble(Result.Item(61).ToString(), 0, 0)
					' Qte is read with 1, 1 as the extra arguments, where the neighbouring numeric
					' slots pass 0, 0.
					Item.Qte = CsStringConverter.ConvertToDouble(Result.Item(62).ToString(), 1, 1)

					Item.PrpDiamètre = (Result.Item(80).ToString())
					Item.PrpLongueur = CsStringConverter.ConvertToDouble(Result.Item(81).ToString(), 0, 0)
					Item.PrpHdépart = CsStringConverter.ConvertToDouble(Result.Item(82).ToString(), 0, 0)
					Item.PrpHfin = CsStringConverter.ConvertToDouble(Result.Item(83).ToString(), 0, 0)
					Item.PrpLtotal = CsStringConverter.ConvertToDouble(Result.Item(84).ToString(), 0, 0)
					ItemInfos = Item
				End If
			End If
		Catch Ex As Autodesk.AutoCAD.Runtime.Exception
			MessageBox.Show("Erreur lors de la collecte des Informations !." & vbCrLf & Ex.Message, "GetXrdInformations", MessageBoxButtons.OK, MessageBoxIcon.Error)
			ItemInfos = Nothing
		End Try
		Return ItemInfos
	End Function

	Private Shared Function GetSymHandle(ByVal Value As Object) As Long
		Dim result As Long
		' IsNumeric rejects "" and other text, so slots that SetInfosItem left empty give 0. A
		' value of "12345" gives 12345.
		If IsNumeric(Value) Then
			result = Convert.ToInt64(Value)
		Else
			result = 0
		End If
		Return result
	End Function

	''' <summary>
	''' Returns the selected id even when writing failed, and ObjectId.Null when the selection is
	''' cancelled.
	''' </summary>
	Public Shared Function SetInformations(ByVal Item As MelviBex.InformationItem) As ObjectId
		Dim ObjectId As ObjectId = CsGetEntity.GetEntity(vbCrLf & "Sélectionnez un Objet : ")
		If ObjectId <> ObjectId.Null Then
			Try
				' The ArrayList produced by SetInfosItem selects the SetXrdInformations overload
				' that writes the list unchanged.
				SetXrdInformations(ObjectId, SetInfosItem(Item))
				If Item.Reference IsNot Nothing Then
					' References are written only when there are some, so an empty collection
					' leaves any existing reference record untouched.
					If Item.Reference.Count > 0 Then CsSymReference.SetXrdReference(ObjectId, Item.Reference)
				End If
			Catch Ex As Autodesk.AutoCAD.Runtime.Exception
				MessageBox.Show("Erreur lors de l'inscription des Informations !." & vbCrLf & Ex.Message, "SetInformations",
								MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If
		Return ObjectId
	End Function

#Region ""
	''' <summary>
	''' A null id skips the whole block, and the function ends with the default False.
	''' SetXrdInformations catches its own AutoCAD errors, so those do not reach the Catch here.
	''' </summary>
	Public Shared Function SetInformations(ByVal ObjectId As ObjectId, ByVal Item As MelviBex.InformationItem) As Boolean

		If ObjectId <> ObjectId.Null Then
			Try
				SetXrdInformations(ObjectId, SetInfosItem(Item))
				If Item.Reference IsNot Nothing Then
					If Item.Reference.Count > 0 Then CsSymReference.SetXrdReference(ObjectId, Item.Reference)
				End If
				Return True
			Catch Ex As Autodesk.AutoCAD.Runtime.Exception
				MessageBox.Show("Erreur lors de l'inscription des Informations !." & vbCrLf & Ex.Message, "SetInformations", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Return False
			End Try
		End If
	End Function

	Public Shared Function SetInfosItem(ByVal Item As InformationItem) As ArrayList
		Dim CollData As New ArrayList
		Try
			If Item Is Nothing = False Then
				' Fills 101 slots, 0 to 100, with "" so that every fixed index below can be
				' assigned. Slots that are never assigned, such as 10 to 39, 44, 48 and 100, stay
				' "".
				For i As Integer = 0 To 100
					CollData.Add("")
				Next
				Dim AConvert As String
				Select Case Item.Vue
					Case TypeView.Tous
						AConvert = "Indéterminée"
					Case TypeView.Côté
						AConvert = "Côté"
					Case TypeView.Dessus
						AConvert = "Dessus"
					Case TypeView.Avant
						AConvert = "Avant"
					Case Else
						AConvert = "Indéterminée"
				End Select


				'Ajout des champs fixes'
				'Information du module'
				CollData.Item(0) = DEF_SYMINFO_TARIF
				' The stored version always comes from CsFileFolder.GetAppVersion, so
				' Item.AppVersion is not persisted, and FilterObjectType's version filter compares
				' against this value.
				CollData.Item(1) = MelviBex.CsFileFolder.GetAppVersion

				CollData.Item(2) = Item.AppGroupe
				CollData.Item(3) = Item.AppModule
				CollData.Item(4) = Item.AppMacro
				CollData.Item(5) = "RESERVED"
				CollData.Item(6) = "RESERVED"
				CollData.Item(7) = "RESERVED"
				CollData.Item(8) = "RESERVED"
				CollData.Item(9) = "RESERVED"

				'Information de l'objet coté base de données'
				CollData.Item(40) = Item.ObjectType
				CollData.Item(41) = Item.BlockName
				CollData.Item(42) = Item.NbReference
				CollData.Item(43) = Item.Tarif
				CollData.Item(45) = Item.NoArticle
				CollData.Item(46) = Item.Désignation
				CollData.Item(47) = Item.TexteEti
				CollData.Item(49) = Item.FileName
				CollData.Item(50) = Item.FilePath
				CollData.Item(51) = Item.FileShortPath
				CollData.Item(52) = Item.FileName
				CollData.Item(53) = Item.BlockName
				CollData.Item(54) = "RESERVED"
				CollData.Item(55) = "RESERVED"
				CollData.Item(56) = "RESERVED"
				CollData.Item(57) = "RESERVED"
				CollData.Item(58) = "RESERVED"
				CollData.Item(59) = "RESERVED"

				CollData.Item(60) = Item.NoTroncon

				CollData.Item(61) = Item.Longueur
				CollData.Item(62) = Item.Qte
				CollData.Item(63) = "RESERVED"
				' Written as-is so that GetSymHandle can parse it back into a Long on read.
				CollData.Item(64) = Item.Handle
				CollData.Item(65) = "RESERVED"
				CollData.Item(66) = "RESERVED"
				CollData.Item(67) = "RESERVED"
				CollData.Item(68) = "RESERVED"
				CollData.Item(69) = "RESERVED"

				' Slots 70 to 74 hold labels for the property values stored ten slots higher, in
				' 80 to 84.
				CollData.Item(70) = "Diamètre"
				CollData.Item(71) = "Longueur"
				CollData.Item(72) = "Hauteur départ"
				CollData.Item(73) = "Hauteur Fin"
				CollData.Item(74) = "Longueur Totale"
				CollData.Item(75) = "RESERVED"
				CollData.Item(76) = "RESERVED"
				CollData.Item(77) = "RESERVED"
				CollData.Item(78) = "RESERVED"
				CollData.Item(79) = "RESERVED"

				CollData.Item(80) = Item.PrpDiamètre
				CollData.Item(81) = Item.PrpLongueur
				CollData.Item(82) = Item.PrpHdépart
				CollData.Item(83) = Item.PrpHfin
				CollData.Item(84) = Item.PrpLtotal
				CollData.Item(85) = "RESERVED"
				CollData.Item(86) = "RESERVED"
				CollData.Item(87) = "RESERVED"
				CollData.Item(88) = "RESERVED"
				CollData.Item(89) = "RESERVED"

				' The view is stored as text and mapped back to TypeView by GetXrdInformations.
				CollData.Item(90) = AConvert
				CollData.Item(91) = "RESERVED"
				CollData.Item(92) = "RESERVED"
				CollData.Item(93) = "RESERVED"
				CollData.Item(94) = "RESERVED"
				CollData.Item(95) = "RESERVED"
				CollData.Item(96) = "RESERVED"
				CollData.Item(97) = "RESERVED"
				CollData.Item(98) = "RESERVED"
				CollData.Item(99) = "RESERVED"
			End If
		Catch Ex As Autodesk.AutoCAD.Runtime.Exception
			' When Item is Nothing the list comes back empty, and writing it leaves a record that
			' GetXrdInformations treats as having no information.
			MessageBox.Show("Erreur lors de l'inscription des Informations !." & vbCrLf & Ex.Message, "SetInfosItem", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
		Return CollData
	End Function

	Public Shared Sub ClearInformation(ByVal ObjectId As ObjectId, ByVal ClearReferences As Boolean)
		' Removes the symbol record. The reference record in "SS_REF_XRECORD" is removed only when
		' ClearReferences is True.
		CsXrecord.ClearXrecord("SS_SYM_XRECORD", ObjectId)
		If ClearReferences Then CsXrecord.ClearXrecord("SS_REF_XRECORD", ObjectId)
	End Sub

	''' <summary>
	''' TypeView.Tous gives "Tous" here, while SetInfosItem stores it as "Indéterminée". Text from
	''' this function written into slot 90 still reads back as Tous, through GetXrdInformations'
	''' Case Else.
	''' </summary>
	Public Shared Function GetStringTypeView(ByVal Vue As TypeView) As String
		Select Case Vue
			Case TypeView.Avant : Return "Avant"
			Case TypeView.Côté : Return "Côté"
			Case TypeView.Dessus : Return "Dessus"
			Case TypeView.Tous : Return "Tous"
			Case Else : Return "Indéterminée"
		End Select
	End Function

	''' <summary>
	''' Old records kept a tarif number in slot 43 and a colour in slot 44, while new ones keep one
	''' combined string in slot 43. Trim removes the space left when either part is empty.
	''' </summary>
	Private Shared Function ConvertToNewTarif(ByVal Tarif As String, ByVal Matériel As String) As String
		'Old  : <Entry ID="43" PropName="NoTarif">Numéro de tarif</Entry> 
		'		<Entry ID="44" PropName="Matériel">Couleur</Entry>
		'New : <Entry ID="43" PropName="Tarif">TARIF MATERIEL APPLICATION</Entry>
		Return (Tarif & " " & Matériel).Trim
	End Function


#End Region

	''' <summary>
	''' Builds the slot list from the item before writing it, so it needs the InformationItem and
	''' not an ArrayList.
	''' </summary>
	Private Shared Sub SetXrdInformations(ByVal ObjectId As ObjectId, ByVal Item As InformationItem)
		Try
			CsXrecord.SetXrecord("SS_SYM_XRECORD", ObjectId, SetInfosItem(Item))
		Catch Ex As Autodesk.AutoCAD.Runtime.Exception
			MessageBox.Show("Erreur lors de l'inscription des Informations !." & vbCrLf & Ex.Message, "SetXrdInformations", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Writes the prepared slot list under "SS_SYM_XRECORD" without changing it.
	''' </summary>
	Private Shared Sub SetXrdInformations(ByVal ObjectId As ObjectId, ByVal CollData As ArrayList)
		Try
			CsXrecord.SetXrecord("SS_SYM_XRECORD", ObjectId, CollData)
		Catch Ex As Autodesk.AutoCAD.Runtime.Exception
			MessageBox.Show("Erreur lors de l'inscription des Informations !." & vbCrLf & Ex.Message, "SetXrdInformations", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

End Class
