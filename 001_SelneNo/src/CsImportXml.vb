' Merges the rows of a Pinsert.xml file into database tables that share one typed dataset,
' DsPinsert. The constructor finds the XML folder and loads the file into a source dataset. It
' takes a connection from CsDatasOleDbConnection and then runs five Maj methods in a fixed order.
' Each Maj method fills one target table from the database through its table adapter, then copies
' new or changed source rows into it by primary key. If anything changed, it calls the matching
' Update method to write those rows back. Option Compare Text makes = and <> on strings in this
' file case-insensitive.
Option Compare Text

Imports System.Data.Common
Imports System.Data.OleDb
Imports TelreNex.DsPinsert
Imports TelreNex.DsPinsertTableAdapters

Imports TelreNex

Public Class CsImportXml
    Private WithEvents ImportObj As CsImportData
    Private WithEvents ObjPinsertServer As CsPinsertOleDbServer

    Private m_DataBaseName As String
    Private m_VersionDataBase As String
    Private m_DataBaseIsValid As Boolean
    ''' <summary>
    ''' Set in the constructor and assigned to each table adapter's Connection just before its Fill,
    ''' so all the adapters in use share this one connection.
    ''' </summary>
    Private m_CnDatas As OleDbConnection

    Private m_XmlDataPath As String
    'Information : GetXmlDatasPath retourne le chemin du dossier des fichiers .xml
    Private m_AssemblyPath As String

    ''' <summary>
    ''' True only when the XML folder name is non-empty and Pinsert.xml exists in it. When False,
    ''' the source dataset stays Nothing and the constructor stops before any merge.
    ''' </summary>
    Private m_Success As Boolean

    Private m_PinsertXmlData As String
    ''' <summary>
    ''' Filled from Pinsert.xml and only read from; its rows are the values pushed to the database.
    ''' </summary>
    Private m_DsPinsert_Source As DsPinsert
    ''' <summary>
    ''' Starts empty; each Maj method fills one of its tables from the database and edits it in
    ''' memory. Both datasets are DsPinsert, so source and target columns line up by position.
    ''' </summary>
    Private m_DsPinsert_Cible As DsPinsert
    ''' <summary>
    ''' Each adapter reads and writes one target table. Its Connection is set in the matching Maj
    ''' method, not at creation.
    ''' </summary>
    Private DaInsMateriel As New pIns_MaterielTableAdapter
    Private TblInsMateriel As pIns_MaterielDataTable
    Private DaInsOptMateriel As New pIns_Opt_MaterielTableAdapter
    Private TblInsOptMateriel As pIns_Opt_MaterielDataTable
    Private DaInsType As New pIns_TypeTableAdapter
    Private TblInsType As pIns_TypeDataTable
    Private DaInsOptType As New pIns_Opt_TypeTableAdapter
    Private TblInsOptType As pIns_Opt_TypeDataTable
    Private DaInsTypeSymbole As New pIns_TypeSymboleTableAdapter
    Private TblInsTypeSymbole As pIns_TypeSymboleDataTable
    Private DaInsOptTypeSymbole As New pIns_Opt_TypeSymboleTableAdapter
    Private TblInsOptTypeSymbole As pIns_Opt_TypeSymboleDataTable
    Private DaInsArticle As New pIns_Reference_ArticleTableAdapter
    Private TblInsArticle As pIns_Reference_ArticleDataTable
    Private DaInsOptInsert As New pIns_Opt_ListInsertTableAdapter
    Private TblInsOptInsert As pIns_Opt_ListInsertDataTable

    ''' <summary>
    ''' All the work happens on construction: when Pinsert.xml is found, the merges have run and any
    ''' changes are saved by the time New returns.
    ''' </summary>
    Public Sub New()

        MyBase.New()
        XmlDataPath = CsMain.GetXmlDatasPath()
        ' GetXmlDatasPath may return a folder that does not exist; only emptiness is tested here,
        ' and the File.Exists call decides success.
        If XmlDataPath <> String.Empty Then
            PinsertXmlData = IO.Path.Combine(XmlDataPath, "Pinsert.xml")
            m_Success = IO.File.Exists(PinsertXmlData)
        End If

        If m_Success Then
            m_DsPinsert_Source = New DsPinsert
            m_DsPinsert_Source.ReadXml(PinsertXmlData)
        End If

        ' Runs whether or not the XML was found, so the database fields are set even when no merge
        ' follows.
        With New CsDatasOleDbConnection(True)
            m_DsPinsert_Cible = New DsPinsert
            m_DataBaseName = .DataBaseName
            m_VersionDataBase = .VersionDataBase
            m_DataBaseIsValid = .DataBaseIsValid
            m_CnDatas = .Connection
        End With

        ' The order matters: MajInsOptMateriel checks each key against the target pIns_Materiel,
        ' which MajInsMateriel has just filled and merged. The returned Booleans are ignored, so a
        ' step that shows an error does not stop the later ones.
        If Not m_Success Then Exit Sub
        MajInsMateriel()
        MajInsOptMateriel()
        MajInsType()
        MajInsTypeSymbole()
        MajInsArticle()

    End Sub

    Public Property PinsertXmlData As String
        Get
            Return m_PinsertXmlData
        End Get
        Set(value As String)
            m_PinsertXmlData = value
        End Set
    End Property

    Public Property XmlDataPath As String
        Get
            Return m_XmlDataPath
        End Get
        Set(value As String)
            m_XmlDataPath = value
        End Set
    End Property

    ''' <summary>
    ''' Merges source pIns_Materiel into the target by the key CFC, Materiel. Rows whose values
    ''' differ are overwritten, missing keys are added, equal rows are left alone, and changes are
    ''' saved once at the end. Returns True on success; on an error it shows a message box and
    ''' returns the default False.
    ''' </summary>
    Private Function MajInsMateriel() As Boolean
        With DaInsMateriel
            ' Fill runs outside the Try, so a database read error leaves this method, and the
            ' constructor, as an exception rather than a message box.
            .Connection = m_CnDatas
            .Fill(m_DsPinsert_Cible.pIns_Materiel)
        End With

        Try

            ' Runs only when the source table holds rows.
            If m_DsPinsert_Source.pIns_Materiel.Count > 0 Then
                Dim strCfc As String = String.Empty
                Dim strMateriel As String = String.Empty
                ' Holds the key values in the order of the target's primary key columns, which
                ' Rows.Contains expects. They are ToString results, so a DBNull key value becomes
                ' an empty string.
                Dim aKey(1) As Object
                ' DataRowComparer.Default compares two rows column by column by value, so a row
                ' counts as changed only when some field differs.
                Dim comparer As IEqualityComparer(Of DataRow) = DataRowComparer.Default
                Dim NewRow As pIns_MaterielRow = Nothing
                Dim i, nRows As Integer

                nRows = 0
                With m_DsPinsert_Source.pIns_Materiel

                    For i = 0 To .Rows.Count - 1
                        strCfc = .Rows(i).Item("CFC").ToString
                        strMateriel = .Rows(i).Item("Materiel").ToString
                        aKey(0) = strCfc
                        aKey(1) = strMateriel

                        ' Example: take three source rows, one equal to its target row, one
                        ' differing in a non-key column and one with a new key. nRows ends at 2,
                        ' and UpdateInsMateriel sends one modified and one added row.
                        If m_DsPinsert_Cible.pIns_Materiel.Rows.Contains(aKey) Then
                            ' Contains has just confirmed the key, so the typed Find returns the
                            ' existing row for the same strings.
                            Dim RowClient As pIns_MaterielRow = m_DsPinsert_Cible.pIns_Materiel.FindByCFCMateriel(strCfc, strMateriel)

                            If Not comparer.Equals(RowClient, .Rows(i)) Then
                                ' Replacing the whole ItemArray copies every value by position and
                                ' marks the target row Modified, so Update issues an update for
                                ' it.
                                RowClient.ItemArray = .Rows(i).ItemArray
                                nRows += 1
                            End If
                        Else
                            'Ajout d'un enregistrement
                            NewRow = CType(m_DsPinsert_Cible.pIns_Materiel.NewRow, pIns_MaterielRow)
                            NewRow.ItemArray = .Rows(i).ItemArray
                            ' The row enters the table as Added, so Update inserts it.
                            m_DsPinsert_Cible.pIns_Materiel.Rows.Add(NewRow)
                            nRows += 1
                        End If

                    Next
                    ' The save is skipped when every source row already matched, avoiding a write
                    ' to the database.
                    If nRows > 0 Then UpdateInsMateriel()
                End With
            End If
            ' Also reached when the source table is empty, which returns True without writing
            ' anything.
            Return True

        Catch ex As Exception
            MessageBox.Show("Erreur : " & ex.Message, "MajInsMateriel")
        End Try
    End Function

    ''' <summary>
    ''' Sends only rows with pending changes. GetChanges returns Nothing when there are none, hence
    ''' the Nothing test. Any failure is rethrown as a new exception carrying only this method's
    ''' name, which the calling Maj method then shows in its message box.
    ''' </summary>
    Public Function UpdateInsMateriel() As Boolean
        Try

            Dim DtChanges As pIns_MaterielDataTable

            DtChanges = m_DsPinsert_Cible.pIns_Materiel.GetChanges
            If Not DtChanges Is Nothing AndAlso DtChanges.Count > 0 Then
                DaInsMateriel.Update(DtChanges)
            End If

            Return True
        Catch ex As Exception
            Throw New Exception("UpdateInsMateriel : Une exception s'est produite.")
        End Try
    End Function

    ''' <summary>
    ''' Same merge for pIns_Opt_Materiel, except that a row is only updated or added when the target
    ''' pIns_Materiel holds the same CFC and Materiel key.
    ''' </summary>
    Private Function MajInsOptMateriel() As Boolean
        With DaInsOptMateriel
            .Connection = m_CnDatas
            .Fill(m_DsPinsert_Cible.pIns_Opt_Materiel)
        End With

        Try

            If m_DsPinsert_Source.pIns_Opt_Materiel.Count > 0 Then
                Dim strCfc As String = String.Empty
                Dim strMateriel As String = String.Empty
                Dim aKey(1) As Object
                Dim comparer As IEqualityComparer(Of DataRow) = DataRowComparer.Default
                Dim NewRow As pIns_Opt_MaterielRow = Nothing
                Dim i, nRows As Integer

                nRows = 0
                With m_DsPinsert_Source.pIns_Opt_Materiel

                    For i = 0 To .Rows.Count - 1
                        strCfc = .Rows(i).Item("CFC").ToString
                        strMateriel = .Rows(i).Item("Materiel").ToString
                        aKey(0) = strCfc
                        aKey(1) = strMateriel

                        'pIns_Opt_Materiel doit avoir le même enregidtrement
                        If m_DsPinsert_Cible.pIns_Opt_Materiel.Rows.Contains(aKey) And m_DsPinsert_Cible.pIns_Materiel.Rows.Contains(aKey) Then
                            Dim RowClient As pIns_Opt_MaterielRow = m_DsPinsert_Cible.pIns_Opt_Materiel.FindByCFCMateriel(strCfc, strMateriel)

                            If Not comparer.Equals(RowClient, .Rows(i)) Then
                                RowClient.ItemArray = .Rows(i).ItemArray
                                nRows += 1
                            End If

                            'Ajouter
                        ElseIf m_DsPinsert_Cible.pIns_Materiel.Rows.Contains(aKey) Then
                            NewRow = CType(m_DsPinsert_Cible.pIns_Opt_Materiel.NewRow, pIns_Opt_MaterielRow)
                            NewRow.ItemArray = .Rows(i).ItemArray
                            m_DsPinsert_Cible.pIns_Opt_Materiel.Rows.Add(NewRow)
                            nRows += 1
                        End If

                    Next
                    If nRows > 0 Then UpdateInsOptMateriel()
                End With
            End If
            Return True

        Catch ex As Exception
            MessageBox.Show("Erreur : " & ex.Message, "MajInsOptMateriel")
        End Try
    End Function

    ''' <summary>
    ''' Same pattern as UpdateInsMateriel, applied to the pIns_Opt_Materiel changes.
    ''' </summary>
    Public Function UpdateInsOptMateriel() As Boolean
        Try

            Dim DtChanges As pIns_Opt_MaterielDataTable

            DtChanges = m_DsPinsert_Cible.pIns_Opt_Materiel.GetChanges
            If Not DtChanges Is Nothing AndAlso DtChanges.Count > 0 Then
                DaInsOptMateriel.Update(DtChanges)
            End If

            Return True
        Catch ex As Exception
            Throw New Exception("UpdateInsOptMateriel : Une exception s'est produite.")
        End Try

    End Function

    ''' <summary>
    ''' Same merge on pIns_Type with the three-column key CFC, Materiel, Type. Unlike the options
    ''' table, there is no check against pIns_Materiel.
    ''' </summary>
    Private Function MajInsType() As Boolean
        With DaInsType
            .Connection = m_CnDatas
            .Fill(m_DsPinsert_Cible.pIns_Type)
        End With

        Try

            If m_DsPinsert_Source.pIns_Type.Count > 0 Then
                Dim strCfc As String = String.Empty
                Dim strMateriel As String = String.Empty
                Dim strType As String = String.Empty
                ' Three slots, one per key column, filled in primary key order.
                Dim aKey(2) As Object
                Dim comparer As IEqualityComparer(Of DataRow) = DataRowComparer.Default
                Dim NewRow As pIns_TypeRow = Nothing
                Dim i, nRows As Integer

                nRows = 0
                With m_DsPinsert_Source.pIns_Type

                    For i = 0 To .Rows.Count - 1
                        strCfc = .Rows(i).Item("CFC").ToString
                        strMateriel = .Rows(i).Item("Materiel").ToString
                        strType = .Rows(i).Item("Type").ToString
                        aKey(0) = strCfc
                        aKey(1) = strMateriel
                        aKey(2) = strType

                        If m_DsPinsert_Cible.pIns_Type.Rows.Contains(aKey) Then
                            Dim RowClient As pIns_TypeRow = m_DsPinsert_Cible.pIns_Type.FindByCFCMaterielType(strCfc, strMateriel, strType)

                            If Not comparer.Equals(RowClient, .Rows(i)) Then
                                RowClient.ItemArray = .Rows(i).ItemArray
                                nRows += 1
                            End If
                        Else
                            'Ajout d'un enregistrement
                            NewRow = CType(m_DsPinsert_Cible.pIns_Type.NewRow, pIns_TypeRow)
                            NewRow.ItemArray = .Rows(i).ItemArray
                            m_DsPinsert_Cible.pIns_Type.Rows.Add(NewRow)
                            nRows += 1
                        End If
                    Next

                    If nRows > 0 Then UpdateInsType()
                End With
            End If
            Return True


        Catch ex As Exception
            MessageBox.Show("Erreur : " & ex.Message, "MajInsType")
        End Try
    End Function

    ''' <summary>
    ''' Writes the pIns_Type changes; any failure becomes an exception naming only this method.
    ''' </summary>
    Public Function UpdateInsType() As Boolean
        Try
            Dim DtChanges As pIns_TypeDataTable
            DtChanges = m_DsPinsert_Cible.pIns_Type.GetChanges
            If Not DtChanges Is Nothing AndAlso DtChanges.Count > 0 Then
                DaInsType.Update(DtChanges)
            End If

            Return True
        Catch ex As Exception
            Throw New Exception("UpdateInsType : Une exception s'est produite.")
        End Try
    End Function

    ''' <summary>
    ''' Four-column key CFC, Materiel, Type, TypeSymbole; otherwise identical to MajInsType, with no
    ''' check against pIns_Type.
    ''' </summary>
    Private Function MajInsTypeSymbole() As Boolean
        With DaInsTypeSymbole
            .Connection = m_CnDatas
            .Fill(m_DsPinsert_Cible.pIns_TypeSymbole)
        End With

        Try

            If m_DsPinsert_Source.pIns_TypeSymbole.Count > 0 Then
                Dim strCfc As String = String.Empty
                Dim strMateriel As String = String.Empty
                Dim strType As String = String.Empty
                Dim strTypeSymbole As String = String.Empty
                Dim aKey(3) As Object
                Dim comparer As IEqualityComparer(Of DataRow) = DataRowComparer.Default
                Dim NewRow As pIns_TypeSymboleRow = Nothing
                Dim i, nRows As Integer

                nRows = 0
                With m_DsPinsert_Source.pIns_TypeSymbole

                    For i = 0 To .Rows.Count - 1
                        strCfc = .Rows(i).Item("CFC").ToString
                        strMateriel = .Rows(i).Item("Materiel").ToString
                        strType = .Rows(i).Item("Type").ToString
                        strTypeSymbole = .Rows(i).Item("TypeSymbole").ToString
                        aKey(0) = strCfc
                        aKey(1) = strMateriel
                        aKey(2) = strType
                        aKey(3) = strTypeSymbole

                        If m_DsPinsert_Cible.pIns_TypeSymbole.Rows.Contains(aKey) Then
                            Dim RowClient As pIns_TypeSymboleRow = m_DsPinsert_Cible.pIns_TypeSymbole.FindByCFCMaterielTypeTypeSymbole(strCfc, strMateriel, strType, strTypeSymbole)

                            If Not comparer.Equals(RowClient, .Rows(i)) Then
                                RowClient.ItemArray = .Rows(i).ItemArray
                                nRows += 1
                            End If
                        Else
                            'Ajout d'un enregistrement
                            NewRow = CType(m_DsPinsert_Cible.pIns_TypeSymbole.NewRow, pIns_TypeSymboleRow)
                            NewRow.ItemArray = .Rows(i).ItemArray
                            m_DsPinsert_Cible.pIns_TypeSymbole.Rows.Add(NewRow)
                            nRows += 1
                        End If
                    Next

                    If nRows > 0 Then UpdateInsTypeSymbole()
                End With
            End If
            Return True


        Catch ex As Exception
            MessageBox.Show("Erreur : " & ex.Message, "MajInsTypeSymbole")
        End Try
    End Function

    ''' <summary>
    ''' Writes the pIns_TypeSymbole changes; any failure becomes an exception naming only this
    ''' method.
    ''' </summary>
    Public Function UpdateInsTypeSymbole() As Boolean
        Try
            Dim DtChanges As pIns_TypeSymboleDataTable
            DtChanges = m_DsPinsert_Cible.pIns_TypeSymbole.GetChanges
            If Not DtChanges Is Nothing AndAlso DtChanges.Count > 0 Then
                DaInsTypeSymbole.Update(DtChanges)
            End If

            Return True
        Catch ex As Exception
            Throw New Exception("UpdateInsTypeSymbole : Une exception s'est produite.")
        End Try
    End Function

    ''' <summary>
    ''' Same merge on pIns_Reference_Article with the key FolderPath, DwgName, Tarif, NoArticle.
    ''' These values go into aKey in that order, which has to match the table's primary key column
    ''' order.
    ''' </summary>
    Private Function MajInsArticle() As Boolean
        With DaInsArticle
            .Connection = m_CnDatas
            .Fill(m_DsPinsert_Cible.pIns_Reference_Article)
        End With

        Try

            If m_DsPinsert_Source.pIns_Reference_Article.Count > 0 Then
                Dim strFolderPath As String = String.Empty
                Dim strDwgName As String = String.Empty
                Dim strTarif As String = String.Empty
                Dim strNoArticle As String = String.Empty
                Dim aKey(3) As Object
                Dim comparer As IEqualityComparer(Of DataRow) = DataRowComparer.Default
                Dim NewRow As pIns_Reference_ArticleRow = Nothing
                Dim i, nRows As Integer

                nRows = 0
                With m_DsPinsert_Source.pIns_Reference_Article

                    For i = 0 To .Rows.Count - 1
                        strFolderPath = .Rows(i).Item("FolderPath").ToString
                        strDwgName = .Rows(i).Item("DwgName").ToString
                        strTarif = .Rows(i).Item("Tarif").ToString
                        strNoArticle = .Rows(i).Item("NoArticle").ToString
                        aKey(0) = strFolderPath
                        aKey(1) = strDwgName
                        aKey(2) = strTarif
                        aKey(3) = strNoArticle

                        If m_DsPinsert_Cible.pIns_Reference_Article.Rows.Contains(aKey) Then
                            Dim RowClient As pIns_Reference_ArticleRow = m_DsPinsert_Cible.pIns_Reference_Article.FindByFolderPathDwgNameTarifNoArticle(strFolderPath, strDwgName, strTarif, strNoArticle)

                            If Not comparer.Equals(RowClient, .Rows(i)) Then
                                RowClient.ItemArray = .Rows(i).ItemArray
                                nRows += 1
                            End If
                        Else
                            'Ajout d'un enregistrement
                            NewRow = CType(m_DsPinsert_Cible.pIns_Reference_Article.NewRow, pIns_Reference_ArticleRow)
                            NewRow.ItemArray = .Rows(i).ItemArray
                            m_DsPinsert_Cible.pIns_Reference_Article.Rows.Add(NewRow)
                            nRows += 1
                        End If
                    Next

                    If nRows > 0 Then UpdateInsArticle()
                End With
            End If
            Return True


        Catch ex As Exception
            MessageBox.Show("Erreur : " & ex.Message, "MajInsArticle")
        End Try
    End Function

    ''' <summary>
    ''' Same pattern as the other Update methods, for pIns_Reference_Article.
    ''' </summary>
    Public Function UpdateInsArticle() As Boolean
        Try
            Dim DtChanges As pIns_Reference_ArticleDataTable
            DtChanges = m_DsPinsert_Cible.pIns_Reference_Article.GetChanges
            If Not DtChanges Is Nothing AndAlso DtChanges.Count > 0 Then
                DaInsArticle.Update(DtChanges)
            End If

            Return True
        Catch ex As Exception
            Throw New Exception("UpdateInsArticle : Une exception s'est produite.")
        End Try
    End Function


End Class
