' Copies rows from a source database's client, contact, object, material header and material
' reference tables into typed tables of the target dataset, and writes pending changes back for
' clients, contacts and objects. Each Import method loads its target table through its adapter,
' reads the source table into m_DataTableSource through InitDataReader, and adds a source row only
' when its key is not already in the target table. Progress is reported through StartImport,
' DataRowAdd once per row, DataRowError, DataError and EndImport, with the class fields iAdd,
' iCount and m_StopImport shared by every import and reset at the start of each one. Added rows
' exist only in memory until the matching Update method runs after the Import. Option Compare Text
' makes the version and empty-string comparisons in this file compare as text, ignoring case.
Option Compare Text

Imports System.Data.OleDb
Imports MelviBex
Imports TelreNex.DsDatas

Partial Public Class CsImportData

#Region "Clients"

	''' <summary>
	''' Imports clients keyed on EntryID and returns Success, ErrorImport, or the reader's own
	''' result when the source cannot be opened. A row that fails is reported and skipped, and the
	''' loop goes on. For example, with 10 source rows where 2 keys already exist, 1 row throws
	''' before Rows.Add and 7 are added, EndImport reports 10 processed and 7 added.
	''' </summary>
	Public Function ImportComClient() As ImportDataResult

		Dim iResult As ImportDataResult = ImportDataResult.Success

		Try
			iAdd = 0
			iCount = 0

			' Loading the table and then accepting its changes leaves every existing row
			' Unchanged. Later, GetChanges in UpdateComClient returns only the rows this import
			' adds.
			TblComClient = DaComClient.GetData
			TblComClient.AcceptChanges()

			' If the source cannot be read, the loop never runs, iResult takes the reader's result and
			' EndImport reports zero processed and zero added rows.
			iResult = InitDataReader("SELECT * FROM sCom_Client", "sCom_Client")
			If iResult = ImportDataResult.Success Then

				' The count is stored in a shared field before the loop so that other members of
				' the class can read it while the import runs.
				m_sRowsCount = m_DataTableSource.Rows.Count

				Dim rowComClient As sCom_ClientRow = Nothing
				Dim lstKeysValues(0) As Object

				RaiseEvent StartImport(m_DataTableSource.Rows.Count)
				For i As Integer = 0 To m_DataTableSource.Rows.Count - 1
					Try

						' Exit For leaves the loop before iCount is incremented. A stopped import
						' therefore reports only the rows that were handled before the stop.
						If m_StopImport Then Exit For

						' The key is looked up as a string in a one-element array, which matches a
						' single-column primary key. An empty EntryID is looked up as an empty
						' string, and the new row then gets a fresh Guid. Because of that, several
						' source rows with an empty EntryID can each be added.
						lstKeysValues(0) = m_DataTableSource.Rows(i).Item("EntryID").ToString

						If TblComClient.Rows.Contains(lstKeysValues) = False Then
							rowComClient = TblComClient.NewRow
							With rowComClient
								' NoClient is assigned from the source without conversion. A value
								' that the typed column cannot accept throws, and the row goes to
								' the DataRowError handler.
								.NoClient = m_DataTableSource.Rows(i).Item("NoClient")

								If m_DataTableSource.Rows(i).Item("EntryID").ToString = "" Then
									.EntryID = Guid.NewGuid.ToString
								Else
									.EntryID = m_DataTableSource.Rows(i).Item("EntryID").ToString
								End If

								.Adresse = m_DataTableSource.Rows(i).Item("Adresse").ToString
								.Profession = m_DataTableSource.Rows(i).Item("Profession").ToString
								.CodePostal = m_DataTableSource.Rows(i).Item("CodePostal").ToString
								.Ville = m_DataTableSource.Rows(i).Item("Ville").ToString
								.Catégorie = m_DataTableSource.Rows(i).Item("Catégorie").ToString

								' Only source databases with one of these two version strings
								' supply the extra columns. For any other version, those fields
								' keep the column defaults of the new row.
								Select Case m_DbSourceVersion
									Case "2015.00.00", "2025.00.00"
										.Entête = m_DataTableSource.Rows(i).Item("Entête").ToString
										.Nom = m_DataTableSource.Rows(i).Item("Nom").ToString
										.Prenom = m_DataTableSource.Rows(i).Item("Prenom").ToString
										.Adresse1 = m_DataTableSource.Rows(i).Item("Adresse1").ToString
										.Adresse2 = m_DataTableSource.Rows(i).Item("Adresse2").ToString
										.Canton = m_DataTableSource.Rows(i).Item("Canton").ToString
										.Pays = m_DataTableSource.Rows(i).Item("Pays").ToString
										.Tel = m_DataTableSource.Rows(i).Item("Tel").ToString
										.Natel = m_DataTableSource.Rows(i).Item("Natel").ToString
										.Fax = m_DataTableSource.Rows(i).Item("Fax").ToString
										.Email = m_DataTableSource.Rows(i).Item("Email").ToString
										.URL = m_DataTableSource.Rows(i).Item("URL").ToString
										.Indice = m_DataTableSource.Rows(i).Item("Indice").ToString
										.Commentaires = m_DataTableSource.Rows(i).Item("Commentaires").ToString

										.DateSaisie = CsStringConverter.ConvertDBNullDateOrNull(Of Date)(m_DataTableSource.Rows(i).Item("DateSaisie"), Date.Now)
										.DateModification = CsStringConverter.ConvertDBNullDateOrNull(Of Date)(m_DataTableSource.Rows(i).Item("DateModification"), Date.Now)
								End Select
							End With
							' Rows.Add enforces the table's constraints, so a duplicate or invalid
							' key throws here. iAdd is incremented only after the add succeeds.
							TblComClient.Rows.Add(rowComClient)

							iAdd += 1
						End If
					Catch ex As Exception
						' The failing source row is reported, since rowComClient may be Nothing
						' or a row from an earlier iteration. A row that fails before Rows.Add
						' is not added, and iAdd does not change.
						RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(m_DataTableSource.Rows(i), iAdd, ex))
					End Try

					' iCount grows for every row reached, whether it was added, already present or
					' failed. iAdd grows only for rows actually added.
					iCount += 1
					RaiseEvent DataRowAdd(iAdd, iCount)
				Next

			End If

		Catch ex As Exception
			' Any failure outside the per-row handler, such as an error in GetData, ends the
			' import with ErrorImport. EndImport still fires afterwards with whatever counts were
			' reached.
			RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
			iResult = ImportDataResult.ErrorImport
		End Try

		RaiseEvent EndImport(Me, New ImportDataEndEventArgs(iResult, iCount, iAdd))

		Return iResult
	End Function

	''' <summary>
	''' Sends only the added, changed or deleted client rows to the database through the adapter. It
	''' returns True when there is nothing to send or when the update succeeds. On failure it
	''' returns False and shows the message only when ShowMessage is True.
	''' </summary>
	Public Function UpdateComClient(ByVal ShowMessage As Boolean) As Boolean
		Dim bReturn As Boolean = True
		Try
			Dim ChangedTable As sCom_ClientDataTable = TblComClient.GetChanges

			' GetChanges returns Nothing when the table has no pending changes, so the Nothing
			' test avoids calling Update with no table.
			If ChangedTable IsNot Nothing AndAlso ChangedTable.Count > 0 Then
				DaComClient.Update(ChangedTable)
			End If

		Catch ex As Exception
			bReturn = False
			If ShowMessage = True Then
				MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Clients !." + vbCrLf + vbCrLf + ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End If
		End Try

		Return bReturn
	End Function

#End Region

#Region "Contacts"

	''' <summary>
	''' Same pattern as UpdateComClient, applied to contact rows: only pending changes are sent, and
	''' a failure gives False with an optional message box.
	''' </summary>
	Public Function UpdateComContact(ByVal ShowMessage As Boolean) As Boolean
		Dim bReturn As Boolean = True
		Try
			Dim ChangedTable As sCom_ContactDataTable = TblComContact.GetChanges

			If ChangedTable IsNot Nothing AndAlso ChangedTable.Count > 0 Then
				DaComContact.Update(ChangedTable)
			End If

		Catch ex As Exception
			bReturn = False
			If ShowMessage = True Then
				MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Contacts !." + vbCrLf + vbCrLf + ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End If
		End Try

		Return bReturn
	End Function

	''' <summary>
	''' Imports contacts keyed on the combination of client number, last name and first name. A
	''' source row whose three values match an existing contact is skipped, even if its other
	''' columns differ.
	''' </summary>
	Public Function ImportComContact() As ImportDataResult

		Dim iResult As ImportDataResult = ImportDataResult.Success

		Try
			iAdd = 0
			iCount = 0

			TblComContact = DaComContact.GetData
			TblComContact.AcceptChanges()

			If InitDataReader("SELECT * FROM sCom_Contact", "sCom_Contact") = ImportDataResult.Success Then

				m_sRowsCount = m_DataTableSource.Rows.Count

				Dim rowComContact As sCom_ContactRow = Nothing
				' A VB upper bound of 2 gives three elements. Their order must match the order of
				' the primary key columns for Contains to find a row.
				Dim lstKeysValues(2) As Object

				RaiseEvent StartImport(m_DataTableSource.Rows.Count)
				For i As Integer = 0 To m_DataTableSource.Rows.Count - 1
					Try

						If m_StopImport Then Exit For

						lstKeysValues(0) = m_DataTableSource.Rows(i).Item("NoClient").ToString
						lstKeysValues(1) = m_DataTableSource.Rows(i).Item("Nom").ToString
						lstKeysValues(2) = m_DataTableSource.Rows(i).Item("Prenom").ToString

						If TblComContact.Rows.Contains(lstKeysValues) = False Then
							rowComContact = TblComContact.NewRow
							With rowComContact
								.NoClient = m_DataTableSource.Rows(i).Item("NoClient")
								.Nom = m_DataTableSource.Rows(i).Item("Nom").ToString
								.Prenom = m_DataTableSource.Rows(i).Item("Prenom").ToString
								.Tel = m_DataTableSource.Rows(i).Item("Tel").ToString
								.Natel = m_DataTableSource.Rows(i).Item("Natel").ToString
								.Fax = m_DataTableSource.Rows(i).Item("Fax").ToString
								.Email = m_DataTableSource.Rows(i).Item("Email").ToString

								Select Case m_DbSourceVersion
									Case "2015.00.00", "2025.00.00"
										.Entête = m_DataTableSource.Rows(i).Item("Entête").ToString
										.Commentaires = m_DataTableSource.Rows(i).Item("Commentaires").ToString

										.DateSaisie = CsStringConverter.ConvertDBNullDateOrNull(Of Date)(m_DataTableSource.Rows(i).Item("DateSaisie"), Date.Now)
										.DateModification = CsStringConverter.ConvertDBNullDateOrNull(Of Date)(m_DataTableSource.Rows(i).Item("DateModification"), Date.Now)

										' Without this test, a DBNull birth date would fail
										' Convert.ToDateTime and the whole contact would be
										' rejected. A null date is left unset instead.
										If m_DataTableSource.Rows(i).Item("DateNaissance") IsNot DBNull.Value Then
											.DateNaissance = Convert.ToDateTime(m_DataTableSource.Rows(i).Item("DateNaissance"))
										End If
								End Select
							End With
							TblComContact.Rows.Add(rowComContact)

							iAdd += 1
						End If
					Catch ex As Exception
						RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(rowComContact, iAdd, ex))
					End Try

					iCount += 1
					RaiseEvent DataRowAdd(iAdd, iCount)
				Next

			End If

		Catch ex As Exception
			RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
			iResult = ImportDataResult.ErrorImport
		End Try

		RaiseEvent EndImport(Me, New ImportDataEndEventArgs(iResult, iCount, iAdd))

		Return iResult
	End Function

