' Empties whole tables of an OLE DB database and writes pending edits of in-memory typed tables
' back through their generated table adapters. Each Clear function raises StartClear and runs one
' DELETE with no WHERE clause over the connection held by OleDbSourceConnection. It then reports
' the deleted row count through EndClear, or the caught exception through DataError, and closes
' that connection in its Finally. Each Update function takes the pending rows of its private typed
' table with GetChanges, hands them to the paired adapter, and returns False (optionally showing a
' message box) on failure. All Clear functions open and close the one shared connection, so
' OleDbSourceConnection has to be set first and one clear must finish before the next begins.
Imports System.Data.OleDb 


''' <summary>
''' Every instance builds all of its adapters and empty typed tables when it is created and keeps
''' them for its lifetime; the Clear and Update functions reuse these same objects on every call
''' instead of creating new ones.
''' </summary>
Public Class CsClearDatas


#Region "Declarations"

#Region "Clear"
    ''' <summary>
    ''' Each Da field is paired with the Tbl field under it. The Clear function for a table hangs
    ''' its DELETE command on the Da field's adapter, while the Update function reads pending rows
    ''' from the Tbl field and passes them to that same adapter. This first group holds the five
    ''' sCom_ pairs from DsDatas.
    ''' </summary>
    Private DaComClient As New DsDatasTableAdapters.sCom_ClientTableAdapter
    ''' <summary>
    ''' Starts empty; UpdatesComClient only sends the rows of this table that are added, modified or
    ''' deleted at the moment it runs.
    ''' </summary>
    Private TblComClient As New DsDatas.sCom_ClientDataTable

    Private DaComObjet As New DsDatasTableAdapters.sCom_ObjetTableAdapter
    Private TblComObjet As New DsDatas.sCom_ObjetDataTable

    Private DaComContact As New DsDatasTableAdapters.sCom_ContactTableAdapter
    Private TblComContact As New DsDatas.sCom_ContactDataTable

    Private DaComEtiquette As New DsDatasTableAdapters.sCom_EtiquetteTableAdapter
    Private TblComEtiquette As New DsDatas.sCom_EtiquetteDataTable

    Private DaComEtiquette_Catégorie As New DsDatasTableAdapters.sCom_Etiquette_CatégorieTableAdapter
    Private TblComEtiquette_Catégorie As New DsDatas.sCom_Etiquette_CatégorieDataTable


    ''' <summary>
    ''' The five sMat_ pairs, also from DsDatas, each served by one ClearsMat_ and one UpdatesMat_
    ''' function below.
    ''' </summary>
    Private DaMatEntete As New DsDatasTableAdapters.sMat_EnteteTableAdapter
    Private TblMatEntete As New DsDatas.sMat_EnteteDataTable

    Private DaMatMateriel As New DsDatasTableAdapters.sMat_MaterielTableAdapter
    Private TblMatMateriel As New DsDatas.sMat_MaterielDataTable

    Private DaMatPrefabrication As New DsDatasTableAdapters.sMat_PrefabricationTableAdapter
    Private TblMatPrefabrication As New DsDatas.sMat_PrefabricationDataTable

    Private DaMatDebitage As New DsDatasTableAdapters.sMat_DebitageTableAdapter
    Private TblMatDebitage As New DsDatas.sMat_DebitageDataTable

    ''' <summary>
    ''' These field names carry accented letters while the SQL and the function names use
    ''' sMat_Reference; ClearsMat_Reference and UpdatesMat_Reference both work through this pair.
    ''' </summary>
    Private DaMatRéférence As New DsDatasTableAdapters.sMat_ReferenceTableAdapter
    Private TblMatRéférence As New DsDatas.sMat_ReferenceDataTable


    ''' <summary>
    ''' Eight pIns_ pairs from DsPinsert; this first one serves pIns_Reference_Article under the
    ''' shorter names DaInsArticle and TblInsArticle.
    ''' </summary>
    Private DaInsArticle As New DsPinsertTableAdapters.pIns_Reference_ArticleTableAdapter
    Private TblInsArticle As New DsPinsert.pIns_Reference_ArticleDataTable

    ''' <summary>
    ''' Distinct from DaMatMateriel above: this adapter belongs to pIns_Materiel, and only
    ''' ClearpIns_Materiel and UpdatepIns_Materiel use it.
    ''' </summary>
    Private DaInsMateriel As New DsPinsertTableAdapters.pIns_MaterielTableAdapter
    Private TblInsMateriel As New DsPinsert.pIns_MaterielDataTable

    Private DaInsType As New DsPinsertTableAdapters.pIns_TypeTableAdapter
    Private TblInsType As New DsPinsert.pIns_TypeDataTable

    Private DaInsTypeSymbole As New DsPinsertTableAdapters.pIns_TypeSymboleTableAdapter
    Private TblInsTypeSymbole As New DsPinsert.pIns_TypeSymboleDataTable

    Private DaInsOpt_Materiel As New DsPinsertTableAdapters.pIns_Opt_MaterielTableAdapter
    Private TblInsOpt_Materiel As New DsPinsert.pIns_Opt_MaterielDataTable

    Private DaInsOpt_Type As New DsPinsertTableAdapters.pIns_Opt_TypeTableAdapter
    Private TblInsOpt_Type As New DsPinsert.pIns_Opt_TypeDataTable

    Private DaInsOpt_TypeSymbole As New DsPinsertTableAdapters.pIns_Opt_TypeSymboleTableAdapter
    Private TblInsOpt_TypeSymbole As New DsPinsert.pIns_Opt_TypeSymboleDataTable

    Private DaInsOpt_ListInsert As New DsPinsertTableAdapters.pIns_Opt_ListInsertTableAdapter
    Private TblInsOpt_ListInsert As New DsPinsert.pIns_Opt_ListInsertDataTable


    ''' <summary>
    ''' Two pairs from DsAcDatas for mCsl_Cotes and mRad_Cotes; each table has one Clear and one
    ''' Update function.
    ''' </summary>
    Private DaCsCotes As New DsAcDatasTableAdapters.mCsl_CotesTableAdapter
    Private TblCsCotes As New DsAcDatas.mCsl_CotesDataTable

    Private DaRdCotes As New DsAcDatasTableAdapters.mRad_CotesTableAdapter
    ''' <summary>
    ''' The table field is spelled with a lowercase rd, unlike its adapter DaRdCotes;
    ''' UpdatemRad_Cotes reads from this field under that spelling.
    ''' </summary>
    Private TblrdCotes As New DsAcDatas.mRad_CotesDataTable

    ''' <summary>
    ''' Three pairs from DsAcCadNorm for the CadNorm_ tables, each with its own Clear and Update
    ''' function.
    ''' </summary>
    Private DaCadNormAlias As New DsAcCadNormTableAdapters.CadNorm_AliasTableAdapter
    Private TblCadNormAlias As New DsAcCadNorm.CadNorm_AliasDataTable

    Private DaCadNormGroupe As New DsAcCadNormTableAdapters.CadNorm_GroupeTableAdapter
    Private TblCadNormGroupe As New DsAcCadNorm.CadNorm_GroupeDataTable

    Private DaCadNormGroupe_Alias As New DsAcCadNormTableAdapters.CadNorm_Groupe_AliasTableAdapter
    Private TblCadNormGroupe_Alias As New DsAcCadNorm.CadNorm_Groupe_AliasDataTable


    ''' <summary>
    ''' Two pairs from DsAcLyIsol, one for LyIsol_GroupeName and one for LyIsol_LayersName, each
    ''' with a Clear and an Update function.
    ''' </summary>
    Private DaLayersGrpIsol As New DsAcLyIsolTableAdapters.LyIsol_GroupeNameTableAdapter
    Private TblLayersGrpIsol As New DsAcLyIsol.LyIsol_GroupeNameDataTable

    Private DaLayersNameIsol As New DsAcLyIsolTableAdapters.LyIsol_LayersNameTableAdapter
    Private TblLayersNameIsol As New DsAcLyIsol.LyIsol_LayersNameDataTable


    ''' <summary>
    ''' Ten Prp_ pairs from DsAcDatas; in this class each is reached through its ClearPrp_ function,
    ''' which uses only the Da field of the pair.
    ''' </summary>
    Private DaPrpCalibrage As New DsAcDatasTableAdapters.Prp_CalibrageTableAdapter
    Private TblPrpCalibrage As New DsAcDatas.Prp_CalibrageDataTable

    Private DaPrpElevation As New DsAcDatasTableAdapters.Prp_ElevationTableAdapter
    Private TblPrpElevation As New DsAcDatas.Prp_ElevationDataTable

    Private DaPrpEuTpe As New DsAcDatasTableAdapters.Prp_EuTpeTableAdapter
    Private TblPrpEuTpe As New DsAcDatas.Prp_EuTpeDataTable

    Private DaPrpEuTpeManchon As New DsAcDatasTableAdapters.Prp_EUTpeManchonTableAdapter
    Private TblPrpEuTpeManchon As New DsAcDatas.Prp_EUTpeManchonDataTable

    Private DaPrpEuTpeSilent As New DsAcDatasTableAdapters.Prp_EuTpeSilentTableAdapter
    Private TblPrpEuTpeSilent As New DsAcDatas.Prp_EuTpeSilentDataTable

    Private DaPrpEuTpeSilentManchon As New DsAcDatasTableAdapters.Prp_EUTpeSilentManchonTableAdapter
    Private TblPrpEuTpeSilentManchon As New DsAcDatas.Prp_EUTpeSilentManchonDataTable

    Private DaPrpEuTpeSilentUnion As New DsAcDatasTableAdapters.Prp_EuTpeSilentUnionTableAdapter
    Private TblPrpEuTpeSilentUnion As New DsAcDatas.Prp_EuTpeSilentUnionDataTable

    Private DaPrpEuTpeUnion As New DsAcDatasTableAdapters.Prp_EuTpeUnionTableAdapter
    Private TblPrpEuTpeUnion As New DsAcDatas.Prp_EuTpeUnionDataTable

    Private DaPrpObjectsTypes As New DsAcDatasTableAdapters.Prp_ObjectsTypesTableAdapter
    Private TblPrpObjectsTypes As New DsAcDatas.Prp_ObjectsTypesDataTable

    Private DaPrpObjectType As New DsAcDatasTableAdapters.Prp_ObjectTypeTableAdapter
    Private TblPrpObjectType As New DsAcDatas.Prp_ObjectTypeDataTable

#End Region

    Private m_DsSource As New DataSet

    Private m_DbSourceName As String
    Private m_DbSourceVersion As String

    ''' <summary>
    ''' The single connection wrapper that every Clear function opens, runs its DELETE on and closes
    ''' again; the Update functions never touch it. It has to be assigned through
    ''' OleDbSourceConnection before the first Clear.
    ''' </summary>
    Private m_OleDbSourceConnection As CsDatasOleDbConnection

    ''' <summary>
    ''' Backing field of ImpDataResult; the Clear functions return their outcome directly and do not
    ''' write it here.
    ''' </summary>
    Private m_ClearDataResult As ClearDataResult
    Private m_StopClear As Boolean
    Private m_clearAlls As Boolean

