' Loads and saves a typed DsDatas data set that holds client, contact, object, postal code,
' country code and five material tables. The data comes either from an OLE DB database through ten
' table adapters or, when the licence is the XML demo, from an XML file in the data folder. A
' single shared instance is created on first access to SharedDatasServer or SharedDsDatas, and the
' constructors can fill every table through FillDataTables. The Update methods write pending edits
' back table by table while raising progress events, and OnRowUpdated counts rows in the shared
' iCount field. Option Compare Text makes string comparisons here case-insensitive, including the
' table-name match in UpdateErrorsDataTable.
Option Compare Text

Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports MelviBex
Imports MelviBex.CsFileFolder
Imports MelviBex.CsRegistre

Public Class CsDatasOleDbServer

    ''' <summary>
    ''' Holds the lazily created shared instance. Nothing in the shown code resets it, so the
    ''' licence type read on first access fixes the mode, XML or OLE DB, for the rest of the
    ''' process.
    ''' </summary>
    Private Shared _SharedDatasServer As CsDatasOleDbServer
    Public Shared ReadOnly Property SharedDatasServer() As CsDatasOleDbServer
        Get
            ' The shared instance is built with LoadDatas False. In OLE DB mode its tables
            ' therefore stay empty until FillDatas is called. In XML mode the constructor reads
            ' the file whatever LoadDatas says.
            If (_SharedDatasServer Is Nothing) Then
                If GetTypeLicence = TypeLicence.DemoXml Then
                    _SharedDatasServer = New CsDatasOleDbServer(sTypeDatas.Xml, False, True)
                Else
                    _SharedDatasServer = New CsDatasOleDbServer(sTypeDatas.OleDb, False, True)
                End If
            End If
            Return _SharedDatasServer
        End Get
    End Property

    Public Shared ReadOnly Property SharedDsDatas() As DsDatas
        Get
            ' Builds the instance the same way as SharedDatasServer, so either property can be
            ' read first. Both return the same instance and the same data set.
            If (_SharedDatasServer Is Nothing) Then
                If GetTypeLicence = TypeLicence.DemoXml Then
                    _SharedDatasServer = New CsDatasOleDbServer(sTypeDatas.Xml, False, True)
                Else
                    _SharedDatasServer = New CsDatasOleDbServer(sTypeDatas.OleDb, False, True)
                End If
            End If
            Return _SharedDatasServer.DataSetDatas
        End Get
    End Property

    ''' <summary>
    ''' Opens the database that CsDatasOleDbConnection picks on its own and, if asked, loads every
    ''' table. Ds_Datas is created first because both LoadAwDatasXml and FillDataTables write into
    ''' it.
    ''' </summary>
    Public Sub New(ByVal TypeDatas As sTypeDatas, ByVal LoadDatas As Boolean, ByVal CloseConnection As Boolean)
        'Defaults '
        Ds_Datas = New DsDatas()
        m_StatusMessage = String.Empty
        m_ErrorContraints = False
        '-> Type of Datas '
        m_TypeDatas = TypeDatas
        '--> Select type '
        Select Case TypeDatas
            ' Copies the connection's name, version, validity flag and OleDbConnection into this
            ' object's fields once. They are not refreshed later, so the read-only properties
            ' report these values as they were at construction.
            Case sTypeDatas.OleDb
                'Connect to Database '
                m_NewOleDbConnection = New CsDatasOleDbConnection(CloseConnection)
                With m_NewOleDbConnection
                    m_DataBaseName = .DataBaseName
                    m_VersionDataBase = .VersionDataBase
                    m_DataBaseIsValid = .DataBaseIsValid
                    m_CnDatas = .Connection
                End With
                ' Folder of the connection's data source, for example "D:\Base\Datas.db" gives
                ' "D:\Base". ControlConstraints writes its DatasErrors log folder under it.
                m_DataPath = System.IO.Path.GetDirectoryName(m_CnDatas.DataSource)
                'Fill DataSet '
                If m_NewOleDbConnection.DataBaseIsValid And LoadDatas Then
                    m_DatasLoaded = FillDataTables()
                End If
            ' Xml and None both read the XML file, and no connection is made.
            ' m_NewOleDbConnection, m_CnDatas and m_DataPath stay Nothing, so DatasOleDbConnection
            ' and Connection return Nothing. FillDatas, which reads
            ' m_NewOleDbConnection.Connection, needs OLE DB mode.
            Case sTypeDatas.Xml, sTypeDatas.None
                Call LoadAwDatasXml()
        End Select
    End Sub

    ''' <summary>
    ''' Same steps as the first constructor, except that the database to open is the one named by
    ''' DataBaseFullName and is handed to CsDatasOleDbConnection.
    ''' </summary>
    Public Sub New(ByVal TypeDatas As sTypeDatas, ByVal LoadDatas As Boolean, ByVal DataBaseFullName As String, ByVal CloseConnection As Boolean)
        'Defaults '
        Ds_Datas = New DsDatas()
        m_StatusMessage = String.Empty
        m_ErrorContraints = False
        '-> Type of Datas '
        m_TypeDatas = TypeDatas
        '--> Select type '
        Select Case TypeDatas
            Case sTypeDatas.OleDb
                'Connect to Database '
                m_NewOleDbConnection = New CsDatasOleDbConnection(DataBaseFullName, False, CloseConnection)
                With m_NewOleDbConnection
                    m_DataBaseName = .DataBaseName
                    m_VersionDataBase = .VersionDataBase
                    m_DataBaseIsValid = .DataBaseIsValid
                    m_CnDatas = .Connection
                End With
                m_DataPath = System.IO.Path.GetDirectoryName(m_CnDatas.DataSource)
                'Fill DataSet '
                If m_NewOleDbConnection.DataBaseIsValid And LoadDatas Then
                    m_DatasLoaded = FillDataTables()
                End If
            Case sTypeDatas.Xml, sTypeDatas.None
                Call LoadAwDatasXml()
        End Select
    End Sub

    ''' <summary>
    ''' Reads the fixed-name XML file from the folder given by GetDataPath straight into Ds_Datas. A
    ''' missing file leaves the tables empty and m_DatasLoaded False, with no message. A read error
    ''' is shown in a message box and swallowed, so callers only see DataLoaded still False.
    ''' </summary>
    Private Overloads Sub LoadAwDatasXml()
        Dim FileName As String = AddDirSep(GetDataPath) & "CalriBexDatas.xml"
        Try
            If System.IO.File.Exists(FileName) Then
                Ds_Datas.ReadXml(FileName)
                m_DatasLoaded = True
            End If
        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors du chargement des données xml !." & vbCrLf & vbCrLf & ex.Message, _
                            "LoadAwDatasXml", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#Region " Attributes "
    ''' <summary>
    ''' The one data set that every fill, update and constraint method works on. It is exposed
    ''' through DataSetDatas and SharedDsDatas, and edits made by callers in it are what the Update
    ''' methods send to the database.
    ''' </summary>
    Private Ds_Datas As DsDatas
    'Sources '
    Private DasComClient As New DsDatasTableAdapters.sCom_ClientTableAdapter
    ''' <summary>
    ''' Each table adapter is created together with the instance. FillDatas later sets each one's
    ''' Connection and ClearBeforeFill, and the update methods hook the RowUpdated event of its
    ''' inner Adapter.
    ''' </summary>
    Private DasComContact As New DsDatasTableAdapters.sCom_ContactTableAdapter
    Private DasComObjet As New DsDatasTableAdapters.sCom_ObjetTableAdapter
    Private DasComCodePostal As New DsDatasTableAdapters.sCom_CodePostalTableAdapter
    Private DasComCodePays As New DsDatasTableAdapters.sCom_CodePaysTableAdapter
    Private DasMatEntete As New DsDatasTableAdapters.sMat_EnteteTableAdapter
    Private DasMatReference As New DsDatasTableAdapters.sMat_ReferenceTableAdapter
    Private DasMatMateriel As New DsDatasTableAdapters.sMat_MaterielTableAdapter
    Private DasMatPrefabrication As New DsDatasTableAdapters.sMat_PrefabricationTableAdapter
    Private DasMatDebitage As New DsDatasTableAdapters.sMat_DebitageTableAdapter

    'Connection '
    Private m_NewOleDbConnection As CsDatasOleDbConnection
    Private m_DataBaseName As String
    Private m_VersionDataBase As String
    Private m_DataBaseIsValid As Boolean
    Private m_CnDatas As System.Data.OleDb.OleDbConnection
    'True if Datas is Loaded '
    Private m_DatasLoaded As Boolean
    'Type of Datas '
    Private m_TypeDatas As sTypeDatas
    'Compte des lignes '
    Private iCount As Integer = 0
    'Status messge '
    Private m_StatusMessage As String
    'Error constraints '
    Private m_ErrorContraints As Boolean
    Private MAX_ERRORS_TO_LOG As Integer = 1000
    'Data folder '
    Private m_DataPath As String
#End Region

#Region " Events "
    ''' <summary>
    ''' Carries a French status text raised just before each table is filled.
    ''' </summary>
    Public Delegate Sub DataLoadEventHandler(ByVal sender As Object, ByVal MsgLoading As String)
    Public Event DataLoad As DataLoadEventHandler
    ''' <summary>
    ''' Raised by FillDataTables, with a step counter from 0 to 10, and by ControlConstraints.
    ''' </summary>
    Public Delegate Sub ProgressEventHandler(ByVal sender As Object, ByVal e As DataServerProgressEventArgs)
    Public Event Progress As ProgressEventHandler
    ''' <summary>
    ''' Raised in the Finally block of the single-table update methods, whether the save succeeded
    ''' or failed.
    ''' </summary>
    Public Delegate Sub DataUpdatedEventHandler(ByVal sender As Object, ByVal e As UpdateDataEndEventArgs)
    Public Event DataUpdated As DataUpdatedEventHandler
    ''' <summary>
    ''' Raised once with the number of changed rows before a save starts, and again with all zeros
    ''' once it ends, so listeners can size and then reset a progress display.
    ''' </summary>
    Public Delegate Sub InitRowsUpdateEventHandler(ByVal sender As Object, ByVal e As DataServerProgressEventArgs)
    Public Event InitRowsUpdate As InitRowsUpdateEventHandler
    ''' <summary>
    ''' Passes the running count of rows processed so far in the current save, starting from 1.
    ''' </summary>
    Public Delegate Sub RowUpdatedEventHandler(ByVal RowsUpdated As Integer)
    Public Event RowUpdated As RowUpdatedEventHandler
