Option Compare Text

Imports MelviBex

''' <summary>
''' Checks the tables of a data base before it is shipped or saved (used by CFCtrlDatas), table by
''' table, the way CsCtrlReference checks the symbol references: each Ctrl* loads its table, fills
''' the empty (DBNull) fields of every row with their default, deletes the rows whose parent row
''' is missing (symbol tables without their Materiel, layers without their group or model, group
''' aliases without their group) and, when asked, marks the rows as created by SELREVEL. Nothing
''' is written until the matching Update* call; SaveDatasXml* export the CadNorm, layer converter
''' and layer isolation tables to the XML files read in Xml mode by CsAcDatasOleDbServer.
''' </summary>
Public Class CsCtrlData

    ''' <summary>
    ''' Written into the "Create" field when a Ctrl call is made with SetCreate. String.Equals
    ''' compares ordinally, so Option Compare Text does not apply to it: a field holding "selrevel"
    ''' is rewritten, and so is an empty (DBNull) field.
    ''' </summary>
    Public Const CREATE_FIELD_SELREVEL As String = "SELREVEL"

    ''' <summary>
    ''' Each adapter is paired with the typed table it fills. The tables live as long as the
    ''' instance, so an Update* call sends the changes left by the last matching Ctrl* call. A table
    ''' that is also used as a parent is reused by Parent when it already holds rows.
    ''' </summary>
    Private DaComClient As New DsDatasTableAdapters.sCom_ClientTableAdapter
    Private TblComClient As New DsDatas.sCom_ClientDataTable
    Private DaComContact As New DsDatasTableAdapters.sCom_ContactTableAdapter
    Private TblComContact As New DsDatas.sCom_ContactDataTable
    Private DaComObjet As New DsDatasTableAdapters.sCom_ObjetTableAdapter
    Private TblComObjet As New DsDatas.sCom_ObjetDataTable
    Private DaMatEntete As New DsDatasTableAdapters.sMat_EnteteTableAdapter
    Private TblMatEntete As New DsDatas.sMat_EnteteDataTable
    Private DaMatMateriel As New DsDatasTableAdapters.sMat_MaterielTableAdapter
    Private TblMatMateriel As New DsDatas.sMat_MaterielDataTable
    Private DaMatPrefabrication As New DsDatasTableAdapters.sMat_PrefabricationTableAdapter
    Private TblMatPrefabrication As New DsDatas.sMat_PrefabricationDataTable
    Private DaMatDebitage As New DsDatasTableAdapters.sMat_DebitageTableAdapter
    Private TblMatDebitage As New DsDatas.sMat_DebitageDataTable

    ''' <summary>
    ''' The five option and type tables that follow this adapter are checked against pIns_Materiel
    ''' through InsMateriel.
    ''' </summary>
    Private DaInsMateriel As New DsPinsertTableAdapters.pIns_MaterielTableAdapter
    Private TblInsMateriel As New DsPinsert.pIns_MaterielDataTable
    Private DaInsOptMateriel As New DsPinsertTableAdapters.pIns_Opt_MaterielTableAdapter
    Private TblInsOptMateriel As New DsPinsert.pIns_Opt_MaterielDataTable
    Private DaInsType As New DsPinsertTableAdapters.pIns_TypeTableAdapter
    Private TblInsType As New DsPinsert.pIns_TypeDataTable
    Private DaInsOptType As New DsPinsertTableAdapters.pIns_Opt_TypeTableAdapter
    Private TblInsOptType As New DsPinsert.pIns_Opt_TypeDataTable
    Private DaInsTypeSymbole As New DsPinsertTableAdapters.pIns_TypeSymboleTableAdapter
    Private TblInsTypeSymbole As New DsPinsert.pIns_TypeSymboleDataTable
    Private DaInsOptTypeSymbole As New DsPinsertTableAdapters.pIns_Opt_TypeSymboleTableAdapter
    Private TblInsOptTypeSymbole As New DsPinsert.pIns_Opt_TypeSymboleDataTable

    Private DamCsl_Cotes As New DsAcDatasTableAdapters.mCsl_CotesTableAdapter
    Private TblmCsl_Cotes As New DsAcDatas.mCsl_CotesDataTable
    Private DamRad_Cotes As New DsAcDatasTableAdapters.mRad_CotesTableAdapter
    Private TblmRad_Cotes As New DsAcDatas.mRad_CotesDataTable
    Private DaPrpObjectsTypes As New DsAcDatasTableAdapters.Prp_ObjectsTypesTableAdapter
    Private TblPrpObjectsTypes As New DsAcDatas.Prp_ObjectsTypesDataTable
    Private DaPrpObjectType As New DsAcDatasTableAdapters.Prp_ObjectTypeTableAdapter
    Private TblPrpObjectType As New DsAcDatas.Prp_ObjectTypeDataTable
    Private DaPrpCalibrage As New DsAcDatasTableAdapters.Prp_CalibrageTableAdapter
    Private TblPrpCalibrage As New DsAcDatas.Prp_CalibrageDataTable

    ''' <summary>
    ''' pairs of parent and child tables: Groupe and Groupe_Alias, LyConvert_Model and
    ''' LyConvert_Layers, GroupeName and LayersName. The child Ctrl calls load the parent through
    ''' Parent.
    ''' </summary>
    Private DaCadNorm_Alias As New DsAcCadNormTableAdapters.CadNorm_AliasTableAdapter
    Private TblCadNorm_Alias As New DsAcCadNorm.CadNorm_AliasDataTable
    Private DaCadNorm_Categorie As New DsAcCadNormTableAdapters.CadNorm_CategorieTableAdapter
    Private TblCadNorm_Categorie As New DsAcCadNorm.CadNorm_CategorieDataTable
    Private DaCadNorm_Groupe As New DsAcCadNormTableAdapters.CadNorm_GroupeTableAdapter
    Private TblCadNorm_Groupe As New DsAcCadNorm.CadNorm_GroupeDataTable
    Private DaCadNorm_Groupe_Alias As New DsAcCadNormTableAdapters.CadNorm_Groupe_AliasTableAdapter
    Private TblCadNorm_Groupe_Alias As New DsAcCadNorm.CadNorm_Groupe_AliasDataTable
    Private DaLyConvert_Model As New DsAcLyConvertTableAdapters.CadNorm_LyConvert_ModelTableAdapter
    Private TblLyConvert_Model As New DsAcLyConvert.CadNorm_LyConvert_ModelDataTable
    Private DaLyConvert_Layers As New DsAcLyConvertTableAdapters.CadNorm_LyConvertTableAdapter
    Private TblLyConvert_Layers As New DsAcLyConvert.CadNorm_LyConvertDataTable
    Private DaLayersGrpIsol As New DsAcLyIsolTableAdapters.LyIsol_GroupeNameTableAdapter
    Private TblLayersGrpIsol As New DsAcLyIsol.LyIsol_GroupeNameDataTable
    Private DaLayersNameIsol As New DsAcLyIsolTableAdapters.LyIsol_LayersNameTableAdapter
    Private TblLayersNameIsol As New DsAcLyIsol.LyIsol_LayersNameDataTable

    ''' <summary>
    ''' Used to check whether the base is valid, and its Connection is handed to every adapter in
    ''' New.
    ''' </summary>
    Private m_DbSourceDataOleDbConnection As CsDatasOleDbConnection
    ''' <summary>
    ''' Read by CtrlTable before each row. CtrlTable never resets it, so once it is True every later
    ''' Ctrl call stops at its first row until the caller sets it back to False.
    ''' </summary>
    Private m_StopCtrl As Boolean
    ''' <summary>
    ''' Running counts of rows visited and rows deleted for the table being checked. CtrlTable
    ''' resets both at its start, so they only describe the current or last Ctrl call.
    ''' </summary>
    Private iCount As Integer
    Private iDelete As Integer

    ''' <summary>
    ''' Order of events in a Ctrl call: StartCtrl once, only when rows were loaded. Then DataRowCtrl
    ''' after each visited row, with DataRowError just before it when that row failed. DataError is
    ''' raised when the whole check fails. EndCtrl is raised once on every path.
    ''' </summary>
    Public Event DataError(ByVal sender As Object, ByVal e As CtrlDataErrorEventArgs)
    Public Event DataRowError(ByVal sender As Object, ByVal e As CtrlDataRowErrorEventArgs)
    Public Event StartCtrl(ByVal RowsCount As Integer)
    Public Event EndCtrl(ByVal Sender As Object, ByVal e As CtrlDataEndEventArgs)
    Public Event DataRowCtrl(ByVal RowsCount As Integer, ByVal RowsDeleted As Integer, ByVal RefDeleted As String)
    Public Event Status(ByVal CurrentSymbole As String)

    ''' <summary>
    ''' Every adapter in the array is given the one connection held by the connection object,
    ''' through late binding on Object. An adapter left out of this list does not get that
    ''' connection.
    ''' </summary>
    Sub New(ByVal DataOleDbConnection As CsDatasOleDbConnection)
        m_DbSourceDataOleDbConnection = DataOleDbConnection
        For Each Da As Object In {DaComClient, DaComContact, DaComObjet, DaMatEntete, DaMatMateriel, DaMatPrefabrication, DaMatDebitage,
                                  DaInsMateriel, DaInsOptMateriel, DaInsType, DaInsOptType, DaInsTypeSymbole, DaInsOptTypeSymbole,
                                  DamCsl_Cotes, DamRad_Cotes, DaPrpObjectsTypes, DaPrpObjectType, DaPrpCalibrage,
                                  DaCadNorm_Alias, DaCadNorm_Categorie, DaCadNorm_Groupe, DaCadNorm_Groupe_Alias,
                                  DaLyConvert_Model, DaLyConvert_Layers, DaLayersGrpIsol, DaLayersNameIsol}
            Da.Connection = DataOleDbConnection.Connection
        Next
    End Sub

    ''' <summary>
    ''' False when no connection object was given, without asking it anything.
    ''' </summary>
    Public ReadOnly Property DataBaseIsValid() As Boolean
        Get
            Return m_DbSourceDataOleDbConnection IsNot Nothing AndAlso m_DbSourceDataOleDbConnection.DataBaseIsValid
        End Get
    End Property

    ''' <summary>
    ''' The row loop reads this flag before each row but does not itself process window messages. A
    ''' change during a table can therefore only come from code that runs inside the raised events.
    ''' </summary>
    Public Property StopCtrl() As Boolean
        Get
            Return m_StopCtrl
        End Get
        Set(ByVal Value As Boolean)
            m_StopCtrl = Value
            ' Lets pending window messages run right after the flag changes.
            System.Windows.Forms.Application.DoEvents()
        End Set
    End Property

#Region " Ctrl "
    ''' <summary>
    ''' Tables with no parent and no SetCreate only get their empty fields filled with defaults.
    ''' </summary>
    Public Function CtrlComClient() As CtrlDataResult
        Return CtrlTable(TblComClient, AddressOf DaComClient.Fill, False, Nothing, Nothing)
    End Function
    Public Function CtrlComContact() As CtrlDataResult
        Return CtrlTable(TblComContact, AddressOf DaComContact.Fill, False, Nothing, Nothing)
    End Function
    Public Function CtrlComObjet() As CtrlDataResult
        Return CtrlTable(TblComObjet, AddressOf DaComObjet.Fill, False, Nothing, Nothing)
    End Function
    Public Function CtrlMatEntete() As CtrlDataResult
        Return CtrlTable(TblMatEntete, AddressOf DaMatEntete.Fill, False, Nothing, Nothing)
    End Function
    Public Function CtrlMatMateriel() As CtrlDataResult
        Return CtrlTable(TblMatMateriel, AddressOf DaMatMateriel.Fill, False, Nothing, Nothing)
    End Function
    Public Function CtrlMatPrefabrication() As CtrlDataResult
        Return CtrlTable(TblMatPrefabrication, AddressOf DaMatPrefabrication.Fill, False, Nothing, Nothing)
    End Function
    Public Function CtrlMatDebitage() As CtrlDataResult
        Return CtrlTable(TblMatDebitage, AddressOf DaMatDebitage.Fill, False, Nothing, Nothing)
    End Function

    Public Function CtrlInsMateriel() As CtrlDataResult
        Return CtrlTable(TblInsMateriel, AddressOf DaInsMateriel.Fill, False, Nothing, Nothing)
    End Function
    ''' <summary>
    ''' InsMateriel() is evaluated before CtrlTable runs, so pIns_Materiel is loaded before the
    ''' child table. Child rows are then matched on the parent's primary key (CFC, Materiel), in
    ''' that column order.
    ''' </summary>
    Public Function CtrlInsOptMateriel() As CtrlDataResult
        Return CtrlTable(TblInsOptMateriel, AddressOf DaInsOptMateriel.Fill, False, InsMateriel(), {"CFC", "Materiel"})
    End Function
    Public Function CtrlInsType() As CtrlDataResult
        Return CtrlTable(TblInsType, AddressOf DaInsType.Fill, False, InsMateriel(), {"CFC", "Materiel"})
    End Function
    Public Function CtrlInsOptType() As CtrlDataResult
        Return CtrlTable(TblInsOptType, AddressOf DaInsOptType.Fill, False, InsMateriel(), {"CFC", "Materiel"})
    End Function
    Public Function CtrlInsTypeSymbole() As CtrlDataResult
        Return CtrlTable(TblInsTypeSymbole, AddressOf DaInsTypeSymbole.Fill, False, InsMateriel(), {"CFC", "Materiel"})
    End Function
    Public Function CtrlInsOptTypeSymbole() As CtrlDataResult
        Return CtrlTable(TblInsOptTypeSymbole, AddressOf DaInsOptTypeSymbole.Fill, False, InsMateriel(), {"CFC", "Materiel"})
    End Function

    ''' <summary>
    ''' With SetCreate, every row that is kept also gets its Create field set to SELREVEL.
    ''' </summary>
    Public Function CtrlmCsl_Cotes(ByVal SetCreate As Boolean) As CtrlDataResult
        Return CtrlTable(TblmCsl_Cotes, AddressOf DamCsl_Cotes.Fill, SetCreate, Nothing, Nothing)
    End Function
    Public Function CtrlmRad_Cotes(ByVal SetCreate As Boolean) As CtrlDataResult
        Return CtrlTable(TblmRad_Cotes, AddressOf DamRad_Cotes.Fill, SetCreate, Nothing, Nothing)
    End Function

    Public Function CtrlCadNorm_Alias(ByVal SetCreate As Boolean) As CtrlDataResult
        Return CtrlTable(TblCadNorm_Alias, AddressOf DaCadNorm_Alias.Fill, SetCreate, Nothing, Nothing)
    End Function
    Public Function CtrlCadNorm_Categorie(ByVal SetCreate As Boolean) As CtrlDataResult
        Return CtrlTable(TblCadNorm_Categorie, AddressOf DaCadNorm_Categorie.Fill, SetCreate, Nothing, Nothing)
    End Function
    Public Function CtrlCadNorm_Groupe(ByVal SetCreate As Boolean) As CtrlDataResult
        Return CtrlTable(TblCadNorm_Groupe, AddressOf DaCadNorm_Groupe.Fill, SetCreate, Nothing, Nothing)
    End Function
    Public Function CtrlCadNorm_Groupe_Alias(ByVal SetCreate As Boolean) As CtrlDataResult
        ' Alias rows are kept only when their GroupeName is a key of CadNorm_Groupe. An empty
        ' Groupe table disables the check instead of deleting every alias.
        Return CtrlTable(TblCadNorm_Groupe_Alias, AddressOf DaCadNorm_Groupe_Alias.Fill, SetCreate,
                         Parent(TblCadNorm_Groupe, AddressOf DaCadNorm_Groupe.Fill), {"GroupeName"})
    End Function

    Public Function CtrlLyConvert_Model(ByVal SetCreate As Boolean) As CtrlDataResult
        Return CtrlTable(TblLyConvert_Model, AddressOf DaLyConvert_Model.Fill, SetCreate, Nothing, Nothing)
    End Function
    Public Function CtrlLyConvert_Layers(ByVal SetCreate As Boolean) As CtrlDataResult
        ' A converter layer row is deleted when its ModelName is missing from the models table.
        Return CtrlTable(TblLyConvert_Layers, AddressOf DaLyConvert_Layers.Fill, SetCreate,
                         Parent(TblLyConvert_Model, AddressOf DaLyConvert_Model.Fill), {"ModelName"})
    End Function

    Public Function CtrlLayersGrpIsol(ByVal SetCreate As Boolean) As CtrlDataResult
        Return CtrlTable(TblLayersGrpIsol, AddressOf DaLayersGrpIsol.Fill, SetCreate, Nothing, Nothing)
    End Function
    Public Function CtrlLayersNameIsol(ByVal SetCreate As Boolean) As CtrlDataResult
        ' A layer name row is deleted when its GroupeName is missing from the isolation groups
        ' table.
        Return CtrlTable(TblLayersNameIsol, AddressOf DaLayersNameIsol.Fill, SetCreate,
                         Parent(TblLayersGrpIsol, AddressOf DaLayersGrpIsol.Fill), {"GroupeName"})
    End Function

    Public Function CtrlPrpObjectsTypes() As CtrlDataResult
        Return CtrlTable(TblPrpObjectsTypes, AddressOf DaPrpObjectsTypes.Fill, False, Nothing, Nothing)
    End Function
    Public Function CtrlPrpObjectType() As CtrlDataResult
        Return CtrlTable(TblPrpObjectType, AddressOf DaPrpObjectType.Fill, False, Nothing, Nothing)
    End Function
    Public Function CtrlPrpCalibrage() As CtrlDataResult
        Return CtrlTable(TblPrpCalibrage, AddressOf DaPrpCalibrage.Fill, False, Nothing, Nothing)
    End Function