#Region "Evènements"
    ''' <summary>
    ''' Raised from the Catch of each Clear function with ErrorClear and the caught exception; the
    ''' Update functions never raise it and report through their Boolean instead.
    ''' </summary>
    Public Event DataError(ByVal sender As Object, ByVal e As ClearDataErrorEventArgs)
    Public Event DataRowError(ByVal sender As Object, ByVal e As ClearDataRowErrorEventArgs)

    ''' <summary>
    ''' Each Clear function raises this first and always passes 0, because the number of rows is
    ''' only known once the DELETE has run.
    ''' </summary>
    Public Event StartClear(ByVal RowsCount As Integer)
    ''' <summary>
    ''' Raised after a successful DELETE with Success and the deleted row count passed twice, so a
    ''' table of 17 rows gives (Success, 17, 17).
    ''' </summary>
    Public Event EndClear(ByVal Sender As Object, ByVal e As ClearDataEndEventArgs)

    Public Event DataRowAdd(ByVal RowsAdd As Integer, ByVal RowsCount As Integer)

#End Region

#End Region

#Region "Propriétés"
    Public Property DbSourceName() As String
        Get
            Return Me.m_DbSourceName
        End Get
        Set(ByVal Value As String)
            Me.m_DbSourceName = Value
        End Set
    End Property

    ''' <summary>
    ''' Replacing the wrapper points every later Clear at the new connection; it must be set before
    ''' any Clear runs, since each Clear reads Connection from it without a Nothing check before
    ''' opening.
    ''' </summary>
    Public Property OleDbSourceConnection() As CsDatasOleDbConnection
        Get
            Return Me.m_OleDbSourceConnection
        End Get
        Set(ByVal Value As CsDatasOleDbConnection)
            Me.m_OleDbSourceConnection = Value
        End Set
    End Property

    Public Property DbSourceVersion() As String
        Get
            Return Me.m_DbSourceVersion
        End Get
        Set(ByVal Value As String)
            Me.m_DbSourceVersion = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes m_ClearDataResult only; its value is whatever a caller last stored, because
    ''' no Clear function updates it.
    ''' </summary>
    Public Property ImpDataResult() As ClearDataResult
        Get
            Return Me.m_ClearDataResult
        End Get
        Set(ByVal Value As ClearDataResult)
            Me.m_ClearDataResult = Value
        End Set
    End Property

    ''' <summary>
    ''' The flag is stored as given; each Clear runs one DELETE statement, which this flag cannot
    ''' interrupt once ExecuteNonQuery has started.
    ''' </summary>
    Public Property StopClear() As Boolean
        Get
            Return Me.m_StopClear
        End Get
        Set(ByVal Value As Boolean)
            Me.m_StopClear = Value
            ' DoEvents processes pending window messages before the setter returns, so any handler
            ' those messages run already sees the new flag value.
            System.Windows.Forms.Application.DoEvents()
        End Set
    End Property

    Public Property ClearAlls() As Boolean
        Get
            Return Me.m_clearAlls
        End Get
        Set(ByVal Value As Boolean)
            Me.m_clearAlls = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Deletes every row of sCom_Client in one statement and returns Success, or ErrorClear when
    ''' any step throws. With 42 rows stored, ExecuteNonQuery returns 42, listeners get
    ''' StartClear(0) then EndClear(Success, 42, 42), and the function returns Success.
    ''' </summary>
    Public Function ClearsComClient() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        ' Starts as Success and changes only in the Catch, so the value handed to EndClear is
        ' always Success.
        Dim result As ClearDataResult = ClearDataResult.Success


        Try
            ' Raised before the connection is opened, so listeners see a start even when the Open
            ' or DELETE that follows fails and DataError arrives instead of EndClear.
            RaiseEvent StartClear(0)
            ' A DELETE of table.* with no WHERE clause removes all rows; the command is bound to
            ' the shared connection rather than to any connection the adapter carries.
            DaSource = New OleDbCommand("DELETE sCom_Client.* From sCom_Client", Me.m_OleDbSourceConnection.Connection)
            ' The command stays on the adapter's DeleteCommand after the function returns; the
            ' DELETE itself runs directly below, not through the adapter.
            Me.DaComClient.Adapter.DeleteCommand = DaSource
            ' Open is called without checking State, so the connection must be closed on entry; an
            ' already open connection makes Open throw, and that is reported as ErrorClear.
            m_OleDbSourceConnection.Connection.Open()
            ' Returns the number of rows removed; an empty table gives 0 and still counts as a
            ' success.
            RowsCount = DaSource.ExecuteNonQuery()
            ' Raised inside the Try, so an exception thrown by an EndClear handler is caught
            ' below. It then raises DataError too and makes the function return ErrorClear even
            ' though the rows are already deleted.
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))

        Catch ex As Exception
            ' Carries ErrorClear and the original exception; nothing is rethrown, so the caller
            ' learns of the failure only through this event and the return value.
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            ' Runs after success and failure alike, so the shared connection is closed again
            ' before the next Clear tries to open it; the State test closes it only when it is
            ' actually open.
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Empties sCom_Contact in its own open-delete-close cycle. No transaction spans two Clear
    ''' calls, so if this one fails after ClearsComClient succeeded, sCom_Client stays emptied while
    ''' sCom_Contact keeps its rows.
    ''' </summary>
    Public Function ClearsComContact() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success


        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE sCom_Contact.* From sCom_Contact", Me.m_OleDbSourceConnection.Connection)
            ' DaComContact serves only as a holder for this command here; neither its Fill nor its
            ' Update is called by this function.
            Me.DaComContact.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))

        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Empties sCom_Objet; its ClearDataResult covers this table alone, so a caller chaining
    ''' several clears must check each return value or listen to DataError.
    ''' </summary>
    Public Function ClearsComObjet() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success


        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE sCom_Objet.* From sCom_Objet", Me.m_OleDbSourceConnection.Connection)
            Me.DaComObjet.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))

        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' With sCom_Etiquette already empty, ExecuteNonQuery returns 0 and listeners get StartClear(0)
    ''' then EndClear(Success, 0, 0), the same sequence as for a filled table apart from the counts.
    ''' </summary>
    Public Function ClearsComEtiquette() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success


        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE sCom_Etiquette.* From sCom_Etiquette", Me.m_OleDbSourceConnection.Connection)
            Me.DaComEtiquette.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))

        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' The table name in the SQL contains an accented letter and is sent to the provider exactly as
    ''' written. Renaming the table in the database means changing this string as well as the
    ''' adapter and table fields.
    ''' </summary>
    Public Function ClearsComEtiquette_Catégorie() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success


        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE sCom_Etiquette_Catégorie.* From sCom_Etiquette_Catégorie", Me.m_OleDbSourceConnection.Connection)
            Me.DaComEtiquette_Catégorie.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))

        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Sends the pending edits of TblComClient to the database through DaComClient and returns True
    ''' unless something throws. For example, 3 added rows and 1 deleted row give a 4-row change
    ''' table that one Update call processes.
    ''' </summary>
    Public Function UpdatesComClient(ByVal ShowMessage As Boolean) As Boolean


        ' True also covers the case where nothing was pending and no database call was made.
        Dim result As Boolean = True
        Dim TblChange As DsDatas.sCom_ClientDataTable

        Try

            ' GetChanges returns a copy holding only added, modified and deleted rows, or Nothing
            ' when there are none. Update works on that copy, so the row states inside
            ' TblComClient itself stay as they were.
            TblChange = Me.TblComClient.GetChanges

            ' Both tests skip the adapter call when there is nothing to send, so Update is never
            ' given Nothing.
            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                ' Goes through the adapter's own connection and commands; OleDbSourceConnection
                ' plays no part in saving.
                DaComClient.Update(TblChange)
            End If


        Catch ex As Exception
            ' The adapter's exception is swallowed here, so with ShowMessage False the returned
            ' False is the only sign of failure.
            result = False
            ' With ShowMessage True, a modal error box shows the French text naming the entity, a
            ' blank line and the exception message; the function returns only after the user
            ' closes it.
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Clients !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Unlike the Clear functions, this raises no event and needs no closed connection on entry; a
    ''' failure to save contacts is reported only through the Boolean and the optional box.
    ''' </summary>
    Public Function UpdatesComContact(ByVal ShowMessage As Boolean) As Boolean


        Dim result As Boolean = True
        Dim TblChange As DsDatas.sCom_ContactDataTable

        Try

            TblChange = Me.TblComContact.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaComContact.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Contacts !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' When the database rejects a row, Update stops with an exception; rows it already wrote
    ''' before that point stay written, since this function opens no transaction.
    ''' </summary>
    Public Function UpdatesComObjet(ByVal ShowMessage As Boolean) As Boolean


        Dim result As Boolean = True
        Dim TblChange As DsDatas.sCom_ObjetDataTable

        Try

            TblChange = Me.TblComObjet.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaComObjet.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Objets !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' If TblComEtiquette has one modified row, GetChanges returns a one-row table, Count is 1, and
    ''' Update issues one command. If that change was undone with RejectChanges first, GetChanges
    ''' returns Nothing and nothing is sent.
    ''' </summary>
    Public Function UpdatesComEtiquette(ByVal ShowMessage As Boolean) As Boolean


        Dim result As Boolean = True
        Dim TblChange As DsDatas.sCom_EtiquetteDataTable

        Try

            TblChange = Me.TblComEtiquette.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaComEtiquette.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Etiquettes !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Works on DaComEtiquette_Catégorie, the same adapter that ClearsComEtiquette_Catégorie hangs
    ''' its DELETE on; saving does not require a prior clear, and a clear does not touch
    ''' TblComEtiquette_Catégorie.
    ''' </summary>
    Public Function UpdatesComEtiquette_Catégorie(ByVal ShowMessage As Boolean) As Boolean


        Dim result As Boolean = True
        Dim TblChange As DsDatas.sCom_Etiquette_CatégorieDataTable

        Try

            TblChange = Me.TblComEtiquette_Catégorie.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaComEtiquette_Catégorie.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Etiquette_Catégories !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function


    ''' <summary>
    ''' First of the five sMat_ Clear functions; each opens the shared connection for its own
    ''' DELETE, so clearing the whole group opens and closes the connection five times.
    ''' </summary>
    Public Function ClearsMat_Entete() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE sMat_Entete.* From sMat_Entete", Me.m_OleDbSourceConnection.Connection)
            Me.DaMatEntete.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Empties sMat_Materiel through DaMatMateriel; the similarly named pIns_Materiel is emptied by
    ''' ClearpIns_Materiel instead.
    ''' </summary>
    Public Function ClearsMat_Materiel() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE sMat_Materiel.* From sMat_Materiel", Me.m_OleDbSourceConnection.Connection)
            Me.DaMatMateriel.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' A locked or read-only database makes ExecuteNonQuery throw; the Catch turns that into
    ''' DataError plus ErrorClear, and no EndClear is raised for sMat_Prefabrication.
    ''' </summary>
    Public Function ClearsMat_Prefabrication() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE sMat_Prefabrication.* From sMat_Prefabrication", Me.m_OleDbSourceConnection.Connection)
            Me.DaMatPrefabrication.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' The count passed to EndClear is the provider's affected-row figure for this single
    ''' statement, so 250 deleted rows of sMat_Debitage give EndClear(Success, 250, 250).
    ''' </summary>
    Public Function ClearsMat_Debitage() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE sMat_Debitage.* From sMat_Debitage", Me.m_OleDbSourceConnection.Connection)
            Me.DaMatDebitage.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' The SQL names sMat_Reference while the adapter field is DaMatRéférence; a rename has to keep
    ''' the string, the field and UpdatesMat_Reference in step.
    ''' </summary>
    Public Function ClearsMat_Reference() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE sMat_Reference.* From sMat_Reference", Me.m_OleDbSourceConnection.Connection)
            Me.DaMatRéférence.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Saves the pending changes of TblMatEntete through DaMatEntete; the error box text names
    ''' Entêtes.
    ''' </summary>
    Public Function UpdatesMat_Entete(ByVal ShowMessage As Boolean) As Boolean


        Dim result As Boolean = True
        Dim TblChange As DsDatas.sMat_EnteteDataTable

        Try

            TblChange = Me.TblMatEntete.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaMatEntete.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Entêtes !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Its error text is word for word the one used by UpdatepIns_Materiel, so when ShowMessage is
    ''' True the dialog alone does not tell which of the two Materiel tables failed.
    ''' </summary>
    Public Function UpdatesMat_Materiel(ByVal ShowMessage As Boolean) As Boolean


        Dim result As Boolean = True
        Dim TblChange As DsDatas.sMat_MaterielDataTable

        Try

            TblChange = Me.TblMatMateriel.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaMatMateriel.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement de la liste Materiel !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Returns True without touching the database when TblMatPrefabrication holds no pending rows,
    ''' so True does not mean that anything was written.
    ''' </summary>
    Public Function UpdatesMat_Prefabrication(ByVal ShowMessage As Boolean) As Boolean


        Dim result As Boolean = True
        Dim TblChange As DsDatas.sMat_PrefabricationDataTable

        Try

            TblChange = Me.TblMatPrefabrication.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaMatPrefabrication.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement de la liste des Préfabrications !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' A row whose update or delete command affects no database row makes the adapter throw a
    ''' concurrency exception, which ends up here as False.
    ''' </summary>
    Public Function UpdatesMat_Debitage(ByVal ShowMessage As Boolean) As Boolean


        Dim result As Boolean = True
        Dim TblChange As DsDatas.sMat_DebitageDataTable

        Try

            TblChange = Me.TblMatDebitage.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaMatDebitage.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement de la liste des débitages !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Two deleted references in TblMatRéférence make GetChanges return a two-row table of Deleted
    ''' rows, and Update issues two delete commands through DaMatRéférence.
    ''' </summary>
    Public Function UpdatesMat_Reference(ByVal ShowMessage As Boolean) As Boolean


        Dim result As Boolean = True
        Dim TblChange As DsDatas.sMat_ReferenceDataTable

        Try

            TblChange = Me.TblMatRéférence.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaMatRéférence.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement de la liste des Références !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' First pIns_ clear, emptying pIns_Opt_ListInsert through DaInsOpt_ListInsert; like every
    ''' Clear here, it runs against OleDbSourceConnection whichever data set the adapter comes from.
    ''' </summary>
    Public Function ClearpIns_Opt_ListInsert() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE pIns_Opt_ListInsert.* From pIns_Opt_ListInsert", Me.m_OleDbSourceConnection.Connection)
            Me.DaInsOpt_ListInsert.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Empties pIns_Reference_Article, whose adapter field carries the shorter name DaInsArticle.
    ''' </summary>
    Public Function ClearpIns_Reference_Article() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE pIns_Reference_Article.* From pIns_Reference_Article", Me.m_OleDbSourceConnection.Connection)
            Me.DaInsArticle.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function


    ''' <summary>
    ''' Any relation rule the database applies to this DELETE shows up only as an exception reported
    ''' through DataError; this function does not empty other pIns_ tables first, so the caller
    ''' decides the order.
    ''' </summary>
    Public Function ClearpIns_Materiel() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE pIns_Materiel.* From pIns_Materiel", Me.m_OleDbSourceConnection.Connection)
            Me.DaInsMateriel.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function


    ''' <summary>
    ''' If Open fails because the database cannot be reached, RowsCount stays 0 and EndClear is not
    ''' raised; listeners get StartClear(0) then DataError(ErrorClear, ex).
    ''' </summary>
    Public Function ClearpIns_Opt_Materiel() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE pIns_Opt_Materiel.* From pIns_Opt_Materiel", Me.m_OleDbSourceConnection.Connection)
            Me.DaInsOpt_Materiel.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' A new OleDbCommand is built on every call and replaces the adapter's previous DeleteCommand,
    ''' so repeated calls leave only the latest one assigned.
    ''' </summary>
    Public Function ClearpIns_Type() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE pIns_Type.* From pIns_Type", Me.m_OleDbSourceConnection.Connection)
            Me.DaInsType.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Uses whatever connection OleDbSourceConnection holds at call time, so swapping the wrapper
    ''' between two calls points the next DELETE at the other connection.
    ''' </summary>
    Public Function ClearpIns_Opt_Type() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE pIns_Opt_Type.* From pIns_Opt_Type", Me.m_OleDbSourceConnection.Connection)
            Me.DaInsOpt_Type.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' The command is created with no parameters and no timeout set, so it runs under
    ''' OleDbCommand's default timeout of 30 seconds.
    ''' </summary>
    Public Function ClearpIns_TypeSymbole() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE pIns_TypeSymbole.* From pIns_TypeSymbole", Me.m_OleDbSourceConnection.Connection)
            Me.DaInsTypeSymbole.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Last of the eight pIns_ clears; emptying that whole group takes eight calls, each returning
    ''' its own ClearDataResult.
    ''' </summary>
    Public Function ClearpIns_Opt_TypeSymbole() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE pIns_Opt_TypeSymbole.* From pIns_Opt_TypeSymbole", Me.m_OleDbSourceConnection.Connection)
            Me.DaInsOpt_TypeSymbole.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' TblChange is typed as DsPinsert.pIns_MaterielDataTable, matching the Update overload of
    ''' DaInsMateriel rather than that of DaMatMateriel.
    ''' </summary>
    Public Function UpdatepIns_Materiel(ByVal ShowMessage As Boolean) As Boolean

        Dim result As Boolean = True
        Dim TblChange As DsPinsert.pIns_MaterielDataTable

        Try

            TblChange = Me.TblInsMateriel.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaInsMateriel.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement de la liste Materiel !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' With ShowMessage False, a failed save returns False and shows nothing; with True, the same
    ''' failure shows one error box and still returns False.
    ''' </summary>
    Public Function UpdatepIns_Type(ByVal ShowMessage As Boolean) As Boolean

        Dim result As Boolean = True
        Dim TblChange As DsPinsert.pIns_TypeDataTable

        Try

            TblChange = Me.TblInsType.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaInsType.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Types !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' The Catch covers exceptions from GetChanges as well as from Update, and both give False; the
    ''' message names Type Symbole.
    ''' </summary>
    Public Function UpdatepIns_TypeSymbole(ByVal ShowMessage As Boolean) As Boolean

        Dim result As Boolean = True
        Dim TblChange As DsPinsert.pIns_TypeSymboleDataTable

        Try

            TblChange = Me.TblInsTypeSymbole.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaInsTypeSymbole.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Type Symbole !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Only the copy from GetChanges reaches the adapter, so calling this twice sends the same
    ''' pending rows of TblInsOpt_Materiel a second time unless AcceptChanges runs on that table in
    ''' between.
    ''' </summary>
    Public Function UpdatepIns_Opt_Materiel(ByVal ShowMessage As Boolean) As Boolean

        Dim result As Boolean = True
        Dim TblChange As DsPinsert.pIns_Opt_MaterielDataTable

        Try

            TblChange = Me.TblInsOpt_Materiel.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaInsOpt_Materiel.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Options de la liste Materiel !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Runs synchronously on the calling thread; with ShowMessage True, the error box is shown on
    ''' that thread, so it has to be one that can show UI.
    ''' </summary>
    Public Function UpdatepIns_Opt_Type(ByVal ShowMessage As Boolean) As Boolean

        Dim result As Boolean = True
        Dim TblChange As DsPinsert.pIns_Opt_TypeDataTable

        Try

            TblChange = Me.TblInsOpt_Type.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaInsOpt_Type.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Options de Types !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' If the first of three pending rows is rejected, Update throws at that row, the Catch returns
    ''' False, and the other two are not sent.
    ''' </summary>
    Public Function UpdatepIns_Opt_TypeSymbole(ByVal ShowMessage As Boolean) As Boolean

        Dim result As Boolean = True
        Dim TblChange As DsPinsert.pIns_Opt_TypeSymboleDataTable

        Try

            TblChange = Me.TblInsOpt_TypeSymbole.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaInsOpt_TypeSymbole.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Options de Type Symbole !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Shares DaInsOpt_ListInsert with ClearpIns_Opt_ListInsert; the message names the options of
    ''' the Insert list.
    ''' </summary>
    Public Function UpdatepIns_Opt_ListInsert(ByVal ShowMessage As Boolean) As Boolean

        Dim result As Boolean = True
        Dim TblChange As DsPinsert.pIns_Opt_ListInsertDataTable

        Try

            TblChange = Me.TblInsOpt_ListInsert.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaInsOpt_ListInsert.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Options de la liste Insert !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Uses the short-named pair TblInsArticle and DaInsArticle for pIns_Reference_Article; the
    ''' message names article references.
    ''' </summary>
    Public Function UpdatepIns_Reference_Article(ByVal ShowMessage As Boolean) As Boolean

        Dim result As Boolean = True
        Dim TblChange As DsPinsert.pIns_Reference_ArticleDataTable

        Try

            TblChange = Me.TblInsArticle.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaInsArticle.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Références d'Articles !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' The DsAcDatas, DsAcCadNorm and DsAcLyIsol tables also get their DELETE over
    ''' OleDbSourceConnection, the same connection used for the sCom_ and sMat_ tables, so all these
    ''' tables have to live in the database that connection points to.
    ''' </summary>
    Public Function ClearmCsl_Cotes() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success


        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE mCsl_Cotes.* From mCsl_Cotes", Me.m_OleDbSourceConnection.Connection)
            Me.DaCsCotes.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            ' With 0 rows the call still succeeds; the one count serves as both the done and the
            ' total figure handed to EndClear.
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))

        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Saves TblCsCotes through DaCsCotes; in this code the clear and the save of mCsl_Cotes do not
    ''' share a connection object, since Update relies on the adapter's connection.
    ''' </summary>
    Public Function UpdatemCsl_Cotes(ByVal ShowMessage As Boolean) As Boolean

        Dim result As Boolean = True
        Dim TblChange As DsAcDatas.mCsl_CotesDataTable

        Try

            ' The typed GetChanges returns a DsAcDatas.mCsl_CotesDataTable copy, so the assignment
            ' needs no cast.
            TblChange = Me.TblCsCotes.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaCsCotes.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            ' The message names the Cotes of Chauffage de sol, which tells this failure apart from
            ' the Cotes Radiateurs save below.
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Cotes Chauffage de sol !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' With mRad_Cotes holding 8 rows, a successful call raises StartClear(0) and EndClear(Success,
    ''' 8, 8) and returns Success.
    ''' </summary>
    Public Function ClearmRad_Cotes() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success


        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE mRad_Cotes.* From mRad_Cotes", Me.m_OleDbSourceConnection.Connection)
            Me.DaRdCotes.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))

        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Reads from TblrdCotes, spelled with a lowercase rd, and writes through DaRdCotes.
    ''' </summary>
    Public Function UpdatemRad_Cotes(ByVal ShowMessage As Boolean) As Boolean

        Dim result As Boolean = True
        Dim TblChange As DsAcDatas.mRad_CotesDataTable

        Try

            TblChange = Me.TblrdCotes.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaRdCotes.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Cotes Radiateurs !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Empties LyIsol_GroupeName; the Finally closes the connection even when the DELETE fails, so
    ''' a following ClearLyIsol_LayersName can open it again.
    ''' </summary>
    Public Function ClearLyIsol_GroupeName() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE LyIsol_GroupeName.* From LyIsol_GroupeName", Me.m_OleDbSourceConnection.Connection)
            Me.DaLayersGrpIsol.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' The adapter field DaLayersNameIsol does not follow the table name; the SQL string alone
    ''' decides which table is emptied.
    ''' </summary>
    Public Function ClearLyIsol_LayersName() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE LyIsol_LayersName.* From LyIsol_LayersName", Me.m_OleDbSourceConnection.Connection)
            Me.DaLayersNameIsol.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' After ClearLyIsol_GroupeName has emptied the table, pending Modified or Deleted rows find no
    ''' database row to change, so the adapter throws and this returns False; only Added rows can
    ''' still be written.
    ''' </summary>
    Public Function UpdateLyIsol_GroupeName(ByVal ShowMessage As Boolean) As Boolean


        Dim result As Boolean = True
        Dim TblChange As DsAcLyIsol.LyIsol_GroupeNameDataTable

        Try

            TblChange = Me.TblLayersGrpIsol.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaLayersGrpIsol.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Groupes !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Saves TblLayersNameIsol through DaLayersNameIsol; the error box for a failure here names
    ''' Calques.
    ''' </summary>
    Public Function UpdateLyIsol_LayersName(ByVal ShowMessage As Boolean) As Boolean


        Dim result As Boolean = True
        Dim TblChange As DsAcLyIsol.LyIsol_LayersNameDataTable

        Try

            TblChange = Me.TblLayersNameIsol.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaLayersNameIsol.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Calques !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' First of the three CadNorm_ clears; CadNorm_Alias is emptied through DaCadNormAlias,
    ''' independently of the group tables.
    ''' </summary>
    Public Function ClearCadNorm_Alias() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE CadNorm_Alias.* From CadNorm_Alias", Me.m_OleDbSourceConnection.Connection)
            Me.DaCadNormAlias.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Empties CadNorm_Groupe alone; whether the database accepts this while CadNorm_Groupe_Alias
    ''' still holds rows is up to the database, and a refusal comes back as ErrorClear.
    ''' </summary>
    Public Function ClearCadNorm_Groupe() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE CadNorm_Groupe.* From CadNorm_Groupe", Me.m_OleDbSourceConnection.Connection)
            Me.DaCadNormGroupe.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Empties CadNorm_Groupe_Alias; like every Clear here, its events fire synchronously on the
    ''' calling thread before the function returns.
    ''' </summary>
    Public Function ClearCadNorm_Groupe_Alias() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE CadNorm_Groupe_Alias.* From CadNorm_Groupe_Alias", Me.m_OleDbSourceConnection.Connection)
            Me.DaCadNormGroupe_Alias.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Saves TblCadNormAlias through DaCadNormAlias; each CadNorm_ table is saved by its own call,
    ''' so the three saves succeed or fail independently and a caller has to combine their Booleans.
    ''' </summary>
    Public Function UpdateCadNorm_Alias(ByVal ShowMessage As Boolean) As Boolean


        Dim result As Boolean = True
        Dim TblChange As DsAcCadNorm.CadNorm_AliasDataTable

        Try

            TblChange = Me.TblCadNormAlias.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaCadNormAlias.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Alias de CadNorm !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Saves TblCadNormGroupe; its message reads Groupes de CadNorm, which tells it apart from the
    ''' LyIsol group save that says only Groupes.
    ''' </summary>
    Public Function UpdateCadNorm_Groupe(ByVal ShowMessage As Boolean) As Boolean


        Dim result As Boolean = True
        Dim TblChange As DsAcCadNorm.CadNorm_GroupeDataTable

        Try

            TblChange = Me.TblCadNormGroupe.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaCadNormGroupe.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Groupes de CadNorm !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' If TblCadNormGroupe_Alias holds 2 added rows and 1 modified row, one Update call sends 3
    ''' rows and the function returns True when all three commands succeed.
    ''' </summary>
    Public Function UpdateCadNorm_Groupe_Alias(ByVal ShowMessage As Boolean) As Boolean


        Dim result As Boolean = True
        Dim TblChange As DsAcCadNorm.CadNorm_Groupe_AliasDataTable

        Try

            TblChange = Me.TblCadNormGroupe_Alias.GetChanges

            If Not TblChange Is Nothing AndAlso TblChange.Count > 0 Then
                DaCadNormGroupe_Alias.Update(TblChange)
            End If


        Catch ex As Exception
            result = False
            If ShowMessage Then _
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Groupes d'Alias de CadNorm !." & vbCrLf & vbCrLf & ex.Message, _
                                "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return result

    End Function


    ''' <summary>
    ''' First of the ten Prp_ clears; each opens the shared connection, deletes all rows of one
    ''' table and closes it, and none has a matching Update function in this class.
    ''' </summary>
    Public Function ClearPrp_Calibrage() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE Prp_Calibrage.* From Prp_Calibrage", Me.m_OleDbSourceConnection.Connection)
            Me.DaPrpCalibrage.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Empties Prp_Elevation; a DataError handler that inspects e receives the exception raised
    ''' during the call, whose message comes from the OLE DB provider rather than from this class.
    ''' </summary>
    Public Function ClearPrp_Elevation() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE Prp_Elevation.* From Prp_Elevation", Me.m_OleDbSourceConnection.Connection)
            Me.DaPrpElevation.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Empties Prp_EuTpe only; tables whose names extend it, such as Prp_EuTpeManchon and
    ''' Prp_EuTpeUnion, each need their own call.
    ''' </summary>
    Public Function ClearPrp_EuTpe() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE Prp_EuTpe.* From Prp_EuTpe", Me.m_OleDbSourceConnection.Connection)
            Me.DaPrpEuTpe.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' The SQL spells the table Prp_EuTpeManchon while the adapter type uses EUTpe; the DELETE
    ''' depends only on the SQL string.
    ''' </summary>
    Public Function ClearPrp_EuTpeManchon() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE Prp_EuTpeManchon.* From Prp_EuTpeManchon", Me.m_OleDbSourceConnection.Connection)
            Me.DaPrpEuTpeManchon.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' With 5 rows in Prp_EuTpeSilent, EndClear gets (Success, 5, 5); a second call right after
    ''' finds the table empty and gets (Success, 0, 0).
    ''' </summary>
    Public Function ClearPrp_EuTpeSilent() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE Prp_EuTpeSilent.* From Prp_EuTpeSilent", Me.m_OleDbSourceConnection.Connection)
            Me.DaPrpEuTpeSilent.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Returns ErrorClear without rethrowing, so a loop calling the Prp_ clears in turn keeps going
    ''' after a failure unless it checks the returned value.
    ''' </summary>
    Public Function ClearPrp_EuTpeSilentManchon() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE Prp_EuTpeSilentManchon.* From Prp_EuTpeSilentManchon", Me.m_OleDbSourceConnection.Connection)
            Me.DaPrpEuTpeSilentManchon.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Empties Prp_EuTpeSilentUnion; result and RowsCount are local to the call, so nothing from an
    ''' earlier clear carries over into its events.
    ''' </summary>
    Public Function ClearPrp_EuTpeSilentUnion() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE Prp_EuTpeSilentUnion.* From Prp_EuTpeSilentUnion", Me.m_OleDbSourceConnection.Connection)
            Me.DaPrpEuTpeSilentUnion.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Empties Prp_EuTpeUnion; because StartClear is raised with 0, a progress display driven by
    ''' these events learns the row total only from EndClear.
    ''' </summary>
    Public Function ClearPrp_EuTpeUnion() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim RowsCount As Integer
        Dim result As ClearDataResult = ClearDataResult.Success

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE Prp_EuTpeUnion.* From Prp_EuTpeUnion", Me.m_OleDbSourceConnection.Connection)
            Me.DaPrpEuTpeUnion.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Empties Prp_ObjectsTypes, a separate table from Prp_ObjectType below despite the
    ''' near-identical name; calling the wrong function empties the other table.
    ''' </summary>
    Public Function ClearPrp_ObjectsTypes() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim Result As ClearDataResult = ClearDataResult.Success
        Dim RowsCount As Integer

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE Prp_ObjectsTypes.* From Prp_ObjectsTypes", Me.m_OleDbSourceConnection.Connection)
            Me.DaPrpObjectsTypes.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(Result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            Result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return Result

    End Function

    ''' <summary>
    ''' Last Clear in the class; like all of them, it returns Success only when the Open, the DELETE
    ''' and every EndClear handler complete without an exception.
    ''' </summary>
    Public Function ClearPrp_ObjectType() As ClearDataResult
        Dim DaSource As OleDbCommand
        Dim Result As ClearDataResult = ClearDataResult.Success
        Dim RowsCount As Integer

        Try
            RaiseEvent StartClear(0)
            DaSource = New OleDbCommand("DELETE Prp_ObjectType.* From Prp_ObjectType", Me.m_OleDbSourceConnection.Connection)
            Me.DaPrpObjectType.Adapter.DeleteCommand = DaSource
            m_OleDbSourceConnection.Connection.Open()
            RowsCount = DaSource.ExecuteNonQuery()
            RaiseEvent EndClear(Me, New ClearDataEndEventArgs(Result, RowsCount, RowsCount))
        Catch ex As Exception
            RaiseEvent DataError(Me, New ClearDataErrorEventArgs(ClearDataResult.ErrorClear, ex))
            Result = ClearDataResult.ErrorClear
        Finally
            If Not Me.m_OleDbSourceConnection.Connection Is Nothing Then
                If Me.m_OleDbSourceConnection.Connection.State = ConnectionState.Open Then Me.m_OleDbSourceConnection.Connection.Close()
            End If
        End Try

        Return Result

    End Function

End Class
