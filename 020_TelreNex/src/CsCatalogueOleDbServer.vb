' Loads, checks and saves a catalogue of article tariffs kept in .accdb files read through OLE DB,
' holding every loaded table in one typed DsCatalogue dataset. On construction, GetCatalogues
' scans the catalogue folder and builds a list that maps each tariff to its database file. The
' current tariff is read from the user's registry by GetCurTarif, and SetCurTarif then opens a
' CsCatalogueOleDbConnection on that tariff's file. InitAdapter points every table adapter at that
' connection, and FillDataTables reads the tables, repairs links between them in CtrlDatas and,
' when constraints fail, removes and logs the bad rows in ControlConstraints. Edits go back
' through UpdateCatalogue or the per-table Create and Update methods, while the Progress and
' DataLoad events report each step.
Option Compare Text
Option Strict On
Option Explicit On

Imports TelreNex.DsCatalogueTableAdapters
Imports System.Data.OleDb

''' <summary>
''' Because Option Compare Text is set, every = and &lt;&gt; between strings in this class ignores
''' case, including the Tarif checks and the Select Case on table names. DataTable lookups with
''' Contains, Find and Select follow the dataset's own case settings instead.
''' </summary>
Public Class CsCatalogueOleDbServer
#Region "Shared CsCatalogueServer"
	''' <summary>
	''' Both shared properties create this instance on first access with LoadCatalogue False. The
	''' shared dataset therefore stays empty until some caller runs FillDatas on it.
	''' </summary>
	Private Shared _SharedCatalogueServer As CsCatalogueOleDbServer
	Public Shared ReadOnly Property SharedCatalogueServer() As CsCatalogueOleDbServer
		Get
			If _SharedCatalogueServer Is Nothing Then
				_SharedCatalogueServer = New CsCatalogueOleDbServer(False, True)
			End If
			Return _SharedCatalogueServer
		End Get
	End Property
	''' <summary>
	''' Returns the dataset of the same single shared instance that SharedCatalogueServer exposes,
	''' creating that instance first if needed.
	''' </summary>
	Public Shared ReadOnly Property SharedDsCatalogue() As DsCatalogue
		Get
			If _SharedCatalogueServer Is Nothing Then
				_SharedCatalogueServer = New CsCatalogueOleDbServer(False, True)
			End If
			Return _SharedCatalogueServer.DataSetCatalogue
		End Get
	End Property
#End Region

	Public Event DataLoad(ByVal sender As Object, ByVal MsgLoading As String)
	''' <summary>
	''' Each DataServerProgressEventArgs built in this class passes a total as its third argument
	''' and a step index as its fourth. FillDataTables and CtrlDatas pass True as the last argument
	''' only on their opening call. Each run ends with a step 0 call.
	''' </summary>
	Public Event Progress(ByVal sender As Object, ByVal e As DataServerProgressEventArgs)
	Public Event DataUpdated(ByVal sender As Object, ByVal e As UpdateDataEndEventArgs)
	Public Event InitRowsUpdate(ByVal sender As Object, ByVal e As DataServerProgressEventArgs)
	''' <summary>
	''' Raised by OnRowUpdated with the running count kept in iCount, which UpdateCatalogue resets
	''' to 0 before it saves.
	''' </summary>
	Public Event RowUpdated(ByVal RowsUpdated As Integer)

	''' <summary>
	''' GetCurTarif passes this as the fallback value when the registry holds no Tarif entry.
	''' </summary>
	Public Const DEF_CATALOGUE_TARIF_NAME As String = "SELREVEL"
#Region " Class Variables "
	''' <summary>
	''' Replaced whenever the current tariff changes (SetTarif, SetCurTarif, FillDatas) and once for
	''' each file scanned in GetCatalogues. After a scan it points at the last file read, which is
	''' why the constructors call SetCurTarif after GetCatalogues.
	''' </summary>
	Private m_NewOleDbConnection As CsCatalogueOleDbConnection
	''' <summary>
	''' These four fields mirror m_NewOleDbConnection and are copied in a With block every time that
	''' connection is replaced. They must be refreshed together, or the properties would describe
	''' another file than the one the adapters use.
	''' </summary>
	Private m_CatalogueBaseName As String
	Private m_VersionCatalogueBase As String
	Private m_CatalogueBaseIsValid As Boolean
	''' <summary>
	''' The connection used by FillDataTables, TableExist, CtrlDatas and the Update methods.
	''' FillDataTables and CtrlDatas close it in their Finally blocks if it was left open.
	''' </summary>
	Private m_CnCatalogue As OleDbConnection
	''' <summary>
	''' Holds the rows of every tariff loaded so far. A fill with ClearBeforeFill False adds the
	''' tables of another file beside the ones already there.
	''' </summary>
	Private Ds_Catalogue As New DsCatalogue
	''' <summary>
	''' GetCatalogues also uses this adapter to read each scanned file and sets its Connection
	''' there. InitAdapter points it back at the current file.
	''' </summary>
	Private DaArticleTarif As New Article_TarifsTableAdapter
	Private DaArticleTexte As New Article_TexteTableAdapter
	Private DaArticlePrix As New Article_PrixTableAdapter
	Private DaArticleUnité As New Article_UnitéTableAdapter
	Private DaArticleDimension As New Article_DimensionTableAdapter
	Private DaArticleTabelles As New Article_TabellesTableAdapter
	Private DaArticleSettings As New Article_Tarifs_SettingsTableAdapter
	''' <summary>
	''' m_TexteRow and m_PrixRows hold the result of the last article lookup. Each GetNoArticle call
	''' resets both to Nothing first.
	''' </summary>
	Private m_TexteRow As DsCatalogue.Article_TexteRow
	Private m_PrixRows() As DsCatalogue.Article_PrixRow
	Private NewArticlePrix As New DsCatalogue.Article_PrixDataTable
	Private m_DatasLoaded As Boolean
	Private m_StatusMessage As String = String.Empty
	''' <summary>
	''' Set True only when re-enabling constraints after a fill raises a ConstraintException. Reset
	''' at the start of each FillDataTables.
	''' </summary>
	Private m_ErrorContraints As Boolean = False
	''' <summary>
	''' The folder scanned for *.accdb files. The DataErrors log folder of ControlConstraints is
	''' also created under it.
	''' </summary>
	Private m_CataloguePath As String
	''' <summary>
	''' The key of the current tariff. The methods that change it also write it to HKEY_CURRENT_USER
	''' under SSCATALOGUE, value Tarif.
	''' </summary>
	Private m_Tarif As String
	Private TblArticleInfos As DsCatalogue.Article_TarifsDataTable
	''' <summary>
	''' Keyed on Tarif alone, with one row per tariff whose DataBaseName is the full path of its
	''' file. When two files hold the same tariff, the first file scanned is the one kept.
	''' </summary>
	Private m_TblListCatalogue As New DsCatalogue.TblListCatalogueDataTable
	Private m_Files() As String
	''' <summary>
	''' Used in UpdateCatalogue first as the total number of changed rows and then as the running
	''' count for RowUpdated.
	''' </summary>
	Private iCount As Integer = 0
	''' <summary>
	''' Row counts returned by the adapters during the last UpdateCatalogue, summed over all tables.
	''' </summary>
	Private m_DatasModified As Integer
	Private m_DatasDeleted As Integer
	Private m_DatasAdded As Integer
	Private MAX_ERRORS_TO_LOG As Integer = 1000

#End Region

#Region "Constructeurs"

	''' <summary>
	''' With an empty name, this picks the current tariff and binds the adapters but does not fill
	''' any table. With a name, it only opens that file: InitAdapter is not called, and the mirrored
	''' fields keep whatever GetCatalogues left from its last scanned file.
	''' </summary>
	Sub New(Optional CatalogueBaseFullName As String = "")

		m_CataloguePath = MelviBex.CsFileFolder.GetCataloguePath
		' GetCatalogues rebuilds m_TblListCatalogue in place and returns that same table, so this
		' assignment keeps the shared reference.
		m_TblListCatalogue = GetCatalogues(m_CataloguePath)
		If CatalogueBaseFullName = String.Empty Then
			If m_TblListCatalogue.Rows.Count > 0 Then
				' The order is required: GetCurTarif chooses m_Tarif from the registry or from the
				' first listed tariff, and SetCurTarif then opens the connection on that tariff's
				' file.
				GetCurTarif()
				SetCurTarif()
				With Me.m_NewOleDbConnection
					m_CatalogueBaseName = .CatalogueBaseName
					m_VersionCatalogueBase = .VersionCatalogueBase
					m_CatalogueBaseIsValid = .CatalogueBaseIsValid
					m_CnCatalogue = .Connection

				End With
				' The adapters are bound only to a file that CsCatalogueOleDbConnection reports as
				' valid.
				If m_NewOleDbConnection.CatalogueBaseIsValid Then
					InitAdapter(True)
				End If

			End If
		Else
			m_NewOleDbConnection = New CsCatalogueOleDbConnection(CatalogueBaseFullName, False, True)
		End If


	End Sub

	''' <summary>
	''' The shared instance uses this constructor. When LoadCatalogue is False, nothing is filled
	''' and the adapters stay unbound until FillDatas binds them through InitAdapter.
	''' </summary>
	Sub New(ByVal LoadCatalogue As Boolean, ByVal CloseConnection As Boolean)

		m_CataloguePath = MelviBex.CsFileFolder.GetCataloguePath

		m_TblListCatalogue = GetCatalogues(m_CataloguePath)
		' The Nothing check covers an empty catalogue path, for which GetCatalogues returns
		' Nothing.
		If m_TblListCatalogue IsNot Nothing AndAlso m_TblListCatalogue.Rows.Count > 0 Then
			GetCurTarif()
			SetCurTarif()
			With Me.m_NewOleDbConnection
				m_CatalogueBaseName = .CatalogueBaseName
				m_VersionCatalogueBase = .VersionCatalogueBase
				m_CatalogueBaseIsValid = .CatalogueBaseIsValid
				m_CnCatalogue = .Connection

			End With
			If m_NewOleDbConnection.CatalogueBaseIsValid And LoadCatalogue Then
				InitAdapter(True)
				' m_DatasLoaded takes the result of FillDataTables, which is False when no
				' connection exists or loading failed.
				m_DatasLoaded = FillDataTables()
			End If

		End If

	End Sub

#End Region

#Region "Properties"

	Public ReadOnly Property CatalogueOleDbConnection() As CsCatalogueOleDbConnection
		Get
			Return m_NewOleDbConnection
		End Get
	End Property

	Public ReadOnly Property CatalogueBaseName() As String
		Get
			Return m_CatalogueBaseName
		End Get
	End Property

	Public ReadOnly Property VersionCatalogueBase() As String
		Get
			Return m_VersionCatalogueBase
		End Get
	End Property

	Public ReadOnly Property CatalogueBaseIsValid() As Boolean
		Get
			Return m_CatalogueBaseIsValid
		End Get
	End Property

#Region "m_DataLoaded"

	Public ReadOnly Property DataLoaded() As Boolean
		Get
			Return m_DatasLoaded
		End Get
	End Property

#End Region
#Region "Connection SQL"

	''' <summary>
	''' This returns the connection of the current tariff only. It is replaced on each tariff
	''' switch, so a reference kept by a caller still points at the previous file.
	''' </summary>
	Public ReadOnly Property Connection() As OleDbConnection
		Get
			Return m_CnCatalogue
		End Get
	End Property


#End Region
#Region "DataSetCatalogue"

	''' <summary>
	''' Le DataSetCatalogue contenant toute la base de données
	''' </summary>
	Public ReadOnly Property DataSetCatalogue() As DsCatalogue
		Get
			Return Ds_Catalogue
		End Get
	End Property

