' Manages the form's lists and grids: it builds a unique drawing alias name, fills the two layer
' combos from m_LayerColl with colour images, adds images to line-weight items, configures the
' group combos and alias grids, saves group edits, and keeps the grid column chooser dialog placed
' beside the form. The handlers share form state set elsewhere: m_LayerColl, m_FormShowMode,
' m_TempAliasName, the DataDbChanged/DataDwgChanged flags and ObjColumnChooser. ObjColumnChooser
' is only set when a grid raises BeforeColumnChooserDisplayed, so the move and resize handlers do
' nothing before that. Option Compare Text makes every "=" and "<>" string comparison in this file
' case-insensitive.
Option Compare Text

Imports Microsoft.Win32
Imports MelviBex
Imports MelviBex.CsComFct
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports MelviBex.CsAcFct
Imports System.Runtime.CompilerServices
Imports MelviBex.CdStatus
Imports CalriBexInfragisticsShared.csapparence
Imports CalriBexInfragisticsShared.CsFct
Imports MelviBex.csdataaccess

Partial Public Class CFCadNorm
    Inherits System.Windows.Forms.Form

#Region " Déclaration des variables "
    ' Variables membres utilisées

#End Region

#Region " Contrôles "

#End Region

#Region " Procédures de gestions des noms d'alias "
    ''' <summary>
    ''' Returns prefix plus the smallest counter, starting at 0, that no AliasName in GridDwgAlias
    ''' already uses. Example: with prefix "PLAN_" and rows PLAN_0 and PLAN_1 it returns "PLAN_2".
    ''' Matching ignores case because of Option Compare Text. When the prefix checkbox is unchecked,
    ''' NewName stays empty and the result is just "0", "1", and so on.
    ''' </summary>
    Private Function GetDwgAliasName() As String
        Dim LocIndex As Integer
        Dim ValIndex As Integer = 0
        Dim Duplicate As Boolean = True
        Dim NewName As String = String.Empty

        ' With no pending temporary name, the prefix comes from the text box. Otherwise the
        ' temporary name becomes the prefix and also forces the checkbox on, so it is always used.
        If m_TempAliasName = String.Empty Then
            m_DefDwgPreFixAlias = ChpDwgDefPrefixAlias.Text
        Else
            ' Adds an underscore separator, so "PLAN" becomes "PLAN_". This also modifies the
            ' field itself, so later calls see the suffixed value.
            If m_TempAliasName.EndsWith("_") = False Then
                m_TempAliasName += "_"
            End If
            m_DefDwgPreFixAlias = m_TempAliasName
            ChpDwgDefPrefixAlias.Text = m_DefDwgPreFixAlias
            CkDwgPrefixAlias.Checked = True
        End If

        If CkDwgPrefixAlias.Checked Then
            NewName = ChpDwgDefPrefixAlias.Text
        End If

        ' After each hit the whole grid is scanned again from row 0. Row order therefore does not
        ' matter: rows PLAN_1 then PLAN_0 still lead to PLAN_2.
        While Duplicate
            Duplicate = False
            ' Recherche le nom de tableau par défaut dans la base 
            For LocIndex = 0 To GridDwgAlias.Rows.Count - 1
                If GridDwgAlias.Rows(LocIndex).Cells("AliasName").Text = NewName & ValIndex Then
                    ValIndex += 1
                    Duplicate = True
                    Exit For
                End If
            Next
        End While

        Return NewName & ValIndex
    End Function

#End Region


