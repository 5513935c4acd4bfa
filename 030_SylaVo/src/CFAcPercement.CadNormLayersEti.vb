' Fills six layer lists for the Per, Eti and Cot roles, in a horizontal and a vertical set, and
' copies choices between those controls and the m_AliasName fields. The lists are filled either
' from the m_CadNormLayerColl alias collection or by InitLstLayers. SetCadNormValues pushes the
' stored names into the controls and GetCadNormValues reads them back, with OptHVLayers deciding
' whether the horizontal lists carry the _H names or the shared _HV names. Label drawings for each
' orientation are picked in a file dialog, checked by ReadDWG for required attribute tags,
' previewed, and then applied to the SSPERH or SSPERV multileader style. Option Compare Text makes
' the string comparisons here case-insensitive, including tag, button-name and file-name checks.
Option Compare Text

Imports LorbeNia
Imports System.ComponentModel
Imports System.IO
Imports GarriVia
Imports MelviBex
Imports BellaRel
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput

Partial Public Class CFAcPercement
    Inherits System.Windows.Forms.Form

    'PREFERENCES GENERALES


#Region "GESTION LAYERS"
    ''' <summary>
    ''' Rebuilds all six lists from the alias collection, then restores the selected names and
    ''' colour labels through SetCadNormValues, then runs SetOptHVLayers. If the collection is
    ''' Nothing or empty, the lists stay empty, but the stored names are still written into the list
    ''' text.
    ''' </summary>
    Private Sub InitLstAliasCadNorm()
        Try
            ClearList()
            If m_CadNormLayerColl IsNot Nothing AndAlso m_CadNormLayerColl.Count > 0 Then
                For i As Integer = 0 To m_CadNormLayerColl.Count - 1
                    Dim layeritem As LayerItem = m_CadNormLayerColl(i)
                    With LstLayerPer_H
                        .Items.Add(layeritem.AliasName)
                        ' Addressing the new entry as Items(i) only works because ClearList
                        ' emptied the list first. After that, the alias at collection index i is
                        ' also list index i, and without the clear, Items(i) would point at an
                        ' older entry.
                        .Items(i).Appearance.Image = layeritem.ColorBitmap
                    End With
                Next
                For i As Integer = 0 To m_CadNormLayerColl.Count - 1
                    Dim layeritem As LayerItem = m_CadNormLayerColl(i)
                    With LstLayerEti_H
                        .Items.Add(layeritem.AliasName)
                        .Items(i).Appearance.Image = layeritem.ColorBitmap
                    End With
                Next
                For i As Integer = 0 To m_CadNormLayerColl.Count - 1
                    Dim layeritem As LayerItem = m_CadNormLayerColl(i)
                    With LstLayerCot_H
                        .Items.Add(layeritem.AliasName)
                        .Items(i).Appearance.Image = layeritem.ColorBitmap
                    End With
                Next


                ' The vertical lists get the same aliases in the same order as the horizontal
                ' ones, so both sets offer identical choices.
                For i As Integer = 0 To m_CadNormLayerColl.Count - 1
                    Dim layeritem As LayerItem = m_CadNormLayerColl(i)
                    With LstLayerPer_V
                        .Items.Add(layeritem.AliasName)
                        .Items(i).Appearance.Image = layeritem.ColorBitmap
                    End With
                Next
                For i As Integer = 0 To m_CadNormLayerColl.Count - 1
                    Dim layeritem As LayerItem = m_CadNormLayerColl(i)
                    With LstLayerEti_V
                        .Items.Add(layeritem.AliasName)
                        .Items(i).Appearance.Image = layeritem.ColorBitmap
                    End With
                Next
                For i As Integer = 0 To m_CadNormLayerColl.Count - 1
                    Dim layeritem As LayerItem = m_CadNormLayerColl(i)
                    With LstLayerCot_V
                        .Items.Add(layeritem.AliasName)
                        .Items(i).Appearance.Image = layeritem.ColorBitmap
                    End With
                Next

            End If
            ' This runs even when no aliases were added, so the saved names still show as text in
            ' the lists.
            SetCadNormValues()

            'Gestion layers
            SetOptHVLayers()

        Catch ex As System.Exception
            ' Clearing again removes any lists that were only partly filled before the failure, so
            ' no set of lists is left half-built.
            ClearList()
            MessageBox.Show(ex.Message, "Liste des calques", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the alias in m_CadNormLayerColl and converts its ColorIndex to a system colour.
    ''' When the collection is Nothing or empty, or the alias is not found, the fallback index 7 is
    ''' converted instead.
    ''' </summary>
    Private Function GetAliasColor(AliasName As String) As Color

        Dim aciColor As Integer = 7

        If m_CadNormLayerColl IsNot Nothing AndAlso m_CadNormLayerColl.Count > 0 Then
            If m_CadNormLayerColl.KeyAlias(AliasName) IsNot Nothing Then
                aciColor = m_CadNormLayerColl.KeyAlias(AliasName).ColorIndex
            End If
        End If
        Return CsAcColor.ACIToSysColor(aciColor)

    End Function

    ''' <summary>
    ''' Shows the _H names in the horizontal lists when OptHVLayers is on, and the shared _HV names
    ''' when it is off. The vertical lists always show the _V names. Each colour label is set from
    ''' the alias shown beside it, so a name missing from the collection shows the fallback colour.
    ''' </summary>
    Private Sub SetCadNormValues()

        If m_OptHVLayers = True Then
            LstLayerPer_H.Text = m_AliasNamePer_H
            LstLayerEti_H.Text = m_AliasNameEti_H
            LstLayerCot_H.Text = m_AliasNameCot_H

            LblColorPer_H.BackColor = GetAliasColor(m_AliasNamePer_H)
            LblColorEti_H.BackColor = GetAliasColor(m_AliasNameEti_H)
            LblColorCot_H.BackColor = GetAliasColor(m_AliasNameCot_H)
        Else
            LstLayerPer_H.Text = m_AliasNamePer_HV
            LstLayerEti_H.Text = m_AliasNameEti_HV
            LstLayerCot_H.Text = m_AliasNameCot_HV

            LblColorPer_H.BackColor = GetAliasColor(m_AliasNamePer_HV)
            LblColorEti_H.BackColor = GetAliasColor(m_AliasNameEti_HV)
            LblColorCot_H.BackColor = GetAliasColor(m_AliasNameCot_HV)
        End If

        LstLayerPer_V.Text = m_AliasNamePer_V
        LstLayerEti_V.Text = m_AliasNameEti_V
        LstLayerCot_V.Text = m_AliasNameCot_V

        LblColorPer_V.BackColor = GetAliasColor(m_AliasNamePer_V)
        LblColorEti_V.BackColor = GetAliasColor(m_AliasNameEti_V)
        LblColorCot_V.BackColor = GetAliasColor(m_AliasNameCot_V)

        OptSetColor.Checked = m_OptSetColor

    End Sub

    ''' <summary>
    ''' Reads OptHVLayers first, because it decides both where the working names come from and where
    ''' the horizontal list text is stored. Example: with OptHVLayers unchecked and m_TypePer set to
    ''' Vertical, the working names still come from the horizontal lists. The insert-layer options
    ''' are read only in the horizontal, None and combined cases, so in the Vertical case they keep
    ''' their previous values.
    ''' </summary>
    Private Sub GetCadNormValues()

        m_OptHVLayers = OptHVLayers.Checked

        If m_OptHVLayers = True Then
            Select Case m_TypePer
                Case TypePer.None, TypePer.Horizontal
                    m_AliasNamePer = LstLayerPer_H.Text
                    m_AliasNameEti = LstLayerEti_H.Text
                    m_AliasNameCot = LstLayerCot_H.Text

                    m_OptInsLayerPer = OptInsLayerPer.Checked
                    m_OptInsLayerEti = OptInsLayerEti.Checked
                Case TypePer.Vertical
                    m_AliasNamePer = LstLayerPer_V.Text
                    m_AliasNameEti = LstLayerEti_V.Text
                    m_AliasNameCot = LstLayerCot_V.Text
            End Select
        Else
            m_AliasNamePer = LstLayerPer_H.Text
            m_AliasNameEti = LstLayerEti_H.Text
            m_AliasNameCot = LstLayerCot_H.Text

            m_OptInsLayerPer = OptInsLayerPer.Checked
            m_OptInsLayerEti = OptInsLayerEti.Checked
        End If

        ' The horizontal list text is stored either as _H or as _HV, never both, so the other set
        ' keeps its old value. This mirrors the choice made in SetCadNormValues.
        If m_OptHVLayers = True Then
            m_AliasNamePer_H = LstLayerPer_H.Text
            m_AliasNameEti_H = LstLayerEti_H.Text
            m_AliasNameCot_H = LstLayerCot_H.Text
        Else
            m_AliasNamePer_HV = LstLayerPer_H.Text
            m_AliasNameEti_HV = LstLayerEti_H.Text
            m_AliasNameCot_HV = LstLayerCot_H.Text
        End If

        m_AliasNamePer_V = LstLayerPer_V.Text
        m_AliasNameEti_V = LstLayerEti_V.Text
        m_AliasNameCot_V = LstLayerCot_V.Text
        m_OptSetColor = OptSetColor.Checked

    End Sub

    ''' <summary>
    ''' Does nothing unless FormAcadShowMode is set. Each working alias is resolved through
    ''' CsAcCadNormes.GetAliasLayer into the m_CadNormItem fields, and all three use
    ''' TypeCadNorm.TypePER.
    ''' </summary>
    Private Sub MajCadNormLayers(MajLayers As Boolean)


        If FormAcadShowMode = False Then Exit Sub

        Dim TmpLayerColl As New LayerColl

        m_CadNormItemPer = CsAcCadNormes.GetAliasLayer(m_AliasNamePer, m_LayerNamePer, m_LayerColorPer, TypeCadNorm.TypePER, False)
        TmpLayerColl.add(m_CadNormItemPer)
        m_CadNormItemEti = CsAcCadNormes.GetAliasLayer(m_AliasNameEti, m_LayerNameEti, m_LayerColorEti, TypeCadNorm.TypePER, False)
        TmpLayerColl.add(m_CadNormItemEti)
        m_CadNormItemCot = CsAcCadNormes.GetAliasLayer(m_AliasNameCot, m_LayerNameCot, m_LayerColorCot, TypeCadNorm.TypePER, False)
        TmpLayerColl.add(m_CadNormItemCot)

        ' CsLayers.SetLayers is called only when the alias collection has entries and MajLayers is
        ' True. The refresh button passes False, so it resolves the items without calling
        ' SetLayers.
        If m_CadNormLayerColl.Count > 0 Then
            If MajLayers = True Then
                CsLayers.SetLayers(TmpLayerColl, OptSetColor.Checked)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Ignored until FormLoaded is set, so setting the checkbox during loading does not rebuild the
    ''' lists. After a real toggle, the lists are rebuilt from the chosen source and SetValues
    ''' reapplies the stored values.
    ''' </summary>
    Private Sub OptUseCadNorm_CheckedChanged(sender As Object, e As EventArgs)


        If FormLoaded = True Then

            If OptUseCadNorm.Checked = True Then
                InitLstAliasCadNorm()
            Else
                InitLstLayers()
            End If

            SetValues()

        End If

    End Sub

    ''' <summary>
    ''' Must run before any refill, because InitLstAliasCadNorm addresses new entries by index.
    ''' </summary>
    Private Sub ClearList()
        LstLayerPer_H.Items.Clear()
        LstLayerEti_H.Items.Clear()
        LstLayerCot_H.Items.Clear()

        LstLayerPer_V.Items.Clear()
        LstLayerEti_V.Items.Clear()
        LstLayerCot_V.Items.Clear()

    End Sub

    ''' <summary>
    ''' After confirmation, deletes the values under "SSPERCEMENT" in the LocalMachine root through
    ''' CsRegistre. The controls on the open form are not reloaded here.
    ''' </summary>
    Private Sub BtnLayersListDefaut_Click(sender As Object, e As EventArgs)

        Dim Msg As String = "Voulez-vous vraiment redéfinir les valeurs par défaut ?."
        Dim Titre As String = "Valeurs par défaut"

        If MessageBox.Show(Msg, Titre, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = _
            Windows.Forms.DialogResult.Yes Then
            CsRegistre.DeleteRegValues(MelviBex.RegRootKey.LocalMachine, "SSPERCEMENT")

        End If

    End Sub

    ''' <summary>
    ''' RefreshLayersList is raised before the lists are rebuilt, so anything its handlers change is
    ''' picked up by the rebuild. Both update calls pass False, so the items are resolved again
    ''' without writing layers.
    ''' </summary>
    Private Sub BtnLayerListRefresh_Click(sender As Object, e As EventArgs)

        RaiseEvent RefreshLayersList(Me, New EventArgs())

        If OptUseCadNorm.Checked = True Then
            InitLstAliasCadNorm()
        Else
            InitLstLayers()
        End If

        MajCadNormLayers(False)
        MajStandardLayers(False)

        LstLayerPer_H.RefreshList()
        LstLayerPer_V.RefreshList()

    End Sub
#End Region

#Region "GESTION ETIQUETTE"

    ''' <summary>
    ''' One handler serves both label buttons and picks the orientation from the sender's Name; any
    ''' other name does nothing. A file is processed only when it differs from the current one,
    ''' compared without case, and only if ReadDWG accepts it. A rejected file leaves every field
    ''' unchanged.
    ''' </summary>
    Private Sub BtnFileDialogue(sender As Object, e As EventArgs)

        Dim MyBouton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

        Dim FileTxt As String
        Dim openFileDialogue As New OpenFileDialog

        FileTxt = "dwg files (*.dwg)|*.dwg|All files (*.*)|*.*"

        With openFileDialogue
            .InitialDirectory = m_PercementPath
            .Filter = FileTxt
            .FilterIndex = 1
            .RestoreDirectory = True
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Select Case MyBouton.Name

                    Case "BtnFileDialogue_Eti_H"

                        If .FileName <> m_DwgEtiFileName_H Then

                            If ReadDWG(.FileName, TypePer.Horizontal) Then
                                m_DwgEtiFileName_H = .FileName
                                ' Path.GetFileName keeps only the last segment, so "Eti\LABEL.dwg"
                                ' gives "LABEL.dwg". The block name is then derived from that with
                                ' RemoveDwgExtention.
                                m_EtiFileName_H = Path.GetFileName(.FileName)
                                m_EtiBlockName_H = m_EtiFileName_H.RemoveDwgExtention
                                ChpEtiquette_Eti_H.Text = m_EtiFileName_H
                                SetValues()
                                SetEtiValues()
                                GetThumbnailEti_H()

                                SetChpEtiFileName()
                                ' Enabling Appliquer lets the newly chosen block be pushed into
                                ' the multileader style. BtnAppliquerEti_Click disables the button
                                ' again after a successful update.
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
        openFileDialogue.Dispose()

    End Sub

    ''' <summary>
    ''' With an empty path, the preview is cleared. Otherwise the bitmap from Gd.GetDwgThumbnail
    ''' replaces it, and any exception shows the path in a message box and leaves the previous image
    ''' in place.
    ''' </summary>
    Private Sub GetThumbnailEti_H()

        'PREVIEW
        If m_DwgEtiFileName_H <> "" Then

            Using mydb As New Database

                Try

                    Dim bm As Bitmap = Gd.GetDwgThumbnail(m_DwgEtiFileName_H, False)
                    PbxDwg_Eti_H.Image = bm

                Catch ex As System.Exception
                    MessageBox.Show("fail to read <" & m_DwgEtiFileName_H & ">")
                End Try


            End Using

        Else
            PbxDwg_Eti_H.Image = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Same steps as GetThumbnailEti_H, applied to the vertical label file and its preview box.
    ''' </summary>
    Private Sub GetThumbnailEti_V()

        'PREVIEW
        If m_DwgEtiFileName_V <> "" Then

            Using mydb As New Database

                Try

                    Dim bm As Bitmap = Gd.GetDwgThumbnail(m_DwgEtiFileName_V, False)
                    PbxDwg_Eti_V.Image = bm

                Catch ex As System.Exception
                    MessageBox.Show("fail to read <" & m_DwgEtiFileName_V & ">")
                End Try


            End Using

        Else
            PbxDwg_Eti_V.Image = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Opens Windows Explorer on m_PercementPath.
    ''' </summary>
    Private Sub BtnOpenFolder_Click(sender As Object, e As EventArgs)

        System.Diagnostics.Process.Start("explorer.exe", m_PercementPath)

    End Sub

    ''' <summary>
    ''' Stores the chosen label path in m_OpenDwgFileName and sets m_OpenDwg. It then runs GetValues
    ''' and SetRegValues before closing the form with DialogResult Retry. A sender with any other
    ''' name leaves m_OpenDwgFileName unchanged but still closes the form.
    ''' </summary>
    Private Sub BtnOpenFile_Click(sender As Object, e As EventArgs)

        Dim MyBouton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

        Select Case MyBouton.Name
            Case "BtnOpenFile_Eti_H" : m_OpenDwgFileName = m_DwgEtiFileName_H
            Case "BtnOpenFile_Eti_V" : m_OpenDwgFileName = m_DwgEtiFileName_V
        End Select

        Me.DialogResult = Windows.Forms.DialogResult.Retry

        m_OpenDwg = True
        GetValues()
        SetRegValues()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Colours each label field green when its file exists and red when it does not, sets the
    ''' matching tooltip, and enables the matching open button only when the file exists.
    ''' File.Exists returns False for an empty path, so an unset label shows red.
    ''' </summary>
    Private Sub SetChpEtiFileName()

        If File.Exists(m_DwgEtiFileName_H) = True Then
            ChpEtiquette_Eti_H.Appearance.BackColor = Color.FromArgb(192, 255, 192)
            ToolTip.SetToolTip(ChpEtiquette_Eti_H, m_DwgEtiFileName_H)
            BtnOpenFile_Eti_H.Enabled = True
        Else
            ChpEtiquette_Eti_H.Appearance.BackColor = Color.FromArgb(255, 128, 128)
            ToolTip.SetToolTip(ChpEtiquette_Eti_H, "Fichier introuvable")
            BtnOpenFile_Eti_H.Enabled = False
        End If

        If File.Exists(m_DwgEtiFileName_V) = True Then
            ChpEtiquette_Eti_V.Appearance.BackColor = Color.FromArgb(192, 255, 192)
            ToolTip.SetToolTip(ChpEtiquette_Eti_V, m_DwgEtiFileName_V)
            BtnOpenFile_Eti_V.Enabled = True
        Else
            ChpEtiquette_Eti_V.Appearance.BackColor = Color.FromArgb(255, 128, 128)
            ToolTip.SetToolTip(ChpEtiquette_Eti_V, "Fichier introuvable")
            BtnOpenFile_Eti_V.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The default file is m_FileDefaut, given a dwg extension by AddDwgExtention and combined with
    ''' m_PercementPath. The file field and the folder field get the same green and red treatment
    ''' independently.
    ''' </summary>
    Private Sub SetChpFilePercement()

        Dim DwgPath As String = Path.Combine(m_PercementPath, m_FileDefaut.AddDwgExtention)

        If File.Exists(DwgPath) = True Then
            ChpFilePercement.Appearance.BackColor = Color.FromArgb(192, 255, 192)
            ToolTip.SetToolTip(ChpFilePercement, DwgPath)
        Else
            ChpFilePercement.Appearance.BackColor = Color.FromArgb(255, 128, 128)
            ToolTip.SetToolTip(ChpFilePercement, "Fichier introuvable")
        End If

        If Directory.Exists(m_PercementPath) = True Then
            ChpDirPercement.Appearance.BackColor = Color.FromArgb(192, 255, 192)
            ToolTip.SetToolTip(ChpDirPercement, m_PercementPath)
        Else
            ChpDirPercement.Appearance.BackColor = Color.FromArgb(255, 128, 128)
            ToolTip.SetToolTip(ChpDirPercement, "Dossier introuvable")
        End If

    End Sub

    ''' <summary>
    ''' GetStyleMleaderPer runs first for the chosen orientation. If the style is missing, it is
    ''' created, the button stays enabled and no registry values are written. If it exists,
    ''' MajMleaserStyle is called with the folder and block name, and only a True result saves the
    ''' label values and disables the button.
    ''' </summary>
    Private Sub BtnAppliquerEti_Click(sender As Object, e As EventArgs)

        Dim MyBouton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

        Select Case MyBouton.Name
            Case "BtnAppliquerEti_H"
                Call CsAcPercementEti.GetStyleMleaderPer(TypePer.Horizontal)

                If CsMleader.ExistMleaderStyle("SSPERH") = False Then
                    CsAcPercementEti.CreatePerEtiStyle(TypePer.Horizontal)
                Else
                    If CsMleader.MajMleaserStyle(CsMleader.GetMleaderStyleId("SSPERH"), m_PercementPath, m_EtiBlockName_H) = True Then
                        SetEtiRegValues()
                        MyBouton.Enabled = False
                    End If

                End If

            Case "BtnAppliquerEti_V"
                Call CsAcPercementEti.GetStyleMleaderPer(TypePer.Vertical)

                If CsMleader.ExistMleaderStyle("SSPERV") = False Then
                    CsAcPercementEti.CreatePerEtiStyle(TypePer.Vertical)
                Else
                    If CsMleader.MajMleaserStyle(CsMleader.GetMleaderStyleId("SSPERV"), m_PercementPath, m_EtiBlockName_V) = True Then
                        SetEtiRegValues()
                        MyBouton.Enabled = False
                    End If
                End If

        End Select


    End Sub

    ''' <summary>
    ''' Uses the same closing sequence as BtnOpenFile_Click, but sets m_MajStyleEti instead of
    ''' m_OpenDwg before the form closes with DialogResult Retry.
    ''' </summary>
    Private Sub BtnMajEti_H_Click(sender As Object, e As EventArgs)

        Dim MyBouton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

        Me.DialogResult = Windows.Forms.DialogResult.Retry : m_MajStyleEti = True
        GetValues()
        SetRegValues()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Accepts a label drawing only if its model space holds the attribute definition tags the
    ''' orientation needs, compared without case. Example: a drawing with GENRE and CVS but no
    ''' REFERENCE returns True for Horizontal and False for Vertical. A TypePer value that matches
    ''' neither case leaves the function without a Return, so it yields False.
    ''' </summary>
    Private Function ReadDWG(DwgName As String, Type As TypePer) As Boolean

        Dim Entity As Entity
        Dim DoneText As Boolean
        Dim DoneCVS As Boolean
        Dim DoneRef As Boolean

        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim docs As DocumentCollection = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager
        Dim mdiActiveDoc As Document = docs.MdiActiveDocument
        Dim currentDb As Database = mdiActiveDoc.Database

        ' The active document stays locked while the side database is read and scanned.
        Using docLock As DocumentLock = mdiActiveDoc.LockDocument()


            ' With both arguments False, the side database starts without a default drawing and is
            ' filled only by ReadDwgFile.
            Using ReadDb As New Database(False, False)

                ' A file that cannot be read returns False instead of throwing to the caller.
                Try
                    ReadDb.ReadDwgFile(DwgName, System.IO.FileShare.Read, False, String.Empty)
                Catch ex As System.Exception
                    ed.WriteMessage("ReadDWG *Error*")
                    Return False
                End Try

                Using tr As Transaction = currentDb.TransactionManager.StartTransaction()

                    Try
                        ' Only model space is scanned, so attribute definitions inside other block
                        ' definitions are not counted.
                        Dim bt As BlockTable = tr.GetObject(ReadDb.BlockTableId, OpenMode.ForRead)
                        Dim btr As BlockTableRecord = CType(tr.GetObject(bt(BlockTableRecord.ModelSpace), OpenMode.ForRead), BlockTableRecord)

                        For Each id As ObjectId In btr

                            ' Erased or invalid ids are skipped before GetObject, so only live
                            ' entities are cast and inspected.
                            If Not id.IsErased And id.IsValid Then

                                Entity = CType(tr.GetObject(id, OpenMode.ForRead, False), Entity)

                                If TypeOf Entity Is AttributeDefinition Then

                                    Dim Attdef As AttributeDefinition = CType(Entity, AttributeDefinition)

                                    If Attdef.Tag = "GENRE" Then DoneText = True
                                    If Attdef.Tag = "CVS" Then DoneCVS = True
                                    If Attdef.Tag = "REFERENCE" Then DoneRef = True

                                End If

                            End If
                        Next
                        tr.Commit()

                    Catch ex As System.Exception
                        ' If the scan fails partway, the error is only written to the editor, and
                        ' the tags found so far still decide the result below.
                        ed.WriteMessage("ReadDWG *Error*")
                    End Try
                End Using
            End Using
        End Using

        ' Horizontal labels need GENRE and CVS. Vertical labels need GENRE, CVS and REFERENCE.
        Select Case Type
            Case TypePer.Horizontal
                Return DoneText And DoneCVS
            Case TypePer.Vertical
                Return DoneText And DoneCVS And DoneRef
        End Select

    End Function

#End Region

    ''' <summary>
    ''' Handler shape with a sender and EventArgs, matching the arguments BtnLayerListRefresh_Click
    ''' passes when it raises RefreshLayersList.
    ''' </summary>
    Public Delegate Sub RefreshLayersListEventHandler(sender As Object, e As EventArgs)

End Class
