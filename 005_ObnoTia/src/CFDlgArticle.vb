' Shows the articles of one tariff in a filterable grid and hands back the article number the user
' picks. Callers set Tarif before assigning DataSetCatalogue, because that assignment runs
' LoadDatas, which builds the row filter and window title from the tariff held at that moment.
' Selection changes and double-clicks copy the active row's NoArticle into m_NoArticle, which
' callers read back through NoArticle; a double-click also reports OK and closes. Option Compare
' Text makes string tests case-insensitive, so the button-name checks in BtnOk_Click match
' whatever the casing of the control names.
Option Compare Text

Imports System.Windows.Forms

Imports Microsoft.Win32
Imports Infragistics.Win.UltraWinGrid

Imports MelviBex
Imports TelreNex
Imports CalriBexInfragisticsShared


Public Class CFDlgArticle
#Region "Déclarations des propriétés de classe"
    Private m_FormLoaded As Boolean
    Private m_FormLoadError As Boolean
    ''' <summary>
    ''' Tariff code used both in the binding-source filter and in the window title.
    ''' </summary>
    Private m_Tarif As String
    ''' <summary>
    ''' Keeps whatever the caller assigned until the grid selection overwrites it, so an untouched
    ''' dialog returns the caller's own value.
    ''' </summary>
    Private m_NoArticle As String
#End Region '====================================================================================================

#Region "Déclarations des propriétés - events"
#End Region '====================================================================================================

#Region "Déclarations des propriétés - datas"
    ' propriétés Datasets/Tables/vues
    Public Property DataSetCatalogue() As DsCatalogue
        Get
            ' Returns the form's own dataset, not the one passed to the setter.
            Return Ds_Catalogue
        End Get
        Set(ByVal Value As DsCatalogue)
            ' The setter does not replace Ds_Catalogue; it merges the incoming rows into it, and
            ' the Boolean result of LoadDatas is discarded.
            LoadDatas(Value)
        End Set
    End Property
    Public Property Tarif() As String
        Get
            Return m_Tarif
        End Get
        Set(ByVal Value As String)
            m_Tarif = Value
        End Set
    End Property
    Public Property NoArticle() As String
        Get
            Return m_NoArticle
        End Get
        Set(ByVal Value As String)
            m_NoArticle = Value
        End Set
    End Property
#End Region '====================================================================================================

#Region "Déclarations des méthodes privées - inits"
    Private Sub SetRegValues()
    End Sub '====================================================================================================
    Private Sub GetRegValues()
    End Sub '====================================================================================================
#End Region '====================================================================================================

#Region "Déclarations des méthodes privées - events"
    ' Evènements du formulaire
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' mise en place de la gestion des erreurs
        Try
            CsGridRessources.SetResourceFrench()

            ' Rebuilt here as well as in LoadDatas, so the title reflects the tariff even if data
            ' was assigned before Tarif.
            Me.Text = " Liste des Articles du Tarif > " + m_Tarif
            ' Starts from None so that only the double-click path below reports OK from this code.
            DialogResult = DialogResult.None
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'ouverture de la liste des Articles" + vbCrLf + ex.Message, "Form_Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub '====================================================================================================
    ''' <summary>
    ''' Runs on every way of closing, so the OK and double-click paths call SetRegValues twice.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        SetRegValues()
    End Sub '====================================================================================================
    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click, BtnAnnuler.Click
        ' One handler serves both buttons and tells them apart by control Name; any other sender
        ' would fail this cast.
        Dim btnClick As String = CType(sender, Infragistics.Win.Misc.UltraButton).Name

        ' This path closes without setting DialogResult in this handler.
        If btnClick = "BtnOK" Then
            SetRegValues()
            Close()
        ElseIf btnClick = "BtnAnnuler" Then
            Close()
        End If
    End Sub '====================================================================================================
#End Region '====================================================================================================

#Region "Déclarations des méthodes privées - events - grid"
    Private Sub GridCatalogue_AfterSelectChange(ByVal sender As System.Object, ByVal e As AfterSelectChangeEventArgs) Handles GridArticles.AfterSelectChange
        ' Guards against an empty selection, then reads the active row, which the grid tracks
        ' separately from the selected collection.
        If GridArticles.Selected.Rows.Count > 0 Then
            m_NoArticle = GridArticles.ActiveRow.Cells("NoArticle").Text
        End If
    End Sub '====================================================================================================
    ''' <summary>
    ''' Double-click accepts the dialog; with nothing selected it still returns OK with the previous
    ''' article number.
    ''' </summary>
    Private Sub GridArticles_DoubleClickRow(ByVal sender As System.Object, ByVal e As DoubleClickRowEventArgs) Handles GridArticles.DoubleClickRow
        If GridArticles.Selected.Rows.Count > 0 Then
            m_NoArticle = GridArticles.ActiveRow.Cells("NoArticle").Text
        End If
        SetRegValues()
        DialogResult = DialogResult.OK
        Close()

    End Sub '====================================================================================================
    Private Sub GridCatalogue_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridArticles.InitializeLayout
        Try
            ' Only band 0 is configured, the Article_Texte rows bound to the grid.
            GridCatalogueInitBand_0(e.Layout.Bands(0))

            e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
            ' Columns are stretched or shrunk together to fill the grid width, with no horizontal
            ' scrolling.
            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            ' Shared appearance settings are applied after the band setup, so they may override
            ' colours chosen there.
            CsApparence.SetGridAppearance(e.Layout, 0, False)
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" + vbCrLf + ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub '====================================================================================================

    Private Sub GridCatalogueInitBand_0(ByVal GridBand As UltraGridBand)
        GridArticles.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        With GridBand.Override
            .AllowDelete = Infragistics.Win.DefaultableBoolean.False
            .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
            .AllowColMoving = AllowColMoving.WithinGroup
            .AllowColSizing = AllowColSizing.Free
            .AllowColSwapping = AllowColSwapping.WithinGroup
            .RowSizing = RowSizing.AutoFree
            ' Rows grow with their content but stop at five text lines.
            .RowSizingAutoMaxLines = 5
            .RowSelectors = Infragistics.Win.DefaultableBoolean.True
            .RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
            .RowSizing = RowSizing.AutoFree
            .RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton

            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            ' A filter row is shown above the data; with the settings below, filtering runs on
            ' every cell edit, defaults to a "contains" match and offers Equals in the operator
            ' list.
            .FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Combo
            .FilterEvaluationTrigger = Infragistics.Win.UltraWinGrid.FilterEvaluationTrigger.OnCellValueChange
            .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.WithOperand
            .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
            .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
            .FilterRowPrompt = ""
            .FilterRowAppearance.BackColor = Color.LightYellow

        End With

    End Sub '====================================================================================================
#End Region '====================================================================================================

#Region "Déclarations des méthodes privées - events - inits datasources"
    Private Function LoadDatas(ByVal DataSet As DsCatalogue) As Boolean
        Try
            ' Single quotes are doubled so the tariff stays one string literal in the filter
            ' expression; for a tariff A'B this gives Tarif='A''B'. The filter is set before
            ' merging so only that tariff's rows appear.
            BdsArticlesTexte.Filter = "Tarif='" + Replace(m_Tarif, "'", "''") + "'"
            ' Merge adds rows to the existing table instead of replacing it, so assigning
            ' DataSetCatalogue again keeps the earlier rows, updating matches where the table has
            ' a primary key.
            Ds_Catalogue.Article_Texte.Merge(DataSet.Article_Texte)

            Me.Text = " Liste des Articles du Tarif > " + m_Tarif
            Return True
        Catch ex As Exception
            ' On failure the message is shown and the function falls through to its default return
            ' of False.
            MessageBox.Show("Erreur lors du chargement des données !." + vbCrLf + ex.Message, "SetDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
#End Region '====================================================================================================
End Class
