' Edits the insertion options of materiels and symbol files, lets the user pick a dynamic block
' for a symbol, and drives four context menus of the symbol insertion form. The three option
' editors share one dialog, ObjCFOptInsert: each loads a row of ds_Pinsert into it, shows it
' modally, and on OK copies the dialog values back into the row before calling UpdateDatas. The
' InsToLayer choice is also kept in the current user's registry under SSINSERT. Symbol option rows
' are keyed by a (folder, file name) pair and created through CsInsertOptions when missing. Option
' Compare Text makes the string comparisons and the Select Case name matches in this file
' case-insensitive.
Option Compare Text

Imports System.Data.OleDb
Imports TelreNex

Imports System.Data
Imports System.Windows.Forms
Imports System.ComponentModel

Imports Infragistics.Win.UltraWinGrid

Imports MelviBex
Imports SSAwInfragisticsShared


Partial Public Class CFInsertSym
  Inherits System.Windows.Forms.Form

#Region " Option d'insertion "
  'Modifie les Options d'insert d'un materiel
  Private Sub ModOptInsMateriel()
    ' ObjCFOptInsert is one dialog instance also used by ModOptInsListFile and
    ' ModMultiOptInsListFile; each caller sets the title and loads its own values before showing
    ' it.
    With ObjCFOptInsert
      .Text = "Options d'insertion de Symbole"
      'Recherche du materiel dans la table des options d'insertion
      Dim CurDataRow As DataRow = Nothing
      Dim ColKey As Object()
      ' Values are loaded into the dialog only when ExistMateriel finds the current CFC/materiel
      ' pair.
      If ExistMateriel(m_CurCFC, m_CurMateriel, False) = True Then
        ' A materiel without option row gets one first, as on its selection.
        SetNewOptMateriel()
        ColKey = New Object(1) {}
        ColKey(0) = m_CurCFC
        ColKey(1) = m_CurMateriel
        ' Find with a two-element array matches the table's two-column primary key in this order
        ' (CFC, materiel) and returns Nothing when no row has that key.
        CurDataRow = ds_Pinsert.pIns_Opt_Materiel.Rows.Find(ColKey)

        If Not CurDataRow Is Nothing Then
          .InsItemName = CStr(CurDataRow("InsItemName"))
          .RotateSym = CBool(CurDataRow("OptRotate"))
          .MirrorSym = CBool(CurDataRow("OptMirror"))
          .MoveSym = CBool(CurDataRow("OptMove"))
          .MoveRefSym = CBool(CurDataRow("OptMoveRef"))
          .XRef = CDbl(CurDataRow("XRef"))
          .YRef = CDbl(CurDataRow("YRef"))
          .Explode = CBool(CurDataRow("OptExplode"))
          .AcPTSmode = CBool(CurDataRow("AcPTSmode"))
          .AcOsmode = CBool(CurDataRow("AcOsmode"))
          .OSMODE = CInt(CurDataRow("OSMODE"))
          .AcPolarAng = CBool(CurDataRow("AcPolarAng"))
          .POLARANG = CDbl(CurDataRow("POLARANG"))
          ' Only the materiel editor reads and writes IsSoudure; the two list-file editors leave
          ' it alone.
          .IsSoudure = CBool(CurDataRow("IsSoudure"))
        End If
      End If

      .ListFile = False 'Pour ne pas avoir le checkbox annulé la soudure
      .TblOptListInsert = ds_Pinsert.pIns_Opt_ListInsert
      .FolderPath = ChpDirMateriel.Text

      ' Here InsToLayer comes only from the registry value InsToLayerMat, defaulting to True; no
      ' column of the materiel row is written for it, so it is saved back to the registry rather
      ' than to the row.
      .InsToLayer = CsRegistre.GetRegBOOL(RegRootKey.CuUser, "SSINSERT", "InsToLayerMat", True)
      'Modif 03/06/2010
      'Version SSA W V4.10.0.7
      Select Case m_FormShowMode
        ' Both show modes open the dialog modally with ShowDialog, and DialogResult is read
        ' afterwards in either case.
        Case frmShowMode.frmShowIsModal
          .ShowDialog()
        Case frmShowMode.frmShowIsMDIChild
          .ShowDialog()
      End Select

      Dim IsUpdated As Boolean = .DataUpdated
      ' Values are written back only on OK; Cancel leaves the row and the registry untouched.
      If .DialogResult = DialogResult.OK Then
        Try
          'On remet les informations dans la cellule de la ligne active de la grid
          If .InsToLayer = True Then
            ' The item name is stored only when inserting to a layer; otherwise the column gets an
            ' empty string.
            CurDataRow("InsItemName") = .InsItemName
          Else
            CurDataRow("InsItemName") = ""
          End If

          CurDataRow("OptRotate") = .RotateSym
          CurDataRow("OptMirror") = .MirrorSym
          CurDataRow("OptMove") = .MoveSym
          CurDataRow("OptMoveRef") = .MoveRefSym
          CurDataRow("XRef") = .XRef
          CurDataRow("YRef") = .YRef
          CurDataRow("OptExplode") = .Explode
          CurDataRow("AcPTSmode") = .AcPTSmode
          CurDataRow("AcOsmode") = .AcOsmode
          CurDataRow("OSMODE") = .OSMODE
          CurDataRow("AcPolarAng") = .AcPolarAng
          CurDataRow("POLARANG") = .POLARANG
          CurDataRow("IsSoudure") = .IsSoudure
          ' UpdateDatas runs after every column is assigned, so it sees the complete edited row.
          UpdateDatas()

          ' The registry write and SetCFCMateriel come after UpdateDatas, so an exception from
          ' UpdateDatas skips both and goes to the message box.
          CsRegistre.SetRegBOOL(RegRootKey.CuUser, "SSINSERT", "InsToLayerMat", .InsToLayer, False)

          'Sauvegarde l'etat de CDUnits et CDHorizontal dans la table des CFC
          SetCFCMateriel()

        Catch ex As Exception
          ' Errors are shown to the user and not rethrown; columns already assigned keep their new
          ' values.
          MessageBox.Show(ex.Message, "ModOptInsMateriel Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
      End If
    End With
  End Sub

  'Modifie les Options d'insert d'un Symbole dans ls liste
  Private Sub ModOptInsListFile()
    ' Edits the options of the one symbol file identified by m_FileShortPath and m_FileName,
    ' creating its option row first when Find returns Nothing.
    With ObjCFOptInsert
      .Text = "Options d'insertion de Symbole"

      'Recherche du materiel dans la table des options d'insertion
      Dim CurDrRow As DsPinsert.pIns_Opt_ListInsertRow
      Dim ColKey As Object() = New Object(1) {}
      ColKey(0) = m_FileShortPath
      ColKey(1) = m_FileName
      CurDrRow = DirectCast(ds_Pinsert.pIns_Opt_ListInsert.Rows.Find(ColKey), DsPinsert.pIns_Opt_ListInsertRow)
      ' No UpdateDatas follows the creation here; it is called only after the dialog is confirmed.
      If CurDrRow Is Nothing Then
        'Ajoute la nouvelle option avec la reference du materiel par default
        CurDrRow = CsInsertOptions.NewInsertOption(ds_Pinsert.pIns_Opt_ListInsert,
                                                   ds_Pinsert.pIns_Reference_Article,
                                                   m_FileShortPath,
                                                   m_FileName)
      End If

      If Not CurDrRow Is Nothing Then
        ' The layer collection is handed over before MajLstLayers is called; both list-file
        ' editors keep this order.
        .LayerColl = m_LayerColl
        .MajLstLayers()
        ' The row's InsToLayer is loaded here but replaced a few lines below by the registry value
        ' InsToLayerSym, defaulting to False, so the registry value is what the dialog opens with.
        .InsToLayer = CurDrRow.InsToLayer
        .InsItemName = CurDrRow.InsItemName
        .RotateSym = CurDrRow.OptRotate
        .MirrorSym = CurDrRow.OptMirror
        .MoveSym = CurDrRow.OptMove
        .MoveRefSym = CurDrRow.OptMoveRef
        .XRef = CurDrRow.XRef
        .YRef = CurDrRow.YRef
        .Explode = CurDrRow.OptExplode
        .AcPTSmode = CurDrRow.AcPTSmode
        .AcOsmode = CurDrRow.AcOsmode
        .OSMODE = CurDrRow.OSMODE
        .AcPolarAng = CurDrRow.AcPolarAng
        .POLARANG = CurDrRow.POLARANG

        ' ListFile is True in both list-file editors and False in ModOptInsMateriel.
        .ListFile = True
        .FolderPath = ChpDirMateriel.Text
        .InsToLayer = CsRegistre.GetRegBOOL(RegRootKey.CuUser, "SSINSERT", "InsToLayerSym", False)
        'Modif 03/06/2010
        'Version SSA W V4.10.0.7
        Select Case m_FormShowMode
          Case frmShowMode.frmShowIsModal
            .ShowDialog()
          Case frmShowMode.frmShowIsMDIChild
            .ShowDialog()
        End Select

        If .DialogResult = DialogResult.OK Then
          ' Unlike the materiel editor, InsToLayer is stored both in the row and in the registry
          ' value InsToLayerSym.
          Try
            'On remet les informations dans la cellule de la ligne active de la grid
            CurDrRow.InsToLayer = .InsToLayer
            If .InsToLayer = True Then
              CurDrRow.InsItemName = .InsItemName
            Else
              CurDrRow.InsItemName = ""
            End If
            CurDrRow.OptRotate = .RotateSym
            CurDrRow.OptMirror = .MirrorSym
            CurDrRow.OptMove = .MoveSym
            CurDrRow.OptMoveRef = .MoveRefSym
            CurDrRow.XRef = .XRef
            CurDrRow.YRef = .YRef
            CurDrRow.OptExplode = .Explode
            CurDrRow.AcPTSmode = .AcPTSmode
            CurDrRow.AcOsmode = .AcOsmode
            CurDrRow.OSMODE = .OSMODE
            CurDrRow.AcPolarAng = .AcPolarAng
            CurDrRow.POLARANG = .POLARANG
            UpdateDatas()

            CsRegistre.SetRegBOOL(RegRootKey.CuUser, "SSINSERT", "InsToLayerSym", .InsToLayer, False)

          Catch ex As Exception
            MessageBox.Show(ex.Message, "ModOptInsListFile Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
          End Try
        End If
      End If
    End With
  End Sub

  'Modifie les Options d'insert de tous les Symboles selectionnés dans la ListFiles 
  Private Sub ModMultiOptInsListFile()
    ' Applies one set of options to every symbol selected in GridFiles in two passes over the
    ' selection: the first makes sure each file has an option row, the second writes the confirmed
    ' dialog values into all of them.
    With ObjCFOptInsert
      .Text = "Options d'insertion de Symbole"

      'Recherche ou créer le materiel dans la table des options d'insertion
      Dim CurDrRow As DsPinsert.pIns_Opt_ListInsertRow
      Dim ColKey(1) As Object
      Dim FileName As String
      'Recherche du materiel dans la table des options d'insertion
      If GridFiles.Selected.Rows.Count > 0 Then
        For Each r As UltraGridRow In GridFiles.Selected.Rows
          ' The key's file part is the last segment of the FullFolderPath cell, so a cell ending
          ' in \Elec\Prise.dwg gives Prise.dwg; the folder part is m_FileShortPath for every
          ' selected row.
          FileName = IO.Path.GetFileName(r.Cells("FullFolderPath").Text)
          'Recherche du materiel dans la table des options d'insertion
          ColKey(0) = m_FileShortPath
          ColKey(1) = FileName
          CurDrRow = DirectCast(ds_Pinsert.pIns_Opt_ListInsert.Rows.Find(ColKey), DsPinsert.pIns_Opt_ListInsertRow)
          If CurDrRow Is Nothing Then
            'Ajoute la nouvelle option avec la reference du materiel par default
            CurDrRow = CsInsertOptions.NewInsertOption(ds_Pinsert.pIns_Opt_ListInsert,
                                                       ds_Pinsert.pIns_Reference_Article,
                                                       m_FileShortPath,
                                                       FileName)
            ' UpdateDatas runs after each created row, so with three selected files lacking
            ' options it is called three times before the dialog appears, even if the user later
            ' cancels.
            UpdateDatas()

          End If
        Next
      End If

      .LayerColl = m_LayerColl
      .MajLstLayers()


      'Modif 03/06/2010
      'Version SSA W V4.10.0.7
      .InsToLayer = CkInsToLayer.Checked
      ' The dialog is preloaded with fixed defaults rather than the values of any selected row:
      ' rotation on, mirror, move and explode off, reference point 0,0, polar tracking on at 45.
      .InsItemName = CbInsItemName.Text
      .RotateSym = True
      .MirrorSym = False
      .MoveSym = False
      .MoveRefSym = False
      .XRef = 0.0
      .YRef = 0.0
      .Explode = False

      .AcPTSmode = False
      .AcOsmode = False
      .OSMODE = 4133 'Init 4133 .Value Est initialise dans le load du CFOptInsert
      .AcPolarAng = True
      .POLARANG = 45.0

      ' As in ModOptInsListFile, the InsToLayer value taken from CkInsToLayer above is then
      ' replaced by the registry value InsToLayerSym.
      .ListFile = True
      .FolderPath = ChpDirMateriel.Text
      'Modif 03/06/2010
      'Version SSA W V4.10.0.7
      .InsToLayer = CsRegistre.GetRegBOOL(RegRootKey.CuUser, "SSINSERT", "InsToLayerSym", False)
      'Modif 03/06/2010
      'Version SSA W V4.10.0.7
      Select Case m_FormShowMode
        Case frmShowMode.frmShowIsModal
          .ShowDialog()
        Case frmShowMode.frmShowIsMDIChild
          .ShowDialog()
      End Select

      ' The second pass looks each selected file up again with the same key and expects Find to
      ' return the row that the first pass arranged.
      If .DialogResult = DialogResult.OK Then
        'Modif des Options d'insert de tous les Symboles selectionnés dans la ListFiles
        If GridFiles.Selected.Rows.Count > 0 Then
          Try
            For Each s As UltraGridRow In GridFiles.Selected.Rows
              FileName = IO.Path.GetFileName(s.Cells("FullFolderPath").Text)
              'Recherche du materiel dans la table des options d'insertion
              ColKey(0) = m_FileShortPath
              ColKey(1) = FileName
              CurDrRow = DirectCast(ds_Pinsert.pIns_Opt_ListInsert.Rows.Find(ColKey), DsPinsert.pIns_Opt_ListInsertRow)

              'On remet les informations dans la cellule de la ligne active de la grid
              CurDrRow.InsToLayer = .InsToLayer
              If .InsToLayer = True Then
                CurDrRow.InsItemName = .InsItemName
              Else
                CurDrRow.InsItemName = ""
              End If
              CurDrRow.OptRotate = .RotateSym
              CurDrRow.OptMirror = .MirrorSym
              CurDrRow.OptMove = .MoveSym
              CurDrRow.OptMoveRef = .MoveRefSym
              CurDrRow.XRef = .XRef
              CurDrRow.YRef = .YRef
              CurDrRow.OptExplode = .Explode
              CurDrRow.AcPTSmode = .AcPTSmode
              CurDrRow.AcOsmode = .AcOsmode
              CurDrRow.OSMODE = .OSMODE
              CurDrRow.AcPolarAng = .AcPolarAng
              CurDrRow.POLARANG = .POLARANG
            Next
            ' GetChanges returns Nothing when no row of the table was added, modified or deleted
            ' since the last AcceptChanges, so UpdateDatas is skipped when nothing changed.
            If Not ds_Pinsert.pIns_Opt_ListInsert.GetChanges() Is Nothing Then
              UpdateDatas()
            End If
          Catch ex As Exception
            MessageBox.Show(ex.Message, "ModMultiOptInsListFile Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
          End Try
        End If
      End If
    End With
  End Sub

  'Ouvre le form de gestion des options de l'insertion
  Private Sub CtrlInsOptions()
    'Modif 03/06/2010
    'Version SSA W V4.10.0.8
    Dim FrmCtrlOptionsInsert As New CFCtrlOptionsInsert
    ' OptionsInsertResult is read straight after construction, so whatever the new form reports
    ' then decides whether it is shown; DataError skips showing it.
    Select Case FrmCtrlOptionsInsert.OptionsInsertResult
      Case CtrlOptionsInsertResult.DataError
      Case Else
        'On charge le diretory Path de la biblio par default
        ' 20110313
        FrmCtrlOptionsInsert.FolderPathBiblio = False
        ' FolderPath goes through GetFolderPath, so a library-relative folder such as ..\Elec
        ' reaches the form as a full directory when that directory exists under the library root.
        FrmCtrlOptionsInsert.FolderPath = GetFolderPath(ChpDirMateriel.Text)
        FrmCtrlOptionsInsert.TblReference = ds_Pinsert.pIns_Reference_Article
        FrmCtrlOptionsInsert.TblOptListInsert = ds_Pinsert.pIns_Opt_ListInsert
        FrmCtrlOptionsInsert.ShowDialog()
        Dim bDataUpdated As Boolean = FrmCtrlOptionsInsert.DataUpdated
    End Select
    ' The form is disposed on every path, including the DataError case where it was never shown.
    FrmCtrlOptionsInsert.Dispose()
    FrmCtrlOptionsInsert = Nothing

  End Sub

#End Region

#Region " GetDynamicBlock "

  ''' <summary>
  ''' Turns a symbol folder text into a usable directory: an existing directory is returned as is, a
  ''' path starting with \ or ..\ is tried under the symbol library root, and anything else, a
  ''' lookup that finds no directory, or an exception gives back the input unchanged.
  ''' </summary>
  Private Function GetFolderPath(ByVal FolderPath As String) As String

    Try
      ' An empty string or Nothing skips all checks and is returned as given, since VB compares
      ' Nothing as equal to an empty string.
      If FolderPath <> "" Then
        If IO.Directory.Exists(FolderPath) = True Then
          Return FolderPath
        Else
          If FolderPath.StartsWith("\") = True Then
            'Nom complet du r/r de la biblio de symbole et du biblioPath
            Dim FilePathComplet As String = CsFileFolder.RemoveDirSep(CsFileFolder.GetBiblioPath) & FolderPath
            ' For \Elec the candidate is the library root from CsFileFolder.GetBiblioPath, passed
            ' through RemoveDirSep, followed by \Elec; it is returned only if that directory
            ' exists.
            If IO.Directory.Exists(FilePathComplet) = True Then
              Return FilePathComplet
            Else
              Return FolderPath
            End If
          ElseIf FolderPath.StartsWith("..\") = True Then
            'Nom complet du r/r de la biblio de symbole et du biblioPath
            'Modif 31/05/2010
            'Version SSA W V4.10.0.4
            'Correction de ..
            Dim FilePathComplet As String = CsFileFolder.RemoveDirSep(CsFileFolder.GetBiblioPath) & FolderPath.Replace("..", "")
            ' Replace removes every .. in the text, not only the leading one, so ..\Elec becomes
            ' \Elec before it is appended to the library root.
            If IO.Directory.Exists(FilePathComplet) = True Then
              Return FilePathComplet
            Else
              Return FolderPath
            End If
          Else
            Return FolderPath
          End If
        End If
      Else
        Return FolderPath
      End If
    Catch ex As Exception
      ' Any exception raised while resolving returns the input unchanged.
      Return FolderPath
    End Try
    Return FolderPath
  End Function

  'Obtient le Block dynamic du Symbole
  Private Sub GetDynamicBlock()

    ' Works on the first selected row of GridFiles, so at least one row must be selected when this
    ' is called.
    With GridFiles.Selected.Rows(0)

      'Modif 05/03/2010
      'Version SSA W V4.10
      'Correction du E_ Voir dans CFInsertSym.Events
      Dim FilePath As String = .Cells("FolderPath").Value.ToString
      ' The FolderPath and DwgName cells form the option-table key used further down;
      ' FullFolderPath is only passed on through the event arguments.
      Dim FileName As String = .Cells("DwgName").Value.ToString

      'Modif 31/05/2010
      'Version SSA W V4.10.0.4
      'Passage d'un nom complet sur le FileFolder
      Dim FullFolderPath As String = .Cells("FullFolderPath").Value.ToString
      'Modif 05/03/2010
      'Version SSA W V4.10
      'Correction du E_ Voir dans CFInsertSym.Events
      Dim IsDynamic As Boolean = CBool(.Cells("IsDynamic").Value)
      'Modif 05/03/2010
      'Version SSA W V4.10
      'Correction du E_ Voir dans CFInsertSym.Events
      Dim DynBlockName As String = .Cells("DynBlockName").Value.ToString

      'Calcul de la liste des blocks dynamiques si l'on est dans la biblio de symbole ou en mode direct
      Dim ea As New DynBlockListEventArgs
      ' RaiseEvent runs its handlers synchronously, so any DynBlockList handler has finished
      ' before m_DynBlockList is handed to the dialog below.
      ea.FullFolderPath = FullFolderPath
      ea.BlockName = DynBlockName
      ea.FileName = FileName            'Nom de dwg sans le path
      ea.FilePath = FilePath      'Chemain du dwg
      ea.IsDynamic = IsDynamic          'Indique si c'est un dynamic
      ' 20110411
      RaiseEvent DynBlockList(Me, ea)

      'Lance le CFDynamicBloc qui contient la structure du pIns_DesignSymDynBlocList
      Dim FrmDynamicBloc As New CFDynamicBloc
      ' The dialog starts on the row's current block name; an empty name returned on OK clears
      ' IsDynamic and DynBlockName in the grid row.
      FrmDynamicBloc.DynBlockName = DynBlockName
      FrmDynamicBloc.ListDynBlocks = m_DynBlockList
      FrmDynamicBloc.ShowDialog()

      Select Case FrmDynamicBloc.DialogResult
        Case DialogResult.OK
          Try
            'On remet la valeur dans la cellule de la ligne active de la grid
            If FrmDynamicBloc.DynBlockName = "" Then
              'Modif 03/06/2010
              'Version SSA W V4.10.0.7
              .Cells("IsDynamic").Value = False
              .Cells("DynBlockName").Value = ""
            Else
              'Modif 03/06/2010
              'Version SSA W V4.10.0.7
              .Cells("IsDynamic").Value = True
              .Cells("DynBlockName").Value = FrmDynamicBloc.DynBlockName
            End If
            'On sauvegarde les informations dans la table des options du format 
            Dim DrInsOpt As DsPinsert.pIns_Opt_ListInsertRow

            ' AsInsOptions is checked first: a missing option row is created with NewInsertOption,
            ' and an existing one is fetched by Find on the same (FilePath, FileName) key.
            If CsInsertOptions.AsInsOptions(ds_Pinsert.pIns_Opt_ListInsert, FilePath, FileName) = False Then
              'Ajoute la nouvelle option avec la reference du materiel par default
              DrInsOpt = CsInsertOptions.NewInsertOption(ds_Pinsert.pIns_Opt_ListInsert,
                                                         ds_Pinsert.pIns_Reference_Article,
                                                         FilePath,
                                                         FileName)
            Else
              Dim ColKey(1) As Object
              ColKey(0) = FilePath
              ColKey(1) = FileName
              DrInsOpt = DirectCast(ds_Pinsert.pIns_Opt_ListInsert.Rows.Find(ColKey), DsPinsert.pIns_Opt_ListInsertRow)
            End If
            If Not DrInsOpt Is Nothing Then
              ' The option row takes IsDynamic from the dialog, while the grid cell above derives
              ' it from whether the returned name is empty.
              DrInsOpt.DynBlockName = FrmDynamicBloc.DynBlockName
              DrInsOpt.IsDynamic = FrmDynamicBloc.IsDynamic

              'Modif 03/06/2010
              UpdateDatas()

            End If
          Catch ex As Exception
            MessageBox.Show(ex.Message, "GetDynamicBlock Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
          End Try
      End Select
      ' Disposal follows the Select, so the dialog is released whether the user confirmed or
      ' cancelled.
      FrmDynamicBloc.Dispose()
      FrmDynamicBloc = Nothing


    End With


  End Sub

#End Region

#Region " Menu Contextuel "

  ''' <summary>
  ''' One Opening handler serves all four menus: each time a menu opens it sets labels, visibility
  ''' and Enabled states again and then enables items from the current grid selections.
  ''' </summary>
  Private Sub ContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _
              CtxMenuMateriel.Opening, _
              CtxMenuType.Opening, _
              CtxMenuTypeSymbole.Opening, _
              CtxMenuListFiles.Opening
    Dim OSender As ContextMenuStrip = CType(sender, ContextMenuStrip)

    Select Case OSender.Name
      Case "CtxMenuMateriel"
        OSender.Items("CtxMatNouv").Text = "Nouveau Matériel"
        OSender.Items("CtxMatMod").Text = "Modifie"
        OSender.Items("CtxMatSup").Text = "Supprimer"
        OSender.Items("CtxMatActualise").Text = "Actualise"

        OSender.Items("CtxMatNouv").Visible = True
        OSender.Items("CtxMatMod").Visible = True
        OSender.Items("CtxMatSup").Visible = True
        OSender.Items("CtxMatActualise").Visible = True

        OSender.Items("CtxMatMod").Enabled = False
        OSender.Items("CtxMatSup").Enabled = False

        ' Modify and Delete are enabled when the materiel list has text or rows, and their labels
        ' name the current text, for example Modifie <Pompe>.
        If (LstMateriel.Text <> "") Or LstMateriel.Rows.Count > 0 Then
          OSender.Items("CtxMatMod").Text = "Modifie <" & LstMateriel.Text & ">"
          OSender.Items("CtxMatSup").Text = "Supprimer <" & LstMateriel.Text & ">"
          OSender.Items("CtxMatMod").Enabled = True
          OSender.Items("CtxMatSup").Enabled = True
        End If

      Case "CtxMenuType"
        OSender.Items("CtxTypeNouv").Text = "Nouveau Type"
        OSender.Items("CtxTypeMod").Text = "Modifie"
        OSender.Items("CtxTypeSup").Text = "Supprimer"
        OSender.Items("CtxTypeActualise").Text = "Actualise"

        OSender.Items("CtxTypeNouv").Visible = True
        OSender.Items("CtxTypeMod").Visible = True
        OSender.Items("CtxTypeSup").Visible = True
        OSender.Items("CtxTypeActualise").Visible = True

        OSender.Items("CtxTypeMod").Enabled = False
        OSender.Items("CtxTypeSup").Enabled = False

        ' Type items need both a non-empty type grid and at least one materiel; the form-level
        ' CollRowSel is overwritten with the type grid's selection, and its first row names the
        ' items.
        If (GridType.Rows.Count > 0) And (LstMateriel.Rows.Count > 0) Then
          CollRowSel = GridType.Selected.Rows
          If CollRowSel.Count > 0 Then
            OSender.Items("CtxTypeMod").Text = "Modifie <" & CollRowSel(0).Cells("Type").Text & ">"
            OSender.Items("CtxTypeSup").Text = "Supprimer <" & CollRowSel(0).Cells("Type").Text & ">"
            OSender.Items("CtxTypeMod").Enabled = True
            OSender.Items("CtxTypeSup").Enabled = True
          End If
        End If
      Case "CtxMenuTypeSymbole"
        OSender.Items("CtxTypeSymboleNouv").Text = "Nouveau Type Symbole"
        OSender.Items("CtxTypeSymboleMod").Text = "Modifie"
        OSender.Items("CtxTypeSymboleSup").Text = "Supprimer"
        OSender.Items("CtxTypeSymboleActualise").Text = "Actualise"

        OSender.Items("CtxTypeSymboleNouv").Visible = True
        OSender.Items("CtxTypeSymboleMod").Visible = True
        OSender.Items("CtxTypeSymboleSup").Visible = True
        OSender.Items("CtxTypeSymboleActualise").Visible = True

        OSender.Items("CtxTypeSymboleMod").Enabled = False
        OSender.Items("CtxTypeSymboleSup").Enabled = False

        ' Same rule as the type menu, applied to GridTypeSymbole and its TypeSymbole column.
        If (GridTypeSymbole.Rows.Count > 0) And (LstMateriel.Rows.Count > 0) Then
          CollRowSel = GridTypeSymbole.Selected.Rows
          If CollRowSel.Count > 0 Then
            OSender.Items("CtxTypeSymboleMod").Text = "Modifie <" & CollRowSel(0).Cells("TypeSymbole").Text & ">"
            OSender.Items("CtxTypeSymboleSup").Text = "Supprimer <" & CollRowSel(0).Cells("TypeSymbole").Text & ">"
            OSender.Items("CtxTypeSymboleMod").Enabled = True
            OSender.Items("CtxTypeSymboleSup").Enabled = True
          End If
        End If

      Case "CtxMenuListFiles"
        'Enabled property
        Dim Enabled As Boolean = False
        ' Enabled is True only for exactly one selected file; with two selected, Open, Delete and
        ' Reference enable, but Insert, options, dynamic block, filter and rename stay off.
        If GridFiles.Selected.Rows.Count = 1 Then Enabled = True

        OSender.Items("CtxLstFilesActualise").Text = "Actualise"
        If GridFiles.Selected.Rows.Count > 1 Then
          OSender.Items("CtxLstFilesOpen").Text = "Ouvrir les symboles sélectionnés"
        Else
          OSender.Items("CtxLstFilesOpen").Text = "Ouvrir le symbole sélectionné"
        End If
        OSender.Items("CtxLstFilesInsert").Text = "Insèrer"
        OSender.Items("CtxOptInsert").Text = "Options d'insertion"
        OSender.Items("CtxReference").Text = "Référence de Symbole"
        OSender.Items("CtxFilterRef").Text = "Filtre Références"
        OSender.Items("CtxRenommer").Text = "Renommer"
        OSender.Items("CtxSupprimer").Text = "Supprimer"
        OSender.Items("CtxExplorerWindows").Text = "Dossier > Explorer Windows"
        OSender.Items("CtxExplorerSELREVEL").Text = "Dossier > Explorer SELREVEL"

        OSender.Items("CtxLstFilesOpen").Enabled = False
        OSender.Items("CtxLstFilesInsert").Enabled = Enabled
        OSender.Items("CtxOptInsert").Enabled = Enabled
        OSender.Items("CtxOptBlocDynamic").Enabled = Enabled
        OSender.Items("CtxReference").Enabled = (GridFiles.Selected.Rows.Count > 0)
        OSender.Items("CtxFilterRef").Enabled = Enabled
        OSender.Items("CtxRenommer").Enabled = Enabled
        OSender.Items("CtxSupprimer").Enabled = False
        OSender.Items("CtxExplorerWindows").Enabled = False
        OSender.Items("CtxExplorerSELREVEL").Enabled = False

        ' This block repeats the single-selection rules and turns on the items that need any
        ' selection; the two explorer entries also need m_FilePath to exist as a directory.
        If GridFiles.Rows.Count > 0 Then
          CollRowSel = GridFiles.Selected.Rows
          If CollRowSel.Count > 0 Then
            OSender.Items("CtxLstFilesOpen").Enabled = True
            OSender.Items("CtxLstFilesInsert").Enabled = Enabled
            OSender.Items("CtxOptInsert").Enabled = Enabled
            OSender.Items("CtxOptBlocDynamic").Enabled = Enabled
            OSender.Items("CtxReference").Enabled = (GridFiles.Selected.Rows.Count > 0)
            OSender.Items("CtxFilterRef").Enabled = Enabled
            OSender.Items("CtxRenommer").Enabled = Enabled
            OSender.Items("CtxSupprimer").Enabled = True
            OSender.Items("CtxExplorerWindows").Enabled = IO.Directory.Exists(m_FilePath)
            OSender.Items("CtxExplorerSELREVEL").Enabled = IO.Directory.Exists(m_FilePath)
          End If
        End If

        ' The show mode has the last word on Insert and dynamic block: modal turns both on even
        ' with no selection, MDI child turns both off, and any other mode keeps the
        ' selection-based state.
        Select Case m_FormShowMode
          Case frmShowMode.frmShowIsModal
            'Menu Inserer,OptInsert Et CaoGetDynamicBlc actif sauf si il n'y a pas de constructeur
            OSender.Items("CtxLstFilesInsert").Enabled = True
            OSender.Items("CtxOptBlocDynamic").Enabled = True
          Case frmShowMode.frmShowIsMDIChild
            'Menu Inserer,OptInsert Et CaoGetDynamicBlc inactif sauf si il n'y a pas de constructeur
            OSender.Items("CtxLstFilesInsert").Enabled = False
            OSender.Items("CtxOptBlocDynamic").Enabled = False
        End Select
    End Select
  End Sub

  Private Sub CtxMat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _
              CtxMatNouv.Click, _
              CtxMatMod.Click, _
              CtxMatSup.Click, _
              CtxMatActualise.Click, _
              CtxMatInfo.Click, _
              CtxCacheDir.Click, _
              CtxCtrlOptions.Click

    ' One handler serves all materiel menu items and dispatches on the item's Name; names not
    ' listed reach Case Else and do nothing.
    Dim menuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
    Select Case menuItem.Name

      Case "CtxCacheDir"
        'Masque ou affiche les directory Null (Pas de symbole sur arbre)
        CtxCacheDir.Checked = Not CtxCacheDir.Checked
        ' The menu check, m_HideNoSymbole and CkHideNoSymbole are all set from the same toggled
        ' value, so the three stay in step.
        m_HideNoSymbole = CtxCacheDir.Checked
        CkHideNoSymbole.Checked = m_HideNoSymbole

      Case "CtxMatNouv"
        NouvMateriel()
      Case "CtxMatMod"
        ModMateriel()
      Case "CtxMatSup"
        DelMateriel()
      Case "CtxMatActualise"
        UpdateDatas()
      Case "CtxMatInfo"
        'Affiche le tooltip de LstMateriel
        CtxMatInfo.Checked = Not CtxMatInfo.Checked
        ' The toggled check is saved under SSINSERT\ToolTips with the list's name as value name,
        ' so the tooltip choice persists per user.
        CsRegistre.SetRegBOOL(RegRootKey.CuUser, "SSINSERT\ToolTips", "LstMateriel", CtxMatInfo.Checked, False)
      Case "CtxCtrlOptions"
        CtrlInsOptions()
      Case Else
    End Select

  End Sub

  Private Sub CtxType_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _
          CtxTypeNouv.Click, _
          CtxTypeMod.Click, _
          CtxTypeSup.Click, _
          CtxTypeActualise.Click, _
          CtxTypeInfo.Click

    ' Same name-based dispatch as CtxMat_Click; Actualise calls UpdateDatas as the materiel menu
    ' does.
    Dim menuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
    Select Case menuItem.Name
      Case "CtxTypeNouv"
        NouvType()
      Case "CtxTypeMod"
        ModType()
      Case "CtxTypeSup"
        DelType()
      Case "CtxTypeActualise"
        UpdateDatas()
      Case "CtxTypeInfo"
        'Affiche le tooltip de LstType
        CtxTypeInfo.Checked = Not CtxTypeInfo.Checked
        ' The tooltip choice for the type list is stored beside the materiel one, under the value
        ' LstType.
        CsRegistre.SetRegBOOL(RegRootKey.CuUser, "SSINSERT\ToolTips", "LstType", CtxTypeInfo.Checked, False)
      Case Else
    End Select

  End Sub

  Private Sub CtxTypeSymbole_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _
          CtxTypeSymboleNouv.Click, _
          CtxTypeSymboleMod.Click, _
          CtxTypeSymboleSup.Click, _
          CtxTypeSymboleActualise.Click, _
          CtxTypeSymboleInfo.Click

    Dim menuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
    Select Case menuItem.Name
      Case "CtxTypeSymboleNouv"
        NouvTypeSymbole()
      Case "CtxTypeSymboleMod"
        ModTypeSymbole()
      Case "CtxTypeSymboleSup"
        DelTypeSymbole()
      Case "CtxTypeSymboleActualise"
        UpdateDatas()
      Case "CtxTypeSymboleInfo"
        'Affiche le tooltip de LstTypeSymbole
        CtxTypeSymboleInfo.Checked = Not CtxTypeSymboleInfo.Checked
        ' The same toggle-and-save pattern for the type symbol list, stored under the value
        ' LstTypeSymbole.
        CsRegistre.SetRegBOOL(RegRootKey.CuUser, "SSINSERT\ToolTips", "LstTypeSymbole", CtxTypeSymboleInfo.Checked, False)
      Case Else
    End Select

  End Sub

#End Region


End Class