#Region " Procédures de gestion des combobox de Layer "

    ''' <summary>
    ''' Rebuilds CbLayers from m_LayerColl while keeping the text the user had. A Nothing collection
    ''' leaves the combo untouched. An empty collection reduces the list to the single layer "0".
    ''' </summary>
    Public Sub SetLstLayers()
        Try
            ' Valeure par défaut : 
            If m_LayerColl Is Nothing Then Exit Sub

            If m_LayerColl.Count > 0 Then
                Dim LocText As String = ""
                Dim LocIndex As Integer
                Dim LocLayer As LayerItem

                ' Mettre à jour la liste des layers (cas où l'ajout ou la suppression d'un layer)
                LocText = CbLayers.Text
                With CbLayers
                    ' Clearing first makes each new item's position equal LocIndex, so the image
                    ' assignment below targets the item just added.
                    .Items.Clear()
                    For LocIndex = 0 To m_LayerColl.Count - 1
                        LocLayer = m_LayerColl.Item(LocIndex)
                        .Items.Add(LocLayer.LayerName)
                        .Items(LocIndex).Appearance.Image = LocLayer.ColorBitmap
                    Next
                End With
                ' The old text is put back even if that layer no longer exists in the rebuilt
                ' list.
                CbLayers.Text = LocText
            Else
                ' An empty collection falls back to layer "0" as both the only item and the
                ' displayed text.
                Dim LocSaveText As String = "0"
                With CbLayers
                    .Items.Clear()
                    .Items.Add("0")
                    .Text = LocSaveText
                End With
            End If
        Catch ex As System.Exception
            MessageBox.Show(Me, "Détail : " & ex.Message, "SetLstLayers Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same rebuild as SetLstLayers, but for CbcLayers. With an empty collection the items are
    ''' cleared without adding "0" or resetting the text.
    ''' </summary>
    Public Sub SetLstCLayers()
        Try
            ' Valeure par défaut : 
            If m_LayerColl Is Nothing Then Exit Sub

            If m_LayerColl.Count > 0 Then
                Dim LocText As String = ""
                Dim LocIndex As Integer
                Dim LocLayer As LayerItem

                ' Mettre à jour la liste des layers (cas où l'ajout ou la suppression d'un layer)
                LocText = CbcLayers.Text
                With CbcLayers
                    .Items.Clear()
                    For LocIndex = 0 To m_LayerColl.Count - 1
                        LocLayer = m_LayerColl.Item(LocIndex)
                        .Items.Add(LocLayer.LayerName)
                        .Items(LocIndex).Appearance.Image = LocLayer.ColorBitmap
                    Next
                End With
                ' Restores the previous text after the list has been replaced.
                CbcLayers.Text = LocText
            Else
                Dim LocSaveText As String = ""
                CbcLayers.Items.Clear()
            End If
        Catch ex As System.Exception
            MessageBox.Show(Me, "Détail : " & ex.Message, "SetLstCLayers Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region " Procédures de gestion des épaisseur de ligne "

    ''' <summary>
    ''' Sets each line-weight item's image to a 40x16 bitmap built from that item's DataValue. The
    ''' items must already be in CbLineWeight, because only existing entries get an image.
    ''' </summary>
    Private Sub ListLineWeight()
        Dim LocList As ValueListItemEnumerator
        Dim LocItem As ValueListItem

        LocList = CbLineWeight.Items.GetEnumerator
        While LocList.MoveNext
            LocItem = LocList.Current
            LocItem.Appearance.Image = CsAcColor.GetLineWeightBitmap(LocItem.DataValue, 40, 16)

        End While
    End Sub

#End Region

#Region " Procédures de gestion de la liste des groupes "

    ''' <summary>
    ''' Shared layout for both group combos. Every column is hidden first, then only GroupeName and
    ''' Description are shown, read-only, with clicks selecting the whole row. Default values are
    ''' set for the hidden columns, and each default is computed once, when this layout handler
    ''' runs.
    ''' </summary>
    Private Sub LstGroupe_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles LstDbGroupe.InitializeLayout, LstDwgGroupe.InitializeLayout
        Try

            e.Layout.ScrollStyle = ScrollStyle.Immediate
            e.Layout.ScrollBounds = ScrollBounds.ScrollToFill
            e.Layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn
            e.Layout.CaptionVisible = DefaultableBoolean.True
            e.Layout.ViewStyle = ViewStyle.SingleBand
            ' Premier set de propriétés pour toutes les colonnes ( propriétés par défaut )
            Dim LocColumn As UltraGridColumn
            Dim LocEnumerator As ColumnEnumerator
            ' Hiding all columns first means any column not configured below stays invisible.
            LocEnumerator = e.Layout.Bands(0).Columns.GetEnumerator()
            While LocEnumerator.MoveNext()
                LocColumn = LocEnumerator.Current
                LocColumn.Hidden = True
            End While

            ' Personnalisation des propriétés par colonne ( Spcifique à chaque Grid )

            With e.Layout.Bands(0).Columns("GroupeName")
                ' Visible column, 200 pixels wide, with filtering off.
                .Hidden = False
                .Header.Caption = "Nom du groupe"
                .CellActivation = Activation.Disabled
                .CellClickAction = CellClickAction.RowSelect
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 200
            End With

            ' Personnalisation des propriétés par colonne ( Spcifique à chaque Grid )
            With e.Layout.Bands(0).Columns("Description")
                .Hidden = False
                .Header.Caption = "Description"
                .CellActivation = Activation.Disabled
                .CellClickAction = CellClickAction.RowSelect
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 200
            End With

            ' Personnalisation des propriétés par colonne ( Spcifique à chaque Grid )
            With e.Layout.Bands(0).Columns("Modified")
                ' The default timestamp is the moment the layout was initialised, not the moment a
                ' row is added.
                .Header.Caption = "Mofifié"
                .CellActivation = Activation.Disabled
                .CellClickAction = CellClickAction.RowSelect
                .Hidden = True
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 60
                .LockedWidth = True
                .DefaultCellValue = System.DateTime.Now
            End With

            ' Personnalisation des propriétés par colonne ( Spcifique à chaque Grid )
            With e.Layout.Bands(0).Columns("Create")
                .Header.Caption = "Create"
                .CellActivation = Activation.Disabled
                .CellClickAction = CellClickAction.RowSelect
                .Hidden = True
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 60
                .LockedWidth = True
                .DefaultCellValue = "USER"
            End With

            ' Personnalisation des propriétés par colonne ( Spcifique à chaque Grid )
            With e.Layout.Bands(0).Columns("Id")
                .Header.Caption = "Id"
                .CellActivation = Activation.Disabled
                .CellClickAction = CellClickAction.RowSelect
                .Hidden = True
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 60
                .LockedWidth = True
                ' The default Id is a single upper-case GUID string produced when this layout
                ' runs.
                .DefaultCellValue = System.Guid.NewGuid.ToString.ToUpper
            End With

            ' Personnalisation des propriétés par colonne ( Spcifique à chaque Grid )
            With e.Layout.Bands(0).Columns("Owner")
                .Header.Caption = "Owner"
                .CellActivation = Activation.Disabled
                .CellClickAction = CellClickAction.RowSelect
                .Hidden = True
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 60
                .LockedWidth = True
                .DefaultCellValue = String.Empty
            End With

            ' Personnalisation des propriétés par colonne ( Spcifique à chaque Grid )
            With e.Layout.Bands(0).Columns("DoNotDelete")
                .Header.Caption = "DoNotDelete"
                .CellActivation = Activation.Disabled
                .CellClickAction = CellClickAction.RowSelect
                .Hidden = True
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 60
                .LockedWidth = True
                .DefaultCellValue = False
            End With

            ' Personnalisation des propriétés par colonne ( Spcifique à chaque Grid )
            With e.Layout.Bands(0).Columns("DoNotModify")
                .Header.Caption = "DoNotModify"
                .CellActivation = Activation.Disabled
                .CellClickAction = CellClickAction.RowSelect
                .Hidden = True
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 60
                .LockedWidth = True
                .DefaultCellValue = False
            End With

            ' Headers stay visible even though the caption bar is also turned on above.
            e.Layout.Bands(0).ColHeadersVisible = True

            With e.Layout.Override

            End With

            ' Patch Appearence des Grids
            SetGridAppearance(e.Layout, 0, False)

        Catch ex As System.Exception
            ' Errors are only shown to the user; the combo keeps whatever layout was applied
            ' before the failure.
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Commits the pending edit in BdsDbGroupe, then writes the CadNorm_Groupe table to the
    ''' database through DaDbGroupe. It returns True and clears DataDbChanged only when both steps
    ''' succeed. On an exception it shows the message and returns the default False, leaving the
    ''' flag set.
    ''' </summary>
    Private Function UpdateDbGroupe() As Boolean

        Try

            '' Mettre à jour la base de données
            BdsDbGroupe.EndEdit()
            ' EndEdit must run before this call, otherwise a row still being edited is not part of
            ' the table the adapter writes.
            DaDbGroupe.Update(Ds_DbCadNorm.CadNorm_Groupe)

            DataDbChanged = False

            Return True

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "Erreur UpdateGroupe", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Only commits the pending edit in BdsDwgGroupe; nothing is written through an adapter here.
    ''' It returns False, with DataDwgChanged unchanged, when EndEdit throws.
    ''' </summary>
    Private Function UpdateDwgGroupe() As Boolean

        Try

            BdsDwgGroupe.EndEdit()

            DataDwgChanged = False

            Return True

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "Erreur UpdateGroupe", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' After either group combo closes its dropdown, the grid colours are recomputed and only the
    ''' grid linked to that combo is redrawn. The combo is identified by its Name, compared without
    ''' case.
    ''' </summary>
    Private Sub LstGroupe_AfterCloseUp(ByVal sender As Object, ByVal e As EventArgs) Handles LstDbGroupe.AfterCloseUp, LstDwgGroupe.AfterCloseUp
        Dim lstGroupe As UltraCombo = CType(sender, UltraCombo)

        ListGridsColor()

        Select Case lstGroupe.Name
            Case "LstDbGroupe"

                GridDbGroupeToAlias.Refresh()
            Case "LstDwgGroupe"

                GridDwgGroupeToAlias.Refresh()

        End Select
    End Sub
#End Region

#Region " Fonction de gestion du scrollbar dans un Grid "

    '' Test si un ScrollBar est présent dans le grid
    Public Function HasVertScrollBar(ByVal UG As Infragistics.Win.UltraWinGrid.UltraGrid) As Boolean

        ' Looks for a row scrollbar element among the layout's UI elements, so the result reflects
        ' what is currently drawn, not the row count.
        If UG.DisplayLayout.UIElement.GetDescendant(GetType(RowScrollbarUIElement)) IsNot Nothing Then
            Return True
        Else
            Return False
        End If

    End Function

#End Region

#Region " Gestion des LineType "

    ''' <summary>
    ''' Has an effect only when m_FormShowMode is ModeAutoCad. The BtnTypeLine event is raised, then
    ''' m_LineTypeName is read; a non-empty value is written into the grid cell passed as the
    ''' button's context. An empty value leaves the cell unchanged.
    ''' </summary>
    Private Sub TypeLineEditor_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles TypeLineEditor.EditorButtonClick
        Dim LocCell As UltraGridCell

        Select Case m_FormShowMode
            Case MelviBex.frmShowMode.ModeActivex
                MessageBox.Show("Non disponible en mode Windows", "Change de Type de ligne", MessageBoxButtons.OK)
            Case MelviBex.frmShowMode.ModeAutoCad
                RaiseEvent BtnTypeLine(sender, m_LineTypeName)
                ' An empty name is treated as no choice made.
                If m_LineTypeName <> String.Empty Then
                    LocCell = CType(e.Context, UltraGridCell)
                    If Not LocCell Is Nothing Then
                        LocCell.Value = m_LineTypeName
                    End If
                End If
        End Select
    End Sub

#End Region

#Region " Procedures du ColumnChooser Form"

    ''' <summary>
    ''' Keeps the last column chooser dialog a grid displayed, so the move and resize handlers can
    ''' keep it docked to the form.
    ''' </summary>
    Private WithEvents ObjColumnChooser As ColumnChooserDialog

    ''' <summary>
    ''' Docks the chooser 5 pixels right of the form, top-aligned. Example: form at X=100, width 600
    ''' puts the dialog at X=705. This applies only in AutoCAD mode.
    ''' </summary>
    Private Sub Form_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        If m_FormShowMode = MelviBex.frmShowMode.ModeAutoCad And Not ObjColumnChooser Is Nothing Then
            ObjColumnChooser.Location = New Point(Me.Location.X + Me.Size.Width + 5, Me.Location.Y)
        End If
    End Sub

    ''' <summary>
    ''' Same docking as on move, because a width change shifts the form's right edge.
    ''' </summary>
    Private Sub Form_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If m_FormShowMode = MelviBex.frmShowMode.ModeAutoCad And Not ObjColumnChooser Is Nothing Then
            ObjColumnChooser.Location = New Point(Me.Location.X + Me.Size.Width + 5, Me.Location.Y)
        End If
    End Sub

    ''' <summary>
    ''' Handles all four grids. In ActiveX mode the dialog becomes an MDI child 200 pixels wide,
    ''' pinned to the top right of the MDI client: a client width of 1000 gives X=795. In AutoCAD
    ''' mode it is placed beside the form, as in Form_LocationChanged. In both cases its height is
    ''' the form's MinimumSize.Height and it is disposed on close.
    ''' </summary>
    Private Sub Grid_BeforeColumnChooserDisplayed(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeColumnChooserDisplayedEventArgs) Handles GridDwgAlias.BeforeColumnChooserDisplayed, _
                                                                                                                                                           GridDbAlias.BeforeColumnChooserDisplayed, _
                                                                                                                                                           GridDbGroupeToAlias.BeforeColumnChooserDisplayed, _
                                                                                                                                                           GridDwgGroupeToAlias.BeforeColumnChooserDisplayed
        '' Column Chooser
        ObjColumnChooser = e.Dialog
        Select Case m_FormShowMode

            Case MelviBex.frmShowMode.ModeActivex
                With ObjColumnChooser
                    .MdiParent = Me.MdiParent
                    .Size = New System.Drawing.Size(200, MinimumSize.Height)
                    ' Reads .MdiParent, which was just copied from the form; this requires the
                    ' form to have an MDI parent in ActiveX mode.
                    .Location = New Point(.MdiParent.ClientSize.Width - (.Size.Width + 5), 0)
                    .DisposeOnClose = DefaultableBoolean.True
                    .StartPosition = FormStartPosition.Manual

                End With
            Case MelviBex.frmShowMode.ModeAutoCad
                With ObjColumnChooser
                    .Size = New System.Drawing.Size(200, MinimumSize.Height)
                    .Location = New Point(Location.X + Size.Width + 5, Location.Y)
                    .DisposeOnClose = DefaultableBoolean.True
                    .StartPosition = FormStartPosition.Manual

                End With
        End Select

        ' Shows columns from every band as a checkbox list, in the grid's own column order,
        ' matching the grid's look on a window-coloured background.
        With ObjColumnChooser.ColumnChooserControl
            .MultipleBandSupport = MultipleBandSupport.DisplayColumnsFromAllBands
            .Style = Infragistics.Win.UltraWinGrid.ColumnChooserStyle.AllColumnsWithCheckBoxes
            .SyncLookWithSourceGrid = True
            .DisplayLayout.Appearance.BackColor = System.Drawing.SystemColors.Window
            .ColumnDisplayOrder = ColumnDisplayOrder.SameAsGrid

        End With

    End Sub

#End Region

#Region " Gestion des alias "

    ''' <summary>
    ''' Layout for both alias grids. The band is configured first, then the appearance is applied,
    ''' then the saved column state is loaded from a file named after the grid, for example
    ''' "GridDbAlias.xml". Loading last lets the saved state override the defaults set before it.
    ''' </summary>
    Private Sub GridsAlias_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridDwgAlias.InitializeLayout, GridDbAlias.InitializeLayout
        Try

            '' Configure Bands
            InitGridsAliasBand(e.Layout.Bands(0))

            e.Layout.ScrollStyle = ScrollStyle.Immediate
            e.Layout.ScrollBounds = ScrollBounds.ScrollToFill
            e.Layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn
            e.Layout.CaptionVisible = DefaultableBoolean.False

            ' Patch Appearence des Grids legèrement colorés sur les headers de colonnes
            SetGridAppearance(e.Layout, 0, False)
            Dim LocGrid As Infragistics.Win.UltraWinGrid.UltraGrid = DirectCast(sender, UltraGrid)
            ' Load Column State
            LoadGridsColumnsState(e.Layout.Bands(0), LocGrid.Name & ".xml")
        Catch ex As System.Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs for each row as the grid initialises it. The ColorIndex cell gets a colour swatch built
    ''' from its own value.
    ''' </summary>
    Private Sub GridsAlias_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles GridDwgAlias.InitializeRow, GridDbAlias.InitializeRow
        e.Row.Cells("ColorIndex").Appearance.Image = CsAcColor.GetColorBitmap(e.Row.Cells("ColorIndex").Value)

    End Sub

    ''' <summary>
    ''' A second handler for the same event on the two alias grids. It sets the column order that
    ''' Grid_BeforeColumnChooserDisplayed also sets.
    ''' </summary>
    Private Sub GridDbAlias_BeforeColumnChooserDisplayed(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeColumnChooserDisplayedEventArgs) Handles GridDwgAlias.BeforeColumnChooserDisplayed, GridDbAlias.BeforeColumnChooserDisplayed
        e.Dialog.ColumnChooserControl.ColumnDisplayOrder = ColumnDisplayOrder.SameAsGrid
    End Sub

#End Region

#Region " Test Evenement Modif "

    ''' <summary>
    ''' Writes only to the console; the grid's data is not affected.
    ''' </summary>
    Private Sub GridDbAlias_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridDwgAlias.CellChange, GridDbAlias.CellChange
        Console.WriteLine("CellChange New value = " & e.Cell.Text)
    End Sub

    ''' <summary>
    ''' Console trace only, raised when either alias grid's Text changes.
    ''' </summary>
    Private Sub GridDbAlias_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDwgAlias.TextChanged, GridDbAlias.TextChanged
        Console.WriteLine("TextChanged")
    End Sub

#End Region

End Class
