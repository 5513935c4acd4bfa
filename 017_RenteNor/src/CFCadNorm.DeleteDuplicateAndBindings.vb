' Manages groups and aliases in two parallel typed datasets: Ds_DbCadNorm for the database and
' Ds_DwgCadNorm for the drawing. It deletes, duplicates and adds groups and aliases, and fills in
' default values on rows that the binding sources create through AddNew. The ListChanged and
' BindingComplete handlers turn every edit into the DataDbChanged or DataDwgChanged flag. Those
' properties switch the save buttons and the status LED, and DbDataModified later reads the
' database flag to offer saving. Option Compare Text makes every string `=` and `Select Case` in
' this file case-insensitive, including the name probes that look for free "Groupe_N" or alias
' names.
Option Compare Text

Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports RenteNor.Methodes
Imports MelviBex.TypeCadNorm
Imports MelviBex.OriginListe
Imports Infragistics.Shared
Imports Infragistics.Win.UltraWinGrid
Imports TelreNex.DsAcCadNorm
Imports TelreNex

Partial Public Class CFCadNorm
    Inherits Form

#Region "Définition des Methodes de suppression"


#Region "Définition des Methodes de suppression de DbGroupe/Alias/DwgGroupe/Alias/transfert"

    ''' <summary>
    ''' Asks for confirmation, then removes the current database group through BdsDbGroupe. It needs
    ''' a current row, because the `Current` cast to DataRowView is dereferenced without a check.
    ''' </summary>
    Private Sub DeleteDbGroupe()

        ' The button is switched off again below only when the list has become empty.
        Me.BtnDbDeleteGroupe.Enabled = True

        Dim msg, title, defvalue As String
        Dim response As MsgBoxResult

        msg = "Voulez-vous vraiment supprimer ce Groupe ?."
        title = "Suppression"

        response = MessageBox.Show(msg, title, MessageBoxButtons.YesNo,
                                   MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

        ' MessageBox.Show returns a DialogResult, which is stored as MsgBoxResult and compared
        ' with vbYes. Both enumerations give Yes the same value.
        If response = vbYes Then
            Dim DRow As CadNorm_GroupeRow = CType(CType(Me.BdsDbGroupe.Current, DataRowView).Row, CadNorm_GroupeRow)

            ' The name is read before RemoveCurrent, because the row's fields can no longer be
            ' read once it is deleted or detached.
            m_CurDbGroupeName = DRow.GroupeName

            ' Removing through the binding source deletes the row in the underlying table and
            ' raises ItemDeleted on BdsDbGroupe.
            Me.BdsDbGroupe.RemoveCurrent()
            ' After a removal, the first remaining row is selected so the grid keeps a selection.
            If Me.LstDbGroupe.Rows.Count > 0 Then
                Me.LstDbGroupe.Rows(0).Selected = True
            Else
                Me.BtnDbDeleteGroupe.Enabled = False
            End If


            DataDbChanged = True

        End If

    End Sub
    ''' <summary>
    ''' Drawing-side version of DeleteDbGroupe, working on BdsDwgGroupe, LstDwgGroupe and
    ''' DataDwgChanged.
    ''' </summary>
    Private Sub DeleteDwgGroupe()

        Me.BtnDwgDeleteGroupe.Enabled = True

        Dim msg, title, defvalue As String
        Dim response As MsgBoxResult

        msg = "Voulez-vous vraiment supprimer ce Groupe ?."
        title = "Suppression"

        response = MessageBox.Show(msg, title, MessageBoxButtons.YesNo,
                                   MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)


        If response = vbYes Then
            Dim DRow As CadNorm_GroupeRow = CType(CType(Me.BdsDwgGroupe.Current, DataRowView).Row, CadNorm_GroupeRow)

            m_CurDwgGroupeName = DRow.GroupeName

            Me.BdsDwgGroupe.RemoveCurrent()
            If Me.LstDwgGroupe.Rows.Count > 0 Then
                Me.LstDwgGroupe.Rows(0).Selected = True
            Else
                Me.BtnDwgDeleteGroupe.Enabled = False
            End If


            DataDwgChanged = True

        End If

    End Sub

#End Region

#End Region


#Region "Definition des Methodes de Duplication"

#Region "Definition des Methodes de Duplication de DbGroupe / DbGroupeAlias / DwgGroupe / DwgGroupeAlias"

    ''' <summary>
    ''' Proposes a free name, lets the dialog confirm the name and description, then adds a new
    ''' group row and copies every alias of the source group under the new name. On Cancel nothing
    ''' changes, although m_NewGroupeName keeps the proposed name.
    ''' </summary>
    Private Sub DuplicateDbGroupe()
        Dim FrmDlg As New CFCadNormDlg

        Dim DRow As CadNorm_GroupeRow = CType(CType(Me.BdsDbGroupe.Current, DataRowView).Row, CadNorm_GroupeRow)
        ' The source name is kept in m_CurDbGroupeName because the dialog may change
        ' m_NewGroupeName and the current row.
        m_CurDbGroupeName = DRow.GroupeName
        ' Returns the first "Groupe_N" that matches no row of LstDbGroupe.
        m_NewGroupeName = GetDbNewGroupeName()

        ' Pending grid edits are committed first, so the alias Select in DuplicateDbGroupeAlias
        ' sees the values currently shown.
        BdsDbGroupe.EndEdit()
        BdsDbGroupeToAlias.EndEdit()

        With FrmDlg
            .DataRowGroupe = Ds_DbCadNorm.CadNorm_Groupe
            .DialogueMode = CdmDlgMode.DuplicateGroupe
            .GroupeName = m_NewGroupeName

            ' Show the dialog modally
            .ShowDialog()

            ' Take a look at the dialog result
            Select Case .DialogResult
                Case DialogResult.OK
                    ' NewRow only builds a row with the table's schema; it joins the table at
                    ' Rows.Add.
                    Dim DNewRow As CadNorm_GroupeRow = CType(Ds_DbCadNorm.CadNorm_Groupe.NewRow(), CadNorm_GroupeRow)

                    m_NewGroupeName = .GroupeName
                    DNewRow.GroupeName = m_NewGroupeName
                    DNewRow.Description = .Description

                    ' The row is added to the table rather than through AddNew, so its DataRowView
                    ' is not IsNew. BdsDbCadNorm_Groupe_AddedNew therefore exits and does not
                    ' overwrite the name with m_NewGroupeName.
                    Ds_DbCadNorm.CadNorm_Groupe.Rows.Add(DNewRow)
                    ' The group row is added before the alias copies that refer to it.
                    DuplicateDbGroupeAlias(m_CurDbGroupeName, m_NewGroupeName)
                    LstDbGroupe.Text = m_NewGroupeName

                    DataDbChanged = True

                ' Cancel adds nothing and leaves DataDbChanged unchanged.
                Case DialogResult.Cancel


            End Select

            ' Dispose the dialog since we are done with it
            .Dispose()

        End With

    End Sub
    ''' <summary>
    ''' Copies every alias row of CurGroupeName into a new row attached to NewGroupeName. Each copy
    ''' receives a fresh Id. Any exception stops the loop and shows a message, and copies added
    ''' before the error stay in the table.
    ''' </summary>
    Private Sub DuplicateDbGroupeAlias(ByVal CurGroupeName As String, ByVal NewGroupeName As String)
        Try

            Dim NewRow As CadNorm_Groupe_AliasRow

            ' Single quotes are doubled for the DataTable filter syntax, so a name such as L'axe
            ' becomes GroupeName='L''axe'.
            Dim rowsD() As TelreNex.DsAcCadNorm.CadNorm_Groupe_AliasRow = CType(Ds_DbCadNorm.CadNorm_Groupe_Alias.Select("GroupeName='" & Replace(CurGroupeName, "'", "''") & "'"), TelreNex.DsAcCadNorm.CadNorm_Groupe_AliasRow())

            ' A group without aliases yields an empty array and nothing is added. Select returns a
            ' fixed array, so rows added inside the loop are not visited again.
            If rowsD.Length > 0 Then
                For Each aDRow As TelreNex.DsAcCadNorm.CadNorm_Groupe_AliasRow In rowsD
                    NewRow = CType(Ds_DbCadNorm.CadNorm_Groupe_Alias.NewRow(), CadNorm_Groupe_AliasRow)
                    ' ItemArray copies every column, including GroupeName and Id, and the next two
                    ' lines overwrite both.
                    NewRow.ItemArray = aDRow.ItemArray
                    NewRow.GroupeName = NewGroupeName
                    ' A new GUID in uppercase hyphenated text, so the copy does not carry the
                    ' source row's Id.
                    NewRow.Id = Guid.NewGuid.ToString().ToUpper()

                    Ds_DbCadNorm.CadNorm_Groupe_Alias.Rows.Add(NewRow)
                Next
            End If

        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de la duplication d'Alias du Groupe !.", "ClearLayers", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Drawing-side version of DuplicateDbGroupe, using Ds_DwgCadNorm, BdsDwgGroupe and
    ''' DataDwgChanged.
    ''' </summary>
    Private Sub DuplicateDwgGroupe()
        Dim FrmDlg As New CFCadNormDlg

        Dim DRow As CadNorm_GroupeRow = CType(CType(Me.BdsDwgGroupe.Current, DataRowView).Row, CadNorm_GroupeRow)
        m_CurDwgGroupeName = DRow.GroupeName
        m_NewGroupeName = GetDwgNewGroupeName()

        BdsDwgGroupe.EndEdit()
        BdsDwgGroupeToAlias.EndEdit()

        With FrmDlg
            .DataRowGroupe = Ds_DwgCadNorm.CadNorm_Groupe
            .DialogueMode = CdmDlgMode.DuplicateGroupe
            .GroupeName = m_NewGroupeName

            ' Show the dialog modally
            .ShowDialog()

            ' Take a look at the dialog result
            Select Case .DialogResult
                Case DialogResult.OK
                    Dim DNewRow As CadNorm_GroupeRow = CType(Ds_DwgCadNorm.CadNorm_Groupe.NewRow(), CadNorm_GroupeRow)

                    m_NewGroupeName = .GroupeName
                    DNewRow.GroupeName = m_NewGroupeName
                    DNewRow.Description = .Description

                    ' As on the database side, this row is not IsNew, so
                    ' BdsDwgCadNorm_Groupe_AddedNew leaves its name and description alone.
                    Ds_DwgCadNorm.CadNorm_Groupe.Rows.Add(DNewRow)
                    DuplicateDwgGroupeAlias(m_CurDwgGroupeName, m_NewGroupeName)
                    LstDwgGroupe.Text = m_NewGroupeName

                    DataDwgChanged = True

                Case DialogResult.Cancel


            End Select

            ' Dispose the dialog since we are done with it
            .Dispose()

        End With

    End Sub
    ''' <summary>
    ''' Drawing-side version of DuplicateDbGroupeAlias, reading and writing
    ''' Ds_DwgCadNorm.CadNorm_Groupe_Alias.
    ''' </summary>
    Private Sub DuplicateDwgGroupeAlias(ByVal CurGroupeName As String, ByVal NewGroupeName As String)
        Try

            Dim NewRow As CadNorm_Groupe_AliasRow

            Dim rowsD() As TelreNex.DsAcCadNorm.CadNorm_Groupe_AliasRow = CType(Ds_DwgCadNorm.CadNorm_Groupe_Alias.Select("GroupeName='" & Replace(CurGroupeName, "'", "''") & "'"), TelreNex.DsAcCadNorm.CadNorm_Groupe_AliasRow())

            If rowsD.Length > 0 Then
                For Each aDRow As TelreNex.DsAcCadNorm.CadNorm_Groupe_AliasRow In rowsD
                    NewRow = CType(Ds_DwgCadNorm.CadNorm_Groupe_Alias.NewRow(), CadNorm_Groupe_AliasRow)
                    NewRow.ItemArray = aDRow.ItemArray
                    NewRow.GroupeName = NewGroupeName
                    NewRow.Id = Guid.NewGuid.ToString().ToUpper()

                    Ds_DwgCadNorm.CadNorm_Groupe_Alias.Rows.Add(NewRow)
                Next
            End If


        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de la duplication d'Alias du Groupe !.", "ClearLayers", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#Region "Definition des Methodes de Duplication de CadNorm"

#End Region

#End Region

#Region "Procedure d'ajout de Groupe/Groupe_Alias"

#Region "Procedure d'ajout d'Alias à un Groupe"
    ''' <summary>
    ''' AddNew creates a row in the drawing group-to-alias view. The resulting ItemAdded reaches
    ''' BdsDwg_ListChanged, which sets DataDwgChanged. Any exception from AddNew is reported with
    ''' its message.
    ''' </summary>
    Private Sub BtnDwgAddNewAliasGroupe_Click(sender As Object, e As EventArgs) Handles BtnDwgAddNewAliasGroupe.Click
        Try

            BdsDwgGroupeToAlias.AddNew()

        Catch ex As Exception

            MessageBox.Show("Erreur lors d'un nouvel enregistrement !." & vbCrLf & ex.Message, "Nouveau", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
    ''' <summary>
    ''' The new row raises ItemAdded, which is handled both by BdsDbGroupeToAlias_AddedNew and by
    ''' BdsDb_ListChanged.
    ''' </summary>
    Private Sub BtnDbAddNewAliasGroupe_Click(sender As Object, e As EventArgs) Handles BtnDbAddNewAliasGroupe.Click
        Try

            BdsDbGroupeToAlias.AddNew()

        Catch ex As Exception

            MessageBox.Show("Erreur lors d'un nouvel enregistrement !." & vbCrLf & ex.Message, "Nouveau", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
#End Region

#End Region


    Private Sub OptTypeCadNorm_ValueChanged(sender As Object, e As EventArgs) Handles OptTypeCadNorm.ValueChanged
        ' The option value is cast directly to MelviBex.TypeCadNorm and kept in m_TypeCadNorm.
        m_TypeCadNorm = CType(OptTypeCadNorm.Value, MelviBex.TypeCadNorm)

    End Sub
    ''' <summary>
    ''' Offers to save only while DataDbChanged is True. Answering No leaves the flag set, so the
    ''' changes stay pending and the question comes back on the next call.
    ''' </summary>
    Private Sub DbDataModified()

        If DataDbChanged = True Then
            ' Accepter ou rejeter les modifications

            Dim msg, title, defvalue As String
            Dim Response As MsgBoxResult

            msg = "Des Modifications ont été apportées aux éléments de Listes !." & vbCrLf &
                "Voulez-vous les sauvegardées ?."
            title = "Sauvegarder"

            Response = MessageBox.Show(msg, title, MessageBoxButtons.YesNo,
                                       MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)


            If Response = vbYes Then ' Accepter les modifications
                ' The flag is cleared only after UpdateDbDatas returns; if that call throws, the
                ' flag stays True.
                UpdateDbDatas()
                DataDbChanged = False

            End If
        End If

    End Sub

    ''' <summary>
    ''' Besides storing the flag, the setter keeps the Enabled state of BtnDbUpdateAlias and
    ''' BtnDbUpdateGroupe equal to it. Each button is written only when its state actually differs.
    ''' </summary>
    Public Property DataDbChanged() As Boolean
        Get
            Return m_DataDbChanged
        End Get
        Set(ByVal value As Boolean)
            m_DataDbChanged = value

            If Me.BtnDbUpdateAlias.Enabled <> m_DataDbChanged Then Me.BtnDbUpdateAlias.Enabled = m_DataDbChanged

            If Me.BtnDbUpdateGroupe.Enabled <> m_DataDbChanged Then Me.BtnDbUpdateGroupe.Enabled = m_DataDbChanged
        End Set

    End Property

    ''' <summary>
    ''' The setter stores the drawing flag and then resynchronises the drawing update button, the
    ''' group update button, BtnAppliquer and the LED image shown on BtnDwgUpdateAlias.
    ''' </summary>
    Public Property DataDwgChanged() As Boolean
        Get
            Return m_DataDwgChanged
        End Get
        Set(ByVal value As Boolean)
            m_DataDwgChanged = value

            If Me.BtnDwgUpdateAlias.Enabled <> m_DataDwgChanged Then Me.BtnDwgUpdateAlias.Enabled = m_DataDwgChanged

            If Me.BtnDbUpdateGroupe.Enabled <> m_DataDbChanged Then Me.BtnDbUpdateGroupe.Enabled = m_DataDbChanged

            ' BtnAppliquer follows the drawing flag, so True enables it and False disables it.
            If Me.BtnAppliquer.Enabled <> m_DataDwgChanged Then Me.BtnAppliquer.Enabled = m_DataDwgChanged
            If Me.BtnAppliquer.Enabled <> m_DataDbChanged Then Me.BtnAppliquer.Enabled = m_DataDwgChanged

            ' A red LED means there are unsaved drawing changes, and a green LED means there are
            ' none.
            If m_DataDwgChanged = True Then
                Me.BtnDwgUpdateAlias.Appearance.Image = My.Resources.LedRed_11x11
            Else
                Me.BtnDwgUpdateAlias.Appearance.Image = My.Resources.LedGreen_11x11
            End If

        End Set
    End Property

    ''' <summary>
    ''' Handles the database alias binding sources. A successful push of a control value into the
    ''' data source marks the database as changed unless the binding context is read-only. Any
    ''' unsuccessful binding step, whatever its context, shows the error text.
    ''' </summary>
    Private Sub BindingComplete(ByVal sender As Object, ByVal e As BindingCompleteEventArgs) Handles BdsDbGroupeToAlias.BindingComplete, BdsDbAlias.BindingComplete
        If (e.BindingCompleteContext = BindingCompleteContext.DataSourceUpdate AndAlso
                (e.BindingCompleteState = BindingCompleteState.Success And
                Not e.Binding.Control.BindingContext.IsReadOnly)) Then
            Me.DataDbChanged = True
        End If
        If e.BindingCompleteState <> BindingCompleteState.Success Then
            MessageBox.Show("PartNumberBinding: " & e.ErrorText)
        End If
    End Sub

    ''' <summary>
    ''' Shared ListChanged handler for the three database binding sources. Only ItemAdded,
    ''' ItemChanged and ItemDeleted set DataDbChanged; resets, moves and schema changes do not. The
    ''' caption counts are refreshed on every event.
    ''' </summary>
    Private Sub BdsDb_ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs) Handles BdsDbGroupeToAlias.ListChanged, BdsDbAlias.ListChanged, BdsDbGroupe.ListChanged
        Select Case CType(sender, BindingSource).DataMember
            ' Option Compare Text makes this DataMember match case-insensitive. Only adding or
            ' removing an alias regroups by category; editing an alias does not.
            Case "CadNorm_Alias"
                Select Case e.ListChangedType
                    Case ListChangedType.ItemAdded, ListChangedType.ItemDeleted
                        GroupByCatégorie()
                End Select
        End Select

        Select Case e.ListChangedType
            Case ListChangedType.ItemAdded, ListChangedType.ItemChanged
                Me.DataDbChanged = True

            Case ListChangedType.ItemDeleted
                Me.DataDbChanged = True

        End Select
        ' The count comes from the grid's Rows, so a grid showing 12 aliases gives a caption
        ' ending in "(12)".
        Me.LblDbListAlias.Text = "Liste des noms de Calques/Alias/CadNorm enregistrés dans la base de donnée (" & Me.GridDbAlias.Rows.Count.ToString() & ")"
        Me.GridDbAlias.Text = "Liste des noms de Calques/Alias/CadNorm enregistrés dans la base de donnée (" & Me.GridDbAlias.Rows.Count.ToString() & ")"

        Me.GridDbGroupeToAlias.Text = "Liste des Alias dans le groupe (" & Me.GridDbGroupeToAlias.Rows.Count.ToString() & ")"

    End Sub

    ''' <summary>
    ''' Drawing counterpart of BdsDb_ListChanged. It has no category regrouping and sets
    ''' DataDwgChanged instead.
    ''' </summary>
    Private Sub BdsDwg_ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs) Handles BdsDwgAlias.ListChanged, BdsDwgGroupe.ListChanged, BdsDwgGroupeToAlias.ListChanged
        Select Case e.ListChangedType
            Case ListChangedType.ItemAdded, ListChangedType.ItemChanged
                Me.DataDwgChanged = True

            Case ListChangedType.ItemDeleted
                Me.DataDwgChanged = True

        End Select
        Me.LblDwgListAlias.Text = "Liste des noms de Calques/Alias/CadNorm enregistrés dans le dessin (" & Me.GridDwgAlias.Rows.Count.ToString() & ")"
        Me.GridDwgAlias.Text = "Liste des noms de Calques/Alias/CadNorm enregistrés dans le dessin (" & Me.GridDwgAlias.Rows.Count.ToString() & ")"

        Me.GridDwgGroupeToAlias.Text = "Liste des Alias dans le groupe (" & Me.GridDwgGroupeToAlias.Rows.Count.ToString() & ")"

    End Sub

    ''' <summary>
    ''' Reacts only to rows created through BdsDbGroupeToAlias.AddNew; rows added directly to the
    ''' table are not IsNew and are ignored. m_GroupeToAliasAdded ends True only when every step
    ''' succeeds, and stays False after an exception.
    ''' </summary>
    Private Sub BdsDbGroupeToAlias_AddedNew(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsDbGroupeToAlias.ListChanged
        ' the row that the BindingSource's AddNew adds to the view (Mono's adds a row handed back by AddingNew a second time)
        If e.ListChangedType <> System.ComponentModel.ListChangedType.ItemAdded OrElse Not CType(BdsDbGroupeToAlias(e.NewIndex), DataRowView).IsNew Then Exit Sub

        m_GroupeToAliasAdded = False

        Try
            ' La propriété View sert à spécifier la source de données 
            Dim newView As DataRowView = CType(Me.BdsDbGroupeToAlias(e.NewIndex), DataRowView)
            Dim newRow As TelreNex.DsAcCadNorm.CadNorm_Groupe_AliasRow = CType(newView.Row, TelreNex.DsAcCadNorm.CadNorm_Groupe_AliasRow)

            ' Moving to the last item makes the new row current in the bound grid.
            Me.BdsDbGroupeToAlias.MoveLast()

            m_GroupeToAliasAdded = True

            Me.DataDbChanged = True

        Catch ex As Exception

            MessageBox.Show("Erreur lors d'un nouveau Alias !." & vbCrLf & ex.Message, "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Fills a row created by BdsDbGroupe.AddNew from m_NewGroupeName and m_NewGroupeDescription,
    ''' so a caller must set both fields before calling AddNew.
    ''' </summary>
    Private Sub BdsDbCadNorm_Groupe_AddedNew(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsDbGroupe.ListChanged
        ' the row that the BindingSource's AddNew adds to the view (Mono's adds a row handed back by AddingNew a second time)
        If e.ListChangedType <> System.ComponentModel.ListChangedType.ItemAdded OrElse Not CType(BdsDbGroupe(e.NewIndex), DataRowView).IsNew Then Exit Sub

        Try
            ' La propriété View sert à spécifier la source de données 
            Dim newView As DataRowView = CType(Me.BdsDbGroupe(e.NewIndex), DataRowView)
            Dim newRow As TelreNex.DsAcCadNorm.CadNorm_GroupeRow = CType(newView.Row, TelreNex.DsAcCadNorm.CadNorm_GroupeRow)
            newRow.GroupeName = m_NewGroupeName
            newRow.Description = m_NewGroupeDescription

            Me.BdsDbGroupe.MoveLast()

            Me.DataDbChanged = True

        Catch ex As Exception

            MessageBox.Show("Erreur lors d'un nouveau Groupe !." & vbCrLf & ex.Message, "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub

    ''' <summary>
    ''' Drawing counterpart of BdsDbCadNorm_Groupe_AddedNew, reading the same two fields.
    ''' </summary>
    Private Sub BdsDwgCadNorm_Groupe_AddedNew(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsDwgGroupe.ListChanged
        ' the row that the BindingSource's AddNew adds to the view (Mono's adds a row handed back by AddingNew a second time)
        If e.ListChangedType <> System.ComponentModel.ListChangedType.ItemAdded OrElse Not CType(BdsDwgGroupe(e.NewIndex), DataRowView).IsNew Then Exit Sub

        Try

            ' la propriété View sert à spécifier la source de données 
            Dim newView As DataRowView = CType(Me.BdsDwgGroupe(e.NewIndex), DataRowView)
            Dim newRow As TelreNex.DsAcCadNorm.CadNorm_GroupeRow = CType(newView.Row, TelreNex.DsAcCadNorm.CadNorm_GroupeRow)
            newRow.GroupeName = Me.m_NewGroupeName
            newRow.Description = m_NewGroupeDescription

            Me.BdsDwgGroupe.MoveLast()

            Me.DataDwgChanged = True

        Catch ex As Exception

            MessageBox.Show("Erreur lors d'un nouveau Groupe !." & vbCrLf & ex.Message, "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Rows.Contains searches the table's primary key, so the table needs one or the call throws. A
    ''' match returns True, optionally after a message box. No match reaches End Function and
    ''' returns the Boolean default, False.
    ''' </summary>
    Private Function ExistDbGroupeName(ByVal GroupeName As String, ByVal ShowMessage As Boolean) As Boolean


        If Ds_DbCadNorm.CadNorm_Groupe.Rows.Contains(GroupeName) Then
            If ShowMessage = True Then
                Dim msg As String = "Le groupe <" & GroupeName & "> existe déjà !."
                Dim title As String = "Erreur"

                ' makes the msg box
                MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If
            Return True
        End If

    End Function
    ''' <summary>
    ''' Same test against the drawing group table.
    ''' </summary>
    Private Function ExistDwgGroupeName(ByVal GroupeName As String, ByVal ShowMessage As Boolean) As Boolean


        If Ds_DwgCadNorm.CadNorm_Groupe.Rows.Contains(GroupeName) Then
            If ShowMessage = True Then
                Dim msg As String = "Le groupe <" & GroupeName & "> existe déjà !."
                Dim title As String = "Erreur"

                ' makes the msg box
                MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If
            Return True
        End If

    End Function


    ''' <summary>
    ''' Looks for the smallest N from 0 upward such that no row's GroupeName cell text equals
    ''' "Groupe_N". Every hit increments N and restarts the scan from the first row. For example,
    ''' rows Groupe_2, Groupe_0 and Groupe_1 drive N through 0, 1 and 2 to 3. Only rows present in
    ''' LstDbGroupe are checked, and matches ignore case.
    ''' </summary>
    Private Function GetDbNewGroupeName() As String

        Dim index As Integer
        Dim P As Integer = 0

        Dim change As Boolean = True
        Do While change
            change = False
            For index = 0 To LstDbGroupe.Rows.Count - 1
                If (Me.LstDbGroupe.Rows(index).Cells("GroupeName").Text = "Groupe_" & P) Then
                    P = P + 1
                    change = True
                    Exit For
                End If
            Next
        Loop

        Return "Groupe_" & P

    End Function


    ''' <summary>
    ''' Same probe over the rows of LstDwgGroupe.
    ''' </summary>
    Private Function GetDwgNewGroupeName() As String

        Dim index As Integer
        Dim P As Integer = 0

        Dim change As Boolean = True
        Do While change
            change = False
            For index = 0 To LstDwgGroupe.Rows.Count - 1
                If (Me.LstDwgGroupe.Rows(index).Cells("GroupeName").Text = "Groupe_" & P) Then
                    P = P + 1
                    change = True
                    Exit For
                End If
            Next
        Loop

        Return "Groupe_" & P

    End Function

    ''' <summary>
    ''' Seeds a row created by BdsDbAlias.AddNew with the default category, a free alias name, the
    ''' default layer prefix and m_OwnerIdent. m_AliasAdded stays False if any step throws.
    ''' </summary>
    Private Sub BdsDbCadNorm_Alias_AddedNew(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsDbAlias.ListChanged
        ' the row that the BindingSource's AddNew adds to the view (Mono's adds a row handed back by AddingNew a second time)
        If e.ListChangedType <> System.ComponentModel.ListChangedType.ItemAdded OrElse Not CType(BdsDbAlias(e.NewIndex), DataRowView).IsNew Then Exit Sub

        m_AliasAdded = False

        Try
            ' La propriété View sert à spécifier la source de données 
            Dim newView As DataRowView = CType(Me.BdsDbAlias(e.NewIndex), DataRowView)
            Dim newRow As TelreNex.DsAcCadNorm.CadNorm_AliasRow = CType(newView.Row, TelreNex.DsAcCadNorm.CadNorm_AliasRow)
            newRow.Categorie = Me.ChpDbDefCategorie.Text
            ' GetDbAliasName can rewrite ChpDbDefPrefixAlias and tick CkDbPrefixAlias as a side
            ' effect.
            newRow.AliasName = GetDbAliasName()
            newRow.LayerName = Me.ChpDbDefPrefixLayer.Text


            newRow.Owner = Me.m_OwnerIdent

            Me.BdsDbAlias.MoveLast()

            m_AliasAdded = True

            Me.DataDbChanged = True

        Catch ex As Exception

            MessageBox.Show("Erreur lors d'un nouveau Alias !." & vbCrLf & ex.Message, "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Same primary-key test as ExistDbGroupeName, applied to the database alias table.
    ''' </summary>
    Private Function ExistDbAliasName(ByVal AliasName As String, ByVal ShowMessage As Boolean) As Boolean


        If Ds_DbCadNorm.CadNorm_Alias.Rows.Contains(AliasName) Then
            If ShowMessage = True Then
                Dim msg As String = "L'Alias <" & AliasName & "> existe déjà !."
                Dim title As String = "Erreur"

                ' makes the msg box
                MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If
            Return True
        End If

    End Function

    ''' <summary>
    ''' Picks the prefix, then probes "prefix" &amp; N from 0 upward against the AliasName cells of
    ''' GridDbAlias, using the same restart loop as GetDbNewGroupeName. When m_TempAliasName is set,
    ''' it gains a trailing underscore, for example MUR becomes MUR_, and that change is kept in the
    ''' field. It also becomes the text-box prefix and forces the prefix on. If MUR_0 already
    ''' exists, the result is MUR_1.
    ''' </summary>
    Private Function GetDbAliasName() As String

        Dim index As Integer
        Dim P As Integer = 0
        Dim change As Boolean = True
        Dim aPrefixAlias As String = String.Empty

        If m_TempAliasName = String.Empty Then
            m_DefDbPreFixAlias = Me.ChpDbDefPrefixAlias.Text
        Else
            If m_TempAliasName.EndsWith("_") = False Then
                m_TempAliasName &= "_"
            End If
            m_DefDbPreFixAlias = m_TempAliasName
            Me.ChpDbDefPrefixAlias.Text = m_DefDbPreFixAlias
            Me.CkDbPrefixAlias.Checked = True
        End If

        ' With the box unticked, the prefix stays empty and names are bare numbers such as "0" or
        ' "1".
        If Me.CkDbPrefixAlias.Checked = True Then
            aPrefixAlias = Me.ChpDbDefPrefixAlias.Text
        End If

        Do While change
            change = False
            For index = 0 To Me.GridDbAlias.Rows.Count - 1
                If (Me.GridDbAlias.Rows(index).Cells("AliasName").Text = aPrefixAlias & P) Then
                    P = P + 1
                    change = True
                    Exit For
                End If
            Next
        Loop

        Return aPrefixAlias & P

    End Function

    ''' <summary>
    ''' Clones the current database alias row, appends "(New)" to its name and adds it directly to
    ''' the table. For example, MUR_3 becomes MUR_3(New), and duplicating the same row again
    ''' produces that same name. Any exception is reported with its message.
    ''' </summary>
    Private Sub DuplicateDbAlias()
        Try
            Me.BdsDbAlias.EndEdit()

            Dim aDRow As CadNorm_AliasRow = CType(CType(Me.BdsDbAlias.Current, DataRowView).Row, CadNorm_AliasRow)
            Dim NewRow As CadNorm_AliasRow = CType(Ds_DbCadNorm.CadNorm_Alias.NewRow, CadNorm_AliasRow)

            NewRow.ItemArray = aDRow.ItemArray

            NewRow.AliasName &= "(New)"

            ' The row is added directly, so it is not IsNew and BdsDbCadNorm_Alias_AddedNew keeps
            ' the copied values instead of applying defaults.
            Ds_DbCadNorm.CadNorm_Alias.Rows.Add(NewRow)

            Me.BdsDbAlias.MoveLast()

            m_AliasAdded = True

            Me.DataDbChanged = True

        Catch ex As Exception

            MessageBox.Show("Erreur lors d'un nouveau Alias !." & vbCrLf & ex.Message, "DuplicateDbAlias", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Drawing counterpart of BdsDbCadNorm_Alias_AddedNew. It sets only AliasName and LayerName,
    ''' leaving the category and owner as the table creates them.
    ''' </summary>
    Private Sub BdsDwgCadNorm_Alias_AddedNew(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsDwgAlias.ListChanged
        ' the row that the BindingSource's AddNew adds to the view (Mono's adds a row handed back by AddingNew a second time)
        If e.ListChangedType <> System.ComponentModel.ListChangedType.ItemAdded OrElse Not CType(BdsDwgAlias(e.NewIndex), DataRowView).IsNew Then Exit Sub

        m_AliasAdded = False

        Try

            ' la propriété View sert à spécifier la source de données 
            Dim newView As DataRowView = CType(Me.BdsDwgAlias(e.NewIndex), DataRowView)
            Dim newRow As TelreNex.DsAcCadNorm.CadNorm_AliasRow = CType(newView.Row, TelreNex.DsAcCadNorm.CadNorm_AliasRow)
            newRow.AliasName = Me.GetDwgAliasName()
            newRow.LayerName = Me.ChpDwgDefPrefixLayer.Text

            Me.BdsDwgAlias.MoveLast()

            m_AliasAdded = True

            Me.DataDwgChanged = True

        Catch ex As Exception

            MessageBox.Show("Erreur lors d'un nouveau Alias !." & vbCrLf & ex.Message, "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
    ''' <summary>
    ''' Same primary-key test against the drawing alias table. It shows a message only when asked
    ''' and returns False when the name is absent.
    ''' </summary>
    Private Function ExistDwgAliasName(ByVal AliasName As String, ByVal ShowMessage As Boolean) As Boolean


        If Ds_DwgCadNorm.CadNorm_Alias.Rows.Contains(AliasName) Then
            If ShowMessage = True Then
                Dim msg As String = "L'Alias <" & AliasName & "> existe déjà !."
                Dim title As String = "Erreur"

                ' makes the msg box
                MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If
            Return True
        End If

    End Function
End Class