#End Region
#Region "Article_Tarifs"

	Public ReadOnly Property TarifsDataTable() As DsCatalogue.Article_TarifsDataTable
		Get
			Return Ds_Catalogue.Article_Tarifs
		End Get
	End Property

#End Region
#Region "Article_Texte"

	Public ReadOnly Property TexteDataTable() As DsCatalogue.Article_TexteDataTable
		Get
			Return Ds_Catalogue.Article_Texte
		End Get
	End Property

#End Region
#Region "Article_Prix"

	Public ReadOnly Property PrixDataTable() As DsCatalogue.Article_PrixDataTable
		Get
			Return Ds_Catalogue.Article_Prix
		End Get
	End Property

#End Region

#Region "Article_Unité"

	Public ReadOnly Property UnitéDataTable() As DsCatalogue.Article_UnitéDataTable
		Get
			Return Ds_Catalogue.Article_Unité
		End Get
	End Property

#End Region
#Region "Article_Dimension"

	Public ReadOnly Property DimensionDataTable() As DsCatalogue.Article_DimensionDataTable
		Get
			Return Ds_Catalogue.Article_Dimension
		End Get
	End Property

#End Region
#Region "Article_Tabelles"

	Public ReadOnly Property TabellesDataTable() As DsCatalogue.Article_TabellesDataTable
		Get
			Return Ds_Catalogue.Article_Tabelles
		End Get
	End Property

#End Region
#Region "Recherche Article"

	''' <summary>
	''' Nothing when the last lookup found no text row or the tariff was empty.
	''' </summary>
	Public ReadOnly Property TexteRow() As DsCatalogue.Article_TexteRow
		Get
			Return m_TexteRow
		End Get
	End Property

	''' <summary>
	''' All price rows of the last article found. This may be an empty array, and it is Nothing when
	''' the text row was not found.
	''' </summary>
	Public ReadOnly Property PrixRows() As DsCatalogue.Article_PrixRow()
		Get
			Return m_PrixRows
		End Get
	End Property

#End Region

	''' <summary>
	''' Setting this does not rescan. GetCatalogues() uses the new folder on its next call.
	''' </summary>
	Public Property CatalogueDir() As String
		Get
			Return m_CataloguePath
		End Get
		Set(ByVal Value As String)
			m_CataloguePath = Value
		End Set
	End Property

	''' <summary>
	''' The setter only changes the field. Unlike SetTarif, it neither reopens the connection nor
	''' writes the registry.
	''' </summary>
	Public Property Tarif() As String
		Get
			Return m_Tarif
		End Get
		Set(ByVal Value As String)
			m_Tarif = Value
		End Set
	End Property

	Public Property TblListCatalogue() As DsCatalogue.TblListCatalogueDataTable
		Get
			Return m_TblListCatalogue
		End Get
		Set(ByVal Value As DsCatalogue.TblListCatalogueDataTable)
			m_TblListCatalogue = Value
		End Set
	End Property


	Public ReadOnly Property ErrorContraints() As Boolean
		Get
			Return m_ErrorContraints
		End Get
	End Property

#End Region
#Region "Ajout TARIF"

	''' <summary>
	''' Adds the tariff row and writes it at once to the current file. The new tariff becomes
	''' current, units 0 to 20 are seeded and CtrlDatas adds its default dimension, settings and
	''' tabelle rows. Returns True on success, and the default False when Article_Tarifs is Nothing
	''' or an error message was shown. m_TblListCatalogue is not updated, so ExistTarif does not see
	''' the new tariff until GetCatalogues scans again.
	''' </summary>
	Public Function CreateNewTarif(ByVal Tarif As String, _
	  ByVal Information As String, ByVal NoTarif As String, ByVal URL As String) As Boolean
		Try
			Dim NewRow As DsCatalogue.Article_TarifsRow
			If Ds_Catalogue.Article_Tarifs IsNot Nothing Then
				NewRow = DirectCast(Ds_Catalogue.Article_Tarifs.NewRow, DsCatalogue.Article_TarifsRow)
				NewRow.Tarif = Tarif
				NewRow.Information = Information
				NewRow.NoTarif = NoTarif
				NewRow.URL = URL
				NewRow.IdList = 0
				' IdYear takes the current calendar year, converted to Short.
				NewRow.IdYear = CShort(Date.Now.Year)

				Ds_Catalogue.Article_Tarifs.Rows.Add(NewRow)
				' The row goes into whichever file the current connection points at, so the tariff
				' is created in the current tariff's database.
				DaArticleTarif.Connection = Me.CatalogueOleDbConnection.Connection
				DaArticleTarif.Update(Ds_Catalogue.Article_Tarifs)
				m_Tarif = Tarif
				SetDefautUnité()
				CtrlDatas()

				Return True

			End If
		Catch Ex As Exception
			MessageBox.Show("Erreur lors de la création d'un Tarif !." & ControlChars.CrLf & Ex.Message, "Error CreateNewTarif", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

	End Function

#End Region

#Region "Recherche Article"
	''' <summary>
	''' Retourne le texte d'un article
	''' </summary>
	''' <param name="NoArticle">No de l'article</param>
	''' <remarks>Le SetTarif doit être connu</remarks>
	Public Function GetNoArticle(ByVal NoArticle As String) As DsCatalogue.Article_TexteRow
		' Exceptions are swallowed here, so any failure simply yields Nothing.
		Try
			m_TexteRow = Nothing
			m_PrixRows = Nothing
			' With an empty current tariff, no lookup is done and the result is Nothing.
			If Me.Tarif <> String.Empty Then
				GetArticleTexte(m_Tarif, NoArticle)
			End If

		Catch Ex As Exception

		End Try

		Return m_TexteRow

	End Function

	''' <summary>
	''' Retourne le texte d'un article
	''' </summary>
	''' <param name="NoArticle">No de l'article</param>
	Public Function GetNoArticle(ByVal Tarif As String, ByVal NoArticle As String) As DsCatalogue.Article_TexteRow
		' Same as the other overload but uses the given tariff, which need not be current and is
		' loaded on demand. m_Tarif is changed only if that load happens.
		Try
			m_TexteRow = Nothing
			m_PrixRows = Nothing
			If Tarif <> String.Empty Then
				GetArticleTexte(Tarif, NoArticle)
			End If
		Catch Ex As Exception

		End Try

		Return m_TexteRow

	End Function

	''' <summary>
	''' When the tariff is not in the dataset yet, it is loaded with ClearBeforeFill False. This
	''' keeps the tariffs already loaded from other files and makes the new one current.
	''' </summary>
	Private Sub GetArticleTexte(ByVal Tarif As String, ByVal NoArticle As String)
		If Not Ds_Catalogue.Article_Tarifs.Rows.Contains(Tarif) Then
			FillDatas(Tarif, False, True)
		End If
		Dim Filter As String
		' Single quotes are doubled for the Select filter. For example, NoArticle A'1 becomes
		' 'A''1'.
		Filter = "Tarif ='" & Replace(Tarif, "'", "''") & "' And NoArticle='" & Replace(NoArticle, "'", "''") & "'"

		Try
			If Ds_Catalogue.Article_Texte IsNot Nothing AndAlso Ds_Catalogue.Article_Texte.Rows.Count > 0 Then

				' Find uses the composite key in the order Tarif, NoArticle, which must match the
				' primary key of Article_Texte.
				m_TexteRow = DirectCast(Ds_Catalogue.Article_Texte.Rows.Find(New Object() {Tarif, NoArticle}), DsCatalogue.Article_TexteRow)
				' Prices are looked up only when the text row exists. Otherwise m_PrixRows stays
				' Nothing.
				If m_TexteRow IsNot Nothing And Ds_Catalogue.Article_Prix IsNot Nothing Then
					m_PrixRows = DirectCast(Ds_Catalogue.Article_Prix.Select(Filter), DsCatalogue.Article_PrixRow())
				End If
			End If
		Catch Ex As Exception

		End Try

	End Sub


