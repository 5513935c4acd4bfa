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

Partial Public Class CsUpgrader
    'Gestion des Modifications de blocs et de Caractèristiques
    Private Sub UpGradeProcess(ByVal iFiles As List(Of FileInfo), ByVal OptUpgrad As BelnoTia.OptionsUpgrade)

        Dim WorkDB As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim WkLayout As LayoutManager = LayoutManager.Current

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
                System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(FullName))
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
End Class
