' Provides AutoCAD session commands that walk a folder tree for DWG files and re-save them one by
' one: each drawing is opened in the document manager, zoomed, and closed with save. FindFiles
' gathers the files recursively. It uses DirectoryIsauthorized to skip read-only, hidden, system
' or unreadable folders, and GetFiles to apply the extension filter. IsFileInUse then screens out
' files another process holds open. UpgradeDwg also sets layer states and shows progress in a
' modeless form, while Upgrader runs a similar loop through a progress form's DoWork event. Option
' Compare Text makes the = and <> string comparisons here case-insensitive.
Option Compare Text
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Geometry
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.IO
Imports LorbeNia
Imports System.Security.AccessControl
Imports Application = Autodesk.AutoCAD.ApplicationServices.Core.Application
Partial Public Class CsUpgrader
    ''' <summary>
    ''' CommandFlags.Session lets the command open and close other documents, which the loop does
    ''' for each qualifying file.
    ''' </summary>
    <CommandMethod("SSUPGRADEDWG", CommandFlags.Session)>
    Public Sub UpgradeDwg()

        Dim DB As Database = HostApplicationServices.WorkingDatabase
        Dim ED As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim AllDrives() As DriveInfo = DriveInfo.GetDrives()
        ' The search is recursive, so drawings in every authorized subfolder are included;
        ' AllDrives lets DirectoryIsauthorized accept a drive root.
        Dim Files As System.IO.FileInfo() = FindFiles("D:\Bibliothèque\Sanitaire\Geberit Silent", True, AllDrives)

        Dim Docs As DocumentCollection = Application.DocumentManager
        Dim counter As Integer
        ' When no file is found, no form is shown and the command ends silently.
        If Files.Count > 0 Then
            Dim AcadWindow As New WindowWrapper(Application.MainWindow.Handle)
            Dim MyForm As New CFProgressForm() With {
                .Text = "Dwg Upgrader",
                .Status = "Upgrade Dwg File...",
                .Min = 0,
                .Max = Files.Count,
                .Canceled = False
            }
            MyForm.Show(AcadWindow)
            ' Cutoff for the LastWriteTime test below: only drawings last written before it are
            ' opened and re-saved, so a rerun skips files an earlier run already saved.
            Dim dt As Date = New Date(2024, 4, 30)
            For Each Fl As System.IO.FileInfo In Files
                counter += 1
                ' counter rises for every file, skipped ones included, so the bar reaches Max =
                ' Files.Count at the end of the list.
                MyForm.SetProgress(counter, Fl.DirectoryName, "Traitement de : " & Fl.Name)

                ' Read-only files are never opened; the Else branch only rewrites their
                ' timestamps.
                If Not Fl.IsReadOnly Then
                    If IsFileInUse(Fl) = False Then
                        Dim Dwgupgrade As String = Fl.FullName
                        If Fl.LastWriteTime < dt Then

                            Try
                                ' The second argument False opens the drawing for writing, which
                                ' CloseAndSave needs.
                                Dim edoc As Document = Docs.Open(Dwgupgrade, False)
                                CsZoom.ZoomCenterView()

                                ' The layer calls differ only in their first flag, which is False
                                ' for SSYM_AXES alone.
                                CsLayers.LayerFrozenNotFrozen("SSYM_AXES", False, True)
                                CsLayers.LayerFrozenNotFrozen("SSYM_COTE", True, True)
                                CsLayers.LayerFrozenNotFrozen("SSYM_MARQUES", True, True)
                                CsLayers.LayerFrozenNotFrozen("SSYM_TEXTE", True, True)
                                CsLayers.LayerFrozenNotFrozen("SSYM_REFPOINTS", True, True)

                                'Re-sauvegarder le fichier dans la même version
                                edoc.CloseAndSave(edoc.Name)
                                ' Cancellation is checked only after a successful save, so a
                                ' cancel click takes effect once the current drawing is closed; a
                                ' skipped or failing file does not end the loop.
                                If MyForm.Canceled Then
                                    Exit For
                                End If
                            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                                ' Only AutoCAD runtime exceptions are caught here; after the
                                ' warning the loop goes on with the next file.
                                Windows.Forms.MessageBox.Show("Upgrade Error :" & vbCrLf & ex.Message, "SSUPGRADEDWG", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End Try
                        End If

                    End If
                Else
                    ' An UnauthorizedAccessException while stamping a read-only file is swallowed.
                    ' The fixed date lies after the cutoff above, so such files fail the
                    ' LastWriteTime test even once writable.
                    Try
                        Fl.LastWriteTime = New Date(2024, 5, 25)
                        Fl.CreationTime = New Date(2024, 5, 25)
                    Catch ex As UnauthorizedAccessException
                    End Try
                End If
            Next
            ' Close then Dispose releases the modeless form whether the loop ran to the end or
            ' left through Exit For.
            MyForm.Close()
            MyForm.Dispose()

        End If
    End Sub

    <CommandMethod("SSUPGRADERDLG", CommandFlags.Session)>
    Public Sub UpgraderDlg()
        Dim DwgUpgrade = New BelnoTia.CFUpgrader

        DwgUpgrade.Text = "Mise à niveau au Format 2018 de fichiers Autocad"
        DwgUpgrade.ShowDialog()
        ' Files are processed only when the dialog returned OK and listed at least one file;
        ' UpGradeProcess receives that list together with OptUpgrade.
        If DwgUpgrade.DialogResult = DialogResult.OK AndAlso DwgUpgrade.FilesToUpgrade.Count > 0 Then
            ' The DocumentActivated handler is detached while drawings are opened and closed, then
            ' attached again, once, as Initialize attached it.
            RemoveHandler Application.DocumentManager.DocumentActivated, AddressOf CsAcAppTools.DocumentActivated
            UpGradeProcess(DwgUpgrade.FilesToUpgrade, DwgUpgrade.OptUpgrade)
            AddHandler Application.DocumentManager.DocumentActivated, AddressOf CsAcAppTools.DocumentActivated
        End If
        DwgUpgrade = Nothing

    End Sub
    ''' <summary>
    ''' Returns FileName with each occurrence of PathSource replaced by PathCible, or unchanged when
    ''' the two are equal. That equality test ignores case under Option Compare Text, but
    ''' String.Replace does not. Example: C:\A\x.dwg with source C:\A and target E:\B gives
    ''' E:\B\x.dwg.
    ''' </summary>
    Private Function SubsPaths(FileName As String, PathSource As String, PathCible As String) As String
        Dim FileNew As String = FileName
        Dim Partzero As String = Path.GetPathRoot(FileName)
        If PathSource <> PathCible Then
            FileNew = FileName.Replace(PathSource, PathCible)
        End If
        Return FileNew
    End Function
    ''' <summary>
    ''' Copies the drawing to a .bak of the same base name in the same folder, overwriting an
    ''' existing backup, so only the latest copy is kept. Example: C:\P\plan.dwg gives
    ''' C:\P\plan.bak.
    ''' </summary>
    Private Sub CreateBackupFile(FileName As String)
        Dim dwgName As String = Path.GetFileNameWithoutExtension(FileName)
        Dim bkupfileName As String = Path.Combine(Path.GetDirectoryName(FileName), dwgName + ".bak")
        If File.Exists(bkupfileName) Then
            File.Copy(FileName, bkupfileName, True)
            Return
        End If
        File.Copy(FileName, bkupfileName)
    End Sub ' CreateBackupFile

    <CommandMethod("SSUPGRADER", CommandFlags.Session)>
    Public Sub Upgrader()

        Dim MyForm As New CFProgressBarForm() With {
            .Text = "Upgrader Dwg File",
            .Argument = False
        }
        AddHandler MyForm.DoWork, AddressOf Progress_DoWork

        ' Cancel shows a cancellation notice, Abort shows the message of the error held in Result,
        ' and any other result shows nothing.
        Select Case MyForm.ShowDialog()
            Case DialogResult.Cancel
                MessageBox.Show("L'opération a été annulée")
            Case DialogResult.Abort
                Dim m = System.Environment.NewLine
                MessageBox.Show("Exception:" + m + MyForm.Result.Error.Message)
        End Select
    End Sub ' Upgrader

    ''' <summary>
    ''' Runs the same open, zoom and save loop as UpgradeDwg on another folder, without the date
    ''' cutoff or the layer changes.
    ''' </summary>
    Private Sub Progress_DoWork(sender As CFProgressBarForm, e As DoWorkEventArgs)
        Dim CleanFirst As Boolean = CBool(e.Argument)

        Dim DB As Database = HostApplicationServices.WorkingDatabase
        Dim ED As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim AllDrives() As DriveInfo = DriveInfo.GetDrives()
        Dim Files As System.IO.FileInfo() = FindFiles("D:\Bibliothèque\Sanitaire\Divers", True, AllDrives)

        Dim Docs As DocumentCollection = Application.DocumentManager
        Dim counter As Integer
        If Files.Count > 0 Then
            For Each Fl As System.IO.FileInfo In Files
                counter += 1
                If Not Fl.IsReadOnly Then
                    If IsFileInUse(Fl) = False Then
                        Dim Dwgupgrade As String = Fl.FullName
                        Try
                            Dim edoc As Document = Docs.Open(Dwgupgrade, False)
                            CsZoom.ZoomCenterView()
                            edoc.CloseAndSave(edoc.Name)
                        Catch ex As Autodesk.AutoCAD.Runtime.Exception
                            Windows.Forms.MessageBox.Show("Upgrade Error :" & vbCrLf & ex.Message, "SSUPGRADEDWG", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                        End Try
                        ' Progress is reported only for opened files while counter counts every
                        ' file, so steps can jump, e.g. from 2 / 10 to 5 / 10 when two read-only
                        ' files lie between.
                        sender.SetProgress(counter, "Étape " & counter.ToString & " / " & Files.Count.ToString)
                        ' Cancellation is polled once per processed file; e.Cancel is set before
                        ' returning so the work counts as cancelled rather than completed.
                        If sender.CancellationPending Then
                            e.Cancel = True
                            Return
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Opening with FileShare.None fails with an IOException while any other handle is open, and
    ''' that counts as in use. Finally closes the stream, so the check leaves no lock behind.
    ''' </summary>
    Protected Overridable Function IsFileInUse(file As FileInfo) As Boolean
        Dim stream As FileStream = Nothing

        Try
            stream = file.Open(FileMode.Open, FileAccess.Read, FileShare.None)
        Catch ex As IOException
            Return True
        Finally
            If stream IsNot Nothing Then
                stream.Close()
            End If
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Builds the list depth-first: matching files of this folder first, then those of each
    ''' subfolder in GetDirectories order. A folder refused by DirectoryIsauthorized adds nothing,
    ''' and its subfolders are never visited.
    ''' </summary>
    Private Function FindFiles(path As String, Recursive As Boolean, AllDrives As DriveInfo()) As FileInfo()
        Dim i As Integer
        Dim Filters As String = "*.dwg"
        Dim directory As New DirectoryInfo(path)
        Dim arrFiles As New ArrayList()
        If DirectoryIsauthorized(directory.FullName, AllDrives) Then
            i += 1
            Try
                ' Retrieve names of files that match a criteria in the given Search Option.
                ' Retrieve names files that match next criteria using multiple filters.
                Dim Files() As String = GetFiles(directory.FullName, Filters, SearchOption.TopDirectoryOnly)

                For Each fileName As String In Files
                    arrFiles.Add(New FileInfo(fileName))
                Next fileName

                If Recursive Then
                    For Each Subdirectory As DirectoryInfo In directory.GetDirectories()
                        arrFiles.AddRange(FindFiles(Subdirectory.FullName, Recursive, AllDrives))
                    Next
                End If

            Catch e As UnauthorizedAccessException
                ' An access error ends this folder's listing only; files gathered before it are
                ' kept and returned.
                Console.WriteLine(directory.FullName)
            End Try

        End If
        Return arrFiles.ToArray(GetType(FileInfo))
    End Function

    Private Function DirectoryIsauthorized(Path As String, AllDrives As DriveInfo()) As Boolean
        ' Drive roots are matched by name, case-insensitively under Option Compare Text, and
        ' accepted before any attribute test.
        If AllDrives.Any(Function(d) d.Name = Path) Then
            Console.WriteLine(Path & " is a disk")
            Return True
        End If
        Dim directory As DirectoryInfo = New DirectoryInfo(Path)
        Try
            Dim attributes As FileAttributes = File.GetAttributes(Path)
            ' Read the fileinfo of the examined Path file
            ' Sort out non interesting files and directories
            If ((attributes And FileAttributes.[ReadOnly]) = FileAttributes.[ReadOnly] Or (attributes And FileAttributes.Hidden) = FileAttributes.Hidden Or (attributes And FileAttributes.System) = FileAttributes.System) Then
                Return False
            End If

            ' GetAccessControl throws UnauthorizedAccessException when the folder's security
            ' cannot be read, and that is then treated as not authorized.
            directory.GetAccessControl()
            Return True
        Catch ex As UnauthorizedAccessException
        Catch ex As DirectoryNotFoundException
        Catch ex As FileNotFoundException
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show(ex.Message, "Erreur inatendue", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        ' Reached only after a caught exception: missing-path and access cases return False
        ' silently, while an AutoCAD exception is shown first.
        Return False
    End Function

    Private Function GetFiles(ByVal sourceFolder As String, ByVal Filters As String,
                         ByVal searchOption As System.IO.SearchOption) As String()

        ' Filters is pipe-separated, e.g. "*.dwg|*.dxf". Each pattern is searched separately and
        ' the results are joined in filter order, so overlapping patterns can list a file twice.
        Return Filters.Split("|"c).SelectMany(Function(Filter) System.IO.Directory.GetFiles(sourceFolder, Filter,
                                              searchOption)).ToArray()

    End Function
End Class