#End Region

#Region " Update "
    ''' <summary>
    ''' Each Update passes a French label that is only used in the error message box.
    ''' </summary>
    Public Function UpdateComClient(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblComClient, AddressOf DaComClient.Update, ShowMessage, "des Clients")
    End Function
    Public Function UpdateComContact(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblComContact, AddressOf DaComContact.Update, ShowMessage, "des Contacts")
    End Function
    Public Function UpdateComObjet(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblComObjet, AddressOf DaComObjet.Update, ShowMessage, "des Objets")
    End Function
    Public Function UpdateMatEntete(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblMatEntete, AddressOf DaMatEntete.Update, ShowMessage, "des Entêtes")
    End Function
    Public Function UpdateMatMateriel(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblMatMateriel, AddressOf DaMatMateriel.Update, ShowMessage, "des listes de Materiel")
    End Function
    Public Function UpdateMatPrefabrication(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblMatPrefabrication, AddressOf DaMatPrefabrication.Update, ShowMessage, "des listes de Préfabrication")
    End Function
    Public Function UpdateMatDebitage(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblMatDebitage, AddressOf DaMatDebitage.Update, ShowMessage, "des listes de Débitage")
    End Function
    Public Function UpdateInsMateriel(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblInsMateriel, AddressOf DaInsMateriel.Update, ShowMessage, "des Materiels")
    End Function
    Public Function UpdateInsOptMateriel(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblInsOptMateriel, AddressOf DaInsOptMateriel.Update, ShowMessage, "des options Materiel")
    End Function
    Public Function UpdateInsType(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblInsType, AddressOf DaInsType.Update, ShowMessage, "des Types")
    End Function
    Public Function UpdateInsOptType(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblInsOptType, AddressOf DaInsOptType.Update, ShowMessage, "des options de Type")
    End Function
    Public Function UpdateInsTypeSymbole(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblInsTypeSymbole, AddressOf DaInsTypeSymbole.Update, ShowMessage, "des Types Symbole")
    End Function
    Public Function UpdateInsOptTypeSymbole(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblInsOptTypeSymbole, AddressOf DaInsOptTypeSymbole.Update, ShowMessage, "des options de Type Symbole")
    End Function
    Public Function UpdatemCsl_Cotes(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblmCsl_Cotes, AddressOf DamCsl_Cotes.Update, ShowMessage, "des Cotes Eléments")
    End Function
    Public Function UpdatemRad_Cotes(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblmRad_Cotes, AddressOf DamRad_Cotes.Update, ShowMessage, "des Cotes Radiateurs")
    End Function
    Public Function UpdateCadNorm_Alias(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblCadNorm_Alias, AddressOf DaCadNorm_Alias.Update, ShowMessage, "des Alias")
    End Function
    Public Function UpdateCadNorm_Categorie(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblCadNorm_Categorie, AddressOf DaCadNorm_Categorie.Update, ShowMessage, "des Catégories")
    End Function
    Public Function UpdateCadNorm_Groupe(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblCadNorm_Groupe, AddressOf DaCadNorm_Groupe.Update, ShowMessage, "des Groupes")
    End Function
    Public Function UpdateCadNorm_Groupe_Alias(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblCadNorm_Groupe_Alias, AddressOf DaCadNorm_Groupe_Alias.Update, ShowMessage, "des Groupes d'Alias")
    End Function
    Public Function Update_LyConvert_Model(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblLyConvert_Model, AddressOf DaLyConvert_Model.Update, ShowMessage, "des Modèles du convertisseur de calques")
    End Function
    Public Function Update_LyConvert_Layers(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblLyConvert_Layers, AddressOf DaLyConvert_Layers.Update, ShowMessage, "des calques du convertisseur de calques")
    End Function
    Public Function UpdateLayersGrpIsol(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblLayersGrpIsol, AddressOf DaLayersGrpIsol.Update, ShowMessage, "des Groupes de calques")
    End Function
    Public Function UpdateLayersNameIsol(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblLayersNameIsol, AddressOf DaLayersNameIsol.Update, ShowMessage, "des Calques")
    End Function
    Public Function UpdatePrpObjectsTypes(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblPrpObjectsTypes, AddressOf DaPrpObjectsTypes.Update, ShowMessage, "des Types d'Objets")
    End Function
    Public Function UpdatePrpObjectType(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblPrpObjectType, AddressOf DaPrpObjectType.Update, ShowMessage, "des Noms de Type d'Objet")
    End Function
    Public Function UpdatePrpCalibrage(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateTable(TblPrpCalibrage, AddressOf DaPrpCalibrage.Update, ShowMessage, "des Calibres")
    End Function
#End Region

#Region " Xml "
    ''' <summary>
    ''' Fills a fresh dataset straight from the database rather than from the checked tables, so
    ''' changes not yet sent by an Update* call are not exported. Exceptions are not caught here and
    ''' reach the caller.
    ''' </summary>
    Public Sub SaveDatasXmlCadNorm(ByVal FileName As String)
        Dim Ds As New DsAcCadNorm
        ' Turned off so that child rows can be loaded before, or without, their parent rows (Alias
        ' is filled before Groupe) without constraint exceptions.
        Ds.EnforceConstraints = False
        DaCadNorm_Alias.Fill(Ds.CadNorm_Alias)
        DaCadNorm_Categorie.Fill(Ds.CadNorm_Categorie)
        DaCadNorm_Groupe.Fill(Ds.CadNorm_Groupe)
        DaCadNorm_Groupe_Alias.Fill(Ds.CadNorm_Groupe_Alias)
        ' WriteXml with a file name writes the data without its schema.
        Ds.WriteXml(FileName)
    End Sub

    ''' <summary>
    ''' Same pattern for the layer converter: models, then layers, into one file.
    ''' </summary>
    Public Sub SaveDatasXmlLyConvert(ByVal FileName As String)
        Dim Ds As New DsAcLyConvert
        Ds.EnforceConstraints = False
        DaLyConvert_Model.Fill(Ds.CadNorm_LyConvert_Model)
        DaLyConvert_Layers.Fill(Ds.CadNorm_LyConvert)
        Ds.WriteXml(FileName)
    End Sub

    ''' <summary>
    ''' Same pattern for layer isolation: groups, then layer names.
    ''' </summary>
    Public Sub SaveDatasXmlLyIsol(ByVal FileName As String)
        Dim Ds As New DsAcLyIsol
        Ds.EnforceConstraints = False
        DaLayersGrpIsol.Fill(Ds.LyIsol_GroupeName)
        DaLayersNameIsol.Fill(Ds.LyIsol_LayersName)
        Ds.WriteXml(FileName)
    End Sub
