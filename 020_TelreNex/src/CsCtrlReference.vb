' Checks the article and insertion-option reference tables of DsPinsert and corrects them in
' memory, then writes the result back through their table adapters. The constructor points every
' adapter at the supplied OleDb connection and loads the materiel folder list once. Each Ctrl
' method fills its table and normalises folder paths through CsFileFolder. It marks a row deleted
' when its key duplicates another row, when its folder lies outside the materiel folders, or when
' its drawing file is missing, and it passes nullable columns through CsStringConverter with
' defaults. Progress goes out through the events, with counts kept in the shared iCount and
' iDelete. The matching Update method must run afterwards on the same instance, because the Ctrl
' methods change only the in-memory tables.
Imports MelviBex

Public Class CsCtrlReference

#Region "Transfert package d'insertion"

    'TABLE INSERT
    '--------------------------
    Private DaInsArticle As New DsPinsertTableAdapters.pIns_Reference_ArticleTableAdapter
    ''' <summary>
    ''' Each adapter is paired with the typed table it fills. The tables live as long as the
    ''' instance, so the Update methods later send back exactly the edits and deletions that the
    ''' Ctrl methods left in them.
    ''' </summary>
    Private TblInsArticle As New DsPinsert.pIns_Reference_ArticleDataTable

    Private DaInsOptListInsert As New DsPinsertTableAdapters.pIns_Opt_ListInsertTableAdapter
    Private TblInsOptListInsert As New DsPinsert.pIns_Opt_ListInsertDataTable

    Private DaInsMateriel As New DsPinsertTableAdapters.pIns_MaterielTableAdapter
    Private TblInsMateriel As New DsPinsert.pIns_MaterielDataTable
    ''' <summary>
    ''' This count is taken once in the constructor and is never refreshed. When it is zero, both
    ''' Ctrl methods skip the materiel folder check entirely.
    ''' </summary>
    Private InsMaterielRowsCount As Integer

#End Region

#Region "Déclaration Membres"

    'CTRL DB
    '--------------------------
    Private m_DbSourceDataOleDbConnection As CsDatasOleDbConnection

    Private m_DbSourceName As String
    Private m_DbSourceVersion As String
    Private m_DataBaseIsValid As Boolean
    Private m_DataSetup As Boolean

    Private iError As Boolean = False
    ''' <summary>
    ''' Both Ctrl methods share these counters and reset them at their start. EndCtrl and
    ''' DataRowCtrl report the values of whichever run is current.
    ''' </summary>
    Private iCount As Integer = 0
    Private iDelete As Integer = 0

    Private m_DataTableSource As DataTable
    Private m_DataTableCible As DataTable
    Private m_CtrlDataResult As CtrlDataResult
    ''' <summary>
    ''' The flag is read at the top of each row, and neither Ctrl method resets it. Once it is set
    ''' to True, later runs leave their loop at the first non-deleted row until the flag is set back
    ''' to False.
    ''' </summary>
    Private m_StopCtrl As Boolean


#End Region

#Region "Evènements"

    Public Event DataError(ByVal sender As Object, ByVal e As CtrlDataErrorEventArgs)
    Public Event DataRowError(ByVal sender As Object, ByVal e As CtrlDataRowErrorEventArgs)
    Public Event StartCtrl(ByVal RowsCount As Integer)
    Public Event EndCtrl(ByVal Sender As Object, ByVal e As CtrlDataEndEventArgs)

    ''' <summary>
    ''' This event is raised once per row, including rows skipped because they are already deleted.
    ''' It carries the running totals and, when the current row was removed, the reason text;
    ''' otherwise that text is empty.
    ''' </summary>
    Public Event DataRowCtrl(ByVal RowsCount As Integer, ByVal RowsDeleted As Integer, ByVal RefDeleted As String)
    Public Event Status(ByVal CurrentSymbole As String)

#End Region

#Region "Constantes"

    Public Const CREATE_FIELD_USER As String = "USER"

#End Region

#Region "Contructeur"

    ''' <summary>
    ''' The name, version and validity of the database are copied from the connection here. Those
    ''' properties return these copies, while the Ctrl methods re-read the connection's validity
    ''' each time they run.
    ''' </summary>
    Sub New(ByVal DataOleDbConnection As CsDatasOleDbConnection, ByVal DataSetup As Boolean)
        MyBase.New()

        m_DbSourceDataOleDbConnection = DataOleDbConnection

        m_DbSourceName = m_DbSourceDataOleDbConnection.DataBaseName
        m_DbSourceVersion = m_DbSourceDataOleDbConnection.VersionDataBase
        m_DataBaseIsValid = m_DbSourceDataOleDbConnection.DataBaseIsValid
        m_DataSetup = DataSetup

        ' The adapters must receive their connection before the first Fill on the next line, which
        ' loads the materiel folders used by AsFolderPath.
        InitDataAdapter()
        InsMaterielRowsCount = DaInsMateriel.Fill(TblInsMateriel)

        ObjCsArticle = New CsCatalogueOleDbServer(True, True)

    End Sub

