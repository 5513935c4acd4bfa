' Loads and saves the layer, alias and property data of four typed DataSets, either from an OleDb
' database through typed TableAdapters or from XML files in a data folder. A shared, lazily
' created instance picks the mode from the licence type, and the constructors build the DataSets
' and, depending on mode, read the XML files or open the database. FillAllDatas then runs each
' Fill method, which binds its adapters to the one shared connection, fills with constraints
' switched off, then switches them back on and hands any failure to ControlConstraints. Edits that
' callers make in the live DataSets are written back by the Update_Prp, Update_*_Cotes and
' UpdateDb methods (database) or by the UpdateXml methods (files), which report counts through
' UpdateDataEndStatus and progress through events. Option Compare Text makes every string
' comparison in this class, including Select Case on table names, ignore letter case.
Option Compare Text

Imports System.Data.OleDb
Imports System.Text
Imports System.IO
Imports System.Globalization

''' <summary>
''' Keeps one instance of each typed DataSet for its whole life; the DataSet properties hand out
''' these same objects, so callers edit them in place and the Update methods later find those edits
''' through HasChanges.
''' </summary>
Public Class CsAcDatasOleDbServer

#Region " Déclarations..."

    ''' <summary>
    ''' Backing field of the shared instance; it is created on the first read of any of the five
    ''' Shared properties and is never replaced, so the licence check that chooses the mode runs
    ''' only once.
    ''' </summary>
    Private Shared _SharedAcDatasServer As CsAcDatasOleDbServer
    ''' <summary>
    ''' Wrapper around the OleDb database; only the OleDb branches of the first two constructors
    ''' assign it, so it stays Nothing in XML mode and DatasOleDbConnection then returns Nothing.
    ''' </summary>
    Private m_NewOleDbConnection As CsDatasOleDbConnection

    Private m_DataBaseName As String                        'Nom de la connexion = Nom de la base de données
    ''' <summary>
    ''' In OleDb mode copied from the connection wrapper; in None or Xml mode and in the folder
    ''' constructor read from the registry through MelviBex.CsRegistre.GetRegSZ instead.
    ''' </summary>
    Private m_VersionDataBase As String                     'Version de la Data Base
    ''' <summary>
    ''' Assigned only by the OleDb branches, so it stays False for every XML-based instance.
    ''' </summary>
    Private m_DataBaseIsValid As Boolean                    'Database is valide...

    ''' <summary>
    ''' The single connection every TableAdapter is bound to by the Init…Adapter methods; the Fill
    ''' methods close it in their Finally blocks when it is still open, and it stays Nothing outside
    ''' OleDb mode.
    ''' </summary>
    Private m_CnDatas As OleDbConnection

    ''' <summary>
    ''' All four DataSets are created first in every constructor, before anything can fail, so the
    ''' DataSet properties never return Nothing even when no data could be loaded.
    ''' </summary>
    Private Ds_AcDatas As DsAcDatas
    Private Ds_AcCadNorm As DsAcCadNorm                     'DataSet CadNorm...
    Private Ds_AcLyIsol As DsAcLyIsol                       'DataSet LyIsol...
    Private Ds_AcLyConvert As DsAcLyConvert                 'DataSet LyConvert...

    ''' <summary>
    ''' Full paths of the XML files; each load method records its path here even when the file is
    ''' missing, and each UpdateXml method overwrites its field with a path rebuilt from
    ''' m_PathXmlDataBases.
    ''' </summary>
    Private m_AcDataXmlFile As String = String.Empty
    Private m_AcCadNormDataXmlFile As String = String.Empty
    Private m_AcLyIsolDataXmlFile As String = String.Empty
    Private m_AcLyConvertDataXmlFile As String = String.Empty
    '
    Private m_PathXmlDataBases As String
    '
    Private DaPrp_EuTpe As New DsAcDatasTableAdapters.Prp_EuTpeTableAdapter
    ''' <summary>
    ''' The three EuTpe adapters are saved together by Update_Prp_EUTpe and the three Silent
    ''' adapters by Update_Prp_EUTpeSilent; each gets its Connection only in InitPrpEuTpeAdapter.
    ''' </summary>
    Private DaPrp_EUTpeManchon As New DsAcDatasTableAdapters.Prp_EUTpeManchonTableAdapter
    Private DaPrp_EuTpeUnion As New DsAcDatasTableAdapters.Prp_EuTpeUnionTableAdapter
    Private DaPrp_EuTpeSilent As New DsAcDatasTableAdapters.Prp_EuTpeSilentTableAdapter
    Private DaPrp_EuTpeSilentManchon As New DsAcDatasTableAdapters.Prp_EUTpeSilentManchonTableAdapter
    Private DaPrp_EuTpeSilentUnion As New DsAcDatasTableAdapters.Prp_EuTpeSilentUnionTableAdapter
    '
    Private DaPrp_ObjectType As New DsAcDatasTableAdapters.Prp_ObjectTypeTableAdapter
    ''' <summary>
    ''' The two object-type adapters are bound by InitPrpObjectTypeAdapter and saved together by
    ''' Update_Prp_ObjectType.
    ''' </summary>
    Private DaPrp_ObjectsTypes As New DsAcDatasTableAdapters.Prp_ObjectsTypesTableAdapter
    '
    Private DaPrp_Calibrage As New DsAcDatasTableAdapters.Prp_CalibrageTableAdapter
    '
    Private DaPrp_Elevation As New DsAcDatasTableAdapters.Prp_ElevationTableAdapter
    '
    Private DaCadNorm_Alias As New DsAcCadNormTableAdapters.CadNorm_AliasTableAdapter
    ''' <summary>
    ''' The four CadNorm adapters fill and save Ds_AcCadNorm; DaCadNorm_Groupe and DaCadNorm_Alias
    ''' are also used directly by the CtrlCadNorm and NewCadNorm methods to write single rows during
    ''' loading.
    ''' </summary>
    Private DaCadNorm_Groupe As New DsAcCadNormTableAdapters.CadNorm_GroupeTableAdapter
    Private DaCadNorm_Groupe_Alias As New DsAcCadNormTableAdapters.CadNorm_Groupe_AliasTableAdapter
    Private DaCadNorm_Categorie As New DsAcCadNormTableAdapters.CadNorm_CategorieTableAdapter
    '
    Private DamCsl_Cotes As New DsAcDatasTableAdapters.mCsl_CotesTableAdapter
    ''' <summary>
    ''' Each cote adapter has its own Fill, Init and Update method and fills a table of Ds_AcDatas.
    ''' </summary>
    Private DamRad_Cotes As New DsAcDatasTableAdapters.mRad_CotesTableAdapter
    '
    Private DaLyIsol_GroupeName As New DsAcLyIsolTableAdapters.LyIsol_GroupeNameTableAdapter
    ''' <summary>
    ''' Both LyIsol adapters fill and save Ds_AcLyIsol and are bound together by InitLyIsolAdapter.
    ''' </summary>
    Private DaLyIsol_LayersName As New DsAcLyIsolTableAdapters.LyIsol_LayersNameTableAdapter
    '
    Private DaLyConvert_Model As New DsAcLyConvertTableAdapters.CadNorm_LyConvert_ModelTableAdapter
    ''' <summary>
    ''' The model adapter is also used by CreateModelName and UpdateModelNames outside the normal
    ''' fill and save pair.
    ''' </summary>
    Private DaLyConvert As New DsAcLyConvertTableAdapters.CadNorm_LyConvertTableAdapter
    '
    Private m_DatasLoaded As Boolean
    ''' <summary>
    ''' Set by the XML load methods only when the matching file existed and was read without an
    ''' exception; m_DatasLoaded instead holds the result of the last FillAllDatas.
    ''' </summary>
    Private m_DatasAcDatasLoaded As Boolean
    Private m_DatasAcCadNormLoaded As Boolean
    Private m_DatasAcLyIsolLoaded As Boolean
    Private m_DatasAcLyConvertLoaded As Boolean
    '
    Private m_TypeDatas As sTypeDatas
    '
    Private iCount As Integer = 0
    '
    Public Event DataLoad(ByVal sender As Object, ByVal MsgLoading As String)
    ''' <summary>
    ''' Progress is raised when each Fill method starts, after each group of tables and again when
    ''' it ends, and around ControlConstraints; DataLoad carries a status text before each group of
    ''' fills.
    ''' </summary>
    Public Event Progress(ByVal sender As Object, ByVal e As DataServerProgressEventArgs)
    Public Event DataUpdated(ByVal sender As Object, ByVal e As UpdateDataEndEventArgs)
    Public Event InitRowsUpdate(ByVal sender As Object, ByVal e As DataServerProgressEventArgs)
    ''' <summary>
    ''' RowUpdated carries the running count kept in iCount during one database save, and
    ''' InitRowsUpdate is raised once when that save ends, after the handlers are detached.
    ''' </summary>
    Public Event RowUpdated(ByVal RowsUpdated As Integer)

    ''' <summary>
    ''' Counters shared by all Update and UpdateXml methods; each call zeroes them first and copies
    ''' them into its UpdateDataEndStatus, so they only describe the most recent save.
    ''' </summary>
    Private m_DatasModified As Integer
    Private m_DatasDeleted As Integer
    Private m_DatasAdded As Integer
    Private m_StatusMessage As String = String.Empty
    ''' <summary>
    ''' Cleared at the start of each Fill method and set when switching constraints back on throws,
    ''' so after FillAllDatas it reflects only the last group filled, FillCoteCsl.
    ''' </summary>
    Private m_ErrorContraints As Boolean = False
    Private MAX_ERRORS_TO_LOG As Integer = 1000
    '
    Public Const DEF_LYCONVERT_MODELNAME As String = "- Aucun -"
    '
#End Region

    ''' <summary>
    ''' Creates the shared instance on first use: a Light licence gives XML mode, any other licence
    ''' OleDb mode. LoadDatas is False, so in OleDb mode nothing is filled until a caller runs
    ''' FillAllDatas, while XML mode still reads its files in the constructor.
    ''' </summary>
    Public Shared ReadOnly Property SharedAcDatasServer() As CsAcDatasOleDbServer
        Get
            If _SharedAcDatasServer Is Nothing Then
                If MelviBex.CsRegistre.GetTypeLicence() = MelviBex.TypeLicence.Light Then
                    _SharedAcDatasServer = New CsAcDatasOleDbServer(sTypeDatas.Xml, False, True)
                Else
                    _SharedAcDatasServer = New CsAcDatasOleDbServer(sTypeDatas.OleDb, False, True)
                End If
            End If
            Return _SharedAcDatasServer
        End Get
    End Property

    ''' <summary>
    ''' Same lazy creation as SharedAcDatasServer, then returns that instance's DsAcDatas; all four
    ''' SharedDs properties hand out DataSets owned by the one shared server.
    ''' </summary>
    Public Shared ReadOnly Property SharedDsAcDatas() As DsAcDatas
        Get
            If _SharedAcDatasServer Is Nothing Then
                If MelviBex.CsRegistre.GetTypeLicence() = MelviBex.TypeLicence.Light Then
                    _SharedAcDatasServer = New CsAcDatasOleDbServer(sTypeDatas.Xml, False, True)
                Else
                    _SharedAcDatasServer = New CsAcDatasOleDbServer(sTypeDatas.OleDb, False, True)
                End If
            End If
            Return _SharedAcDatasServer.DataSetDatas
        End Get
    End Property

    ''' <summary>
    ''' Returns the shared instance's CadNorm DataSet; whichever Shared property is read first
    ''' performs the one-time creation.
    ''' </summary>
    Public Shared ReadOnly Property SharedDsAcCadNorm() As DsAcCadNorm
        Get
            If _SharedAcDatasServer Is Nothing Then
                If MelviBex.CsRegistre.GetTypeLicence() = MelviBex.TypeLicence.Light Then
                    _SharedAcDatasServer = New CsAcDatasOleDbServer(sTypeDatas.Xml, False, True)
                Else
                    _SharedAcDatasServer = New CsAcDatasOleDbServer(sTypeDatas.OleDb, False, True)
                End If
            End If
            Return _SharedAcDatasServer.DataSetCadNorm
        End Get
    End Property

    Public Shared ReadOnly Property SharedDsAcLyIsol() As DsAcLyIsol
        Get
            If _SharedAcDatasServer Is Nothing Then
                If MelviBex.CsRegistre.GetTypeLicence() = MelviBex.TypeLicence.Light Then
                    _SharedAcDatasServer = New CsAcDatasOleDbServer(sTypeDatas.Xml, False, True)
                Else
                    _SharedAcDatasServer = New CsAcDatasOleDbServer(sTypeDatas.OleDb, False, True)
                End If
            End If
            Return _SharedAcDatasServer.DataSetLyIsol
        End Get
    End Property

    Public Shared ReadOnly Property SharedDsAcLyConvert() As DsAcLyConvert
        Get
            If _SharedAcDatasServer Is Nothing Then
                If MelviBex.CsRegistre.GetTypeLicence() = MelviBex.TypeLicence.Light Then
                    _SharedAcDatasServer = New CsAcDatasOleDbServer(sTypeDatas.Xml, False, True)
                Else
                    _SharedAcDatasServer = New CsAcDatasOleDbServer(sTypeDatas.OleDb, False, True)
                End If
            End If
            Return _SharedAcDatasServer.DataSetLyConvert
        End Get
    End Property

    ''' <summary>
    ''' Builds the four empty DataSets, then branches on TypeDatas: OleDb opens the database through
    ''' CsDatasOleDbConnection and copies its name, version, validity and connection; None and Xml
    ''' read the CadNorm, LyConvert and LyIsol files from the MelviBex data folder and take the
    ''' version from the registry, leaving DsAcDatas empty.
    ''' </summary>
    Public Sub New(ByVal TypeDatas As sTypeDatas, ByVal LoadDatas As Boolean, ByVal CloseConnection As Boolean)
        Ds_AcDatas = New DsAcDatas
        Ds_AcCadNorm = New DsAcCadNorm
        Ds_AcLyIsol = New DsAcLyIsol
        Ds_AcLyConvert = New DsAcLyConvert

        Me.m_TypeDatas = TypeDatas

        Select Case TypeDatas

            Case sTypeDatas.OleDb

                Me.m_NewOleDbConnection = New CsDatasOleDbConnection(CloseConnection)
                With m_NewOleDbConnection
                    Me.m_DataBaseName = .DataBaseName
                    Me.m_VersionDataBase = .VersionDataBase
                    Me.m_DataBaseIsValid = .DataBaseIsValid
                    Me.m_CnDatas = .Connection
                End With

                ' m_DataPath is the folder part of the connection's DataSource; for a DataSource
                ' of …\Base\Db.mdb it is …\Base, and ControlConstraints writes its DatasErrors
                ' logs below it.
                Me.m_DataPath = IO.Path.GetDirectoryName(Me.m_CnDatas.DataSource)

                ' Fills only when the database reported itself valid and the caller asked for
                ' loading; otherwise the adapters stay unbound until FillAllDatas or a single Fill
                ' method runs.
                If Me.m_NewOleDbConnection.DataBaseIsValid And LoadDatas Then
                    Me.m_DatasLoaded = Me.FillAllDatas(True)
                End If

            Case sTypeDatas.None, sTypeDatas.Xml

                '
                LoadAcCadNormDatasXml()
                LoadAcLyConvertDatasXml()
                LoadAcLyIsolDatasXml()
                '
                Me.m_VersionDataBase = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKEY_LOCAL_MACHINE, "SSAPPLICATION", "VersionDataBase", "2025.00.00", False)
                '
        End Select

    End Sub

    'To use DataBaseFulldata...
    Public Sub New(ByVal TypeDatas As sTypeDatas, ByVal LoadDatas As Boolean, ByVal DataBaseFullName As String, ByVal CloseConnection As Boolean)
        '
        Ds_AcDatas = New DsAcDatas
        Ds_AcCadNorm = New DsAcCadNorm
        Ds_AcLyIsol = New DsAcLyIsol
        Ds_AcLyConvert = New DsAcLyConvert
        '
        Me.m_TypeDatas = TypeDatas
        '
        Select Case TypeDatas

            Case sTypeDatas.OleDb

                ' Unlike the first constructor, the wrapper is told which database file to open,
                ' so the name, version, connection and m_DataPath all come from that file.
                Me.m_NewOleDbConnection = New CsDatasOleDbConnection(DataBaseFullName, False, CloseConnection)
                With m_NewOleDbConnection
                    Me.m_DataBaseName = .DataBaseName
                    Me.m_VersionDataBase = .VersionDataBase
                    Me.m_DataBaseIsValid = .DataBaseIsValid
                    Me.m_CnDatas = .Connection
                End With

                Me.m_DataPath = IO.Path.GetDirectoryName(Me.m_CnDatas.DataSource)

                If Me.m_NewOleDbConnection.DataBaseIsValid And LoadDatas Then
                    Me.m_DatasLoaded = Me.FillAllDatas(True)
                End If

            ' The XML branch ignores DataBaseFullName and reads from the MelviBex data folder
            ' exactly as the first constructor does.
            Case sTypeDatas.None, sTypeDatas.Xml

                '
                LoadAcCadNormDatasXml()
                LoadAcLyConvertDatasXml()
                LoadAcLyIsolDatasXml()
                '
                Me.m_VersionDataBase = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKEY_LOCAL_MACHINE, "SSAPPLICATION", "VersionDataBase", "2025.00.00", False)
                '
        End Select
        '
    End Sub
    '
    Public Sub New(ByVal PathXmlDataBases As String)
        '
        Ds_AcDatas = New DsAcDatas
        Ds_AcCadNorm = New DsAcCadNorm
        Ds_AcLyIsol = New DsAcLyIsol
        Ds_AcLyConvert = New DsAcLyConvert
        '
        m_PathXmlDataBases = PathXmlDataBases

        ' A missing folder is replaced by the MelviBex data path before loading, and the user is
        ' told so in a dialog; an existing folder is used as given.
        If Not IO.Directory.Exists(PathXmlDataBases) Then
            m_PathXmlDataBases = MelviBex.CsFileFolder.GetDataPath
            MessageBox.Show("Le dossier " + PathXmlDataBases + " n'existe pas !." + vbCrLf + "le dossier par défault " + m_PathXmlDataBases + " sera pris en compte.", "Dossier des données", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        ' Each loader records its file path and, on success, sets m_PathXmlDataBases again to the
        ' same folder, which the UpdateXml methods later save to. This constructor never assigns
        ' m_CnDatas, so every Fill method on such an instance returns False.
        LoadAcCadNormDatasXml(m_PathXmlDataBases)
        LoadAcLyConvertDatasXml(m_PathXmlDataBases)
        LoadAcLyIsolDatasXml(m_PathXmlDataBases)


        Me.m_VersionDataBase = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKEY_LOCAL_MACHINE, "SSAPPLICATION", "VersionDataBase", "2025.00.00", False)
        '
    End Sub
    '
    Private Sub LoadAcDatasXml(ByVal PathXmlDataBases As String)

        Dim AcDatasFile As String = MelviBex.CsFileFolder.AddDirSep(PathXmlDataBases) & "SSAcDatas.xml"

        Me.m_AcDataXmlFile = AcDatasFile

        Try
            If File.Exists(AcDatasFile) Then
                Me.Ds_AcDatas.ReadXml(AcDatasFile)
                Me.m_PathXmlDataBases = PathXmlDataBases
                Me.m_DatasAcDatasLoaded = True
            End If
        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors du chargement des données Autocad !." & vbCrLf & vbCrLf & ex.Message, "LoadAcDatasXml", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        '
    End Sub
    '
    Private Sub LoadAcDatasXml()
        Dim FolderXml As String = MelviBex.CsFileFolder.GetDataPath()
        LoadAcDatasXml(FolderXml)
    End Sub
    '
    Private Sub LoadAcCadNormDatasXml(ByVal PathXmlDataBases As String)
        Dim AcCadNormDataXmlFile As String = MelviBex.CsFileFolder.AddDirSep(PathXmlDataBases) & "DataCadNorm.cdm"
        '
        m_AcCadNormDataXmlFile = AcCadNormDataXmlFile

        Try
            If File.Exists(AcCadNormDataXmlFile) Then
                Me.Ds_AcCadNorm.ReadXml(AcCadNormDataXmlFile)
                ' ReadXml adds the file's rows as new rows; AcceptChanges marks them Unchanged so
                ' HasChanges stays False until the user edits something.
                Me.Ds_AcCadNorm.AcceptChanges()
                ' m_PathXmlDataBases and the loaded flag change only after a successful read; a
                ' missing file leaves both as they were and shows no message.
                Me.m_PathXmlDataBases = PathXmlDataBases
                Me.m_DatasAcCadNormLoaded = True
            End If
        Catch ex As Exception
            ' A read failure is shown to the user and swallowed; the loaded flag keeps its
            ' previous value and the constructor goes on with the next file.
            MessageBox.Show("Une erreur c'est produite lors du chargement des données de CadNorm !." & vbCrLf & vbCrLf & ex.Message, "LoadAcCadNormDatasXml", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        '
    End Sub
    '
    Private Sub LoadAcCadNormDatasXml()
        ' Parameterless overload used by the first two constructors; it loads from the folder
        ' returned by MelviBex.CsFileFolder.GetDataPath.
        Dim FolderXml As String = MelviBex.CsFileFolder.GetDataPath()
        LoadAcCadNormDatasXml(FolderXml)
    End Sub
    '
    Private Sub LoadAcLyIsolDatasXml(ByVal PathXmlDataBases As String)
        ' Same pattern as the CadNorm loader, for DataLyIsol.ily and Ds_AcLyIsol; the file path is
        ' recorded whether or not the file exists.
        Dim AcLyIsolDataXmlFile As String = MelviBex.CsFileFolder.AddDirSep(PathXmlDataBases) & "DataLyIsol.ily"
        '
        m_AcLyIsolDataXmlFile = AcLyIsolDataXmlFile

        Try
            If File.Exists(AcLyIsolDataXmlFile) Then
                Me.Ds_AcLyIsol.ReadXml(AcLyIsolDataXmlFile)
                Me.Ds_AcLyIsol.AcceptChanges()
                Me.m_PathXmlDataBases = PathXmlDataBases
                Me.m_DatasAcLyIsolLoaded = True
            End If
        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors du chargement des données de Layers Isole !." & vbCrLf & vbCrLf & ex.Message, "LoadAcLyIsolDatasXml", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        '
    End Sub
    '
    Private Sub LoadAcLyIsolDatasXml()
        Dim FolderXml As String = MelviBex.CsFileFolder.GetDataPath()
        LoadAcLyIsolDatasXml(FolderXml)
    End Sub
    '
    Private Sub LoadAcLyConvertDatasXml(ByVal PathXmlDataBases As String)
        ' Same pattern again for DataLyConvert.cly; when the file is missing Ds_AcLyConvert stays
        ' empty and no default model row is added, since that is done only in FillLyConvert.
        Dim AcLyConvertDataXmlFile As String = MelviBex.CsFileFolder.AddDirSep(PathXmlDataBases) & "DataLyConvert.cly"
        '
        m_AcLyConvertDataXmlFile = AcLyConvertDataXmlFile

        Try
            If File.Exists(AcLyConvertDataXmlFile) Then
                Me.Ds_AcLyConvert.ReadXml(AcLyConvertDataXmlFile)
                Me.Ds_AcLyConvert.AcceptChanges()
                Me.m_PathXmlDataBases = PathXmlDataBases
                Me.m_DatasAcLyConvertLoaded = True
            End If
        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors du chargement des données Layers Converter !." & vbCrLf & vbCrLf & ex.Message, "LoadAcLyConvertDatasXml", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        '
    End Sub
    '
    Private Sub LoadAcLyConvertDatasXml()
        Dim FolderXml As String = MelviBex.CsFileFolder.GetDataPath()
        LoadAcLyConvertDatasXml(FolderXml)
    End Sub
    '
    Public Property AcDataXmlFile As String
        Get
            Return m_AcDataXmlFile
        End Get
        Set(value As String)
            m_AcDataXmlFile = value
        End Set
    End Property

    '
    Public Property AcCadNormDataXmlFile As String
        Get
            ' The UpdateXml methods overwrite these path fields with a path rebuilt from
            ' m_PathXmlDataBases, so a value set through these setters is not the file they save
            ' to.
            Return m_AcCadNormDataXmlFile
        End Get
        Set(value As String)
            m_AcCadNormDataXmlFile = value
        End Set
    End Property
    '
    Public Property AcLyIsolDataXmlFile As String
        Get
            Return m_AcLyIsolDataXmlFile
        End Get
        Set(value As String)
            m_AcLyIsolDataXmlFile = value
        End Set
    End Property
    '
    Public Property AcLyConvertDataXmlFile As String
        Get
            Return m_AcLyConvertDataXmlFile
        End Get
        Set(value As String)
            m_AcLyConvertDataXmlFile = value
        End Set
    End Property
    '
    Public ReadOnly Property DataType() As sTypeDatas
        Get
            ' Returns the mode given to the first two constructors; the shared instance reports
            ' Xml or OleDb according to the licence.
            Return Me.m_TypeDatas
        End Get
    End Property

    Public ReadOnly Property DatasOleDbConnection() As CsDatasOleDbConnection
        Get
            ' Nothing unless an OleDb constructor branch ran.
            Return Me.m_NewOleDbConnection
        End Get
    End Property

    Public ReadOnly Property DataBaseName() As String
        Get
            Return Me.m_DataBaseName
        End Get
    End Property

    Public ReadOnly Property VersionDataBase() As String
        Get
            Return Me.m_VersionDataBase
        End Get
    End Property

    Public ReadOnly Property DataBaseIsValid() As Boolean
        Get
            ' Copied once at construction; it does not follow later changes of the database.
            Return Me.m_DataBaseIsValid
        End Get
    End Property

    Public ReadOnly Property DatasLoaded() As Boolean
        Get
            ' True only after FillAllDatas, called directly or from a constructor with LoadDatas
            ' True, ran FillDataTables without an exception escaping.
            Return Me.m_DatasLoaded
        End Get
    End Property

    Public ReadOnly Property DatasAcCadNormLoaded() As Boolean
        Get
            ' Reports only the XML load; filling CadNorm from the database does not set it.
            Return Me.m_DatasAcCadNormLoaded
        End Get
    End Property

    Public ReadOnly Property DatasAcLyIsolLoaded() As Boolean
        Get
            Return Me.m_DatasAcLyIsolLoaded
        End Get
    End Property

    Public ReadOnly Property DatasAcLyConvertLoaded() As Boolean
        Get
            Return Me.m_DatasAcLyConvertLoaded
        End Get
    End Property

    Public ReadOnly Property Connection() As OleDbConnection
        Get
            ' Returns the connection all adapters share; Nothing in XML mode.
            Return Me.m_CnDatas
        End Get
    End Property

    Public ReadOnly Property DataSetDatas() As DsAcDatas
        Get
            ' Returns the live DataSet, not a copy; edits made through it are what the Update
            ' methods detect with HasChanges.
            Return Me.Ds_AcDatas
        End Get
    End Property

    Public ReadOnly Property DataSetCadNorm() As DsAcCadNorm
        Get
            Return Me.Ds_AcCadNorm
        End Get
    End Property

    Public ReadOnly Property DataSetLyIsol() As DsAcLyIsol
        Get
            Return Me.Ds_AcLyIsol
        End Get
    End Property

    Public ReadOnly Property DataSetLyConvert() As DsAcLyConvert
        Get
            Return Me.Ds_AcLyConvert
        End Get
    End Property

    Public ReadOnly Property PathXmlDataBases() As String
        Get
            ' Folder used by the UpdateXml methods; set by the folder constructor and by each
            ' successful XML load, and Nothing in OleDb mode.
            Return m_PathXmlDataBases
        End Get
    End Property

    ''' <summary>
    ''' Binds every adapter to m_CnDatas and sets its ClearBeforeFill flag, in the same group order
    ''' as FillDataTables; each Fill method repeats its own Init call, so a single Fill also works
    ''' without this.
    ''' </summary>
    Private Sub InitAllAdapters(ByVal ClearBeforeFill As Boolean)
        '
        Me.InitLyIsolAdapter(ClearBeforeFill)
        '
        Me.InitLyConvertAdapter(ClearBeforeFill)
        '
        Me.InitCadNormAdapter(ClearBeforeFill)
        '
        Me.InitPrpEuTpeAdapter(ClearBeforeFill)
        '
        Me.InitPrpObjectTypeAdapter(ClearBeforeFill)
        '
        Me.InitPrpElevationAdapter(ClearBeforeFill)
        '
        Me.InitPrpCalibrageAdapter(ClearBeforeFill)
        '
        Me.InitCoteRadAdapter(ClearBeforeFill)
        Me.InitCoteCslAdapter(ClearBeforeFill)
        '
    End Sub
    '
    Private Sub InitLyIsolAdapter(ByVal ClearBeforeFill As Boolean)
        '
        Me.DaLyIsol_GroupeName.ClearBeforeFill = ClearBeforeFill
        ' The connection comes from m_CnDatas, which stays Nothing unless an OleDb constructor
        ' set it.
        Me.DaLyIsol_GroupeName.Connection = Me.m_CnDatas
        '
        Me.DaLyIsol_LayersName.ClearBeforeFill = ClearBeforeFill
        Me.DaLyIsol_LayersName.Connection = Me.m_CnDatas
        '
    End Sub
    ''' <summary>
    ''' ClearBeforeFill True makes the next Fill empty the DataTable first; False keeps the rows
    ''' already in it.
    ''' </summary>
    Private Sub InitLyConvertAdapter(ByVal ClearBeforeFill As Boolean)
        '
        Me.DaLyConvert_Model.ClearBeforeFill = ClearBeforeFill
        Me.DaLyConvert_Model.Connection = Me.m_CnDatas
        '
        Me.DaLyConvert.ClearBeforeFill = ClearBeforeFill
        Me.DaLyConvert.Connection = Me.m_CnDatas
        '
    End Sub
    '
    Private Sub InitCadNormAdapter(ByVal ClearBeforeFill As Boolean)
        '
        Me.DaCadNorm_Alias.ClearBeforeFill = ClearBeforeFill
        ' Rebinding happens on every Fill, so replacing m_CnDatas between calls redirects every
        ' adapter on its next fill.
        Me.DaCadNorm_Alias.Connection = Me.m_CnDatas
        '
        Me.DaCadNorm_Groupe.ClearBeforeFill = ClearBeforeFill
        Me.DaCadNorm_Groupe.Connection = Me.m_CnDatas
        '
        Me.DaCadNorm_Groupe_Alias.ClearBeforeFill = ClearBeforeFill
        Me.DaCadNorm_Groupe_Alias.Connection = Me.m_CnDatas
        '
        Me.DaCadNorm_Categorie.ClearBeforeFill = ClearBeforeFill
        Me.DaCadNorm_Categorie.Connection = Me.m_CnDatas
        '
    End Sub
    '
    Private Sub InitPrpEuTpeAdapter(ByVal ClearBeforeFill As Boolean)
        '
        Me.DaPrp_EuTpe.ClearBeforeFill = ClearBeforeFill
        ' Six adapters for the EuTpe and EuTpeSilent families, all filled by FillPrpEuTpe into
        ' Ds_AcDatas.
        Me.DaPrp_EuTpe.Connection = Me.m_CnDatas
        '
        Me.DaPrp_EUTpeManchon.ClearBeforeFill = ClearBeforeFill
        Me.DaPrp_EUTpeManchon.Connection = Me.m_CnDatas
        '
        Me.DaPrp_EuTpeUnion.ClearBeforeFill = ClearBeforeFill
        Me.DaPrp_EuTpeUnion.Connection = Me.m_CnDatas
        '
        Me.DaPrp_EuTpeSilent.ClearBeforeFill = ClearBeforeFill
        Me.DaPrp_EuTpeSilent.Connection = Me.m_CnDatas
        '
        Me.DaPrp_EuTpeSilentManchon.ClearBeforeFill = ClearBeforeFill
        Me.DaPrp_EuTpeSilentManchon.Connection = Me.m_CnDatas
        '
        Me.DaPrp_EuTpeSilentUnion.ClearBeforeFill = ClearBeforeFill
        Me.DaPrp_EuTpeSilentUnion.Connection = Me.m_CnDatas
        '
    End Sub
    '
    Private Sub InitPrpObjectTypeAdapter(ByVal ClearBeforeFill As Boolean)
        '
        Me.DaPrp_ObjectType.ClearBeforeFill = ClearBeforeFill
        ' Both object-type adapters share one Init call because FillPrpObjectType and
        ' Update_Prp_ObjectType always use them together.
        Me.DaPrp_ObjectType.Connection = Me.m_CnDatas
        '
        Me.DaPrp_ObjectsTypes.ClearBeforeFill = ClearBeforeFill
        Me.DaPrp_ObjectsTypes.Connection = Me.m_CnDatas
        '
    End Sub
    '
    Private Sub InitPrpElevationAdapter(ByVal ClearBeforeFill As Boolean)
        '
        Me.DaPrp_Elevation.ClearBeforeFill = ClearBeforeFill
        ' Single-adapter Init methods follow: elevation, calibrage and the two cote tables each
        ' have one adapter.
        Me.DaPrp_Elevation.Connection = Me.m_CnDatas
        '
    End Sub
    '
    Private Sub InitPrpCalibrageAdapter(ByVal ClearBeforeFill As Boolean)
        '
        Me.DaPrp_Calibrage.ClearBeforeFill = ClearBeforeFill
        Me.DaPrp_Calibrage.Connection = Me.m_CnDatas
        '
    End Sub
    '
    Private Sub InitCoteRadAdapter(ByVal ClearBeforeFill As Boolean)
        ' Rad and Csl cote adapters are initialised separately so FillCoteRad and FillCoteCsl can
        ' run on their own.
        Me.DamRad_Cotes.ClearBeforeFill = ClearBeforeFill
        Me.DamRad_Cotes.Connection = Me.m_CnDatas
    End Sub
    Private Sub InitCoteCslAdapter(ByVal ClearBeforeFill As Boolean)
        Me.DamCsl_Cotes.ClearBeforeFill = ClearBeforeFill
        Me.DamCsl_Cotes.Connection = Me.m_CnDatas
    End Sub

    ''' <summary>
    ''' Stores in m_DatasLoaded and returns whether FillDataTables ran through; the constructors
    ''' pass True so the tables are rebuilt from the database rather than added to.
    ''' </summary>
    Public Function FillAllDatas(ByVal ClearBeforeFill As Boolean) As Boolean
        '
        Me.InitAllAdapters(ClearBeforeFill)
        '
        'Succes de la lecture de la database...
        Me.m_DatasLoaded = Me.FillDataTables(ClearBeforeFill)
        Return Me.m_DatasLoaded
        '
    End Function
    '
    Private Function FillDataTables(ByVal ClearBeforeFill As Boolean) As Boolean
        '
        Try
            ' LyIsol, LyConvert and CadNorm each fill their own DataSet; the six calls after them
            ' all fill Ds_AcDatas and each switches its constraints off and back on, so a
            ' constraint failure surfaces in the call that switches them back on.
            Me.FillLyIsol(ClearBeforeFill)
            Me.FillLyConvert(ClearBeforeFill)
            Me.FillCadNorm(ClearBeforeFill)
            Me.FillPrpEuTpe(ClearBeforeFill)
            Me.FillPrpObjectType(ClearBeforeFill)
            Me.FillPrpElevation(ClearBeforeFill)
            Me.FillPrpCalibrage(ClearBeforeFill)
            Me.FillCoteRad(ClearBeforeFill)
            Me.FillCoteCsl(ClearBeforeFill)
            ' Each Fill method catches its own errors and returns a Boolean that is not checked
            ' here, so True only means no exception escaped, not that every table loaded.
            FillDataTables = True
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "FillDataTables", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function
    '
    Public Function FillLyIsol(ByVal ClearBeforeFill As Boolean) As Boolean
        '
        Me.InitLyIsolAdapter(ClearBeforeFill)
        '
        Dim IdPb As Integer = 1
        ' Cleared per call so the flag describes this group alone.
        Me.m_ErrorContraints = False
        '
        RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 0, True))
        '
        Try
            ' In XML mode m_CnDatas is Nothing, so the body is skipped and the function keeps its
            ' default False; only the Finally progress event and the constraint step still run.
            If Me.m_CnDatas IsNot Nothing Then
                ' Constraints are off while the two tables are filled one after the other, so
                ' intermediate states between the fills are not checked; the check happens once,
                ' below, after both are in.
                Me.Ds_AcLyIsol.EnforceConstraints = False
                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement de la Gestion d'isolation des Calques...")
                Me.DaLyIsol_GroupeName.Fill(Me.Ds_AcLyIsol.LyIsol_GroupeName)
                Me.DaLyIsol_LayersName.Fill(Me.Ds_AcLyIsol.LyIsol_LayersName)
                ' Step event after both tables; the start event passed True as its last argument,
                ' while this and the end event pass False, and the third argument equals the
                ' number of step events the method raises.
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 1, False))
                FillLyIsol = True
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "FillLyIsol", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Me.m_CnDatas IsNot Nothing Then
                ' TableAdapter.Fill opens a closed connection and closes it again, so this acts
                ' only when the connection was already open before the fill; afterwards it is
                ' closed in every case.
                If Me.m_CnDatas.State = ConnectionState.Open Then
                    Me.m_CnDatas.Close()
                End If
            End If
            RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 0, False))
        End Try

        Try
            ' Switching constraints back on validates every row; on ConstraintException the
            ' offending rows carry RowError, ControlConstraints deletes and logs them and retries,
            ' and its result replaces the return value.
            Me.Ds_AcLyIsol.EnforceConstraints = True
        Catch ex As ConstraintException
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.m_ErrorContraints = True
            FillLyIsol = Me.ControlConstraints(Me.Ds_AcLyIsol)
        End Try
        '
    End Function
    '
    Public Function FillLyConvert(ByVal ClearBeforeFill As Boolean) As Boolean
        '
        Me.InitLyConvertAdapter(ClearBeforeFill)
        '
        Dim IdPb As Integer = 1
        Me.m_ErrorContraints = False
        RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 0, True))
        Try
            If Me.m_CnDatas IsNot Nothing Then
                Me.Ds_AcLyConvert.EnforceConstraints = False
                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement du convertisseur de Calques...")
                Me.DaLyConvert_Model.Fill(Me.Ds_AcLyConvert.CadNorm_LyConvert_Model)
                Me.DaLyConvert.Fill(Me.Ds_AcLyConvert.CadNorm_LyConvert)
                ' Guarantees a model row named DEF_LYCONVERT_MODELNAME. Both branches end the same
                ' way, because ExistModelName returns False for an empty table; CreateModelName
                ' adds the row to the DataSet and writes it straight to the database.
                If Me.Ds_AcLyConvert.CadNorm_LyConvert_Model.Rows.Count = 0 Then
                    CreateModelName(DEF_LYCONVERT_MODELNAME)
                Else
                    If Not ExistModelName(DEF_LYCONVERT_MODELNAME) Then
                        CreateModelName(DEF_LYCONVERT_MODELNAME)
                    End If
                End If
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 1, False))
                FillLyConvert = True
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "FillLyConvert", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Me.m_CnDatas IsNot Nothing Then
                If Me.m_CnDatas.State = ConnectionState.Open Then
                    Me.m_CnDatas.Close()
                End If
            End If
            RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 0, False))
        End Try

        Try
            Me.Ds_AcLyConvert.EnforceConstraints = True
        Catch ex As ConstraintException
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.m_ErrorContraints = True
            FillLyConvert = Me.ControlConstraints(Me.Ds_AcLyConvert)
        End Try
        '
    End Function
    '
    Public Function FillCadNorm(ByVal ClearBeforeFill As Boolean) As Boolean
        '
        Me.InitCadNormAdapter(ClearBeforeFill)
        '
        Dim IdPb As Integer = 1
        Me.m_ErrorContraints = False
        RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 0, True))
        Try
            If Me.m_CnDatas IsNot Nothing Then
                Me.Ds_AcCadNorm.EnforceConstraints = False
                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement de CadNorm...")
                Me.DaCadNorm_Alias.Fill(Me.Ds_AcCadNorm.CadNorm_Alias)
                Me.DaCadNorm_Groupe.Fill(Me.Ds_AcCadNorm.CadNorm_Groupe)
                Me.DaCadNorm_Groupe_Alias.Fill(Me.Ds_AcCadNorm.CadNorm_Groupe_Alias)
                Me.DaCadNorm_Categorie.Fill(Me.Ds_AcCadNorm.CadNorm_Categorie)
                RaiseEvent DataLoad(Me, "Veuillez patienter, contrôle de la Gestion CadNorm...")
                ' The alias defaults run first: they set a null ColorIndex, and ExistCadNormAlias
                ' below detects an alias through Sum(ColorIndex), which is DBNull for a matching
                ' row whose ColorIndex is still null.
                Me.CtrlCadNormAlias()
                Me.CtrlCadNormGroupe()
                ' Groups are looked up by primary key with Rows.Contains, aliases through
                ' ExistCadNormAlias; each missing name is added and saved at once by the New
                ' methods, so these built-in names exist after every successful load.
                If Not Me.Ds_AcCadNorm.CadNorm_Groupe.Rows.Contains("LAYERSXREF") Then Me.NewCadNormGroupe("LAYERSXREF")
                If Not Me.ExistCadNormAlias("XREF_ARCHITECTE") Then Me.NewCadNormAlias("XREF_ARCHITECTE")
                If Not Me.ExistCadNormAlias("XREF_NIVEAU_0") Then Me.NewCadNormAlias("XREF_NIVEAU_0")
                If Not Me.ExistCadNormAlias("XREF_NIVEAU_1") Then Me.NewCadNormAlias("XREF_NIVEAU_1")
                If Not Me.ExistCadNormAlias("XREF_NIVEAU_2") Then Me.NewCadNormAlias("XREF_NIVEAU_2")
                If Not Me.ExistCadNormAlias("XREF_0") Then Me.NewCadNormAlias("XREF_0")
                FillCadNorm = True
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "FillCadNorm", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Me.m_CnDatas IsNot Nothing Then
                If Me.m_CnDatas.State = ConnectionState.Open Then
                    Me.m_CnDatas.Close()
                End If
            End If
            RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 0, False))
        End Try

        Try
            Me.Ds_AcCadNorm.EnforceConstraints = True
        Catch ex As ConstraintException
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.m_ErrorContraints = True
            FillCadNorm = Me.ControlConstraints(Me.Ds_AcCadNorm)
        End Try
        '
    End Function
    '
    Public Function FillPrpEuTpe(ByVal ClearBeforeFill As Boolean) As Boolean
        '
        Me.InitPrpEuTpeAdapter(ClearBeforeFill)
        '
        Dim IdPb As Integer = 2
        ' Uses IdPb 2 because it raises two step events, one after the three EuTpe tables and one
        ' after the three Silent tables.
        Me.m_ErrorContraints = False
        RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 0, True))
        Try
            If Me.m_CnDatas IsNot Nothing Then
                ' All six Prp and cote Fill methods share Ds_AcDatas and switch its constraints in
                ' turn, so a failure is reported by whichever of them switches constraints back on
                ' first after the bad rows arrive.
                Me.Ds_AcDatas.EnforceConstraints = False
                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Propriétés des Tuyaux Pe...")
                Me.DaPrp_EuTpe.Fill(Me.Ds_AcDatas.Prp_EuTpe)
                Me.DaPrp_EUTpeManchon.Fill(Me.Ds_AcDatas.Prp_EUTpeManchon)
                Me.DaPrp_EuTpeUnion.Fill(Me.Ds_AcDatas.Prp_EuTpeUnion)
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 1, False))

                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Propriétés des Tuyaux Silent...")
                Me.DaPrp_EuTpeSilent.Fill(Me.Ds_AcDatas.Prp_EuTpeSilent)
                Me.DaPrp_EuTpeSilentManchon.Fill(Me.Ds_AcDatas.Prp_EUTpeSilentManchon)
                Me.DaPrp_EuTpeSilentUnion.Fill(Me.Ds_AcDatas.Prp_EuTpeSilentUnion)
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 2, False))

                FillPrpEuTpe = True
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "FillPrpEuTpe", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Me.m_CnDatas IsNot Nothing Then
                If Me.m_CnDatas.State = ConnectionState.Open Then
                    Me.m_CnDatas.Close()
                End If
            End If
            RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 0, False))
        End Try

        Try
            ' A failure here goes through ControlConstraints on the whole Ds_AcDatas, which
            ' deletes error rows in any of its tables, not just the six filled by this method.
            Me.Ds_AcDatas.EnforceConstraints = True
        Catch ex As ConstraintException
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.m_ErrorContraints = True
            FillPrpEuTpe = Me.ControlConstraints(Me.Ds_AcDatas)
        End Try
        '
    End Function
    '
    Public Function FillPrpObjectType(ByVal ClearBeforeFill As Boolean) As Boolean
        '
        Me.InitPrpObjectTypeAdapter(ClearBeforeFill)
        '
        Dim IdPb As Integer = 1
        Me.m_ErrorContraints = False
        RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 0, True))
        Try
            If Me.m_CnDatas IsNot Nothing Then
                Me.Ds_AcDatas.EnforceConstraints = False
                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Types d'Objets...")
                ' ObjectType is filled before ObjectsTypes; with constraints off the order does
                ' not affect the later check.
                Me.DaPrp_ObjectType.Fill(Me.Ds_AcDatas.Prp_ObjectType)
                Me.DaPrp_ObjectsTypes.Fill(Me.Ds_AcDatas.Prp_ObjectsTypes)
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 1, False))
                FillPrpObjectType = True
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "FillPrpObjectType", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Me.m_CnDatas IsNot Nothing Then
                If Me.m_CnDatas.State = ConnectionState.Open Then
                    Me.m_CnDatas.Close()
                End If
            End If
            RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 0, False))
        End Try

        Try
            Me.Ds_AcDatas.EnforceConstraints = True
        Catch ex As ConstraintException
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.m_ErrorContraints = True
            FillPrpObjectType = Me.ControlConstraints(Me.Ds_AcDatas)
        End Try
        '
    End Function
    '
    Public Function FillPrpElevation(ByVal ClearBeforeFill As Boolean) As Boolean
        '
        Me.InitPrpElevationAdapter(ClearBeforeFill)
        '
        Dim IdPb As Integer = 1
        Me.m_ErrorContraints = False
        RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 0, True))
        Try
            If Me.m_CnDatas IsNot Nothing Then
                Me.Ds_AcDatas.EnforceConstraints = False
                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des propriétés d'élévations...")
                ' Single-table fills below keep the same shape: one DataLoad message, one step
                ' event and the same Finally and constraint handling.
                Me.DaPrp_Elevation.Fill(Me.Ds_AcDatas.Prp_Elevation)
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 1, False))
                FillPrpElevation = True
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "FillPrpElevation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Me.m_CnDatas IsNot Nothing Then
                If Me.m_CnDatas.State = ConnectionState.Open Then
                    Me.m_CnDatas.Close()
                End If
            End If
            RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 0, False))
        End Try

        Try
            Me.Ds_AcDatas.EnforceConstraints = True
        Catch ex As ConstraintException
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.m_ErrorContraints = True
            FillPrpElevation = Me.ControlConstraints(Me.Ds_AcDatas)
        End Try
        '
    End Function
    '
    Public Function FillPrpCalibrage(ByVal ClearBeforeFill As Boolean) As Boolean
        '
        Me.InitPrpCalibrageAdapter(ClearBeforeFill)
        '
        Dim IdPb As Integer = 1
        Me.m_ErrorContraints = False
        RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 0, True))
        Try
            If Me.m_CnDatas IsNot Nothing Then
                Me.Ds_AcDatas.EnforceConstraints = False
                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des propriétés de Calibrage...")
                ' Calibrage rows land in Ds_AcDatas.Prp_Calibrage; ClearBeforeFill decides whether
                ' earlier rows are dropped first.
                Me.DaPrp_Calibrage.Fill(Me.Ds_AcDatas.Prp_Calibrage)
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 1, False))
                FillPrpCalibrage = True
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "FillPrpCalibrage", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Me.m_CnDatas IsNot Nothing Then
                If Me.m_CnDatas.State = ConnectionState.Open Then
                    Me.m_CnDatas.Close()
                End If
            End If
            RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 0, False))
        End Try

        Try
            Me.Ds_AcDatas.EnforceConstraints = True
        Catch ex As ConstraintException
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.m_ErrorContraints = True
            FillPrpCalibrage = Me.ControlConstraints(Me.Ds_AcDatas)
        End Try
        '
    End Function
    '
    Public Function FillCoteRad(ByVal ClearBeforeFill As Boolean) As Boolean
        '
        Me.InitCoteRadAdapter(ClearBeforeFill)
        '
        Dim IdPb As Integer = 1
        Me.m_ErrorContraints = False
        RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 0, True))
        Try
            If Me.m_CnDatas IsNot Nothing Then
                Me.Ds_AcDatas.EnforceConstraints = False
                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Cotes Radiateurs...")
                ' With ClearBeforeFill False, rows already in mRad_Cotes stay in the table
                ' alongside the newly read ones.
                Me.DamRad_Cotes.Fill(Me.Ds_AcDatas.mRad_Cotes)
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 1, False))
                FillCoteRad = True
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "FillCoteRad", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Me.m_CnDatas IsNot Nothing Then
                If Me.m_CnDatas.State = ConnectionState.Open Then
                    Me.m_CnDatas.Close()
                End If
            End If
            RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 0, False))
        End Try

        Try
            Me.Ds_AcDatas.EnforceConstraints = True
        Catch ex As ConstraintException
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.m_ErrorContraints = True
            FillCoteRad = Me.ControlConstraints(Me.Ds_AcDatas)
        End Try
        '
    End Function
    '
    Public Function FillCoteCsl(ByVal ClearBeforeFill As Boolean) As Boolean
        '
        Me.InitCoteCslAdapter(ClearBeforeFill)
        '
        Dim IdPb As Integer = 1
        Me.m_ErrorContraints = False
        RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 0, True))
        Try
            If Me.m_CnDatas IsNot Nothing Then
                Me.Ds_AcDatas.EnforceConstraints = False
                RaiseEvent DataLoad(Me, "Veuillez patienter, chargement des Cotes d'éléments paramètrables...")
                ' Last table of FillDataTables, so its constraint outcome is what
                ' m_ErrorContraints shows after FillAllDatas.
                Me.DamCsl_Cotes.Fill(Me.Ds_AcDatas.mCsl_Cotes)
                RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 1, False))
                FillCoteCsl = True
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "FillCoteCsl", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Me.m_CnDatas IsNot Nothing Then
                If Me.m_CnDatas.State = ConnectionState.Open Then
                    Me.m_CnDatas.Close()
                End If
            End If
            RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, IdPb, 0, False))
        End Try

        Try
            Me.Ds_AcDatas.EnforceConstraints = True
        Catch ex As ConstraintException
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.m_ErrorContraints = True
            FillCoteCsl = Me.ControlConstraints(Me.Ds_AcDatas)
        End Try
        '
    End Function


    ''' <summary>
    ''' Writes pending changes of the three EuTpe tables to the database in three passes, inserts
    ''' then updates then deletes, and returns the counts of each pass with an error flag.
    ''' </summary>
    Public Function Update_Prp_EUTpe() As UpdateDataEndStatus
        Dim endStatus As New UpdateDataEndStatus
        Dim ChangesDs As DsAcDatas = Nothing
        '
        Me.m_DatasAdded = 0
        Me.m_DatasModified = 0
        Me.m_DatasDeleted = 0
        ' iCount feeds OnRowUpdated; resetting it makes the RowUpdated numbers start at 1 for this
        ' save.
        Me.iCount = 0

        ' Handlers are attached for this call only and detached after the Try on success and
        ' failure alike, so later saves through these adapters do not count rows twice.
        AddHandler Me.DaPrp_EuTpe.Adapter.RowUpdated, AddressOf OnRowUpdated
        AddHandler Me.DaPrp_EUTpeManchon.Adapter.RowUpdated, AddressOf OnRowUpdated
        AddHandler Me.DaPrp_EuTpeUnion.Adapter.RowUpdated, AddressOf OnRowUpdated
        '
        Try
            ' HasChanges looks at the whole Ds_AcDatas, so changes in unrelated tables also lead
            ' here; the Select calls then return empty arrays for these tables and each Update
            ' returns 0.
            If Me.Ds_AcDatas.HasChanges() Then
                ' GetChanges returns a separate DataSet holding only changed rows; the adapters
                ' update those copies, which is why AcceptChanges is called on the live tables
                ' afterwards.
                ChangesDs = Me.Ds_AcDatas.GetChanges()
                If ChangesDs IsNot Nothing Then
                    ' When any changed row carries an error nothing is written: the user sees a
                    ' message, the counts stay 0 and UpdateError is left False.
                    If ChangesDs.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !.", "Datas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        Dim ChangedRows_EuTpe As DataRow()
                        Dim ChangedRows_Manchon As DataRow()
                        Dim ChangedRows_Union As DataRow()

                        ' Example: 2 new EuTpe rows and 1 new Manchon row give m_DatasAdded = 2 +
                        ' 1 + 0 = 3 when each row affects one record, and RowUpdated fires with 1,
                        ' 2 and 3.
                        ChangedRows_EuTpe = ChangesDs.Prp_EuTpe.Select("", "", DataViewRowState.Added)
                        ChangedRows_Manchon = ChangesDs.Prp_EUTpeManchon.Select("", "", DataViewRowState.Added)
                        ChangedRows_Union = ChangesDs.Prp_EuTpeUnion.Select("", "", DataViewRowState.Added)
                        Me.m_DatasAdded = Me.DaPrp_EuTpe.Update(ChangedRows_EuTpe)
                        Me.m_DatasAdded += Me.DaPrp_EUTpeManchon.Update(ChangedRows_Manchon)
                        Me.m_DatasAdded += Me.DaPrp_EuTpeUnion.Update(ChangedRows_Union)

                        ' ModifiedCurrent selects rows edited since the last accept, in their
                        ' current values; Update sends them as UPDATE commands.
                        ChangedRows_EuTpe = ChangesDs.Prp_EuTpe.Select("", "", DataViewRowState.ModifiedCurrent)
                        ChangedRows_Manchon = ChangesDs.Prp_EUTpeManchon.Select("", "", DataViewRowState.ModifiedCurrent)
                        ChangedRows_Union = ChangesDs.Prp_EuTpeUnion.Select("", "", DataViewRowState.ModifiedCurrent)
                        Me.m_DatasModified = Me.DaPrp_EuTpe.Update(ChangedRows_EuTpe)
                        Me.m_DatasModified += Me.DaPrp_EUTpeManchon.Update(ChangedRows_Manchon)
                        Me.m_DatasModified += Me.DaPrp_EuTpeUnion.Update(ChangedRows_Union)

                        ChangedRows_EuTpe = ChangesDs.Prp_EuTpe.Select("", "", DataViewRowState.Deleted)
                        ChangedRows_Manchon = ChangesDs.Prp_EUTpeManchon.Select("", "", DataViewRowState.Deleted)
                        ChangedRows_Union = ChangesDs.Prp_EuTpeUnion.Select("", "", DataViewRowState.Deleted)
                        ' Deletes run Manchon and Union before EuTpe, the reverse of the insert
                        ' order, so rows that may refer to an EuTpe row are removed before it.
                        Me.m_DatasDeleted = Me.DaPrp_EUTpeManchon.Update(ChangedRows_Manchon)
                        Me.m_DatasDeleted += Me.DaPrp_EuTpeUnion.Update(ChangedRows_Union)
                        Me.m_DatasDeleted += Me.DaPrp_EuTpe.Update(ChangedRows_EuTpe)

                        ' Only these three tables are accepted, so pending changes in other
                        ' Ds_AcDatas tables remain for their own Update method; if an Update call
                        ' throws, these lines are skipped and the rows keep their pending state.
                        Me.Ds_AcDatas.Prp_EuTpe.AcceptChanges()
                        Me.Ds_AcDatas.Prp_EUTpeManchon.AcceptChanges()
                        Me.Ds_AcDatas.Prp_EuTpeUnion.AcceptChanges()
                    End If
                End If
            Else
                ' With no changes anywhere in the DataSet these calls change nothing; both
                ' branches simply end alike.
                Me.Ds_AcDatas.Prp_EuTpe.AcceptChanges()
                Me.Ds_AcDatas.Prp_EUTpeManchon.AcceptChanges()
                Me.Ds_AcDatas.Prp_EuTpeUnion.AcceptChanges()
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "Update_Prp_EUTpe", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Counts assigned before the failure are still copied below, so a caller sees partial
            ' progress together with UpdateError.
            endStatus.UpdateError = True
        End Try

        endStatus.DatasAdded = Me.m_DatasAdded
        endStatus.DatasDeleted = Me.m_DatasDeleted
        endStatus.DatasModified = Me.m_DatasModified
        '
        RemoveHandler Me.DaPrp_EUTpeManchon.Adapter.RowUpdated, AddressOf OnRowUpdated
        RemoveHandler Me.DaPrp_EuTpeUnion.Adapter.RowUpdated, AddressOf OnRowUpdated
        RemoveHandler Me.DaPrp_EuTpe.Adapter.RowUpdated, AddressOf OnRowUpdated
        '
        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))
        Return endStatus
    End Function

    ''' <summary>
    ''' Same three-pass scheme as Update_Prp_EUTpe, applied to the Silent table and its Manchon and
    ''' Union tables.
    ''' </summary>
    Public Function Update_Prp_EUTpeSilent() As UpdateDataEndStatus
        Dim endStatus As New UpdateDataEndStatus
        Dim ChangesDs As DsAcDatas = Nothing
        '
        Me.m_DatasAdded = 0
        Me.m_DatasModified = 0
        Me.m_DatasDeleted = 0
        Me.iCount = 0

        AddHandler Me.DaPrp_EuTpeSilent.Adapter.RowUpdated, AddressOf OnRowUpdated
        AddHandler Me.DaPrp_EuTpeSilentManchon.Adapter.RowUpdated, AddressOf OnRowUpdated
        AddHandler Me.DaPrp_EuTpeSilentUnion.Adapter.RowUpdated, AddressOf OnRowUpdated
        '
        Try
            If Me.Ds_AcDatas.HasChanges() Then
                ChangesDs = Me.Ds_AcDatas.GetChanges()
                If ChangesDs IsNot Nothing Then
                    If ChangesDs.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !.", "Datas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        Dim ChangedRows_Silent As DataRow()
                        Dim ChangedRows_Manchon As DataRow()
                        Dim ChangedRows_Union As DataRow()

                        ChangedRows_Silent = ChangesDs.Prp_EuTpeSilent.Select("", "", DataViewRowState.Added)
                        ChangedRows_Manchon = ChangesDs.Prp_EUTpeSilentManchon.Select("", "", DataViewRowState.Added)
                        ChangedRows_Union = ChangesDs.Prp_EuTpeSilentUnion.Select("", "", DataViewRowState.Added)
                        Me.m_DatasAdded = Me.DaPrp_EuTpeSilent.Update(ChangedRows_Silent)
                        Me.m_DatasAdded += Me.DaPrp_EuTpeSilentManchon.Update(ChangedRows_Manchon)
                        Me.m_DatasAdded += Me.DaPrp_EuTpeSilentUnion.Update(ChangedRows_Union)

                        ChangedRows_Silent = ChangesDs.Prp_EuTpeSilent.Select("", "", DataViewRowState.ModifiedCurrent)
                        ChangedRows_Manchon = ChangesDs.Prp_EUTpeSilentManchon.Select("", "", DataViewRowState.ModifiedCurrent)
                        ChangedRows_Union = ChangesDs.Prp_EuTpeSilentUnion.Select("", "", DataViewRowState.ModifiedCurrent)
                        Me.m_DatasModified = Me.DaPrp_EuTpeSilent.Update(ChangedRows_Silent)
                        Me.m_DatasModified += Me.DaPrp_EuTpeSilentManchon.Update(ChangedRows_Manchon)
                        Me.m_DatasModified += Me.DaPrp_EuTpeSilentUnion.Update(ChangedRows_Union)

                        ChangedRows_Silent = ChangesDs.Prp_EuTpeSilent.Select("", "", DataViewRowState.Deleted)
                        ChangedRows_Manchon = ChangesDs.Prp_EUTpeSilentManchon.Select("", "", DataViewRowState.Deleted)
                        ChangedRows_Union = ChangesDs.Prp_EuTpeSilentUnion.Select("", "", DataViewRowState.Deleted)
                        ' Deletions again start with the Manchon and Union tables before
                        ' Prp_EuTpeSilent.
                        Me.m_DatasDeleted = Me.DaPrp_EuTpeSilentManchon.Update(ChangedRows_Manchon)
                        Me.m_DatasDeleted += Me.DaPrp_EuTpeSilentUnion.Update(ChangedRows_Union)
                        Me.m_DatasDeleted += Me.DaPrp_EuTpeSilent.Update(ChangedRows_Silent)

                        Me.Ds_AcDatas.Prp_EuTpeSilent.AcceptChanges()
                        Me.Ds_AcDatas.Prp_EUTpeSilentManchon.AcceptChanges()
                        Me.Ds_AcDatas.Prp_EuTpeSilentUnion.AcceptChanges()
                    End If
                End If
            Else
                Me.Ds_AcDatas.Prp_EuTpeSilent.AcceptChanges()
                Me.Ds_AcDatas.Prp_EUTpeSilentManchon.AcceptChanges()
                Me.Ds_AcDatas.Prp_EuTpeSilentUnion.AcceptChanges()
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "Update_Prp_EUTpeSilent", MessageBoxButtons.OK, MessageBoxIcon.Error)
            endStatus.UpdateError = True
        End Try

        endStatus.DatasAdded = Me.m_DatasAdded
        endStatus.DatasDeleted = Me.m_DatasDeleted
        endStatus.DatasModified = Me.m_DatasModified
        '
        RemoveHandler Me.DaPrp_EuTpeSilentManchon.Adapter.RowUpdated, AddressOf OnRowUpdated
        RemoveHandler Me.DaPrp_EuTpeSilentUnion.Adapter.RowUpdated, AddressOf OnRowUpdated
        RemoveHandler Me.DaPrp_EuTpeSilent.Adapter.RowUpdated, AddressOf OnRowUpdated
        '
        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))
        Return endStatus
    End Function

    ''' <summary>
    ''' Two-table version: inserts and updates go ObjectType then ObjectsTypes, deletes go the other
    ''' way round.
    ''' </summary>
    Public Function Update_Prp_ObjectType() As UpdateDataEndStatus
        Dim endStatus As New UpdateDataEndStatus
        Dim ChangesDs As DsAcDatas = Nothing
        '
        Me.m_DatasAdded = 0
        Me.m_DatasModified = 0
        Me.m_DatasDeleted = 0
        Me.iCount = 0

        AddHandler Me.DaPrp_ObjectType.Adapter.RowUpdated, AddressOf OnRowUpdated
        AddHandler Me.DaPrp_ObjectsTypes.Adapter.RowUpdated, AddressOf OnRowUpdated
        '
        Try
            If Me.Ds_AcDatas.HasChanges() Then
                ChangesDs = Me.Ds_AcDatas.GetChanges()
                If ChangesDs IsNot Nothing Then
                    If ChangesDs.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !.", "Datas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        Dim ChangedRows_ObjectType As DataRow()
                        Dim ChangedRows_ObjectsTypes As DataRow()

                        ChangedRows_ObjectType = ChangesDs.Prp_ObjectType.Select("", "", DataViewRowState.Added)
                        ChangedRows_ObjectsTypes = ChangesDs.Prp_ObjectsTypes.Select("", "", DataViewRowState.Added)
                        Me.m_DatasAdded = Me.DaPrp_ObjectType.Update(ChangedRows_ObjectType)
                        Me.m_DatasAdded += Me.DaPrp_ObjectsTypes.Update(ChangedRows_ObjectsTypes)

                        ChangedRows_ObjectType = ChangesDs.Prp_ObjectType.Select("", "", DataViewRowState.ModifiedCurrent)
                        ChangedRows_ObjectsTypes = ChangesDs.Prp_ObjectsTypes.Select("", "", DataViewRowState.ModifiedCurrent)
                        Me.m_DatasModified = Me.DaPrp_ObjectType.Update(ChangedRows_ObjectType)
                        Me.m_DatasModified += Me.DaPrp_ObjectsTypes.Update(ChangedRows_ObjectsTypes)

                        ' Deleted rows are selected and written ObjectsTypes first, the reverse of
                        ' the insert order.
                        ChangedRows_ObjectsTypes = ChangesDs.Prp_ObjectsTypes.Select("", "", DataViewRowState.Deleted)
                        ChangedRows_ObjectType = ChangesDs.Prp_ObjectType.Select("", "", DataViewRowState.Deleted)
                        Me.m_DatasDeleted = Me.DaPrp_ObjectsTypes.Update(ChangedRows_ObjectsTypes)
                        Me.m_DatasDeleted += Me.DaPrp_ObjectType.Update(ChangedRows_ObjectType)

                        Me.Ds_AcDatas.Prp_ObjectType.AcceptChanges()
                        Me.Ds_AcDatas.Prp_ObjectsTypes.AcceptChanges()
                    End If
                End If
            Else
                Me.Ds_AcDatas.Prp_ObjectType.AcceptChanges()
                Me.Ds_AcDatas.Prp_ObjectsTypes.AcceptChanges()
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "Update_Prp_ObjectType", MessageBoxButtons.OK, MessageBoxIcon.Error)
            endStatus.UpdateError = True
        End Try

        endStatus.DatasAdded = Me.m_DatasAdded
        endStatus.DatasDeleted = Me.m_DatasDeleted
        endStatus.DatasModified = Me.m_DatasModified
        '
        RemoveHandler Me.DaPrp_ObjectsTypes.Adapter.RowUpdated, AddressOf OnRowUpdated
        RemoveHandler Me.DaPrp_ObjectType.Adapter.RowUpdated, AddressOf OnRowUpdated
        '
        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))
        Return endStatus
    End Function
    '
    Public Function Update_Prp_Calibrage() As UpdateDataEndStatus
        ' Single-table save: one adapter but still three passes, so adds, modifications and
        ' deletions are counted separately.
        Dim endStatus As New UpdateDataEndStatus
        Dim ChangesDs As DsAcDatas = Nothing
        '
        Me.m_DatasAdded = 0
        Me.m_DatasModified = 0
        Me.m_DatasDeleted = 0
        Me.iCount = 0

        AddHandler Me.DaPrp_Calibrage.Adapter.RowUpdated, AddressOf OnRowUpdated
        '
        Try
            If Me.Ds_AcDatas.HasChanges() Then
                ChangesDs = Me.Ds_AcDatas.GetChanges()
                If ChangesDs IsNot Nothing Then
                    If ChangesDs.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !.", "Datas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        Dim ChangedRows As DataRow()

                        ' Example: 1 added, 2 modified and 1 deleted Calibrage row give DatasAdded
                        ' 1, DatasModified 2, DatasDeleted 1 and RowUpdated values 1 to 4.
                        ChangedRows = ChangesDs.Prp_Calibrage.Select("", "", DataViewRowState.Added)
                        Me.m_DatasAdded = DaPrp_Calibrage.Update(ChangedRows)

                        ChangedRows = ChangesDs.Prp_Calibrage.Select("", "", DataViewRowState.ModifiedCurrent)
                        Me.m_DatasModified = DaPrp_Calibrage.Update(ChangedRows)

                        ChangedRows = ChangesDs.Prp_Calibrage.Select("", "", DataViewRowState.Deleted)
                        Me.m_DatasDeleted = DaPrp_Calibrage.Update(ChangedRows)
                        Me.Ds_AcDatas.Prp_Calibrage.AcceptChanges()
                    End If
                End If
            Else
                Me.Ds_AcDatas.Prp_Calibrage.AcceptChanges()
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "Update_Prp_Calibrage", MessageBoxButtons.OK, MessageBoxIcon.Error)
            endStatus.UpdateError = True
        End Try

        endStatus.DatasAdded = Me.m_DatasAdded
        endStatus.DatasDeleted = Me.m_DatasDeleted
        endStatus.DatasModified = Me.m_DatasModified
        '
        RemoveHandler Me.DaPrp_Calibrage.Adapter.RowUpdated, AddressOf OnRowUpdated
        '
        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))
        Return endStatus
    End Function
    '
    Public Function Update_Prp_Elevation() As UpdateDataEndStatus
        ' Same single-table scheme as Update_Prp_Calibrage for Prp_Elevation.
        Dim endStatus As New UpdateDataEndStatus
        Dim ChangesDs As DsAcDatas = Nothing
        '
        Me.m_DatasAdded = 0
        Me.m_DatasModified = 0
        Me.m_DatasDeleted = 0
        Me.iCount = 0

        AddHandler Me.DaPrp_Elevation.Adapter.RowUpdated, AddressOf OnRowUpdated
        '
        Try
            If Me.Ds_AcDatas.HasChanges() Then
                ChangesDs = Me.Ds_AcDatas.GetChanges()
                If ChangesDs IsNot Nothing Then
                    If ChangesDs.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !.", "Datas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        Dim ChangedRows As DataRow()

                        ChangedRows = ChangesDs.Prp_Elevation.Select("", "", DataViewRowState.Added)
                        Me.m_DatasAdded = DaPrp_Elevation.Update(ChangedRows)

                        ChangedRows = ChangesDs.Prp_Elevation.Select("", "", DataViewRowState.ModifiedCurrent)
                        Me.m_DatasModified = DaPrp_Elevation.Update(ChangedRows)

                        ChangedRows = ChangesDs.Prp_Elevation.Select("", "", DataViewRowState.Deleted)
                        Me.m_DatasDeleted = DaPrp_Elevation.Update(ChangedRows)
                        Me.Ds_AcDatas.Prp_Elevation.AcceptChanges()
                    End If
                End If
            Else
                Me.Ds_AcDatas.Prp_Elevation.AcceptChanges()
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "Update_Prp_Elevation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            endStatus.UpdateError = True
        End Try

        endStatus.DatasAdded = Me.m_DatasAdded
        endStatus.DatasDeleted = Me.m_DatasDeleted
        endStatus.DatasModified = Me.m_DatasModified
        '
        RemoveHandler Me.DaPrp_Elevation.Adapter.RowUpdated, AddressOf OnRowUpdated
        '
        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))
        Return endStatus
    End Function

    Public Function Update_Csl_Cotes() As UpdateDataEndStatus
        ' Same single-table scheme for mCsl_Cotes; pending changes in other Ds_AcDatas tables are
        ' left untouched.
        Dim endStatus As New UpdateDataEndStatus
        Dim ChangesDs As DsAcDatas = Nothing
        '
        Me.m_DatasAdded = 0
        Me.m_DatasModified = 0
        Me.m_DatasDeleted = 0
        Me.iCount = 0

        AddHandler Me.DamCsl_Cotes.Adapter.RowUpdated, AddressOf OnRowUpdated
        '
        Try
            If Me.Ds_AcDatas.HasChanges() Then
                ChangesDs = Me.Ds_AcDatas.GetChanges()
                If ChangesDs IsNot Nothing Then
                    If ChangesDs.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !.", "Datas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        Dim ChangedRows As DataRow()

                        ChangedRows = ChangesDs.mCsl_Cotes.Select("", "", DataViewRowState.Added)
                        Me.m_DatasAdded = DamCsl_Cotes.Update(ChangedRows)

                        ChangedRows = ChangesDs.mCsl_Cotes.Select("", "", DataViewRowState.ModifiedCurrent)
                        Me.m_DatasModified = DamCsl_Cotes.Update(ChangedRows)

                        ChangedRows = ChangesDs.mCsl_Cotes.Select("", "", DataViewRowState.Deleted)
                        Me.m_DatasDeleted = DamCsl_Cotes.Update(ChangedRows)
                        Me.Ds_AcDatas.mCsl_Cotes.AcceptChanges()
                    End If
                End If
            Else
                Me.Ds_AcDatas.mCsl_Cotes.AcceptChanges()
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "Update_Csl_Cotes", MessageBoxButtons.OK, MessageBoxIcon.Error)
            endStatus.UpdateError = True
        End Try

        endStatus.DatasAdded = Me.m_DatasAdded
        endStatus.DatasDeleted = Me.m_DatasDeleted
        endStatus.DatasModified = Me.m_DatasModified
        '
        RemoveHandler Me.DamCsl_Cotes.Adapter.RowUpdated, AddressOf OnRowUpdated
        '
        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))
        Return endStatus
    End Function

    Public Function Update_Rad_Cotes() As UpdateDataEndStatus
        ' Same single-table scheme for mRad_Cotes.
        Dim endStatus As New UpdateDataEndStatus
        Dim ChangesDs As DsAcDatas = Nothing
        '
        Me.m_DatasAdded = 0
        Me.m_DatasModified = 0
        Me.m_DatasDeleted = 0
        Me.iCount = 0

        AddHandler Me.DamRad_Cotes.Adapter.RowUpdated, AddressOf OnRowUpdated
        '
        Try
            If Me.Ds_AcDatas.HasChanges() Then
                ChangesDs = Me.Ds_AcDatas.GetChanges()
                If ChangesDs IsNot Nothing Then
                    If ChangesDs.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !.", "Datas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        Dim ChangedRows As DataRow()

                        ChangedRows = ChangesDs.mRad_Cotes.Select("", "", DataViewRowState.Added)
                        Me.m_DatasAdded = DamRad_Cotes.Update(ChangedRows)

                        ChangedRows = ChangesDs.mRad_Cotes.Select("", "", DataViewRowState.ModifiedCurrent)
                        Me.m_DatasModified = DamRad_Cotes.Update(ChangedRows)

                        ChangedRows = ChangesDs.mRad_Cotes.Select("", "", DataViewRowState.Deleted)
                        Me.m_DatasDeleted = DamRad_Cotes.Update(ChangedRows)
                        Me.Ds_AcDatas.mRad_Cotes.AcceptChanges()
                    End If
                End If
            Else
                Me.Ds_AcDatas.mRad_Cotes.AcceptChanges()
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "Update_Rad_Cotes", MessageBoxButtons.OK, MessageBoxIcon.Error)
            endStatus.UpdateError = True
        End Try

        endStatus.DatasAdded = Me.m_DatasAdded
        endStatus.DatasDeleted = Me.m_DatasDeleted
        endStatus.DatasModified = Me.m_DatasModified
        '
        RemoveHandler Me.DamRad_Cotes.Adapter.RowUpdated, AddressOf OnRowUpdated
        '
        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))
        Return endStatus
    End Function


    ''' <summary>
    ''' Shared handler for every adapter attached during a save; the count runs across all adapters
    ''' and passes of that save, so the number raised is cumulative, not per table, and every event
    ''' counts whatever args.Status says.
    ''' </summary>
    Private Sub OnRowUpdated(ByVal sender As Object, ByVal [args] As OleDbRowUpdatedEventArgs)
        Me.iCount += 1
        RaiseEvent RowUpdated(Me.iCount)
    End Sub
    '
    Public Function UpdateDb_CadNorm() As UpdateDataEndStatus
        ' Saves the four CadNorm tables with the same three passes; inserts go Alias, Groupe,
        ' Groupe_Alias, Categorie and deletes go Categorie, Groupe_Alias, Groupe, Alias.
        Dim endStatus As New UpdateDataEndStatus
        Dim ChangesDs As DsAcCadNorm = Nothing
        '
        Me.m_DatasAdded = 0
        Me.m_DatasModified = 0
        Me.m_DatasDeleted = 0
        Me.iCount = 0

        AddHandler Me.DaCadNorm_Alias.Adapter.RowUpdated, AddressOf OnRowUpdated
        AddHandler Me.DaCadNorm_Groupe.Adapter.RowUpdated, AddressOf OnRowUpdated
        AddHandler Me.DaCadNorm_Groupe_Alias.Adapter.RowUpdated, AddressOf OnRowUpdated
        AddHandler Me.DaCadNorm_Categorie.Adapter.RowUpdated, AddressOf OnRowUpdated
        '
        Try
            ' HasChanges here covers Ds_AcCadNorm alone, and all four of its tables are written,
            ' so every pending change of that DataSet is handled by this method.
            If Me.Ds_AcCadNorm.HasChanges() Then
                ChangesDs = Me.Ds_AcCadNorm.GetChanges()
                If ChangesDs IsNot Nothing Then
                    If ChangesDs.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !.", "Datas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        Dim ChangedRows_Alias As DataRow()
                        Dim ChangedRows_Groupe As DataRow()
                        Dim ChangedRows_Groupe_Alias As DataRow()
                        Dim ChangedRows_Categorie As DataRow()

                        ChangedRows_Alias = ChangesDs.CadNorm_Alias.Select("", "", DataViewRowState.Added)
                        ChangedRows_Groupe = ChangesDs.CadNorm_Groupe.Select("", "", DataViewRowState.Added)
                        ChangedRows_Groupe_Alias = ChangesDs.CadNorm_Groupe_Alias.Select("", "", DataViewRowState.Added)
                        ChangedRows_Categorie = ChangesDs.CadNorm_Categorie.Select("", "", DataViewRowState.Added)
                        Me.m_DatasAdded = DaCadNorm_Alias.Update(ChangedRows_Alias)
                        Me.m_DatasAdded += DaCadNorm_Groupe.Update(ChangedRows_Groupe)
                        Me.m_DatasAdded += DaCadNorm_Groupe_Alias.Update(ChangedRows_Groupe_Alias)
                        Me.m_DatasAdded += DaCadNorm_Categorie.Update(ChangedRows_Categorie)

                        ChangedRows_Alias = ChangesDs.CadNorm_Alias.Select("", "", DataViewRowState.ModifiedCurrent)
                        ChangedRows_Groupe = ChangesDs.CadNorm_Groupe.Select("", "", DataViewRowState.ModifiedCurrent)
                        ChangedRows_Groupe_Alias = ChangesDs.CadNorm_Groupe_Alias.Select("", "", DataViewRowState.ModifiedCurrent)
                        ChangedRows_Categorie = ChangesDs.CadNorm_Categorie.Select("", "", DataViewRowState.ModifiedCurrent)
                        Me.m_DatasModified = DaCadNorm_Alias.Update(ChangedRows_Alias)
                        Me.m_DatasModified += DaCadNorm_Groupe.Update(ChangedRows_Groupe)
                        Me.m_DatasModified += DaCadNorm_Groupe_Alias.Update(ChangedRows_Groupe_Alias)
                        Me.m_DatasModified += DaCadNorm_Categorie.Update(ChangedRows_Categorie)

                        ChangedRows_Alias = ChangesDs.CadNorm_Alias.Select("", "", DataViewRowState.Deleted)
                        ChangedRows_Groupe = ChangesDs.CadNorm_Groupe.Select("", "", DataViewRowState.Deleted)
                        ChangedRows_Groupe_Alias = ChangesDs.CadNorm_Groupe_Alias.Select("", "", DataViewRowState.Deleted)
                        ChangedRows_Categorie = ChangesDs.CadNorm_Categorie.Select("", "", DataViewRowState.Deleted)
                        ' Deletion order is the exact reverse of the insert order, so Categorie
                        ' and link rows go before the groups and aliases they may refer to.
                        Me.m_DatasDeleted = DaCadNorm_Categorie.Update(ChangedRows_Categorie)
                        Me.m_DatasDeleted += DaCadNorm_Groupe_Alias.Update(ChangedRows_Groupe_Alias)
                        Me.m_DatasDeleted += DaCadNorm_Groupe.Update(ChangedRows_Groupe)
                        Me.m_DatasDeleted += DaCadNorm_Alias.Update(ChangedRows_Alias)

                        ' Accepting all four tables covers the whole CadNorm DataSet, so
                        ' HasChanges is False afterwards when every Update succeeded.
                        Me.Ds_AcCadNorm.CadNorm_Alias.AcceptChanges()
                        Me.Ds_AcCadNorm.CadNorm_Groupe.AcceptChanges()
                        Me.Ds_AcCadNorm.CadNorm_Groupe_Alias.AcceptChanges()
                        Me.Ds_AcCadNorm.CadNorm_Categorie.AcceptChanges()
                    End If
                End If
            Else
                Me.Ds_AcCadNorm.CadNorm_Alias.AcceptChanges()
                Me.Ds_AcCadNorm.CadNorm_Groupe.AcceptChanges()
                Me.Ds_AcCadNorm.CadNorm_Groupe_Alias.AcceptChanges()
                Me.Ds_AcCadNorm.CadNorm_Categorie.AcceptChanges()
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "Update_CadNorm", MessageBoxButtons.OK, MessageBoxIcon.Error)
            endStatus.UpdateError = True
        End Try

        endStatus.DatasAdded = Me.m_DatasAdded
        endStatus.DatasDeleted = Me.m_DatasDeleted
        endStatus.DatasModified = Me.m_DatasModified
        '
        RemoveHandler Me.DaCadNorm_Alias.Adapter.RowUpdated, AddressOf OnRowUpdated
        RemoveHandler Me.DaCadNorm_Groupe.Adapter.RowUpdated, AddressOf OnRowUpdated
        RemoveHandler Me.DaCadNorm_Groupe_Alias.Adapter.RowUpdated, AddressOf OnRowUpdated
        RemoveHandler Me.DaCadNorm_Categorie.Adapter.RowUpdated, AddressOf OnRowUpdated
        '
        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))

        Return endStatus
    End Function
    '
    Public Function UpdateDb_LyIsol() As UpdateDataEndStatus
        '
        Dim endStatus As New UpdateDataEndStatus
        ' Saves the two LyIsol tables; inserts and updates go GroupeName then LayersName, deletes
        ' the reverse.
        Dim ChangesDs As DsAcLyIsol = Nothing
        '
        Me.m_DatasAdded = 0
        Me.m_DatasModified = 0
        Me.m_DatasDeleted = 0
        Me.iCount = 0

        AddHandler Me.DaLyIsol_GroupeName.Adapter.RowUpdated, AddressOf OnRowUpdated
        AddHandler Me.DaLyIsol_LayersName.Adapter.RowUpdated, AddressOf OnRowUpdated
        '
        Try
            If Me.Ds_AcLyIsol.HasChanges() Then
                ChangesDs = Me.Ds_AcLyIsol.GetChanges()
                If ChangesDs IsNot Nothing Then
                    If ChangesDs.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !.", "Datas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        Dim ChangedRows_Alias As DataRow()
                        Dim ChangedRows_Layer As DataRow()

                        ChangedRows_Alias = ChangesDs.LyIsol_GroupeName.Select("", "", DataViewRowState.Added)
                        ChangedRows_Layer = ChangesDs.LyIsol_LayersName.Select("", "", DataViewRowState.Added)
                        Me.m_DatasAdded = DaLyIsol_GroupeName.Update(ChangedRows_Alias)
                        Me.m_DatasAdded += DaLyIsol_LayersName.Update(ChangedRows_Layer)

                        ChangedRows_Alias = ChangesDs.LyIsol_GroupeName.Select("", "", DataViewRowState.ModifiedCurrent)
                        ChangedRows_Layer = ChangesDs.LyIsol_LayersName.Select("", "", DataViewRowState.ModifiedCurrent)
                        Me.m_DatasModified = DaLyIsol_GroupeName.Update(ChangedRows_Alias)
                        Me.m_DatasModified += DaLyIsol_LayersName.Update(ChangedRows_Layer)

                        ChangedRows_Layer = ChangesDs.LyIsol_LayersName.Select("", "", DataViewRowState.Deleted)
                        ChangedRows_Alias = ChangesDs.LyIsol_GroupeName.Select("", "", DataViewRowState.Deleted)
                        Me.m_DatasDeleted = DaLyIsol_LayersName.Update(ChangedRows_Layer)
                        Me.m_DatasDeleted += DaLyIsol_GroupeName.Update(ChangedRows_Alias)

                        ' Both tables are accepted only after all three passes succeeded.
                        Me.Ds_AcLyIsol.LyIsol_LayersName.AcceptChanges()
                        Me.Ds_AcLyIsol.LyIsol_GroupeName.AcceptChanges()
                    End If
                End If
            Else
                Me.Ds_AcLyIsol.LyIsol_LayersName.AcceptChanges()
                Me.Ds_AcLyIsol.LyIsol_GroupeName.AcceptChanges()
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "Update_LyIsol", MessageBoxButtons.OK, MessageBoxIcon.Error)
            endStatus.UpdateError = True
        End Try

        endStatus.DatasAdded = Me.m_DatasAdded
        endStatus.DatasDeleted = Me.m_DatasDeleted
        endStatus.DatasModified = Me.m_DatasModified
        '
        RemoveHandler Me.DaLyIsol_GroupeName.Adapter.RowUpdated, AddressOf OnRowUpdated
        RemoveHandler Me.DaLyIsol_LayersName.Adapter.RowUpdated, AddressOf OnRowUpdated
        '
        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))

        Return endStatus
    End Function
    '
    Public Function UpdateDb_LyConvert() As UpdateDataEndStatus
        '
        Dim endStatus As New UpdateDataEndStatus
        ' Saves the two LyConvert tables; models are inserted and updated before conversion rows
        ' and deleted after them.
        Dim ChangesDs As DsAcLyConvert = Nothing
        '
        Me.m_DatasAdded = 0
        Me.m_DatasModified = 0
        Me.m_DatasDeleted = 0
        Me.iCount = 0

        AddHandler Me.DaLyConvert_Model.Adapter.RowUpdated, AddressOf OnRowUpdated
        AddHandler Me.DaLyConvert.Adapter.RowUpdated, AddressOf OnRowUpdated
        '
        Try
            If Me.Ds_AcLyConvert.HasChanges() Then
                ChangesDs = Me.Ds_AcLyConvert.GetChanges()
                If ChangesDs IsNot Nothing Then
                    If ChangesDs.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !.", "Datas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        Dim ChangedRows_Model As DataRow()
                        Dim ChangedRows_LyConvert As DataRow()

                        ChangedRows_Model = ChangesDs.CadNorm_LyConvert_Model.Select("", "", DataViewRowState.Added)
                        ChangedRows_LyConvert = ChangesDs.CadNorm_LyConvert.Select("", "", DataViewRowState.Added)
                        Me.m_DatasAdded = DaLyConvert_Model.Update(ChangedRows_Model)
                        Me.m_DatasAdded += DaLyConvert.Update(ChangedRows_LyConvert)

                        ChangedRows_Model = ChangesDs.CadNorm_LyConvert_Model.Select("", "", DataViewRowState.ModifiedCurrent)
                        ChangedRows_LyConvert = ChangesDs.CadNorm_LyConvert.Select("", "", DataViewRowState.ModifiedCurrent)
                        Me.m_DatasModified = DaLyConvert_Model.Update(ChangedRows_Model)
                        Me.m_DatasModified += DaLyConvert.Update(ChangedRows_LyConvert)

                        ChangedRows_LyConvert = ChangesDs.CadNorm_LyConvert.Select("", "", DataViewRowState.Deleted)
                        ChangedRows_Model = ChangesDs.CadNorm_LyConvert_Model.Select("", "", DataViewRowState.Deleted)
                        Me.m_DatasDeleted = DaLyConvert.Update(ChangedRows_LyConvert)
                        Me.m_DatasDeleted += DaLyConvert_Model.Update(ChangedRows_Model)

                        ' After this, Ds_AcLyConvert has no pending changes, so a following
                        ' UpdateModelNames finds nothing to write.
                        Me.Ds_AcLyConvert.CadNorm_LyConvert.AcceptChanges()
                        Me.Ds_AcLyConvert.CadNorm_LyConvert_Model.AcceptChanges()
                    End If
                End If
            Else
                Me.Ds_AcLyConvert.CadNorm_LyConvert.AcceptChanges()
                Me.Ds_AcLyConvert.CadNorm_LyConvert_Model.AcceptChanges()
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "Update_LyConvert", MessageBoxButtons.OK, MessageBoxIcon.Error)
            endStatus.UpdateError = True
        End Try

        endStatus.DatasAdded = Me.m_DatasAdded
        endStatus.DatasDeleted = Me.m_DatasDeleted
        endStatus.DatasModified = Me.m_DatasModified
        '
        RemoveHandler Me.DaLyConvert_Model.Adapter.RowUpdated, AddressOf OnRowUpdated
        RemoveHandler Me.DaLyConvert.Adapter.RowUpdated, AddressOf OnRowUpdated
        '
        RaiseEvent InitRowsUpdate(Me, New DataServerProgressEventArgs(String.Empty, 0, 0, 0, True))

        Return endStatus
    End Function

    '
    Public Function UpdateXml_CadNorm() As UpdateDataEndStatus
        '
        Dim endStatus As New UpdateDataEndStatus
        '
        Me.m_DatasAdded = 0
        ' XML saves write the whole DataSet, so there are no per-row counts: the counters are
        ' zeroed and reported as 0, and success shows only through UpdateError.
        Me.m_DatasModified = 0
        Me.m_DatasDeleted = 0

        '
        Try
            ' The folder comes from m_PathXmlDataBases, which only the folder constructor and a
            ' successful XML load assign.
            Dim AcCadNormDataXmlFile As String = MelviBex.CsFileFolder.AddDirSep(m_PathXmlDataBases) & "DataCadNorm.cdm"
            '
            m_AcCadNormDataXmlFile = AcCadNormDataXmlFile
            '
            Try
                ' The file must already exist: a missing file is turned into an exception, so the
                ' user sees the error dialog, UpdateError is set and no new file is created.
                If File.Exists(AcCadNormDataXmlFile) Then
                    ' AcceptChanges before WriteXml makes the rows Unchanged, so after a save
                    ' HasChanges is False just as after a load; a WriteXml failure after this
                    ' point leaves them marked Unchanged all the same.
                    Me.Ds_AcCadNorm.AcceptChanges()
                    Me.Ds_AcCadNorm.WriteXml(AcCadNormDataXmlFile)
                Else
                    Throw New Exception
                End If
            Catch ex As Exception
                MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "UpdateXml_CadNorm", MessageBoxButtons.OK, MessageBoxIcon.Error)
                endStatus.UpdateError = True
            End Try

            '
        Catch ex As Exception
            ' The outer handler only sees what is thrown while building the path, since the inner
            ' Try handles the file work.
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "UpdateXml_CadNorm", MessageBoxButtons.OK, MessageBoxIcon.Error)
            endStatus.UpdateError = True
        End Try
        '
        endStatus.DatasAdded = Me.m_DatasAdded
        endStatus.DatasDeleted = Me.m_DatasDeleted
        endStatus.DatasModified = Me.m_DatasModified
        '
        Return endStatus
    End Function
    '
    Public Function UpdateXml_LyIsol() As UpdateDataEndStatus
        '
        Dim endStatus As New UpdateDataEndStatus
        '
        Me.m_DatasAdded = 0
        Me.m_DatasModified = 0
        Me.m_DatasDeleted = 0
        '
        Try
            ' Same scheme as UpdateXml_CadNorm for DataLyIsol.ily and Ds_AcLyIsol.
            Dim AcLyIsolDataXmlFile As String = MelviBex.CsFileFolder.AddDirSep(m_PathXmlDataBases) & "DataLyIsol.ily"
            '
            m_AcLyIsolDataXmlFile = AcLyIsolDataXmlFile
            '
            Try
                If File.Exists(AcLyIsolDataXmlFile) Then
                    Me.Ds_AcLyIsol.AcceptChanges()
                    Me.Ds_AcLyIsol.WriteXml(AcLyIsolDataXmlFile)
                Else
                    Throw New Exception
                End If
            Catch ex As Exception
                MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "UpdateXml_LyIsol", MessageBoxButtons.OK, MessageBoxIcon.Error)
                endStatus.UpdateError = True
            End Try
            '
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "UpdateXml_LyIsol", MessageBoxButtons.OK, MessageBoxIcon.Error)
            endStatus.UpdateError = True
        End Try
        '
        endStatus.DatasAdded = Me.m_DatasAdded
        endStatus.DatasDeleted = Me.m_DatasDeleted
        endStatus.DatasModified = Me.m_DatasModified
        '
        Return endStatus
    End Function
    '
    Public Function UpdateXml_LyConvert() As UpdateDataEndStatus
        '
        Dim endStatus As New UpdateDataEndStatus
        '
        Me.m_DatasAdded = 0
        Me.m_DatasModified = 0
        Me.m_DatasDeleted = 0
        '
        Try
            ' Same scheme for DataLyConvert.cly and Ds_AcLyConvert, including the default model
            ' row added by FillLyConvert when the data came from the database.
            Dim AcLyConvertDataXmlFile As String = MelviBex.CsFileFolder.AddDirSep(m_PathXmlDataBases) & "DataLyConvert.cly"
            '
            m_AcLyConvertDataXmlFile = AcLyConvertDataXmlFile
            '
            Try
                If File.Exists(AcLyConvertDataXmlFile) Then
                    Me.Ds_AcLyConvert.AcceptChanges()
                    Me.Ds_AcLyConvert.WriteXml(AcLyConvertDataXmlFile)
                Else
                    Throw New Exception
                End If
            Catch ex As Exception
                MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "UpdateXml_LyConvert", MessageBoxButtons.OK, MessageBoxIcon.Error)
                endStatus.UpdateError = True
            End Try

            '
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "UpdateXml_LyConvert", MessageBoxButtons.OK, MessageBoxIcon.Error)
            endStatus.UpdateError = True
        End Try
        '
        endStatus.DatasAdded = Me.m_DatasAdded
        endStatus.DatasDeleted = Me.m_DatasDeleted
        endStatus.DatasModified = Me.m_DatasModified
        '
        Return endStatus
    End Function

    '
    Private Sub CtrlCadNormGroupe()
        '
        Try
            ' Gives every loaded group row a Create, Id and Modified value when missing and writes
            ' the changed rows straight back through DaCadNorm_Groupe, so the database keeps the
            ' defaults too.
            If Me.Ds_AcCadNorm.CadNorm_Groupe.Count > 0 Then
                Dim CurrentRow As DsAcCadNorm.CadNorm_GroupeRow = Nothing
                '
                For Each CurrentRow In Me.Ds_AcCadNorm.CadNorm_Groupe
                    ' Per-row Try: a row whose values cannot be set is skipped silently and the
                    ' loop moves on to the next row.
                    Try
                        With CurrentRow
                            ' USER is the fallback for Create and a fresh upper-case GUID string
                            ' the fallback for Id.
                            .Create = MelviBex.CsStringConverter.ConvertDBNullOrEmpty(Of String)(.Create, "USER")
                            .Id = MelviBex.CsStringConverter.ConvertDBNullOrEmpty(Of String)(.Id, System.Guid.NewGuid.ToString().ToUpper)
                            ' If the typed Modified getter throws, as typed DataSet getters do on
                            ' DBNull by default, the inner Catch sets Date.Now instead.
                            Try
                                .Modified = MelviBex.CsStringConverter.ConvertDBNull(Of Date)(.Modified, Date.Now)
                            Catch ex As Exception
                                .Modified = Date.Now
                            End Try
                        End With
                    Catch ex As Exception
                    End Try
                Next
                '
                Dim RowsAliasModifiedDataTable As DsAcCadNorm.CadNorm_GroupeDataTable = Me.Ds_AcCadNorm.CadNorm_Groupe.GetChanges()

                ' GetChanges returns only rows touched in the loop; they are saved and the table
                ' accepted, and when any of them has an error nothing is saved or accepted.
                If Not RowsAliasModifiedDataTable.HasErrors Then
                    Me.DaCadNorm_Groupe.Update(RowsAliasModifiedDataTable)
                    Me.Ds_AcCadNorm.CadNorm_Groupe.AcceptChanges()
                End If
                '
            End If
            '
        Catch ex As Exception
            MessageBox.Show("Erreur lors du contrôle des données de CadNorm !." & vbCrLf & ex.Message, "CtrlCadNormGroupe", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        '
    End Sub
    '
    Public Sub CtrlCadNormAlias()
        '
        Try
            ' Same idea for aliases: each null layer property gets a fixed fallback (ColorIndex 7,
            ' Freeze False, LayerOn True, Lock False, LineType Continuous, LineWeight -3, Create
            ' USER), then changed rows are saved through DaCadNorm_Alias.
            If Me.Ds_AcCadNorm.CadNorm_Alias.Count > 0 Then
                Dim CurrentRow As DsAcCadNorm.CadNorm_AliasRow = Nothing
                '
                For Each CurrentRow In Me.Ds_AcCadNorm.CadNorm_Alias
                    Try
                        With CurrentRow
                            .ColorIndex = MelviBex.CsStringConverter.ConvertDBNull(Of Short)(.ColorIndex, 7)
                            .Freeze = MelviBex.CsStringConverter.ConvertDBNull(Of Boolean)(.Freeze, False)
                            .LayerOn = MelviBex.CsStringConverter.ConvertDBNull(Of Boolean)(.LayerOn, True)
                            .Lock = MelviBex.CsStringConverter.ConvertDBNull(Of Boolean)(.Lock, False)
                            .LineType = MelviBex.CsStringConverter.ConvertDBNull(Of String)(.LineType, "Continuous")
                            .LineWeight = MelviBex.CsStringConverter.ConvertDBNull(Of Short)(.LineWeight, -3)
                            .Id = MelviBex.CsStringConverter.ConvertDBNullOrEmpty(Of String)(.Id, System.Guid.NewGuid.ToString().ToUpper)
                            Try
                                .Modified = MelviBex.CsStringConverter.ConvertDBNull(Of Date)(.Modified, Date.Now)
                            Catch ex As Exception
                                .Modified = Date.Now
                            End Try
                            .Create = MelviBex.CsStringConverter.ConvertDBNullOrEmpty(Of String)(.Create, "USER")
                        End With
                    Catch ex As Exception
                    End Try
                Next
                '
                Dim RowsAliasModifiedDataTable As DsAcCadNorm.CadNorm_AliasDataTable = Me.Ds_AcCadNorm.CadNorm_Alias.GetChanges()

                ' Saving and accepting only when no changed row has errors keeps the database and
                ' the DataSet in step.
                If Not RowsAliasModifiedDataTable.HasErrors Then
                    Me.DaCadNorm_Alias.Update(RowsAliasModifiedDataTable)
                    Me.Ds_AcCadNorm.CadNorm_Alias.AcceptChanges()
                End If
                '
            End If
            '
        Catch ex As Exception
            MessageBox.Show("Erreur lors du contrôle des données de CadNorm !." & vbCrLf & ex.Message, "CtrlCadNormAlias", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        '
    End Sub
    '
    Public Function ExistCadNormAlias(ByVal AliasName As String) As Boolean
        '
        Try
            ' Uses Compute rather than a key lookup: the sum of ColorIndex over rows whose
            ' AliasName equals the argument is DBNull when no row matches and a number otherwise.
            ' Quotes are doubled for the filter, so A'B becomes AliasName ='A''B'; an empty table
            ' or a failure returns False.
            If Me.Ds_AcCadNorm.CadNorm_Alias.Rows.Count > 0 Then
                Dim ExistingId As Object = Me.Ds_AcCadNorm.CadNorm_Alias.Compute("Sum([ColorIndex])", "AliasName ='" & Replace(AliasName, "'", "''") & "'")
                If ExistingId IsNot Nothing Then
                    If Not ExistingId Is DBNull.Value Then
                        ExistCadNormAlias = True
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'obtension de l'Alias !.", "Error ExistCadNormAlias", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        '
    End Function
    '
    Public Function NewCadNormGroupe(ByVal GroupeName As String) As DsAcCadNorm.CadNorm_GroupeRow
        '
        Dim NewCadNormGroupeRow As DsAcCadNorm.CadNorm_GroupeRow = Nothing
        Dim TestNewGroupe As Boolean

        ' Creates the group only when no row has that primary key, an empty table also qualifying,
        ' sets GroupeName alone and saves the single row at once. Returns Nothing when the group
        ' existed; if the save throws, the row stays in the table as an added row and is still
        ' returned.
        Try
            '
            If Me.Ds_AcCadNorm.CadNorm_Groupe.Rows.Count = 0 Then TestNewGroupe = True
            If Not Me.Ds_AcCadNorm.CadNorm_Groupe.Rows.Contains(GroupeName) Then TestNewGroupe = True

            If TestNewGroupe Then
                '
                NewCadNormGroupeRow = Me.Ds_AcCadNorm.CadNorm_Groupe.NewRow()
                NewCadNormGroupeRow.GroupeName = GroupeName
                Me.Ds_AcCadNorm.CadNorm_Groupe.Rows.Add(NewCadNormGroupeRow)
                Me.DaCadNorm_Groupe.Update(NewCadNormGroupeRow)
                '
            End If

        Catch ex As Exception
            MessageBox.Show("Erreur lors d'un nouveau Groupe de CadNorm !." & vbCrLf & ex.Message, "NewCadNormGroupe", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        '
        Return NewCadNormGroupeRow
    End Function
    '
    Public Function NewCadNormAlias(ByVal AliasName As String) As DsAcCadNorm.CadNorm_AliasRow
        '
        Dim NewCadNormAliasRow As DsAcCadNorm.CadNorm_AliasRow = Nothing
        Dim TestNewAlias As Boolean

        ' Same as NewCadNormGroupe for aliases, using Rows.Contains on the primary key rather than
        ' ExistCadNormAlias; all other columns keep their table defaults.
        Try
            '
            If Me.Ds_AcCadNorm.CadNorm_Alias.Rows.Count = 0 Then TestNewAlias = True
            If Not Me.Ds_AcCadNorm.CadNorm_Alias.Rows.Contains(AliasName) Then TestNewAlias = True

            If TestNewAlias Then
                '
                NewCadNormAliasRow = Me.Ds_AcCadNorm.CadNorm_Alias.NewRow()
                NewCadNormAliasRow.AliasName = AliasName
                Me.Ds_AcCadNorm.CadNorm_Alias.Rows.Add(NewCadNormAliasRow)
                Me.DaCadNorm_Alias.Update(NewCadNormAliasRow)
                '
            End If

        Catch ex As Exception
            MessageBox.Show("Erreur lors d'un nouveau Calque de CadNorm !." & vbCrLf & ex.Message, "NewLayersName", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        '
        Return NewCadNormAliasRow
    End Function
    '
    Public Function ExistModelName(ByVal ModelName As String) As Boolean
        Try
            ' Returns False for an empty table and whenever Rows.Contains throws, for example when
            ' the table has no primary key; otherwise the key lookup result.
            If Me.Ds_AcLyConvert.CadNorm_LyConvert_Model IsNot Nothing Then
                If Me.Ds_AcLyConvert.CadNorm_LyConvert_Model.Rows.Count > 0 Then
                    ExistModelName = Me.Ds_AcLyConvert.CadNorm_LyConvert_Model.Rows.Contains(ModelName)
                End If
            End If
        Catch ex As Exception

        End Try
    End Function
    '
    Public Function CreateModelName(ByVal ModelName As String) As Boolean
        Try
            If Me.Ds_AcLyConvert.CadNorm_LyConvert_Model IsNot Nothing Then
                ' Adds the row with a fixed description and saves it immediately; any failure is
                ' swallowed and the result is never assigned, so it returns False, which
                ' FillLyConvert does not read.
                Dim row As DsAcLyConvert.CadNorm_LyConvert_ModelRow = Me.Ds_AcLyConvert.CadNorm_LyConvert_Model.NewRow
                row.ModelName = ModelName
                row.Description = "Sans modèle prédéfini"
                Me.Ds_AcLyConvert.CadNorm_LyConvert_Model.Rows.Add(row)
                Me.DaLyConvert_Model.Update(row)
            End If
        Catch ex As Exception

        End Try
    End Function
    '
    Public Function UpdateModelNames() As Boolean
        Try
            ' Pushes the whole LyConvert change set in one pass per adapter: each typed adapter's
            ' Update on the DataSet writes inserts, updates and deletes of its own table, the
            ' model table first. Both adapters are rebound to m_CnDatas here, so no earlier fill
            ' is needed.
            If Me.Ds_AcLyConvert.HasChanges() Then
                Dim ChangesDs As DsAcLyConvert = Me.Ds_AcLyConvert.GetChanges()
                If ChangesDs.HasErrors Then
                    MessageBox.Show("Erreur lors de l'enregistrement des données !.", "UpdateDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    Me.DaLyConvert_Model.Connection = Me.m_CnDatas
                    Me.DaLyConvert.Connection = Me.m_CnDatas
                    Me.DaLyConvert_Model.Update(ChangesDs)
                    Me.DaLyConvert.Update(ChangesDs)
                    Me.Ds_AcLyConvert.AcceptChanges()
                End If
            End If
            ' True whenever nothing threw, which includes the no-change case and the HasErrors
            ' branch that saved nothing.
            UpdateModelNames = True
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "UpdateModelNames", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
    '
    Public Function ControlConstraints(ByVal DataSet As DataSet) As Boolean
        '
        Me.m_StatusMessage = "Contrôle les contraintes..."
        ' Repairs a DataSet whose constraints failed: for each table with errors it gathers the
        ' RowError texts, deletes the offending rows, pushes those deletions through the table's
        ' adapter, writes the texts to a log and finally switches constraints back on.
        RaiseEvent Progress(Me, New DataServerProgressEventArgs("Contrôle les contraintes...", 0, DataSet.Tables.Count - 1, 0, False))
        '
        For Each CurrentDataTable As DataTable In DataSet.Tables
            If CurrentDataTable.HasErrors Then
                '
                Dim Msg As New StringBuilder()
                ' Example log for a table with two bad rows: a header naming the table, then one
                ' line per RowError.
                Msg.AppendFormat(CultureInfo.CurrentCulture, "Constraint Exception en remplissant la table {0}", CurrentDataTable.TableName)
                ' message any errors in the row
                Dim Errors As DataRow() = CurrentDataTable.GetErrors()
                ' Rows loaded by Fill are Unchanged, so Delete marks them Deleted and
                ' UpdateErrorsDataTable then issues database deletes for them; the bad rows
                ' disappear from the database as well as from memory.
                For Each Row As DataRow In Errors
                    Msg.AppendLine()
                    Msg.Append(Row.RowError)
                    Row.Delete()
                Next
                'Met à jour les lignes n'ayant pas Status Unchanged...
                UpdateErrorsDataTable(CurrentDataTable, Errors)
                '
                Dim ErrorsDirectory As String = MelviBex.CsFileFolder.AddDirSep(Me.m_DataPath) & "DatasErrors"
                '
                If Not System.IO.Directory.Exists(ErrorsDirectory) Then System.IO.Directory.CreateDirectory(ErrorsDirectory)
                '
                Using LOG As StreamWriter = New StreamWriter(MelviBex.CsFileFolder.AddDirSep(ErrorsDirectory) & CurrentDataTable.TableName & "_Error.log")
                    ' One log per failing table, named TableName_Error.log in a DatasErrors folder
                    ' under m_DataPath; a StreamWriter opened on a path overwrites, so each table
                    ' keeps only its latest failure.
                    LOG.Write(Msg.ToString())
                End Using
                '
            End If
        Next

        '
        Try
            ' If the deletions did not clear every violation, switching constraints on throws
            ' again, the user is told and the function returns False.
            DataSet.EnforceConstraints = True
            ControlConstraints = True
        Catch ex As ConstraintException
            MessageBox.Show("Réparation des contraintes sans succès !." & vbCrLf & ex.Message, "Contrôle des contraintes", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        '
        RaiseEvent Progress(Me, New DataServerProgressEventArgs(String.Empty, 0, DataSet.Tables.Count - 1, 0, False))
        Return ControlConstraints
    End Function
    '
    Private Sub UpdateErrorsDataTable(ByVal dataTable As DataTable, ByVal ErrorRows As DataRow())
        '
        Select Case dataTable.TableName
            ' Maps a table name to its adapter; under Option Compare Text the Case labels match
            ' regardless of letter case, so Prp_EUTpeManchon and Prp_EuTpeManchon spellings both
            ' reach the right adapter, and a table not listed is left unsaved.
            Case "CadNorm_Categorie"
                Me.DaCadNorm_Categorie.Update(ErrorRows)
            Case "CadNorm_Alias"
                Me.DaCadNorm_Alias.Update(ErrorRows)
            Case "CadNorm_Groupe_Alias"
                Me.DaCadNorm_Groupe_Alias.Update(ErrorRows)
            Case "CadNorm_Groupe"
                Me.DaCadNorm_Groupe.Update(ErrorRows)
            Case "CadNorm_LyConvert_Model"
                Me.DaLyConvert_Model.Update(ErrorRows)
            Case "CadNorm_LyConvert"
                Me.DaLyConvert.Update(ErrorRows)
            Case "LyIsol_GroupeName"
                Me.DaLyIsol_GroupeName.Update(ErrorRows)
            Case "LyIsol_LayersName"
                Me.DaLyIsol_LayersName.Update(ErrorRows)
            Case "mCsl_Cotes"
                Me.DamCsl_Cotes.Update(ErrorRows)
            Case "mRad_Cotes"
                Me.DamRad_Cotes.Update(ErrorRows)
            Case "Prp_ObjectsTypes"
                Me.DaPrp_ObjectsTypes.Update(ErrorRows)
            Case "Prp_ObjectType"
                Me.DaPrp_ObjectType.Update(ErrorRows)
            Case "Prp_Calibrage"
                Me.DaPrp_Calibrage.Update(ErrorRows)
            Case "Prp_Elevation"
                Me.DaPrp_Elevation.Update(ErrorRows)
            Case "Prp_EuTpe"
                Me.DaPrp_EuTpe.Update(ErrorRows)
            Case "Prp_EUTpeManchon"
                Me.DaPrp_EUTpeManchon.Update(ErrorRows)
            Case "Prp_EuTpeUnion"
                Me.DaPrp_EuTpeUnion.Update(ErrorRows)
            Case "Prp_EuTpeSilent"
                Me.DaPrp_EuTpeSilent.Update(ErrorRows)
            Case "Prp_EuTpeSilentUnion"
                Me.DaPrp_EuTpeSilentUnion.Update(ErrorRows)
            Case "Prp_EUTpeSilentManchon"
                Me.DaPrp_EuTpeSilentManchon.Update(ErrorRows)
        End Select
        '
    End Sub
    '
    Private m_DataPath As String

End Class
