' Reads one table from a source OLE DB database into memory and holds typed table adapters aimed
' at a target database. Option Compare Text makes this class's plain = string comparisons
' case-insensitive. The two connections come in through properties, and assigning the target one
' rebinds every target adapter to it through InitDataCibleAdapter, so it must be set before those
' adapters are used. InitDataReader first asks TableExist whether the source table is present,
' then fills m_DataTableSource, and reports the outcome as an ImportDataResult value instead of
' throwing.
Option Compare Text
Imports System.Data.OleDb
Partial Public Class CsImportData

    Private m_DsSource As New DataSet
    Private m_DbSourceName As String
    Private m_DbCibleName As String
    Private m_DbSourceVersion As String
    Private m_DbCibleVersion As String

    Private m_DbCibleDataOleDbConnection As CsDatasOleDbConnection
    Private m_DbSourceDataOleDbConnection As CsDatasOleDbConnection

    ''' <summary>
    ''' Each Da adapter below is created with the object and paired with a Tbl field of its matching
    ''' typed table; adapters get their connection only in InitDataCibleAdapter, so a new pair added
    ''' here also needs a line there.
    ''' </summary>
    Private DaComClient As New DsDatasTableAdapters.sCom_ClientTableAdapter()
    Private TblComClient As DsDatas.sCom_ClientDataTable
    Private DaComObjet As New DsDatasTableAdapters.sCom_ObjetTableAdapter()
    Private TblComObjet As DsDatas.sCom_ObjetDataTable
    Private DaComContact As New DsDatasTableAdapters.sCom_ContactTableAdapter()
    Private TblComContact As DsDatas.sCom_ContactDataTable
    Private DaMatEntete As New DsDatasTableAdapters.sMat_EnteteTableAdapter()
    Private TblMatEntete As DsDatas.sMat_EnteteDataTable
    Private DaMatReference As New DsDatasTableAdapters.sMat_ReferenceTableAdapter()
    Private TblMatReference As DsDatas.sMat_ReferenceDataTable
    Private DaMatMateriel As New DsDatasTableAdapters.sMat_MaterielTableAdapter()
    Private TblMatMateriel As DsDatas.sMat_MaterielDataTable
    Private DaMatPrefabrication As New DsDatasTableAdapters.sMat_PrefabricationTableAdapter()
    Private TblMatPrefabrication As DsDatas.sMat_PrefabricationDataTable
    Private DaMatDebitage As New DsDatasTableAdapters.sMat_DebitageTableAdapter()
    Private TblMatDebitage As DsDatas.sMat_DebitageDataTable
    Private DaInsMateriel As New DsPinsertTableAdapters.pIns_MaterielTableAdapter()
    Private TblInsMateriel As DsPinsert.pIns_MaterielDataTable
    Private DaInsOptMateriel As New DsPinsertTableAdapters.pIns_Opt_MaterielTableAdapter()
    Private TblInsOptMateriel As DsPinsert.pIns_Opt_MaterielDataTable
    Private DaInsType As New DsPinsertTableAdapters.pIns_TypeTableAdapter()
    Private TblInsType As DsPinsert.pIns_TypeDataTable
    Private DaInsOptType As New DsPinsertTableAdapters.pIns_Opt_TypeTableAdapter()
    Private TblInsOptType As DsPinsert.pIns_Opt_TypeDataTable
    Private DaInsTypeSymbole As New DsPinsertTableAdapters.pIns_TypeSymboleTableAdapter()
    Private TblInsTypeSymbole As DsPinsert.pIns_TypeSymboleDataTable
    Private DaInsOptTypeSymbole As New DsPinsertTableAdapters.pIns_Opt_TypeSymboleTableAdapter()
    Private TblInsOptTypeSymbole As DsPinsert.pIns_Opt_TypeSymboleDataTable
    Private DaInsArticle As New DsPinsertTableAdapters.pIns_Reference_ArticleTableAdapter()
    Private TblInsArticle As DsPinsert.pIns_Reference_ArticleDataTable
    Private DaInsOptInsert As New DsPinsertTableAdapters.pIns_Opt_ListInsertTableAdapter()
    Private TblInsOptInsert As DsPinsert.pIns_Opt_ListInsertDataTable

    Private DamCsl_Cotes As New DsAcDatasTableAdapters.mCsl_CotesTableAdapter()
    Private TblmCsl_Cotes As DsAcDatas.mCsl_CotesDataTable
    Private DamRad_Cotes As New DsAcDatasTableAdapters.mRad_CotesTableAdapter()
    Private TblmRad_Cotes As DsAcDatas.mRad_CotesDataTable
    Private DaLayersGrpIsol As New DsAcLyIsolTableAdapters.LyIsol_GroupeNameTableAdapter()
    Private TblLayersGrpIsol As DsAcLyIsol.LyIsol_GroupeNameDataTable
    Private DaLayersNameIsol As New DsAcLyIsolTableAdapters.LyIsol_LayersNameTableAdapter()
    Private TblLayersNameIsol As DsAcLyIsol.LyIsol_LayersNameDataTable
    Private DaPrpObjectsTypes As New DsAcDatasTableAdapters.Prp_ObjectsTypesTableAdapter()
    Private TblPrpObjectsTypes As DsAcDatas.Prp_ObjectsTypesDataTable
    Private DaPrpObjectType As New DsAcDatasTableAdapters.Prp_ObjectTypeTableAdapter()
    Private TblPrpObjectType As DsAcDatas.Prp_ObjectTypeDataTable

    Private DaPrpCalibrage As New DsAcDatasTableAdapters.Prp_CalibrageTableAdapter()
    Private TblPrpCalibrage As DsAcDatas.Prp_CalibrageDataTable

    Private DaPrp_EuTpe As New DsAcDatasTableAdapters.Prp_EuTpeTableAdapter()
    Private TblPrp_EuTpe As DsAcDatas.Prp_EuTpeDataTable
    Private DaPrp_EuTpeManchon As New DsAcDatasTableAdapters.Prp_EUTpeManchonTableAdapter()
    Private TblPrp_EuTpeManchon As DsAcDatas.Prp_EUTpeManchonDataTable
    Private DaPrp_EuTpeUnion As New DsAcDatasTableAdapters.Prp_EuTpeUnionTableAdapter()
    Private TblPrp_EuTpeUnion As DsAcDatas.Prp_EuTpeUnionDataTable

    Private DaPrp_EuTpeSilent As New DsAcDatasTableAdapters.Prp_EuTpeSilentTableAdapter()
    Private TblPrp_EuTpeSilent As DsAcDatas.Prp_EuTpeSilentDataTable
    Private DaPrp_EuTpeSilentManchon As New DsAcDatasTableAdapters.Prp_EUTpeSilentManchonTableAdapter()
    Private TblPrp_EuTpeSilentManchon As DsAcDatas.Prp_EUTpeSilentManchonDataTable
    Private DaPrp_EuTpeSilentUnion As New DsAcDatasTableAdapters.Prp_EuTpeSilentUnionTableAdapter()
    Private TblPrp_EuTpeSilentUnion As DsAcDatas.Prp_EuTpeSilentUnionDataTable
    Private DaLyConvert_Model As New DsAcLyConvertTableAdapters.CadNorm_LyConvert_ModelTableAdapter()
    Private TblLyConvert_Model As DsAcLyConvert.CadNorm_LyConvert_ModelDataTable
    Private DaLyConvert As New DsAcLyConvertTableAdapters.CadNorm_LyConvertTableAdapter()
    Private TblLyConvert As DsAcLyConvert.CadNorm_LyConvertDataTable
    Private DaCadNorm_Groupe As New DsAcCadNormTableAdapters.CadNorm_GroupeTableAdapter()
    Private TblCadNorm_Groupe As DsAcCadNorm.CadNorm_GroupeDataTable
    Private DaCadNorm_Alias As New DsAcCadNormTableAdapters.CadNorm_AliasTableAdapter()
    Private TblCadNorm_Alias As DsAcCadNorm.CadNorm_AliasDataTable
    Private DaCadNorm_Groupe_Alias As New DsAcCadNormTableAdapters.CadNorm_Groupe_AliasTableAdapter()
    Private TblCadNorm_Groupe_Alias As DsAcCadNorm.CadNorm_Groupe_AliasDataTable
    Private DaCadNorm_Categorie As New DsAcCadNormTableAdapters.CadNorm_CategorieTableAdapter()
    Private TblCadNorm_Categorie As DsAcCadNorm.CadNorm_CategorieDataTable
    Private iError As Boolean = False
    Private iAdd As Integer = 0
    Private iCount As Integer = 0
    ''' <summary>
    ''' Replaced by a new empty table on every InitDataReader call and then filled with the rows the
    ''' select returns, so rows from an earlier read are not kept.
    ''' </summary>
    Private m_DataTableSource As DataTable
    Private m_sRowsCount As Integer
    Private m_ImportDataResult As ImportDataResult
    Private m_StopImport As Boolean
    Private m_ImportAlls As Boolean
    Public Event DataError As DataErrorEventHandler
    Public Event DataRowError As DataRowErrorEventHandler
    Public Event StartImport As StartImportEventHandler
    Public Event EndImport As EndImportEventHandler
    Public Event DataRowAdd As DataRowAddEventHandler
    Public Property DbSourceName() As String
        Get
            DbSourceName = m_DbSourceName
        End Get
        Set(ByVal Value As String)
            m_DbSourceName = Value
        End Set
    End Property
    Public Property DbCibleName() As String
        Get
            DbCibleName = m_DbCibleName
        End Get
        Set(ByVal Value As String)
            m_DbCibleName = Value
        End Set
    End Property
    Public Property DbSourceDataOleDbConnection() As CsDatasOleDbConnection
        Get
            DbSourceDataOleDbConnection = m_DbSourceDataOleDbConnection
        End Get
        Set(ByVal Value As CsDatasOleDbConnection)
            m_DbSourceDataOleDbConnection = Value
        End Set
    End Property
    Public Property DbCibleDataOleDbConnection() As CsDatasOleDbConnection
        Get
            DbCibleDataOleDbConnection = m_DbCibleDataOleDbConnection
        End Get
        Set(ByVal Value As CsDatasOleDbConnection)
            m_DbCibleDataOleDbConnection = Value
            ' Rebinding runs on every assignment, so switching the target database needs only this
            ' setter; assigning Nothing makes InitDataCibleAdapter read .Connection from a null
            ' holder and throw.
            InitDataCibleAdapter()
        End Set
    End Property
    Public Property DbSourceVersion() As String
        Get
            DbSourceVersion = m_DbSourceVersion
        End Get
        Set(ByVal Value As String)
            m_DbSourceVersion = Value
        End Set
    End Property
    Public Property DbCibleVersion() As String
        Get
            DbCibleVersion = m_DbCibleVersion
        End Get
        Set(ByVal Value As String)
            m_DbCibleVersion = Value
        End Set
    End Property
    Public Property ImpDataResult() As ImportDataResult
        Get
            ImpDataResult = m_ImportDataResult
        End Get
        Set(ByVal Value As ImportDataResult)
            m_ImportDataResult = Value
        End Set
    End Property

    Public Property StopImport() As Boolean
        Get
            StopImport = m_StopImport
        End Get
        Set(ByVal Value As Boolean)
            m_StopImport = Value
            ' DoEvents lets the window process pending messages right after the flag changes,
            ' which keeps the form responsive but also means other queued handlers may run before
            ' this setter returns.
            Application.DoEvents()
        End Set
    End Property
    Public Property ImportAlls() As Boolean
        Get
            ImportAlls = m_ImportAlls
        End Get
        Set(ByVal Value As Boolean)
            m_ImportAlls = Value
        End Set
    End Property
    ''' <summary>
    ''' Points all 35 target adapters at the single OleDbConnection held by
    ''' m_DbCibleDataOleDbConnection, so they share its open or closed state. Requires that field to
    ''' be set first.
    ''' </summary>
    Public Sub InitDataCibleAdapter()
        DaComClient.Connection = m_DbCibleDataOleDbConnection.Connection
        DaComObjet.Connection = m_DbCibleDataOleDbConnection.Connection
        DaComContact.Connection = m_DbCibleDataOleDbConnection.Connection
        DaMatEntete.Connection = m_DbCibleDataOleDbConnection.Connection
        DaMatReference.Connection = m_DbCibleDataOleDbConnection.Connection
        DaMatMateriel.Connection = m_DbCibleDataOleDbConnection.Connection
        DaMatPrefabrication.Connection = m_DbCibleDataOleDbConnection.Connection
        DaMatDebitage.Connection = m_DbCibleDataOleDbConnection.Connection
        DaInsMateriel.Connection = m_DbCibleDataOleDbConnection.Connection
        DaInsOptMateriel.Connection = m_DbCibleDataOleDbConnection.Connection
        DaInsType.Connection = m_DbCibleDataOleDbConnection.Connection
        DaInsOptType.Connection = m_DbCibleDataOleDbConnection.Connection
        DaInsTypeSymbole.Connection = m_DbCibleDataOleDbConnection.Connection
        DaInsOptTypeSymbole.Connection = m_DbCibleDataOleDbConnection.Connection
        DaInsArticle.Connection = m_DbCibleDataOleDbConnection.Connection
        DaInsOptInsert.Connection = m_DbCibleDataOleDbConnection.Connection
        DamCsl_Cotes.Connection = m_DbCibleDataOleDbConnection.Connection
        DamRad_Cotes.Connection = m_DbCibleDataOleDbConnection.Connection
        DaLayersGrpIsol.Connection = m_DbCibleDataOleDbConnection.Connection
        DaLayersNameIsol.Connection = m_DbCibleDataOleDbConnection.Connection
        DaPrpObjectsTypes.Connection = m_DbCibleDataOleDbConnection.Connection
        DaPrpObjectType.Connection = m_DbCibleDataOleDbConnection.Connection
        DaPrpCalibrage.Connection = m_DbCibleDataOleDbConnection.Connection
        DaPrp_EuTpe.Connection = m_DbCibleDataOleDbConnection.Connection
        DaPrp_EuTpeManchon.Connection = m_DbCibleDataOleDbConnection.Connection
        DaPrp_EuTpeUnion.Connection = m_DbCibleDataOleDbConnection.Connection
        DaPrp_EuTpeSilent.Connection = m_DbCibleDataOleDbConnection.Connection
        DaPrp_EuTpeSilentManchon.Connection = m_DbCibleDataOleDbConnection.Connection
        DaPrp_EuTpeSilentUnion.Connection = m_DbCibleDataOleDbConnection.Connection
        DaLyConvert_Model.Connection = m_DbCibleDataOleDbConnection.Connection
        DaLyConvert.Connection = m_DbCibleDataOleDbConnection.Connection
        DaCadNorm_Groupe.Connection = m_DbCibleDataOleDbConnection.Connection
        DaCadNorm_Alias.Connection = m_DbCibleDataOleDbConnection.Connection
        DaCadNorm_Groupe_Alias.Connection = m_DbCibleDataOleDbConnection.Connection
        DaCadNorm_Categorie.Connection = m_DbCibleDataOleDbConnection.Connection
    End Sub


    ''' <summary>
    ''' Fills m_DataTableSource from the source connection with SelectCommand and returns a status.
    ''' For example, a present table with 12 rows and both connections set gives Success; a missing
    ''' table gives None; no source connection gives NotDbSource; a query failure gives
    ''' ErrorDbSource.
    ''' </summary>
    Private Function InitDataReader(ByVal SelectCommand As String, ByVal TableName As String) As ImportDataResult
        Dim oSCBResult As ImportDataResult = ImportDataResult.Success
        Try
            Dim nCount As Integer

            ' A missing target is only recorded and the source is still read; a later assignment
            ' can overwrite it, e.g. a missing source connection turns it into NotDbSource, while
            ' an empty fill keeps NotDbCible because the closing check only acts on Success.
            If m_DbCibleDataOleDbConnection Is Nothing Then
                oSCBResult = ImportDataResult.NotDbCible
            End If

            m_DataTableSource = New DataTable()

            If m_DbSourceDataOleDbConnection Is Nothing = False Then
                ' Creating the adapter runs no query; the select executes only in Fill, after the
                ' existence check.
                Dim DaSource As New OleDbDataAdapter(SelectCommand, m_DbSourceDataOleDbConnection.Connection)

                ' Checking first turns a missing table into None rather than an exception that
                ' would be reported as ErrorDbSource. Passing True asks TableExist to close the
                ' connection if its check throws.
                If TableExist(TableName, m_DbSourceDataOleDbConnection.Connection(), True) = True Then

                    ' Fill opens the source connection when it is closed and closes it again
                    ' afterwards, and returns the number of rows added, e.g. 12 rows read gives
                    ' nCount = 12 and leaves Success in place.
                    nCount = DaSource.Fill(m_DataTableSource)
                Else
                    oSCBResult = ImportDataResult.None
                End If
            Else
                oSCBResult = ImportDataResult.NotDbSource
            End If
            ' When no other status was set, zero rows added, including an empty source table,
            ' gives NotDataSource.
            If nCount = 0 AndAlso oSCBResult = ImportDataResult.Success Then oSCBResult = ImportDataResult.NotDataSource

        Catch ex As Exception
            ' Any exception from the check or the fill, such as a malformed select command,
            ' becomes ErrorDbSource; the exception itself is not passed to the caller.
            oSCBResult = ImportDataResult.ErrorDbSource
        End Try
        Return oSCBResult
    End Function
    ''' <summary>
    ''' Reports whether a base table named TblName exists on the given connection by scanning the
    ''' OLE DB schema table list; CloseConnection only matters on the exception path.
    ''' </summary>
    Private Function TableExist(ByVal TblName As String, ByVal Connection As OleDbConnection, ByVal CloseConnection As Boolean) As Boolean
        Dim iSello(3) As String
        iSello(2) = TblName

        Try
            ' The connection is opened only when it arrives closed, and in that case it is closed
            ' again after the scan, so on success the caller gets back the state it passed in.
            If Connection.State = ConnectionState.Closed Then
                Dim odr As DataRow

                Connection.Open()
                ' The four restriction slots are catalog, schema, table name and table type;
                ' filtering on type TABLE leaves out views and system tables, and the loop still
                ' rechecks TABLE_TYPE.
                Dim Dt As DataTable = Connection.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
                For Each odr In Dt.Rows
                    ' This = comparison is case-insensitive because of Option Compare Text.
                    If odr.Item("TABLE_TYPE").ToString = "TABLE" Then
                        ' Equals on the boxed name is an exact, case-sensitive match that Option
                        ' Compare Text does not affect, so "clients" does not match a table stored
                        ' as "Clients".
                        If odr("TABLE_NAME").Equals(TblName) Then
                            ' Until this assignment runs, the function's implicit return value is
                            ' False, so no match, an empty schema table and an exception all
                            ' return False.
                            TableExist = True
                            Exit For
                        End If
                    End If
                Next odr
                Connection.Close()
            Else
                ' An already open connection is scanned as it is and left open, whatever
                ' CloseConnection says.
                Dim odr As DataRow
                Dim Dt As DataTable = Connection.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
                For Each odr In Dt.Rows
                    If odr.Item("TABLE_TYPE").ToString = "TABLE" Then
                        If odr("TABLE_NAME").Equals(TblName) Then
                            TableExist = True
                            Exit For
                        End If
                    End If
                Next odr
            End If

        Catch ex As Exception
            ' On failure the connection is closed only when the caller asked for it, so with
            ' CloseConnection False a connection this method opened can stay open; either way the
            ' result is False.
            If Not Connection Is Nothing Then
                If CloseConnection Then
                    If Connection.State = ConnectionState.Open Then
                        Connection.Close()
                    End If
                End If
            End If
        End Try
    End Function
End Class
