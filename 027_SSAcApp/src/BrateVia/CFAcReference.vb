' Shows a dialog over a DsReference dataset: drawing entities in TblEntity, their article
' references in TblReference, and symbol details in TblSymbole. The user edits article number,
' tariff, quantity and the principal flag in an UltraGrid. Load binds the detail text fields, and
' the binding-manager handlers keep TblSymbole on the same row index as TblEntity. Grid edits flag
' the parent entity as changed, then CtrlNoPrincipal, CtrlNbReference and SetSymInfos recompute
' derived values. Catalogue dialogs fill Tarif and NoArticle, and selections reach the host
' through AcSelection. Option Compare Text makes the string comparisons here case-insensitive,
' including the Select Case on control names.
Option Compare Text

Imports MelviBex
Imports ObnoTia
Imports TelreNex
Imports SSAwInfragisticsShared
Imports Infragistics.Win

Namespace BrateVia
''' <summary>
''' Ds_Reference must be assigned through DataSource before the form loads, because Load, the grid
''' and every helper read it directly.
''' </summary>
Public Class CFAcReference
    Inherits System.Windows.Forms.Form

#Region " Variables Membres "

    Private FormLoaded As Boolean
    ''' <summary>
    ''' Set when Load throws, after the error message; the form still opens.
    ''' </summary>
    Private FormLoadError As Boolean
    ''' <summary>
    ''' Declared WithEvents so MyBindingManagerBase_PositionChanged runs. Load assigns it the
    ''' TblEntity manager.
    ''' </summary>
    Private WithEvents MyBindingManagerBase As BindingManagerBase = Nothing
    ''' <summary>
    ''' NullifyAllContextObjects clears these context fields; in this class only m_RowContext is
    ''' filled (by MouseDown) and read (by the menu Opening handler).
    ''' </summary>
    Private m_CellContext As Infragistics.Win.UltraWinGrid.UltraGridCell
    Private m_RowContext As Infragistics.Win.UltraWinGrid.UltraGridRow
    Private m_ColumnContext As Infragistics.Win.UltraWinGrid.UltraGridColumn
    Private m_BandContext As Infragistics.Win.UltraWinGrid.UltraGridBand
    Private m_ColumnHeaderContext As Infragistics.Win.UltraWinGrid.ColumnHeader
    ''' <summary>
    ''' Holds the last selected-rows collection used by the context menu commands.
    ''' </summary>
    Private CollRowSel As Infragistics.Win.UltraWinGrid.SelectedRowsCollection
    Private CurHandle As Int64

    ''' <summary>
    ''' The two catalogue dialogs are created on the first cell-button click and reused, so each
    ''' keeps its state between openings.
    ''' </summary>
    Private ObjCatalogueList As ObnoTia.CFCatalogueList
    Private ObjCatalogue As ObnoTia.CFCatalogue
    ''' <summary>
    ''' Turns True after a confirmed reference deletion or any row update, and nothing in this class
    ''' resets it; it is copied into every AcSelection event.
    ''' </summary>
    Private m_DataChanged As Boolean

    ' Entité par Défault
    Private m_DefTarif As String = MelviBex.CsRegistre.GetRegSZ(RegRootKey.HKEY_LOCAL_MACHINE, REG_SECTION_REFERENCE, "DefTarif", "SELREVEL", False)

    ' Catalogue
    Private ObjCsArticle As New CsCatalogueOleDbServer(False, True)
    Private DaArticleTexte As New DsCatalogueTableAdapters.Article_TexteTableAdapter
    Private TblArticleTexte As DsCatalogue.Article_TexteDataTable = New DsCatalogue.Article_TexteDataTable


#End Region

#Region " Evènements "

    ''' <summary>
    ''' Raised when the grid selection changes, when the OptSelect choice changes, and on
    ''' BtnSelectionner. It carries the grid's selected rows, the OptSelect control and the
    ''' data-changed flag.
    ''' </summary>
    Public Event AcSelection(ByVal sender As Object, ByVal e As AcReferenceEventArgs)

#End Region

#Region " Constructeur "

    ''' <summary>
    ''' InitializeComponent has to run first so that the saved Height and Width applied next are not
    ''' overwritten by designer sizes.
    ''' </summary>
    Public Sub New()
        ' Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

        ' Taille de la form
        GetRegValues()
    End Sub

#End Region

#Region " Propriétés "

    ''' <summary>
    ''' Swaps the dataset behind every binding; assigning it after Load does not rebind the grid or
    ''' the text fields.
    ''' </summary>
    Public Property DataSource() As DsReference
        Get
            Return Ds_Reference
        End Get
        Set(ByVal Value As DsReference)
            Ds_Reference = Value
        End Set
    End Property

    ''' <summary>
    ''' Lets the caller know, after the dialog closes, whether any reference was edited or deleted.
    ''' </summary>
    Public ReadOnly Property DataChanged() As Boolean
        Get
            Return m_DataChanged
        End Get
    End Property

#End Region