#End Region

#Region " Public Properties "
    Public ReadOnly Property DataType() As sTypeDatas
        Get
            Return m_TypeDatas
        End Get
    End Property
    Public ReadOnly Property DatasOleDbConnection() As CsDatasOleDbConnection
        Get
            Return m_NewOleDbConnection
        End Get
    End Property
    Public ReadOnly Property DataBaseName() As String
        Get
            Return m_DataBaseName
        End Get
    End Property
    Public ReadOnly Property VersionDataBase() As String
        Get
            Return m_VersionDataBase
        End Get
    End Property
    Public ReadOnly Property DataBaseIsValid() As Boolean
        Get
            Return m_DataBaseIsValid
        End Get
    End Property
    ''' <summary>
    ''' True after a successful table fill or XML read. Each call to FillDatas overwrites it.
    ''' </summary>
    Public ReadOnly Property DataLoaded() As Boolean
        Get
            Return m_DatasLoaded
        End Get
    End Property
    Public ReadOnly Property Connection() As System.Data.OleDb.OleDbConnection
        Get
            Return m_CnDatas
        End Get
    End Property
    Public ReadOnly Property DataSetDatas() As DsDatas
        Get
            Return Ds_Datas
        End Get
    End Property
    Private m_DatasAdded As Integer
    ''' <summary>
    ''' Writable, but every update method resets all three counters to 0 at its start. Their values
    ''' therefore describe only the most recent save.
    ''' </summary>
    Public Property DatasAdded() As Integer
        Get
            Return m_DatasAdded
        End Get
        Set(ByVal Value As Integer)
            m_DatasAdded = Value
        End Set
    End Property
    Private m_DatasModified As Integer
    Public Property DatasModified() As Integer
        Get
            Return m_DatasModified
        End Get
        Set(ByVal Value As Integer)
            m_DatasModified = Value
        End Set
    End Property
    Private m_DatasDeleted As Integer
    Public Property DatasDeleted() As Integer
        Get
            Return m_DatasDeleted
        End Get
        Set(ByVal Value As Integer)
            m_DatasDeleted = Value
        End Set
    End Property
    Public ReadOnly Property StatusMessage() As String
        Get
            Return m_StatusMessage
        End Get
    End Property
    ''' <summary>
    ''' Set when re-enabling constraints after a fill threw, and cleared at the start of each
    ''' FillDataTables. It stays True even when ControlConstraints then repairs the data.
    ''' </summary>
    Public ReadOnly Property ErrorContraints() As Boolean
        Get
            Return m_ErrorContraints
        End Get
    End Property
#End Region

#Region " Public Methods "

#Region " FillDatas "
    ''' <summary>
    ''' Points every adapter at the current connection before filling. ClearBeforeFill True empties
    ''' each table before its rows are loaded. False keeps the existing rows, and Fill then updates
    ''' rows whose primary key matches and adds the others. Needs OLE DB mode, because it reads
    ''' m_NewOleDbConnection.Connection.
    ''' </summary>
    Public Function FillDatas(ByVal ClearBeforeFill As Boolean, ByVal ReLoadDatas As Boolean) As Boolean
        'Fill Datas '
        DasComClient.ClearBeforeFill = ClearBeforeFill : DasComClient.Connection = m_NewOleDbConnection.Connection
        DasComContact.ClearBeforeFill = ClearBeforeFill : DasComContact.Connection = m_NewOleDbConnection.Connection
        DasComObjet.ClearBeforeFill = ClearBeforeFill : DasComObjet.Connection = m_NewOleDbConnection.Connection
        DasComCodePostal.ClearBeforeFill = ClearBeforeFill : DasComCodePostal.Connection = m_NewOleDbConnection.Connection
        DasComCodePays.ClearBeforeFill = ClearBeforeFill : DasComCodePays.Connection = m_NewOleDbConnection.Connection
        DasMatEntete.ClearBeforeFill = ClearBeforeFill : DasMatEntete.Connection = m_NewOleDbConnection.Connection
        DasMatReference.ClearBeforeFill = ClearBeforeFill : DasMatReference.Connection = m_NewOleDbConnection.Connection
        DasMatMateriel.ClearBeforeFill = ClearBeforeFill : DasMatMateriel.Connection = m_NewOleDbConnection.Connection
        DasMatPrefabrication.ClearBeforeFill = ClearBeforeFill : DasMatPrefabrication.Connection = m_NewOleDbConnection.Connection
        DasMatDebitage.ClearBeforeFill = ClearBeforeFill : DasMatDebitage.Connection = m_NewOleDbConnection.Connection
        ' Returns the same flag that DataLoaded exposes afterwards.
        m_DatasLoaded = FillDataTables()
        '-> return '
        Return m_DatasLoaded
    End Function
#End Region

#Region " FillDataTables "
    ''' <summary>
    ''' Loads the ten tables in a fixed order with constraints switched off, so a table can be
    ''' filled before the tables its rows depend on. All constraints are checked once at the end.
    ''' The result stays False unless every fill completes or the constraint repair succeeds.
    ''' </summary>
    Private Function FillDataTables() As Boolean
        Dim NewDataRow As Data.DataRow
        m_ErrorContraints = False
        '->
        Const MAX_STEP As Integer = 10
        RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, MAX_STEP, 0, True))
        Try
            ' When there is no connection, nothing is loaded and the result stays False. The
            ' Finally block and the constraint check below still run.
            If m_CnDatas IsNot Nothing Then
                ' [Loading Datas] '
                Ds_Datas.EnforceConstraints = False
                'Adresses '
                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Adresses...")
                DasComClient.Fill(Ds_Datas.sCom_Client)
                ' Rows.Contains(0) looks up primary key value 0, so sCom_Client needs a primary
                ' key. When that row is missing it is added with EntryID and NoClient 0 and
                ' written to the database at once, so later loads find it and skip this branch.
                If (Ds_Datas.sCom_Client.Count = 0 Or Not Ds_Datas.sCom_Client.Rows.Contains(0)) Then
                    'Add Default line '
                    NewDataRow = Ds_Datas.sCom_Client.NewRow
                    NewDataRow("EntryID") = 0
                    NewDataRow("NoClient") = 0
                    Ds_Datas.sCom_Client.Rows.Add(NewDataRow)
                    DasComClient.Update(NewDataRow)
                End If
                ' Each table raises its step before the next DataLoad message. The counter moves 1
                ' to 10 against MAX_STEP after the initial call with 0 and True.
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, MAX_STEP, 1, False))
                'Contacts '
                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Contact...")
                DasComContact.Fill(Ds_Datas.sCom_Contact)
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, MAX_STEP, 2, False))
                'Objet '
                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Objet...")
                DasComObjet.Fill(Ds_Datas.sCom_Objet)
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, MAX_STEP, 3, False))
                'Code Postal '
                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Codes Postaux...")
                DasComCodePostal.Fill(Ds_Datas.sCom_CodePostal)
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, MAX_STEP, 4, False))
                'Code Pays '
                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Codes Pays...")
                DasComCodePays.Fill(Ds_Datas.sCom_CodePays)
                'Entêtes Materiel'
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, MAX_STEP, 5, False))
                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Entêtes...")
                DasMatEntete.Fill(Ds_Datas.sMat_Entete)
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, MAX_STEP, 6, False))
                'Références '
                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Références...")
                DasMatReference.Fill(Ds_Datas.sMat_Reference)
                'Materiel '
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, MAX_STEP, 7, False))
                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement de la liste Materiel...")
                DasMatMateriel.Fill(Ds_Datas.sMat_Materiel)
                'Préfabrication '
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, MAX_STEP, 8, False))
                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement de la liste Préfabrication...")
                DasMatPrefabrication.Fill(Ds_Datas.sMat_Prefabrication)
                'Débitage '
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, MAX_STEP, 9, False))
                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement de la liste Débitage...")
                DasMatDebitage.Fill(Ds_Datas.sMat_Debitage)
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, MAX_STEP, 10, False))
                '->
                FillDataTables = True
            End If
        Catch ex As Exception
            ' The error is shown but not rethrown. Tables filled before the failure keep their
            ' rows and the result stays False.
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "FillDataTables", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Fill opens and closes a closed connection by itself. This only closes m_CnDatas if
            ' it was left open, for example after an exception. The Progress call with 0 then
            ' resets the display.
            If m_CnDatas IsNot Nothing Then
                If (m_CnDatas.State = ConnectionState.Open) Then m_CnDatas.Close()
            End If
            RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, MAX_STEP, 0, False))
        End Try
        ' Runs even after a failed load. Turning constraints back on checks every loaded row at
        ' once. A ConstraintException sets the error flag and replaces the result with that of
        ' ControlConstraints, which deletes the offending rows.
        Try
            Ds_Datas.EnforceConstraints = True
        Catch ex As ConstraintException
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            m_ErrorContraints = True
            FillDataTables = ControlConstraints()
        End Try
    End Function
