' Handles adding, renaming and deleting rows at three linked levels in the typed dataset
' Ds_Pinsert: Matériel, Type under a Matériel, and TypeSymbole under a Type, each keyed under the
' current CFC. Each level works the same way. A modal dialog collects values, an Exist* function
' looks up the composite primary key and shows an error on a clash, a New* function builds the row
' and adds it to the table, and UpdateDatas runs afterwards. The form fields m_ReturnDialogue and
' m_ReturnDialogue1 carry dialog results both into the New* calls and into the binding-source
' AddingNew handlers, so they must hold the right values before a row is added through a binding
' source. Creating a Matériel also creates a "*Tous" Type and a "*Tous" TypeSymbole under it, and
' creating a Type creates its "*Tous" TypeSymbole. Option Compare Text makes every = and <>
' between strings in this class case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports TelreNex.DsPinsert

Partial Public Class CFInsertSym
    Inherits System.Windows.Forms.Form

#Region "Declarations"


#End Region 'Declarations

#Region "Matériel"

    ''' <summary>
    ''' Edits the selected Matériel row in place from CFInsDlgMateriel. The row keeps its CFC, and
    ''' only Materiel, FolderPath, InsItemName, IsSoudure and URL are overwritten, with identical
    ''' writes in both branches below.
    ''' </summary>
    Private Sub ModMateriel()
        Dim FrmDialog = New CFInsDlgMateriel

        With FrmDialog
            .Text = "Modifier le nom du Matériel"
            .Materiel = m_CurMaterielRow.Materiel
            .FolderPath = m_CurMaterielRow.FolderPath
            .LayersValueList = CbInsItemName.ValueList
            .InsItemName = m_CurMaterielRow.InsItemName
            .IsSoudure = m_CurMaterielRow.IsSoudure
            .URL = m_CurMaterielRow.URL
            .ShowDialog()

            ' The result is read only after the modal dialog closes. An unmodified dialog or an
            ' empty name leaves the row untouched and skips UpdateDatas.
            If .DialogResult = DialogResult.OK AndAlso (.IsModified And Not (.Materiel = String.Empty)) Then
                Try
                    ' The comparison ignores case like the table key, so a case-only change skips
                    ' the duplicate check, which would otherwise find the row itself.
                    If .Materiel.ToLower = m_CurMaterielRow.Materiel.ToLower Then
                        m_CurMaterielRow.Materiel = .Materiel
                        m_CurMaterielRow.FolderPath = .FolderPath
                        m_CurMaterielRow.InsItemName = .InsItemName
                        m_CurMaterielRow.IsSoudure = .IsSoudure
                        m_CurMaterielRow.URL = .URL
                    Else
                        ' On a real rename, ExistMateriel looks up (m_CurCFC, new name) and shows
                        ' its own error. On a clash no field is written, but UpdateDatas still
                        ' runs below.
                        If Not ExistMateriel(m_CurCFC, .Materiel, True) Then
                            m_CurMaterielRow.Materiel = .Materiel
                            m_CurMaterielRow.FolderPath = .FolderPath
                            m_CurMaterielRow.InsItemName = .InsItemName
                            m_CurMaterielRow.IsSoudure = .IsSoudure
                            m_CurMaterielRow.URL = .URL
                        End If
                    End If
                    UpdateDatas()
                Catch ex As Exception
                    Dim Message As String = ex.Message
                    MessageBox.Show(Message, "ModMateriel Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End With

        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' after its values have been read.
        FrmDialog.Dispose()
    End Sub

    ''' <summary>
    ''' Creates a Matériel from a dialog. The name starts empty, the folder starts at GetBiblioPath,
    ''' and InsItemName and URL are copied from the currently selected Matériel row.
    ''' </summary>
    Private Sub NouvMateriel()

        Dim FrmDialog = New CFInsDlgMateriel

        With FrmDialog
            .Text = "Nouvau Matériel"
            .Materiel = String.Empty
            .FolderPath = MelviBex.CsFileFolder.GetBiblioPath
            .LayersValueList = CbInsItemName.ValueList
            .InsItemName = m_CurMaterielRow.InsItemName
            .URL = m_CurMaterielRow.URL
            .ShowDialog(Me)

            If .DialogResult = DialogResult.OK AndAlso (.IsModified AndAlso Not .Materiel = String.Empty) Then
                ' m_NewMateriel and EnabledNew(False) bracket the insertion. The Finally block
                ' resets both and restores the position saved on the next line, whether the name
                ' was a duplicate, was added, or raised an exception.
                m_NewMateriel = True
                m_CurIndexMateriel = BdsMateriel.Position
                EnabledNew(False)
                Try
                    If Not ExistMateriel(m_CurCFC, .Materiel, True) Then
                        ' The new name is kept in m_ReturnDialogue so the two default child rows
                        ' use it. For example, "Acier" yields a Type keyed (CFC, "Acier", "*Tous")
                        ' and a TypeSymbole keyed (CFC, "Acier", "*Tous", "*Tous") with filter
                        ' "*".
                        m_ReturnDialogue = .Materiel
                        m_ReturnDialogue1 = String.Empty
                        NewMateriel(.Materiel, .FolderPath, .InsItemName, .IsSoudure, .URL)
                        NewType(m_ReturnDialogue, "*Tous", String.Empty, String.Empty)
                        NewTypeSymbole(m_ReturnDialogue, "*Tous", "*Tous", "*", String.Empty)
                        UpdateDatas()
                    End If
                Catch ex As Exception
                    Dim Message As String = ex.Message
                    MessageBox.Show(Message, "NouvMateriel Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    m_NewMateriel = False
                    EnabledNew(True)
                    BdsMateriel.Position = m_CurIndexMateriel
                End Try
            End If

        End With

        FrmDialog.Dispose()

    End Sub

    ''' <summary>
    ''' Deletes the current Matériel through BdsMateriel after a Yes/No confirmation. Nothing
    ''' happens on No.
    ''' </summary>
    Private Sub DelMateriel()

        Dim Message As String = "Voulez-vous vraiment supprimer ce Matériel ?."
        Dim Title As String = "Suppression"

        If MessageBox.Show(Message, Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then

            With BdsMateriel
                ' Pending edits are committed first, so the saved position and RemoveAt refer to
                ' the committed current row.
                .EndEdit()
                m_CurIndexMateriel = .Position
                .RemoveAt(.Position)
                ' Selection moves to the row before the removed one. For example, removing
                ' position 3 leaves position 2 current.
                .Position = m_CurIndexMateriel - 1
                ClearGridFiles()
                UpdateDatas()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Returns True when a row with key (CFC, Materiel) exists, showing the error box only if
    ''' ShowMessage is set. Rows.Contains with an object array requires the table's primary key to
    ''' be exactly these two columns in this order.
    ''' </summary>
    Private Function ExistMateriel(CFC As String, Materiel As String, ShowMessage As Boolean) As Boolean
        If Ds_Pinsert.pIns_Materiel.Rows.Contains(New Object() {CFC, Materiel}) Then
            If ShowMessage Then
                Dim Message As String = "Le Matériel <" & Materiel & "> existe déjà !."
                Dim Title As String = "Erreur"
                MessageBox.Show(Message, Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ExistMateriel = True
        Else
            ExistMateriel = False
        End If
    End Function

    ''' <summary>
    ''' Supplies the row whenever an item is added through BdsMateriel. DataView.AddNew starts a
    ''' pending row, which is filled with defaults and handed back through e.NewObject so the
    ''' binding source does not build its own item. The Matériel name comes from m_ReturnDialogue,
    ''' so it must be set before the add.
    ''' </summary>
    Private Sub BdsMateriel_AddingNew(sender As Object, e As AddingNewEventArgs) Handles BdsMateriel.AddingNew
        Try
            Dim NewRecordView As DataRowView = CType(BdsMateriel.List, DataView).AddNew
            With CType(NewRecordView.Row, pIns_MaterielRow)
                .CFC = m_CurCFC
                .Materiel = m_ReturnDialogue
                .IsSoudure = False
                .FolderPath = String.Empty
                .InsItemName = String.Empty

                .URL = String.Empty
                .URLlabel = String.Empty

                .NotList = False
                .Create = "USER"
            End With
            e.NewObject = NewRecordView
            ' The new name becomes the current Matériel so later Type and TypeSymbole code works
            ' under it.
            m_CurMateriel = m_ReturnDialogue
        Catch ex As Exception
            MessageBox.Show("Erreur lors d'un nouveau Matériel !." & vbNewLine & ex.Message, "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a Matériel row straight to the table, bypassing BdsMateriel, so BdsMateriel_AddingNew
    ''' does not run. If Rows.Add throws, for instance on a duplicate key, the error is shown and
    ''' the row comes back still detached. The callers in this class ignore the return value.
    ''' </summary>
    Private Function NewMateriel(Materiel As String, FolderPath As String, InsItemName As String, IsSoudure As Boolean, URL As String) As pIns_MaterielRow
        Dim RowMateriel As pIns_MaterielRow = CType(Ds_Pinsert.pIns_Materiel.NewRow, pIns_MaterielRow)
        Try
            With RowMateriel
                .CFC = m_CurCFC
                .Materiel = Materiel
                .IsSoudure = IsSoudure
                .FolderPath = FolderPath
                .InsItemName = InsItemName

                .URL = URL
                .URLlabel = String.Empty

                .NotList = False
                .Create = "USER"
            End With
            Ds_Pinsert.pIns_Materiel.Rows.Add(RowMateriel)
        Catch ex As Exception
            MessageBox.Show("Erreur lors d'un nouveau Matériel !." & vbNewLine & ex.Message, "NewMateriel", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return RowMateriel

    End Function

#End Region 'Matériel

#Region "Type"

    Private Sub ModType()
        ' The selected Type row is taken from the binding source's current position and cast from
        ' its DataRowView.
        Dim CurRow As pIns_TypeRow = CType(BdsType.Item(BdsType.Position), Data.DataRowView).Row

        If CurRow Is Nothing Then Exit Sub

        Dim FrmDialog = New CFDlgInsert

        With FrmDialog

            .Text = "Modifier le nom du Type"
            ' The dialog shows m_CurType and the row's folder. Avant keeps the original name so a
            ' case-only or folder/URL-only change can skip ExistType, which would otherwise find
            ' the row itself.
            .ChpDialogue.Text = m_CurType
            .ChpDialogue1.Text = CurRow.FolderPath
            .FileName = String.Empty
            .CurFolderPath = m_CurFolderPath
            .URL = CurRow.URL
            .Mode = CFDlgInsert.shMode.Type

            Dim Avant As String = m_CurType
            .ShowDialog()

            If .DialogResult = DialogResult.OK AndAlso Not (.ChpDialogue.Text = "") Then

                Try
                    m_ReturnDialogue = .ChpDialogue.Text
                    m_ReturnDialogue1 = .ChpDialogue1.Text

                    If Avant.ToLower = m_ReturnDialogue.ToLower Then
                        CurRow.Type = m_ReturnDialogue
                        CurRow.FolderPath = m_ReturnDialogue1
                        CurRow.URL = .URL
                        UpdateDatas()
                    ElseIf Not ExistType(m_ReturnDialogue) Then
                        CurRow.Type = m_ReturnDialogue
                        CurRow.FolderPath = m_ReturnDialogue1
                        CurRow.URL = .URL
                        UpdateDatas()
                    End If
                Catch ex As Exception
                    Dim Message As String = ex.Message
                    MessageBox.Show(Message, "ModType Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                ' The current-selection fields are resynced from the row even when a clash left it
                ' unchanged, and then the Type grid is refreshed.
                m_CurMateriel = CurRow.Materiel
                m_CurType = CurRow.Type
                SetGridType()
            End If
        End With
        FrmDialog.Dispose()
    End Sub

    ''' <summary>
    ''' Looks up the three-part key (CFC, current Matériel, StrType) and always shows the error box
    ''' when the key is found.
    ''' </summary>
    Private Function ExistType(StrType As String) As Boolean
        Dim Cles As Object() = {m_CurCFC, m_CurMateriel, StrType}
        If Ds_Pinsert.pIns_Type.Rows.Contains(Cles) Then
            Dim Message As String = "Le Type <" & StrType & "> existe déjà !."
            Dim Title As String = "Erreur"
            MessageBox.Show(Message, Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ExistType = True
        Else
            ExistType = False
        End If
    End Function

    ''' <summary>
    ''' Deletion works from the grid's selection, not the binding source's position, and warns when
    ''' nothing is selected.
    ''' </summary>
    Private Sub DelType()
        If GridType.Selected.Rows.Count > 0 Then

            Dim Message As String = "Voulez-vous vraiment supprimer le Type <" & m_CurType & "> ?."
            Dim Title As String = "Suppression de Type"

            If MessageBox.Show(Message, Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then

                ' Passing False deletes without the grid's own confirmation prompt, since the
                ' question was already asked above. UpdateData then pushes the deletion to the
                ' bound data.
                GridType.DeleteSelectedRows(False)
                GridType.UpdateData()

                Try
                    ClearGridFiles()
                    UpdateDatas()
                    ' When rows remain, the grid's active row is realigned with BdsType.Position
                    ' so the grid and the binding source agree before SetGridType.
                    If GridType.Rows.Count > 0 Then
                        GridType.ActiveRow = GridType.Rows.Item(BdsType.Position)
                        SetGridType()
                    End If
                Catch ex As Exception
                    Dim Msg As String = ex.Message
                    MessageBox.Show(Msg, "DelType Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try


            End If
        Else
            Dim Message As String = "Aucun Type sélectionné dans la liste !."
            Dim Title As String = "Suppression de Type"
            MessageBox.Show(Message, Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Creates a Type under m_CurMateriel together with its "*Tous" TypeSymbole, which has an empty
    ''' filter.
    ''' </summary>
    Private Sub NouvType()

        Dim FrmDialog = New CFDlgInsert

        With FrmDialog

            .Text = "Nouveau Type"
            .ChpDialogue.Text = String.Empty
            .ChpDialogue1.Text = String.Empty
            .FileName = String.Empty

            .CurFolderPath = m_CurFolderPath
            .FdBrowserCaption = "Recherche un dossier"""
            .Mode = CFDlgInsert.shMode.Type

            .ShowDialog()
            If .DialogResult = DialogResult.OK AndAlso Not (.ChpDialogue.Text = String.Empty) Then
                Try
                    m_ReturnDialogue = .ChpDialogue.Text
                    m_ReturnDialogue1 = .ChpDialogue1.Text

                    ' Local copies are needed because m_ReturnDialogue and m_ReturnDialogue1 are
                    ' overwritten with the TypeSymbole values before NewTypeSymbole runs.
                    Dim TypeReturn As String = m_ReturnDialogue
                    Dim TypeReturn1 As String = m_ReturnDialogue1
                    If Not ExistType(m_ReturnDialogue) Then
                        NewType(m_CurMateriel, TypeReturn, TypeReturn1, .URL)
                        ' m_CurMateriel is re-read from the list text between the two inserts, so
                        ' the TypeSymbole takes the Matériel shown in LstMateriel. For example,
                        ' Type "Plaque" under "Acier" gives the TypeSymbole key (CFC, "Acier",
                        ' "Plaque", "*Tous").
                        m_CurMateriel = LstMateriel.Text
                        m_ReturnDialogue = "*Tous"
                        m_ReturnDialogue1 = String.Empty
                        NewTypeSymbole(m_CurMateriel, TypeReturn, m_ReturnDialogue, m_ReturnDialogue1, String.Empty)
                        UpdateDatas()
                    End If
                Catch ex As Exception
                    Dim Message As String = ex.Message
                    MessageBox.Show(Message, "NouvType Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End With
        FrmDialog.Dispose()
    End Sub

    ''' <summary>
    ''' Fills a Type row added through BdsType from m_CurMateriel and the dialog fields. Unlike
    ''' NewType, an empty folder path is replaced here by the GetBiblioPath value.
    ''' </summary>
    Private Sub BdsType_AddingNew(sender As Object, e As AddingNewEventArgs) Handles BdsType.AddingNew
        Try
            Dim NewRecordView As DataRowView = CType(BdsType.List, DataView).AddNew
            With CType(NewRecordView.Row, pIns_TypeRow)
                .CFC = m_CurCFC
                .Materiel = m_CurMateriel
                .Type = m_ReturnDialogue
                .FolderPath = m_ReturnDialogue1
                .IsSoudure = False
                If .FolderPath = String.Empty Then .FolderPath = MelviBex.CsFileFolder.GetBiblioPath
                .InsItemName = "0"

                .URL = String.Empty
                .URLlabel = String.Empty

                .NotList = False
                .Create = "USER"
            End With
            e.NewObject = NewRecordView
            ' The added Type becomes the current Type for later TypeSymbole operations.
            m_CurType = m_ReturnDialogue

        Catch ex As Exception
            MessageBox.Show("Erreur lors d'un nouveau Type !." & vbNewLine & ex.Message, "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a Type row directly to the table with IsSoudure False and InsItemName "0", keeping the
    ''' given folder path even when it is empty. On failure it shows the error and returns the
    ''' detached row.
    ''' </summary>
    Private Function NewType(Materiel As String, Type As String, FolderPath As String, Url As String) As pIns_TypeRow

        Dim RowType As pIns_TypeRow = CType(Ds_Pinsert.pIns_Type.NewRow, pIns_TypeRow)
        Try
            With RowType
                .CFC = m_CurCFC
                .Materiel = Materiel
                .Type = Type
                .FolderPath = FolderPath
                .IsSoudure = False
                .InsItemName = "0"

                .URL = Url
                .URLlabel = String.Empty

                .NotList = False
                .Create = "USER"
            End With
            Ds_Pinsert.pIns_Type.Rows.Add(RowType)
        Catch ex As Exception
            MessageBox.Show("Erreur lors d'un nouveau Type !." & vbNewLine & ex.Message, "NewType", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return RowType

    End Function

#End Region 'Type

#Region "TypeSymbole"

    ''' <summary>
    ''' Renames the selected TypeSymbole and changes its FilterSymbole. The dialog is prefilled from
    ''' m_CurTypeSymbole and m_CurFiltreSymbole rather than from the row's own fields.
    ''' </summary>
    Private Sub ModTypeSymbole()
        Dim CurRow As pIns_TypeSymboleRow = CType(BdsTypeSymbole.Item(BdsTypeSymbole.Position), Data.DataRowView).Row

        If CurRow Is Nothing Then Exit Sub

        Dim FrmDialog = New CFDlgInsert

        With FrmDialog
            .Text = "Modifier le nom du Type Symbole"
            .ChpDialogue.Text = m_CurTypeSymbole
            .ChpDialogue1.Text = m_CurFiltreSymbole
            .FileName = String.Empty
            .CurFolderPath = m_CurFolderPath
            .Mode = CFDlgInsert.shMode.TypeSymbole
            Dim Avant As String = m_CurTypeSymbole
            .ShowDialog()

            If .DialogResult = DialogResult.OK AndAlso Not (.ChpDialogue.Text = "") Then

                Try
                    m_ReturnDialogue = .ChpDialogue.Text
                    m_ReturnDialogue1 = .ChpDialogue1.Text

                    ' A name that is unchanged apart from case skips ExistTypeSymbole, which would
                    ' match the row being edited.
                    If Avant.ToLower = m_ReturnDialogue.ToLower Then
                        CurRow.TypeSymbole = m_ReturnDialogue
                        CurRow.FilterSymbole = m_ReturnDialogue1
                        UpdateDatas()
                    ElseIf Not ExistTypeSymbole(m_ReturnDialogue) Then
                        CurRow.TypeSymbole = m_ReturnDialogue
                        CurRow.FilterSymbole = m_ReturnDialogue1
                        UpdateDatas()
                    End If
                Catch ex As Exception
                    Dim Message As String = ex.Message
                    MessageBox.Show(Message, "ModTypeSymbole Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                ' The selection fields are resynced from the row whether or not the rename
                ' happened, and then the TypeSymbole grid is refreshed.
                m_CurMateriel = CurRow.Materiel
                m_CurType = CurRow.Type
                m_CurTypeSymbole = CurRow.TypeSymbole
                SetGridTypeSymbole()
            End If

        End With
        FrmDialog.Dispose()

    End Sub

    ''' <summary>
    ''' Creates a TypeSymbole under m_CurMateriel and m_CurType with an empty folder path, using the
    ''' name and filter entered in the dialog.
    ''' </summary>
    Private Sub NouvTypeSymbole()

        Dim FrmDialog = New CFDlgInsert
        With FrmDialog
            .Text = "Nouveau TypeSymbole"
            .ChpDialogue.Text = ""
            .ChpDialogue1.Text = ""
            .CurFolderPath = m_CurFolderPath
            .Mode = CFDlgInsert.shMode.TypeSymbole
            .ShowDialog()
            If .DialogResult = DialogResult.OK AndAlso Not (.ChpDialogue.Text = "") Then
                Try
                    m_ReturnDialogue = .ChpDialogue.Text
                    m_ReturnDialogue1 = .ChpDialogue1.Text
                    If Not ExistTypeSymbole(m_ReturnDialogue) Then
                        NewTypeSymbole(m_CurMateriel, m_CurType, m_ReturnDialogue, m_ReturnDialogue1, String.Empty)
                        UpdateDatas()
                    End If
                Catch ex As Exception
                    Dim Message As String = ex.Message
                    MessageBox.Show(Message, "NouvTypeSymbole Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End With
        FrmDialog.Dispose()
    End Sub

    ''' <summary>
    ''' Looks up the four-part key (CFC, current Matériel, current Type, StrTypeSymbole) and shows
    ''' the error box on a match.
    ''' </summary>
    Private Function ExistTypeSymbole(StrTypeSymbole As String) As Boolean
        Dim Cles As Object() = {m_CurCFC, m_CurMateriel, m_CurType, StrTypeSymbole}
        If Ds_Pinsert.pIns_TypeSymbole.Rows.Contains(Cles) Then
            Dim Message As String = "Le Type de symbole <" & StrTypeSymbole & "> existe déjà !."
            Dim Title As String = "Erreur"
            MessageBox.Show(Message, Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ExistTypeSymbole = True
        Else
            ExistTypeSymbole = False
        End If
    End Function

    ''' <summary>
    ''' Works the same way as DelType for the TypeSymbole grid: selection check, confirmation,
    ''' silent grid delete, then realignment of the active row with BdsTypeSymbole.Position.
    ''' </summary>
    Private Sub DelTypeSymbole()

        If GridTypeSymbole.Selected.Rows.Count > 0 Then

            Dim Message As String = "Voulez-vous vraiment supprimer le TypeSymbole <" & m_CurTypeSymbole & "> ?."
            Dim Title As String = "Suppression de TypeSymbole"

            If MessageBox.Show(Message, Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then

                GridTypeSymbole.DeleteSelectedRows(False)
                GridTypeSymbole.UpdateData()

                Try
                    ClearGridFiles()
                    UpdateDatas()
                    If GridTypeSymbole.Rows.Count > 0 Then
                        GridTypeSymbole.ActiveRow = GridTypeSymbole.Rows.Item(BdsTypeSymbole.Position)
                        SetGridTypeSymbole()
                    End If
                Catch ex As Exception
                    Dim Msg As String = ex.Message
                    MessageBox.Show(Msg, "DelTypeSymbole Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            End If
        Else
            Dim Message As String = "Aucun TypeSymbole sélectionné dans la liste !."
            Dim Title As String = "Suppression de TypeSymbole"
            MessageBox.Show(Message, Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' The binding source's pending edit is committed before DataView.AddNew starts the new row.
    ''' Name and filter come from m_ReturnDialogue and m_ReturnDialogue1.
    ''' </summary>
    Private Sub BdsTypeSymbole_AddingNew(sender As Object, e As AddingNewEventArgs) Handles BdsTypeSymbole.AddingNew
        Try

            BdsTypeSymbole.EndEdit()
            Dim NewRecordView As DataRowView = CType(BdsTypeSymbole.List, DataView).AddNew
            With CType(NewRecordView.Row, pIns_TypeSymboleRow)
                .CFC = m_CurCFC
                .Materiel = m_CurMateriel
                .Type = m_CurType
                .TypeSymbole = m_ReturnDialogue
                .FilterSymbole = m_ReturnDialogue1
                .IsSoudure = False
                .FolderPath = String.Empty
                .InsItemName = String.Empty

                .URL = String.Empty
                .URLlabel = String.Empty

                .NotList = False
                .Create = "USER"
            End With
            'On récupère le NewObject
            e.NewObject = NewRecordView.Row
            ' Unlike the other two AddingNew handlers, this one hands back the DataRow instead of
            ' its DataRowView, and it commits the binding source again before updating
            ' m_CurTypeSymbole.
            BdsTypeSymbole.EndEdit()
            m_CurTypeSymbole = m_ReturnDialogue
        Catch ex As Exception
            MessageBox.Show("Erreur lors d'un nouveau TypeSymbole !." & vbNewLine & ex.Message, "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a TypeSymbole row directly to the table with the caller's folder path and empty
    ''' InsItemName and URL. A failed Rows.Add shows the error and returns the detached row.
    ''' </summary>
    Private Function NewTypeSymbole(Materiel As String, Type As String, TypeSymbole As String,
                                    FilterSymbole As String, FolderPath As String) As pIns_TypeSymboleRow

        Dim RowTypeSymbole As pIns_TypeSymboleRow = CType(Ds_Pinsert.pIns_TypeSymbole.NewRow, pIns_TypeSymboleRow)
        Try
            With RowTypeSymbole
                .CFC = m_CurCFC
                .Materiel = Materiel
                .Type = Type
                .TypeSymbole = TypeSymbole
                .FilterSymbole = FilterSymbole
                .IsSoudure = False
                .FolderPath = FolderPath
                .InsItemName = String.Empty

                .URL = String.Empty
                .URLlabel = String.Empty

                .NotList = False
                .Create = "USER"
            End With
            Ds_Pinsert.pIns_TypeSymbole.Rows.Add(RowTypeSymbole)
        Catch ex As Exception
            MessageBox.Show("Erreur lors d'un nouveau TypeSymbole !." & vbNewLine & ex.Message, "NewTypeSymbole", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return RowTypeSymbole

    End Function

#End Region 'TypeSymbole

    ''' <summary>
    ''' The editor button on the Matériel list calls ModOptInsMateriel, not ModMateriel.
    ''' </summary>
    Private Sub LstMateriel_EditorButtonClick(sender As Object, e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles LstMateriel.EditorButtonClick
        ModOptInsMateriel()
    End Sub

End Class
