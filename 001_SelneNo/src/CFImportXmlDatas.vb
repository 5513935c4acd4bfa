' Imports Pinsert.xml from the folder in XmlDataPath into the database, and closes the form when
' done. Load reads the file into a source typed dataset and opens a database connection through
' TelreNex.CsDatasOleDbConnection. It records in m_Success whether both steps worked. Shown then
' merges five tables in a fixed order, each through its Maj function. Each Maj function fills the
' matching table of a target dataset from the database, copies new or changed source rows into it,
' and writes the pending changes back through its Update function and table adapter.
Option Compare Text

Imports System.Windows.Forms
Imports System.IO

Imports TelreNex
Imports TelreNex.DsPinsertTableAdapters

Public Class CFImportXmlDatas
    Private WithEvents ImportObj As CsImportData
    Private WithEvents ObjPinsertServer As TelreNex.CsPinsertOleDbServer

    ''' <summary>
    ''' Name, version and validity are copied from the connection helper in Load; only the validity
    ''' flag decides whether the import runs.
    ''' </summary>
    Private m_DataBaseName As String
    Private m_VersionDataBase As String
    Private m_DataBaseIsValid As Boolean
    ''' <summary>
    ''' Shared connection assigned to each table adapter just before its Fill, so every merge reads
    ''' and writes the same database.
    ''' </summary>
    Private m_CnDatas As System.Data.OleDb.OleDbConnection

    Private m_XmlDataPath As String

    ''' <summary>
    ''' Gate between Load and Shown: Load sets it only when the XML file exists, has material rows
    ''' and the database is valid, and Shown runs the merges only when it is True.
    ''' </summary>
    Private m_Success As Boolean

    Private m_PinsertXmlData As String

    ''' <summary>
    ''' Source holds the rows read from Pinsert.xml; the target below holds the rows filled from the
    ''' database and receives the merged changes.
    ''' </summary>
    Dim m_DsPinsert_Source As DsPinsert
    Private m_DsPinsert_Cible As DsPinsert

    ''' <summary>
    ''' Adapters are created with the form but get their connection only inside the Maj functions,
    ''' so Fill or Update must not run before Load has set m_CnDatas.
    ''' </summary>
    Private DaInsMateriel As pIns_MaterielTableAdapter = New pIns_MaterielTableAdapter
    Private TblInsMateriel As DsPinsert.pIns_MaterielDataTable

    Private DaInsOptMateriel As pIns_Opt_MaterielTableAdapter = New pIns_Opt_MaterielTableAdapter
    Private TblInsOptMateriel As DsPinsert.pIns_Opt_MaterielDataTable

    Private DaInsType As pIns_TypeTableAdapter = New pIns_TypeTableAdapter
    Private TblInsType As DsPinsert.pIns_TypeDataTable

    Private DaInsOptType As pIns_Opt_TypeTableAdapter = New pIns_Opt_TypeTableAdapter
    Private TblInsOptType As DsPinsert.pIns_Opt_TypeDataTable

    Private DaInsTypeSymbole As pIns_TypeSymboleTableAdapter = New pIns_TypeSymboleTableAdapter
    Private TblInsTypeSymbole As DsPinsert.pIns_TypeSymboleDataTable

    Private DaInsOptTypeSymbole As pIns_Opt_TypeSymboleTableAdapter = New pIns_Opt_TypeSymboleTableAdapter
    Private TblInsOptTypeSymbole As DsPinsert.pIns_Opt_TypeSymboleDataTable

    Private DaInsArticle As pIns_Reference_ArticleTableAdapter = New pIns_Reference_ArticleTableAdapter
    Private TblInsArticle As DsPinsert.pIns_Reference_ArticleDataTable

    Private DaInsOptInsert As pIns_Opt_ListInsertTableAdapter = New pIns_Opt_ListInsertTableAdapter
    Private TblInsOptInsert As DsPinsert.pIns_Opt_ListInsertDataTable

    Public Sub New()

        MyBase.New()

        InitializeComponent()

    End Sub

    Public Property XmlDataPath() As String
        Get
            Return m_XmlDataPath
        End Get
        Set(ByVal value As String)
            Me.m_XmlDataPath = value
        End Set
    End Property

    Private Sub CFImportXmlDatas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LblStatus.Text = ""
        Me.ProgressBar.Maximum = 100
        Me.ProgressBar.Value = 0
        Me.ProgressBar.Refresh()

        ' Under Option Compare Text, Nothing compares equal to String.Empty, so an unset path
        ' skips the check and m_Success stays False.
        If Me.XmlDataPath <> String.Empty Then
            Me.m_PinsertXmlData = IO.Path.Combine(Me.XmlDataPath, "Pinsert.xml")
            ' At this point success only means the XML file is present at XmlDataPath\Pinsert.xml.
            Me.m_Success = IO.File.Exists(Me.m_PinsertXmlData)
        End If

        If Me.m_Success Then
            Try
                Me.m_DsPinsert_Source = New DsPinsert()
                Me.m_DsPinsert_Source.ReadXml(Me.m_PinsertXmlData)

                ' Only pIns_Materiel must have rows; the other tables may be empty, and their Maj
                ' functions then skip merging.
                Me.m_Success = (Me.m_DsPinsert_Source.pIns_Materiel.Count > 0)

            Catch ex As Exception
                ' A file that cannot be read as this dataset disables the import without any
                ' message.
                Me.m_Success = False
            End Try
        End If

        If Me.m_Success Then
            Try
                Dim ObjDatas As TelreNex.CsDatasOleDbConnection
                ObjDatas = New TelreNex.CsDatasOleDbConnection(True)

                ' Created empty here; each Maj function fills only the table it merges.
                Me.m_DsPinsert_Cible = New DsPinsert()

                With ObjDatas
                    Me.m_DataBaseName = .DataBaseName
                    Me.m_VersionDataBase = .VersionDataBase
                    Me.m_DataBaseIsValid = .DataBaseIsValid
                    Me.m_CnDatas = .Connection
                End With

                ' An invalid database cancels the whole import even though the XML file was read.
                Me.m_Success = (Me.m_DataBaseIsValid)

            Catch ex As Exception
                Me.m_Success = False
            End Try
        End If

    End Sub

    Private Sub CFImportXmlDatas_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        'DoEvents
        System.Windows.Forms.Application.DoEvents()
        Me.Refresh()

        ' The order matters: MajInsOptMateriel checks that each option's material is already in
        ' the target pIns_Materiel, which MajInsMateriel has filled and extended. Return values
        ' are ignored, so a failed step shows its message box and the next step still runs.
        If Me.m_Success Then
            MajInsMateriel()
            MajInsOptMateriel()
            MajInsType()
            MajInsTypeSymbole()
            MajInsArticle()
        End If

        ' Close runs whether or not the merges ran, so the form stays open only for the length of
        ' the import.
        Me.Close()

    End Sub

    ' r3.8.2 Traitement de la table Inserts matériel & type
    Private Function MajInsMateriel() As Boolean
        ' Merges source pIns_Materiel into the target, keyed on CFC and Materiel. A changed row is
        ' overwritten, a missing row is added, and the database is written only if something
        ' changed. Nothing is merged when the source table is empty. An error shows a message box
        ' and returns False, and the later steps still run.
        Dim retour As Boolean
        Dim xCount As Integer

        Try
            With Me.DaInsMateriel
                ' Fill and the later Update both go through the connection opened in Load.
                .Connection = Me.m_CnDatas
                ' Loads the database rows so that Rows.Contains and FindByCFCMateriel can test the
                ' source keys against what already exists.
                .Fill(m_DsPinsert_Cible.pIns_Materiel)
            End With

            If m_DsPinsert_Source.pIns_Materiel.Count > 0 Then
                ' ce n'est pas grave si on écrase les données, elles sont à jour.
                Me.LblStatus.Text = "Liste Matériel..."
                Me.ProgressBar.Value = 0
                Me.ProgressBar.Maximum = m_DsPinsert_Source.pIns_Materiel.Count
                Me.ProgressBar.Refresh()

                Dim vCFC As String = String.Empty
                Dim vMateriel As String = String.Empty
                ' VB bounds are inclusive, so keys(1) holds two values, CFC then Materiel, in the
                ' primary-key column order that Rows.Contains expects.
                Dim keys(1) As Object

                ' DataRowComparer.Default compares the rows column by column by value, so a
                ' database row identical to the XML row is not rewritten.
                Dim comparer As System.Collections.Generic.IEqualityComparer(Of System.Data.DataRow) = System.Data.DataRowComparer.Default
                Dim drInsertMateriel As DsPinsert.pIns_MaterielRow = Nothing

                With m_DsPinsert_Source.pIns_Materiel
                    For i As Integer = 0 To .Rows.Count - 1
                        ' ToString turns a DBNull key into an empty string, so a null key is
                        ' looked up as "".
                        vCFC = .Rows(i).Item("CFC").ToString()
                        vMateriel = .Rows(i).Item("Materiel").ToString()
                        keys(0) = vCFC
                        keys(1) = vMateriel

                        If (m_DsPinsert_Cible.pIns_Materiel).Rows.Contains(keys) Then
                            Dim dr As DsPinsert.pIns_MaterielRow
                            dr = m_DsPinsert_Cible.pIns_Materiel.FindByCFCMateriel(vCFC, vMateriel)

                            If Not comparer.Equals(CType(dr, System.Data.DataRow), .Rows(i)) Then
                                ' ItemArray copies every column by position, which works because
                                ' both rows come from the same DsPinsert schema; the row becomes
                                ' Modified.
                                dr.ItemArray = .Rows(i).ItemArray
                                xCount += 1
                            End If

                        Else
                            drInsertMateriel = CType(m_DsPinsert_Cible.pIns_Materiel.NewRow(), DsPinsert.pIns_MaterielRow)
                            drInsertMateriel.ItemArray = .Rows(i).ItemArray
                            ' The added row has state Added, so GetChanges in UpdateInsMateriel
                            ' picks it up together with modified rows.
                            m_DsPinsert_Cible.pIns_Materiel.Rows.Add(drInsertMateriel)

                            xCount += 1
                        End If

                        ' i runs from 0 to Count - 1, so the value stays below Maximum and never
                        ' goes out of range.
                        Me.ProgressBar.Value = i
                        Me.ProgressBar.Refresh()

                    Next i

                    ' xCount counts rewritten plus added rows; for example, 10 source rows with 3
                    ' differing and 2 new give 5, and the database is written once for all of
                    ' them.
                    If xCount > 0 Then
                        ' An exception from the update is caught below and shown as a message box;
                        ' the Boolean result is not used.
                        UpdateInsMateriel()
                    End If

                End With

            End If

            ' Also True when the source table is empty and nothing was merged.
            retour = True
        Catch ex As Exception
            MessageBox.Show("Erreur : " & ex.Message, "MajInsMateriel")
        End Try

        Return retour

    End Function

    ''' <summary>
    ''' Met à jour les données de la table pIns_Materiel
    ''' </summary>
    Public Function UpdateInsMateriel() As Boolean
        ' Public, but it depends on m_DsPinsert_Cible created in Load and on pIns_Materiel filled
        ' with a connection by MajInsMateriel.
        Dim retour As Boolean

        Try
            Dim dt As DsPinsert.pIns_MaterielDataTable

            ' GetChanges returns a copy holding only Added, Modified or Deleted rows, or Nothing
            ' when there are none.
            dt = CType(m_DsPinsert_Cible.pIns_Materiel.GetChanges(), DsPinsert.pIns_MaterielDataTable)

            If Not (dt Is Nothing) Then
                If dt.Count > 0 Then
                    ' The adapter inserts or updates each changed row of the copy; the rows in
                    ' m_DsPinsert_Cible itself keep their pending state.
                    DaInsMateriel.Update(dt)
                End If
            End If

            retour = True
        Catch ex As Exception
            ' The original exception is replaced, so the caller's message box shows only this text
            ' and not the database error.
            Throw New System.Exception("UpdateInsMateriel : Une exception s'est produite.")
        End Try

        Return retour

    End Function

    ' r3.8.2 Traitement de la table Inserts option matériel, type
    Private Function MajInsOptMateriel() As Boolean
        Dim retour As Boolean
        ' Counts options rewritten or added; zero skips the database write.
        Dim xCount As Integer

        Try
            With Me.DaInsOptMateriel
                .Connection = Me.m_CnDatas
                ' The target pIns_Materiel was filled and extended by MajInsMateriel just before,
                ' which both conditions below rely on.
                .Fill(m_DsPinsert_Cible.pIns_Opt_Materiel)
            End With

            If m_DsPinsert_Source.pIns_Opt_Materiel.Count > 0 Then
                ' ce n'est pas grave si on écrase les données, elles sont à jour.
                Me.LblStatus.Text = "Options liste Matériel..."
                Me.ProgressBar.Value = 0
                Me.ProgressBar.Maximum = m_DsPinsert_Source.pIns_Opt_Materiel.Count
                Me.ProgressBar.Refresh()

                Dim vCFC As String = String.Empty
                Dim vMateriel As String = String.Empty
                ' Options use the same two-part key as materials, so one keys array tests both
                ' tables.
                Dim keys(1) As Object

                Dim comparer As System.Collections.Generic.IEqualityComparer(Of System.Data.DataRow) = System.Data.DataRowComparer.Default
                Dim drInsertOptMateriel As DsPinsert.pIns_Opt_MaterielRow = Nothing

                With m_DsPinsert_Source.pIns_Opt_Materiel
                    For i As Integer = 0 To .Rows.Count - 1
                        vCFC = .Rows(i).Item("CFC").ToString()
                        vMateriel = .Rows(i).Item("Materiel").ToString()
                        keys(0) = vCFC
                        keys(1) = vMateriel

                        ' An existing option is rewritten only if its material is also in the
                        ' target. And evaluates both Contains calls, not just the first.
                        If (m_DsPinsert_Cible.pIns_Opt_Materiel).Rows.Contains(keys) _
                        And (m_DsPinsert_Cible.pIns_Materiel).Rows.Contains(keys) Then
                            Dim dr As DsPinsert.pIns_Opt_MaterielRow
                            dr = m_DsPinsert_Cible.pIns_Opt_Materiel.FindByCFCMateriel(vCFC, vMateriel)

                            If Not comparer.Equals(CType(dr, System.Data.DataRow), .Rows(i)) Then
                                dr.ItemArray = .Rows(i).ItemArray
                                xCount += 1
                            End If

                        ElseIf (m_DsPinsert_Cible.pIns_Materiel).Rows.Contains(keys) Then
                            drInsertOptMateriel = CType(m_DsPinsert_Cible.pIns_Opt_Materiel.NewRow(), DsPinsert.pIns_Opt_MaterielRow)
                            drInsertOptMateriel.ItemArray = .Rows(i).ItemArray
                            m_DsPinsert_Cible.pIns_Opt_Materiel.Rows.Add(drInsertOptMateriel)

                            xCount += 1
                        End If

                        Me.ProgressBar.Value = i
                        Me.ProgressBar.Refresh()

                    Next i

                    If xCount > 0 Then
                        ' Writes only the pending option changes; an exception reaches the Catch
                        ' below.
                        UpdateInsOptMateriel()
                    End If

                End With

            End If

            retour = True
        Catch ex As Exception
            MessageBox.Show("Erreur : " & ex.Message, "MajInsOptMateriel")
        End Try

        Return retour

    End Function

    ''' <summary>
    ''' Met à jour les données de la table pIns_Opt_Materiel
    ''' </summary>
    Public Function UpdateInsOptMateriel() As Boolean
        Dim retour As Boolean

        Try
            Dim dt As DsPinsert.pIns_Opt_MaterielDataTable

            ' Nothing when no option row was rewritten or added.
            dt = CType(m_DsPinsert_Cible.pIns_Opt_Materiel.GetChanges(), DsPinsert.pIns_Opt_MaterielDataTable)

            If Not (dt Is Nothing) Then
                If dt.Count > 0 Then
                    DaInsOptMateriel.Update(dt)
                End If
            End If

            retour = True
        Catch ex As Exception
            ' Replaces the database error with a fixed message, shown by the box in
            ' MajInsOptMateriel.
            Throw New System.Exception("UpdateInsOptMateriel : Une exception s'est produite.")
        End Try

        Return retour

    End Function

    ' r3.8.2 Traitement de la table Inserts option matériel, type
    Private Function MajInsType() As Boolean
        Dim retour As Boolean
        Dim xCount As Integer

        Try
            With Me.DaInsType
                .Connection = Me.m_CnDatas
                ' Loads existing types so the three-part key lookups below can find them.
                .Fill(m_DsPinsert_Cible.pIns_Type)
            End With

            If m_DsPinsert_Source.pIns_Type.Count > 0 Then
                ' ce n'est pas grave si on écrase les données, elles sont à jour.
                Me.LblStatus.Text = "liste des Types..."
                Me.ProgressBar.Value = 0
                Me.ProgressBar.Maximum = m_DsPinsert_Source.pIns_Type.Count
                Me.ProgressBar.Refresh()

                Dim vCFC As String = String.Empty
                Dim vMateriel As String = String.Empty
                Dim vType As String = String.Empty

                ' keys(2) holds three values, CFC, Materiel and Type, in the key order of
                ' pIns_Type.
                Dim keys(2) As Object

                Dim comparer As System.Collections.Generic.IEqualityComparer(Of System.Data.DataRow) = System.Data.DataRowComparer.Default
                Dim drInsertType As DsPinsert.pIns_TypeRow = Nothing

                With m_DsPinsert_Source.pIns_Type
                    For i As Integer = 0 To .Rows.Count - 1
                        vCFC = .Rows(i).Item("CFC").ToString()
                        vMateriel = .Rows(i).Item("Materiel").ToString()
                        vType = .Rows(i).Item("Type").ToString()
                        keys(0) = vCFC
                        keys(1) = vMateriel
                        keys(2) = vType

                        ' Unlike options, a type is merged without checking that its material
                        ' exists in the target.
                        If (m_DsPinsert_Cible.pIns_Type).Rows.Contains(keys) Then
                            Dim dr As DsPinsert.pIns_TypeRow
                            dr = m_DsPinsert_Cible.pIns_Type.FindByCFCMaterielType(vCFC, vMateriel, vType)

                            ' Equal rows are left untouched, so they create no pending change for
                            ' UpdateInsType.
                            If Not comparer.Equals(CType(dr, System.Data.DataRow), .Rows(i)) Then
                                dr.ItemArray = .Rows(i).ItemArray
                                xCount += 1
                            End If

                        Else
                            drInsertType = CType(m_DsPinsert_Cible.pIns_Type.NewRow(), DsPinsert.pIns_TypeRow)
                            drInsertType.ItemArray = .Rows(i).ItemArray
                            m_DsPinsert_Cible.pIns_Type.Rows.Add(drInsertType)

                            xCount += 1
                        End If

                        Me.ProgressBar.Value = i
                        Me.ProgressBar.Refresh()

                    Next i

                    If xCount > 0 Then
                        ' Any failure inside is reported by the message box in the Catch below.
                        UpdateInsType()
                    End If

                End With

            End If

            retour = True
        Catch ex As Exception
            MessageBox.Show("Erreur : " & ex.Message, "MajInsType")
        End Try

        Return retour

    End Function

    ''' <summary>
    ''' Met à jour les données de la table pIns_Type
    ''' </summary>
    Public Function UpdateInsType() As Boolean
        Dim retour As Boolean

        Try
            Dim dt As DsPinsert.pIns_TypeDataTable

            ' Copy of only the Added and Modified type rows, or Nothing when none changed.
            dt = CType(m_DsPinsert_Cible.pIns_Type.GetChanges(), DsPinsert.pIns_TypeDataTable)

            If Not (dt Is Nothing) Then
                If dt.Count > 0 Then
                    DaInsType.Update(dt)
                End If
            End If

            retour = True
        Catch ex As Exception
            ' The original error text is dropped and replaced by this fixed message.
            Throw New System.Exception("UpdateInsType : Une exception s'est produite.")
        End Try

        Return retour

    End Function

    ' r3.8.2 Traitement de la table Inserts option matériel, type, type symbole
    Private Function MajInsTypeSymbole() As Boolean
        Dim retour As Boolean
        Dim xCount As Integer

        Try
            With Me.DaInsTypeSymbole
                .Connection = Me.m_CnDatas
                ' Loads existing type symbols before the four-part key lookups.
                .Fill(m_DsPinsert_Cible.pIns_TypeSymbole)
            End With

            If m_DsPinsert_Source.pIns_TypeSymbole.Count > 0 Then
                ' ce n'est pas grave si on écrase les données, elles sont à jour.
                Me.LblStatus.Text = "liste des Types Symboles..."
                Me.ProgressBar.Value = 0
                Me.ProgressBar.Maximum = m_DsPinsert_Source.pIns_TypeSymbole.Count
                Me.ProgressBar.Refresh()

                Dim vCFC As String = String.Empty
                Dim vMateriel As String = String.Empty
                Dim vType As String = String.Empty
                Dim vTypeSymbole As String = String.Empty

                ' keys(3) holds four values, CFC, Materiel, Type and TypeSymbole, matching
                ' FindByCFCMaterielTypeTypeSymbole.
                Dim keys(3) As Object

                Dim comparer As System.Collections.Generic.IEqualityComparer(Of System.Data.DataRow) = System.Data.DataRowComparer.Default
                Dim drInsertTypeSymbole As DsPinsert.pIns_TypeSymboleRow = Nothing

                With m_DsPinsert_Source.pIns_TypeSymbole
                    For i As Integer = 0 To .Rows.Count - 1
                        vCFC = .Rows(i).Item("CFC").ToString()
                        vMateriel = .Rows(i).Item("Materiel").ToString()
                        vType = .Rows(i).Item("Type").ToString()
                        vTypeSymbole = .Rows(i).Item("TypeSymbole").ToString()

                        keys(0) = vCFC
                        keys(1) = vMateriel
                        keys(2) = vType
                        keys(3) = vTypeSymbole

                        ' A new key adds a row and a known key with different values overwrites
                        ' it; both raise xCount.
                        If (m_DsPinsert_Cible.pIns_TypeSymbole).Rows.Contains(keys) Then
                            Dim dr As DsPinsert.pIns_TypeSymboleRow
                            dr = m_DsPinsert_Cible.pIns_TypeSymbole.FindByCFCMaterielTypeTypeSymbole(vCFC, vMateriel, vType, vTypeSymbole)

                            If Not comparer.Equals(CType(dr, System.Data.DataRow), .Rows(i)) Then
                                dr.ItemArray = .Rows(i).ItemArray
                                xCount += 1
                            End If

                        Else
                            drInsertTypeSymbole = CType(m_DsPinsert_Cible.pIns_TypeSymbole.NewRow(), DsPinsert.pIns_TypeSymboleRow)
                            drInsertTypeSymbole.ItemArray = .Rows(i).ItemArray
                            m_DsPinsert_Cible.pIns_TypeSymbole.Rows.Add(drInsertTypeSymbole)

                            xCount += 1
                        End If

                        Me.ProgressBar.Value = i
                        Me.ProgressBar.Refresh()

                    Next i

                    If xCount > 0 Then
                        ' Runs only when xCount is above zero, so an unchanged table causes no
                        ' database write.
                        UpdateInsTypeSymbole()
                    End If

                End With

            End If

            retour = True
        Catch ex As Exception
            MessageBox.Show("Erreur : " & ex.Message, "MajInsTypeSymbole")
        End Try

        Return retour

    End Function

    ''' <summary>
    ''' Met à jour les données de la table pIns_TypeSymbole
    ''' </summary>
    Public Function UpdateInsTypeSymbole() As Boolean
        Dim retour As Boolean

        Try
            Dim dt As DsPinsert.pIns_TypeSymboleDataTable

            ' Copy of only the changed type symbol rows; Nothing when there are none.
            dt = CType(m_DsPinsert_Cible.pIns_TypeSymbole.GetChanges(), DsPinsert.pIns_TypeSymboleDataTable)

            If Not (dt Is Nothing) Then
                If dt.Count > 0 Then
                    DaInsTypeSymbole.Update(dt)
                End If
            End If

            retour = True
        Catch ex As Exception
            ' Fixed message in place of the original error, shown by MajInsTypeSymbole.
            Throw New System.Exception("UpdateInsTypeSymbole : Une exception s'est produite.")
        End Try

        Return retour

    End Function

    ' r3.8.2 Traitement de la table Inserts option matériel, type, symbole, article
    Private Function MajInsArticle() As Boolean
        Dim retour As Boolean
        Dim xCount As Integer

        Try
            With Me.DaInsArticle
                .Connection = Me.m_CnDatas
                ' Fills the article references, which are keyed differently from the CFC tables.
                .Fill(m_DsPinsert_Cible.pIns_Reference_Article)
            End With

            If m_DsPinsert_Source.pIns_Reference_Article.Count > 0 Then
                ' ce n'est pas grave si on écrase les données, elles sont à jour.
                Me.LblStatus.Text = "liste des Références de Symboles..."
                Me.ProgressBar.Value = 0
                Me.ProgressBar.Maximum = m_DsPinsert_Source.pIns_Reference_Article.Count
                Me.ProgressBar.Refresh()

                Dim vFolderPath As String = String.Empty
                Dim vDwgName As String = String.Empty
                Dim vTarif As String = String.Empty
                Dim vNoArticle As String = String.Empty

                ' keys(3) holds four values, FolderPath, DwgName, Tarif and NoArticle, the key
                ' order used by FindByFolderPathDwgNameTarifNoArticle.
                Dim keys(3) As Object

                Dim comparer As System.Collections.Generic.IEqualityComparer(Of System.Data.DataRow) = System.Data.DataRowComparer.Default
                Dim drInsertArticle As DsPinsert.pIns_Reference_ArticleRow = Nothing

                With m_DsPinsert_Source.pIns_Reference_Article
                    For i As Integer = 0 To .Rows.Count - 1
                        ' As in the other merges, a DBNull key column becomes an empty string
                        ' here.
                        vFolderPath = .Rows(i).Item("FolderPath").ToString()
                        vDwgName = .Rows(i).Item("DwgName").ToString()
                        vTarif = .Rows(i).Item("Tarif").ToString()
                        vNoArticle = .Rows(i).Item("NoArticle").ToString()

                        keys(0) = vFolderPath
                        keys(1) = vDwgName
                        keys(2) = vTarif
                        keys(3) = vNoArticle

                        ' Articles have no parent check; each source row is either compared and
                        ' rewritten or added.
                        If (m_DsPinsert_Cible.pIns_Reference_Article).Rows.Contains(keys) Then
                            Dim dr As DsPinsert.pIns_Reference_ArticleRow
                            dr = m_DsPinsert_Cible.pIns_Reference_Article.FindByFolderPathDwgNameTarifNoArticle(vFolderPath, vDwgName, vTarif, vNoArticle)

                            If Not comparer.Equals(CType(dr, System.Data.DataRow), .Rows(i)) Then
                                dr.ItemArray = .Rows(i).ItemArray
                                xCount += 1
                            End If

                        Else
                            drInsertArticle = CType(m_DsPinsert_Cible.pIns_Reference_Article.NewRow(), DsPinsert.pIns_Reference_ArticleRow)
                            drInsertArticle.ItemArray = .Rows(i).ItemArray
                            m_DsPinsert_Cible.pIns_Reference_Article.Rows.Add(drInsertArticle)

                            xCount += 1
                        End If

                        Me.ProgressBar.Value = i
                        Me.ProgressBar.Refresh()

                    Next i

                    If xCount > 0 Then
                        ' Last write of the import; any exception is caught below and shown, and
                        ' Shown closes the form right after.
                        UpdateInsArticle()
                    End If

                End With

            End If

            retour = True
        Catch ex As Exception
            MessageBox.Show("Erreur : " & ex.Message, "MajInsArticle")
        End Try

        Return retour

    End Function

    ''' <summary>
    ''' Met à jour les données de la table pIns_Reference_Article
    ''' </summary>
    Public Function UpdateInsArticle() As Boolean
        Dim retour As Boolean

        Try
            Dim dt As DsPinsert.pIns_Reference_ArticleDataTable

            ' Copy of only the Added and Modified article rows, or Nothing when none changed.
            dt = CType(m_DsPinsert_Cible.pIns_Reference_Article.GetChanges(), DsPinsert.pIns_Reference_ArticleDataTable)

            If Not (dt Is Nothing) Then
                If dt.Count > 0 Then
                    DaInsArticle.Update(dt)
                End If
            End If

            retour = True
        Catch ex As Exception
            ' Fixed message replacing the original error, shown by the box in MajInsArticle.
            Throw New System.Exception("UpdateInsArticle : Une exception s'est produite.")
        End Try

        Return retour

    End Function

End Class