#End Region

#Region " UpdatesComDatas "
    ''' <summary>
    ''' Saves sCom_Client, sCom_Contact and sCom_Objet together and returns an UpdateDataEndStatus
    ''' with the counts and an error flag. Pending changes in the other tables remain pending,
    ''' although they are part of the change set examined below.
    ''' </summary>
    Public Function UpdatesComDatas() As UpdateDataEndStatus
        Dim UpdEndStatus As New UpdateDataEndStatus
        'Define an object for the updated row ChangesDsDatas '
        Dim DsChanges As DsDatas = Nothing
        '->
        m_DatasAdded = 0
        m_DatasModified = 0
        m_DatasDeleted = 0
        iCount = 0
        'Set Event Handler for RowUpdated events '
        AddHandler DasComClient.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
        AddHandler DasComContact.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
        AddHandler DasComObjet.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
        Try
            'Messure the number of added rows in memory '
            If Ds_Datas.HasChanges Then
                ' GetChanges copies only the changed rows into a new data set, and the adapters
                ' write from that copy. The rows in Ds_Datas itself are marked saved only by the
                ' AcceptChanges calls further down.
                DsChanges = Ds_Datas.GetChanges()
                If DsChanges IsNot Nothing Then
                    ' HasErrors covers the whole change set. A row error in any table, even a
                    ' material table, blocks this save, which then only sets UpdateError.
                    If DsChanges.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !.", "UpdatesComDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        UpdEndStatus.UpdateError = True
                    Else
                        'Initialise Progress '
                        iCount = DsChanges.sCom_Client.Count + DsChanges.sCom_Contact.Count + DsChanges.sCom_Objet.Count
                        ' The progress total is the sum of changed rows in the three tables. For
                        ' example, 2 new clients, 3 edited contacts and 1 deleted objet give 6.
                        ' iCount is then reset so OnRowUpdated counts from 1.
                        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs("Enregistre le fichier Clients...", 0, iCount, 0, True))
                        iCount = 0
                        'Inserted rows '
                        Dim arClientAdded() As Data.DataRow
                        ' Select with an empty filter and sort returns the rows in the given row
                        ' state. The Deleted state still returns rows marked for deletion, which
                        ' the adapter turns into deletes.
                        arClientAdded = DsChanges.sCom_Client.Select("", "", Data.DataViewRowState.Added)
                        Dim arContactAdded() As Data.DataRow
                        arContactAdded = DsChanges.sCom_Contact.Select("", "", Data.DataViewRowState.Added)
                        Dim arObjetAdded() As Data.DataRow
                        arObjetAdded = DsChanges.sCom_Objet.Select("", "", Data.DataViewRowState.Added)
                        'Add rows in the table of source '
                        m_DatasAdded = DasComClient.Update(arClientAdded)
                        m_DatasAdded += DasComContact.Update(arContactAdded)
                        m_DatasAdded += DasComObjet.Update(arObjetAdded)
                        'Modified rows '
                        Dim ArClientModified() As Data.DataRow
                        ArClientModified = DsChanges.sCom_Client.Select("", "", Data.DataViewRowState.ModifiedCurrent)
                        Dim ArComContactModified() As Data.DataRow
                        ArComContactModified = DsChanges.sCom_Contact.Select("", "", Data.DataViewRowState.ModifiedCurrent)
                        Dim ArComObjetModified() As Data.DataRow
                        ArComObjetModified = DsChanges.sCom_Objet.Select("", "", Data.DataViewRowState.ModifiedCurrent)
                        'Update rows in the table of source '
                        m_DatasModified = DasComClient.Update(ArClientModified)
                        m_DatasModified += DasComContact.Update(ArComContactModified)
                        m_DatasModified += DasComObjet.Update(ArComObjetModified)
                        'Deleted rows '
                        Dim arClientDeleted() As Data.DataRow
                        arClientDeleted = DsChanges.sCom_Client.Select("", "", Data.DataViewRowState.Deleted)
                        Dim arContactDeleted() As Data.DataRow
                        arContactDeleted = DsChanges.sCom_Contact.Select("", "", Data.DataViewRowState.Deleted)
                        Dim arObjetDeleted() As Data.DataRow
                        arObjetDeleted = DsChanges.sCom_Objet.Select("", "", Data.DataViewRowState.Deleted)
                        'Deleted rows from the table of source '
                        m_DatasDeleted = DasComContact.Update(arContactDeleted)
                        m_DatasDeleted += DasComObjet.Update(arObjetDeleted)
                        m_DatasDeleted += DasComClient.Update(arClientDeleted)
                        'Accept changes '
                        Ds_Datas.sCom_Client.AcceptChanges()
                        Ds_Datas.sCom_Contact.AcceptChanges()
                        Ds_Datas.sCom_Objet.AcceptChanges()
                    End If
                End If
            Else
                ' With no pending changes these calls have nothing to commit.
                Ds_Datas.sCom_Client.AcceptChanges()
                Ds_Datas.sCom_Contact.AcceptChanges()
                Ds_Datas.sCom_Objet.AcceptChanges()
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "UpdatesComDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            UpdEndStatus.UpdateError = True
        End Try
        ' The counts are copied even after an error, so they show how much was written before the
        ' failure.
        UpdEndStatus.DatasAdded = m_DatasAdded
        UpdEndStatus.DatasDeleted = m_DatasDeleted
        UpdEndStatus.DatasModified = m_DatasModified
        'Remove Event Handler for RowUpdated events '
        RemoveHandler DasComContact.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
        RemoveHandler DasComObjet.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
        RemoveHandler DasComClient.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
        ' All-zero progress signals the end of the save.
        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))
        Return UpdEndStatus
    End Function

    ''' <summary>
    ''' Saves only sCom_Contact and returns True when rows were saved or there was nothing to save.
    ''' It returns False on row errors or an exception, and DataUpdated is raised in every case.
    ''' </summary>
    Public Function UpdateContactDatas() As Boolean
        'Define an object for the updated row ChangesDsDatas '
        Dim DsChanges As DsDatas = Nothing
        '->
        m_DatasAdded = 0
        m_DatasModified = 0
        m_DatasDeleted = 0
        iCount = 0
        'Set Event Handler for RowUpdated events '
        AddHandler DasComContact.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
        Try
            'Messure the number of added rows in memory '
            If Ds_Datas.HasChanges Then
                DsChanges = Ds_Datas.GetChanges()
                ' As in UpdatesComDatas, an error in any table of the change set prevents the
                ' contacts from being saved.
                If DsChanges.HasErrors Then
                    MessageBox.Show("Erreur lors de l'enregistrement des données !.", "UpdateDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    'Initialise Progress '
                    iCount = DsChanges.sCom_Contact.Count
                    ' The progress total is the number of changed contact rows.
                    RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs("Enregistre les Contacts...", 0, iCount, 0, True))
                    iCount = 0
                    'Inserted rows '
                    Dim ArContactAdded() As Data.DataRow
                    ArContactAdded = DsChanges.sCom_Contact.Select("", "", Data.DataViewRowState.Added)
                    'Add rows in the table of source '
                    m_DatasAdded = DasComContact.Update(ArContactAdded)
                    'Modified rows '
                    Dim ArComContactModified() As Data.DataRow
                    ArComContactModified = DsChanges.sCom_Contact.Select("", "", Data.DataViewRowState.ModifiedCurrent)
                    'Update rows in the table of source '
                    m_DatasModified = DasComContact.Update(ArComContactModified)
                    'Deleted rows '
                    Dim ArComContactDeleted() As Data.DataRow
                    ArComContactDeleted = DsChanges.sCom_Contact.Select("", "", Data.DataViewRowState.Deleted)
                    'Deleted rows from the table of source '
                    m_DatasDeleted = DasComContact.Update(ArComContactDeleted)
                    'Accept changes '
                    Ds_Datas.sCom_Contact.AcceptChanges()
                    UpdateContactDatas = True
                End If
            Else
                Ds_Datas.sCom_Contact.AcceptChanges()
                UpdateContactDatas = True
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "UpdateContactDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Raised on success and on failure alike. DsChanges is Nothing here when the data set
            ' had no changes.
            RaiseEvent DataUpdated(Me, New UpdateDataEndEventArgs(Ds_Datas, DsChanges, m_DatasAdded, m_DatasModified, m_DatasDeleted, UpdateContactDatas))
            RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))
        End Try
        'Remove Event Handler for RowUpdated events '
        RemoveHandler DasComContact.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
    End Function

    ''' <summary>
    ''' Same flow as UpdateContactDatas, applied to sCom_Objet through DasComObjet.
    ''' </summary>
    Public Function UpdateObjetDatas() As Boolean
        'Define an object for the updated row ChangesDsDatas '
        Dim DsChanges As DsDatas = Nothing
        '->
        m_DatasAdded = 0
        m_DatasModified = 0
        m_DatasDeleted = 0
        iCount = 0
        'Set Event Handler for RowUpdated events '
        AddHandler DasComObjet.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
        Try
            'Messure the number of added rows in memory '
            If Ds_Datas.HasChanges Then
                DsChanges = Ds_Datas.GetChanges()
                If DsChanges.HasErrors Then
                    MessageBox.Show("Erreur lors de l'enregistrement des données !.", "UpdateDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    'Initialise Progress '
                    iCount = DsChanges.sCom_Objet.Count
                    RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs("Enregistre les Objets...", 0, iCount, 0, True))
                    iCount = 0
                    'Inserted rows '
                    Dim ArObjetAdded() As Data.DataRow
                    ArObjetAdded = DsChanges.sCom_Objet.Select("", "", Data.DataViewRowState.Added)
                    'Add rows in the table of source '
                    m_DatasAdded = DasComObjet.Update(ArObjetAdded)
                    'Modified rows '
                    Dim ArComObjetModified() As Data.DataRow
                    ArComObjetModified = DsChanges.sCom_Objet.Select("", "", Data.DataViewRowState.ModifiedCurrent)
                    'Update rows in the table of source '
                    m_DatasModified = DasComObjet.Update(ArComObjetModified)
                    'Deleted rows '
                    Dim ArComObjetDeleted() As Data.DataRow
                    ArComObjetDeleted = DsChanges.sCom_Objet.Select("", "", Data.DataViewRowState.Deleted)
                    'Deleted rows from the table of source '
                    m_DatasDeleted = DasComObjet.Update(ArComObjetDeleted)
                    'Accept changes '
                    Ds_Datas.sCom_Objet.AcceptChanges()
                    UpdateObjetDatas = True
                End If
            Else
                Ds_Datas.sCom_Objet.AcceptChanges()
                UpdateObjetDatas = True
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "UpdateObjetDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            RaiseEvent DataUpdated(Me, New UpdateDataEndEventArgs(Ds_Datas, DsChanges, m_DatasAdded, m_DatasModified, m_DatasDeleted, UpdateObjetDatas))
            RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))
        End Try
        'Remove Event Handler for RowUpdated events '
        RemoveHandler DasComObjet.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
    End Function

    ''' <summary>
    ''' Same flow as UpdateContactDatas, applied to sCom_CodePostal through DasComCodePostal.
    ''' </summary>
    Public Function UpdateCodePostalDatas() As Boolean
        'Define an object for the updated row ChangesDsDatas '
        Dim DsChanges As DsDatas = Nothing
        '->
        m_DatasAdded = 0
        m_DatasModified = 0
        m_DatasDeleted = 0
        iCount = 0
        'Set Event Handler for RowUpdated events '
        AddHandler DasComCodePostal.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
        Try
            'Messure the number of added rows in memory '
            If Ds_Datas.HasChanges Then
                DsChanges = Ds_Datas.GetChanges()
                If DsChanges.HasErrors Then
                    MessageBox.Show("Erreur lors de l'enregistrement des données !.", "UpdateDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    'Initialise Progress '
                    iCount = DsChanges.sCom_CodePostal.Count
                    RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs("Enregistre les Codes Postaux...", 0, iCount, 0, True))
                    iCount = 0
                    'Inserted rows '
                    Dim ArCodePostalAdded() As Data.DataRow
                    ArCodePostalAdded = DsChanges.sCom_CodePostal.Select("", "", Data.DataViewRowState.Added)
                    'Add rows in the table of source '
                    m_DatasAdded = DasComCodePostal.Update(ArCodePostalAdded)
                    'Modified rows '
                    Dim ArCodePostalModified() As Data.DataRow
                    ArCodePostalModified = DsChanges.sCom_CodePostal.Select("", "", Data.DataViewRowState.ModifiedCurrent)
                    'Update rows in the table of source '
                    m_DatasModified = DasComCodePostal.Update(ArCodePostalModified)
                    'Deleted rows '
                    Dim ArCodePostalDeleted() As Data.DataRow
                    ArCodePostalDeleted = DsChanges.sCom_CodePostal.Select("", "", Data.DataViewRowState.Deleted)
                    'Deleted rows from the table of source '
                    m_DatasDeleted = DasComCodePostal.Update(ArCodePostalDeleted)
                    'Accept changes '
                    Ds_Datas.sCom_CodePostal.AcceptChanges()
                    UpdateCodePostalDatas = True
                End If
            Else
                Ds_Datas.sCom_CodePostal.AcceptChanges()
                UpdateCodePostalDatas = True
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "UpdateCodePostalDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            RaiseEvent DataUpdated(Me, New UpdateDataEndEventArgs(Ds_Datas, DsChanges, m_DatasAdded, m_DatasModified, m_DatasDeleted, UpdateCodePostalDatas))
            RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))
        End Try
        'Remove Event Handler for RowUpdated events '
        RemoveHandler DasComCodePostal.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
    End Function

    ''' <summary>
    ''' Saves the five material tables in one pass and returns counts plus an error flag. Changes
    ''' are accepted into Ds_Datas only when no step reported an error.
    ''' </summary>
    Public Function UpdateMaterielDatas() As UpdateDataEndStatus
        Dim UpdEndStatus As New UpdateDataEndStatus
        'Define an object for the updated row ChangesDsDatas '
        Dim DsChanges As DsDatas = Nothing
        '->
        m_DatasAdded = 0
        m_DatasModified = 0
        m_DatasDeleted = 0
        iCount = 0
        '-> Set Event Handler for RowUpdated events '
        AddHandler DasMatEntete.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
        AddHandler DasMatMateriel.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
        AddHandler DasMatPrefabrication.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
        AddHandler DasMatDebitage.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
        AddHandler DasMatReference.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
        ' With ContinueUpdateOnError, a débitage row that fails gets a RowError instead of
        ' throwing, and the remaining rows are still sent. Those failures are picked up by the
        ' HasErrors check before AcceptChanges. The flag is set back to False before returning.
        DasMatDebitage.Adapter.ContinueUpdateOnError = True
        Try
            'Messure the number of added rows in memory '
            If Ds_Datas.HasChanges Then
                DsChanges = Ds_Datas.GetChanges()
                If DsChanges IsNot Nothing Then
                    If DsChanges.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !.", "UpdateMaterielDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        UpdEndStatus.UpdateError = True
                    Else
                        'Initialise Progress '
                        iCount = DsChanges.sMat_Entete.Count + DsChanges.sMat_Reference.Count + DsChanges.sMat_Materiel.Count + DsChanges.sMat_Prefabrication.Count + DsChanges.sMat_Debitage.Count
                        ' The progress total is the sum of changed rows across all five material
                        ' tables.
                        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs("Enregistre le fichier Sortie de Matériel...", 0, iCount, 0, True))
                        iCount = 0
                        'Inserted rows '
                        Dim arEnteteAdded() As Data.DataRow
                        arEnteteAdded = DsChanges.sMat_Entete.Select("", "", Data.DataViewRowState.Added)
                        Dim arReferenceAdded() As Data.DataRow
                        arReferenceAdded = DsChanges.sMat_Reference.Select("", "", Data.DataViewRowState.Added)
                        Dim arMaterielAdded() As Data.DataRow
                        arMaterielAdded = DsChanges.sMat_Materiel.Select("", "", Data.DataViewRowState.Added)
                        Dim arPrefabricationAdded() As Data.DataRow
                        arPrefabricationAdded = DsChanges.sMat_Prefabrication.Select("", "", Data.DataViewRowState.Added)
                        Dim arDebitageAdded() As Data.DataRow
                        arDebitageAdded = DsChanges.sMat_Debitage.Select("", "", Data.DataViewRowState.Added)
                        'Add rows in the table of source '
                        m_DatasAdded = DasMatEntete.Update(arEnteteAdded)
                        m_DatasAdded += DasMatReference.Update(arReferenceAdded)
                        m_DatasAdded += DasMatMateriel.Update(arMaterielAdded)
                        m_DatasAdded += DasMatPrefabrication.Update(arPrefabricationAdded)
                        m_DatasAdded += DasMatDebitage.Update(arDebitageAdded)
                        'Modified rows '
                        Dim ArEnteteModified() As Data.DataRow
                        ArEnteteModified = DsChanges.sMat_Entete.Select("", "", Data.DataViewRowState.ModifiedCurrent)
                        Dim ArReferenceModified() As Data.DataRow
                        ArReferenceModified = DsChanges.sMat_Reference.Select("", "", Data.DataViewRowState.ModifiedCurrent)
                        Dim ArMaterielModified() As Data.DataRow
                        ArMaterielModified = DsChanges.sMat_Materiel.Select("", "", Data.DataViewRowState.ModifiedCurrent)
                        Dim ArPrefabricationModified() As Data.DataRow
                        ArPrefabricationModified = DsChanges.sMat_Prefabrication.Select("", "", Data.DataViewRowState.ModifiedCurrent)
                        Dim ArDebitageModified() As Data.DataRow
                        ArDebitageModified = DsChanges.sMat_Debitage.Select("", "", Data.DataViewRowState.ModifiedCurrent)
                        'Update rows in the table of source '
                        Try
                            ' A concurrency violation is shown and marks the save as failed. The
                            ' adapters after the failing one in this block are not called, and the
                            ' deletes below still run.
                            m_DatasModified = DasMatEntete.Update(ArEnteteModified)
                            m_DatasModified += DasMatReference.Update(ArReferenceModified)
                            m_DatasModified += DasMatMateriel.Update(ArMaterielModified)
                            m_DatasModified += DasMatPrefabrication.Update(ArPrefabricationModified)
                            m_DatasModified += DasMatDebitage.Update(ArDebitageModified)
                        Catch DBex As Data.DBConcurrencyException
                            ' Shows the first column of the row that caused the concurrency
                            ' violation, converted to text.
                            MessageBox.Show("Concurrency violation" & vbCrLf & CStr(DBex.Row(0)))
                            UpdEndStatus.UpdateError = True
                        End Try
                        'Deleted rows '
                        Dim arEnteteDeleted() As Data.DataRow
                        arEnteteDeleted = DsChanges.sMat_Entete.Select("", "", Data.DataViewRowState.Deleted)
                        Dim arReferenceDeleted() As Data.DataRow
                        arReferenceDeleted = DsChanges.sMat_Reference.Select("", "", Data.DataViewRowState.Deleted)
                        Dim arMaterielDeleted() As Data.DataRow
                        arMaterielDeleted = DsChanges.sMat_Materiel.Select("", "", Data.DataViewRowState.Deleted)
                        Dim arPrefabricationDeleted() As Data.DataRow
                        arPrefabricationDeleted = DsChanges.sMat_Prefabrication.Select("", "", Data.DataViewRowState.Deleted)
                        Dim arDebitageDeleted() As Data.DataRow
                        arDebitageDeleted = DsChanges.sMat_Debitage.Select("", "", Data.DataViewRowState.Deleted)
                        'Deleted rows from the table of source '
                        m_DatasDeleted = DasMatDebitage.Update(arDebitageDeleted)
                        m_DatasDeleted += DasMatPrefabrication.Update(arPrefabricationDeleted)
                        m_DatasDeleted += DasMatMateriel.Update(arMaterielDeleted)
                        m_DatasDeleted += DasMatReference.Update(arReferenceDeleted)
                        m_DatasDeleted += DasMatEntete.Update(arEnteteDeleted)
                        'Accept changes '
                        If DsChanges.sMat_Debitage.HasErrors Then UpdEndStatus.UpdateError = True
                        ' On any error, Ds_Datas keeps all five tables' changes pending, including
                        ' rows the adapters already wrote.
                        If Not UpdEndStatus.UpdateError Then
                            Ds_Datas.sMat_Entete.AcceptChanges()
                            Ds_Datas.sMat_Reference.AcceptChanges()
                            Ds_Datas.sMat_Materiel.AcceptChanges()
                            Ds_Datas.sMat_Prefabrication.AcceptChanges()
                            Ds_Datas.sMat_Debitage.AcceptChanges()
                        End If
                    End If
                End If
            Else
                Ds_Datas.sMat_Entete.AcceptChanges()
                Ds_Datas.sMat_Reference.AcceptChanges()
                Ds_Datas.sMat_Materiel.AcceptChanges()
                Ds_Datas.sMat_Prefabrication.AcceptChanges()
                Ds_Datas.sMat_Debitage.AcceptChanges()
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Sorties de Matériels !." & vbCrLf & ex.Message, "UpdateMaterielDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            UpdEndStatus.UpdateError = True
        End Try
        UpdEndStatus.DatasAdded = m_DatasAdded
        UpdEndStatus.DatasDeleted = m_DatasDeleted
        UpdEndStatus.DatasModified = m_DatasModified
        'Remove Event Handler for RowUpdated events '
        RemoveHandler DasMatEntete.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
        RemoveHandler DasMatReference.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
        RemoveHandler DasMatMateriel.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
        RemoveHandler DasMatPrefabrication.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
        RemoveHandler DasMatDebitage.Adapter.RowUpdated, AddressOf Me.OnRowUpdated
        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))
        '-> return '
        DasMatDebitage.Adapter.ContinueUpdateOnError = False
        Return UpdEndStatus
    End Function

    'row updated event handler'
    Private Sub OnRowUpdated(ByVal sender As Object, ByVal args As System.Data.OleDb.OleDbRowUpdatedEventArgs)
        iCount += 1
        RaiseEvent RowUpdated(iCount)
    End Sub
#End Region

#Region " Constraint Errors "
    ''' <summary>
    ''' Removes rows that break constraints, from Ds_Datas and through the adapters from the
    ''' database, and logs their errors. It then returns whether constraints can be enforced again.
    ''' It is public, so it can also run outside FillDataTables.
    ''' </summary>
    Public Function ControlConstraints() As Boolean
        m_StatusMessage = "Contrôle les contraintes..."
        'Fix Errors'
        RaiseEvent Progress(Me, New DataServerProgressEventArgs("Contrôle les contraintes...", 0, Ds_Datas.Tables.Count - 1, 0, False))
        For Each dt As Data.DataTable In Ds_Datas.Tables
            If dt.HasErrors Then
                Dim NewError As New Text.StringBuilder()
                NewError.AppendFormat(Globalization.CultureInfo.CurrentCulture, "Constraint Exception en remplissant la table {0}", dt.TableName)
                Dim ErrorRow() As Data.DataRow
                ' GetErrors returns the rows carrying a RowError, which a failed
                ' EnforceConstraints leaves on the rows that break a constraint.
                ErrorRow = dt.GetErrors
                For Each Row As DataRow In ErrorRow
                    NewError.AppendLine()
                    NewError.Append(Row.RowError)
                    ' The error text is collected before the row is deleted. For rows loaded by
                    ' Fill, Delete only marks them deleted, so the Update in UpdateErrorsDataTable
                    ' then removes them from the database too.
                    Row.Delete()
                Next
                'Update Errors '
                UpdateErrorsDataTable(dt, ErrorRow)
                'LogFile'
                Dim LogPath As String = AddDirSep(m_DataPath) & "DatasErrors"
                If Not System.IO.Directory.Exists(LogPath) Then System.IO.Directory.CreateDirectory(LogPath)
                Using writer As IO.StreamWriter = New IO.StreamWriter(AddDirSep(LogPath) & dt.TableName & "_Error.log")
                    writer.Write(NewError.ToString())
                End Using
            End If
        Next
        Try
            ' Returns True only if the remaining rows now pass every constraint. Otherwise a
            ' message is shown and the result stays False.
            Ds_Datas.EnforceConstraints = True
            ControlConstraints = True
        Catch ex As ConstraintException
            MessageBox.Show("Réparation des contraintes sans succès !." & vbCrLf & ex.Message, "Contrôle des contraintes", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, Ds_Datas.Tables.Count - 1, 0, False))
    End Function
    ''' <summary>
    ''' Sends the given rows through the adapter for that table name. Table names not in the list
    ''' are skipped, so their rows stay deleted only in memory. Row counts returned by the adapters
    ''' are ignored.
    ''' </summary>
    Private Sub UpdateErrorsDataTable(ByVal dataTable As DataTable, ByVal ErrorRows As DataRow())
        Select Case dataTable.TableName
            Case "sCom_Client"
                DasComClient.Update(ErrorRows)
            Case "sCom_Contact"
                DasComContact.Update(ErrorRows)
            Case "sCom_Objet"
                DasComObjet.Update(ErrorRows)
            Case "sCom_CodePays"
                DasComCodePays.Update(ErrorRows)
            Case "sCom_CodePostal"
                DasComCodePostal.Update(ErrorRows)
            Case "sMat_Entete"
                DasMatEntete.Update(ErrorRows)
            Case "sMat_Reference"
                DasMatReference.Update(ErrorRows)
            Case "sMat_Materiel"
                DasMatMateriel.Update(ErrorRows)
            Case "sMat_Prefabrication"
                DasMatPrefabrication.Update(ErrorRows)
            Case "sMat_Debitage"
                DasMatDebitage.Update(ErrorRows)
        End Select
    End Sub
#End Region

#End Region

End Class