#End Region

#Region "Propriétés"

    Public ReadOnly Property DbSourceName() As String
        Get
            Return m_DbSourceName
        End Get
    End Property

    Public ReadOnly Property DbSourceDataOleDbConnection() As CsDatasOleDbConnection
        Get
            Return m_DbSourceDataOleDbConnection
        End Get
    End Property

    Public ReadOnly Property DbSourceVersion() As String
        Get
            Return m_DbSourceVersion
        End Get
    End Property

    Public ReadOnly Property DataBaseIsValid() As Boolean
        Get
            Return m_DataBaseIsValid
        End Get
    End Property

    Public Property ImpDataResult() As CtrlDataResult
        Get
            Return m_CtrlDataResult
        End Get
        Set(ByVal Value As CtrlDataResult)

            m_CtrlDataResult = Value
        End Set
    End Property

    Public Property StopCtrl() As Boolean
        Get
            Return m_StopCtrl
        End Get
        Set(ByVal Value As Boolean)
            m_StopCtrl = Value
            ' DoEvents lets pending UI messages run when the flag changes, so a loop running on
            ' the UI thread can pick up the change at its next row.
            System.Windows.Forms.Application.DoEvents()
        End Set
    End Property


    Public Property DataSetup() As Boolean
        Get
            Return m_DataSetup
        End Get
        Set(ByVal Value As Boolean)
            m_DataSetup = Value
        End Set
    End Property

#End Region