#End Region

#Region "FillDatas"

	''' <summary>
	''' Gives every adapter the same connection and the same ClearBeforeFill value. It must run
	''' after each new connection and before any Fill, otherwise the adapters would still read the
	''' previous file.
	''' </summary>
	Private Sub InitAdapter(ByVal ClearBeforeFill As Boolean)
		'==================================================
		DaArticleTabelles.ClearBeforeFill = ClearBeforeFill
		DaArticleTabelles.Connection = m_NewOleDbConnection.Connection
		'==================================================
		DaArticleTarif.ClearBeforeFill = ClearBeforeFill
		DaArticleTarif.Connection = m_NewOleDbConnection.Connection
		'==================================================
		DaArticleTexte.ClearBeforeFill = ClearBeforeFill
		DaArticleTexte.Connection = m_NewOleDbConnection.Connection
		'==================================================
		DaArticlePrix.ClearBeforeFill = ClearBeforeFill
		DaArticlePrix.Connection = m_NewOleDbConnection.Connection
		'==================================================
		DaArticleUnité.ClearBeforeFill = ClearBeforeFill
		DaArticleUnité.Connection = m_NewOleDbConnection.Connection
		'==================================================
		DaArticleDimension.ClearBeforeFill = ClearBeforeFill
		DaArticleDimension.Connection = m_NewOleDbConnection.Connection


		'============================================================
		DaArticleSettings.ClearBeforeFill = ClearBeforeFill
		DaArticleSettings.Connection = m_NewOleDbConnection.Connection


	End Sub

	''' <summary>
	''' Charge le Tarif par défaut
	''' </summary>
	Public Function FillDatas(ByVal ClearBeforeFill As Boolean, ByVal ReLoadDatas As Boolean) As Boolean
		' Uses the current tariff in m_Tarif.
		Return FillDatas(m_Tarif, ClearBeforeFill, ReLoadDatas)
	End Function

	''' <summary>
	''' Chargement des Datas d'un Tarif
	''' </summary>
	Public Function FillDatas(ByVal Tarif As String, ByVal ClearBeforeFill As Boolean, ByVal ReLoadDatas As Boolean) As Boolean
		' Starting from False makes an unknown tariff return False without changing any state.
		m_DatasLoaded = False
		' Fills only when the tarif is not yet in the dataset, or when a reload is forced. A tarif
		' already loaded is not read again: it becomes the current one, and the result is True.
		If (Not Ds_Catalogue.Article_Tarifs.Rows.Contains(Tarif)) Or ReLoadDatas Then

			If ExistTarif(Tarif) Then
				' Opens the file that GetBaseName finds for this tariff in the catalogue list. All
				' tables of that file are then read, not only the rows of this tariff.
				m_NewOleDbConnection = New CsCatalogueOleDbConnection(GetBaseName(Tarif), False, True)
				With Me.m_NewOleDbConnection
					m_CatalogueBaseName = .CatalogueBaseName
					m_VersionCatalogueBase = .VersionCatalogueBase
					m_CatalogueBaseIsValid = .CatalogueBaseIsValid
					m_CnCatalogue = .Connection
				End With
				If Me.Ds_Catalogue Is Nothing Then Me.Ds_Catalogue = New DsCatalogue
				Me.InitAdapter(ClearBeforeFill)
				m_DatasLoaded = Me.FillDataTables()
				' The tariff becomes current and is saved to the registry even when FillDataTables
				' returned False.
				m_Tarif = Tarif
				MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSCATALOGUE", "Tarif", Tarif, False)

			End If
		Else
			' A tariff that is already loaded is not read again: it only becomes current, and the
			' result is True.
			m_Tarif = Tarif
			m_DatasLoaded = True
		End If

		Return m_DatasLoaded

	End Function

	''' <summary>
	''' Reads six tables in a fixed order, the settings table when it exists, and then merges the
	''' catalogue list. The result is that of CtrlDatas, or of ControlConstraints when re-enabling
	''' constraints fails. It is the default False when there is no connection or an exception was
	''' shown.
	''' </summary>
	Private Function FillDataTables() As Boolean
		' Eight steps: six tables, the settings table and the catalogue list. Progress jumps from
		' 6 to 8 when the settings table is absent.
		Dim iTotal As Integer = 8
		m_ErrorContraints = False

		RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, iTotal, 0, True))
		Try
			If m_CnCatalogue IsNot Nothing Then
				' Constraints are off while filling, so child tables can be read before or after
				' their parents without raising errors part-way.
				Ds_Catalogue.EnforceConstraints = False
				'===================================================================
				RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Tarifs...")
				DaArticleTarif.Fill(Ds_Catalogue.Article_Tarifs)
				RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, iTotal, 1, False))
				'===================================================================
				RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Textes...")
				DaArticleTexte.Fill(Ds_Catalogue.Article_Texte)
				RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, iTotal, 2, False))
				'===================================================================
				RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Prix...")
				DaArticlePrix.Fill(Ds_Catalogue.Article_Prix)
				RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, iTotal, 3, False))
				'===================================================================
				RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Tabelles...")
				DaArticleTabelles.Fill(Ds_Catalogue.Article_Tabelles)
				RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, iTotal, 4, False))
				'===================================================================
				RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Unités...")
				DaArticleUnité.Fill(Ds_Catalogue.Article_Unité)
				RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, iTotal, 5, False))
				'===================================================================
				RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Dimensions...")
				DaArticleDimension.Fill(Ds_Catalogue.Article_Dimension)
				RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, iTotal, 6, False))
				'===================================================================
				If TableExist("Article Tarifs Settings") Then
					RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Settings...")
					DaArticleSettings.Fill(Ds_Catalogue.Article_Tarifs_Settings)
					RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, iTotal, 7, False))
				End If
				'==================================================================================
				RaiseEvent DataLoad(Me, "Veuillez patienter, chargement de la liste des catalogues...")
				' The list is rebuilt only when missing. An existing list keeps the rows from the
				' last scan.
				If m_TblListCatalogue Is Nothing Then m_TblListCatalogue = GetCatalogues(MelviBex.CsFileFolder.GetCataloguePath)

				' Loaded flags are set before the merge, so the copy in the dataset carries them.
				' Merge updates rows by their Tarif key.
				MajLoadedTarifs()
				Ds_Catalogue.TblListCatalogue.Merge(m_TblListCatalogue)
				' After the tables are read, CtrlDatas adds missing default rows and marks orphan
				' rows deleted. Its result becomes the result of this function.
				RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, iTotal, 8, False))
				'====================================================================================
				FillDataTables = CtrlDatas()
			End If
		Catch Ex As Exception
			MessageBox.Show("Erreur lors de l'ouverture des Catalogues Article !." & ControlChars.CrLf & Ex.Message, "Error SetDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			' The connection is closed even after an error, so later Update calls start from a
			' closed connection.
			If m_CnCatalogue IsNot Nothing AndAlso m_CnCatalogue.State = ConnectionState.Open Then

				m_CnCatalogue.Close()
			End If
			RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, iTotal, 0, False))
		End Try
		Try
			' Turning constraints back on validates every loaded row. A ConstraintException sends
			' the dataset to ControlConstraints, which removes the rows in error.
			Ds_Catalogue.EnforceConstraints = True
		Catch ex As ConstraintException
			MessageBox.Show("Erreur lors du chargement des données !." & ControlChars.CrLf & ex.Message, "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
			m_ErrorContraints = True
			FillDataTables = ControlConstraints()
		End Try

	End Function

#End Region

#Region "UpdateCatalogue"

	''' <summary>
	''' Saves only the changed rows taken from a GetChanges copy. Each table is split into deleted,
	''' modified and added rows, sent in that order. Tables go in this order: prices, texts,
	''' dimensions, tabelles, settings, units, tariffs. The returned status holds the three counts
	''' and UpdateError.
	''' </summary>
	Public Function UpdateCatalogue() As UpdateDataEndStatus
		Dim UpdateData As New UpdateDataEndStatus
		Dim DsCatalogueChanges As DsCatalogue = Nothing
		Dim Rows() As DataRow
		m_DatasAdded = 0
		m_DatasModified = 0
		m_DatasDeleted = 0
		iCount = 0
		Try

			' With no pending changes, nothing is sent, all counts stay 0 and AcceptChanges is
			' still called.
			If Ds_Catalogue.HasChanges Then
				DsCatalogueChanges = DirectCast(Ds_Catalogue.GetChanges, DsCatalogue)
				If DsCatalogueChanges IsNot Nothing Then

					' When any row in the change copy carries an error, nothing is saved and
					' UpdateError is set.
					If DsCatalogueChanges.HasErrors Then
						MessageBox.Show("Erreur lors de l'enregistrement des données !.", "UpdateCatalogue <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
						UpdateData.UpdateError = True
					Else

						'========================================================================
						'On compte le nombre de modifs à enregistrer
						iCount = DsCatalogueChanges.Article_Tarifs.Count + _
						DsCatalogueChanges.Article_Texte.Count + _
						DsCatalogueChanges.Article_Prix.Count + _
						DsCatalogueChanges.Article_Tarifs_Settings.Count + _
						DsCatalogueChanges.Article_Tabelles.Count + _
						DsCatalogueChanges.Article_Dimension.Count + _
						DsCatalogueChanges.Article_Unité.Count

						' The total is the number of changed rows in all seven tables. For
						' example, three changed prices plus one changed text give 4.
						RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs("Enregistre le fichier Catalogue...", 0, iCount, 0, True))
						' Reset so that OnRowUpdated counts the saved rows from 0.
						iCount = 0
						'========================================================================
						'ARTICLE PRIX
						Rows = DsCatalogueChanges.Article_Prix.Select(Nothing, Nothing, DataViewRowState.Deleted)
						Dim Modified() As DataRow = DsCatalogueChanges.Article_Prix.Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent)
						Dim Added() As DataRow = DsCatalogueChanges.Article_Prix.Select(Nothing, Nothing, DataViewRowState.Added)
						' Each Update returns the number of rows it affected. The three results
						' start the counters here, and later tables add to them with +=.
						m_DatasDeleted = DaArticlePrix.Update(DirectCast(Rows, DsCatalogue.Article_PrixRow()))
						m_DatasModified = DaArticlePrix.Update(DirectCast(Modified, DsCatalogue.Article_PrixRow()))
						m_DatasAdded = DaArticlePrix.Update(DirectCast(Added, DsCatalogue.Article_PrixRow()))
						'========================================================================
						'ARTICLE TEXTE
						Rows = DsCatalogueChanges.Article_Texte.Select(Nothing, Nothing, DataViewRowState.Deleted)
						Modified = DsCatalogueChanges.Article_Texte.Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent)
						Added = DsCatalogueChanges.Article_Texte.Select(Nothing, Nothing, DataViewRowState.Added)

						m_DatasDeleted += DaArticleTexte.Update(DirectCast(Rows, DsCatalogue.Article_TexteRow()))
						m_DatasModified += DaArticleTexte.Update(DirectCast(Modified, DsCatalogue.Article_TexteRow()))
						m_DatasAdded += DaArticleTexte.Update(DirectCast(Added, DsCatalogue.Article_TexteRow()))
						'========================================================================
						'ARTICLE DIMENSION
						Rows = DsCatalogueChanges.Article_Dimension.Select(Nothing, Nothing, DataViewRowState.Deleted)
						Modified = DsCatalogueChanges.Article_Dimension.Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent)
						Added = DsCatalogueChanges.Article_Dimension.Select(Nothing, Nothing, DataViewRowState.Added)

						m_DatasDeleted += DaArticleDimension.Update(DirectCast(Rows, DsCatalogue.Article_DimensionRow()))
						m_DatasModified += DaArticleDimension.Update(DirectCast(Modified, DsCatalogue.Article_DimensionRow()))
						m_DatasAdded += DaArticleDimension.Update(DirectCast(Added, DsCatalogue.Article_DimensionRow()))
						'========================================================================
						'ARTICLE TABELLE
						Rows = DsCatalogueChanges.Article_Tabelles.Select(Nothing, Nothing, DataViewRowState.Deleted)
						Modified = DsCatalogueChanges.Article_Tabelles.Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent)
						Added = DsCatalogueChanges.Article_Tabelles.Select(Nothing, Nothing, DataViewRowState.Added)

						m_DatasDeleted += DaArticleTabelles.Update(DirectCast(Rows, DsCatalogue.Article_TabellesRow()))
						m_DatasModified += DaArticleTabelles.Update(DirectCast(Modified, DsCatalogue.Article_TabellesRow()))
						m_DatasAdded += DaArticleTabelles.Update(DirectCast(Added, DsCatalogue.Article_TabellesRow()))
						'========================================================================
						'ARTICLE TARIFS SETTINGS
						Rows = DsCatalogueChanges.Article_Tarifs_Settings.Select(Nothing, Nothing, DataViewRowState.Deleted)
						Modified = DsCatalogueChanges.Article_Tarifs_Settings.Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent)
						Added = DsCatalogueChanges.Article_Tarifs_Settings.Select(Nothing, Nothing, DataViewRowState.Added)

						m_DatasDeleted += DaArticleSettings.Update(DirectCast(Rows, DsCatalogue.Article_Tarifs_SettingsRow()))
						m_DatasModified += DaArticleSettings.Update(DirectCast(Modified, DsCatalogue.Article_Tarifs_SettingsRow()))
						m_DatasAdded += DaArticleSettings.Update(DirectCast(Added, DsCatalogue.Article_Tarifs_SettingsRow()))
						'========================================================================
						'ARTICLE UNITE
						Rows = DsCatalogueChanges.Article_Unité.Select(Nothing, Nothing, DataViewRowState.Deleted)
						Modified = DsCatalogueChanges.Article_Unité.Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent)
						Added = DsCatalogueChanges.Article_Unité.Select(Nothing, Nothing, DataViewRowState.Added)

						m_DatasDeleted += DaArticleUnité.Update(DirectCast(Rows, DsCatalogue.Article_UnitéRow()))
						m_DatasModified += DaArticleUnité.Update(DirectCast(Modified, DsCatalogue.Article_UnitéRow()))
						m_DatasAdded += DaArticleUnité.Update(DirectCast(Added, DsCatalogue.Article_UnitéRow()))
						'========================================================================
						'ARTICLE TARIF
						Rows = DsCatalogueChanges.Article_Tarifs.Select(Nothing, Nothing, DataViewRowState.Deleted)
						Modified = DsCatalogueChanges.Article_Tarifs.Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent)
						Added = DsCatalogueChanges.Article_Tarifs.Select(Nothing, Nothing, DataViewRowState.Added)

						' Once the tariffs are sent, Ds_Catalogue.AcceptChanges marks the original
						' dataset unchanged, because its changes were saved through the copy.
						m_DatasDeleted += DaArticleTarif.Update(DirectCast(Rows, DsCatalogue.Article_TarifsRow()))
						m_DatasModified += DaArticleTarif.Update(DirectCast(Modified, DsCatalogue.Article_TarifsRow()))
						m_DatasAdded += DaArticleTarif.Update(DirectCast(Added, DsCatalogue.Article_TarifsRow()))
						'========================================================================
						Ds_Catalogue.AcceptChanges()
					End If
				End If
			Else
				Ds_Catalogue.AcceptChanges()
			End If

		Catch Ex As Exception
			' After an error, the counts only cover the rows sent before it. Ds_Catalogue keeps
			' its pending changes, because AcceptChanges was not reached.
			MessageBox.Show("Erreur lors de l'enregistrement des Catalogues !." & ControlChars.CrLf & Ex.Message, "UpdateCatalogue", MessageBoxButtons.OK, MessageBoxIcon.Error)

			UpdateData.UpdateError = True
		End Try

		UpdateData.DatasAdded = m_DatasAdded
		UpdateData.DatasDeleted = m_DatasDeleted
		UpdateData.DatasModified = m_DatasModified

		' A final call with a total of 0 lets listeners reset their progress display.
		RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))

		Return UpdateData

	End Function

	''' <summary>
	''' Matches the handler signature of the OleDbDataAdapter RowUpdated event and counts each row
	''' reported.
	''' </summary>
	Private Sub OnRowUpdated(ByVal sender As Object, ByVal args As OleDbRowUpdatedEventArgs)
		iCount += 1
		RaiseEvent RowUpdated(iCount)

	End Sub

#End Region

#Region "Base Current"

	''' <summary>
	''' Reads the registry value, with DEF_CATALOGUE_TARIF_NAME as fallback. If that tariff is not
	''' listed, the first row of the catalogue list is used instead. A non-empty result is written
	''' back even when the list was empty and the tariff could not be checked.
	''' </summary>
	Public Sub GetCurTarif()
		m_Tarif = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSCATALOGUE", "Tarif", DEF_CATALOGUE_TARIF_NAME, False)
		If Not ExistTarif(m_Tarif) Then
			If m_TblListCatalogue.Rows.Count > 0 Then

				m_Tarif = m_TblListCatalogue.Rows(0).Item("Tarif").ToString()
			End If
		End If
		If m_Tarif <> String.Empty Then MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSCATALOGUE", "Tarif", m_Tarif, False)
	End Sub

	''' <summary>
	''' For a known tariff, it switches the connection and the registry to it. Otherwise it falls
	''' back to GetCurTarif's choice and switches to that. Returns True when either path succeeds
	''' and False otherwise. No table is filled, so FillDatas is still needed to read the new
	''' tariff.
	''' </summary>
	Public Function SetTarif(ByVal Tarif As String) As Boolean
		If ExistTarif(Tarif) Then

			MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSCATALOGUE", "Tarif", Tarif, False)
			m_Tarif = Tarif
			m_NewOleDbConnection = New CsCatalogueOleDbConnection(Me.GetBaseName(Tarif), False, True)
			With Me.m_NewOleDbConnection
				m_CatalogueBaseName = .CatalogueBaseName
				m_VersionCatalogueBase = .VersionCatalogueBase
				m_CatalogueBaseIsValid = .CatalogueBaseIsValid
				m_CnCatalogue = .Connection
			End With
			Return True
		Else
			GetCurTarif()
			If ExistTarif(m_Tarif) Then
				MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSCATALOGUE", "Tarif", m_Tarif, False)
				m_NewOleDbConnection = New CsCatalogueOleDbConnection(Me.GetBaseName(m_Tarif), False, True)
				With Me.m_NewOleDbConnection
					m_CatalogueBaseName = .CatalogueBaseName
					m_VersionCatalogueBase = .VersionCatalogueBase
					m_CatalogueBaseIsValid = .CatalogueBaseIsValid
					m_CnCatalogue = .Connection
				End With
				Return True
			End If
		End If

	End Function

	''' <summary>
	''' Like SetTarif but without a fallback. An unknown tariff returns False and leaves m_Tarif and
	''' the connection unchanged.
	''' </summary>
	Public Function SetCurTarif(ByVal Tarif As String) As Boolean

		If ExistTarif(Tarif) Then

			MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSCATALOGUE", "Tarif", Tarif, False)
			m_Tarif = Tarif
			m_NewOleDbConnection = New CsCatalogueOleDbConnection(Me.GetBaseName(Tarif), False, True)
			With Me.m_NewOleDbConnection
				m_CatalogueBaseName = .CatalogueBaseName
				m_VersionCatalogueBase = .VersionCatalogueBase
				m_CatalogueBaseIsValid = .CatalogueBaseIsValid
				m_CnCatalogue = .Connection
			End With
			Return True
		End If

	End Function

	''' <summary>
	''' Reopens the connection for the tariff already in m_Tarif and saves it to the registry.
	''' Returns False when that tariff is not listed.
	''' </summary>
	Public Function SetCurTarif() As Boolean

		If ExistTarif(m_Tarif) Then

			MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSCATALOGUE", "Tarif", m_Tarif, False)
			m_NewOleDbConnection = New CsCatalogueOleDbConnection(Me.GetBaseName(m_Tarif), False, True)
			With Me.m_NewOleDbConnection
				m_CatalogueBaseName = .CatalogueBaseName
				m_VersionCatalogueBase = .VersionCatalogueBase
				m_CatalogueBaseIsValid = .CatalogueBaseIsValid
				m_CnCatalogue = .Connection
			End With
			Return True
		End If

	End Function

	''' <summary>
	''' Returns the full path of the file listed for the tariff, as stored by GetCatalogues. It is
	''' an empty string when the tariff is unknown or the lookup fails.
	''' </summary>
	Public Function GetBaseName(ByVal Tarif As String) As String
		Dim BaseName As String = String.Empty
		Try
			If Me.ExistTarif(Tarif) Then
				BaseName = DirectCast(m_TblListCatalogue.Rows.Find(Tarif), DsCatalogue.TblListCatalogueRow).DataBaseName
			End If
		Catch Ex As Exception

		End Try

		Return BaseName
	End Function