#End Region

#Region "Objets"

	''' <summary>
	''' Imports objects keyed on NoAffaire alone, passed to Contains as a single value rather than
	''' an array. No column here depends on the source version.
	''' </summary>
	Public Function ImportComObjet() As ImportDataResult

		Dim iResult As ImportDataResult = ImportDataResult.Success

		Try
			iAdd = 0
			iCount = 0

			TblComObjet = DaComObjet.GetData
			TblComObjet.AcceptChanges()

			If InitDataReader("SELECT * FROM sCom_Objet", "sCom_Objet") = ImportDataResult.Success Then

				m_sRowsCount = m_DataTableSource.Rows.Count

				Dim rowComObjet As sCom_ObjetRow = Nothing

				RaiseEvent StartImport(m_DataTableSource.Rows.Count)
				For i As Integer = 0 To m_DataTableSource.Rows.Count - 1
					Try

						If m_StopImport Then Exit For

						If TblComObjet.Rows.Contains(m_DataTableSource.Rows(i).Item("NoAffaire").ToString) = False Then
							rowComObjet = TblComObjet.NewRow
							With rowComObjet
								.NoAffaire = m_DataTableSource.Rows(i).Item("NoAffaire").ToString
								.NoClient = m_DataTableSource.Rows(i).Item("NoClient")
								.Objet = m_DataTableSource.Rows(i).Item("Objet").ToString
								.Adresse = m_DataTableSource.Rows(i).Item("Adresse").ToString
								.CodePostal = m_DataTableSource.Rows(i).Item("CodePostal").ToString
								.Ville = m_DataTableSource.Rows(i).Item("Ville").ToString
								.Canton = m_DataTableSource.Rows(i).Item("Canton").ToString

							End With
							TblComObjet.Rows.Add(rowComObjet)

							iAdd += 1
						End If
					Catch ex As Exception
						RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(rowComObjet, iAdd, ex))
					End Try

					iCount += 1
					RaiseEvent DataRowAdd(iAdd, iCount)
				Next

			End If

		Catch ex As Exception
			RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
			iResult = ImportDataResult.ErrorImport
		End Try

		RaiseEvent EndImport(Me, New ImportDataEndEventArgs(iResult, iCount, iAdd))

		Return iResult
	End Function

	''' <summary>
	''' Writes pending object rows back through the adapter, using the same True/False and optional
	''' message rules as UpdateComClient.
	''' </summary>
	Public Function UpdateComObjet(ByVal ShowMessage As Boolean) As Boolean
		Dim bReturn As Boolean = True
		Try
			Dim ChangedTable As sCom_ObjetDataTable = TblComObjet.GetChanges

			If ChangedTable IsNot Nothing AndAlso ChangedTable.Count > 0 Then
				DaComObjet.Update(ChangedTable)
			End If

		Catch ex As Exception
			bReturn = False
			If ShowMessage = True Then
				MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Objets !." + vbCrLf + vbCrLf + ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End If
		End Try

		Return bReturn
	End Function

