' Scans folders for DWG files and builds a FindBlockCollection describing them. The list first
' gets one entry per file carrying its last-write time, then one entry per named block defined in
' each file. Block names come from opening each drawing as a separate database and walking its
' block table in a transaction. Failures while reading a drawing are reported on the active
' document's editor, so an AutoCAD document must be open. Those failures do not stop the scan of
' the other files.
Option Compare Text
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports BriviToShared


Public Class FindExternalBlock
    Public Shared Function FindFiles(ByVal FindFolderPath As String, _
    ByVal AppPath As String, ByVal IncludeAppFolders As Boolean, ByVal IncludeSubFolders As Boolean, _
    ByVal IncludeBlockInFile As Boolean) As FindBlockCollection

        Dim FindList As New FindBlockCollection
        Dim FindBlock As FindBlockItem
        Dim DwgList() As String
        Dim DwgListASUser() As String

        ' AllDirectories recurses into every subfolder of FindFolderPath; TopDirectoryOnly reads
        ' just that folder.
        If IncludeSubFolders = True Then
            DwgList = System.IO.Directory.GetFiles(FindFolderPath, "*.dwg", IO.SearchOption.AllDirectories)
        Else
            DwgList = System.IO.Directory.GetFiles(FindFolderPath, "*.dwg", IO.SearchOption.TopDirectoryOnly)
        End If

        ' Drawings from AppPath are appended one at a time by growing the array by one. For
        ' example, 3 found files plus 2 application files give a length of 5. A path found by both
        ' searches is listed twice.
        If IncludeAppFolders = True Then
            DwgListASUser = System.IO.Directory.GetFiles(AppPath, "*.dwg", IO.SearchOption.TopDirectoryOnly)

            If DwgListASUser.Length > 0 Then
                Dim C1 As Integer
                For C1 = 0 To DwgListASUser.Length - 1
                    ReDim Preserve DwgList(DwgList.Length)
                    DwgList(DwgList.Length - 1) = DwgListASUser(C1)
                Next
            End If
        End If

        ' File entries carry the last-write time as DwgFileDate but no InternalBlockName.
        If DwgList.Length > 0 Then
            Dim c2 As Integer
            For c2 = 0 To DwgList.Length - 1
                FindBlock = New FindBlockItem(DwgList(c2))
                FindBlock.DwgFileDate = System.IO.File.GetLastWriteTime(DwgList(c2))
                FindList.Add(FindBlock)
            Next
        End If

        ' Block entries get a name and a block type but no date, so their DwgFileDate stays
        ' DateTime.MinValue.
        If DwgList.Length > 0 Then

            Dim c2 As Integer
            For c2 = 0 To DwgList.Length - 1
                'Write block Name
                Dim col As LorbeNia.BlockDefinitionColl = GetListBlocExt(DwgList(c2))

                If col.Count > 0 Then
                    For Each Block As LorbeNia.BlockDefinitionItem In col
                        Dim b1 As New FindBlockItem(DwgList(c2))
                        With b1
                            .InternalBlockName = Block.BlockName
                            If Block.IsDynamic Then
                                .TypeBlock = TypeBlock.DynamicBlock
                            Else
                                .TypeBlock = TypeBlock.Block
                            End If
                        End With
                        FindList.Add(b1)
                    Next
                End If

            Next

        End If
        Return FindList
    End Function

    ''' <summary>
    ''' Returns an empty collection when the file does not exist. If the read fails, it returns
    ''' whatever blocks were gathered before the exception.
    ''' </summary>
    Private Shared Function GetListBlocExt(ByVal DwgFileName As String) As LorbeNia.BlockDefinitionColl

        ' Return a collection with block definition
        Dim RetCol As New LorbeNia.BlockDefinitionColl
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        ' A name without the extension gets ".dwg" added, for example Plan becomes Plan.dwg. The
        ' check ignores case, so PLAN.DWG is kept as it is.
        If DwgFileName.EndsWith(".dwg", StringComparison.OrdinalIgnoreCase) = False Then DwgFileName = DwgFileName + ".dwg"

        If System.IO.File.Exists(DwgFileName) Then

            Dim currdb As Database = HostApplicationServices.WorkingDatabase
            ' This call runs before the Try, so any exception it raises goes to the caller instead
            ' of the editor message.
            Dim tmpdb As Database = LorbeNia.CsBlocks.GetDatabaseFromFile(DwgFileName)
            Try
                Using tmpTrans As Autodesk.AutoCAD.DatabaseServices.Transaction = _
                tmpdb.TransactionManager.StartTransaction()

                    Dim oFileInfo As New System.IO.FileInfo(DwgFileName)

                    Dim tmpBt As BlockTable = CType(tmpTrans.GetObject(tmpdb.BlockTableId, OpenMode.ForRead), BlockTable)
                    For Each btrId As ObjectId In tmpBt
                        Dim btr As BlockTableRecord = CType(tmpTrans.GetObject(btrId, OpenMode.ForRead, False), BlockTableRecord)

                        ' Block table records whose names start with "*", such as *Model_Space and
                        ' anonymous blocks, are skipped.
                        If btr.Name.StartsWith("*") = False Then

                            Dim NewBlock As New LorbeNia.BlockDefinitionItem
                            NewBlock.DwgFileName = DwgFileName
                            NewBlock.BlockName = btr.Name
                            NewBlock.IsDynamic = btr.IsDynamicBlock

                            With NewBlock
                                .PreviewIcon = btr.PreviewIcon
                                .AsPreviewIcon = btr.HasPreviewIcon
                                .DwgFileInfo = oFileInfo
                            End With

                            ' Under Option Compare Text this test ignores case, so _OBLIQUE is
                            ' also left out.
                            If btr.Name <> "_Oblique" Then
                                RetCol.Add(NewBlock)
                            End If

                        End If
                    Next

                    tmpTrans.Commit()
                End Using
            Catch ex As Exception
                ' Any exception is reduced to this fixed message; the exception text is not shown.
                Ed.WriteMessage("GetListBlocExt *Error*")
            Finally
                ' The side database is disposed on every path through the Try, including after an
                ' error.
                If tmpdb IsNot Nothing Then tmpdb.Dispose()
            End Try
        End If
        Return RetCol
    End Function
End Class