#Region " Méthodes "
#Region " Méthodes Privées "
#Region " Reference Article "
    Private ObjCsArticle As CsCatalogueOleDbServer
    Private m_RefDeleted As String

    ''' <summary>
    ''' The result is Success unless the database is invalid or the table is empty (NotDataSource),
    ''' or an error escapes the row loop (ErrorControle). EndCtrl is raised in every case, including
    ''' the early exits.
    ''' </summary>
    Public Function CtrlInsReferenceArticle(ByVal UpdateDesignation As Boolean) As CtrlDataResult
        Dim CtrlDataResult As CtrlDataResult = CtrlDataResult.Success
        Dim Article_DataRow As DataRow
        Dim Article_LenRows As Integer


        Dim RefDeleted As String = String.Empty
        Dim Article_Prix_DataSource As String = String.Empty
        Dim Dessin As String = String.Empty
        Dim NoArticle As String = String.Empty
        Dim ArticleInsertRow As DsPinsert.pIns_Reference_ArticleRow = Nothing
        Dim Article_FolderPath As String = String.Empty


        '---------------------------------------------
        Try
            iCount = 0
            iDelete = 0

            RefDeleted = String.Empty

            If Not (m_DbSourceDataOleDbConnection.DataBaseIsValid) Then
                CtrlDataResult = CtrlDataResult.NotDataSource
                Exit Try
            End If
            Article_LenRows = DaInsArticle.Fill(TblInsArticle)
            ' AcceptChanges makes every loaded row Unchanged. Delete then only marks a row as
            ' Deleted instead of removing it, which keeps the For Each enumeration valid, and
            ' GetChanges in the Update methods later returns only what this loop altered.
            TblInsArticle.AcceptChanges()

            If Article_LenRows = 0 Then
                CtrlDataResult = CtrlDataResult.NotDataSource
                Exit Try
            End If
            Article_Prix_DataSource = String.Empty
            Dessin = String.Empty
            NoArticle = String.Empty
            ArticleInsertRow = Nothing

            Dim pathSourceFileName As String = String.Empty

            CsFileFolder.GetBiblioPath()
            Dim pathDestFileName As String = String.Empty

            RaiseEvent StartCtrl(Article_LenRows)

            For Each ArticleInsertRow In TblInsArticle
                RefDeleted = String.Empty
                If Not (ArticleInsertRow.RowState = DataRowState.Deleted) Then
                    Try
                        ' Exit For leaves the loop before the counter increments, so the row being
                        ' examined is neither counted nor reported.
                        If (m_StopCtrl) Then Exit For
                        Dim InsFolderPath As String = CsFileFolder.FormatBiblioFolderPath(ArticleInsertRow.FolderPath)
                        If Not (InsFolderPath.Equals(ArticleInsertRow.FolderPath)) Then
                            ' Contains searches by the primary key, so it needs the key to be
                            ' these four columns in this order. If the normalised path already
                            ' exists under the same drawing, tarif and article number, this row is
                            ' a duplicate and is deleted; otherwise it takes the normalised path.
                            If Not (TblInsArticle.Rows.Contains(New Object() {InsFolderPath, ArticleInsertRow.DwgName, ArticleInsertRow.Tarif, ArticleInsertRow.NoArticle})) Then
                                ArticleInsertRow.FolderPath = InsFolderPath
                            Else
                                ArticleInsertRow.Delete()
                                iDelete += 1
                                RefDeleted = "Article : " & InsFolderPath
                            End If
                        End If
                        ' The check runs only when materiel folders exist and DataSetup is set. It
                        ' tests InsFolderPath, which equals FolderPath whenever normalisation
                        ' changed nothing.
                        If Not (ArticleInsertRow.RowState = DataRowState.Deleted) AndAlso (InsMaterielRowsCount > 0 And m_DataSetup) Then
                            If Not (AsFolderPath(InsFolderPath)) Then
                                ArticleInsertRow.Delete()
                                iDelete += 1
                                RefDeleted = "Article : " & InsFolderPath
                            End If
                        End If

                        If Not (ArticleInsertRow.RowState = DataRowState.Deleted) Then
                            Dessin = CsStringConverter.ConvertDBNull(Of String)(ArticleInsertRow.DwgName, String.Empty)
                            Article_Prix_DataSource = CsStringConverter.ConvertDBNull(Of String)(ArticleInsertRow.Tarif, String.Empty)
                            NoArticle = CsStringConverter.ConvertDBNull(Of String)(ArticleInsertRow.NoArticle, String.Empty)
                            ' The drawing location is built by combining the folder, after
                            ' SubsPathBiblio is applied, with DwgName. When the file is missing,
                            ' the reason reported is this full path rather than the "Article : "
                            ' prefix.
                            pathDestFileName = System.IO.Path.Combine(CsFileFolder.SubsPathBiblio(ArticleInsertRow.FolderPath), ArticleInsertRow.DwgName)
                            RaiseEvent Status(pathDestFileName)
                            If Not (System.IO.File.Exists(pathDestFileName)) Then
                                ArticleInsertRow.Delete()
                                iDelete += 1
                                RefDeleted = pathDestFileName
                            Else
                                With ArticleInsertRow
                                    .Désignation = CsStringConverter.ConvertDBNull(Of String)(.Désignation, String.Empty)
                                    .Dimension = CsStringConverter.ConvertDBNull(Of String)(.Dimension, String.Empty)
                                    .TexteEti = CsStringConverter.ConvertDBNull(Of String)(.TexteEti, String.Empty)
                                    .Qte = CsStringConverter.ConvertDBNull(Of Single)(.Qte, 0)
                                    .NoPrincipal = CsStringConverter.ConvertDBNull(Of Boolean)(.NoPrincipal, False)

                                    ' The catalogue is queried only when a designation update is
                                    ' requested. It uses the tarif and article number that were
                                    ' read before the null columns were filled.
                                    If (UpdateDesignation = True) Then
                                        Article_DataRow = ObjCsArticle.GetNoArticle(Article_Prix_DataSource, NoArticle)
                                        If Not (Article_DataRow Is Nothing) Then

                                            Dim vDesignation As String = Article_DataRow.Item("Désignation").ToString
                                            ' The designation is capped at 255 characters. For
                                            ' example, a 300-character catalogue designation keeps
                                            ' only characters 0 to 254.
                                            If (vDesignation.Length > 255) Then
                                                .Désignation = vDesignation.Substring(0, 255)
                                            Else
                                                .Désignation = vDesignation
                                            End If

                                            ' PrixRows is read right after GetNoArticle on the
                                            ' same catalogue object. The first price row supplies
                                            ' the dimension; when there is no price row, the
                                            ' dimension filled in above stays.
                                            Dim Article_Prix_Rows() As DsCatalogue.Article_PrixRow = ObjCsArticle.PrixRows
                                            If Not (Article_Prix_Rows Is Nothing) Then
                                                If (Article_Prix_Rows.Length > 0) Then
                                                    Dim Article_Prix_Row As DsCatalogue.Article_PrixRow = Article_Prix_Rows(0)
                                                    .Dimension = Article_Prix_Row.Dimension
                                                End If
                                            End If

                                        End If
                                    End If
                                End With
                            End If
                        End If
                    Catch ex As Exception
                        ' An error on one row is reported with that row and its index, and the
                        ' loop goes on. The row is still counted below.
                        RaiseEvent DataRowError(Me, New CtrlDataRowErrorEventArgs(ArticleInsertRow, iCount, ex))
                    End Try
                End If
                iCount += 1
                RaiseEvent DataRowCtrl(iCount, iDelete, RefDeleted)
            Next

        Catch ex As Exception
            ' Only errors outside the per-row Try reach this handler, for example a failing Fill.
            ' The counts reported afterwards stop wherever the run stopped.
            RaiseEvent DataError(Me, New CtrlDataErrorEventArgs(CtrlDataResult.ErrorControle, ex))
            CtrlDataResult = CtrlDataResult.ErrorControle
        End Try
        '---------------------------------------------
        RaiseEvent EndCtrl(Me, New CtrlDataEndEventArgs(CtrlDataResult, iCount, iDelete))

        Return CtrlDataResult

    End Function

#End Region

#Region " Insert Opt "
    ''' <summary>
    ''' The flow is the same as for articles, except the duplicate key has two columns (FolderPath
    ''' and DwgName) and the reason prefix is "Options : ". No catalogue lookup takes place.
    ''' </summary>
    Public Function CtrlInsOptInsert() As CtrlDataResult
        Dim CtrlDataResult As CtrlDataResult = CtrlDataResult.Success
        Dim LenRows As Integer

        Dim OptRefDeleted As String = String.Empty

        Dim InsOptInsertRow As DsPinsert.pIns_Opt_ListInsertRow = Nothing

        Dim InsOptFolderPath As String = String.Empty
        Dim InsOptInsertFile As String = String.Empty

        '---------------------------------------------
        Try
            iCount = 0
            iDelete = 0
            OptRefDeleted = String.Empty

            If Not (m_DbSourceDataOleDbConnection.DataBaseIsValid) Then
                CtrlDataResult = CtrlDataResult.NotDataSource
                Exit Try
            End If
            LenRows = DaInsOptListInsert.Fill(TblInsOptListInsert)
            TblInsOptListInsert.AcceptChanges()

            If LenRows = 0 Then
                CtrlDataResult = CtrlDataResult.NotDataSource
                Exit Try
            End If

            InsOptInsertRow = Nothing
            InsOptInsertFile = String.Empty

            Dim pathSourceFileName As String = String.Empty

            CsFileFolder.GetBiblioPath()
            Dim pathDestFileName As String = String.Empty

            RaiseEvent StartCtrl(LenRows)
            For Each InsOptInsertRow In TblInsOptListInsert
                OptRefDeleted = String.Empty
                If Not (InsOptInsertRow.RowState = DataRowState.Deleted) Then
                    Try
                        If (m_StopCtrl) Then Exit For

                        InsOptFolderPath = CsFileFolder.FormatBiblioFolderPath(InsOptInsertRow.FolderPath)
                        If Not (InsOptFolderPath.Equals(InsOptInsertRow.FolderPath)) Then
                            ' A row whose normalised path collides with an existing row of the
                            ' same drawing is deleted. Otherwise its FolderPath is rewritten,
                            ' which changes its key.
                            If Not (TblInsOptListInsert.Rows.Contains(New Object() {InsOptFolderPath, InsOptInsertRow.DwgName})) Then
                                InsOptInsertRow.FolderPath = InsOptFolderPath
                            Else
                                InsOptInsertRow.Delete()
                                iDelete += 1
                                OptRefDeleted = "Options : " & InsOptFolderPath
                            End If
                        End If
                        If Not (InsOptInsertRow.RowState = DataRowState.Deleted) AndAlso (InsMaterielRowsCount > 0 And m_DataSetup) Then
                            If Not (AsFolderPath(InsOptFolderPath)) Then
                                InsOptInsertRow.Delete()
                                iDelete += 1
                                OptRefDeleted = "Options : " & InsOptFolderPath
                            End If
                        End If


                        If Not (InsOptInsertRow.RowState = DataRowState.Deleted) Then
                            InsOptInsertFile = System.IO.Path.Combine(CsFileFolder.SubsPathBiblio(InsOptInsertRow.FolderPath), InsOptInsertRow.DwgName)
                            RaiseEvent Status(InsOptInsertFile)
                            If Not (System.IO.File.Exists(InsOptInsertFile)) Then
                                InsOptInsertRow.Delete()
                                iDelete += 1
                                OptRefDeleted = InsOptInsertFile
                            Else
                                With InsOptInsertRow
                                    .IsDynamic = CsStringConverter.ConvertDBNull(Of Boolean)(.IsDynamic, False)
                                    .IsSoudure = CsStringConverter.ConvertDBNull(Of Boolean)(.IsSoudure, False)
                                    .DynBlockName = CsStringConverter.ConvertDBNull(Of String)(.DynBlockName, String.Empty)
                                    ' OptRotate is the only flag here whose default is True; all
                                    ' the other option flags default to False.
                                    .OptRotate = CsStringConverter.ConvertDBNull(Of Boolean)(.OptRotate, True)
                                    .OptMirror = CsStringConverter.ConvertDBNull(Of Boolean)(.OptMirror, False)
                                    .OptMove = CsStringConverter.ConvertDBNull(Of Boolean)(.OptMove, False)
                                    .OptMoveRef = CsStringConverter.ConvertDBNull(Of Boolean)(.OptMoveRef, False)
                                    .OptExplode = CsStringConverter.ConvertDBNull(Of Boolean)(.OptExplode, False)
                                    .InsToLayer = CsStringConverter.ConvertDBNull(Of Boolean)(.InsToLayer, False)
                                    .InsItemUse = CsStringConverter.ConvertDBNull(Of Integer)(.InsItemUse, 0)
                                    ' ConvertDBNullOrEmpty is used here, so an empty item name is
                                    ' replaced with "0" as well as a null one.
                                    .InsItemName = CsStringConverter.ConvertDBNullOrEmpty(Of String)(.InsItemName, "0")
                                End With
                            End If
                        End If
                    Catch ex As Exception
                        RaiseEvent DataRowError(Me, New CtrlDataRowErrorEventArgs(InsOptInsertRow, iCount, ex))
                    End Try
                End If
                iCount += 1
                RaiseEvent DataRowCtrl(iCount, iDelete, OptRefDeleted)
            Next

        Catch ex As Exception
            RaiseEvent DataError(Me, New CtrlDataErrorEventArgs(CtrlDataResult.ErrorControle, ex))
            CtrlDataResult = CtrlDataResult.ErrorControle
        End Try
        '---------------------------------------------
        RaiseEvent EndCtrl(Me, New CtrlDataEndEventArgs(CtrlDataResult, iCount, iDelete))

        Return CtrlDataResult

    End Function

#End Region

#End Region

#Region " Update "
    ''' <summary>
    ''' The return value is False only when an exception is raised. If the Update throws,
    ''' AcceptChanges is skipped, so the pending changes stay in TblInsArticle.
    ''' </summary>
    Public Function UpdateInsReferenceArticle(ByVal ShowMessage As Boolean) As Boolean
        Dim ReturnValue As Boolean = True
        Try
            ' GetChanges returns Nothing when nothing changed. Deleted rows are included, so
            ' Update removes them from the database. The update runs on this copy, and
            ' TblInsArticle accepts its changes once the update succeeds.
            Dim UpdateTable As DsPinsert.pIns_Reference_ArticleDataTable = CType(TblInsArticle.GetChanges(), DsPinsert.pIns_Reference_ArticleDataTable)

            If Not UpdateTable Is Nothing AndAlso UpdateTable.Count > 0 Then
                DaInsArticle.Update(UpdateTable)
                TblInsArticle.AcceptChanges()
            End If

        Catch ex As Exception
            ' With ShowMessage False, the caller learns of the failure only through the returned
            ' False.
            ReturnValue = False
            If (ShowMessage = True) Then
                System.Windows.Forms.MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Références d'Article !." & vbCrLf & vbCrLf & ex.Message, "Update Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            End If
        End Try

        Return ReturnValue

    End Function

    ''' <summary>
    ''' This pairs with CtrlInsOptInsert and reports success or failure in the same way as
    ''' UpdateInsReferenceArticle.
    ''' </summary>
    Public Function UpdateInsOptInsert(ByVal ShowMessage As Boolean) As Boolean
        Dim ReturnValue As Boolean = True
        Try
            ' Same rule as for articles: Nothing when unchanged, deletions are sent too, and the
            ' table accepts its changes once the update succeeds.
            Dim UpdateTable As DsPinsert.pIns_Opt_ListInsertDataTable = CType(TblInsOptListInsert.GetChanges(), DsPinsert.pIns_Opt_ListInsertDataTable)

            If Not UpdateTable Is Nothing AndAlso UpdateTable.Count > 0 Then
                DaInsOptListInsert.Update(UpdateTable)
                TblInsOptListInsert.AcceptChanges()
            End If
        Catch ex As Exception
            ReturnValue = False
            If (ShowMessage = True) Then
                System.Windows.Forms.MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Options d'insertion !." & vbCrLf & vbCrLf & ex.Message, "Update Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            End If
        End Try

        Return ReturnValue

    End Function

#End Region

#Region " AsFolderPath "
    Private Function AsFolderPath(ByVal FolderPath As String) As Boolean

        For Each rowCtrl As DsPinsert.pIns_MaterielRow In TblInsMateriel
            ' The test is a case-insensitive prefix match under the current culture, with no
            ' separator boundary. For example, a materiel folder "C:\Lib\Pomp" accepts both
            ' "c:\lib\pomp\a" and "C:\Lib\Pompe".
            If (FolderPath.StartsWith(rowCtrl.FolderPath, StringComparison.CurrentCultureIgnoreCase)) Then
                Return True
            End If
        Next
        ' The function also returns False when the materiel table is empty, but both callers skip
        ' it in that case.
        Return False
    End Function
#End Region

    ''' <summary>
    ''' This is public, so it can be called again to rebind all three adapters after the connection
    ''' object's Connection changes.
    ''' </summary>
    Public Sub InitDataAdapter()
        DaInsArticle.Connection = m_DbSourceDataOleDbConnection.Connection
        DaInsOptListInsert.Connection = m_DbSourceDataOleDbConnection.Connection
        DaInsMateriel.Connection = m_DbSourceDataOleDbConnection.Connection
    End Sub
#End Region

End Class