#End Region

#Region "Matériel Entête"

	''' <summary>
	''' Imports material headers keyed on NoSortie. The fields after the Select block (date, object,
	''' site and designation) are copied for every source version, and only quantities, drawing,
	''' client, surcharges and remarks depend on it.
	''' </summary>
	Public Function ImportMatEntête() As ImportDataResult

		Dim iResult As ImportDataResult = ImportDataResult.Success

		Try
			iAdd = 0
			iCount = 0

			TblMatEntete = DaMatEntete.GetData
			TblMatEntete.AcceptChanges()

			If InitDataReader("SELECT * FROM sMat_Entete", "sMat_Entete") = ImportDataResult.Success Then

				m_sRowsCount = m_DataTableSource.Rows.Count

				Dim sNoSortie As String = String.Empty
				Dim rowMatEntete As sMat_EnteteRow = Nothing
				Dim lstKeysValues(0) As Object

				RaiseEvent StartImport(m_DataTableSource.Rows.Count)
				For i As Integer = 0 To m_DataTableSource.Rows.Count - 1

					Try

						If m_StopImport Then Exit For

						' The key is read once and reused both for the lookup and for the new
						' row's NoSortie.
						sNoSortie = m_DataTableSource.Rows(i).Item("NoSortie").ToString
						lstKeysValues(0) = sNoSortie

						If TblMatEntete.Rows.Contains(lstKeysValues) = False Then
							rowMatEntete = TblMatEntete.NewRow
							With rowMatEntete
								' NoSortie is the lookup key above and is copied for every
								' source version.
								.NoSortie = sNoSortie
								Select Case m_DbSourceVersion
									Case "2015.00.00", "2025.00.00"
										.NoSortie = m_DataTableSource.Rows(i).Item("NoSortie").ToString
										.Qte = m_DataTableSource.Rows(i).Item("Qte")
										.DwgName = m_DataTableSource.Rows(i).Item("DwgName").ToString
										.NoClient = CsStringConverter.ConvertDBNullOrEmpty(Of Integer)(m_DataTableSource.Rows(i).Item("NoClient"), 0)
										.NoAffaire = m_DataTableSource.Rows(i).Item("NoAffaire").ToString
										.RemLstMat = m_DataTableSource.Rows(i).Item("RemLstMat").ToString
										.RemLstPref = m_DataTableSource.Rows(i).Item("RemLstPref").ToString
										.MajorationMat = m_DataTableSource.Rows(i).Item("MajorationMat")
										.MajorationPref = m_DataTableSource.Rows(i).Item("MajorationPref")

								End Select
								' _Date is assigned raw. A source value that the date column
								' cannot take throws, and the row is reported through
								' DataRowError.
								._Date = m_DataTableSource.Rows(i).Item("Date")
								.Objet = m_DataTableSource.Rows(i).Item("Objet").ToString
								.Chantier = m_DataTableSource.Rows(i).Item("Chantier").ToString
								.Désignation = m_DataTableSource.Rows(i).Item("Désignation").ToString
							End With

							TblMatEntete.Rows.Add(rowMatEntete)

							iAdd += 1
						End If
					Catch ex As Exception
						RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(rowMatEntete, iAdd, ex))
					End Try

					iCount += 1
					RaiseEvent DataRowAdd(iAdd, iCount)
				Next

			End If

		Catch ex As Exception
			RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
			iResult = ImportDataResult.ErrorImport
		End Try

		RaiseEvent EndImport(Me, New ImportDataEndEventArgs(iResult, iCount, iAdd))

		Return iResult
	End Function

	''' <summary>
	''' Imports material reference lines keyed on the pair NoSortie and Index. The same Index can
	''' therefore appear under different NoSortie values, and the same NoSortie under different
	''' Index values.
	''' </summary>
	Public Function ImportMatReference() As ImportDataResult

		Dim iResult As ImportDataResult = ImportDataResult.Success

		Try
			iAdd = 0
			iCount = 0

			TblMatReference = DaMatReference.GetData
			TblMatReference.AcceptChanges()

			If InitDataReader("SELECT * FROM sMat_Reference", "sMat_Reference") = ImportDataResult.Success Then

				m_sRowsCount = m_DataTableSource.Rows.Count

				Dim sNoSortie As String = String.Empty
				Dim nIndex As Integer = 0
				Dim rowMatReference As sMat_ReferenceRow = Nothing
				' An upper bound of 1 gives two elements, in the order NoSortie then Index,
				' matching the composite key.
				Dim lstKeysValues(1) As Object

				RaiseEvent StartImport(m_DataTableSource.Rows.Count)
				For i As Integer = 0 To m_DataTableSource.Rows.Count - 1
					Try
						If m_StopImport Then Exit For

						sNoSortie = m_DataTableSource.Rows(i).Item("NoSortie").ToString
						' Index is converted implicitly to Integer. A null or non-numeric source
						' value throws here, before any row is created, and the row is counted but
						' not added.
						nIndex = m_DataTableSource.Rows(i).Item("Index")
						lstKeysValues(0) = sNoSortie
						lstKeysValues(1) = nIndex

						If TblMatReference.Rows.Contains(lstKeysValues) = False Then

							rowMatReference = TblMatReference.NewRow
							With rowMatReference
								.NoSortie = sNoSortie
								.Index = m_DataTableSource.Rows(i).Item("Index")
								.Handle = CsStringConverter.ConvertDBNull(Of Integer)(m_DataTableSource.Rows(i).Item("Handle"), 0)
								.NoTarifCAN = CsStringConverter.ConvertToShort(m_DataTableSource.Rows(i).Item("NoTarifCAN").ToString, 0, 0)
								.NoCAN = CsStringConverter.ConvertToSingle(m_DataTableSource.Rows(i).Item("NoCAN").ToString, 0, 0)
								.NoArticle = m_DataTableSource.Rows(i).Item("NoArticle").ToString
								.Qte = m_DataTableSource.Rows(i).Item("Qte")
								.Désignation = m_DataTableSource.Rows(i).Item("Désignation").ToString
								.Unité = m_DataTableSource.Rows(i).Item("Unité").ToString
								.EDV = m_DataTableSource.Rows(i).Item("EDV")
								.Dimension = m_DataTableSource.Rows(i).Item("Dimension").ToString
								.NoTroncon = m_DataTableSource.Rows(i).Item("NoTroncon")
								.Longueur = m_DataTableSource.Rows(i).Item("Longueur")

								' Price and tariff columns are read only from sources with these
								' version strings. Rows from other versions keep the column
								' defaults for them.
								Select Case m_DbSourceVersion
									Case "2015.00.00", "2025.00.00"
										.ObjectType = m_DataTableSource.Rows(i).Item("ObjectType").ToString
										.Tarif = m_DataTableSource.Rows(i).Item("Tarif").ToString
										.PrixNet = m_DataTableSource.Rows(i).Item("PrixNet")
										.PrixBrut = m_DataTableSource.Rows(i).Item("PrixBrut")
										.PrixPrefab = m_DataTableSource.Rows(i).Item("PrixPrefab")
										.PrixTotal = m_DataTableSource.Rows(i).Item("PrixTotal")
								End Select

							End With
							TblMatReference.Rows.Add(rowMatReference)

							iAdd += 1
						End If
					Catch ex As Exception
						RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(rowMatReference, iAdd, ex))
					End Try

					iCount += 1
					RaiseEvent DataRowAdd(iAdd, iCount)
				Next
			End If

		Catch ex As Exception
			RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
			iResult = ImportDataResult.ErrorImport
		End Try

		RaiseEvent EndImport(Me, New ImportDataEndEventArgs(iResult, iCount, iAdd))

		Return iResult
	End Function

#End Region


End Class
