' Loads the pIns_* tables of a DsPinsert dataset from an OLE DB database through eight typed table
' adapters, and writes the user's added, modified and deleted rows back. A constructor opens the
' database through CsDatasOleDbConnection. When asked to, and when the database is valid, it calls
' FillDatas, which points every adapter at that connection and fills the tables with constraints
' off, then turns constraints back on and hands any ConstraintException to ControlConstraints.
' Saving goes either through UpdateAllsDatas, which sends inserts, then updates, then deletes
' across all tables, or through one UpdatepIns_*Datas method per table, which UpdateAllsDatas_1
' chains. The update methods share the m_Datas* counters and iCount, report each written row
' through OnRowUpdated, and report failures with message boxes rather than by throwing. Option
' Compare Text makes string comparisons in this file ignore case, including the Select Case on
' table names.
Option Compare Text

Imports System.Data.OleDb
Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports MelviBex

Public Class CsPinsertOleDbServer

    ''' <summary>
    ''' Backing field for the shared instance; it stays Nothing until SharedPinsertServer or
    ''' SharedDsPinsert is first read.
    ''' </summary>
    Shared _SharedPinsertServer As CsPinsertOleDbServer
    ''' <summary>
    ''' Creates the shared server on first access with LoadDatas False and CloseConnection True, so
    ''' its tables start empty until a caller runs FillDatas. Later reads return the same instance.
    ''' </summary>
    Public Shared ReadOnly Property SharedPinsertServer As CsPinsertOleDbServer
        Get
            If _SharedPinsertServer Is Nothing Then
                _SharedPinsertServer = New CsPinsertOleDbServer(False, True)
            End If
            Return _SharedPinsertServer
        End Get
    End Property
    ''' <summary>
    ''' Goes through the same lazy creation as SharedPinsertServer, so whichever property is read
    ''' first builds the one shared instance. It returns that instance's live dataset.
    ''' </summary>
    Public Shared ReadOnly Property SharedDsPinsert As DsPinsert
        Get
            If _SharedPinsertServer Is Nothing Then
                _SharedPinsertServer = New CsPinsertOleDbServer(False, True)
            End If
            Return _SharedPinsertServer.DataSetPinsert
        End Get
    End Property

    ''' <summary>
    ''' Connection wrapper built in the constructor. Its database name, version, validity flag and
    ''' OleDbConnection are copied into the fields below once and are not refreshed afterwards.
    ''' </summary>
    Private m_NewOleDbConnection As CsDatasOleDbConnection
    Private m_DataBaseName As String
    Private m_VersionDataBase As String
    Private m_DataBaseIsValid As Boolean
    ''' <summary>
    ''' The OleDbConnection that every adapter uses after InitAdapter. FillDataTables closes it
    ''' after loading, and its DataSource directory gives m_DataPath.
    ''' </summary>
    Private m_CnPinsert As OleDb.OleDbConnection

    ''' <summary>
    ''' The dataset read by every public table property and lookup; the adapters fill it, and the
    ''' update methods take changed rows from it.
    ''' </summary>
    Private Ds_Pinsert As DsPinsert
    ''' <summary>
    ''' One typed adapter per pIns_* table. InitAdapter sets the connection and ClearBeforeFill on
    ''' each, and UpdateErrorsDataTable maps table names onto them.
    ''' </summary>
    Private DaPins_Materiel As New DsPinsertTableAdapters.pIns_MaterielTableAdapter
    Private DaPins_Type As New DsPinsertTableAdapters.pIns_TypeTableAdapter
    Private DaPins_TypeSymbole As New DsPinsertTableAdapters.pIns_TypeSymboleTableAdapter
    Private DapIns_Reference_Article As New DsPinsertTableAdapters.pIns_Reference_ArticleTableAdapter
    Private DaPins_Opt_ListInsert As New DsPinsertTableAdapters.pIns_Opt_ListInsertTableAdapter
    Private DaPins_Opt_Materiel As New DsPinsertTableAdapters.pIns_Opt_MaterielTableAdapter
    Private DaPins_Opt_Type As New DsPinsertTableAdapters.pIns_Opt_TypeTableAdapter
    Private DaPins_Opt_TypeSymbole As New DsPinsertTableAdapters.pIns_Opt_TypeSymboleTableAdapter

    ''' <summary>
    ''' Result of the last FillDatas, exposed by DataLoaded. It is False after a failed load or a
    ''' failed constraint repair.
    ''' </summary>
    Private m_DatasLoaded As Boolean
    ''' <summary>
    ''' Running row count raised by OnRowUpdated. Each update method resets it to zero, so the count
    ''' restarts for every table when UpdateAllsDatas_1 chains them.
    ''' </summary>
    Private iCount As Integer = 0

    ''' <summary>
    ''' DataLoad carries a user-facing text before each table group loads. RowUpdated carries the
    ''' running iCount. InitRowsUpdate is raised with zero values after every update method
    ''' finishes, whether the save succeeded or not.
    ''' </summary>
    Public Event DataLoad(ByVal sender As Object, ByVal MsgLoading As String)
    Public Event Progress(ByVal sender As Object, ByVal e As DataServerProgressEventArgs)
    Public Event DataUpdated(ByVal sender As Object, ByVal e As UpdateDataEndEventArgs)
    Public Event InitRowsUpdate(ByVal sender As Object, ByVal e As DataServerProgressEventArgs)
    Public Event RowUpdated(ByVal RowsUpdated As Integer)

    ''' <summary>
    ''' Per-save counts, reset to zero at the start of each update method and set from the adapters'
    ''' Update return values. UpdateAllsDatas_1 reads them right after each per-table call to build
    ''' its totals.
    ''' </summary>
    Private m_DatasModified As Integer
    Private m_DatasDeleted As Integer
    Private m_DatasAdded As Integer
    Private m_StatusMessage As String = String.Empty
    ''' <summary>
    ''' Set True when re-enabling constraints after a fill throws ConstraintException and
    ''' ControlConstraints takes over.
    ''' </summary>
    Private m_ErrorContraints As Boolean = False
    Private MAX_ERRORS_TO_LOG As Integer = 1000
    ''' <summary>
    ''' Folder of the database file; ControlConstraints writes its PinsertDataErrors logs beneath
    ''' it.
    ''' </summary>
    Private m_DataPath As String

    ''' <summary> Model Singleton </summary>
    Public Sub New(LoadDatas As Boolean, CloseConnection As Boolean)
        ' Used by the shared instance. The connection wrapper is built from CloseConnection alone,
        ' so the database it opens is chosen inside CsDatasOleDbConnection.
        Ds_Pinsert = New DsPinsert
        'Connection à la base passé en paramètres
        m_NewOleDbConnection = New CsDatasOleDbConnection(CloseConnection)
        With m_NewOleDbConnection
            m_DataBaseName = .DataBaseName
            m_VersionDataBase = .VersionDataBase
            m_DataBaseIsValid = .DataBaseIsValid
            m_CnPinsert = .Connection
        End With
        ' Path.GetDirectoryName drops the file name from the connection's DataSource; for example,
        ' a source of C:\Data\base.mdb gives C:\Data.
        m_DataPath = Path.GetDirectoryName(m_CnPinsert.DataSource)
        ' Loading happens only when the database is valid and LoadDatas is True, and both sides of
        ' And are evaluated. FillDatas runs with ClearBeforeFill True and already stores its
        ' result in m_DatasLoaded itself.
        If m_NewOleDbConnection.DataBaseIsValid And LoadDatas Then m_DatasLoaded = FillDatas(True, LoadDatas)
    End Sub

    ''' <remarks> Ne pas utiliser Model Singleton </remarks>
    Public Sub New(LoadDatas As Boolean _
                   , ByVal DataBaseFullName As String _
                   , CloseConnection As Boolean)
        ' Opens the database named by DataBaseFullName rather than the wrapper's own choice. The
        ' literal False and CloseConnection go to CsDatasOleDbConnection unchanged, and the rest
        ' of the setup matches the first constructor.
        Ds_Pinsert = New DsPinsert
        m_NewOleDbConnection = New CsDatasOleDbConnection(DataBaseFullName, False, CloseConnection)
        With m_NewOleDbConnection
            m_DataBaseName = .DataBaseName
            m_VersionDataBase = .VersionDataBase
            m_DataBaseIsValid = .DataBaseIsValid
            m_CnPinsert = .Connection
        End With
        m_DataPath = Path.GetDirectoryName(m_CnPinsert.DataSource)
        If m_NewOleDbConnection.DataBaseIsValid And LoadDatas Then m_DatasLoaded = FillDatas(True, LoadDatas)
    End Sub


    ''' <summary>
    ''' The same connection object the adapters use, so closing or reopening it from outside affects
    ''' later fills and saves.
    ''' </summary>
    Public ReadOnly Property Connection As OleDbConnection
        Get
            Return m_CnPinsert
        End Get
    End Property
    Public ReadOnly Property DataOleDbConnection As CsDatasOleDbConnection
        Get
            Return m_NewOleDbConnection
        End Get
    End Property

    ' Propriétés de la Base données
    Public ReadOnly Property DataBaseName As String
        Get
            Return m_DataBaseName
        End Get
    End Property
    Public ReadOnly Property VersionDataBase As String
        Get
            Return m_VersionDataBase
        End Get
    End Property
    ''' <summary>
    ''' Copied from the wrapper at construction and not re-checked later.
    ''' </summary>
    Public ReadOnly Property DataBaseIsValid As Boolean
        Get
            Return m_DataBaseIsValid
        End Get
    End Property

    Public ReadOnly Property DataLoaded As Boolean
        Get
            Return m_DatasLoaded
        End Get
    End Property

    ''' <summary>
    ''' The live dataset, not a copy: edits made through it are what the update methods send to the
    ''' database.
    ''' </summary>
    Public ReadOnly Property DataSetPinsert As DsPinsert
        Get
            Return Ds_Pinsert
        End Get
    End Property

    Public ReadOnly Property MaterielDataTable As DsPinsert.pIns_MaterielDataTable
        Get
            Return Ds_Pinsert.pIns_Materiel
        End Get
    End Property
    Public ReadOnly Property TypeDataTable As DsPinsert.pIns_TypeDataTable
        Get
            Return Ds_Pinsert.pIns_Type
        End Get
    End Property
    Public ReadOnly Property TypeSymboleDataTable As DsPinsert.pIns_TypeSymboleDataTable
        Get
            Return Ds_Pinsert.pIns_TypeSymbole
        End Get
    End Property

    Public ReadOnly Property OptInsertDataTable As DsPinsert.pIns_Opt_ListInsertDataTable
        Get
            Return Ds_Pinsert.pIns_Opt_ListInsert
        End Get
    End Property
    ''' <summary>
    ''' RéférenceDataTable and ArticleDataTable both return the same pIns_Reference_Article table.
    ''' </summary>
    Public ReadOnly Property RéférenceDataTable As DsPinsert.pIns_Reference_ArticleDataTable
        Get
            Return Ds_Pinsert.pIns_Reference_Article
        End Get
    End Property

    Public ReadOnly Property ArticleDataTable As DsPinsert.pIns_Reference_ArticleDataTable
        Get
            Return Ds_Pinsert.pIns_Reference_Article
        End Get
    End Property

    ''' <summary>
    ''' Returns the in-memory pIns_Reference_Article rows whose FolderPath and DwgName both match.
    ''' When nothing matches, it returns an empty array; when Select throws, it shows a warning box
    ''' and also returns an empty array. The database is not queried, so the results reflect the
    ''' last fill plus any unsaved edits.
    ''' </summary>
    Public Function GetArticleReferences(ByVal FolderPath As String, ByVal DwgName As String) As DsPinsert.pIns_Reference_ArticleRow()
        Dim ArtRows() As DsPinsert.pIns_Reference_ArticleRow = {}
        Try
            ' The folder is passed through CsFileFolder.FormatBiblioFolderPath first, so the
            ' comparison uses the form that helper produces rather than the raw argument.
            FolderPath = CsFileFolder.FormatBiblioFolderPath(FolderPath)
            ' Single quotes are doubled to stay valid inside the Select expression's string
            ' literals; for example, a DwgName of l'arc becomes 'l''arc'. Without this, a quote in
            ' either value would end the literal early and make Select throw.
            ArtRows = Ds_Pinsert.pIns_Reference_Article.Select("FolderPath='" & Replace(FolderPath, "'", "''") & "' And DwgName='" & Replace(DwgName, "'", "''") & "'")
        Catch ex As Exception
            MessageBox.Show("Erreur :" & vbCrLf & ex.Message, "GetArticleReferences", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        Return ArtRows
    End Function

    ''' <summary>
    ''' Same lookup as GetArticleReferences, limited to rows whose NoPrincipal column is True. It
    ''' returns the first such row that Select yields, or Nothing when there is none or when the
    ''' lookup throws.
    ''' </summary>
    Public Function GetFirstArticleReferences(ByVal FolderPath As String, ByVal DwgName As String) As DsPinsert.pIns_Reference_ArticleRow
        Dim ArtRow As DsPinsert.pIns_Reference_ArticleRow = Nothing
        Try
            FolderPath = CsFileFolder.FormatBiblioFolderPath(FolderPath)
            Dim ArtRows() As DsPinsert.pIns_Reference_ArticleRow = Ds_Pinsert.pIns_Reference_Article.Select("FolderPath='" & Replace(FolderPath, "'", "''") & "' And DwgName='" & Replace(DwgName, "'", "''") & "' And NoPrincipal = True")
            ' When several rows match, only element 0 is kept; Select is called without a sort
            ' order here.
            If ArtRows.Length > 0 Then ArtRow = ArtRows(0)
        Catch ex As Exception
            MessageBox.Show("Erreur :" & vbCrLf & ex.Message, "GetFirstArticleReferences", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        Return ArtRow
    End Function


    Public Function GetBaseName(ByVal Tarif As String) As String

        GetBaseName = String.Empty

    End Function

    Public Function ExistTarif(ByVal Tarif As String) As Boolean

    End Function

    ''' <summary>
    ''' Chargement des datas avec initialisation des adaptateurs
    ''' </summary>
    Private Sub InitAdapter(ClearBeforeFill As Boolean)
        ' Every adapter gets the wrapper's current connection, so a following fill runs over that
        ' one connection. With ClearBeforeFill True, Fill empties each table before loading, so a
        ' reload replaces its rows. With False, loaded rows are added to the existing ones, and
        ' where the table has a primary key, rows with an existing key are refreshed in place.
        With DaPins_Materiel
            .ClearBeforeFill = ClearBeforeFill
            .Connection = m_NewOleDbConnection.Connection
        End With
        With DaPins_Type
            .ClearBeforeFill = ClearBeforeFill
            .Connection = m_NewOleDbConnection.Connection
        End With
        With DaPins_TypeSymbole
            .ClearBeforeFill = ClearBeforeFill
            .Connection = m_NewOleDbConnection.Connection
        End With
        With DaPins_Opt_Materiel
            .ClearBeforeFill = ClearBeforeFill
            .Connection = m_NewOleDbConnection.Connection
        End With
        With DaPins_Opt_Type
            .ClearBeforeFill = ClearBeforeFill
            .Connection = m_NewOleDbConnection.Connection
        End With
        With DaPins_Opt_TypeSymbole
            .ClearBeforeFill = ClearBeforeFill
            .Connection = m_NewOleDbConnection.Connection
        End With
        With DaPins_Opt_ListInsert
            .ClearBeforeFill = ClearBeforeFill
            .Connection = m_NewOleDbConnection.Connection
        End With

        ' pIns_Reference_Article's adapter is set up last, matching its place at the end of the
        ' fill.
        With DapIns_Reference_Article
            .ClearBeforeFill = ClearBeforeFill
            .Connection = m_NewOleDbConnection.Connection
        End With

    End Sub

    ''' <summary>
    ''' Prepares the adapters, then reloads every table. The result is stored in m_DatasLoaded,
    ''' which DataLoaded exposes, and is also returned.
    ''' </summary>
    Public Function FillDatas(ClearBeforeFill As Boolean, ReLoadDatas As Boolean) As Boolean
        ' (Recharge les adaptateurs avec les datas)
        InitAdapter(ClearBeforeFill)
        m_DatasLoaded = FillDataTables()
        Return m_DatasLoaded
    End Function

    ''' <summary>
    ''' Fills the eight tables in a fixed order with constraints off, reporting progress in five
    ''' steps. It returns True only when the connection exists, every Fill succeeds and constraints
    ''' re-enable without error. When re-enabling throws ConstraintException, the result of
    ''' ControlConstraints is returned instead.
    ''' </summary>
    Private Function FillDataTables() As Boolean
        Dim Msg As String = String.Empty

        ' Top of the progress scale. Progress events carry 1 to 5 as each group loads; for
        ' example, the value is 3 of 5 after pIns_TypeSymbole.
        Dim StepLoading As Integer = 5

        ' This first Progress carries value 0 with the last flag True. The Finally block later
        ' sends value 0 again with the flag False.
        RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, StepLoading, 0, True))
        Try
            If Not m_CnPinsert Is Nothing Then
                ' Constraints are off while loading, so tables can be filled in any order and rows
                ' that break a key or relation do not stop the fill. All rows are checked together
                ' once EnforceConstraints is set back to True below.
                Ds_Pinsert.EnforceConstraints = False

                'Chargement des datas Pinsert
                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des listes Materiel...")
                DaPins_Materiel.Fill(Ds_Pinsert.pIns_Materiel)
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, StepLoading, 1, False))

                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Types...")
                DaPins_Type.Fill(Ds_Pinsert.pIns_Type)
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, StepLoading, 2, False))

                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des TypeSymbole...")
                DaPins_TypeSymbole.Fill(Ds_Pinsert.pIns_TypeSymbole)
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, StepLoading, 3, False))

                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Options d'insertions...")
                ' The four option tables load under one message and count as a single progress
                ' step, 4.
                DaPins_Opt_ListInsert.Fill(Ds_Pinsert.pIns_Opt_ListInsert)
                DaPins_Opt_Materiel.Fill(Ds_Pinsert.pIns_Opt_Materiel)
                DaPins_Opt_Type.Fill(Ds_Pinsert.pIns_Opt_Type)
                DaPins_Opt_TypeSymbole.Fill(Ds_Pinsert.pIns_Opt_TypeSymbole)

                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, StepLoading, 4, False))

                ' pIns_Reference_Article is filled before its loading message is raised, so
                ' listeners see that message after its rows are already in.
                DapIns_Reference_Article.Fill(Ds_Pinsert.pIns_Reference_Article)
                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Références d'Articles de Symboles...")
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, StepLoading, 5, False))

                FillDataTables = True
            End If
        Catch ex As Exception
            ' A Fill failure is shown, not rethrown. The tables keep whatever loaded before the
            ' failure, and the function's result stays False.
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message _
                            , "FillDataTables", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' A table adapter's Fill leaves a connection open if it was already open, so the
            ' connection is closed here whether the load succeeded or not.
            If Not m_CnPinsert Is Nothing AndAlso m_CnPinsert.State = ConnectionState.Open Then m_CnPinsert.Close()
            RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, StepLoading, 0, False))
        End Try

        Try
            ' Turning constraints back on validates every loaded row at once. On failure, ADO.NET
            ' marks the offending rows with row errors, which ControlConstraints then finds
            ' through HasErrors. This step runs even after a failed fill.
            Ds_Pinsert.EnforceConstraints = True
        Catch excepConstraint As ConstraintException
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & excepConstraint.Message _
                            , "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' ControlConstraints' result replaces the fill result, so a successful repair can
            ' still make this return True.
            m_ErrorContraints = True
            Return ControlConstraints()

        End Try

    End Function

    ''' <summary>
    ''' Mise à jour des DataTable jointes composWorkSheet
    ''' </summary>
    ''' <returns>Objet UpdateDataEndStatus</returns>
    Public Function UpdateAllsDatas_1() As UpdateDataEndStatus
        ' Saves table by table through the eight UpdatepIns_*Datas methods in a fixed order and
        ' sums their counts. Each call resets m_DatasAdded, m_DatasModified and m_DatasDeleted, so
        ' they are read right after that call and added to the totals. For example, 2 Materiel
        ' inserts and 3 Type inserts give DatasAdded 5.
        Dim res As UpdateDataEndStatus = New UpdateDataEndStatus
        Dim cumulDatasAdded As Integer = 0
        Dim cumulDatasModified As Integer = 0
        Dim cumulDatasDeleted As Integer = 0

        Try
            ' UpdateError here holds success, not failure. It starts as the negation of the first
            ' call's flag, and each later call can only turn it False. It is negated once more
            ' into res.UpdateError at the end.
            Dim UpdateError As Boolean = Not UpdatepIns_MaterielDatas.UpdateError
            cumulDatasAdded = m_DatasAdded
            cumulDatasModified = m_DatasModified
            cumulDatasDeleted = m_DatasDeleted

            ' Each per-table call still runs after an earlier one failed, because And evaluates
            ' both operands and does not short-circuit.
            UpdateError = UpdateError And Not UpdatepIns_TypeDatas.UpdateError
            cumulDatasAdded += m_DatasAdded
            cumulDatasModified += m_DatasModified
            cumulDatasDeleted += m_DatasDeleted

            UpdateError = UpdateError And Not UpdatepIns_TypeSymboleDatas.UpdateError
            cumulDatasAdded += m_DatasAdded
            cumulDatasModified += m_DatasModified
            cumulDatasDeleted += m_DatasDeleted

            UpdateError = UpdateError And Not UpdatepIns_Opt_MaterielDatas.UpdateError
            cumulDatasAdded += m_DatasAdded
            cumulDatasModified += m_DatasModified
            cumulDatasDeleted += m_DatasDeleted

            UpdateError = UpdateError And Not UpdatepIns_Opt_TypeDatas.UpdateError
            cumulDatasAdded += m_DatasAdded
            cumulDatasModified += m_DatasModified
            cumulDatasDeleted += m_DatasDeleted

            UpdateError = UpdateError And Not UpdatepIns_Opt_TypeSymboleDatas.UpdateError
            cumulDatasAdded += m_DatasAdded
            cumulDatasModified += m_DatasModified
            cumulDatasDeleted += m_DatasDeleted

            UpdateError = UpdateError And Not UpdatepIns_Opt_ListInsertDatas.UpdateError
            cumulDatasAdded += m_DatasAdded
            cumulDatasModified += m_DatasModified
            cumulDatasDeleted += m_DatasDeleted

            ' pIns_Reference_Article is saved last, as it is in the fill order.
            UpdateError = UpdateError And Not UpdatepIns_Reference_ArticleDatas.UpdateError
            cumulDatasAdded += m_DatasAdded
            cumulDatasModified += m_DatasModified
            cumulDatasDeleted += m_DatasDeleted

            ' If, say, the second call fails, the running value becomes False and res.UpdateError
            ' ends True; the counts gathered from all eight calls are still returned.
            res.UpdateError = Not UpdateError

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message _
                            , "UpdatesAllDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The per-table methods catch their own exceptions, so this handler only sees failures
            ' raised around them. The totals gathered before the exception are still copied into
            ' res below.
            res.UpdateError = True
        End Try
        res.DatasAdded = cumulDatasAdded
        res.DatasDeleted = cumulDatasDeleted
        res.DatasModified = cumulDatasModified
        Return res
    End Function

    ''' <summary>
    ''' Saves every changed row of the eight pIns_* tables in three passes: inserts table by table
    ''' from pIns_Materiel to pIns_Reference_Article, then updates in the same order, then deletes
    ''' in the reverse order, and finally accepts all changes. It returns the added, modified and
    ''' deleted counts, and sets UpdateError on row errors or any exception.
    ''' </summary>
    Public Function UpdateAllsDatas() As UpdateDataEndStatus

        Dim res As UpdateDataEndStatus = New UpdateDataEndStatus
        Dim UpdateDs As DsPinsert = Nothing
        ' The counts and iCount start at zero, so the progress and totals cover only this save.
        m_DatasAdded = 0
        m_DatasModified = 0
        m_DatasDeleted = 0
        iCount = 0
        'Evenement lancé à la fin de la mise à jour de chaque ligne
        AddHandler DaPins_Materiel.Adapter.RowUpdated, AddressOf OnRowUpdated
        ' Each adapter reports every row it writes to OnRowUpdated, which raises RowUpdated with
        ' the running total across all tables. For example, 4 inserts followed by 2 deletes raise
        ' RowUpdated 1 through 6.
        AddHandler DaPins_Type.Adapter.RowUpdated, AddressOf OnRowUpdated
        AddHandler DaPins_TypeSymbole.Adapter.RowUpdated, AddressOf OnRowUpdated
        AddHandler DaPins_Opt_Materiel.Adapter.RowUpdated, AddressOf OnRowUpdated
        AddHandler DaPins_Opt_Type.Adapter.RowUpdated, AddressOf OnRowUpdated
        AddHandler DaPins_Opt_TypeSymbole.Adapter.RowUpdated, AddressOf OnRowUpdated
        AddHandler DaPins_Opt_ListInsert.Adapter.RowUpdated, AddressOf OnRowUpdated
        AddHandler DapIns_Reference_Article.Adapter.RowUpdated, AddressOf OnRowUpdated

        Try

            ' HasChanges covers every table in the dataset. If nothing is added, modified or
            ' deleted anywhere, no adapter is called and all counts stay zero.
            If Ds_Pinsert.HasChanges Then

                'ATTENTION Supprimer les tables de lignes inutiles.
                'Inutiles au niveau de la mise à jour de la base et également lors
                'du paramétrage du niveau d'insertion
                'En automatique la mise à jour est totale (pint.pdw)
                'Conséquence :
                'Les tables pIns_ListMat,pIns_Materiels,pIns_Types et pIns_TypeSymbole doivent contenir les datas personnelles
                'Les tables pIns_Opt_Types,pIns_Opt_TypeSymbole,pIns_Opt_Materiels doivent indiquer les options d'insertions de Types et de TypeSymboles


                Dim updateProg As Integer = 0
                ' GetChanges returns a separate copy, used to check for row errors. The rows sent
                ' are taken from Ds_Pinsert itself, so Update marks each written row as saved
                ' there at once; Ds_Pinsert.AcceptChanges still runs once everything has gone through.
                UpdateDs = Ds_Pinsert.GetChanges()
                ' GetChanges returns Nothing when there are no pending changes; in that case
                ' nothing is sent and the counts stay zero.
                If Not UpdateDs Is Nothing Then
                    ' When the change set carries row errors, nothing is sent. A message is
                    ' shown, res.UpdateError is set, and all three counts stay zero.
                    If UpdateDs.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !." _
                                        , "Datas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' Set here so the caller can tell this case apart from a save that simply
                        ' sent zero rows.
                        res.UpdateError = True
                    Else

                        ' Clear removes every Pins_ListInsert row without marking it deleted, so
                        ' those rows vanish from memory and are never sent to the database. No
                        ' adapter in this class writes that table.
                        Ds_Pinsert.Pins_ListInsert.Clear()
                        'Validation des nouveaux enregistrements
                        Dim NewMaterielRows() As DataRow = Ds_Pinsert.pIns_Materiel.Select("", "", DataViewRowState.Added)
                        ' Rows are picked from Ds_Pinsert itself by row state. Select with
                        ' DataViewRowState.Added returns only rows not yet in the database, so
                        ' each adapter's Update issues inserts for them alone.
                        Dim NewTypeRows() As DataRow = Ds_Pinsert.pIns_Type.Select("", "", DataViewRowState.Added)
                        Dim NewTypeSymboleRows() As DataRow = Ds_Pinsert.pIns_TypeSymbole.Select("", "", DataViewRowState.Added)
                        Dim NewOptMaterielRows() As DataRow = Ds_Pinsert.pIns_Opt_Materiel.Select("", "", DataViewRowState.Added)
                        Dim NewOptTypeRows() As DataRow = Ds_Pinsert.pIns_Opt_Type.Select("", "", DataViewRowState.Added)
                        Dim NewOptTypeSymboleRows() As DataRow = Ds_Pinsert.pIns_Opt_TypeSymbole.Select("", "", DataViewRowState.Added)
                        Dim NewOptListInsertRows() As DataRow = Ds_Pinsert.pIns_Opt_ListInsert.Select("", "", DataViewRowState.Added)
                        Dim NewRefArticleRows() As DataRow = Ds_Pinsert.pIns_Reference_Article.Select("", "", DataViewRowState.Added)
                        ' Inserts run table by table from pIns_Materiel to pIns_Reference_Article.
                        ' Each Update returns the number of rows written and marks those rows
                        ' unchanged, so the modified pass below does not pick them up again.
                        m_DatasAdded = DaPins_Materiel.Update(NewMaterielRows)
                        m_DatasAdded += DaPins_Type.Update(NewTypeRows)
                        m_DatasAdded += DaPins_TypeSymbole.Update(NewTypeSymboleRows)
                        m_DatasAdded += DaPins_Opt_Materiel.Update(NewOptMaterielRows)
                        m_DatasAdded += DaPins_Opt_Type.Update(NewOptTypeRows)
                        m_DatasAdded += DaPins_Opt_TypeSymbole.Update(NewOptTypeSymboleRows)
                        m_DatasAdded += DaPins_Opt_ListInsert.Update(NewOptListInsertRows)
                        m_DatasAdded += DapIns_Reference_Article.Update(NewRefArticleRows)

                        'Validation des datas modifiés
                        Dim ModMaterielRows() As DataRow = Ds_Pinsert.pIns_Materiel.Select("", "", DataViewRowState.ModifiedCurrent)
                        ' ModifiedCurrent selects rows edited since the last accept; rows inserted
                        ' above are already unchanged and are not included.
                        Dim ModTypeRows() As DataRow = Ds_Pinsert.pIns_Type.Select("", "", DataViewRowState.ModifiedCurrent)
                        Dim ModTypeSymboleRows() As DataRow = Ds_Pinsert.pIns_TypeSymbole.Select("", "", DataViewRowState.ModifiedCurrent)
                        Dim ModOptMaterielRows() As DataRow = Ds_Pinsert.pIns_Opt_Materiel.Select("", "", DataViewRowState.ModifiedCurrent)
                        Dim ModOptTypeRows() As DataRow = Ds_Pinsert.pIns_Opt_Type.Select("", "", DataViewRowState.ModifiedCurrent)
                        Dim ModOptTypeSymboleRows() As DataRow = Ds_Pinsert.pIns_Opt_TypeSymbole.Select("", "", DataViewRowState.ModifiedCurrent)
                        Dim ModOptListMatRows() As DataRow = Ds_Pinsert.pIns_Opt_ListInsert.Select("", "", DataViewRowState.ModifiedCurrent)
                        Dim ModRefArticleRows() As DataRow = Ds_Pinsert.pIns_Reference_Article.Select("", "", DataViewRowState.ModifiedCurrent)

                        ' Updates follow the same table order as the inserts.
                        m_DatasModified = DaPins_Materiel.Update(ModMaterielRows)
                        m_DatasModified += DaPins_Type.Update(ModTypeRows)
                        m_DatasModified += DaPins_TypeSymbole.Update(ModTypeSymboleRows)
                        m_DatasModified += DaPins_Opt_Materiel.Update(ModOptMaterielRows)
                        m_DatasModified += DaPins_Opt_Type.Update(ModOptTypeRows)
                        m_DatasModified += DaPins_Opt_TypeSymbole.Update(ModOptTypeSymboleRows)
                        m_DatasModified += DaPins_Opt_ListInsert.Update(ModOptListMatRows)
                        m_DatasModified += DapIns_Reference_Article.Update(ModRefArticleRows)

                        'Suppression des Datas
                        Dim DelRefArticleRows() As DataRow = Ds_Pinsert.pIns_Reference_Article.Select("", "", DataViewRowState.Deleted)
                        ' Deleted rows are gathered in the reverse of the insert order, from
                        ' pIns_Reference_Article down to pIns_Materiel. This array holds the
                        ' deleted rows of pIns_Opt_ListInsert.
                        Dim DelOptMaterielRows() As DataRow = Ds_Pinsert.pIns_Opt_ListInsert.Select("", "", DataViewRowState.Deleted)
                        Dim DelOptTypeSymboleRows() As DataRow = Ds_Pinsert.pIns_Opt_TypeSymbole.Select("", "", DataViewRowState.Deleted)
                        Dim DelOptTypeRows() As DataRow = Ds_Pinsert.pIns_Opt_Type.Select("", "", DataViewRowState.Deleted)
                        Dim DelOptMatRows() As DataRow = Ds_Pinsert.pIns_Opt_Materiel.Select("", "", DataViewRowState.Deleted)
                        Dim DelTypeSymbRows() As DataRow = Ds_Pinsert.pIns_TypeSymbole.Select("", "", DataViewRowState.Deleted)
                        Dim DelTypeRows() As DataRow = Ds_Pinsert.pIns_Type.Select("", "", DataViewRowState.Deleted)
                        Dim DelMaterielRows() As DataRow = Ds_Pinsert.pIns_Materiel.Select("", "", DataViewRowState.Deleted)

                        ' Deletes are sent in that reverse order, so rows of the later tables
                        ' leave the database before rows of the earlier ones. Where the database
                        ' links later tables to earlier ones, referencing rows go first.
                        m_DatasDeleted = DapIns_Reference_Article.Update(DelRefArticleRows)
                        m_DatasDeleted += DaPins_Opt_ListInsert.Update(DelOptMaterielRows)
                        m_DatasDeleted += DaPins_Opt_TypeSymbole.Update(DelOptTypeSymboleRows)
                        m_DatasDeleted += DaPins_Opt_Type.Update(DelOptTypeRows)
                        m_DatasDeleted += DaPins_Opt_Materiel.Update(DelOptMatRows)
                        m_DatasDeleted += DaPins_TypeSymbole.Update(DelTypeSymbRows)
                        m_DatasDeleted += DaPins_Type.Update(DelTypeRows)
                        m_DatasDeleted += DaPins_Materiel.Update(DelMaterielRows)
                        ' This is reached only when every Update has returned. If any Update
                        ' throws, this line is skipped; rows already written were marked saved by
                        ' their Update, and only the remaining changes stay pending.
                        Ds_Pinsert.AcceptChanges()
                    End If
                End If
            Else
                ' Reached when HasChanges is False. Nothing is pending, so the tables are left as
                ' they are.
                Ds_Pinsert.AcceptChanges()
            End If

        Catch ex As Exception
            ' The message carries the provider's error text. res keeps the counts of the passes
            ' that finished; the pass that threw adds nothing, because its assignment never ran.
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message _
                            , "UpdateAllsDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            res.UpdateError = True
        End Try

        res.DatasAdded = m_DatasAdded
        res.DatasDeleted = m_DatasDeleted
        res.DatasModified = m_DatasModified

        ' The handlers come off after the Try, so they are removed on success and failure alike. A
        ' handler left attached would be attached again by the next save and would raise
        ' RowUpdated twice per row.
        RemoveHandler DaPins_Materiel.Adapter.RowUpdated, AddressOf OnRowUpdated
        RemoveHandler DaPins_Type.Adapter.RowUpdated, AddressOf OnRowUpdated
        RemoveHandler DaPins_TypeSymbole.Adapter.RowUpdated, AddressOf OnRowUpdated
        RemoveHandler DaPins_Opt_Materiel.Adapter.RowUpdated, AddressOf OnRowUpdated
        RemoveHandler DaPins_Opt_Type.Adapter.RowUpdated, AddressOf OnRowUpdated
        RemoveHandler DaPins_Opt_TypeSymbole.Adapter.RowUpdated, AddressOf OnRowUpdated
        RemoveHandler DaPins_Opt_ListInsert.Adapter.RowUpdated, AddressOf OnRowUpdated
        RemoveHandler DapIns_Reference_Article.Adapter.RowUpdated, AddressOf OnRowUpdated

        ' Raised with zero values after every save, whether it succeeded or not.
        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))

        Return res

    End Function

    ''' <summary>
    ''' Saves only pIns_Materiel: inserts, then updates, then deletes, each through DaPins_Materiel,
    ''' then accepts that table's changes. The sibling UpdatepIns_*Datas methods below follow the
    ''' same steps for their own table and adapter.
    ''' </summary>
    Public Function UpdatepIns_MaterielDatas() As UpdateDataEndStatus
        Dim res As UpdateDataEndStatus = New UpdateDataEndStatus
        Dim UpdateDs As DsPinsert = Nothing

        ' These shared counters are overwritten by each call, which lets UpdateAllsDatas_1 read
        ' one table's counts right after calling it.
        m_DatasAdded = 0
        m_DatasModified = 0
        m_DatasDeleted = 0
        iCount = 0
        'Evenement lancé à la fin de la mise à jour de chaque ligne
        AddHandler DaPins_Materiel.Adapter.RowUpdated, AddressOf OnRowUpdated

        Try

            ' HasChanges looks at the whole dataset, so changes in other tables also lead into
            ' this branch. The Select calls then return empty arrays for this table, and Update
            ' sends nothing.
            If Ds_Pinsert.HasChanges Then

                'ATTENTION Supprimer les tables de lignes inutiles.
                'Inutiles au niveau de la mise à jour de la base et également lors
                'du paramétrage du niveau d'insertion
                'En automatique la mise à jour est totale (pint.pdw)
                'Conséquence :
                'Les tables pIns_ListMat,pIns_Materiels,pIns_Types et pIns_TypeSymbole doivent contenir les datas personnelles
                'Les tables pIns_Opt_Types,pIns_Opt_TypeSymbole,pIns_Opt_Materiels doivent indiquer les options d'insertions de Types et de TypeSymboles


                Dim updateProg As Integer = 0
                ' Unlike UpdateAllsDatas, rows are taken from the GetChanges copy. Update marks
                ' the copies as saved, and the AcceptChanges on Ds_Pinsert.pIns_Materiel below is
                ' what clears the pending state in the live table.
                UpdateDs = Ds_Pinsert.GetChanges()
                If Not UpdateDs Is Nothing Then
                    ' When the change set has row errors in any table, a message is shown and
                    ' nothing is sent for this table. res returns zero counts, and UpdateError is
                    ' not set on this path.
                    If UpdateDs.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !." _
                                        , "Datas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        'Validation des nouveaux enregistrements
                        Dim NewMaterielRows() As DataRow = UpdateDs.pIns_Materiel.Select("", "", DataViewRowState.Added)
                        ' DaPins_Materiel.Update returns the number of rows written; for example,
                        ' 3 new rows give m_DatasAdded 3.
                        m_DatasAdded = DaPins_Materiel.Update(NewMaterielRows)
                        'Validation des datas modifiés
                        Dim ModMaterielRows() As DataRow = UpdateDs.pIns_Materiel.Select("", "", DataViewRowState.ModifiedCurrent)
                        m_DatasModified = DaPins_Materiel.Update(ModMaterielRows)
                        'Suppression des Datas
                        Dim DelMaterielRows() As DataRow = UpdateDs.pIns_Materiel.Select("", "", DataViewRowState.Deleted)
                        ' Deletes come last for this table, after its inserts and updates.
                        m_DatasDeleted = DaPins_Materiel.Update(DelMaterielRows)

                        ' This runs only when all three Update calls have returned. An exception
                        ' skips it and leaves every change in the live table pending.
                        Ds_Pinsert.pIns_Materiel.AcceptChanges()
                    End If
                End If
            Else
                ' Nothing is pending anywhere in the dataset, so accepting this table has nothing
                ' to commit.
                Ds_Pinsert.pIns_Materiel.AcceptChanges()
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message _
                            , "UpdatesComDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            res.UpdateError = True
        End Try

        res.DatasAdded = m_DatasAdded
        res.DatasDeleted = m_DatasDeleted
        res.DatasModified = m_DatasModified

        ' Only this table's handler was attached, so only it is removed, whether or not the save
        ' threw.
        RemoveHandler DaPins_Materiel.Adapter.RowUpdated, AddressOf OnRowUpdated

        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))

        Return res

    End Function

    ''' <summary>
    ''' Same steps as UpdatepIns_MaterielDatas, applied to pIns_Type through DaPins_Type.
    ''' UpdateAllsDatas_1 calls it second.
    ''' </summary>
    Public Function UpdatepIns_TypeDatas() As UpdateDataEndStatus
        Dim res As UpdateDataEndStatus = New UpdateDataEndStatus
        Dim UpdateDs As DsPinsert = Nothing

        m_DatasAdded = 0
        m_DatasModified = 0
        m_DatasDeleted = 0
        iCount = 0
        'Evenement lancé à la fin de la mise à jour de chaque ligne
        AddHandler DaPins_Type.Adapter.RowUpdated, AddressOf OnRowUpdated

        Try

            If Ds_Pinsert.HasChanges Then

                'ATTENTION Supprimer les tables de lignes inutiles.
                'Inutiles au niveau de la mise à jour de la base et également lors
                'du paramétrage du niveau d'insertion
                'En automatique la mise à jour est totale (pint.pdw)
                'Conséquence :
                'Les tables pIns_ListMat,pIns_Materiels,pIns_Types et pIns_TypeSymbole doivent contenir les datas personnelles
                'Les tables pIns_Opt_Types,pIns_Opt_TypeSymbole,pIns_Opt_Materiels doivent indiquer les options d'insertions de Types et de TypeSymboles


                Dim updateProg As Integer = 0
                ' The copy spans every table with changes; only its pIns_Type rows are used below.
                UpdateDs = Ds_Pinsert.GetChanges()
                If Not UpdateDs Is Nothing Then
                    If UpdateDs.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !." _
                                        , "Datas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        'Validation des nouveaux enregistrements
                        Dim NewTypeRows() As DataRow = UpdateDs.pIns_Type.Select("", "", DataViewRowState.Added)
                        ' For example, 2 added pIns_Type rows give m_DatasAdded 2 and RowUpdated 1
                        ' and 2.
                        m_DatasAdded = DaPins_Type.Update(NewTypeRows)
                        'Validation des datas modifiés
                        Dim ModTypeRows() As DataRow = UpdateDs.pIns_Type.Select("", "", DataViewRowState.ModifiedCurrent)
                        m_DatasModified = DaPins_Type.Update(ModTypeRows)
                        'Suppression des Datas
                        Dim DelTypeRows() As DataRow = UpdateDs.pIns_Type.Select("", "", DataViewRowState.Deleted)
                        m_DatasDeleted = DaPins_Type.Update(DelTypeRows)

                        ' Commits the live pIns_Type rows only, leaving changes in the other
                        ' tables pending for their own save methods.
                        Ds_Pinsert.pIns_Type.AcceptChanges()
                    End If
                End If
            Else
                Ds_Pinsert.pIns_Type.AcceptChanges()
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message _
                            , "UpdatesComDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            res.UpdateError = True
        End Try

        res.DatasAdded = m_DatasAdded
        res.DatasDeleted = m_DatasDeleted
        res.DatasModified = m_DatasModified

        RemoveHandler DaPins_Type.Adapter.RowUpdated, AddressOf OnRowUpdated

        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))

        Return res

    End Function

    ''' <summary>
    ''' pIns_TypeSymbole version of the per-table save, through DaPins_TypeSymbole;
    ''' UpdateAllsDatas_1 calls it third.
    ''' </summary>
    Public Function UpdatepIns_TypeSymboleDatas() As UpdateDataEndStatus
        Dim res As UpdateDataEndStatus = New UpdateDataEndStatus
        Dim UpdateDs As DsPinsert = Nothing

        m_DatasAdded = 0
        m_DatasModified = 0
        m_DatasDeleted = 0
        iCount = 0
        'Evenement lancé à la fin de la mise à jour de chaque ligne
        AddHandler DaPins_TypeSymbole.Adapter.RowUpdated, AddressOf OnRowUpdated

        Try

            If Ds_Pinsert.HasChanges Then

                'ATTENTION Supprimer les tables de lignes inutiles.
                'Inutiles au niveau de la mise à jour de la base et également lors
                'du paramétrage du niveau d'insertion
                'En automatique la mise à jour est totale (pint.pdw)
                'Conséquence :
                'Les tables pIns_ListMat,pIns_Materiels,pIns_Types et pIns_TypeSymbole doivent contenir les datas personnelles
                'Les tables pIns_Opt_Types,pIns_Opt_TypeSymbole,pIns_Opt_Materiels doivent indiquer les options d'insertions de Types et de TypeSymboles


                Dim updateProg As Integer = 0
                UpdateDs = Ds_Pinsert.GetChanges()
                If Not UpdateDs Is Nothing Then
                    If UpdateDs.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !." _
                                        , "Datas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        'Validation des nouveaux enregistrements
                        Dim NewSymboleRows() As DataRow = UpdateDs.pIns_TypeSymbole.Select("", "", DataViewRowState.Added)
                        ' Rows come from the copy's pIns_TypeSymbole table, not from the live one.
                        m_DatasAdded = DaPins_TypeSymbole.Update(NewSymboleRows)
                        'Validation des datas modifiés
                        Dim ModSymboleRows() As DataRow = UpdateDs.pIns_TypeSymbole.Select("", "", DataViewRowState.ModifiedCurrent)
                        m_DatasModified = DaPins_TypeSymbole.Update(ModSymboleRows)
                        'Suppression des Datas
                        Dim DelSymboleRows() As DataRow = UpdateDs.pIns_TypeSymbole.Select("", "", DataViewRowState.Deleted)
                        m_DatasDeleted = DaPins_TypeSymbole.Update(DelSymboleRows)

                        ' Commits the live pIns_TypeSymbole table after its three passes have gone
                        ' through.
                        Ds_Pinsert.pIns_TypeSymbole.AcceptChanges()
                    End If
                End If
            Else
                Ds_Pinsert.pIns_TypeSymbole.AcceptChanges()
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message _
                            , "UpdatesComDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            res.UpdateError = True
        End Try

        res.DatasAdded = m_DatasAdded
        res.DatasDeleted = m_DatasDeleted
        res.DatasModified = m_DatasModified

        RemoveHandler DaPins_TypeSymbole.Adapter.RowUpdated, AddressOf OnRowUpdated

        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))

        Return res

    End Function

    ''' <summary>
    ''' pIns_Opt_Materiel version of the per-table save, through DaPins_Opt_Materiel;
    ''' UpdateAllsDatas_1 calls it fourth.
    ''' </summary>
    Public Function UpdatepIns_Opt_MaterielDatas() As UpdateDataEndStatus
        Dim res As UpdateDataEndStatus = New UpdateDataEndStatus
        Dim UpdateDs As DsPinsert = Nothing

        m_DatasAdded = 0
        m_DatasModified = 0
        m_DatasDeleted = 0
        iCount = 0
        'Evenement lancé à la fin de la mise à jour de chaque ligne
        AddHandler DaPins_Opt_Materiel.Adapter.RowUpdated, AddressOf OnRowUpdated

        Try

            If Ds_Pinsert.HasChanges Then

                'ATTENTION Supprimer les tables de lignes inutiles.
                'Inutiles au niveau de la mise à jour de la base et également lors
                'du paramétrage du niveau d'insertion
                'En automatique la mise à jour est totale (pint.pdw)
                'Conséquence :
                'Les tables pIns_ListMat,pIns_Materiels,pIns_Types et pIns_TypeSymbole doivent contenir les datas personnelles
                'Les tables pIns_Opt_Types,pIns_Opt_TypeSymbole,pIns_Opt_Materiels doivent indiquer les options d'insertions de Types et de TypeSymboles


                Dim updateProg As Integer = 0
                UpdateDs = Ds_Pinsert.GetChanges()
                If Not UpdateDs Is Nothing Then
                    If UpdateDs.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !." _
                                        , "Datas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        'Validation des nouveaux enregistrements
                        Dim NewOptMaterielRows() As DataRow = UpdateDs.pIns_Opt_Materiel.Select("", "", DataViewRowState.Added)
                        ' The count of inserted option rows becomes this call's DatasAdded.
                        m_DatasAdded = DaPins_Opt_Materiel.Update(NewOptMaterielRows)
                        'Validation des datas modifiés
                        Dim ModOptMaterielRows() As DataRow = UpdateDs.pIns_Opt_Materiel.Select("", "", DataViewRowState.ModifiedCurrent)
                        m_DatasModified = DaPins_Opt_Materiel.Update(ModOptMaterielRows)
                        'Suppression des Datas
                        Dim DelOptMaterielRows() As DataRow = UpdateDs.pIns_Opt_Materiel.Select("", "", DataViewRowState.Deleted)
                        m_DatasDeleted = DaPins_Opt_Materiel.Update(DelOptMaterielRows)

                        ' Commits the live pIns_Opt_Materiel table once its three passes have
                        ' completed.
                        Ds_Pinsert.pIns_Opt_Materiel.AcceptChanges()
                    End If
                End If
            Else
                Ds_Pinsert.pIns_Opt_Materiel.AcceptChanges()
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message _
                            , "UpdatesComDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            res.UpdateError = True
        End Try

        res.DatasAdded = m_DatasAdded
        res.DatasDeleted = m_DatasDeleted
        res.DatasModified = m_DatasModified

        RemoveHandler DaPins_Opt_Materiel.Adapter.RowUpdated, AddressOf OnRowUpdated

        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))

        Return res

    End Function

    ''' <summary>
    ''' pIns_Opt_Type version of the per-table save, through DaPins_Opt_Type; UpdateAllsDatas_1
    ''' calls it fifth.
    ''' </summary>
    Public Function UpdatepIns_Opt_TypeDatas() As UpdateDataEndStatus
        Dim res As UpdateDataEndStatus = New UpdateDataEndStatus
        Dim UpdateDs As DsPinsert = Nothing

        m_DatasAdded = 0
        m_DatasModified = 0
        m_DatasDeleted = 0
        iCount = 0
        'Evenement lancé à la fin de la mise à jour de chaque ligne
        AddHandler DaPins_Opt_Type.Adapter.RowUpdated, AddressOf OnRowUpdated

        Try

            If Ds_Pinsert.HasChanges Then

                'ATTENTION Supprimer les tables de lignes inutiles.
                'Inutiles au niveau de la mise à jour de la base et également lors
                'du paramétrage du niveau d'insertion
                'En automatique la mise à jour est totale (pint.pdw)
                'Conséquence :
                'Les tables pIns_ListMat,pIns_Materiels,pIns_Types et pIns_TypeSymbole doivent contenir les datas personnelles
                'Les tables pIns_Opt_Types,pIns_Opt_TypeSymbole,pIns_Opt_Materiels doivent indiquer les options d'insertions de Types et de TypeSymboles


                Dim updateProg As Integer = 0
                UpdateDs = Ds_Pinsert.GetChanges()
                If Not UpdateDs Is Nothing Then
                    If UpdateDs.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !." _
                                        , "Datas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        'Validation des nouveaux enregistrements
                        Dim NewOptTypeRows() As DataRow = UpdateDs.pIns_Opt_Type.Select("", "", DataViewRowState.Added)
                        m_DatasAdded = DaPins_Opt_Type.Update(NewOptTypeRows)
                        'Validation des datas modifiés
                        Dim ModOptTypeRows() As DataRow = UpdateDs.pIns_Opt_Type.Select("", "", DataViewRowState.ModifiedCurrent)
                        ' Updated rows are sent after the inserts for this table and before its
                        ' deletes.
                        m_DatasModified = DaPins_Opt_Type.Update(ModOptTypeRows)
                        'Suppression des Datas
                        Dim DelOptTypeRows() As DataRow = UpdateDs.pIns_Opt_Type.Select("", "", DataViewRowState.Deleted)
                        m_DatasDeleted = DaPins_Opt_Type.Update(DelOptTypeRows)

                        Ds_Pinsert.pIns_Opt_Type.AcceptChanges()
                    End If
                End If
            Else
                Ds_Pinsert.pIns_Opt_Type.AcceptChanges()
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message _
                            , "UpdatesComDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            res.UpdateError = True
        End Try

        res.DatasAdded = m_DatasAdded
        res.DatasDeleted = m_DatasDeleted
        res.DatasModified = m_DatasModified

        RemoveHandler DaPins_Opt_Type.Adapter.RowUpdated, AddressOf OnRowUpdated

        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))

        Return res

    End Function

    ''' <summary>
    ''' pIns_Opt_TypeSymbole version of the per-table save, through DaPins_Opt_TypeSymbole;
    ''' UpdateAllsDatas_1 calls it sixth.
    ''' </summary>
    Public Function UpdatepIns_Opt_TypeSymboleDatas() As UpdateDataEndStatus
        Dim res As UpdateDataEndStatus = New UpdateDataEndStatus
        Dim UpdateDs As DsPinsert = Nothing

        m_DatasAdded = 0
        m_DatasModified = 0
        m_DatasDeleted = 0
        iCount = 0
        'Evenement lancé à la fin de la mise à jour de chaque ligne
        AddHandler DaPins_Opt_TypeSymbole.Adapter.RowUpdated, AddressOf OnRowUpdated

        Try

            If Ds_Pinsert.HasChanges Then

                'ATTENTION Supprimer les tables de lignes inutiles.
                'Inutiles au niveau de la mise à jour de la base et également lors
                'du paramétrage du niveau d'insertion
                'En automatique la mise à jour est totale (pint.pdw)
                'Conséquence :
                'Les tables pIns_ListMat,pIns_Materiels,pIns_Types et pIns_TypeSymbole doivent contenir les datas personnelles
                'Les tables pIns_Opt_Types,pIns_Opt_TypeSymbole,pIns_Opt_Materiels doivent indiquer les options d'insertions de Types et de TypeSymboles


                Dim updateProg As Integer = 0
                UpdateDs = Ds_Pinsert.GetChanges()
                If Not UpdateDs Is Nothing Then
                    If UpdateDs.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !." _
                                        , "Datas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        'Validation des nouveaux enregistrements
                        Dim NewOptTypeSymboleRows() As DataRow = UpdateDs.pIns_Opt_TypeSymbole.Select("", "", DataViewRowState.Added)
                        m_DatasAdded = DaPins_Opt_TypeSymbole.Update(NewOptTypeSymboleRows)
                        'Validation des datas modifiés
                        Dim ModOptTypeSymboleRows() As DataRow = UpdateDs.pIns_Opt_TypeSymbole.Select("", "", DataViewRowState.ModifiedCurrent)
                        m_DatasModified = DaPins_Opt_TypeSymbole.Update(ModOptTypeSymboleRows)
                        'Suppression des Datas
                        Dim DelOptTypeSymboleRows() As DataRow = UpdateDs.pIns_Opt_TypeSymbole.Select("", "", DataViewRowState.Deleted)
                        ' Deleted rows of the copy are sent last; their count becomes
                        ' DatasDeleted.
                        m_DatasDeleted = DaPins_Opt_TypeSymbole.Update(DelOptTypeSymboleRows)

                        Ds_Pinsert.pIns_Opt_TypeSymbole.AcceptChanges()
                    End If
                End If
            Else
                Ds_Pinsert.pIns_Opt_TypeSymbole.AcceptChanges()
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message _
                            , "UpdatesComDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            res.UpdateError = True
        End Try

        res.DatasAdded = m_DatasAdded
        res.DatasDeleted = m_DatasDeleted
        res.DatasModified = m_DatasModified

        RemoveHandler DaPins_Opt_TypeSymbole.Adapter.RowUpdated, AddressOf OnRowUpdated

        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))

        Return res

    End Function

    ''' <summary>
    ''' pIns_Opt_ListInsert version of the per-table save, through DaPins_Opt_ListInsert;
    ''' UpdateAllsDatas_1 calls it seventh. Unlike UpdateAllsDatas, this path does not clear
    ''' Pins_ListInsert before saving.
    ''' </summary>
    Public Function UpdatepIns_Opt_ListInsertDatas() As UpdateDataEndStatus
        Dim res As UpdateDataEndStatus = New UpdateDataEndStatus
        Dim UpdateDs As DsPinsert = Nothing

        m_DatasAdded = 0
        m_DatasModified = 0
        m_DatasDeleted = 0
        iCount = 0
        'Evenement lancé à la fin de la mise à jour de chaque ligne
        AddHandler DaPins_Opt_ListInsert.Adapter.RowUpdated, AddressOf OnRowUpdated

        Try

            If Ds_Pinsert.HasChanges Then

                'ATTENTION Supprimer les tables de lignes inutiles.
                'Inutiles au niveau de la mise à jour de la base et également lors
                'du paramétrage du niveau d'insertion
                'En automatique la mise à jour est totale (pint.pdw)
                'Conséquence :
                'Les tables pIns_ListMat,pIns_Materiels,pIns_Types et pIns_TypeSymbole doivent contenir les datas personnelles
                'Les tables pIns_Opt_Types,pIns_Opt_TypeSymbole,pIns_Opt_Materiels doivent indiquer les options d'insertions de Types et de TypeSymboles


                Dim updateProg As Integer = 0
                UpdateDs = Ds_Pinsert.GetChanges()
                If Not UpdateDs Is Nothing Then
                    If UpdateDs.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !." _
                                        , "Datas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        'Validation des nouveaux enregistrements
                        Dim NewOptListInsertRows() As DataRow = UpdateDs.pIns_Opt_ListInsert.Select("", "", DataViewRowState.Added)
                        m_DatasAdded = DaPins_Opt_ListInsert.Update(NewOptListInsertRows)
                        'Validation des datas modifiés
                        Dim ModOptListInsertRows() As DataRow = UpdateDs.pIns_Opt_ListInsert.Select("", "", DataViewRowState.ModifiedCurrent)
                        m_DatasModified = DaPins_Opt_ListInsert.Update(ModOptListInsertRows)
                        'Suppression des Datas
                        Dim DelOptListInsertRows() As DataRow = UpdateDs.pIns_Opt_ListInsert.Select("", "", DataViewRowState.Deleted)
                        ' Deletes of pIns_Opt_ListInsert rows go out here, after the inserts and
                        ' updates for this table.
                        m_DatasDeleted = DaPins_Opt_ListInsert.Update(DelOptListInsertRows)

                        Ds_Pinsert.pIns_Opt_ListInsert.AcceptChanges()
                    End If
                End If
            Else
                Ds_Pinsert.pIns_Opt_ListInsert.AcceptChanges()
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message _
                            , "UpdatesComDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            res.UpdateError = True
        End Try

        res.DatasAdded = m_DatasAdded
        res.DatasDeleted = m_DatasDeleted
        res.DatasModified = m_DatasModified

        RemoveHandler DaPins_Opt_ListInsert.Adapter.RowUpdated, AddressOf OnRowUpdated

        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))

        Return res

    End Function

    ''' <summary>
    ''' pIns_Reference_Article version of the per-table save, through DapIns_Reference_Article;
    ''' UpdateAllsDatas_1 calls it last.
    ''' </summary>
    Public Function UpdatepIns_Reference_ArticleDatas() As UpdateDataEndStatus
        Dim res As UpdateDataEndStatus = New UpdateDataEndStatus
        Dim UpdateDs As DsPinsert = Nothing

        m_DatasAdded = 0
        m_DatasModified = 0
        m_DatasDeleted = 0
        iCount = 0
        'Evenement lancé à la fin de la mise à jour de chaque ligne
        AddHandler DapIns_Reference_Article.Adapter.RowUpdated, AddressOf OnRowUpdated

        Try

            If Ds_Pinsert.HasChanges Then

                'ATTENTION Supprimer les tables de lignes inutiles.
                'Inutiles au niveau de la mise à jour de la base et également lors
                'du paramétrage du niveau d'insertion
                'En automatique la mise à jour est totale (pint.pdw)
                'Conséquence :
                'Les tables pIns_ListMat,pIns_Materiels,pIns_Types et pIns_TypeSymbole doivent contenir les datas personnelles
                'Les tables pIns_Opt_Types,pIns_Opt_TypeSymbole,pIns_Opt_Materiels doivent indiquer les options d'insertions de Types et de TypeSymboles


                Dim updateProg As Integer = 0
                UpdateDs = Ds_Pinsert.GetChanges()
                If Not UpdateDs Is Nothing Then
                    If UpdateDs.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !." _
                                        , "Datas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        'Validation des nouveaux enregistrements
                        Dim NewRefArticleRows() As DataRow = UpdateDs.pIns_Reference_Article.Select("", "", DataViewRowState.Added)
                        ' Inserted article references are sent first, from the GetChanges copy.
                        m_DatasAdded = DapIns_Reference_Article.Update(NewRefArticleRows)
                        'Validation des datas modifiés
                        Dim ModRefArticleRows() As DataRow = UpdateDs.pIns_Reference_Article.Select("", "", DataViewRowState.ModifiedCurrent)
                        m_DatasModified = DapIns_Reference_Article.Update(ModRefArticleRows)
                        'Suppression des Datas
                        Dim DelRefArticleRows() As DataRow = UpdateDs.pIns_Reference_Article.Select("", "", DataViewRowState.Deleted)
                        m_DatasDeleted = DapIns_Reference_Article.Update(DelRefArticleRows)

                        ' Commits the live pIns_Reference_Article table; the other tables keep
                        ' their own pending state.
                        Ds_Pinsert.pIns_Reference_Article.AcceptChanges()
                    End If
                End If
            Else
                ' No changes anywhere in the dataset, so this accept has nothing to commit.
                Ds_Pinsert.pIns_Reference_Article.AcceptChanges()
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message _
                            , "UpdatesComDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            res.UpdateError = True
        End Try

        res.DatasAdded = m_DatasAdded
        res.DatasDeleted = m_DatasDeleted
        res.DatasModified = m_DatasModified

        RemoveHandler DapIns_Reference_Article.Adapter.RowUpdated, AddressOf OnRowUpdated

        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))

        Return res

    End Function

    ''' <summary>
    ''' Called once per row sent by whichever adapter currently has this handler attached. The count
    ''' is not reset here, so it keeps rising across tables until an update method sets iCount back
    ''' to zero. Failed rows also raise it, since args.Status is not checked.
    ''' </summary>
    Private Sub OnRowUpdated(ByVal sender As Object, ByVal args As OleDbRowUpdatedEventArgs)
        iCount += 1
        RaiseEvent RowUpdated(iCount)
    End Sub

    ''' <summary>
    ''' Repairs constraint failures left after a fill. For every table with row errors, it logs each
    ''' row's error text, deletes the row in memory and sends that delete to the database through
    ''' the table's adapter, then re-enables constraints. It returns True when EnforceConstraints
    ''' then succeeds, and False after showing a message otherwise.
    ''' </summary>
    Public Function ControlConstraints() As Boolean
        m_StatusMessage = "Contrôle les contraintes..."
        ' The progress scale runs from 0 to Tables.Count - 1; with 9 tables, the maximum is 8.
        ' Only value 0 is sent, here and again at the end.
        RaiseEvent Progress(Me, New DataServerProgressEventArgs("Contrôle les contraintes...", 0, Ds_Pinsert.Tables.Count - 1, 0, False))
        For Each dt As DataTable In Ds_Pinsert.Tables
            If dt.HasErrors Then
                Dim errorTableMsg As New StringBuilder
                ' The log text starts with the table name, followed by one line per error row;
                ' AppendLine before each entry puts every RowError on its own line.
                errorTableMsg.AppendFormat(Globalization.CultureInfo.CurrentCulture, _
                                   "Constraint Exception en remplissant la table {0}", dt.TableName)

                Dim errorRows() As DataRow = dt.GetErrors
                For Each dr As DataRow In errorRows
                    errorTableMsg.AppendLine()
                    errorTableMsg.Append(dr.RowError)
                    ' Delete moves a loaded row to the Deleted state, so the adapter's Update
                    ' below issues a delete for it in the database, not just in memory.
                    dr.Delete()
                Next
                ' errorRows still holds the now-deleted rows, which is what Update needs in order
                ' to send their deletes.
                UpdateErrorsDataTable(dt, errorRows)
                ' Logs go to a PinsertDataErrors folder beside the database file, created on first
                ' use; AddDirSep is applied before names are appended.
                Dim DirPath As String = CsFileFolder.AddDirSep(m_DataPath) & "PinsertDataErrors"
                If Not Directory.Exists(DirPath) Then Directory.CreateDirectory(DirPath)

                ' One file per table, named after it, for example pIns_Type_Error.log. A
                ' StreamWriter opened on a path replaces any existing file, so only the latest
                ' repair is kept.
                Using sw As New StreamWriter(CsFileFolder.AddDirSep(DirPath) & dt.TableName & "_Error.log")
                    sw.Write(errorTableMsg.ToString())
                End Using
            End If
        Next
        Try
            'On relance la contrainte sur les dataTables
            Ds_Pinsert.EnforceConstraints = True
            ' Reached only when re-enabling constraints succeeds after the bad rows are gone.
            ControlConstraints = True
        Catch excepConstraint As ConstraintException
            ' If rows still break a constraint, the message is shown and the function returns its
            ' default, False.
            MessageBox.Show("Réparation des contraintes sans succès !." & vbCrLf & excepConstraint.Message _
                , "Contrôle des contraintes", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Closing Progress event, again with value 0.
        RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, Ds_Pinsert.Tables.Count - 1, 0, False))
    End Function

    Private Sub UpdateErrorsDataTable(ByVal dataTable As DataTable, ByVal ErrorRows() As DataRow)
        ' Picks the adapter by table name so the deleted error rows reach the database. Under
        ' Option Compare Text the match ignores case, so pins_type would still select DaPins_Type.
        ' A table whose name matches none of the cases gets no database update, and its rows are
        ' deleted only in memory.
        Select Case dataTable.TableName
            Case "pIns_Materiel"
                Me.DaPins_Materiel.Update(ErrorRows)
            Case "pIns_Type"
                Me.DaPins_Type.Update(ErrorRows)
            Case "pIns_TypeSymbole"
                Me.DaPins_TypeSymbole.Update(ErrorRows)
            Case "pIns_Opt_Materiel"
                Me.DaPins_Opt_Materiel.Update(ErrorRows)
            Case "pIns_Opt_Type"
                Me.DaPins_Opt_Type.Update(ErrorRows)
            Case "pIns_Opt_TypeSymbole"
                Me.DaPins_Opt_TypeSymbole.Update(ErrorRows)
            Case "pIns_Reference_Article"
                ' The Update return value is not kept, so ControlConstraints does not learn how
                ' many deletes reached the database.
                Me.DapIns_Reference_Article.Update(ErrorRows)
            Case "pIns_Opt_ListInsert"
                Me.DaPins_Opt_ListInsert.Update(ErrorRows)

        End Select
    End Sub

End Class