#End Region

#Region " Outils "
    ''' <summary>
    ''' Shared parent of the five Ins option and type tables. It is loaded by the first of them,
    ''' unless CtrlInsMateriel has already filled it.
    ''' </summary>
    Private Function InsMateriel() As DataTable
        Return Parent(TblInsMateriel, AddressOf DaInsMateriel.Fill)
    End Function

    ''' <summary>
    ''' The parent table, loaded first when it was not checked yet.
    ''' </summary>
    Private Function Parent(Of T As DataTable)(ByVal Table As T, ByVal Fill As Func(Of T, Integer)) As DataTable
        ' A table that already has rows (for example from its own Ctrl call) is reused as it is. A
        ' table that is empty in the database stays empty, so Fill runs again on the next call,
        ' and CtrlTable then skips the parent check.
        If Table.Rows.Count = 0 AndAlso DataBaseIsValid Then
            Fill(Table)
            ' Marks the loaded rows as unchanged so that a later UpdateTable does not see them as
            ' new rows to insert.
            Table.AcceptChanges()
        End If
        Return Table
    End Function

    ''' <summary>
    ''' Loads Table and checks its rows: a row whose ParentColumns are not a key of ParentTable is
    ''' deleted (when ParentTable has rows), empty fields take their default, and with SetCreate
    ''' the Create field is set to SELREVEL. NotDataSource when the base is not valid or the table
    ''' is empty.
    ''' </summary>
    Private Function CtrlTable(Of T As DataTable)(ByVal Table As T, ByVal Fill As Func(Of T, Integer), ByVal SetCreate As Boolean,
                                                  ByVal ParentTable As DataTable, ByVal ParentColumns As String()) As CtrlDataResult
        Dim Result As CtrlDataResult = CtrlDataResult.Success
        ' Declared outside the loop so that the row-level Catch can report the row that failed.
        Dim Row As DataRow = Nothing
        ' Reset here so that the events report counts for this table only.
        iCount = 0
        iDelete = 0
        Try
            If Not DataBaseIsValid Then
                Result = CtrlDataResult.NotDataSource
                ' Exit Try skips the loop but not the EndCtrl event below.
                Exit Try
            End If
            ' Fill returns the number of rows loaded. AcceptChanges then leaves only the edits
            ' made below for GetChanges to pick up in UpdateTable.
            Dim LenRows As Integer = Fill(Table)
            Table.AcceptChanges()
            ' An empty table counts as NotDataSource rather than Success. StartCtrl is not raised,
            ' and EndCtrl reports 0 rows and 0 deleted.
            If LenRows = 0 Then
                Result = CtrlDataResult.NotDataSource
                Exit Try
            End If

            RaiseEvent StartCtrl(LenRows)
            ' The loop runs over a copied list, so deleting or editing rows cannot disturb the
            ' enumeration of Table.Rows.
            For Each Row In Table.Rows.Cast(Of DataRow).ToList()
                Dim RefDeleted As String = String.Empty
                Try
                    ' Stopping leaves Result at Success, and the row where the loop stops is not
                    ' counted in iCount.
                    If m_StopCtrl Then Exit For
                    ' The key is built from the child's values in ParentColumns order. For
                    ' example, a pIns_Type row with CFC "A" and Materiel "B" is deleted when no
                    ' pIns_Materiel row has the key ("A", "B"). Contains needs ParentTable to have
                    ' a primary key; without one the exception lands in the row Catch.
                    If ParentTable IsNot Nothing AndAlso ParentTable.Rows.Count > 0 AndAlso
                       Not ParentTable.Rows.Contains(ParentColumns.Select(Function(c) Row(c)).ToArray()) Then
                        ' Built before Delete, because reading the fields of a deleted row throws.
                        ' Example: "A / B".
                        RefDeleted = String.Join(" / ", ParentColumns.Select(Function(c) Row(c).ToString))
                        Row.Delete()
                        iDelete += 1
                    Else
                        ' Deleted rows skip this step. AutoIncrement and ReadOnly columns are left
                        ' null, since assigning to a ReadOnly column of an existing row throws.
                        For Each Col As DataColumn In Table.Columns
                            If Row.IsNull(Col) AndAlso Not Col.AutoIncrement AndAlso Not Col.ReadOnly Then
                                Dim Value As Object = DefaultValue(Col)
                                ' Nothing keeps the field null, for types DefaultValue has no
                                ' value for.
                                If Value IsNot Nothing Then Row(Col) = Value
                            End If
                        Next
                        ' Runs after the defaults, so a null Create field may first become an
                        ' empty string and then SELREVEL. Rows that already hold SELREVEL are not
                        ' assigned.
                        If SetCreate AndAlso Table.Columns.Contains("Create") AndAlso Not CREATE_FIELD_SELREVEL.Equals(Row("Create")) Then
                            Row("Create") = CREATE_FIELD_SELREVEL
                        End If
                    End If
                Catch ex As Exception
                    ' A failing row is reported and counted, and the loop moves on to the next
                    ' row. At this point iCount is the zero-based position of that row.
                    RaiseEvent DataRowError(Me, New CtrlDataRowErrorEventArgs(Row, iCount, ex))
                End Try
                ' Counts every visited row, whether kept, deleted or failed. RefDeleted is empty
                ' unless this row was deleted.
                iCount += 1
                RaiseEvent DataRowCtrl(iCount, iDelete, RefDeleted)
            Next
        Catch ex As Exception
            ' Reached when something outside the per-row Try fails, such as Fill.
            RaiseEvent DataError(Me, New CtrlDataErrorEventArgs(CtrlDataResult.ErrorControle, ex))
            Result = CtrlDataResult.ErrorControle
        End Try
        ' Raised on every path, with the final counts and result.
        RaiseEvent EndCtrl(Me, New CtrlDataEndEventArgs(Result, iCount, iDelete))
        Return Result
    End Function

    ''' <summary>
    ''' The value an empty field takes: the column's default, else an empty text, zero or False;
    ''' Nothing (left empty) for other types.
    ''' </summary>
    Private Shared Function DefaultValue(ByVal Col As DataColumn) As Object
        ' Col.DefaultValue is DBNull.Value when the column defines no default.
        If Col.DefaultValue IsNot DBNull.Value Then Return Col.DefaultValue
        Select Case Type.GetTypeCode(Col.DataType)
            Case TypeCode.String : Return String.Empty
            Case TypeCode.Boolean : Return False
            Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                ' ChangeType gives a zero of the column's own type. For example, a Decimal column
                ' gets 0D and a Byte column gets 0 as a Byte. Char, DateTime and unsigned types
                ' fall through to Nothing.
                Return Convert.ChangeType(0, Col.DataType)
        End Select
        Return Nothing
    End Function

    Private Function UpdateTable(ByVal Table As DataTable, ByVal Update As Func(Of DataTable, Integer), ByVal ShowMessage As Boolean, ByVal What As String) As Boolean
        Try
            ' GetChanges returns Nothing when nothing changed. In that case the adapter is not
            ' called and the result is still True.
            Dim Changes As DataTable = Table.GetChanges()
            ' Only the copied changed rows, including the deleted ones, are sent. Table itself is
            ' not accepted here, so its rows keep their change state until the next Ctrl call
            ' reloads it.
            If Changes IsNot Nothing AndAlso Changes.Rows.Count > 0 Then Update(Changes)
            Return True
        Catch ex As Exception
            ' Without ShowMessage, the caller learns of the failure only through the False result.
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement " & What & " !." & vbCrLf & vbCrLf & ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return False
        End Try
    End Function
#End Region

End Class