#End Region

#Region "Catalogues : Info"

	''' <summary>
	''' False when the catalogue list is Nothing or empty, or when the lookup throws, because a
	''' Function with no Return yields False.
	''' </summary>
	Public Function ExistTarif(ByVal Tarif As String) As Boolean
		Try
			If (m_TblListCatalogue IsNot Nothing) AndAlso m_TblListCatalogue.Rows.Count > 0 Then
				Return m_TblListCatalogue.Rows.Contains(New Object() {Tarif})
			End If
		Catch Ex As Exception

		End Try
	End Function

	''' <summary>
	''' True when the tariff is in the loaded dataset. If not, and LoadIfExist is set, it is loaded
	''' with ClearBeforeFill False. When no tariff is loaded at all, the result is False and nothing
	''' is loaded.
	''' </summary>
	Public Function IfTarifLoaded(ByVal Tarif As String, ByVal LoadIfExist As Boolean) As Boolean
		Try
			If (Ds_Catalogue.Article_Tarifs IsNot Nothing) AndAlso _
			Ds_Catalogue.Article_Tarifs.Rows.Count > 0 Then
				If Ds_Catalogue.Article_Tarifs.Rows.Contains(Tarif) Then
					Return True
				Else
					If LoadIfExist Then
						Return FillDatas(Tarif, False, True)
					End If
				End If
			End If
		Catch Ex As Exception

		End Try

	End Function

#End Region

#Region "Liste Catalogues"

	Public Function GetCatalogues() As DsCatalogue.TblListCatalogueDataTable
		Return GetCatalogues(m_CataloguePath)
	End Function

	''' <summary>
	''' Clears and rebuilds the shared m_TblListCatalogue by opening each .accdb file in the folder
	''' and reading its tariffs. The connection fields change for each file scanned. A message box
	''' appears when no file or no valid catalogue is found.
	''' </summary>
	Public Function GetCatalogues(ByVal DirCatalogue As String) As DsCatalogue.TblListCatalogueDataTable
		Dim TblCatalogue As New DsCatalogue.TblListCatalogueDataTable
		' An empty path returns Nothing before the list is touched, so the previous list stays as
		' it was.
		If DirCatalogue = "" Then Return Nothing
		Try
			If System.IO.Directory.Exists(DirCatalogue) Then

				m_Files = System.IO.Directory.GetFiles(DirCatalogue, "*.accdb")
			Else
				m_Files = New String() {}
			End If
			' Cleared before scanning, so a missing folder leaves an empty list and the "no
			' catalogue" message.
			m_TblListCatalogue.Rows.Clear()

			If m_Files.Length > 0 Then
				Dim File As String
				For Each File In m_Files
					m_NewOleDbConnection = New CsCatalogueOleDbConnection(File, False, True)
					With Me.m_NewOleDbConnection
						m_CatalogueBaseName = .CatalogueBaseName
						m_VersionCatalogueBase = .VersionCatalogueBase
						m_CatalogueBaseIsValid = .CatalogueBaseIsValid
						m_CnCatalogue = .Connection
					End With
					' Files that CsCatalogueOleDbConnection reports as invalid are skipped without
					' a message. A file whose read fails is also skipped, by the empty Catch.
					If m_NewOleDbConnection.CatalogueBaseIsValid Then
						Dim Tarif As String
						Dim Information As String
						Dim TblListCatalogueRow As DsCatalogue.TblListCatalogueRow
						Try

							DaArticleTarif.Connection = m_NewOleDbConnection.Connection
							' GetData reads every tariff row of this file into a new table,
							' separate from Ds_Catalogue.
							TblArticleInfos = DaArticleTarif.GetData
							If TblArticleInfos.Rows.Count > 0 Then
								TblListCatalogueRow = Nothing
								Dim Et As DsCatalogue.Article_TarifsRow
								For Each Et In TblArticleInfos
									Tarif = Et.Tarif
									Information = Et.Information
									' A tariff already taken from an earlier file is skipped, so
									' the first file found keeps it.
									If Not Me.m_TblListCatalogue.Rows.Contains(New Object() {Tarif}) Then
										TblListCatalogueRow = DirectCast( _
										m_TblListCatalogue.NewRow, DsCatalogue.TblListCatalogueRow)
										TblListCatalogueRow.Tarif = Tarif
										TblListCatalogueRow.Information = Information
										TblListCatalogueRow.DataBaseName = File
										TblListCatalogueRow.NoTarif = Et.NoTarif
										' URL is left blank and Loaded False. MajLoadedTarifs sets
										' Loaded once tables are filled.
										TblListCatalogueRow.URL = ""
										TblListCatalogueRow.Loaded = False
										m_TblListCatalogue.Rows.Add(TblListCatalogueRow)
									End If

								Next

							End If

						Catch Ex As Exception

						End Try

					End If

				Next
				' Files exist, but none gave a usable tariff.
				If m_TblListCatalogue.Count = 0 Then
					MessageBox.Show("Le FolderPath <" & DirCatalogue & "> ne contient aucun Catalogue valide !.", "Liste Catalogues", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
				End If
			Else
				MessageBox.Show("Le FolderPath <" & DirCatalogue & "> ne contient aucun Catalogue !.", "Liste Catalogues", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

			End If
			' The function returns the field itself, so the caller and this instance share one
			' table.
			TblCatalogue = m_TblListCatalogue

		Catch Ex As Exception
		End Try

		Return TblCatalogue

	End Function

#End Region

#Region "Article_Tabelles"

	''' <summary>
	''' Looks up the composite key Tarif, NoTabelle among the loaded tabelles. Returns False when
	''' the table is empty or missing.
	''' </summary>
	Public Function ExistTabelle(ByVal Tarif As String, ByVal NoTabelle As Integer) As Boolean
		Try
			If (Ds_Catalogue.Article_Tabelles IsNot Nothing) AndAlso Ds_Catalogue.Article_Tabelles.Rows.Count > 0 Then
				Return Ds_Catalogue.Article_Tabelles.Rows.Contains(New Object() {Tarif, NoTabelle})
			End If
		Catch Ex As Exception
		End Try
	End Function

	''' <summary>
	''' Builds a new tabelle row, fills its four factors through Calcule and adds it. The row is
	''' written at once to the current file.
	''' </summary>
	Public Function CreateTabelle(ByVal Tarif As String, ByVal NoTabelle As Short) As Boolean
		Try
			Dim rProfilInfo As DsCatalogue.Article_TabellesRow
			If Ds_Catalogue.Article_Tabelles IsNot Nothing Then
				rProfilInfo = DirectCast(Ds_Catalogue.Article_Tabelles.NewRow, DsCatalogue.Article_TabellesRow)
				rProfilInfo.Tarif = Tarif
				rProfilInfo.NoTabelle = NoTabelle
				Calcule(rProfilInfo)

				Ds_Catalogue.Article_Tabelles.Rows.Add(rProfilInfo)

				DaArticleTabelles.Update(rProfilInfo)
			End If
		Catch Ex As Exception
		End Try
	End Function

	''' <summary>
	''' Derives four price factors from the row's own values. Cost = net × (1 + overhead), margin =
	''' cost × RB, factor = (cost + margin) × (1 + TVA). For example, MFmNet 1, MFmFG 0.1, MFmRB 0.2
	''' and MFmTVA 0.08 give 1.1 + 0.22 = 1.32, and 1.32 × 1.08 = 1.4256.
	''' </summary>
	Private Sub Calcule(ByVal NewRow As DsCatalogue.Article_TabellesRow)
		Dim CoûtFraisGén As Double = NewRow.MFmNet * NewRow.MFmFG
		Dim MSBase As Double = (NewRow.MFmNet + CoûtFraisGén) * NewRow.MFmRB
		NewRow.MFmFacteur = CSng((NewRow.MFmNet + CoûtFraisGén + MSBase) * (1 + NewRow.MFmTVA))

		' The Sn factors add Cs and FG together before applying them. For example, MSnSN 1, MSnCs
		' 0.05 and MSnFG 0.1 give 1.15. With MSnRB 0.2 that becomes 1.38, and with MSnTVA 0.08 the
		' factor is 1.4904.
		CoûtFraisGén = NewRow.MSnSN + NewRow.MSnSN * (NewRow.MSnCs + NewRow.MSnFG)
		MSBase = CoûtFraisGén * (1 + NewRow.MSnRB)
		NewRow.MFSnFacteur = CSng(MSBase * (1 + NewRow.MSnTVA))

		CoûtFraisGén = NewRow.RFmNet * NewRow.RFmFG
		MSBase = (NewRow.RFmNet + CoûtFraisGén) * NewRow.RFmRB
		NewRow.RFmFacteur = CSng((NewRow.RFmNet + CoûtFraisGén + MSBase) * (1 + NewRow.RFmTVA))

		CoûtFraisGén = NewRow.RSnSN + NewRow.RSnSN * (NewRow.RSnCs + NewRow.RSnFG)
		MSBase = CoûtFraisGén * (1 + NewRow.RSnRB)
		NewRow.RFSnFacteur = CSng(MSBase * (1 + NewRow.RSnTVA))
	End Sub

	''' <summary>
	''' Passes the whole change copy to the tabelles adapter, then accepts changes on
	''' Article_Tabelles alone. Pending edits in other tables stay pending. Returns True when there
	''' is nothing to save.
	''' </summary>
	Public Function UpdateTabelles() As Boolean
		Try
			If Ds_Catalogue.HasChanges Then
				Dim DsProfilInfoChanges As DsCatalogue = DirectCast(Ds_Catalogue.GetChanges, DsCatalogue)

				If DsProfilInfoChanges.HasErrors Then
					MessageBox.Show("Erreur lors de l'enregistrement des données !.", "UpdateDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Else
					DaArticleTabelles.Connection = m_CnCatalogue
					DaArticleTabelles.Update(DsProfilInfoChanges)
					Ds_Catalogue.Article_Tabelles.AcceptChanges()
					Return True
				End If
			End If
			Return True
		Catch Ex As Exception
			MessageBox.Show("Erreur lors de l'enregistrement des données !." & ControlChars.CrLf & Ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

	End Function

	Public Function GetTabelle(ByVal Tarif As String, ByVal NoTabelle As Integer) As DsCatalogue.Article_TabellesRow
		Dim rProfilInfo As DsCatalogue.Article_TabellesRow
		rProfilInfo = Nothing
		Try
			If (Ds_Catalogue.Article_Tabelles IsNot Nothing) AndAlso Ds_Catalogue.Article_Tabelles.Rows.Count > 0 Then
				rProfilInfo = DirectCast(Ds_Catalogue.Article_Tabelles.Rows.Find(New Object() {Tarif, NoTabelle}), DsCatalogue.Article_TabellesRow)

			End If
		Catch Ex As Exception
		End Try

		Return rProfilInfo

	End Function

#End Region

#Region "Prix"

	''' <summary>
	''' True when at least one price row exists for the Tarif and NoArticle pair. False when the
	''' price table is empty.
	''' </summary>
	Private Function PrixExist(ByVal Tarif As String, ByVal NoArticle As String) As Boolean
		Dim Filter As String
		Dim rPrix() As DsCatalogue.Article_PrixRow
		If Ds_Catalogue.Article_Prix.Rows.Count > 0 Then
			Filter = "Tarif ='" & Replace(Tarif, "'", "''") & "' And NoArticle='" & Replace(NoArticle, "'", "''") & "'"

			rPrix = DirectCast(Ds_Catalogue.Article_Prix.Select(Filter), DsCatalogue.Article_PrixRow())

			If (rPrix IsNot Nothing AndAlso rPrix.Length > 0) Then Return True
		End If

	End Function

	''' <summary>
	''' Adds a single price row only when the article has none, and writes it at once. Also returns
	''' True when a price already existed.
	''' </summary>
	Public Function PrixAdd(ByVal Tarif As String, ByVal NoArticle As String, _
	  ByVal EDV As Short, ByVal NoTabelle As Short) As Boolean
		Dim NewRow As DsCatalogue.Article_PrixRow

		Try
			If Not PrixExist(Tarif, NoArticle) Then
				NewRow = DirectCast(Ds_Catalogue.Article_Prix.NewRow, DsCatalogue.Article_PrixRow)
				NewRow.Tarif = Tarif
				NewRow.NoArticle = NoArticle
				NewRow.EDV = EDV
				NewRow.NoTabelle = NoTabelle

				Ds_Catalogue.Article_Prix.Rows.Add(NewRow)

				DaArticlePrix.Update(NewRow)

			End If
			Return True

		Catch Ex As Exception
			MessageBox.Show("Erreur lors l'addition d'un prix !." & ControlChars.CrLf & Ex.Message, "PrixAdd", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

	End Function


	''' <summary>
	''' Adds a price row with the given EDV and NoTabelle for every loaded text row, across all
	''' loaded tariffs, that has none yet. One Update then sends all pending changes of
	''' Article_Prix. Returns the default False when no text is loaded.
	''' </summary>
	Public Function PrixAdds(ByVal Tarif As String, _
	  ByVal EDV As Short, ByVal NoTabelle As Short) As Boolean
		Dim NewRow As DsCatalogue.Article_PrixRow
		Dim TexteRow As DsCatalogue.Article_TexteRow
		Dim count As Integer

		Try
			If Ds_Catalogue.Article_Texte.Rows.Count > 0 Then
				count = 0
				' The total is the number of text rows, and the step goes up by one per text row.
				' For example, 500 texts end at step 500.
				RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, Ds_Catalogue.Article_Texte.Rows.Count, count, True))

				For Each TexteRow In Ds_Catalogue.Article_Texte.Rows
					If Not PrixExist(TexteRow.Tarif, TexteRow.NoArticle) Then

						NewRow = DirectCast(Ds_Catalogue.Article_Prix.NewRow, DsCatalogue.Article_PrixRow)
						NewRow.Tarif = TexteRow.Tarif
						NewRow.NoArticle = TexteRow.NoArticle
						NewRow.EDV = EDV
						NewRow.NoTabelle = NoTabelle
						Ds_Catalogue.Article_Prix.Rows.Add(NewRow)

					End If
					count += 1
					RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, Ds_Catalogue.Article_Texte.Rows.Count, count, False))
				Next

				DaArticlePrix.Update(Ds_Catalogue.Article_Prix)
				Return True
			End If
		Catch Ex As Exception
			MessageBox.Show("Erreur lors l'addition d'un prix !." & ControlChars.CrLf & Ex.Message, "PrixAdd", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

	End Function

#End Region

#Region "Unité"
	''' <summary>
	''' Returns False when the unit table is empty or missing.
	''' </summary>
	Public Function ExistUnité(ByVal NoUnité As Integer) As Boolean
		Try
			If (Ds_Catalogue.Article_Unité IsNot Nothing) AndAlso Ds_Catalogue.Article_Unité.Rows.Count > 0 Then

				Return Ds_Catalogue.Article_Unité.Rows.Contains(NoUnité)
			End If
		Catch Ex As Exception
		End Try

	End Function
	''' <summary>
	''' Adds the unit and writes it at once to the current file. Errors are swallowed.
	''' </summary>
	Public Function CreateUnité(ByVal NoUnité As Short, ByVal Unité As String) As Boolean
		Try
			Dim NewUnité As DsCatalogue.Article_UnitéRow
			If Ds_Catalogue.Article_Unité IsNot Nothing Then
				NewUnité = DirectCast(Ds_Catalogue.Article_Unité.NewRow, DsCatalogue.Article_UnitéRow)
				NewUnité.NoUnité = NoUnité
				NewUnité.Unité = Unité

				Ds_Catalogue.Article_Unité.Rows.Add(NewUnité)

				DaArticleUnité.Update(NewUnité)
			End If
		Catch Ex As Exception
		End Try
	End Function
	''' <summary>
	''' Makes sure the unit codes 0 to 20 exist, writing each missing one at once. Existing codes
	''' keep their labels. An error stops the loop, so the codes after it are not created.
	''' </summary>
	Public Sub SetDefautUnité()
		Try
			If Ds_Catalogue.Article_Unité IsNot Nothing Then
				Dim NewUnité As DsCatalogue.Article_UnitéRow
				Dim i As Integer
				Dim NoUnité As Short
				For i = 0 To 20
					NoUnité = CShort(i)
					If Not ExistUnité(NoUnité) Then
						NewUnité = DirectCast(Ds_Catalogue.Article_Unité.NewRow, DsCatalogue.Article_UnitéRow)
						With NewUnité
							.NoUnité = NoUnité
							Select Case i
								Case 0
									.Unité = String.Empty
								Case 1
									.Unité = "m"
								Case 2
									.Unité = "m2"
								Case 3
									.Unité = "m3"
								Case 4
									.Unité = "kg"
								Case 5
									.Unité = "gr"
								Case 6
									.Unité = "pce"
								Case 7
									.Unité = "l"
								Case 8
									.Unité = "h"
								Case 9
									.Unité = "%"
								Case 10
									.Unité = "bloc"
								Case 11
									.Unité = "mm"
								Case 12
									.Unité = "cm"
								Case 13
									.Unité = "km"
								Case 14
									.Unité = "Paire"
								Case 15
									.Unité = "Unité"
								Case 16
									.Unité = "Roul."
								Case 17
									.Unité = "Stk"
								Case 18
									.Unité = "litre"
								Case 19
									.Unité = "bidon"
								Case 20
									.Unité = "-"
							End Select

						End With

						Ds_Catalogue.Article_Unité.Rows.Add(NewUnité)

						DaArticleUnité.Update(NewUnité)

					End If

				Next

			End If
		Catch Ex As Exception
		End Try
	End Sub

	''' <summary>
	''' Same pattern as UpdateTabelles, but for Article_Unité.
	''' </summary>
	Public Function UpdateUnités() As Boolean
		Try
			If Ds_Catalogue.HasChanges Then
				Dim DsUnitéChanges As DsCatalogue = DirectCast(Ds_Catalogue.GetChanges, DsCatalogue)

				If DsUnitéChanges.HasErrors Then
					MessageBox.Show("Erreur lors de l'enregistrement des données !.", "UpdateDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Else
					DaArticleUnité.Connection = m_CnCatalogue
					DaArticleUnité.Update(DsUnitéChanges)
					Ds_Catalogue.Article_Unité.AcceptChanges()
					Return True
				End If
			End If
			Return True
		Catch Ex As Exception
			MessageBox.Show("Erreur lors de l'enregistrement des données !." & ControlChars.CrLf & Ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

	End Function

#End Region

#Region "Dimension"

	''' <summary>
	''' Looks up the composite key Tarif, EDV among the loaded dimensions.
	''' </summary>
	Public Function ExistDimension(ByVal Tarif As String, ByVal EDV As Short) As Boolean
		Try
			If (Ds_Catalogue.Article_Dimension IsNot Nothing) AndAlso Ds_Catalogue.Article_Dimension.Rows.Count > 0 Then
				Return Ds_Catalogue.Article_Dimension.Rows.Contains(New Object() {Tarif, EDV})
			End If
		Catch Ex As Exception
		End Try
	End Function

	''' <summary>
	''' Adds the dimension and writes it at once to the current file.
	''' </summary>
	Public Function CreateDimension(ByVal Tarif As String, ByVal EDV As Short, _
	  ByVal Saisie As String, ByVal Dimension As String) As Boolean
		Try
			Dim NewRow As DsCatalogue.Article_DimensionRow
			If Ds_Catalogue.Article_Dimension IsNot Nothing Then

				NewRow = DirectCast(Ds_Catalogue.Article_Dimension.NewRow, DsCatalogue.Article_DimensionRow)
				NewRow.Tarif = Tarif
				NewRow.EDV = EDV
				NewRow.Saisie = Saisie
				NewRow.Dimension = Dimension

				Ds_Catalogue.Article_Dimension.Rows.Add(NewRow)

				DaArticleDimension.Update(NewRow)
			End If
		Catch Ex As Exception
		End Try
	End Function

	''' <summary>
	''' Same pattern as UpdateTabelles, but for Article_Dimension.
	''' </summary>
	Public Function UpdateDimensions() As Boolean
		Try
			If Ds_Catalogue.HasChanges Then
				Dim DsDimensionChanges As DsCatalogue = DirectCast(Ds_Catalogue.GetChanges, DsCatalogue)

				If DsDimensionChanges.HasErrors Then
					MessageBox.Show("Erreur lors de l'enregistrement des données !.", "UpdateDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Else
					DaArticleDimension.Connection = m_CnCatalogue
					DaArticleDimension.Update(DsDimensionChanges)
					Ds_Catalogue.Article_Dimension.AcceptChanges()
					Return True
				End If
			End If
			Return True
		Catch Ex As Exception
			MessageBox.Show("Erreur lors de l'enregistrement des données !." & ControlChars.CrLf & Ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

	End Function

#End Region

#Region "Settings"

	''' <summary>
	''' Settings are keyed on Tarif alone, so there is one settings row per tariff.
	''' </summary>
	Public Function ExistSettings(ByVal Tarif As String) As Boolean
		Try
			If (Ds_Catalogue.Article_Tarifs_Settings IsNot Nothing) AndAlso Ds_Catalogue.Article_Tarifs_Settings.Rows.Count > 0 Then
				Return Ds_Catalogue.Article_Tarifs_Settings.Rows.Contains(Tarif)
			End If
		Catch Ex As Exception
		End Try
	End Function

	''' <summary>
	''' Default settings use 0 for EDV, tabelle and unit, and an empty DefTarifCAN.
	''' </summary>
	Public Function CreateSettings(ByVal Tarif As String) As Boolean
		Try

			Dim NewRow As DsCatalogue.Article_Tarifs_SettingsRow
			If Ds_Catalogue.Article_Tarifs_Settings IsNot Nothing Then
				NewRow = DirectCast(Ds_Catalogue.Article_Tarifs_Settings.NewRow, DsCatalogue.Article_Tarifs_SettingsRow)
				NewRow.Tarif = Tarif
				NewRow.DefNoEDV = 0
				NewRow.DefNoTabelle = 0
				NewRow.DefNoUnité = 0
				NewRow.DefTarifCAN = ""

				Ds_Catalogue.Article_Tarifs_Settings.Rows.Add(NewRow)

				DaArticleSettings.Update(NewRow)
			End If
		Catch Ex As Exception
		End Try
	End Function

	''' <summary>
	''' Same pattern as UpdateTabelles, but for Article_Tarifs_Settings.
	''' </summary>
	Public Function UpdateSettings() As Boolean
		Try
			If Ds_Catalogue.HasChanges Then
				Dim DsSettingsChanges As DsCatalogue = DirectCast(Ds_Catalogue.GetChanges, DsCatalogue)

				If DsSettingsChanges.HasErrors Then
					MessageBox.Show("Erreur lors de l'enregistrement des données !.", "UpdateDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Else
					DaArticleSettings.Connection = m_CnCatalogue
					DaArticleSettings.Update(DsSettingsChanges)
					Ds_Catalogue.Article_Tarifs_Settings.AcceptChanges()
					Return True
				End If
			End If
			Return True
		Catch Ex As Exception
			MessageBox.Show("Erreur lors de l'enregistrement des données !." & ControlChars.CrLf & Ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

	End Function


#End Region

	''' <summary>
	''' Searches the file's table list for an exact name. Object.Equals compares ordinally, so
	''' Option Compare Text does not apply here. A closed connection is opened for the check and
	''' closed again, so the connection ends in the state it had. Returns False on any error.
	''' </summary>
	Private Function TableExist(ByVal TblName As String) As Boolean

		Dim Dt As DataTable
		Try

			If m_CnCatalogue.State = ConnectionState.Closed Then
				m_CnCatalogue.Open()
				' The fourth restriction value limits the schema rows to TABLE_TYPE TABLE, which
				' excludes views and system tables.
				Dt = m_CnCatalogue.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
				For Each RowTmp As DataRow In Dt.Rows

					If RowTmp("TABLE_TYPE").ToString = "TABLE" Then
						If RowTmp("TABLE_NAME").Equals(TblName) Then
							TableExist = True
							Exit For
						End If
					End If
				Next
				m_CnCatalogue.Close()
			Else
				Dt = m_CnCatalogue.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
				For Each RowTmp As DataRow In Dt.Rows

					If RowTmp("TABLE_TYPE").ToString = "TABLE" Then
						If RowTmp("TABLE_NAME").Equals(TblName) Then
							TableExist = True
							Exit For
						End If
					End If
				Next

			End If
		Catch Ex As Exception
			If m_CnCatalogue IsNot Nothing AndAlso m_CnCatalogue.State = ConnectionState.Open Then
				m_CnCatalogue.Close()
			End If
		End Try


	End Function

	''' <summary>
	''' Sets each list row's Loaded flag to whether its tariff is currently in the dataset. All
	''' flags become False when no tariff is loaded.
	''' </summary>
	Public Sub MajLoadedTarifs()
		If m_TblListCatalogue.Count > 0 Then
			Dim Row As DsCatalogue.TblListCatalogueRow
			If Ds_Catalogue.Article_Tarifs.Count > 0 Then
				For Each Row In m_TblListCatalogue
					Row.Loaded = Ds_Catalogue.Article_Tarifs.Rows.Contains(Row.Tarif)

				Next
			Else
				For Each Row In m_TblListCatalogue
					Row.Loaded = False
				Next
			End If

		End If
	End Sub

	''' <summary>
	''' Adds the default rows each loaded tariff needs, then marks rows whose parent is missing as
	''' deleted. New rows are written at once by the Create methods. Deletions stay pending until
	''' UpdateCatalogue. Returns True when a connection exists and no error occurred, and False
	''' otherwise.
	''' </summary>
	Private Function CtrlDatas() As Boolean

		Dim iTotal As Integer = 6
		RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, iTotal, 0, True))
		Try
			If m_CnCatalogue IsNot Nothing Then
				Ds_Catalogue.EnforceConstraints = False
				'============================================================================
				RaiseEvent DataLoad(Me, "Veuillez patienter, contrôle des Unités...")
				If Ds_Catalogue.Article_Unité.Rows.Count > 0 Then

					Dim RowUnité As DsCatalogue.Article_UnitéRow

					' The check does not depend on the loop row. So unit 0 is created only when
					' the table already has some units, and an empty unit table gets none here.
					For Each RowUnité In Ds_Catalogue.Article_Unité.Rows
						If Not Me.ExistUnité(0) Then
							Me.CreateUnité(0, String.Empty)
							Exit For
						End If
					Next

				End If
				RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, iTotal, 1, False))
				'=========================================================================
				RaiseEvent DataLoad(Me, "Veuillez patienter, contrôle des Dimensions...")

				If Ds_Catalogue.Article_Tarifs.Rows.Count > 0 Then
					Dim RowTarif As DsCatalogue.Article_TarifsRow
					Dim RowDimension As DsCatalogue.Article_DimensionRow

					For Each RowTarif In Ds_Catalogue.Article_Tarifs.Rows
						If Not Me.ExistDimension(RowTarif.Tarif, CShort(0)) Then
							' Each tariff gets dimension 0 with an empty label and dimension 1
							' labelled "Sans dimension".
							Me.CreateDimension(RowTarif.Tarif, CShort(0), "0", String.Empty)
						End If
						If Not Me.ExistDimension(RowTarif.Tarif, CShort(1)) Then
							Me.CreateDimension(RowTarif.Tarif, CShort(1), "1", "Sans dimension")
						End If
					Next
					If Ds_Catalogue.Article_Dimension.Rows.Count > 0 Then
						For Each RowDimension In Ds_Catalogue.Article_Dimension.Rows
							' Dimensions whose tariff is not loaded are marked deleted. They stay
							' in the table as Deleted rows until changes are saved or accepted.
							If Not Ds_Catalogue.Article_Tarifs.Rows.Contains(RowDimension.Tarif) Then
								RowDimension.Delete()
							End If
						Next
					End If
				End If

				RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, iTotal, 2, False))
				'=========================================================================
				RaiseEvent DataLoad(Me, "Veuillez patienter, contrôle des Settings...")
				' Settings are checked only in files that have the settings table.
				If TableExist("Article Tarifs Settings") Then
					Dim RowSettings As DsCatalogue.Article_Tarifs_SettingsRow
					If Ds_Catalogue.Article_Tarifs.Rows.Count > 0 Then
						Dim RowTarif As DsCatalogue.Article_TarifsRow
						For Each RowTarif In Ds_Catalogue.Article_Tarifs.Rows
							If Not Me.ExistSettings(RowTarif.Tarif) Then
								Me.CreateSettings(RowTarif.Tarif)
							End If
						Next
					End If

					If Ds_Catalogue.Article_Tarifs_Settings.Rows.Count > 0 Then
						For Each RowSettings In Ds_Catalogue.Article_Tarifs_Settings.Rows
							If Not Ds_Catalogue.Article_Tarifs.Rows.Contains(RowSettings.Tarif) Then
								RowSettings.Delete()
							End If
						Next
					End If
				End If
				RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, iTotal, 3, False))
				'=========================================================================
				RaiseEvent DataLoad(Me, "Veuillez patienter, contrôle des Tabelles...")
				If Ds_Catalogue.Article_Tarifs.Rows.Count > 0 Then

					Dim RowTarif As DsCatalogue.Article_TarifsRow
					Dim RowTabelle As DsCatalogue.Article_TabellesRow
					For Each RowTarif In Ds_Catalogue.Article_Tarifs.Rows
						If Not Me.ExistTabelle(RowTarif.Tarif, CInt(0)) Then
							Me.CreateTabelle(RowTarif.Tarif, CShort(0))
						End If
					Next
					If Ds_Catalogue.Article_Tabelles.Rows.Count > 0 Then

						For Each RowTabelle In Ds_Catalogue.Article_Tabelles.Rows
							If Not Ds_Catalogue.Article_Tarifs.Rows.Contains(RowTabelle.Tarif) Then
								RowTabelle.Delete()
							End If
						Next
					End If

				End If
				RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, iTotal, 4, False))
				'=========================================================================
				RaiseEvent DataLoad(Me, "Veuillez patienter, contrôle des Textes...")
				' Orphan texts are removed only when at least one tariff is loaded.
				If Ds_Catalogue.Article_Tarifs.Rows.Count > 0 Then
					Dim RowTexte As DsCatalogue.Article_TexteRow
					If Ds_Catalogue.Article_Texte.Rows.Count > 0 Then
						For Each RowTexte In Ds_Catalogue.Article_Texte.Rows
							If Not Ds_Catalogue.Article_Tarifs.Rows.Contains(RowTexte.Tarif) Then
								RowTexte.Delete()
							End If
						Next
					End If
				End If

				RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, iTotal, 5, False))
				'=========================================================================
				RaiseEvent DataLoad(Me, "Veuillez patienter, contrôle des Prix...")
				If Ds_Catalogue.Article_Texte.Rows.Count > 0 Then
					Dim RowPrix As DsCatalogue.Article_PrixRow
					If Ds_Catalogue.Article_Prix.Rows.Count > 0 Then

						For Each RowPrix In Ds_Catalogue.Article_Prix.Rows

							' A price is kept only when a text has the same Tarif and NoArticle.
							' For example, a price for article 10 of a tariff without text 10 is
							' marked deleted.
							If Not Ds_Catalogue.Article_Texte.Rows.Contains(New Object(1) {RowPrix.Tarif, RowPrix.NoArticle}) Then
								RowPrix.Delete()
							End If
						Next
					End If
				End If
				RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, iTotal, 6, False))
				Return True
			End If
		Catch Ex As Exception
			MessageBox.Show("Erreur lors du contrôle des Catalogues !." & ControlChars.CrLf & Ex.Message, "Error CtrlDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			' Constraints are re-enabled even after an error. A ConstraintException raised here
			' leaves CtrlDatas and is handled by the caller's own Catch.
			Ds_Catalogue.EnforceConstraints = True
			If m_CnCatalogue IsNot Nothing AndAlso m_CnCatalogue.State = ConnectionState.Open Then
				m_CnCatalogue.Close()
			End If
			RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, iTotal, 0, False))
		End Try


	End Function

	''' <summary>
	''' For each table with row errors, the error rows are deleted and written back to the database,
	''' and their messages are logged. Constraints are then enabled again. Returns True only when
	''' that succeeds.
	''' </summary>
	Private Function ControlConstraints() As Boolean

		m_StatusMessage = "Contrôle les contraintes..."
		' The total passed is the table count minus one, and the step stays at 0.
		RaiseEvent Progress(Me, New DataServerProgressEventArgs("Contrôle les contraintes...", 0, Ds_Catalogue.Tables.Count - 1, 0, False))
		Dim Dt As DataTable
		Dim Dr As DataRow
		Dim ErrorRows() As DataRow
		'======================================================
		'Récupère les Tables contenant des erreurs
		'Enregistrement les rows en erreur
		'Enregistre les tables en erreur
		'Supprime les rows en erreur
		'=======================================================
		For Each Dt In Ds_Catalogue.Tables
			'Si la table contient des erreurs
			If Dt.HasErrors Then
				Dim TableError As New System.Text.StringBuilder
				TableError.AppendFormat(System.Globalization.CultureInfo.CurrentCulture, "Constraint Exception en remplissant la table {0}", Dt.TableName)
				' Prépare le message d'erreur
				'====================================================================================================
				ErrorRows = Dt.GetErrors()
				For Each Dr In ErrorRows
					TableError.AppendLine()
					TableError.Append(Dr.RowError)
					' Rows read from the file become Deleted here. UpdateErrorsDataTable then
					' sends them, so they are removed from the database file, not only from
					' memory.
					Dr.Delete()
				Next
				UpdateErrorsDataTable(Dt, ErrorRows)
				'Ecriture du log
				Dim DirError As String = MelviBex.CsFileFolder.AddDirSep(m_CataloguePath) & "DataErrors"
				If Not System.IO.Directory.Exists(DirError) Then
					System.IO.Directory.CreateDirectory(DirError)
				End If

				' StreamWriter with a path overwrites any earlier log file of the same table.
				Using writer As System.IO.StreamWriter = New System.IO.StreamWriter( _
				MelviBex.CsFileFolder.AddDirSep(DirError) & Dt.TableName & "_Error.log")
					writer.Write(TableError.ToString)
				End Using

			End If
		Next
		'=====================================================================================
		Try
			Ds_Catalogue.EnforceConstraints = True
			ControlConstraints = True
		Catch ex As ConstraintException
			MessageBox.Show("Réparation des contraintes sans succès !." & ControlChars.CrLf & ex.Message, "Contrôle des contraintes", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

		RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, Ds_Catalogue.Tables.Count - 1, 0, False))

	End Function

	''' <summary>
	''' Chooses the adapter by table name and sends the given rows through it. Names are compared
	''' case-insensitively under Option Compare Text. Any other table, such as TblListCatalogue, is
	''' not written.
	''' </summary>
	Private Sub UpdateErrorsDataTable(ByVal dataTable As DataTable, ByVal ErrorRows() As DataRow)
		Select Case dataTable.TableName
			Case "Article_Tarifs"
				DaArticleTarif.Update(ErrorRows)
			Case "Article_Texte"
				DaArticleTexte.Update(ErrorRows)
			Case "Article_Prix"
				DaArticlePrix.Update(ErrorRows)
			Case "Article_Tabelles"
				DaArticleTabelles.Update(ErrorRows)
			Case "Article_Unité"
				DaArticleUnité.Update(ErrorRows)
			Case "Article_Dimension"
				DaArticleDimension.Update(ErrorRows)
			Case "Article_Tarifs_Settings"
				DaArticleSettings.Update(ErrorRows)
		End Select
	End Sub

End Class
