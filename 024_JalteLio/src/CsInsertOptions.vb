Imports System.Data
Imports TelreNex.DsPinsert
Imports TelreNex.DsPinsert.pIns_Reference_ArticleDataTable
Imports TelreNex.DsPinsert.pIns_Reference_ArticleRow
Imports TelreNex.DsPinsert.pIns_Opt_ListInsertDataTable
Imports TelreNex.DsPinsert.pIns_Opt_ListInsertRow
Imports TelreNex.DsPinsert.pIns_ListInsertDataTable
Imports TelreNex.DsPinsert.pIns_ListInsertRow


''' <summary>
''' Creates and looks up insert-option rows keyed by folder path and drawing name.
''' </summary>
Public Class CsInsertOptions

    ''' <summary>
    ''' Reports whether TblOptInsert-style tables already hold a row with this FolderPath and
    ''' DwgName key. Unlike ExistInsertOptions it never shows a message, and it takes the table as
    ''' its first argument rather than its last.
    ''' </summary>
    Public Shared Function AsInsOptions(ByVal DsTable As DataTable, ByVal FolderPath As String, ByVal DwgName As String) As Boolean
        ' The element order in ArKey must follow the column order of the table's primary key,
        ' because Contains matches the values position by position.
        Dim ArKey(1) As Object
        ArKey(0) = FolderPath
        ArKey(1) = DwgName
        ' Rows.Contains needs a two-column primary key in the order FolderPath, DwgName. Without
        ' one it throws MissingPrimaryKeyException.
        Return DsTable.Rows.Contains(ArKey)
    End Function

    ''' <summary>
    ''' Same key lookup as AsInsOptions. When asked, it also shows a French error box for an
    ''' existing entry.
    ''' </summary>
    Public Shared Function ExistInsertOptions(ByVal SymbolPath As String, ByVal SymbolName As String, ByVal DsTable As DataTable, ByVal ShowMessage As Boolean) As Boolean
        Dim ArKey(1) As Object
        ArKey(0) = SymbolPath
        ArKey(1) = SymbolName
        If DsTable.Rows.Contains(ArKey) Then
            If ShowMessage Then
                Dim msg As String
                Dim title As String = "Erreur"
                ' SymbolPath and SymbolName are joined with no separator, so a path "Sym\" and
                ' name "Door" appear as "Sym\Door". The line break after "<" puts the symbol on
                ' its own line in the box.
                msg = "Les Options d'insertion du symbole : <" & vbNewLine & _
                       SymbolPath & SymbolName & "> existe déjà !."
                MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' True comes back whether or not the box was shown. A caller can therefore pass
            ' ShowMessage False to test quietly and still branch on the result.
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Adds one default row per reference, and does nothing for an empty collection. If Add fails,
    ''' such as on a duplicate key, the rows already added stay and the rest are skipped.
    ''' </summary>
    Public Shared Sub NewInsertOption(ByRef TblOptInsert As pIns_Opt_ListInsertDataTable, ByRef TblReference As pIns_Reference_ArticleDataTable, ByVal Collection As InsertReferenceCollection)
        If Collection.Count > 0 Then
            ' One Try wraps the whole loop, so a single failing Add ends the loop instead of
            ' skipping only that reference.
            Try
                Dim RowInsert As pIns_Opt_ListInsertRow
                Dim OneRefInsert As InsertReference
                For I As Integer = 0 To Collection.Count - 1
                    OneRefInsert = Collection.Items(I)
                    ' NewRow gives a detached row. It joins the table only at Rows.Add, so an
                    ' exception while setting fields leaves the table unchanged for this
                    ' reference.
                    RowInsert = TblOptInsert.NewRow()
                    With RowInsert
                        ' When the table's primary key is FolderPath and DwgName, as AsInsOptions
                        ' relies on, a pair already present makes Rows.Add throw
                        ' ConstraintException.
                        .FolderPath = OneRefInsert.SymbolPath
                        .DwgName = OneRefInsert.SymbolName
                        .InsToLayer = False
                        .InsItemName = ""
                        .OptRotate = True
                        .OptMirror = True
                        .OptMove = False
                        .OptMoveRef = False
                        ' The reference point starts at the origin, matching OptMove and
                        ' OptMoveRef being off.
                        .XRef = 0
                        .YRef = 0
                        .OptExplode = False
                        ' AUTOSNAP, OSMODE and POLARANG defaults are repeated in all three
                        ' overloads and must be changed together.
                        .AUTOSNAP = 63
                        .POLARMODE = 0
                        .OSNAPCOORD = 0
                        .AcPTSmode = False
                        .AcOsmode = False
                        .OSMODE = 4133
                        .AcPolarAng = True
                        .POLARANG = 45
                        .IsDynamic = False
                        .DynBlockName = ""
                        ' After Add the row is attached and its RowState is Added until
                        ' AcceptChanges is called on the table or dataset.
                        TblOptInsert.Rows.Add(RowInsert)
                    End With
                Next
            Catch ex As Exception
                Dim msg As String = ex.Message
                Dim title As String = "Add New Insert Options Error"
                MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' The caller gets no result or exception here. The message box is the only sign of
                ' failure, and rows added before it remain.
                Exit Sub
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the added row, or Nothing after showing the error, for example when the key already
    ''' exists.
    ''' </summary>
    Public Shared Function NewInsertOption(ByRef TblOptInsert As pIns_Opt_ListInsertDataTable, ByRef TblReference As pIns_Reference_ArticleDataTable, ByVal SymbolPath As String, ByVal SymbolName As String) As pIns_Opt_ListInsertRow
        ' Builds the same default row as the collection overload, but for a single symbol. The row
        ' is returned so the caller can adjust its options.
        Try
            Dim RowInsert As pIns_Opt_ListInsertRow
            RowInsert = TblOptInsert.NewRow()
            With RowInsert
                .FolderPath = SymbolPath
                .DwgName = SymbolName
                .InsToLayer = False
                .InsItemName = ""
                .OptRotate = True
                .OptMirror = True
                .OptMove = False
                .OptMoveRef = False
                .XRef = 0
                .YRef = 0
                .OptExplode = False
                .AUTOSNAP = 63
                .POLARMODE = 0
                .OSNAPCOORD = 0
                .AcPTSmode = False
                .AcOsmode = False
                .OSMODE = 4133
                .AcPolarAng = True
                .POLARANG = 45
                .IsDynamic = False
                .DynBlockName = ""
                TblOptInsert.Rows.Add(RowInsert)
            End With

            ' RowInsert is already attached, so changes the caller makes to the returned row go
            ' straight into TblOptInsert.
            Return RowInsert
        Catch ex As Exception
            Dim msg As String = ex.Message
            Dim title As String = "Add New Insert Options Error"
            MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Nothing signals that the add failed. Callers must test for it before using the row.
            Return Nothing
        End Try
    End Function

    'with empty ref '
    Public Shared Function NewInsertOption(ByRef TblOptInsert As pIns_Opt_ListInsertDataTable, ByVal SymbolPath As String, ByVal SymbolName As String) As pIns_Opt_ListInsertRow
        ' Same body and defaults as the overload that takes TblReference. It serves callers that
        ' have no reference table to pass.
        Try
            Dim RowInsert As pIns_Opt_ListInsertRow
            RowInsert = TblOptInsert.NewRow()
            With RowInsert
                .FolderPath = SymbolPath
                .DwgName = SymbolName
                .InsToLayer = False
                .InsItemName = ""
                .OptRotate = True
                .OptMirror = True
                .OptMove = False
                .OptMoveRef = False
                .XRef = 0
                .YRef = 0
                .OptExplode = False
                .AUTOSNAP = 63
                .POLARMODE = 0
                .OSNAPCOORD = 0
                .AcPTSmode = False
                .AcOsmode = False
                .OSMODE = 4133
                .AcPolarAng = True
                .POLARANG = 45
                .IsDynamic = False
                .DynBlockName = ""
                TblOptInsert.Rows.Add(RowInsert)
            End With

            ' As in the other overloads, the returned row is the one now held by TblOptInsert.
            Return RowInsert
        Catch ex As Exception
            Dim msg As String = ex.Message
            Dim title As String = "Add New Insert Options Error"
            MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Returns Nothing after the box, so the caller's only test is for a null row.
            Return Nothing
        End Try
    End Function

End Class
