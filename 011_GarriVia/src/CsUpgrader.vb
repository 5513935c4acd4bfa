Option Compare Text

Imports System.IO
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.GraphicsInterface

Imports LorbeNia

Imports BelnoTia

Public Class CsUpgrader

    ''' <summary>
    ''' Session context is needed to open, switch between and close documents from the command.
    ''' </summary>
    <CommandMethod("SSUPGRADEDWG", CommandFlags.Session)>
    Public Sub UpgradeDwg()

        Dim WorkDB As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        Dim drives() As DriveInfo = DriveInfo.GetDrives()
        Dim FilesFound As FileInfo() = FindFiles("D:\Bibliothèque\Sanitaire\Geberit Silent", True, drives)
        Dim DocumentManager As DocumentCollection = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager
        Dim Mul As Integer = 0

        If FilesFound.Count > 0 Then
            Dim MainWnd As New WindowWrapper(Autodesk.AutoCAD.ApplicationServices.Core.Application.MainWindow.Handle)

            Dim ProgressForm As New CFProgressForm
            ProgressForm.Text = "Dwg Upgrader"
            ProgressForm.Status = "Upgrade Dwg File..."
            ProgressForm.Min = 0
            ProgressForm.Max = FilesFound.Count
            ProgressForm.Canceled = False
            ProgressForm.Show(MainWnd)

            'Modification de Blocs
            '**********************************************
            Dim CurrentTime As Date = New Date(2024, 4, 30)
            For Each Fil As FileInfo In FilesFound
                Mul = Mul + 1
                ProgressForm.SetProgress(Mul, Fil.DirectoryName, "Traitement de : " & Fil.Name)

                If Fil.IsReadOnly = False Then
                    If IsFileInUse(Fil) = False Then
                        Dim FullName As String = Fil.FullName
                        ' Only files last written before the cutoff are opened. CloseAndSave sets
                        ' the write time to the save moment, so on a rerun the files already
                        ' handled are skipped.
                        If (DateTime.Compare(Fil.LastWriteTime, CurrentTime) < 0) Then
                            Try
                                ' Passing False opens the drawing for writing, which CloseAndSave
                                ' needs.
                                Dim doc As Document = DocumentCollectionExtension.Open(DocumentManager, FullName, False)
                                CsZoom.ZoomCenterView()
                                CsLayers.LayerFrozenNotFrozen("SSYM_AXES", False, True)
                                CsLayers.LayerFrozenNotFrozen("SSYM_COTE", True, True)
                                CsLayers.LayerFrozenNotFrozen("SSYM_MARQUES", True, True)
                                CsLayers.LayerFrozenNotFrozen("SSYM_TEXTE", True, True)
                                CsLayers.LayerFrozenNotFrozen("SSYM_REFPOINTS", True, True)
                                Autodesk.AutoCAD.ApplicationServices.DocumentExtension.CloseAndSave(doc, doc.Name)
                                ' Cancel is checked only after a save succeeds.
                                If ProgressForm.Canceled Then
                                    Exit For
                                End If

                            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                                MessageBox.Show("Upgrade Error :" & vbCrLf & ex.Message, "SSUPGRADEDWG", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End Try
                        End If

                    End If


                Else
                    ' Read-only files are never opened; only their timestamps are changed.
                    Fil.LastWriteTime = New Date(2024, 5, 25)
                    Fil.CreationTime = New Date(2024, 5, 25)
                End If
            Next

            ProgressForm.Close()
            ProgressForm.Dispose()

        End If

    End Sub

    <CommandMethod("SSUPGRADERDLG", CommandFlags.Session)>
    Public Sub UpgraderDlg()

        Dim Form As New BelnoTia.CFUpgrader
        Form.Text = "Mise à niveau au Format 2018 de fichiers Autocad"
        Form.ShowDialog()

        If Form.DialogResult = Windows.Forms.DialogResult.OK Then
            If Form.FilesToUpgrade.Count > 0 Then
                ' Non actif des Evènements de Symbole (Blocs)
                RemoveHandler Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.DocumentActivated, New Autodesk.AutoCAD.ApplicationServices.DocumentCollectionEventHandler(AddressOf CsAcAppTools.DocumentActivated)
                RemoveHandler Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.DocumentActivated, New Autodesk.AutoCAD.ApplicationServices.DocumentCollectionEventHandler(AddressOf CsAcAppTools.DocumentActivated)
                ' DocumentActivated is detached for the whole batch, so opening each drawing does
                ' not trigger that handler.
                UpGradeProcess(Form.FilesToUpgrade, Form.OptUpgrade)
                AddHandler Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.DocumentActivated, New Autodesk.AutoCAD.ApplicationServices.DocumentCollectionEventHandler(AddressOf CsAcAppTools.DocumentActivated)
                AddHandler Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.DocumentActivated, New Autodesk.AutoCAD.ApplicationServices.DocumentCollectionEventHandler(AddressOf CsAcAppTools.DocumentActivated)
            End If
        End If

        Form = Nothing

    End Sub
    'Gestion des Modifications de blocs et de Caractèristiques
    Private Sub UpGradeProcess(ByVal iFiles As List(Of FileInfo), ByVal OptUpgrad As BelnoTia.OptionsUpgrade)

        Dim WorkDB As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim WkLayout As Layout = LayoutManager.Current

        'Acces au DocumentManager
        Dim DocumentManager As Autodesk.AutoCAD.ApplicationServices.DocumentCollection = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager

        'Representation dans l'application AutoCAD de la fenetre de commande
        Dim MainWnd As New WindowWrapper(Autodesk.AutoCAD.ApplicationServices.Core.Application.MainWindow.Handle)

        'Construction de l'objet form ProgressForm avec ses différentes propriétés
        Dim ProgressForm As New CFProgressForm
        ProgressForm.Text = "Dwg Upgrader"
        ProgressForm.Status = "Upgrade Dwg File..."
        ProgressForm.Min = 0
        ProgressForm.Max = iFiles.Count()
        ProgressForm.Canceled = False
        ProgressForm.Show(MainWnd)

        Dim Mul As Integer = 0
        Dim FileName As String = String.Empty
        Dim ModifBlockUnit As Integer = 0

        'Boucle de traitement de chaque fichier de symbole (Blocs)
        For Each Fil As FileInfo In iFiles
            ' Mul counts every file visited, including skipped and failed ones, and is reported at
            ' the end as the number processed.
            Mul = Mul + 1
            ProgressForm.SetProgress(Mul, Fil.DirectoryName, "Traitement de : " & Fil.Name)
            If Fil.IsReadOnly = False Then
                If IsFileInUse(Fil) Then
                    Continue For
                End If
            Else
                Continue For
            End If

            Dim FullName As String = Fil.FullName

            ' When the target differs, the source is copied over any existing target and all later
            ' work is done on the copy, so the source drawing is left unchanged. The read-only and
            ' in-use checks above were made on the source, not on the copy.
            If OptUpgrad.PathSourceFiles <> OptUpgrad.PathCibleFiles Then
                FullName = SubsPaths(FullName, OptUpgrad.PathSourceFiles, OptUpgrad.PathCibleFiles)
                System.IO.File.Copy(Fil.FullName, FullName, True)
            End If


            ' The backup is taken from FullName, which is the target copy when the paths differ,
            ' and it is made before the drawing is opened.
            If OptUpgrad.BackupFile Then
                CreateBackupFile(FullName)
            End If

            Try
                'creation de L'objet Document ----- 
                Dim TgDoc As Autodesk.AutoCAD.ApplicationServices.Document = DocumentCollectionExtension.Open(DocumentManager, FullName, False)

                ' The command runs in session context, so the drawing must be locked before its
                ' database is changed.
                Using TgDoc.LockDocument

                    'Modification des variables systèmes
                    CsLayers.SetCurLayerName("0", 7)

                    'Modification des Variables Systeme
                    CsSymCommun.SetComVariables()

                    'Modification des Calques
                    CsSymCommun.SetComLayers()

                    'Modification des LineType
                    CsSymCommun.SetComLineType()

                    'Gestion des Blocs
                    CsSymCommun.SetComBlocks()

                    'Traitement de Modifications des Entitys
                    CsSymCommun.SetComAllEntity(OptUpgrad.ModEntity, OptUpgrad.ModRefBlocks, OptUpgrad.ModLineWidth,
                                OptUpgrad.ModPolylignes)

                    'Pass axes to Frozen layer
                    CsLayers.LayerFrozenNotFrozen("SSYM_AXES", False, True)

                    'Pass optional zones from frozen layer 
                    CsLayers.LayerFrozenNotFrozen("SSYM_COTE", True, True)
                    CsLayers.LayerFrozenNotFrozen("SSYM_MARQUES", True, True)
                    CsLayers.LayerFrozenNotFrozen("SSYM_TEXTE", True, True)

                    'Pass points off layer to Frozen
                    CsLayers.LayerFrozenNotFrozen("SSYM_REFPOINTS", True, True)


                    'Modification de L'unité des blocs
                    If OptUpgrad.ModBlockUnit Then
                        ' INSUNITS is set only when it is undefined, so an existing drawing unit
                        ' is kept. SetBlockUnit still runs either way.
                        If TgDoc.Database.Insunits = UnitsValue.Undefined Then
                            TgDoc.Database.Insunits = OptUpgrad.BlockUnit
                        End If

                        ' This adds up the counts returned by SetBlockUnit across all files for
                        ' the closing message.
                        ModifBlockUnit = ModifBlockUnit + CsSymCommun.SetBlockUnit(OptUpgrad.BlockUnit, True)
                    End If


                    'Purge  de Présetation Indésirable
                    If OptUpgrad.DeleteLayouts Then
                        ' The listed layouts are erased only when NewDefautLayout returns a name.
                        If CsLayouts.NewDefautLayout(False) <> String.Empty Then _
                            CsLayouts.EraseLayouts(New String() {"Présentation1", "Présentation2", "A4"}, False)
                    End If

                    'Executer la commande Purge All
                    If OptUpgrad.PurgeAll Then

                        ' PurgeAll goes through COM on the same document and takes the place of
                        ' the separate layer and block purge options.
                        Dim Actdoc As Autodesk.AutoCAD.Interop.AcadDocument = CType(DocumentExtension.GetAcadDocument(TgDoc), Autodesk.AutoCAD.Interop.AcadDocument)
                        Actdoc.PurgeAll()
                    Else
                        If OptUpgrad.PurgeLayers Then
                            CsAcPurge.PurgeLayers()
                        End If

                        If OptUpgrad.PurgeBlocks Then
                            CsAcPurge.PurgeBlocks()
                        End If
                    End If

                    'Positionnement sur la vue voulu.
                    CsZoom.ZoomCenterView()

                End Using

                ' This is called after the Using block, so the lock is already released when the
                ' document closes. Cancel is checked only after a successful save, so the current
                ' file is always finished first.
                Autodesk.AutoCAD.ApplicationServices.DocumentExtension.CloseAndSave(TgDoc, TgDoc.Name)
                If ProgressForm.Canceled Then
                    Exit For
                End If

            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                ' Only AutoCAD runtime exceptions are shown here, and the loop then moves on to
                ' the next file. Any other exception type leaves the loop.
                MessageBox.Show("Upgrade Error :" & vbCrLf & ex.Message, "SSUPGRADERDLG", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try

        Next

        'Fermeture de la fenetre progressbar
        ed.WriteMessage(vbCrLf & "Nombre de blocs traités = : " & Mul.ToString)
        ed.WriteMessage(vbCrLf & "Nombre de blocs (Unité de bloc) changé  = : " & ModifBlockUnit.ToString)
        ProgressForm.Close()
        ProgressForm.Dispose()

    End Sub
    ''' <summary>
    ''' The &lt;&gt; test here runs under Option Compare Text and ignores case, but String.Replace
    ''' is case-sensitive and replaces every occurrence. For example, with source "D:\Lib" and
    ''' target "E:\Out", "D:\Lib\Wc.dwg" becomes "E:\Out\Wc.dwg".
    ''' </summary>
    Private Function SubsPaths(ByVal FileName As String, ByVal PathSource As String, ByVal PathCible As String) As String
        'Cette procedure Substitue le le chemin 0 par un autre chemin
        Dim NewFilename As String = FileName
        Dim PathName As String = Path.GetPathRoot(FileName)


        If PathSource <> PathCible Then
            NewFilename = FileName.Replace(PathSource, PathCible)
        End If

        Return NewFilename

    End Function
    ''' <summary>
    ''' The backup sits beside the file with a .bak extension, so "Wc.dwg" gives "Wc.bak". An
    ''' existing backup is overwritten.
    ''' </summary>
    Private Sub CreateBackupFile(ByVal FileName As String)
        Dim sWrkFileName As String = Path.GetFileNameWithoutExtension(FileName)
        Dim sBakFullName As String = Path.Combine(Path.GetDirectoryName(FileName), sWrkFileName & ".bak")

        If File.Exists(sBakFullName) Then
            File.Copy(FileName, sBakFullName, True)
        Else
            File.Copy(FileName, sBakFullName)
        End If
    End Sub

    <CommandMethod("SSUPGRADER", CommandFlags.Session)>
    Public Sub Upgrader()

        Dim ProgressForm As New CFProgressBarForm
        ProgressForm.Text = "Upgrader Dwg File"
        ProgressForm.Argument = False
        AddHandler ProgressForm.DoWork, AddressOf Progress_DoWork

        ' Cancel and Abort are reported to the user. Any other result ends the command quietly.
        Select Case ProgressForm.ShowDialog()
            Case DialogResult.Cancel
                MessageBox.Show("L'opération a été annulée")
            Case DialogResult.Abort
                MessageBox.Show("Exception:" & Environment.NewLine & ProgressForm.Result.Error.Message)
            Case Else
        End Select


    End Sub

    Private Sub Progress_DoWork(sender As CFProgressBarForm, e As System.ComponentModel.DoWorkEventArgs)

        Dim Simuler As Boolean = CType(e.Argument, Boolean)

        Dim workDb As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        Dim drives() As DriveInfo = DriveInfo.GetDrives()
        Dim FilesFound As FileInfo() = FindFiles("D:\Bibliothèque\Sanitaire\Divers", True, drives)
        Dim DocumentManager As DocumentCollection = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager
        Dim Mul As Integer = 0

        If FilesFound.Count > 0 Then

            'Modification de Blocs
            '**********************************************
            For Each Fil As FileInfo In FilesFound

                Mul = Mul + 1

                If Fil.IsReadOnly = False Then
                    If IsFileInUse(Fil) = False Then
                        Dim FullName As String = Fil.FullName
                        Try
                            Dim doc As Document = DocumentCollectionExtension.Open(DocumentManager, FullName, False)
                            CsZoom.ZoomCenterView()
                            Autodesk.AutoCAD.ApplicationServices.DocumentExtension.CloseAndSave(doc, doc.Name)

                        Catch ex As Autodesk.AutoCAD.Runtime.Exception
                            MessageBox.Show("Upgrade Error :" & vbCrLf & ex.Message, "SSUPGRADEDWG", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End Try

                        ' Progress and cancellation are checked only for files that were neither
                        ' read-only nor in use.
                        sender.SetProgress(Mul, "Étape " & Mul.ToString & " / " & FilesFound.Count().ToString())
                        If sender.CancellationPending Then
                            ' Setting e.Cancel tells the progress form that the work ended by
                            ' cancellation rather than by completing.
                            e.Cancel = True
                            Exit Sub
                        End If
                    End If


                End If

            Next

        End If

    End Sub
    'Est-ce qu'un fichier est en cours d'utilisation par une autre procedure ?
    Protected Overridable Function IsFileInUse(ByVal file As FileInfo) As Boolean
        ' Opening with FileShare.None fails with IOException while any other handle is open. Other
        ' exception types are not caught here.
        Dim Stream As FileStream = Nothing
        Try
            Stream = file.Open(FileMode.Open, FileAccess.Read, FileShare.None)
        Catch ex As IOException
            Return True

        Finally
            If Not Stream Is Nothing Then Stream.Close()
        End Try
        Return False
    End Function

    ''' <summary>
    ''' This returns an empty array when the root fails DirectoryIsauthorized. An
    ''' UnauthorizedAccessException while listing stops that directory but keeps the files already
    ''' collected.
    ''' </summary>
    Private Function FindFiles(ByVal path As String, ByVal Recursive As Boolean, ByVal AllDrives As DriveInfo()) As FileInfo()

        Dim Filters As String = "*.dwg"
        Dim NbTest As Integer = 0


        Dim rootDir As New DirectoryInfo(path)
        Dim fileList As New ArrayList()

        If (DirectoryIsauthorized(rootDir.FullName, AllDrives)) Then
            NbTest = NbTest + 1
            Try
                ' With Directory.GetFiles, a pattern with a three-character extension such as
                ' "*.dwg" also matches longer extensions that begin with those letters.
                For Each filterItem As String In GetFiles(rootDir.FullName, Filters, SearchOption.TopDirectoryOnly)
                    fileList.Add(New FileInfo(filterItem))
                Next

                If (Recursive) Then
                    For Each directory_Info As DirectoryInfo In rootDir.GetDirectories()
                        fileList.AddRange(FindFiles(directory_Info.FullName, Recursive, AllDrives))
                    Next
                End If

            Catch ex As UnauthorizedAccessException
                Console.WriteLine(rootDir.FullName)
            End Try
        End If

        Return DirectCast(fileList.ToArray(GetType(FileInfo)), FileInfo())
    End Function

    Private Function DirectoryIsauthorized(ByVal Path As String, ByVal AllDrives As DriveInfo()) As Boolean

        ' A path equal to a drive name, such as "D:\", returns True without the attribute and
        ' access checks.
        If AllDrives.Any(Function(d) d.Name = Path) Then
            Console.WriteLine(Path & " is a disk")
            Return True
        End If

        Dim rootDir As New DirectoryInfo(Path)
        Dim Attributes As FileAttributes = File.GetAttributes(Path)

        ' Read-only, hidden and system directories are rejected, and so is their whole subtree,
        ' because FindFiles never descends into them.
        If ((Attributes And FileAttributes.ReadOnly) = FileAttributes.ReadOnly) _
         Or ((Attributes And FileAttributes.Hidden) = FileAttributes.Hidden) Or ((Attributes And FileAttributes.System) = FileAttributes.System) Then
            Return False
        End If

        ' validation of access
        Try
            ' Reading the access control list throws UnauthorizedAccessException when the caller
            ' lacks permission. That is how a directory is rejected here.
            rootDir.GetAccessControl()
        Catch ex As UnauthorizedAccessException
            Return False

        Catch ex As DirectoryNotFoundException
            Return False

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show(ex.Message, "Erreur inatendue", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try

        Return True
    End Function

    Private Function GetFiles(ByVal sourceFolder As String, ByVal Filters As String, ByVal searchOption As System.IO.SearchOption) As String()
        ' Filters may hold several patterns separated by "|". A file matched by more than one
        ' pattern is returned more than once.
        Return Filters.Split(New Char() {"|"c}).SelectMany(Function(Filter) System.IO.Directory.GetFiles(sourceFolder, Filter, searchOption)).ToArray()
    End Function


End Class
