' Lets the user choose the label drawing for horizontal and vertical piercings and applies it to
' the multileader styles SSPERH and SSPERV. A picked DWG is accepted only if ReadDWG finds the
' required attribute definitions in its model space. The file's path, file name and block name are
' then stored, and the thumbnail, file status and apply button are updated. The open and update
' buttons instead save the values, set DialogResult.Retry together with a flag, and close the
' form. Option Compare Text makes the string comparisons here case-insensitive, including
' attribute tags and button names.
Option Compare Text

Imports System.Diagnostics
Imports System.IO

Imports LorbeNia
Imports GarriVia

Imports MelviBex

Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime

Imports Infragistics.Win.Misc

Partial Public Class CFAcPercement

#Region "Declarations"

#End Region

#Region "Variables"

#End Region

#Region "Routines"
    ''' <summary>
    ''' Both browse buttons share this handler and are told apart by Name. Picking the file already
    ''' selected does nothing, and the comparison ignores case. An accepted file gets a block name
    ''' equal to its file name without the .dwg extension. SetValues and SetEtiValues run before the
    ''' thumbnail and status refresh. A rejected file keeps the previous choice and shows a warning.
    ''' </summary>
    Private Sub BtnFileDialogue(sender As Object, e As EventArgs) Handles BtnFileDialogue_Eti_H.Click,
                                                                                  BtnFileDialogue_Eti_V.Click
        Dim Button As UltraButton = CType(sender, UltraButton)
        Dim FileD As New OpenFileDialog
        Dim FileDialogueFilter As String

        FileDialogueFilter = "dwg files (*.dwg)|*.dwg|All files (*.*)|*.*"

        With FileD
            .InitialDirectory = m_PercementPath
            .Filter = FileDialogueFilter
            .FilterIndex = 1
            .RestoreDirectory = True

            If .ShowDialog = DialogResult.OK Then
                Select Case Button.Name
                    Case "BtnFileDialogue_Eti_H"
                        If .FileName <> m_DwgEtiFileName_H Then
                            If ReadDWG(.FileName, TypePer.Horizontal) Then

                                m_DwgEtiFileName_H = .FileName
                                m_EtiFileName_H = Path.GetFileName(.FileName)
                                m_EtiBlockName_H = m_EtiFileName_H.RemoveDwgExtention
                                ChpEtiquette_Eti_H.Text = m_EtiFileName_H
                                SetValues()
                                SetEtiValues()
                                GetThumbnailEti_H()
                                SetChpEtiFileName()
                                BtnAppliquerEti_H.Enabled = True
                            Else
                                MessageBox.Show("Ce dwg ne contient pas les Attributs requis pour l'étiquette des percements Horizontaux", "Etiquette Percement Horizontaux", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End If
                        End If

                    Case "BtnFileDialogue_Eti_V"
                        If .FileName <> m_DwgEtiFileName_V Then
                            If ReadDWG(.FileName, TypePer.Vertical) Then

                                m_DwgEtiFileName_V = .FileName
                                m_EtiFileName_V = Path.GetFileName(.FileName)
                                m_EtiBlockName_V = m_EtiFileName_V.RemoveDwgExtention
                                ChpEtiquette_Eti_V.Text = m_EtiFileName_V
                                SetValues()
                                SetEtiValues()
                                GetThumbnailEti_V()
                                SetChpEtiFileName()
                                BtnAppliquerEti_V.Enabled = True
                            Else
                                MessageBox.Show("Ce dwg ne contient pas les Attributs requis pour l'étiquette des percements Verticaux", "Etiquette Percement Verticaux", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End If
                        End If
                End Select
            End If
        End With
        FileD.Dispose()

    End Sub

    ''' <summary>
    ''' Loads the horizontal label's preview through Gd into its picture box, and clears the picture
    ''' when no path is set. On a read failure a message is shown and the previous image stays.
    ''' </summary>
    Private Sub GetThumbnailEti_H()

        If m_DwgEtiFileName_H <> "" Then

            Dim Db As Database = New Database()

            Try
                Dim Bm As Bitmap = Gd.GetDwgThumbnail(m_DwgEtiFileName_H, False)

                PbxDwg_Eti_H.Image = Bm

            Catch ex As Exception
                MessageBox.Show("fail to read <" & m_DwgEtiFileName_H & ">")
            Finally
                Db.Dispose()
            End Try

        Else
            PbxDwg_Eti_H.Image = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Vertical counterpart of GetThumbnailEti_H, with the same behaviour for an empty path and for
    ''' a read failure.
    ''' </summary>
    Private Sub GetThumbnailEti_V()

        If m_DwgEtiFileName_V <> "" Then

            Dim Db As Database = New Database()

            Try
                Dim Bm As Bitmap = Gd.GetDwgThumbnail(m_DwgEtiFileName_V, False)

                PbxDwg_Eti_V.Image = Bm

            Catch ex As Exception
                MessageBox.Show("fail to read <" & m_DwgEtiFileName_V & ">")
            Finally
                Db.Dispose()
            End Try

        Else
            PbxDwg_Eti_V.Image = Nothing
        End If

    End Sub


    ''' <summary>
    ''' Both folder buttons open the piercing folder in Windows Explorer.
    ''' </summary>
    Private Sub BtnOpenFolder_Click(sender As Object, e As EventArgs) Handles BtnOpenFolder_Eti_H.Click,
                                                                              BtnOpenFolder_Eti_V.Click
        Process.Start("explorer.exe", m_PercementPath)
    End Sub

    ''' <summary>
    ''' The chosen label path is placed in m_OpenDwgFileName. The form then closes with
    ''' DialogResult.Retry and m_OpenDwg set, after the values have been read and written to the
    ''' registry.
    ''' </summary>
    Private Sub BtnOpenFile_Click(sender As Object, e As EventArgs) Handles BtnOpenFile_Eti_H.Click,
                                                                            BtnOpenFile_Eti_V.Click
        Dim Button As UltraButton = CType(sender, UltraButton)

        Select Case Button.Name
            Case "BtnOpenFile_Eti_H"
                m_OpenDwgFileName = m_DwgEtiFileName_H
            Case "BtnOpenFile_Eti_V"
                m_OpenDwgFileName = m_DwgEtiFileName_V
        End Select

        DialogResult = Windows.Forms.DialogResult.Retry
        m_OpenDwg = True

        GetValues()
        SetRegValues()
        Me.Close()

    End Sub

    ''' <summary>
    ''' For each direction, an existing file gives the field its first colour, a full-path tooltip
    ''' and an enabled open button. A missing file gives the second colour, "Fichier introuvable"
    ''' and a disabled button. File.Exists is False for an empty path, so an unset label counts as
    ''' missing.
    ''' </summary>
    Private Sub SetChpEtiFileName()

        If File.Exists(m_DwgEtiFileName_H) Then
            ChpEtiquette_Eti_H.Appearance.BackColor = Color.FromArgb(&HFFC0FFC0)
            ToolTip.SetToolTip(ChpEtiquette_Eti_H, m_DwgEtiFileName_H)
            BtnOpenFile_Eti_H.Enabled = True
        Else
            ChpEtiquette_Eti_H.Appearance.BackColor = Color.FromArgb(&HFFFF8080)
            ToolTip.SetToolTip(ChpEtiquette_Eti_H, "Fichier introuvable")
            BtnOpenFile_Eti_H.Enabled = False
        End If

        If File.Exists(m_DwgEtiFileName_V) Then
            ChpEtiquette_Eti_V.Appearance.BackColor = Color.FromArgb(&HFFC0FFC0)
            ToolTip.SetToolTip(ChpEtiquette_Eti_V, m_DwgEtiFileName_V)
            BtnOpenFile_Eti_V.Enabled = True
        Else
            ChpEtiquette_Eti_V.Appearance.BackColor = Color.FromArgb(&HFFFF8080)
            ToolTip.SetToolTip(ChpEtiquette_Eti_V, "Fichier introuvable")
            BtnOpenFile_Eti_V.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Applies the same status colouring to the default piercing drawing, whose path is the
    ''' piercing folder combined with m_FileDefaut plus the .dwg extension, and to the folder
    ''' itself.
    ''' </summary>
    Private Sub SetChpFilePercement()
        Dim Filepath As String = Path.Combine(m_PercementPath, m_FileDefaut.AddDwgExtention)

        If File.Exists(Filepath) Then
            ChpFilePercement.Appearance.BackColor = Color.FromArgb(&HFFC0FFC0)
            ToolTip.SetToolTip(ChpFilePercement, Filepath)
        Else
            ChpFilePercement.Appearance.BackColor = Color.FromArgb(&HFFFF8080)
            ToolTip.SetToolTip(ChpFilePercement, "Fichier introuvable")
        End If

        If Directory.Exists(m_PercementPath) Then
            ChpDirPercement.Appearance.BackColor = Color.FromArgb(&HFFC0FFC0)
            ToolTip.SetToolTip(ChpDirPercement, m_PercementPath)
        Else
            ChpDirPercement.Appearance.BackColor = Color.FromArgb(&HFFFF8080)
            ToolTip.SetToolTip(ChpDirPercement, "Dossier introuvable")
        End If

    End Sub

    ''' <summary>
    ''' After GetStyleMleaderPer, a missing style is created; an existing one is updated with the
    ''' piercing folder and the current block name. Only a successful update saves the label
    ''' settings and disables the button, so after a creation the button stays enabled.
    ''' </summary>
    Private Sub BtnAppliquerEti_Click(sender As Object, e As EventArgs) Handles BtnAppliquerEti_H.Click,
                                                                                 BtnAppliquerEti_V.Click


        Dim Button As UltraButton = CType(sender, UltraButton)

        Select Case Button.Name
            Case "BtnAppliquerEti_H"
                CsAcPercementEti.GetStyleMleaderPer(TypePer.Horizontal)

                If CsMleader.ExistMleaderStyle("SSPERH") = False Then
                    CsAcPercementEti.CreatePerEtiStyle(TypePer.Horizontal)
                Else
                    If CsMleader.MajMleaserStyle(CsMleader.GetMleaderStyleId("SSPERH"), m_PercementPath, m_EtiBlockName_H) Then
                        SetEtiRegValues()
                        Button.Enabled = False
                    End If
                End If

            Case "BtnAppliquerEti_V"
                CsAcPercementEti.GetStyleMleaderPer(TypePer.Vertical)

                If CsMleader.ExistMleaderStyle("SSPERV") = False Then
                    CsAcPercementEti.CreatePerEtiStyle(TypePer.Vertical)
                Else
                    If CsMleader.MajMleaserStyle(CsMleader.GetMleaderStyleId("SSPERV"), m_PercementPath, m_EtiBlockName_V) Then
                        SetEtiRegValues()
                        Button.Enabled = False
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Handles both update buttons: sets Retry and m_MajStyleEti, saves the values, then closes the
    ''' form.
    ''' </summary>
    Private Sub BtnMajEti_H_Click(sender As Object, e As EventArgs) Handles BtnMajEti_H.Click,
                                                                            BtnMajEti_V.Click

        Me.DialogResult = DialogResult.Retry
        m_MajStyleEti = True

        GetValues()
        SetRegValues()
        Me.Close()

    End Sub



    ''' <summary>
    ''' Reads the file into a separate database while the active document is locked, then collects
    ''' AttributeDefinition tags from model space. Vertical needs GENRE, CVS and REFERENCE;
    ''' horizontal needs GENRE and CVS. Example: a drawing defining only GENRE and CVS passes for
    ''' Horizontal and fails for Vertical.
    ''' </summary>
    Private Function ReadDWG(DwgName As String, Type As TypePer) As Boolean

        Dim AcDoc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim Eddi As Editor = AcDoc.Editor()
        Dim AcDb As Autodesk.AutoCAD.DatabaseServices.Database = AcDoc.Database()

        Dim HasGenre As Boolean
        Dim HasCVS As Boolean
        Dim HasRef As Boolean

        Using AcDoc.LockDocument
            Using Db As New Database(False, False)
                ' An unreadable file returns False instead of throwing to the caller.
                Try
                    Db.ReadDwgFile(DwgName, System.IO.FileShare.Read, False, String.Empty)
                Catch ex As System.Exception
                    Eddi.WriteMessage("ReadDWG *Error*")
                    Return False
                End Try
                Using Trans As Autodesk.AutoCAD.DatabaseServices.Transaction = AcDb.TransactionManager.StartTransaction
                    Try
                        ' Open the Block table for read
                        Dim Bt As BlockTable = CType(Trans.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)
                        ' Open the Block table record Model space for read
                        Dim BtrModelSpace As BlockTableRecord =
                            CType(Trans.GetObject(Bt(BlockTableRecord.ModelSpace), OpenMode.ForRead), BlockTableRecord)

                        For Each AcObjId As ObjectId In BtrModelSpace
                            If Not (AcObjId.IsErased) And AcObjId.IsValid Then

                                Dim Ent As Entity = CType(Trans.GetObject(AcObjId, OpenMode.ForRead, False), Entity)

                                ' Only attribute definitions count. The tag tests ignore case, so
                                ' a tag "genre" also matches.
                                If TypeOf Ent Is AttributeDefinition Then
                                    Dim AttDef As AttributeDefinition = CType(Ent, AttributeDefinition)

                                    If AttDef.Tag = "GENRE" Then HasGenre = True
                                    If AttDef.Tag = "CVS" Then HasCVS = True
                                    If AttDef.Tag = "REFERENCE" Then HasRef = True
                                End If
                            End If
                        Next

                        Trans.Commit()
                    Catch ex As System.Exception
                        Eddi.WriteMessage("ReadDWG *Error*")
                    End Try
                End Using
            End Using
        End Using

        Select Case Type
            Case TypePer.Vertical
                Return HasGenre And HasCVS And HasRef
            Case TypePer.Horizontal
                Return HasGenre And HasCVS
        End Select

        ' Any other TypePer value, such as None, is rejected.
        Return False

    End Function

#End Region

#Region "Events"

#End Region
End Class
