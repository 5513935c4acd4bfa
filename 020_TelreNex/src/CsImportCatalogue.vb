Option Compare Text

Imports System.IO

Imports MelviBex
Imports TelreNex.DsCatalogueTableAdapters

''' <summary>
''' Copies catalogue rows from a source database into the target one, table by table. Each Import
''' method loads the whole target table, adds only source rows whose key is missing, and raises
''' progress events. Nothing is written until the matching UpdateArticle_ method runs. Before
''' importing, set the target through DbCibleName or DbCibleCatalogueOleDbConnection, and set the
''' source connection, name and version.
''' </summary>
Public Class CsImportCatalogue
    Private m_DsSource As New DataSet
    Private m_DbSourceName As String
    Private m_DbCibleName As String
    Private m_DbSourceVersion As String
    Private m_DbCibleVersion As String
    Private m_DbSourceCatalogueOleDbConnection As CsCatalogueOleDbConnection
    Private m_DbCibleCatalogueOleDbConnection As CsCatalogueOleDbConnection

    Private DaArticleTarif As New Article_TarifsTableAdapter
    Private TblArticleTarif As DsCatalogue.Article_TarifsDataTable
    Private DaArticleTexte As New Article_TexteTableAdapter
    Private TblArticleTexte As DsCatalogue.Article_TexteDataTable
    Private DaArticlePrix As New Article_PrixTableAdapter
    Private TblArticlePrix As DsCatalogue.Article_PrixDataTable
    Private DaArticleDimension As New Article_DimensionTableAdapter
    Private TblArticleDimension As DsCatalogue.Article_DimensionDataTable
    Private DaArticleUnité As New Article_UnitéTableAdapter
    Private TblArticleUnité As DsCatalogue.Article_UnitéDataTable
    Private DaArticleTabelles As New Article_TabellesTableAdapter
    Private TblArticleTabelles As DsCatalogue.Article_TabellesDataTable
    Private DaArticleSettings As New Article_Tarifs_SettingsTableAdapter
    Private TblArticleSettings As DsCatalogue.Article_Tarifs_SettingsDataTable

    Private m_ImportStatus As New ImportStatusColl()
    Private m_ImportStatusItem As ImportStatusItem

    Private iError As Boolean = False
    Private iAdd As Integer = 0
    Private iCount As Integer = 0

    Private m_DataTableSource As DataTable
    Private m_DataTableCible As DataTable
    Private m_sRowsCount As Integer
    Private m_ImportDataResult As ImportDataResult
    Private m_StopImport As Boolean

    Private m_ImportAlls As Boolean

    Public Event DataError(ByVal sender As Object, ByVal e As ImportDataErrorEventArgs)
    Public Event DataRowError(ByVal sender As Object, ByVal e As ImportDataRowErrorEventArgs)
    Public Event StartImport(ByVal RowsCount As Integer)
    Public Event EndImport(ByVal Sender As Object, ByVal e As ImportDataEndEventArgs)
    Public Event DataRowAdd(ByVal RowsAdd As Integer, ByVal RowsCount As Integer)

    Public Property DbSourceName() As String
        Get
            Return m_DbSourceName
        End Get
        Set(ByVal Value As String)
            m_DbSourceName = Value
        End Set
    End Property
    Public Property DbCibleName() As String
        Get
            Return m_DbCibleName
        End Get
        Set(ByVal Value As String)
            m_DbCibleName = Value
            ' A name different from the current target's DataSource replaces the target
            ' connection.
            InitDataAdapterCible(Value)
        End Set
    End Property

    Public Property DbSourceCatalogueOleDbConnection() As CsCatalogueOleDbConnection

        Get
            Return m_DbSourceCatalogueOleDbConnection
        End Get
        Set(ByVal Value As CsCatalogueOleDbConnection)
            m_DbSourceCatalogueOleDbConnection = Value
        End Set

    End Property

    Public Property DbCibleCatalogueOleDbConnection() As CsCatalogueOleDbConnection

        Get
            Return m_DbCibleCatalogueOleDbConnection
        End Get
        Set(ByVal Value As CsCatalogueOleDbConnection)
            m_DbCibleCatalogueOleDbConnection = Value
            ' Value must not be Nothing, since its Connection.DataSource is read here. Passing its
            ' own DataSource makes InitDataAdapterCible keep this connection rather than open a
            ' new one.
            InitDataAdapterCible(Value.Connection.DataSource)
        End Set

    End Property

    Public Property DbSourceVersion() As String
        Get
            Return m_DbSourceVersion
        End Get
        Set(ByVal Value As String)
            m_DbSourceVersion = Value
        End Set
    End Property
    Public Property DbCibleVersion() As String
        Get
            Return m_DbCibleVersion
        End Get
        Set(ByVal Value As String)
            m_DbCibleVersion = Value
        End Set
    End Property

    Public Property ImpDataResult() As ImportDataResult

        Get
            Return m_ImportDataResult
        End Get
        Set(ByVal Value As ImportDataResult)
            m_ImportDataResult = Value
        End Set
    End Property

    Public Property ImportStatus() As ImportStatusColl
        Get
            Return m_ImportStatus
        End Get
        Set(ByVal Value As ImportStatusColl)
            m_ImportStatus = Value
        End Set
    End Property

    Public Property StopImport() As Boolean
        Get
            Return m_StopImport
        End Get
        Set(ByVal Value As Boolean)
            m_StopImport = Value
            ' DoEvents lets pending window messages run as soon as the flag changes. The import
            ' loops only see the new value between rows.
            Application.DoEvents()
        End Set
    End Property

    Public Property ImportAlls() As Boolean
        Get
            Return m_ImportAlls
        End Get
        Set(ByVal Value As Boolean)
            m_ImportAlls = Value
        End Set
    End Property

    ''' <summary>
    ''' Fills m_DataTableSource from the source connection with the given query and returns a result
    ''' code. Any exception is turned into ErrorDbSource rather than passed on.
    ''' </summary>
    Private Function InitDataReader(ByVal SelectCommand As String) As ImportDataResult

        Dim m_NbRows As Integer

        InitDataReader = ImportDataResult.Success

        Try

            If m_DbSourceCatalogueOleDbConnection Is Nothing Then
                InitDataReader = ImportDataResult.NotDbCible
            End If

            ' The source table is replaced on every call, so each import works only on the rows of
            ' its own SELECT.
            m_DataTableSource = New DataTable

            If m_DbSourceCatalogueOleDbConnection IsNot Nothing Then
                Dim DaGenericSource As New OleDb.OleDbDataAdapter(SelectCommand, m_DbSourceCatalogueOleDbConnection.Connection)
                m_NbRows = DaGenericSource.Fill(m_DataTableSource)
            Else
                InitDataReader = ImportDataResult.NotDbSource
            End If

            ' An empty source table gives NotDataSource. Only Success lets the caller run its
            ' loop, so an empty table raises no StartImport and ends with counts 0 and 0.
            If InitDataReader = ImportDataResult.Success AndAlso m_NbRows = 0 Then
                InitDataReader = ImportDataResult.NotDataSource
            End If

        Catch ex As Exception

            InitDataReader = ImportDataResult.ErrorDbSource

        Finally

        End Try

    End Function

    ''' <summary>
    ''' Imports [Article Tarifs], keyed by Tarif alone. Returns the same status item appended to
    ''' ImportStatus. DataResult is Success even when rows failed or the import was stopped; row
    ''' failures arrive only through DataRowError.
    ''' </summary>
    Public Function ImportArticleTarif() As ImportStatusItem

        Dim i As Integer
        Dim drNewRow As DsCatalogue.Article_TarifsRow
        Dim Tarif As String = String.Empty

        ImportArticleTarif = New ImportStatusItem("Tarif")

        Try

            ' iAdd and iCount are class fields shared by all imports and reset here, so only one
            ' import may run at a time on an instance.
            iAdd = 0
            iCount = 0

            ' GetData reloads the whole target table, and AcceptChanges leaves all of it
            ' Unchanged. GetChanges in UpdateArticle_Tarif then returns only the rows added below.
            ' Running this import again before the update discards the rows added by the earlier
            ' run.
            TblArticleTarif = DaArticleTarif.GetData()
            TblArticleTarif.AcceptChanges()

            ImportArticleTarif.DataResult = InitDataReader("SELECT * FROM [Article Tarifs]")
            If ImportArticleTarif.DataResult = ImportDataResult.Success Then

                m_sRowsCount = m_DataTableSource.Rows.Count

                drNewRow = Nothing

                RaiseEvent StartImport(m_sRowsCount)

                For i = 0 To m_sRowsCount - 1

                    ' Each source row has its own Try. A failing conversion, such as CSng or CBool
                    ' on a DBNull value, skips that row, raises DataRowError, and the loop goes
                    ' on. The row passed with the event is the last one built in this run, or
                    ' Nothing if none was built yet.
                    Try
                        ' il faut foutre une variable pour stopper l'application
                        If m_StopImport Then
                            ' The flag is read only at the start of each row. Leaving here still
                            ' marks the result Success, with the counts reached so far. The flag
                            ' is never cleared in this class, so every later import stops at its
                            ' first row until the caller sets StopImport back to False.
                            Exit For
                        End If

                        ' Only the exact string "2010.12.00" selects the layout with joined column
                        ' names and a stored Tarif. Any other value, Nothing included, is read as
                        ' the older layout with spaced names, where the key is rebuilt from Tarif
                        ' and Materiel. The same test is repeated in every import, so another
                        ' layout needs each of them changed.
                        If m_DbSourceVersion = "2010.12.00" Then
                            Tarif = m_DataTableSource.Rows(i).Item("Tarif").ToString()
                        Else
                            Tarif = ConvertToNewTarif(i)
                        End If

                        ' Contains searches the in-memory table, which holds the target rows plus
                        ' every row added earlier in this loop. A key that repeats in the source
                        ' is therefore added once, and its later copies only raise iCount. It
                        ' relies on the typed table's primary key; without one, Contains throws
                        ' and every row ends in DataRowError.
                        If TblArticleTarif.Rows.Contains(Tarif) Then
                        Else
                            drNewRow = TblArticleTarif.NewRow()
                            With drNewRow
                                .Tarif = Tarif
                                .Information = m_DataTableSource.Rows(i).Item("Information").ToString()
                                ' An older source without a NoTarif column gets the source file
                                ' name without its extension, for example "Tarifs.mdb" gives
                                ' "Tarifs". DbSourceName must therefore be set before this import.
                                If Not m_DataTableSource.Columns.Contains("NoTarif") Then
                                    .NoTarif = Path.GetFileNameWithoutExtension(m_DbSourceName)
                                Else
                                    .NoTarif = m_DataTableSource.Rows(i).Item("NoTarif").ToString()
                                End If

                                .URL = m_DataTableSource.Rows(i).Item("URL").ToString()
                            End With

                            TblArticleTarif.Rows.Add(drNewRow)
                            iAdd += 1

                        End If

                    Catch ex As Exception
                        RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(drNewRow, iAdd, ex))
                    End Try

                    ' iCount counts every source row handled, including rows skipped as already
                    ' present and rows that failed. DataRowAdd can thus report, for example, 3
                    ' added out of 10 handled.
                    iCount += 1
                    RaiseEvent DataRowAdd(iAdd, iCount)

                Next i

                ImportArticleTarif.DataResult = ImportDataResult.Success

            End If

        Catch ex As Exception

            ' Only errors outside the row loop land here, such as GetData failing on the target.
            ' The status item keeps the exception, and DataError is raised.
            ImportArticleTarif.ErrorException = ex
            ImportArticleTarif.DataError = ImportDataError.ErrorImport
            ImportArticleTarif.DataResult = ImportDataResult.ErrorImport

            ' Erreur importante surveillé cette erreur..
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))

        Finally
            ' Sans m_ImportStatusItem on a une erreur
            m_ImportStatus.Add(ImportArticleTarif)
        End Try

        ' EndImport is raised on every path. That includes a source that could not be read (counts
        ' 0 and 0) and an import that failed. The Finally above has already appended this call's
        ' item to m_ImportStatus, so that collection grows by one item per import until it is
        ' replaced through ImportStatus.
        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(ImportArticleTarif.DataResult, iCount, iAdd))

    End Function

    ''' <summary>
    ''' Imports [Article Texte], keyed by Tarif and article number. Most column names differ between
    ''' the two layouts.
    ''' </summary>
    Public Function ImportArticleTexte() As ImportStatusItem

        Dim i As Integer
        Dim drNewRow As DsCatalogue.Article_TexteRow
        Dim Tarif As String = String.Empty
        Dim newkey(1) As Object

        ImportArticleTexte = New ImportStatusItem("Texte")

        Try

            iAdd = 0
            iCount = 0

            TblArticleTexte = DaArticleTexte.GetData()
            TblArticleTexte.AcceptChanges()

            ImportArticleTexte.DataResult = InitDataReader("SELECT * FROM [Article Texte]")
            If ImportArticleTexte.DataResult = ImportDataResult.Success Then

                m_sRowsCount = m_DataTableSource.Rows.Count

                drNewRow = Nothing

                RaiseEvent StartImport(m_sRowsCount)

                For i = 0 To m_sRowsCount - 1

                    Try
                        ' il faut foutre une variable pour stopper l'application
                        If m_StopImport Then
                            Exit For
                        End If

                        If m_DbSourceVersion = "2010.12.00" Then
                            Tarif = m_DataTableSource.Rows(i).Item("Tarif").ToString()
                        Else
                            Tarif = ConvertToNewTarif(i)
                        End If

                        ' The key must be built from the same values written into the row below,
                        ' in the order of the table's primary key columns. Otherwise rows already
                        ' in the target are not found.
                        newkey(0) = Tarif
                        If m_DbSourceVersion = "2010.12.00" Then
                            newkey(1) = m_DataTableSource.Rows(i).Item("NoArticle").ToString()
                        Else
                            newkey(1) = m_DataTableSource.Rows(i).Item("No Article").ToString()
                        End If

                        If TblArticleTexte.Rows.Contains(newkey) Then
                        Else

                            drNewRow = TblArticleTexte.NewRow()

                            With drNewRow
                                .Tarif = Tarif
                                If m_DbSourceVersion = "2010.12.00" Then
                                    .NoArticle = m_DataTableSource.Rows(i).Item("NoArticle").ToString()
                                    .TarifSSIV = m_DataTableSource.Rows(i).Item("TarifSSIV").ToString()
                                    ' CSng throws on DBNull, while EDVSSIV and UnitéId below go
                                    ' through CsStringConverter.ConvertDBNull with 0 as its second
                                    ' argument. A null NoSSIV or NoCAN therefore makes the whole
                                    ' row fail.
                                    .NoSSIV = CSng(m_DataTableSource.Rows(i).Item("NoSSIV"))
                                    .EDVSSIV = CsStringConverter.ConvertDBNull(Of Integer)(m_DataTableSource.Rows(i).Item("EDVSSIV"), 0)
                                    .TarifCAN = m_DataTableSource.Rows(i).Item("TarifCAN").ToString()
                                    .NoCAN = CSng(m_DataTableSource.Rows(i).Item("NoCAN"))
                                    .NoFabriquant = m_DataTableSource.Rows(i).Item("NoFabriquant").ToString()
                                    .Désignation = m_DataTableSource.Rows(i).Item("Désignation").ToString()
                                    .Libellé = m_DataTableSource.Rows(i).Item("Libellé").ToString()
                                    .Unité = m_DataTableSource.Rows(i).Item("Unité").ToString()
                                    .Indice1 = m_DataTableSource.Rows(i).Item("Indice1").ToString()
                                    .Indice2 = m_DataTableSource.Rows(i).Item("Indice2").ToString()
                                    .Indice3 = m_DataTableSource.Rows(i).Item("Indice3").ToString()
                                    .ArticlePourcent = CBool(m_DataTableSource.Rows(i).Item("ArticlePourcent"))
                                    .Symbole = m_DataTableSource.Rows(i).Item("Symbole").ToString()
                                    .Vue = m_DataTableSource.Rows(i).Item("Vue").ToString()
                                    .NoUSGBS = m_DataTableSource.Rows(i).Item("NoUSGBS").ToString()
                                    .NoST = m_DataTableSource.Rows(i).Item("NoST").ToString()
                                    .UnitéId = CsStringConverter.ConvertDBNull(Of Int16)(m_DataTableSource.Rows(i).Item("UnitéId"), 0)
                                    .GenreMatérielID = m_DataTableSource.Rows(i).Item("GenreMatérielID").ToString()
                                    .GenreMatériel = m_DataTableSource.Rows(i).Item("GenreMatériel").ToString()
                                Else
                                    .NoArticle = m_DataTableSource.Rows(i).Item("No Article").ToString()
                                    .TarifSSIV = m_DataTableSource.Rows(i).Item("Tarif SSIV").ToString()
                                    .NoSSIV = CSng(m_DataTableSource.Rows(i).Item("No SSIV"))
                                    .EDVSSIV = CsStringConverter.ConvertDBNull(Of Integer)(m_DataTableSource.Rows(i).Item("EDV SSIV"), 0)
                                    .TarifCAN = m_DataTableSource.Rows(i).Item("Tarif CAN").ToString()
                                    .NoCAN = CSng(m_DataTableSource.Rows(i).Item("No CAN"))
                                    .NoFabriquant = m_DataTableSource.Rows(i).Item("No Fabriquant").ToString()
                                    .Désignation = m_DataTableSource.Rows(i).Item("Désignation").ToString()
                                    .Libellé = m_DataTableSource.Rows(i).Item("Libellé").ToString()
                                    .Unité = m_DataTableSource.Rows(i).Item("Unité").ToString()
                                    .Indice1 = m_DataTableSource.Rows(i).Item("Indice 1").ToString()
                                    .Indice2 = m_DataTableSource.Rows(i).Item("Indice 2").ToString()
                                    .Indice3 = m_DataTableSource.Rows(i).Item("Indice 3").ToString()
                                    .ArticlePourcent = CBool(m_DataTableSource.Rows(i).Item("Pourcent"))
                                    .Symbole = m_DataTableSource.Rows(i).Item("Symbole").ToString()
                                    .Vue = m_DataTableSource.Rows(i).Item("Vue").ToString()
                                    ' The older layout has no columns for these fields, so they
                                    ' get empty strings and 0 rather than staying null.
                                    .NoUSGBS = String.Empty
                                    .NoST = String.Empty
                                    .UnitéId = 0
                                    .GenreMatérielID = String.Empty
                                    .GenreMatériel = String.Empty
                                End If
                            End With

                            TblArticleTexte.Rows.Add(drNewRow)
                            iAdd += 1

                        End If

                    Catch ex As Exception
                        RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(drNewRow, iAdd, ex))
                    End Try

                    iCount += 1
                    RaiseEvent DataRowAdd(iAdd, iCount)

                Next i

                ImportArticleTexte.DataResult = ImportDataResult.Success

            End If

        Catch ex As Exception

            ImportArticleTexte.ErrorException = ex
            ImportArticleTexte.DataError = ImportDataError.ErrorImport
            ImportArticleTexte.DataResult = ImportDataResult.ErrorImport

            ' Erreur importante surveillé cette erreur..
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))

        Finally
            ' Sans m_ImportStatusItem on a une erreur
            m_ImportStatus.Add(ImportArticleTexte)
        End Try

        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(ImportArticleTexte.DataResult, iCount, iAdd))

    End Function

    ''' <summary>
    ''' Imports [Article Prix], keyed by Tarif, article number and EDV.
    ''' </summary>
    Public Function ImportArticlePrix() As ImportStatusItem

        Dim i As Integer
        Dim drNewRow As DsCatalogue.Article_PrixRow
        Dim newkey(2) As Object
        Dim Tarif As String = String.Empty

        ImportArticlePrix = New ImportStatusItem("Prix")

        Try

            iAdd = 0
            iCount = 0

            TblArticlePrix = DaArticlePrix.GetData()
            TblArticlePrix.AcceptChanges()

            ImportArticlePrix.DataResult = InitDataReader("SELECT * FROM [Article Prix]")
            If ImportArticlePrix.DataResult = ImportDataResult.Success Then

                m_sRowsCount = m_DataTableSource.Rows.Count

                drNewRow = Nothing

                RaiseEvent StartImport(m_sRowsCount)

                For i = 0 To m_sRowsCount - 1

                    Try
                        ' il faut foutre une variable pour stopper l'application
                        If m_StopImport Then
                            Exit For
                        End If

                        If m_DbSourceVersion = "2010.12.00" Then
                            Tarif = m_DataTableSource.Rows(i).Item("Tarif").ToString()
                        Else
                            Tarif = ConvertToNewTarif(i)
                        End If

                        newkey(0) = Tarif
                        If m_DbSourceVersion = "2010.12.00" Then
                            newkey(1) = m_DataTableSource.Rows(i).Item("NoArticle").ToString()
                        Else
                            newkey(1) = m_DataTableSource.Rows(i).Item("No Article").ToString()
                        End If
                        ' EDV is converted to Short here and again for the row below, keeping the
                        ' key equal to the stored value. The key order is Tarif, NoArticle, EDV,
                        ' and the column is named "EDV" in both layouts.
                        newkey(2) = CShort(m_DataTableSource.Rows(i).Item("EDV"))

                        If TblArticlePrix.Rows.Contains(newkey) Then
                        Else

                            drNewRow = TblArticlePrix.NewRow()

                            With drNewRow
                                .Tarif = Tarif
                                If m_DbSourceVersion = "2010.12.00" Then
                                    .NoArticle = m_DataTableSource.Rows(i).Item("NoArticle").ToString()
                                    .EDV = CShort(m_DataTableSource.Rows(i).Item("EDV"))
                                    .NoTabelle = CShort(m_DataTableSource.Rows(i).Item("NoTabelle"))
                                    .NoSSIV = CSng(m_DataTableSource.Rows(i).Item("NoSSIV"))
                                    .NoCAN = CSng(m_DataTableSource.Rows(i).Item("NoCAN"))
                                    .Dimension = m_DataTableSource.Rows(i).Item("Dimension").ToString()
                                    .Dimension1 = m_DataTableSource.Rows(i).Item("Dimension1").ToString()
                                    .Saisie = m_DataTableSource.Rows(i).Item("Saisie").ToString()
                                    .Unité = m_DataTableSource.Rows(i).Item("Unité").ToString()
                                    .PrixNet = CSng(m_DataTableSource.Rows(i).Item("PrixNet"))
                                    .RabaisNet = CSng(m_DataTableSource.Rows(i).Item("RabaisNet"))
                                    .FacteurMatériel = CSng(m_DataTableSource.Rows(i).Item("FacteurMatériel"))
                                    .FacteurAchat = CSng(m_DataTableSource.Rows(i).Item("FacteurAchat"))
                                    .TempsPréparation = CSng(m_DataTableSource.Rows(i).Item("TempsPréparation"))
                                    .TempsFabrication = CSng(m_DataTableSource.Rows(i).Item("TempsFabrication"))
                                    .TempsMontage = CSng(m_DataTableSource.Rows(i).Item("TempsMontage"))
                                    .PrixRégie = CSng(m_DataTableSource.Rows(i).Item("PrixRégie"))
                                    .PrixHeure = CSng(m_DataTableSource.Rows(i).Item("PrixHeure"))
                                    .PrixMetré = CSng(m_DataTableSource.Rows(i).Item("PrixMetré"))
                                    .PrixBrut = CSng(m_DataTableSource.Rows(i).Item("PrixBrut"))
                                    .PrixPrefab = CSng(m_DataTableSource.Rows(i).Item("PrixPrefab"))
                                    .PrixFixe = CBool(m_DataTableSource.Rows(i).Item("PrixFixe"))
                                Else
                                    .NoArticle = m_DataTableSource.Rows(i).Item("No Article").ToString()
                                    .EDV = CShort(m_DataTableSource.Rows(i).Item("EDV"))
                                    .NoTabelle = CShort(m_DataTableSource.Rows(i).Item("No Tabelle"))
                                    .NoSSIV = CSng(m_DataTableSource.Rows(i).Item("No SSIV"))
                                    .NoCAN = CSng(m_DataTableSource.Rows(i).Item("No CAN"))
                                    .Dimension = m_DataTableSource.Rows(i).Item("Dimension").ToString()
                                    .Dimension1 = m_DataTableSource.Rows(i).Item("Dimension 1").ToString()
                                    .Saisie = m_DataTableSource.Rows(i).Item("Saisie").ToString()
                                    .Unité = m_DataTableSource.Rows(i).Item("Unité").ToString()
                                    .PrixNet = CSng(m_DataTableSource.Rows(i).Item("PrixNet"))
                                    .RabaisNet = CSng(m_DataTableSource.Rows(i).Item("Rabais Net"))
                                    .FacteurMatériel = CSng(m_DataTableSource.Rows(i).Item("Facteur Matériel"))
                                    .FacteurAchat = CSng(m_DataTableSource.Rows(i).Item("Facteur Achat"))
                                    .TempsPréparation = CSng(m_DataTableSource.Rows(i).Item("Temps Préparation"))
                                    .TempsFabrication = CSng(m_DataTableSource.Rows(i).Item("Temps Fabrication"))
                                    .TempsMontage = CSng(m_DataTableSource.Rows(i).Item("Temps Montage"))
                                    .PrixRégie = CSng(m_DataTableSource.Rows(i).Item("Prix Régie"))
                                    .PrixHeure = CSng(m_DataTableSource.Rows(i).Item("Prix Heure"))
                                    .PrixMetré = CSng(m_DataTableSource.Rows(i).Item("Prix Metré"))
                                    .PrixBrut = CSng(m_DataTableSource.Rows(i).Item("PrixBrut"))
                                    .PrixPrefab = CSng(m_DataTableSource.Rows(i).Item("PrixPrefab"))
                                    .PrixFixe = CBool(m_DataTableSource.Rows(i).Item("Prix Fixe"))
                                End If
                            End With

                            TblArticlePrix.Rows.Add(drNewRow)
                            iAdd += 1

                        End If

                    Catch ex As Exception
                        RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(drNewRow, iAdd, ex))
                    End Try

                    iCount += 1
                    RaiseEvent DataRowAdd(iAdd, iCount)

                Next i

                ImportArticlePrix.DataResult = ImportDataResult.Success

            End If

        Catch ex As Exception

            ImportArticlePrix.ErrorException = ex
            ImportArticlePrix.DataError = ImportDataError.ErrorImport
            ImportArticlePrix.DataResult = ImportDataResult.ErrorImport

            ' Erreur importante surveillé cette erreur..
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))

        Finally
            ' Sans m_ImportStatusItem on a une erreur
            m_ImportStatus.Add(ImportArticlePrix)
        End Try

        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(ImportArticlePrix.DataResult, iCount, iAdd))

    End Function

    ''' <summary>
    ''' Imports [Article Unité], keyed by NoUnité.
    ''' </summary>
    Public Function ImportArticleUnité() As ImportStatusItem

        Dim i As Integer
        Dim drNewRow As DsCatalogue.Article_UnitéRow

        ImportArticleUnité = New ImportStatusItem("Unité")

        Try

            iAdd = 0
            iCount = 0

            TblArticleUnité = DaArticleUnité.GetData()
            TblArticleUnité.AcceptChanges()

            ImportArticleUnité.DataResult = InitDataReader("SELECT * FROM [Article Unité]")
            If ImportArticleUnité.DataResult = ImportDataResult.Success Then

                m_sRowsCount = m_DataTableSource.Rows.Count

                drNewRow = Nothing

                RaiseEvent StartImport(m_sRowsCount)

                For i = 0 To m_sRowsCount - 1

                    Try
                        ' il faut foutre une variable pour stopper l'application
                        If m_StopImport Then
                            Exit For
                        End If

                        ' Units have no Tarif part. The key is NoUnité alone, converted to Short
                        ' as it is stored, and the column names are the same in both layouts.
                        If TblArticleUnité.Rows.Contains(CShort(m_DataTableSource.Rows(i).Item("NoUnité"))) Then
                        Else

                            drNewRow = TblArticleUnité.NewRow()

                            With drNewRow
                                .NoUnité = CShort(m_DataTableSource.Rows(i).Item("NoUnité"))
                                .Unité = m_DataTableSource.Rows(i).Item("Unité").ToString()
                                If m_DbSourceVersion = "2010.12.00" Then
                                Else
                                End If
                            End With

                            TblArticleUnité.Rows.Add(drNewRow)
                            iAdd += 1

                        End If

                    Catch ex As Exception
                        RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(drNewRow, iAdd, ex))
                    End Try

                    iCount += 1
                    RaiseEvent DataRowAdd(iAdd, iCount)

                Next i

                ImportArticleUnité.DataResult = ImportDataResult.Success

            End If

        Catch ex As Exception

            ImportArticleUnité.ErrorException = ex
            ImportArticleUnité.DataError = ImportDataError.ErrorImport
            ImportArticleUnité.DataResult = ImportDataResult.ErrorImport

            ' Erreur importante surveillé cette erreur..
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))

        Finally
            ' Sans m_ImportStatusItem on a une erreur
            m_ImportStatus.Add(ImportArticleUnité)
        End Try

        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(ImportArticleUnité.DataResult, iCount, iAdd))

    End Function

    ''' <summary>
    ''' Imports [Article Dimension], keyed by Tarif and EDV.
    ''' </summary>
    Public Function ImportArticleDimension() As ImportStatusItem

        Dim i As Integer
        Dim drNewRow As DsCatalogue.Article_DimensionRow
        Dim newkey(1) As Object
        Dim Tarif As String = String.Empty

        ImportArticleDimension = New ImportStatusItem("Dimension")

        Try

            iAdd = 0
            iCount = 0

            TblArticleDimension = DaArticleDimension.GetData()
            TblArticleDimension.AcceptChanges()

            ImportArticleDimension.DataResult = InitDataReader("SELECT * FROM [Article Dimension]")
            If ImportArticleDimension.DataResult = ImportDataResult.Success Then

                m_sRowsCount = m_DataTableSource.Rows.Count

                drNewRow = Nothing

                RaiseEvent StartImport(m_sRowsCount)

                For i = 0 To m_sRowsCount - 1

                    Try
                        ' il faut foutre une variable pour stopper l'application
                        If m_StopImport Then
                            Exit For
                        End If

                        If m_DbSourceVersion = "2010.12.00" Then
                            Tarif = m_DataTableSource.Rows(i).Item("Tarif").ToString()
                        Else
                            Tarif = ConvertToNewTarif(i)
                        End If

                        newkey(0) = Tarif
                        ' Dimension rows are keyed by Tarif and EDV only, without an article
                        ' number.
                        newkey(1) = CShort(m_DataTableSource.Rows(i).Item("EDV"))

                        If TblArticleDimension.Rows.Contains(newkey) Then
                        Else

                            drNewRow = TblArticleDimension.NewRow()

                            With drNewRow
                                .Tarif = Tarif
                                .EDV = CShort(m_DataTableSource.Rows(i).Item("EDV"))
                                .Dimension = m_DataTableSource.Rows(i).Item("Dimension").ToString()
                                .Saisie = m_DataTableSource.Rows(i).Item("Saisie").ToString()
                                If m_DbSourceVersion = "2010.12.00" Then
                                Else
                                End If
                            End With

                            TblArticleDimension.Rows.Add(drNewRow)
                            iAdd += 1
                        End If

                    Catch ex As Exception
                        RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(drNewRow, iAdd, ex))
                    End Try

                    iCount += 1
                    RaiseEvent DataRowAdd(iAdd, iCount)

                Next i

                ImportArticleDimension.DataResult = ImportDataResult.Success

            End If

        Catch ex As Exception

            ImportArticleDimension.ErrorException = ex
            ImportArticleDimension.DataError = ImportDataError.ErrorImport
            ImportArticleDimension.DataResult = ImportDataResult.ErrorImport

            ' Erreur importante surveillé cette erreur..
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))

        Finally
            ' Sans m_ImportStatusItem on a une erreur
            m_ImportStatus.Add(ImportArticleDimension)
        End Try

        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(ImportArticleDimension.DataResult, iCount, iAdd))

    End Function

    ''' <summary>
    ''' Imports [Article Tabelles], keyed by Tarif and table number.
    ''' </summary>
    Public Function ImportArticleTabelle() As ImportStatusItem

        Dim i As Integer
        Dim drNewRow As DsCatalogue.Article_TabellesRow
        Dim newkey(1) As Object
        Dim Tarif As String = String.Empty

        ImportArticleTabelle = New ImportStatusItem("Tabelle")

        Try

            iAdd = 0
            iCount = 0

            TblArticleTabelles = DaArticleTabelles.GetData()
            TblArticleTabelles.AcceptChanges()

            ImportArticleTabelle.DataResult = InitDataReader("SELECT * FROM [Article Tabelles]")
            If ImportArticleTabelle.DataResult = ImportDataResult.Success Then

                m_sRowsCount = m_DataTableSource.Rows.Count

                drNewRow = Nothing

                RaiseEvent StartImport(m_sRowsCount)

                For i = 0 To m_sRowsCount - 1

                    Try
                        ' il faut foutre une variable pour stopper l'application
                        If m_StopImport Then
                            Exit For
                        End If

                        If m_DbSourceVersion = "2010.12.00" Then
                            Tarif = m_DataTableSource.Rows(i).Item("Tarif").ToString()
                        Else
                            Tarif = ConvertToNewTarif(i)
                        End If

                        newkey(0) = Tarif
                        If m_DbSourceVersion = "2010.12.00" Then
                            ' NoTabelle is converted to Short for the key and again for the row,
                            ' so both hold the same value.
                            newkey(1) = CShort(m_DataTableSource.Rows(i).Item("NoTabelle"))
                        Else
                            newkey(1) = CShort(m_DataTableSource.Rows(i).Item("No Tabelle"))
                        End If

                        If TblArticleTabelles.Rows.Contains(newkey) Then
                        Else

                            drNewRow = TblArticleTabelles.NewRow()

                            With drNewRow
                                .Tarif = Tarif
                                If m_DbSourceVersion = "2010.12.00" Then
                                    .NoTabelle = CShort(m_DataTableSource.Rows(i).Item("NoTabelle"))
                                Else
                                    .NoTabelle = CShort(m_DataTableSource.Rows(i).Item("No Tabelle"))
                                End If
                                ' These columns keep the same names in both layouts, and CSng on a
                                ' null value fails the row.
                                .MFmNet = CSng(m_DataTableSource.Rows(i).Item("MFmNet"))
                                .MFmFG = CSng(m_DataTableSource.Rows(i).Item("MFmFG"))
                                .MFmRB = CSng(m_DataTableSource.Rows(i).Item("MFmRB"))
                                .MFmTVA = CSng(m_DataTableSource.Rows(i).Item("MFmTVA"))
                                .MFmVc = CSng(m_DataTableSource.Rows(i).Item("MFmVc"))
                                .MFmFacteur = CSng(m_DataTableSource.Rows(i).Item("MFmFacteur"))
                                .MSnSN = CSng(m_DataTableSource.Rows(i).Item("MSnSN"))
                                .MSnCs = CSng(m_DataTableSource.Rows(i).Item("MSnCs"))
                                .MSnFG = CSng(m_DataTableSource.Rows(i).Item("MSnFG"))
                                .MSnRB = CSng(m_DataTableSource.Rows(i).Item("MSnRB"))
                                .MSnTVA = CSng(m_DataTableSource.Rows(i).Item("MSnTVA"))
                                .MSnVc = CSng(m_DataTableSource.Rows(i).Item("MSnVc"))
                                .MFSnFacteur = CSng(m_DataTableSource.Rows(i).Item("MFSnFacteur"))
                                .RFmNet = CSng(m_DataTableSource.Rows(i).Item("RFmNet"))
                                .RFmFG = CSng(m_DataTableSource.Rows(i).Item("RFmFG"))
                                .RFmRB = CSng(m_DataTableSource.Rows(i).Item("RFmRB"))
                                .RFmTVA = CSng(m_DataTableSource.Rows(i).Item("RFmTVA"))
                                .RFmVc = CSng(m_DataTableSource.Rows(i).Item("RFmVc"))
                                .RFmFacteur = CSng(m_DataTableSource.Rows(i).Item("RFmFacteur"))
                                .RSnSN = CSng(m_DataTableSource.Rows(i).Item("RSnSN"))
                                .RSnCs = CSng(m_DataTableSource.Rows(i).Item("RSnCs"))
                                .RSnFG = CSng(m_DataTableSource.Rows(i).Item("RSnFG"))
                                .RSnRB = CSng(m_DataTableSource.Rows(i).Item("RSnRB"))
                                .RSnTVA = CSng(m_DataTableSource.Rows(i).Item("RSnTVA"))
                                .RSnVc = CSng(m_DataTableSource.Rows(i).Item("RSnVc"))
                                .RFSnFacteur = CSng(m_DataTableSource.Rows(i).Item("RFSnFacteur"))
                            End With

                            TblArticleTabelles.Rows.Add(drNewRow)
                            iAdd += 1

                        End If

                    Catch ex As Exception
                        RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(drNewRow, iAdd, ex))
                    End Try

                    iCount += 1
                    RaiseEvent DataRowAdd(iAdd, iCount)

                Next i

                ImportArticleTabelle.DataResult = ImportDataResult.Success

            End If

        Catch ex As Exception

            ImportArticleTabelle.ErrorException = ex
            ImportArticleTabelle.DataError = ImportDataError.ErrorImport
            ImportArticleTabelle.DataResult = ImportDataResult.ErrorImport

            ' Erreur importante surveillé cette erreur..
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))

        Finally
            ' Sans m_ImportStatusItem on a une erreur
            m_ImportStatus.Add(ImportArticleTabelle)
        End Try

        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(ImportArticleTabelle.DataResult, iCount, iAdd))

    End Function

    ''' <summary>
    ''' Imports one settings row per Tarif.
    ''' </summary>
    Public Function ImportArticleSettings() As ImportStatusItem

        Dim i As Integer
        Dim drNewRow As DsCatalogue.Article_Tarifs_SettingsRow
        Dim Tarif As String = String.Empty

        ImportArticleSettings = New ImportStatusItem("Settings")

        Try

            iAdd = 0
            iCount = 0

            TblArticleSettings = DaArticleSettings.GetData()
            TblArticleSettings.AcceptChanges()

            ' The source table is [Article Settings], while the target is Article_Tarifs_Settings.
            ' Each Tarif has at most one settings row.
            ImportArticleSettings.DataResult = InitDataReader("SELECT * FROM [Article Settings]")
            If ImportArticleSettings.DataResult = ImportDataResult.Success Then

                m_sRowsCount = m_DataTableSource.Rows.Count

                drNewRow = Nothing

                RaiseEvent StartImport(m_sRowsCount)

                For i = 0 To m_sRowsCount - 1

                    Try
                        ' il faut foutre une variable pour stopper l'application
                        If m_StopImport Then
                            Exit For
                        End If

                        If m_DbSourceVersion = "2010.12.00" Then
                            Tarif = m_DataTableSource.Rows(i).Item("Tarif").ToString()
                        Else
                            Tarif = ConvertToNewTarif(i)
                        End If

                        If TblArticleSettings.Rows.Contains(Tarif) Then
                        Else

                            drNewRow = TblArticleSettings.NewRow()

                            With drNewRow
                                If m_DbSourceVersion = "2010.12.00" Then
                                Else
                                End If
                                .Tarif = Tarif
                                .DefNoEDV = CShort(m_DataTableSource.Rows(i).Item("DefNoEDV"))
                                .DefNoTabelle = CShort(m_DataTableSource.Rows(i).Item("DefNoTabelle"))
                                .DefNoUnité = CShort(m_DataTableSource.Rows(i).Item("DefNoUnité"))
                                ' CStr throws on DBNull, unlike the ToString used elsewhere, so a
                                ' null DefTarifCAN fails the row.
                                .DefTarifCAN = CStr(m_DataTableSource.Rows(i).Item("DefTarifCAN"))
                            End With

                            TblArticleSettings.Rows.Add(drNewRow)
                            iAdd += 1

                        End If

                    Catch ex As Exception
                        RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(drNewRow, iAdd, ex))
                    End Try

                    iCount += 1
                    RaiseEvent DataRowAdd(iAdd, iCount)

                Next i

                ImportArticleSettings.DataResult = ImportDataResult.Success

            End If

        Catch ex As Exception

            ImportArticleSettings.ErrorException = ex
            ImportArticleSettings.DataError = ImportDataError.ErrorImport
            ImportArticleSettings.DataResult = ImportDataResult.ErrorImport

            ' Erreur importante surveillé cette erreur..
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))

        Finally
            ' Sans m_ImportStatusItem on a une erreur
            m_ImportStatus.Add(ImportArticleSettings)
        End Try

        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(ImportArticleSettings.DataResult, iCount, iAdd))

    End Function

    ''' <summary>
    ''' Points every target adapter at the same connection. This must run before any Import or
    ''' Update method, because GetData and Update use whatever Connection the adapters hold at that
    ''' moment.
    ''' </summary>
    Public Sub InitDataAdapterCible(ByVal DataBaseName As String)
        '
        ' La connexion change de nom la connexion actuelle n'est donc plus valable
        '
        If m_DbCibleCatalogueOleDbConnection Is Nothing OrElse DataBaseName <> m_DbCibleCatalogueOleDbConnection.Connection.DataSource Then
            m_DbCibleCatalogueOleDbConnection = New CsCatalogueOleDbConnection(DataBaseName, False, True)
        End If

        '
        ' Mettre à jour les "Connection" des adaptatteurs
        '
        DaArticleTarif.Connection = m_DbCibleCatalogueOleDbConnection.Connection
        DaArticleTexte.Connection = m_DbCibleCatalogueOleDbConnection.Connection
        DaArticlePrix.Connection = m_DbCibleCatalogueOleDbConnection.Connection
        DaArticleDimension.Connection = m_DbCibleCatalogueOleDbConnection.Connection
        DaArticleUnité.Connection = m_DbCibleCatalogueOleDbConnection.Connection
        DaArticleTabelles.Connection = m_DbCibleCatalogueOleDbConnection.Connection
        DaArticleSettings.Connection = m_DbCibleCatalogueOleDbConnection.Connection

    End Sub

    ''' <summary>
    ''' Writes the rows added by ImportArticleTarif to the target. Returns False only when an
    ''' exception occurs, and True also when nothing was added. With ShowMessage False, the error is
    ''' only visible through the return value.
    ''' </summary>
    Public Function UpdateArticle_Tarif(ByVal ShowMessage As Boolean) As Boolean

        UpdateArticle_Tarif = True

        Try

            ' Update Base
            Dim dtArticleTarif As DsCatalogue.Article_TarifsDataTable = TblArticleTarif.GetChanges()

            If dtArticleTarif IsNot Nothing AndAlso dtArticleTarif.Count > 0 Then
                ' Update works on the copy returned by GetChanges, so the rows in TblArticleTarif
                ' stay Added afterwards. Calling this again without a new import sends the same
                ' inserts again.
                DaArticleTarif.Update(dtArticleTarif)
            End If

        Catch ex As Exception
            UpdateArticle_Tarif = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement du Tarif !." + ControlChars.CrLf + ControlChars.CrLf + ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same rules as UpdateArticle_Tarif, for the rows added by ImportArticleTexte.
    ''' </summary>
    Public Function UpdateArticle_Texte(ByVal ShowMessage As Boolean) As Boolean

        UpdateArticle_Texte = True

        Try

            ' Update Base
            Dim dtArticleTexte As DsCatalogue.Article_TexteDataTable = TblArticleTexte.GetChanges()

            If dtArticleTexte IsNot Nothing AndAlso dtArticleTexte.Count > 0 Then
                DaArticleTexte.Update(dtArticleTexte)
            End If

        Catch ex As Exception
            UpdateArticle_Texte = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Textes !." + ControlChars.CrLf + ControlChars.CrLf + ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same rules as UpdateArticle_Tarif, for the rows added by ImportArticlePrix.
    ''' </summary>
    Public Function UpdateArticle_Prix(ByVal ShowMessage As Boolean) As Boolean

        UpdateArticle_Prix = True

        Try

            ' Update Base
            Dim dtArticlePrix As DsCatalogue.Article_PrixDataTable = TblArticlePrix.GetChanges()

            If dtArticlePrix IsNot Nothing AndAlso dtArticlePrix.Count > 0 Then
                DaArticlePrix.Update(dtArticlePrix)
            End If

        Catch ex As Exception
            UpdateArticle_Prix = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Prix !." + ControlChars.CrLf + ControlChars.CrLf + ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same rules as UpdateArticle_Tarif, for the rows added by ImportArticleUnité.
    ''' </summary>
    Public Function UpdateArticle_Unité(ByVal ShowMessage As Boolean) As Boolean

        UpdateArticle_Unité = True

        Try

            ' Update Base
            Dim dtArticleUnité As DsCatalogue.Article_UnitéDataTable = TblArticleUnité.GetChanges()

            If dtArticleUnité IsNot Nothing AndAlso dtArticleUnité.Count > 0 Then
                DaArticleUnité.Update(dtArticleUnité)
            End If

        Catch ex As Exception
            UpdateArticle_Unité = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Unités !." + ControlChars.CrLf + ControlChars.CrLf + ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same rules as UpdateArticle_Tarif, for the rows added by ImportArticleDimension.
    ''' </summary>
    Public Function UpdateArticle_Dimension(ByVal ShowMessage As Boolean) As Boolean

        UpdateArticle_Dimension = True

        Try

            ' Update Base
            Dim dtArticleDimension As DsCatalogue.Article_DimensionDataTable = TblArticleDimension.GetChanges()

            If dtArticleDimension IsNot Nothing AndAlso dtArticleDimension.Count > 0 Then
                DaArticleDimension.Update(dtArticleDimension)
            End If

        Catch ex As Exception
            UpdateArticle_Dimension = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Dimensions !." + ControlChars.CrLf + ControlChars.CrLf + ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same rules as UpdateArticle_Tarif, for the rows added by ImportArticleTabelle.
    ''' </summary>
    Public Function UpdateArticle_Tabelles(ByVal ShowMessage As Boolean) As Boolean

        UpdateArticle_Tabelles = True

        Try

            ' Update Base
            Dim dtArticleTabelles As DsCatalogue.Article_TabellesDataTable = TblArticleTabelles.GetChanges()

            If dtArticleTabelles IsNot Nothing AndAlso dtArticleTabelles.Count > 0 Then
                DaArticleTabelles.Update(dtArticleTabelles)
            End If

        Catch ex As Exception
            UpdateArticle_Tabelles = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Tabelles !." + ControlChars.CrLf + ControlChars.CrLf + ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same rules as UpdateArticle_Tarif, for the rows added by ImportArticleSettings.
    ''' </summary>
    Public Function UpdateArticle_Settings(ByVal ShowMessage As Boolean) As Boolean

        UpdateArticle_Settings = True

        Try

            ' Update Base
            Dim dtArticleSettings As DsCatalogue.Article_Tarifs_SettingsDataTable = TblArticleSettings.GetChanges()

            If dtArticleSettings IsNot Nothing AndAlso dtArticleSettings.Count > 0 Then
                DaArticleSettings.Update(dtArticleSettings)
            End If

        Catch ex As Exception
            UpdateArticle_Settings = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Settingss !." + ControlChars.CrLf + ControlChars.CrLf + ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same composition as the index overload, taking the two parts directly.
    ''' </summary>
    Private Function ConvertToNewTarif(ByVal Tarif As String, ByVal Materiel As String) As String

        Return (Tarif + " " + Materiel).Trim

    End Function

    ''' <summary>
    ''' Builds the key used for the older layout. Tarif "SAN" with Materiel "CU" gives "SAN CU";
    ''' with an empty Materiel it gives "SAN"; an empty Tarif with "CU" gives "CU". Both columns
    ''' must exist in the source, or the lookup throws ArgumentException and the caller reports it
    ''' as a row error for every row.
    ''' </summary>
    Private Function ConvertToNewTarif(ByVal Index As Integer) As String

        Dim strTarif As String = m_DataTableSource.Rows(Index).Item("Tarif").ToString
        Dim strMateriel As String = m_DataTableSource.Rows(Index).Item("Materiel").ToString

        Return (strTarif + " " + strMateriel).Trim

    End Function

End Class