#Region "RegistreInfo"

    ''' <summary>
    ''' Every value this form persists lives under this registry section of HKEY_LOCAL_MACHINE.
    ''' </summary>
    Private Const REG_SECTION_REFERENCE As String = "SSREFERENCE"

    ''' <summary>
    ''' Called only from the OK path. It stores size, the three option indexes and the default
    ''' tariff, which Load and the field initialisers read back next time.
    ''' </summary>
    Private Sub SetRegValues()
        'Enregistrement position et taille
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_LOCAL_MACHINE, REG_SECTION_REFERENCE, "Height", Me.Height, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_LOCAL_MACHINE, REG_SECTION_REFERENCE, "Width", Me.Width, False)

        CsRegistre.SetRegDWORD(RegRootKey.HKEY_LOCAL_MACHINE, REG_SECTION_REFERENCE, "OptSelect", OptSelect.CheckedIndex, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_LOCAL_MACHINE, REG_SECTION_REFERENCE, "OptListe", OptListe.CheckedIndex, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_LOCAL_MACHINE, REG_SECTION_REFERENCE, "OptInformations", OptInformations.CheckedIndex, False)

        'Enregistrement Def Tarif
        CsRegistre.SetRegSZ(RegRootKey.HKEY_LOCAL_MACHINE, REG_SECTION_REFERENCE, "DefTarif", m_DefTarif, False)
    End Sub
    ''' <summary>
    ''' Restores only the window size, defaulting to 290 by 900 when nothing is stored. Option
    ''' indexes are restored in Load, because the option items do not exist until then.
    ''' </summary>
    Private Sub GetRegValues()
        'Taille de la form
        Me.Height = CsRegistre.GetRegDWORD(RegRootKey.HKEY_LOCAL_MACHINE, REG_SECTION_REFERENCE, "Height", 290, False)
        Me.Width = CsRegistre.GetRegDWORD(RegRootKey.HKEY_LOCAL_MACHINE, REG_SECTION_REFERENCE, "Width", 900, False)
    End Sub

#End Region

#Region " Evenements "

    ''' <summary>
    ''' The code treats rows at the same index in TblEntity and TblSymbole as belonging together, so
    ''' a new binding context re-aligns the symbol position with the entity position.
    ''' </summary>
    Private Sub CFAcReference_BindingContextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.BindingContextChanged
        Me.BindingContext.Item(Ds_Reference, "TblSymbole").Position = Me.BindingContext.Item(Ds_Reference, "TblEntity").Position
    End Sub
    ''' <summary>
    ''' The order matters. Reference counts are computed before the grid shows, the bindings are
    ''' created before the position sync, and grid events stay off while options and the first
    ''' selection are set up.
    ''' </summary>
    Private Sub CFTblReference_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Console.WriteLine("CFTblReference_Load")
        Try
            ' Switches the grid's built-in texts to French before any grid is populated.
            CsGridRessources.SetResourceFrench()

            Me.Text = "Références d'Objets SELREVEL"

            ' Fills NbReference from TblReference so the entity band shows correct counts on first
            ' display.
            CtrlNbReference()

            '--------------------------------------------------------------------------------------
            ' Data Bindings
            '--------------------------------------------------------------------------------------
            ChpHandle.DataBindings.Add(New Binding("Text", Ds_Reference, "TblEntity.Handle", True))
            ' Each binding has formatting enabled, and all fields follow the current row of their
            ' table's binding manager.
            ChpObjectType.DataBindings.Add(New Binding("Text", Ds_Reference, "TblEntity.ObjectType", True))
            ChpBlockName.DataBindings.Add(New Binding("Text", Ds_Reference, "TblSymbole.BlockName", True))
            ChpFileName.DataBindings.Add(New Binding("Text", Ds_Reference, "TblSymbole.FileName", True))
            ChpTarif.DataBindings.Add(New Binding("Text", Ds_Reference, "TblSymbole.Tarif", True))
            ChpNoArticle.DataBindings.Add(New Binding("Text", Ds_Reference, "TblSymbole.NoArticle", True))
            ChpDésignation.DataBindings.Add(New Binding("Text", Ds_Reference, "TblSymbole.Désignation", True))
            ChpQte.DataBindings.Add(New Binding("Text", Ds_Reference, "TblSymbole.Qte", True))
            ChpVue.DataBindings.Add(New Binding("Text", Ds_Reference, "TblSymbole.Vue", True))

            '--------------------------------------------------------------------------------------
            ' Gestion du Binding Manager
            '--------------------------------------------------------------------------------------
            MyBindingManagerBase = Me.BindingContext.Item(Ds_Reference, "TblEntity")
            ' Initial alignment: the details shown in the TblSymbole fields belong to the entity
            ' at the same index.
            Me.BindingContext.Item(Ds_Reference, "TblSymbole").Position = Me.BindingContext.Item(Ds_Reference, "TblEntity").Position


            '--------------------------------------------------------------------------------------
            ' Grid 
            '--------------------------------------------------------------------------------------
            With GridReference
                ' With the whole dataset as source, the grid exposes the relations as child bands.
                ' GridReference_InitializeLayout configures them by index.
                .DataSource = Ds_Reference
                ' An empty DataMember binds the grid to the dataset root rather than a single
                ' table.
                .DataMember = ""
                ' Caption counts entity rows, e.g. 12 rows gives "12 Object(s) sélectionné(s)".
                .Text = Ds_Reference.Tables("TblEntity").Rows.Count.ToString & " Object(s) sélectionné(s)"
            End With

            ' Grid events are suppressed so that selecting the first row below does not run
            ' AfterSelectChange and raise AcSelection during loading.
            GridReference.EventManager.AllEventsEnabled = False

            ' Drop-down list Option Selection
            With OptSelect
                .Items.Clear()
                .Items.Add(0, "Sélection des Objects")
                .Items.Add(1, "Surbrillance des Objects")
                .ItemSpacingVertical = 3
                ' Index 0 selects the objects and index 1 highlights them. The host reads this
                ' choice from the SelectOption passed in AcSelection. It defaults to 0 when
                ' nothing is stored.
                .CheckedIndex = MelviBex.CsRegistre.GetRegDWORD(RegRootKey.HKEY_LOCAL_MACHINE, REG_SECTION_REFERENCE, "OptSelect", 0, False)
            End With

            ' Drop-down list Option Liste
            With OptListe
                .Items.Clear()
                .Items.Add(0, "Objets")
                .Items.Add(1, "Objets + Références")
                .ItemSpacingVertical = 3
                ' Index 0 shows only entities and index 1 also shows the reference band;
                ' OptSelect_ValueChanged applies the band visibility.
                .CheckedIndex = MelviBex.CsRegistre.GetRegDWORD(RegRootKey.HKEY_LOCAL_MACHINE, REG_SECTION_REFERENCE, "OptListe", 0, False)
            End With

            ' Drop-down list Option Informations
            With OptInformations
                .Items.Clear()
                .Items.Add(0, "Aucun")
                .Items.Add(1, "No Principal")
                .Items.Add(2, "Références")
                .ItemSpacingVertical = 3
                ' Drives SetSymInfos: 0 writes nothing, 1 the principal reference's designation, 2
                ' all designations on separate lines.
                .CheckedIndex = MelviBex.CsRegistre.GetRegDWORD(RegRootKey.HKEY_LOCAL_MACHINE, REG_SECTION_REFERENCE, "OptInformations", 0, False)
            End With

            ' Control Grid Visible
            If GridReference.Rows.Count > 0 Then
                ' With rows present, the first entity becomes active and selected; an empty
                ' dataset disables the grid instead.
                GridReference.ActiveRow = GridReference.Rows(0)
                GridReference.Rows(0).Selected = True
            Else
                GridReference.Enabled = False
            End If

            ' Re-enabled only on success. If anything above throws, grid events stay off.
            GridReference.EventManager.AllEventsEnabled = True

        Catch ex As Exception
            ' The caption names the procedure, and FormLoadError records the failure.
            MessageBox.Show("Erreur lors de du chargement des données" & vbCrLf & ex.Message, "CFTblReference_Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
            FormLoadError = True
        End Try
    End Sub
    ''' <summary>
    ''' One handler serves the three buttons and dispatches on the control name, so renaming a
    ''' button in the designer breaks its case.
    ''' </summary>
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click, BtnSelectionner.Click, BtnAnnuler.Click
        Dim btn As Infragistics.Win.Misc.UltraButton
        btn = CType(sender, Infragistics.Win.Misc.UltraButton)

        Select Case btn.Name
            Case "BtnOK"
                ' Sauvegarde des Données Correspondante

                Dim iPosition As Int32

                ' Passe en Mode Lecture dans tout les champs du Grid
                GridReference.UpdateData()

                ' Termine l'Edition en Cours du Binding Manager
                MyBindingManagerBase.EndCurrentEdit()

                ' The position is -1 when TblSymbole has no current row, so the guard avoids
                ' indexing with it.
                iPosition = Me.BindingContext.Item(Ds_Reference, "TblSymbole").Position
                If iPosition >= 0 Then
                    Dim cSymbole As DsReference.TblSymboleRow = Ds_Reference.TblSymbole.Rows.Item(iPosition)
                    Dim cEntity As DsReference.TblEntityRow = Ds_Reference.TblEntity.Rows.Item(iPosition)
                End If

                ' Settings are persisted only on OK; Annuler leaves the registry as it was.
                SetRegValues()

            Case "BtnAnnuler"
                ' Rien
                Exit Sub
            Case "BtnSelectionner"
                ' Envoi un évenement pour sélectionner les objets
                OptSelect.CheckedIndex = 0
                Dim e1 As New AcReferenceEventArgs(GridReference.Selected.Rows, OptSelect, m_DataChanged)
                RaiseEvent AcSelection(Me, e1)
        End Select
    End Sub

#End Region

#Region " Grid "

#Region " Initialize "
    ''' <summary>
    ''' Lays out band 0 (entities). Each column key must exist in TblEntity, otherwise the indexer
    ''' throws and InitializeLayout shows its error box.
    ''' </summary>
    Private Sub InitBand_Entity(ByVal GridBand As Infragistics.Win.UltraWinGrid.UltraGridBand)
        With GridBand
            .HeaderVisible = False
        End With

        ' Handle stays hidden but remains in the row, because every Select filter and parent
        ' lookup uses it.
        GridBand.Columns("Handle").Hidden = True

        With GridBand.Columns("ObjectType")
            .Header.Caption = "Type SELREVEL"
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            ' RowSelect on the informational columns makes a click select the whole row; only
            ' Désignation enters edit mode.
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Width = 100
        End With

        With GridBand.Columns("EntityName")
            .Header.Caption = "Entité"
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Width = 100
        End With

        With GridBand.Columns("BlockName")
            .Header.Caption = "Bloc"
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Width = 100
        End With

        With GridBand.Columns("LayerName")
            .Header.Caption = "Calque"
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Width = 150
        End With

        With GridBand.Columns("NbReference")
            .Header.Caption = "Réferences"
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Width = 50
        End With

        With GridBand.Columns("Désignation")
            .Header.Caption = "Désignation"
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .Width = 150
        End With

        ' Hidden flag column that the highlight logic reads to recolour modified entities.
        With GridBand.Columns("DataChanged")
            .Header.Caption = "DataChanged"
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Width = 30
        End With

        With GridBand.Override
            .HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
            .AllowDelete = Infragistics.Win.DefaultableBoolean.False
            ' Entities cannot be deleted from the grid; AllowDelete is False here, while the
            ' reference band allows it.
            .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes

            ' AutoSizing
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            ' Rows grow with their content up to five lines.
            .RowSizingAutoMaxLines = 5

            ' Relative à la Selection
            .RowSelectors = Infragistics.Win.DefaultableBoolean.True
            .RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        End With
    End Sub
    ''' <summary>
    ''' Lays out band 3, the reference rows shown under each entity when OptListe is 1.
    ''' </summary>
    Private Sub InitBand_Reference(ByVal GridBand As Infragistics.Win.UltraWinGrid.UltraGridBand)
        With GridBand
            .HeaderVisible = True
            .Header.Caption = "Liste des Références d'articles"
            ' Two-colour header background for the reference band.
            .Header.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
            .Header.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        End With

        GridBand.Columns("Handle").Hidden = True
        ' Index identifies a reference within its entity; SetNoPrincipal uses it to decide which
        ' flag survives.
        GridBand.Columns("Index").Hidden = True

        With GridBand.Columns("NoArticle")
            .Hidden = False
            .Header.Caption = "No Article"
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            ' The edit button raises ClickCellButton, which opens the article catalogue dialog.
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 100
        End With

        With GridBand.Columns("Tarif")
            ' Tarif is not editable by typing; it changes only through its cell button or the
            ' article dialog.
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 100
            ' New references start with the default tariff read from the registry. CtxDefTarif can
            ' replace it while the form is open.
            .DefaultCellValue = m_DefTarif
        End With

        With GridBand.Columns("Désignation")
            .Hidden = False
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 200
        End With
        With GridBand.Columns("Qte")
            .Hidden = False
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 75
            ' Shows three decimals, so the default of 1 displays as 1 followed by three zero
            ' decimals, with the culture's separator.
            .Format = "0.000"
            .DefaultCellValue = 1
        End With

        With GridBand.Columns("NoPrincipal")
            .Hidden = False
            .Header.Caption = "No Principal"
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 30
            ' New references are not principal. CtrlNoPrincipal promotes the first reference of an
            ' entity that has none.
            .DefaultCellValue = False
        End With

        With GridBand.Override
            .AllowDelete = Infragistics.Win.DefaultableBoolean.True
            ' An empty add row sits at the top of each entity's reference list.
            .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnTop

            ' AutoSizing
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5

            ' Relative à la Selection
            .RowSelectors = Infragistics.Win.DefaultableBoolean.True
            .RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand

            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            'ADD ROW

            ' Template add row appearance.
            .TemplateAddRowPromptAppearance.ForeColor = System.Drawing.Color.Maroon
            .TemplateAddRowPromptAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

            .TemplateAddRowAppearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(255, Byte), Integer))
            .TemplateAddRowAppearance.ForeColor = System.Drawing.SystemColors.GrayText
            .AddRowAppearance.BackColor = System.Drawing.Color.LightYellow
            .AddRowAppearance.ForeColor = System.Drawing.Color.Blue
            .TemplateAddRowSpacingAfter = -1
            .TemplateAddRowSpacingBefore = -1
            .SpecialRowSeparator = Infragistics.Win.UltraWinGrid.SpecialRowSeparator.TemplateAddRow
            .SpecialRowSeparatorAppearance.BackColor = System.Drawing.Color.Maroon
        End With
    End Sub

#End Region

    ''' <summary>
    ''' Band indices follow the dataset's relation order. Only bands 0 and 3 are used, and this
    ''' visibility matches OptListe choice 1.
    ''' </summary>
    Private Sub GridReference_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridReference.InitializeLayout
        Console.WriteLine("GridReference_InitializeLayout")
        Try
            ' Rend visible les champs du Grid
            e.Layout.Bands(0).Hidden = False
            e.Layout.Bands(1).Hidden = True
            e.Layout.Bands(2).Hidden = True
            ' Band 3 starts visible; OptSelect_ValueChanged hides or shows it when the OptListe
            ' choice changes.
            e.Layout.Bands(3).Hidden = False

            ' Initialise les Bands
            InitBand_Entity(e.Layout.Bands(0))
            InitBand_Reference(e.Layout.Bands(3))

            ' Scrolling and Sizing
            e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            ' Scrolling stops at the last row instead of leaving empty space below it.
            e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill

            Dim SelectorHeaderStyle As Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.SeparateElement
            ' Gives band 0 a separate grey row-selector header. GridReference_Click hit-tests this
            ' header to select every row.
            e.Layout.Bands(0).Override.RowSelectorHeaderStyle = SelectorHeaderStyle
            e.Layout.Bands(0).Override.RowSelectorHeaderAppearance.BackColor = System.Drawing.Color.Gray
            e.Layout.Bands(0).Override.RowSelectorHeaderAppearance.BackColor2 = System.Drawing.Color.Gray
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Converts the mouse position to grid coordinates and looks for a RowSelectorHeaderUIElement
    ''' among the hit element's ancestors. Only a click on that header adds every row of
    ''' GridReference.Rows to the selection.
    ''' </summary>
    Private Sub GridReference_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridReference.Click
        Dim RowSelectorVisibleUIElement As Infragistics.Win.UIElement = GridReference.DisplayLayout.UIElement.ElementFromPoint(GridReference.PointToClient(Control.MousePosition))
        If (Not RowSelectorVisibleUIElement Is Nothing) Then RowSelectorVisibleUIElement = RowSelectorVisibleUIElement.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowSelectorHeaderUIElement))
        If Not RowSelectorVisibleUIElement Is Nothing Then GridReference.Selected.Rows.AddRange(GridReference.Rows.All)
    End Sub
    ''' <summary>
    ''' For an entity row, the flag and colour go on the row itself; for a reference row, they go on
    ''' its parent entity. The derived values are then recomputed.
    ''' </summary>
    Private Sub GridReference_AfterRowUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles GridReference.AfterRowUpdate
        Console.WriteLine("AfterRowUpdate")
        ' Marque la rangée modifiée
        Dim R As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Row
        If Not R Is Nothing Then
            If R.Band.Index = 0 Then
                R.Cells("DataChanged").Value = True
                R.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
            End If
            If R.Band.Index = 3 Then
                R.ParentRow.Cells("DataChanged").Value = True
                R.ParentRow.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
            End If
            ' Commits pending grid edits to the dataset so that the Select queries in the helpers
            ' below see the new values.
            GridReference.UpdateData()
        End If
        BtnAnnuler.Enabled = True
        ' Set even when e.Row is Nothing.
        m_DataChanged = True
        ' Order: principal flags first, then reference counts, then the designation text built
        ' from the principal ordering.
        CtrlNoPrincipal()
        CtrlNbReference()
        SetSymInfos()
    End Sub

    ''' <summary>
    ''' Replaces the grid's own prompt with one defaulting to No. On Yes, each reference row's
    ''' parent is flagged before the delete goes through.
    ''' </summary>
    Private Sub GridReference_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridReference.BeforeRowsDeleted
        e.DisplayPromptMsg = False
        Dim dResult As DialogResult
        ' The count is the number of rows being deleted, e.g. "Voulez-vous vraiment supprimer 2
        ' Article(s) ?.".
        dResult = MessageBox.Show("Voulez-vous vraiment supprimer " & e.Rows.Length.ToString & " Article(s) ?.", "Supprimer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If dResult = Windows.Forms.DialogResult.Yes Then
            For Each R As Infragistics.Win.UltraWinGrid.UltraGridRow In e.Rows
                If R.Band.Index = 3 Then
                    R.ParentRow.Cells("DataChanged").Value = True
                    R.ParentRow.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                    m_DataChanged = True
                    GridReference.UpdateData()
                End If
            Next
        End If
        ' Only an explicit No cancels; Yes lets the grid delete the rows.
        If dResult = Windows.Forms.DialogResult.No Then e.Cancel = True
    End Sub
    ''' <summary>
    ''' After deletion the counts and principal flags are stale. If the deleted reference was
    ''' principal, CtrlNoPrincipal promotes the first remaining one.
    ''' </summary>
    Private Sub GridReference_AfterRowsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridReference.AfterRowsDeleted
        BtnAnnuler.Enabled = True
        CtrlNoPrincipal()
        CtrlNbReference()
        GridReference.UpdateData()
    End Sub

    ''' <summary>
    ''' Runs before a cell value is accepted. Only NoArticle has a rule.
    ''' </summary>
    Private Sub GridReference_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles GridReference.BeforeCellUpdate
        Select Case e.Cell.Column.Key
            Case "NoPrincipal"

            Case "NoArticle"
                ' An empty article number is rejected, and the cell keeps its previous article.
                If e.NewValue.ToString = "" Then
                    e.Cancel = True
                End If
            Case Else

        End Select
    End Sub
    Private Sub GridReference_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridReference.AfterCellUpdate
        Dim iRow As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row
        Select Case e.Cell.Column.Key
            Case "NoPrincipal"
                ' SetNoPrincipal clears the flag on every other reference with the same Handle and
                ' returns False when none is left set. Example: for Handle 42 with Index 0
                ' principal, ticking Index 1 clears Index 0 and returns True. Unticking Index 1
                ' afterwards leaves nothing set, returns False, and the cell is forced back to
                ' True.
                If SetNoPrincipal(iRow.Cells("Handle").Value, iRow.Cells("Index").Value) = False Then
                    MessageBox.Show("Il doit y avoir au moins un Numéro Principale pour cette Object", "Erreur de No Principal", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cell.Value = True
                End If
            Case "NoArticle"
                ' An empty article clears the designation. Otherwise the catalogue is queried with
                ' the row's Tarif and NoArticle texts, and the designation is overwritten only
                ' when a match is found.
                If e.Cell.Value.ToString = "" Then
                    iRow.Cells("Désignation").Value = ""
                Else
                    ' Changement d'Article Dans la Référence
                    Dim NoArticle As DsCatalogue.Article_TexteRow = GetNoArticle("", iRow)
                    If Not NoArticle Is Nothing Then iRow.Cells("Désignation").Value = NoArticle.Désignation
                End If
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' Dispatches on the column whose edit button was clicked; Tarif and NoArticle open different
    ''' catalogue dialogs.
    ''' </summary>
    Private Sub GridReference_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridReference.ClickCellButton
        Select Case e.Cell.Column.Key
            Case "Tarif"
                Dim iRow As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row

                ' Création de la Form
                If ObjCatalogueList Is Nothing Then ObjCatalogueList = New ObnoTia.CFCatalogueList
                With ObjCatalogueList
                    ' Appel de la Form
                    .ShowDialog()

                    ' Traitement des Actions par défault
                    Select Case .DialogResult
                        Case Windows.Forms.DialogResult.OK

                            ' Only OK changes the row: the chosen tariff is written, then the
                            ' designation is refreshed from the catalogue for the new tariff and
                            ' the existing article number.
                            e.Cell.Value = .Tarif ' Mise a jour du Tarif

                            Dim NoArticle As DsCatalogue.Article_TexteRow = GetNoArticle(.DataBasePath, iRow) ' Test de la Cohérence
                            If Not NoArticle Is Nothing Then iRow.Cells("Désignation").Value = NoArticle.Désignation

                        Case Windows.Forms.DialogResult.Cancel

                    End Select
                End With
            ' Opens the article dialog pre-set to the row's current tariff; on OK both Tarif and
            ' NoArticle come back from the dialog.
            Case "NoArticle"
                Dim iRow As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row

                ' Création de la Form
                If ObjCatalogue Is Nothing Then ObjCatalogue = New ObnoTia.CFCatalogue
                With ObjCatalogue
                    ' Dialog mode tells CFCatalogue it is being used for picking rather than
                    ' standalone.
                    .ModeDialogue = True
                    .Tarif = iRow.Cells("Tarif").Text
                    ' Appel de la Form
                    .ShowDialog()

                    ' Traitement des Actions par défault
                    Select Case .DialogResult
                        Case Windows.Forms.DialogResult.OK

                            iRow.Cells("Tarif").Value = .Tarif ' Mise a jour du tarif
                            iRow.Cells("NoArticle").Value = .NoArticle ' Mise a jour du No Article

                        Case Windows.Forms.DialogResult.Cancel

                    End Select
                End With
        End Select
    End Sub
    ''' <summary>
    ''' BtnSelectionner is enabled only while rows are selected. AcSelection is raised on every
    ''' change, even when the selection becomes empty.
    ''' </summary>
    Private Sub GridReference_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles GridReference.AfterSelectChange
        BtnSelectionner.Enabled = False
        If GridReference.Selected.Rows.Count > 0 Then BtnSelectionner.Enabled = True

        ' Envoi un évènement pour selectionner les objets en fonctions des options
        Dim e1 As New AcReferenceEventArgs(GridReference.Selected.Rows, OptSelect, m_DataChanged)
        RaiseEvent AcSelection(Me, e1)
    End Sub

#End Region

#Region " Contrôles "

    ''' <summary>
    ''' Only OptListe index 2 resizes a column: Désignation takes the grid width minus four columns
    ''' and a 30 px margin. Example: 900 - (100 + 100 + 80 + 75) - 30 = 515.
    ''' </summary>
    Private Sub GridReference_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridReference.SizeChanged
        Select Case OptListe.CheckedIndex
            Case 0

            Case 1

            Case 2
                With GridReference.DisplayLayout.Bands(0)
                    .Columns("Désignation").Width = GridReference.Width - (.Columns("NoArticle").Width + .Columns("Tarif").Width + .Columns("Matériel").Width + .Columns("Qte").Width) - 30
                End With
        End Select
    End Sub

#End Region

#Region " Méthodes "

    ''' <summary>
    ''' Keeps the reference identified by Index as the only principal candidate for Handle, then
    ''' reports whether any reference for that Handle is still principal.
    ''' </summary>
    Private Function SetNoPrincipal(ByVal Handle As Int64, ByVal Index As Int32) As Boolean
        Console.WriteLine("SetNoPrincipal")
        Try
            Dim TblReference As DsReference.TblReferenceDataTable = Ds_Reference.Tables("TblReference")

            Dim Selecteur As String
            ' Handle is numeric, so the filter needs no quoting, e.g. "Handle=42".
            Selecteur = "Handle=" & Handle.ToString
            Dim Rows() As DataRow = TblReference.Select(Selecteur)

            If Rows.Length > 0 Then
                Dim i, j As Int32
                ' First pass: clear every other reference's flag. Second pass: only the chosen one
                ' can still be True, so any True found means it stayed principal.
                For i = 0 To Rows.Length - 1
                    j = CInt(Rows(i)("Index"))
                    If j <> Index Then
                        Rows(i)("NoPrincipal") = False
                    End If
                Next

                For i = 0 To Rows.Length - 1
                    If CBool(Rows(i)("NoPrincipal")) Then
                        Return True
                    End If
                Next
            End If

            Return False

        Catch ex As Exception
            ' Any exception returns False, so the caller shows its message and resets the cell to
            ' True.
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Only in objects-only mode (OptListe 0), re-colours top-level rows whose DataChanged flag is
    ''' True. Rows without the flag keep their current colour.
    ''' </summary>
    Private Sub SetGridDataChanged()
        Try
            If OptListe.CheckedIndex = 0 Then
                ' Met en Surbrillence les rangées du Grid DataChanged
                If GridReference.Rows.Count > 0 Then
                    Dim R As Infragistics.Win.UltraWinGrid.UltraGridRow
                    For Each R In GridReference.Rows
                        If CBool(R.Cells("DataChanged").Value) Then
                            R.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors du contrôle des References", "CtrlNbReference" & vbCrLf & vbCrLf & ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Flags the first TblEntity row matching Handle as changed. An empty table, no match or any
    ''' exception leaves everything unchanged without a message.
    ''' </summary>
    Private Sub SetTblDataChanged(ByVal Handle As Int64)
        Try
            Dim TblEntity As DsReference.TblEntityDataTable = Ds_Reference.Tables("TblEntity")

            If TblEntity.Rows.Count > 0 Then

                Dim Selecteur As String
                Selecteur = "Handle=" & Handle.ToString
                Dim Rows() As DataRow = TblEntity.Select(Selecteur)

                If Rows.Length > 0 Then
                    Dim R As DsReference.TblEntityRow = Rows(0)
                    R.DataChanged = True
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' For each entity that has references but no principal, marks the first reference returned by
    ''' Select as principal. Entities with no references are left alone. Example: Handle 7 with two
    ''' unflagged references gets the first one set to True.
    ''' </summary>
    Private Sub CtrlNoPrincipal()
        Console.WriteLine("CtrlNoPrincipal")
        Try
            Dim TblEntity As DsReference.TblEntityDataTable = Ds_Reference.Tables("TblEntity")
            Dim TblReference As DsReference.TblReferenceDataTable = Ds_Reference.Tables("TblReference")

            If TblEntity.Rows.Count > 0 Then
                Dim i As Int32
                For i = 0 To TblEntity.Rows.Count - 1
                    ' Cherche si il existe une référence principale
                    Dim Selecteur As String
                    ' Finds references already flagged principal for this entity; a non-empty
                    ' result means nothing needs changing.
                    Selecteur = "Handle=" & TblEntity.Rows(i)("Handle").ToString & " And NoPrincipal = True"
                    Dim Rows() As DataRow = TblReference.Select(Selecteur)

                    If Rows.Length = 0 Then
                        ' Met à true la première rangée correspondante
                        Selecteur = "Handle=" & TblEntity.Rows(i)("Handle").ToString
                        Rows = TblReference.Select(Selecteur)
                        If Rows.Length > 0 Then
                            Rows(0)("NoPrincipal") = True
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors du contrôle des NoPrincipal", "CtrlNoPrincipal" & vbCrLf & vbCrLf & ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Sets each entity's NbReference to the number of TblReference rows sharing its Handle, e.g.
    ''' three references give 3 and none give 0.
    ''' </summary>
    Private Sub CtrlNbReference()
        Console.WriteLine("CtrlNbReference")
        Try
            Dim TblEntity As DsReference.TblEntityDataTable = Ds_Reference.Tables("TblEntity")
            Dim TblReference As DsReference.TblReferenceDataTable = Ds_Reference.Tables("TblReference")
            Dim R As DsReference.TblEntityRow

            If TblEntity.Rows.Count > 0 Then
                For Each R In TblEntity
                    Dim Selecteur As String
                    Selecteur = "Handle=" & R.Handle.ToString
                    Dim Rows() As DataRow = TblReference.Select(Selecteur)
                    R.NbReference = Rows.Length
                Next
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors du contrôle des References", "CtrlNbReference" & vbCrLf & vbCrLf & ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds designation text for the entity shown in ChpHandle. Sorting by NoPrincipal DESC puts
    ''' principal references first. Mode 1 keeps the designation of the last principal found. Mode 2
    ''' joins all designations with line breaks, principal first, e.g. A (principal) and B give "A",
    ''' then a line break, then "B". Mode 0, no references or an empty handle leave ChpDésignation
    ''' unchanged.
    ''' </summary>
    Private Sub SetSymInfos()
        If Not ChpHandle.Text = "" Then
            Dim Selecteur As String = "Handle=" & ChpHandle.Text
            Dim TblReference As DsReference.TblReferenceDataTable = Ds_Reference.Tables("TblReference")
            Dim Rows() As DataRow = TblReference.Select(Selecteur, "NoPrincipal DESC")
            Dim i As Integer
            Dim s As String = ""

            If Rows.Length > 0 Then
                For i = 0 To Rows.Length - 1
                    Select Case OptInformations.CheckedIndex
                        Case 0
                            ' Rien
                        Case 1
                            If CBool(Rows(i)("NoPrincipal")) Then
                                s = Rows(i)("Désignation").ToString
                            End If
                        Case 2
                            If s = "" Then
                                s = s & Rows(i)("Désignation").ToString
                            Else
                                s = s & vbCrLf & Rows(i)("Désignation").ToString
                            End If

                    End Select
                Next
                If Not OptInformations.CheckedIndex = 0 Then
                    ChpDésignation.Text = s
                End If
            End If

        End If
    End Sub

#Region " OptionSet "
    ''' <summary>
    ''' One handler for the three option sets, dispatched on control name. Every change ends by
    ''' reapplying the modified-row highlight.
    ''' </summary>
    Private Sub OptSelect_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptInformations.ValueChanged, OptListe.ValueChanged, OptSelect.ValueChanged
        Dim oOptionSet As Infragistics.Win.UltraWinEditors.UltraOptionSet = CType(sender, Infragistics.Win.UltraWinEditors.UltraOptionSet)
        Select Case oOptionSet.Name
            Case "OptSelect"
                ' Envoi un évènement pour le Renvoie des données
                Dim e1 As New AcReferenceEventArgs(GridReference.Selected.Rows, OptSelect, m_DataChanged)
                RaiseEvent AcSelection(Me, e1)

            Case "OptListe"
                ' 0 hides the reference band and 1 shows it under each entity. Bands 1 and 2 are
                ' always hidden.
                Select Case oOptionSet.CheckedIndex
                    Case 0
                        ' Objet
                        GridReference.DisplayLayout.Bands(0).Hidden = False
                        GridReference.DisplayLayout.Bands(1).Hidden = True
                        GridReference.DisplayLayout.Bands(2).Hidden = True
                        GridReference.DisplayLayout.Bands(3).Hidden = True
                    Case 1
                        ' Objet + Références
                        GridReference.DisplayLayout.Bands(0).Hidden = False
                        GridReference.DisplayLayout.Bands(1).Hidden = True
                        GridReference.DisplayLayout.Bands(2).Hidden = True
                        GridReference.DisplayLayout.Bands(3).Hidden = False
                    Case 2
                    Case 3
                End Select
            Case "OptInformations"
                ' The information button is useful only when a mode produces text, i.e. index 1 or
                ' 2.
                If OptInformations.CheckedIndex = 0 Then
                    BtnSetInformation.Enabled = False
                Else
                    BtnSetInformation.Enabled = True
                End If
        End Select
        Me.SetGridDataChanged()
    End Sub

#End Region

    ''' <summary>
    ''' Right-click only: records the grid row under the pointer for the context menu. The context
    ''' is cleared first, so a click on empty space leaves m_RowContext as Nothing, and Opening then
    ''' cancels the menu.
    ''' </summary>
    Private Sub GridReference_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridReference.MouseDown
        Dim oUIElement As Infragistics.Win.UIElement
        Dim iRow As Infragistics.Win.UltraWinGrid.UltraGridRow

        If e.Button <> System.Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If

        ' Initialise les variables du menu contextuel
        Call NullifyAllContextObjects()

        Dim oPoint As New System.Drawing.Point(e.X, e.Y)
        oUIElement = GridReference.DisplayLayout.UIElement.ElementFromPoint(oPoint)

        If oUIElement Is Nothing Then Exit Sub

        ' GetContext walks from the hit element to the row it belongs to, so clicks on any cell or
        ' selector of a row resolve to that row.
        iRow = CType(oUIElement.GetContext(GetType(Infragistics.Win.UltraWinGrid.UltraGridRow)), Infragistics.Win.UltraWinGrid.UltraGridRow)
        If Not iRow Is Nothing Then
            m_RowContext = iRow
        End If
    End Sub
    Private Sub NullifyAllContextObjects()
        m_BandContext = Nothing
        m_CellContext = Nothing
        m_ColumnContext = Nothing
        m_ColumnHeaderContext = Nothing
        m_RowContext = Nothing
    End Sub
    ''' <summary>
    ''' Cancels the menu without a right-clicked row, with no rows or no selection, on add or
    ''' template rows, in objects-only mode, or when the first selected row is not a reference (band
    ''' 3).
    ''' </summary>
    Private Sub ContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MnuStripCommun.Opening
        If m_RowContext Is Nothing Or GridReference.Rows.Count = 0 Or GridReference.Selected.Rows.Count = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        If m_RowContext.IsTemplateAddRow Or m_RowContext.IsAddRow Then
            e.Cancel = True
            Exit Sub
        End If

        Dim ObjMenu As System.Windows.Forms.ContextMenuStrip = sender
        Dim R As Infragistics.Win.UltraWinGrid.SelectedRowsCollection
        R = GridReference.Selected.Rows

        Select Case OptListe.CheckedIndex
            Case 0
                e.Cancel = True
            Case 1
                ' Traitement des différents Contextes
                If R(0).Band.Index = 3 Then
                    Select Case ObjMenu.Name
                        Case "MnuStripCommun"
                            With ObjMenu.Items.Item("CtxNewRef")
                                .Text = "Nouveau"
                                .Visible = False
                                .Enabled = True
                            End With
                            With ObjMenu.Items.Item("CtxDelRef")
                                .Text = "Supprimer"
                                .Visible = True
                                .Enabled = True
                            End With
                            With ObjMenu.Items.Item("CtxDefTarif")
                                .Text = "Définir ce Tarif par défault"
                                .Visible = True
                                ' Setting a default tariff needs exactly one selected reference;
                                ' with several selected, the entry stays visible but disabled.
                                If R.Count = 1 Then .Enabled = True Else .Enabled = False
                            End With

                    End Select
                Else
                    e.Cancel = True
                End If

            Case 2
            Case 3
        End Select
    End Sub
    ''' <summary>
    ''' Supprimer deletes the selected rows through the grid, which runs the confirmation in
    ''' BeforeRowsDeleted. The default-tariff entry copies the single selected reference's Tarif.
    ''' </summary>
    Private Sub ContextMenuStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtxDelRef.Click, CtxDefTarif.Click
        Dim d As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Select Case d.Name
            Case "CtxNewRef"
                GridReference.DisplayLayout.Bands(0).AddNew()

            Case "CtxDelRef"
                ' Suppression de la Références
                If GridReference.Rows.Count > 0 Then
                    CollRowSel = GridReference.Selected.Rows
                    If CollRowSel.Count > 0 Then GridReference.DeleteSelectedRows()
                End If

            Case "CtxDefTarif"
                ' Set de la Définition du Tarif par défault
                If GridReference.Rows.Count > 0 Then
                    CollRowSel = GridReference.Selected.Rows
                    If CollRowSel.Count = 1 Then
                        Select Case OptListe.CheckedIndex
                            Case 0
                                ' Objet
                            Case 1
                                ' Objet + Références
                                m_DefTarif = CollRowSel(0).Cells("Tarif").Value.ToString
                                With GridReference.DisplayLayout.Bands(3)
                                    .Columns("Tarif").DefaultCellValue = m_DefTarif
                                End With

                            Case 2
                        End Select
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Looks up the article using the texts of the row's Tarif and NoArticle cells and returns the
    ''' catalogue row, or whatever ObjCsArticle returns when there is no match.
    ''' </summary>
    Private Function GetNoArticle(ByVal DataBasePath As String, ByVal iRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As DsCatalogue.Article_TexteRow
        Return ObjCsArticle.GetNoArticle(iRow.Cells("Tarif").Text, iRow.Cells("NoArticle").Text)
    End Function

#End Region

    ''' <summary>
    ''' Each move in TblEntity moves TblSymbole to the same index, so the bound detail fields show
    ''' the matching symbol.
    ''' </summary>
    Private Sub MyBindingManagerBase_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBindingManagerBase.PositionChanged
        Me.BindingContext.Item(Ds_Reference, "TblSymbole").Position = Me.BindingContext.Item(Ds_Reference, "TblEntity").Position
    End Sub

    ''' <summary>
    ''' Re-runs SetSymInfos on demand with the current OptInformations mode.
    ''' </summary>
    Private Sub BtnSetInformation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSetInformation.Click
        Me.SetSymInfos()
    End Sub
    ''' <summary>
    ''' After the designation field is edited, the selected row's entity is flagged as changed. The
    ''' symbol's designation is then copied into the entity at the same index. Any exception is
    ''' ignored, such as when no row is current.
    ''' </summary>
    Private Sub ChpDésignation_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpDésignation.Validated
        Try
            If GridReference.Selected.Rows.Count > 0 Then
                ' Grid events are off so that writing DataChanged does not trigger AfterRowUpdate
                ' and its recalculations.
                GridReference.EventManager.AllEventsEnabled = False
                Dim i As Infragistics.Win.UltraWinGrid.UltraGridRow = GridReference.Selected.Rows(0)
                If i.Band.Index = 0 Then
                    i.Cells("DataChanged").Value = True
                    i.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                End If
                If i.Band.Index = 3 Then
                    i.ParentRow.Cells("DataChanged").Value = True
                    i.ParentRow.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                End If
                GridReference.UpdateData()
                GridReference.EventManager.AllEventsEnabled = True
            End If

            Dim iPosition As Int32
            iPosition = Me.BindingContext.Item(Ds_Reference, "TblSymbole").Position
            Dim cSymbole As DsReference.TblSymboleRow = Ds_Reference.TblSymbole.Rows.Item(iPosition)
            Dim cEntity As DsReference.TblEntityRow = Ds_Reference.TblEntity.Rows.Item(iPosition)

            ' Relies on TblSymbole and TblEntity rows sharing indices.
            cEntity.Désignation = cSymbole.Désignation
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Event data for AcSelection. It holds the grid's selected-rows collection and the OptSelect
    ''' control themselves, so the host reads their state at handling time, plus a snapshot of the
    ''' data-changed flag.
    ''' </summary>
    Public Class AcReferenceEventArgs
        Inherits System.EventArgs

        ' Propriété d'evènement retournées pour l'application
        Public SelectedRows As Infragistics.Win.UltraWinGrid.SelectedRowsCollection
        Public SelectOption As Infragistics.Win.UltraWinEditors.UltraOptionSet
        Public DataChanged As Boolean

        Public Sub New(ByVal SelectedRows As Infragistics.Win.UltraWinGrid.SelectedRowsCollection, ByVal SelectOption As Infragistics.Win.UltraWinEditors.UltraOptionSet, ByVal DataChanged As Boolean)
            Me.SelectedRows = SelectedRows
            Me.SelectOption = SelectOption
            Me.DataChanged = DataChanged

        End Sub
    End Class

End Class
End Namespace
