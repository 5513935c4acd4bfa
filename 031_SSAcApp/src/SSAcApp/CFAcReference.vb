' A Windows Forms dialog that lists drawing objects from a DsReference dataset in an Infragistics
' grid and lets the user edit the article references attached to each one. TblEntity rows form
' grid band 0 and TblReference rows form band 3, with text boxes bound to the current TblEntity
' and TblSymbole rows. Several handlers keep the TblSymbole position equal to the TblEntity
' position, so the two tables are expected to hold matching rows in the same order. Each row or
' cell edit marks the owning entity dirty, recounts its references, keeps one principal reference
' per entity and rebuilds the symbol designation text. Selection changes are reported through the
' AcSelection event, and window size, option choices and the default Tarif are stored under one
' HKEY_CURRENT_USER registry section. Option Compare Text makes every string Select Case here
' ignore case, including the button, column and menu names.
Option Compare Text
Option Explicit On

Imports Infragistics.Win.UltraWinGrid.UltraGridBase
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices.Marshal
Imports System.ComponentModel
Imports Infragistics.Shared
Imports MelviBex
Imports MelviBex.CsRegistre
Imports SSAwInfragisticsShared
Imports SSAwInfragisticsShared.CsGridRessources
Imports Infragistics
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports ObnoTia
Imports ObnoTia.CFCatalogueList
Imports ObnoTia.CFCatalogue
Imports TelreNex
Imports TelreNex.DsReference.TblEntityDataTable
Imports TelreNex.DsReference
Imports TelreNex.DsCatalogue
Imports TelreNex.DsCatalogueTableAdapters
Imports TelreNex.CsCatalogueOleDbServer


Namespace SSAcApp
Partial Public Class CFAcReference
    Inherits System.Windows.Forms.Form

#Region " Class AcReferenceEventArgs "

    ''' <summary>
    ''' Payload of AcSelection: the grid's selected-rows collection, the OptSelect option set itself
    ''' (subscribers read its CheckedIndex: 0 is selection, 1 is highlighting, from the items added
    ''' in Load), and the form's dirty flag at the moment of raising.
    ''' </summary>
    Public Class AcReferenceEventArgs
        Inherits EventArgs
        Public SelectedRows As SelectedRowsCollection
        Public SelectOption As UltraOptionSet
        Public DataChanged As Boolean

        Public Sub New(ByVal SelectedRows As Infragistics.Win.UltraWinGrid.SelectedRowsCollection, ByVal SelectOption As UltraOptionSet, ByVal DataChanged As Boolean)
            Me.SelectedRows = SelectedRows   ' objet Static Create New qui est utilisé pour retourner les élements de la collection par rapport à l'index
            Me.SelectOption = SelectOption
            Me.DataChanged = DataChanged
        End Sub

    End Class

#End Region

#Region " Events Declaration "

    ''' <summary>
    ''' Raised from three places: every grid selection change, the Sélectionner button, and a change
    ''' of OptSelect.
    ''' </summary>
    Public Event AcSelection(ByVal sender As Object, ByVal e As AcReferenceEventArgs)

#End Region

#Region " Windows Constante "

    ''' <summary>
    ''' Registry section under HKEY_CURRENT_USER that holds Height, Width, OptSelect, OptListe,
    ''' OptInformations and DefTarif for this dialog.
    ''' </summary>
    Private Const REG_SECTION_REFERENCE As String = "SSREFERENCE"

#End Region

#Region " Windows Variables "

    Private FormLoaded As Boolean          ' flag  indiquant si le chagement du formulaire est OK
    ''' <summary>
    ''' Set True by the Load handler when binding or option setup throws.
    ''' </summary>
    Private FormLoadError As Boolean       ' Flag Erreur lors du chargement du Formulaire

    ''' <summary>
    ''' Currency manager of TblEntity, assigned in Load; its PositionChanged event moves TblSymbole
    ''' to the same position. It is Nothing until Load has run that far, and BtnOK calls
    ''' EndCurrentEdit on it.
    ''' </summary>
    Private WithEvents MyBindingManagerBase As System.Windows.Forms.BindingManagerBase   ' gestion dynamique des Données dans le cas d'un fichier de base de données

    ' informations Contextuelles de la cellule cliquée par souris
    Private m_CellContext As UltraGridCell
    ''' <summary>
    ''' Row under the last right-click, set in MouseDown and tested by the context menu's Opening
    ''' handler to decide whether the menu may appear.
    ''' </summary>
    Private m_RowContext As UltraGridRow
    Private m_ColumnContext As UltraGridColumn
    Private m_BandContext As UltraGridBand
    Private m_ColumnHeaderContext As Infragistics.Win.UltraWinGrid.ColumnHeader


    ''' <summary>
    ''' Selected rows taken by the context menu Click handler just before it deletes rows or reads a
    ''' Tarif; the Opening handler declares a local with the same name that hides this field.
    ''' </summary>
    Private CollRowSel As SelectedRowsCollection
    Private CurHandle As Long

    ''' <summary>
    ''' Catalogue dialogs are created on the first cell-button click and then reused, so each keeps
    ''' its state between openings.
    ''' </summary>
    Private ObjCatalogueList As CFCatalogueList
    Private ObjCatalogue As CFCatalogue

    ''' <summary>
    ''' Becomes True after any row update or confirmed reference deletion and is never set back to
    ''' False here; it is exposed through DataChanged and copied into each AcSelection payload.
    ''' </summary>
    Private m_DataChanged As Boolean
    ''' <summary>
    ''' Default Tarif for new reference rows: read from the registry in the constructor, replaced by
    ''' the CtxDefTarif menu command, written back by SetRegValues on OK.
    ''' </summary>
    Private m_DefTarif As String

    ''' <summary>
    ''' Article lookup service used by GetNoArticle to find an article by Tarif and NoArticle.
    ''' </summary>
    Private ObjCsArticle As CsCatalogueOleDbServer
    Private DaArticleTexte As Article_TexteTableAdapter
    Private TblArticleTexte As Article_TexteDataTable

#End Region

#Region " Constructors " 'New

    ''' <summary>
    ''' The order matters: DefTarif must be known before InitializeComponent, and the saved size
    ''' must be applied after it.
    ''' </summary>
    Public Sub New()

        MyBase.New()

        Me.MyBindingManagerBase = Nothing   ' Ds Gestion d'un dataSet
        ' Read before InitializeComponent because InitBand_Reference uses it as the Tarif default
        ' during grid layout. "SELREVEL" is used when the registry value is missing.
        Me.m_DefTarif = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REFERENCE, "DefTarif", "SELREVEL", False)

        ' Nécessaires avec l'accès OleDB
        Me.ObjCsArticle = New CsCatalogueOleDbServer(False, True)
        Me.DaArticleTexte = New Article_TexteTableAdapter()
        Me.TblArticleTexte = New Article_TexteDataTable

        'Cet appel est requis par le concepteur Windows Form.
        InitializeComponent()
        ' Runs after InitializeComponent so the stored size replaces the designer size instead of
        ' being overwritten by it.
        GetRegValues()

    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' The dataset the whole dialog works on; it must be assigned before the form loads, because
    ''' Load binds the text boxes and the grid to Ds_Reference. Hidden from designer serialization
    ''' so the designer never writes it to code.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Property DataSource() As DsReference

        Get
            Return Me.Ds_Reference
        End Get
        Set(ByVal Value As DsReference)
            Me.Ds_Reference = Value
        End Set

    End Property

    ''' <summary>
    ''' True once the user has changed or deleted something in this dialog session.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    ReadOnly Property DataChanged() As Boolean

        Get
            Return Me.m_DataChanged
        End Get

    End Property

#End Region

#Region " Methods "

    ' Gestion des paramètres du Dialogue dans la base de registre
    Private Sub SetRegValues()

        ' Called only from the OK branch of the button handler, so closing with Annuler keeps the
        ' previous registry values.
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REFERENCE, "Height", Me.Height, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REFERENCE, "Width", Me.Width, False)

        ' The three option indexes are restored in Load, after each option set has been given its
        ' items.
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REFERENCE, "OptSelect", Me.OptSelect.CheckedIndex, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REFERENCE, "OptListe", Me.OptListe.CheckedIndex, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REFERENCE, "OptInformations", Me.OptInformations.CheckedIndex, False)
        ' Stored as a string so the next constructor starts new reference rows with the last Tarif
        ' chosen through the context menu.
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REFERENCE, "DefTarif", m_DefTarif, False)

    End Sub

    ''' <summary>
    ''' Restores only the window size, with 290 by 900 when nothing is stored; the option indexes
    ''' need their items first and are restored in Load.
    ''' </summary>
    Private Sub GetRegValues()

        ' Positionement des paramètres par defaut de cette applic
        Me.Height = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REFERENCE, "Height", 290, False)
        Me.Width = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REFERENCE, "Width", 900, False)

    End Sub

#End Region

#Region " Windows Control Events "

    ''' <summary>
    ''' Re-aligns TblSymbole on TblEntity whenever the binding context is replaced, relying on row i
    ''' of one table matching row i of the other.
    ''' </summary>
    Private Sub CFAcReference_BindingContextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.BindingContextChanged

        Me.BindingContext(Ds_Reference, "TblSymbole").Position = Me.BindingContext(Ds_Reference, "TblEntity").Position

    End Sub


#End Region

    ''' <summary>
    ''' Wires the dataset to the text boxes and the grid, builds the three option sets from the
    ''' registry and selects the first object.
    ''' </summary>
    Private Sub CFTblReference_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Console.WriteLine("CFTblReference_Load")

        ' Any exception shows a message and sets FormLoadError; the steps after the failing one
        ' are skipped.
        Try

            ' Gestion de la Localisation du Grid
            CsGridRessources.SetResourceFrench()

            ' Affectation du titre du dialogue
            Me.Text = "Références d'Objets SELREVEL"

            ' Contrôle du nombre de Reference affecté à chaque Object
            CtrlNbReference()

            ' Initialisation des sources de données des champs de l 'onglet Information
            ChpHandle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Ds_Reference, "TblEntity.Handle", True))
            ' Handle and ObjectType follow the current TblEntity row, while the remaining fields
            ' follow the current TblSymbole row, which is why both positions are kept equal.
            ChpObjectType.DataBindings.Add(New System.Windows.Forms.Binding("Text", Ds_Reference, "TblEntity.ObjectType", True))
            ChpBlockName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Ds_Reference, "TblSymbole.BlockName", True))
            ChpFileName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Ds_Reference, "TblSymbole.FileName", True))
            ChpTarif.DataBindings.Add(New System.Windows.Forms.Binding("Text", Ds_Reference, "TblSymbole.Tarif", True))
            ChpNoArticle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Ds_Reference, "TblSymbole.NoArticle", True))
            ChpDésignation.DataBindings.Add(New System.Windows.Forms.Binding("Text", Ds_Reference, "TblSymbole.Désignation", True))
            ChpQte.DataBindings.Add(New System.Windows.Forms.Binding("Text", Ds_Reference, "TblSymbole.Qte", True))
            ChpVue.DataBindings.Add(New System.Windows.Forms.Binding("Text", Ds_Reference, "TblSymbole.Vue", True))

            ' Gestion de la naviagtion dans le cas des données à partir d'un fichier de base de données
            MyBindingManagerBase = Me.BindingContext(Ds_Reference, "TblEntity")
            ' Aligns once here, because PositionChanged fires only on later moves.
            Me.BindingContext(Ds_Reference, "TblSymbole").Position = Me.BindingContext(Ds_Reference, "TblEntity").Position

            ' DataBinding du Grid
            With Me.GridReference
                ' Binding the whole dataset with an empty DataMember lets the grid build its bands
                ' from the tables and their relations; the band indexes 0 to 3 used in
                ' InitializeLayout follow from this.
                .DataSource = Ds_Reference
                .DataMember = ""
                ' Caption shows the entity count, for example "12 Object(s) sélectionné(s)" for 12
                ' TblEntity rows.
                .Text = Ds_Reference.Tables("TblEntity").Rows.Count.ToString & " Object(s) sélectionné(s)"
            End With

            ' Grid events are muted so selecting row 0 below raises no AfterSelectChange; the
            ' option sets are not grid controls, so assigning their CheckedIndex still runs
            ' OptSelect_ValueChanged.
            Me.GridReference.EventManager.AllEventsEnabled = False

            ' Item keys 0 and 1 are the CheckedIndex values stored in the registry and tested in
            ' OptSelect_ValueChanged.
            With Me.OptSelect
                .Items.Clear()
                .Items.Add(0, "Sélection des Objects")
                .Items.Add(1, "Surbrillance des Objects")
                .ItemSpacingVertical = 3
                'affectation du choix par défaut
                .CheckedIndex = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REFERENCE, "OptSelect", 0, False)
            End With

            ' Restoring OptListe runs OptSelect_ValueChanged, which shows or hides reference band
            ' 3 to match the saved choice.
            With Me.OptListe
                .Items.Clear()
                .Items.Add(0, "Objets")
                .Items.Add(1, "Objets + Références")
                .ItemSpacingVertical = 3
                'affectation du choix par défaut
                .CheckedIndex = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REFERENCE, "OptListe", 0, False)
            End With

            ' Index 0 turns designation building off, 1 uses the principal reference only, 2 joins
            ' every reference; SetSymInfos reads these values.
            With Me.OptInformations
                .Items.Clear()
                .Items.Add(0, "Aucun")
                .Items.Add(1, "No Principal")
                .Items.Add(2, "Références")
                .ItemSpacingVertical = 3
                'affectation du choix par défaut
                .CheckedIndex = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REFERENCE, "OptInformations", 0, False)
            End With


            ' With no entities the grid is disabled, so no selection event can fire on an empty
            ' list.
            If Me.GridReference.Rows.Count > 0 Then
                Me.GridReference.ActiveRow() = GridReference.Rows(0)       ' Positionnement de la cellule active sur la première ligne de la grille
                Me.GridReference.Rows(0).Selected = True
            Else
                Me.GridReference.Enabled = False
            End If

            ' Turned back on only on the success path; an exception above leaves grid events
            ' disabled.
            Me.GridReference.EventManager.AllEventsEnabled = True

        Catch ex As Exception
            MessageBox.Show("Erreur lors de du chargement des données" & vbCrLf & ex.Message, "CFTblReference_Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.FormLoadError = True

        End Try

    End Sub

    'Gestion des boutons OK, Annuler, Sélectionner
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAnnuler.Click, BtnOK.Click, BtnSelectionner.Click

        ' Affection de la reférence du bouton click dans Sender
        Dim BtnClickName As String = CType(sender, UltraButton).Name
        ' Dispatches on the sender's Name; BtnAnnuler matches no case and does nothing here.
        Select Case BtnClickName

            ' Grid edits are committed first, then the bound text boxes, so both end up in the
            ' dataset before the settings are saved.
            Case "BtnOK"
                ' Update des Datas dans le DataSet à partir du Grid
                GridReference.UpdateData()
                ' Update des Datas dans le DataTable à partir du Binding
                MyBindingManagerBase.EndCurrentEdit()
                ' Récupération du rowIndex sur la ligne sélectionnée du Grid
                Dim SelIndex As Integer = Me.BindingContext(Ds_Reference, "TblSymbole").Position
                ' Extraction des informations à partir de la ligne en cours par index
                If SelIndex >= 0 Then
                    Dim RowSym As TblSymboleRow = Ds_Reference.TblSymbole.Rows(SelIndex)
                    Dim RowEnt As TblEntityRow = Ds_Reference.TblEntity.Rows(SelIndex)
                End If
                ' Sauvegarde des paramètres
                SetRegValues()

                Exit Sub    ' Exit d'une methode

            ' If OptSelect was on 1, this assignment already raises AcSelection through
            ' OptSelect_ValueChanged before the explicit raise below.
            Case "BtnSelectionner"
                'Via action contrainte dans le Grid Ultra
                Me.OptSelect.CheckedIndex = 0
                'Déclenchement de l'Evènement de Sélection
                Dim e1 As New AcReferenceEventArgs(Me.GridReference.Selected.Rows, Me.OptSelect, m_DataChanged)
                RaiseEvent AcSelection(Me, e1)
                Exit Sub    ' Exit d'une methode

        End Select

    End Sub

#Region " GridReference Events "

    ''' <summary>
    ''' Configures the entity band: Handle hidden, read-only columns that select the whole row on
    ''' click, Désignation editable, no adding or deleting of rows. Each Columns key must exist in
    ''' TblEntity or an exception reaches the catch in InitializeLayout.
    ''' </summary>
    Private Sub InitBand_Entity(ByVal GridBand As UltraGridBand)

        GridBand.HeaderVisible = False

        With GridBand
            ' Model Entity
            .Columns("Handle").Hidden = True
            With .Columns("ObjectType")
                .Header.Caption = "Type SELREVEL"
                .Hidden = False
                .AllowRowFiltering = DefaultableBoolean.True
                .CellClickAction = CellClickAction.RowSelect
                .Width = 100
            End With
            With .Columns("EntityName")
                .Header.Caption = "Entité"
                .Hidden = False
                .AllowRowFiltering = DefaultableBoolean.True
                .CellClickAction = CellClickAction.RowSelect
                .Width = 100
            End With
            With .Columns("BlockName")
                .Header.Caption = "Bloc"
                .Hidden = False
                .AllowRowFiltering = DefaultableBoolean.True
                .CellClickAction = CellClickAction.RowSelect
                .Width = 100
            End With
            With .Columns("LayerName")
                .Header.Caption = "Calque"
                .Hidden = False
                .AllowRowFiltering = DefaultableBoolean.True
                .CellClickAction = CellClickAction.RowSelect
                .Width = 150
            End With
            ' Holds the per-entity reference count that CtrlNbReference writes.
            With .Columns("NbReference")
                .Header.Caption = "Réferences"
                .Hidden = False
                .AllowRowFiltering = DefaultableBoolean.True
                .CellClickAction = CellClickAction.RowSelect
                .Width = 50
            End With
            ' The only entity column that can be typed into; ChpDésignation_Validated also copies
            ' into it from TblSymbole.
            With .Columns("Désignation")
                .Header.Caption = "Désignation"
                .Hidden = False
                .AllowRowFiltering = DefaultableBoolean.True
                .CellClickAction = CellClickAction.EditAndSelectText
                .Width = 150
            End With
            ' Hidden dirty flag per entity, set by row updates, deletions and designation edits,
            ' and read by SetGridDataChanged to colour rows.
            With .Columns("DataChanged")
                .Header.Caption = "DataChanged"
                .Hidden = True
                .AllowRowFiltering = DefaultableBoolean.False
                .CellClickAction = CellClickAction.RowSelect
                .Width = 30
            End With

            ' Gestion des Options d'affichage de Band
            With .Override
                ' Entities cannot be added or deleted from the grid; only their reference rows
                ' can.
                .HeaderStyle = HeaderStyle.WindowsXPCommand
                .AllowDelete = DefaultableBoolean.False
                .AllowAddNew = AllowAddNew.No
                .RowSizing = RowSizing.AutoFree
                .RowSizingAutoMaxLines = 5
                .RowSelectors = DefaultableBoolean.True
                .RowSelectorStyle = HeaderStyle.WindowsXPCommand

            End With

        End With

    End Sub

    ''' <summary>
    ''' Configures the reference band: editable NoArticle, Désignation and Qte, a Tarif that is
    ''' changed only through its button, a NoPrincipal checkbox, and a fixed add-row at the bottom.
    ''' </summary>
    Private Sub InitBand_Reference(ByVal GridBand As UltraGridBand)

        GridBand.HeaderVisible = True

        With GridBand

            ' Model Band
            With .Header
                .Caption = "Liste des Références d'articles"
                .Appearance.BackColor = Color.FromArgb(255, 128, 255)
                .Appearance.BackColor2 = Color.FromArgb(255, 192, 255)
            End With

            ' Model Columns
            .Columns("Handle").Hidden = True
            ' Handle links a reference to its entity and Index tells it apart within that entity;
            ' SetNoPrincipal uses both.
            .Columns("Index").Hidden = True

            With .Columns("NoArticle")
                .Hidden = False
                .Header.Caption = "No Article"
                .CellClickAction = CellClickAction.EditAndSelectText
                .CellMultiLine = DefaultableBoolean.False
                ' The edit button style is what makes ClickCellButton fire, which opens the
                ' article catalogue for this cell.
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 100
            End With

            With .Columns("Tarif")
                ' ActivateOnly blocks typing, so Tarif changes only through the CFCatalogueList or
                ' CFCatalogue dialogs or the default value.
                .CellActivation = Activation.ActivateOnly
                .CellClickAction = CellClickAction.RowSelect
                .CellMultiLine = DefaultableBoolean.False
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
                .Hidden = False
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 100
                ' New rows take the current default Tarif, which is why the constructor reads
                ' m_DefTarif before InitializeComponent.
                .DefaultCellValue = m_DefTarif
            End With

            With .Columns("Désignation")
                .Hidden = False
                .CellClickAction = CellClickAction.EditAndSelectText
                .CellMultiLine = DefaultableBoolean.True
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 200
            End With

            With .Columns("Qte")
                .Hidden = False
                .CellClickAction = CellClickAction.EditAndSelectText
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 75
                ' Three decimals are always shown, for example a quantity of 2 displays as 2.000;
                ' new rows start at 1.
                .Format = "0.000"
                .DefaultCellValue = 1
            End With

            With .Columns("NoPrincipal")
                .Hidden = False
                .Header.Caption = "No Principal"
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 30
                ' New references start as non-principal; CtrlNoPrincipal promotes the first
                ' reference of an entity that has no principal.
                .DefaultCellValue = False
            End With

            ' Gestion des Options d'affichage de Band
            With .Override
                .AllowDelete = DefaultableBoolean.True
                ' The template row is always shown at the bottom of each reference list, styled by
                ' the appearances below.
                .AllowAddNew = AllowAddNew.FixedAddRowOnBottom
                .RowSizing = RowSizing.AutoFree
                .RowSizingAutoMaxLines = 5
                .RowSelectors = DefaultableBoolean.True
                .RowSelectorStyle = HeaderStyle.WindowsXPCommand
                .RowSizing = RowSizing.AutoFree
                With .TemplateAddRowPromptAppearance
                    .ForeColor = Color.Maroon
                    .FontData.Bold = DefaultableBoolean.True
                End With
                With .TemplateAddRowAppearance
                    'Initialisation visuelle du Template Add Row
                    .BackColor = Color.FromArgb(245, 250, 255)
                    .ForeColor = SystemColors.GrayText
                End With
                With .AddRowAppearance
                    ' Initialisation visuelle du RowObject ADD
                    .BackColor = Color.LightYellow
                    .ForeColor = Color.Blue

                End With
                .TemplateAddRowSpacingAfter = -1
                .TemplateAddRowSpacingBefore = -1
                .SpecialRowSeparator = SpecialRowSeparator.FixedAddRow
                .SpecialRowSeparatorAppearance.BackColor = Color.Maroon
            End With

        End With

    End Sub

    ''' <summary>
    ''' Bands 1 and 2 are always hidden; band 3 starts visible and is then shown or hidden by the
    ''' OptListe restore in Load. The dataset must produce at least four bands, or the indexing
    ''' throws and the catch shows the message.
    ''' </summary>
    Private Sub GridReference_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridReference.InitializeLayout

        Console.WriteLine("GridReference_InitializeLayout")

        Try
            ' Initialisation de la visibilités des Bands
            e.Layout.Bands(0).Hidden = False
            e.Layout.Bands(1).Hidden = True
            e.Layout.Bands(2).Hidden = True
            e.Layout.Bands(3).Hidden = False

            InitBand_Entity(e.Layout.Bands(0))
            InitBand_Reference(e.Layout.Bands(3))

            ' Gestion des paramètres généraux de la grille
            e.Layout.ScrollStyle = ScrollStyle.Immediate
            e.Layout.ScrollBounds = ScrollBounds.ScrollToFill

            ' Gestion des RowsSelectors : indicateur de ligne sélectionnées Globalement
            Dim CurRowSelectorHeaderStyle As RowSelectorHeaderStyle = RowSelectorHeaderStyle.SeparateElement
            ' Gives the row selector column its own header element, which GridReference_Click
            ' hit-tests to select all rows.
            e.Layout.Bands(0).Override.RowSelectorHeaderStyle = CurRowSelectorHeaderStyle
            e.Layout.Bands(0).Override.RowSelectorHeaderAppearance.BackColor = Color.Gray
            e.Layout.Bands(0).Override.RowSelectorHeaderAppearance.BackColor2 = Color.Gray

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' A click on the row selector header selects every row of the grid's top-level rows
    ''' collection; other clicks are ignored.
    ''' </summary>
    Private Sub GridReference_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridReference.Click

        Dim displayLayoutElement As UltraGridUIElement
        Dim MousePnt As Point
        Dim UIElementToTest As UIElement

        displayLayoutElement = Me.GridReference.DisplayLayout.UIElement
        ' MousePosition is in screen coordinates and ElementFromPoint needs grid client
        ' coordinates.
        MousePnt = Me.GridReference.PointToClient(MousePosition)
        UIElementToTest = displayLayoutElement.ElementFromPoint(MousePnt)

        If Not UIElementToTest Is Nothing Then
            ' GetAncestor returns the element itself or an ancestor of the requested type, or
            ' Nothing when the click was elsewhere.
            UIElementToTest = (UIElementToTest.GetAncestor(GetType(RowSelectorHeaderUIElement)))
        End If

        If Not UIElementToTest Is Nothing Then

            ' AJOUT en ToolStripWmu des RowsSelected
            Me.GridReference.Selected.Rows.AddRange(CType(GridReference.Rows.All, UltraGridRow()))

        End If


    End Sub

#Region " Row Events "

    ''' <summary>
    ''' After a committed row edit, the owning entity is marked dirty and coloured, the data is
    ''' pushed down, and then the principal rule, the reference counts and the symbol designation
    ''' are recomputed in that order, so SetSymInfos sees a principal reference.
    ''' </summary>
    Private Sub GridReference_AfterRowUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles GridReference.AfterRowUpdate
        Console.WriteLine("AfterRowUpdate")
        Dim iRow As UltraGridRow = e.Row

        If Not iRow Is Nothing Then

            ' Gestion du DataChanged et de la Back color de la première Band
            If iRow.Band.Index = 0 Then
                iRow.Cells("DataChanged").Value = True
                ' Light green (192, 255, 192) is the dirty colour used by every handler that marks
                ' an entity.
                iRow.Appearance.BackColor = Color.FromArgb(192, 255, 192)
            End If

            ' Gestion du DataChanged et de la Back color de la première Band
            If iRow.Band.Index = 3 Then
                ' For a reference row, the flag and colour go to its parent row, which must carry
                ' the DataChanged cell.
                iRow.ParentRow.Cells("DataChanged").Value = True
                iRow.ParentRow.Appearance.BackColor = Color.FromArgb(192, 255, 192)
            End If
            
            ' UpdateData et Dirty des données
            GridReference.UpdateData()

        End If

        ' Any committed change enables Annuler and sets the form-level dirty flag, even when the
        ' updated row was Nothing.
        Me.BtnAnnuler.Enabled = True
        m_DataChanged = True

        ' Contrôle des NoPrincipal
        CtrlNoPrincipal()
        ' Contrôle du nombre de References
        CtrlNbReference()
        ' Set des infos du Symbole Active en fonction des options
        SetSymInfos()

    End Sub

    ''' <summary>
    ''' Replaces the grid's own prompt with a French Yes/No box whose default button is No. On Yes,
    ''' every deleted reference marks its parent entity dirty; on No, the deletion is cancelled.
    ''' </summary>
    Private Sub GridReference_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridReference.BeforeRowsDeleted

        e.DisplayPromptMsg = False

        Dim userResponse As System.Windows.Forms.DialogResult

        userResponse = MessageBox.Show("Voulez-vous vraiment supprimer " & e.Rows.Length.ToString & " Article(s) ?.", "Supprimer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If userResponse = DialogResult.Yes Then
            Dim irow As UltraGridRow
            For Each irow In e.Rows
                If irow.Band.Index = 3 Then
                    irow.ParentRow.Cells("DataChanged").Value = True
                    irow.ParentRow.Appearance.BackColor = Color.FromArgb(192, 255, 192)
                    m_DataChanged = True
                    GridReference.UpdateData()
                End If
            Next
        End If

        If DialogResult.No = userResponse Then
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Runs after a confirmed deletion; if the principal reference was deleted, CtrlNoPrincipal
    ''' promotes the first remaining one, and the entity's count is recomputed.
    ''' </summary>
    Private Sub GridReference_AfterRowsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridReference.AfterRowsDeleted

        Me.BtnAnnuler.Enabled = True
        ' Contrôle des NoPrincipal
        CtrlNoPrincipal()
        ' Contrôle du nombre de References
        CtrlNbReference()
        ' UpdateData et Dirty des données
        GridReference.UpdateData()

    End Sub

#End Region

#Region " Cell Events "

    ''' <summary>
    ''' Rejects an empty NoArticle so the cell keeps its previous value; NoPrincipal and other
    ''' columns pass through unchanged.
    ''' </summary>
    Private Sub GridReference_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles GridReference.BeforeCellUpdate

        Dim KearColumn As String = e.Cell.Column.Key

        Select Case KearColumn
            Case "NoPrincipal"
            Case "NoArticle"
                'Contrôle des Valeurs incorrectes
                If e.NewValue.ToString = "" Then
                    e.Cancel = True
                End If
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' After a cell is committed, NoPrincipal changes go through the one-principal rule and
    ''' NoArticle changes refresh the designation from the article catalogue.
    ''' </summary>
    Private Sub GridReference_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridReference.AfterCellUpdate

        Dim iRow As UltraGridRow = e.Cell.Row
        Dim KearColumn As String = e.Cell.Column.Key

        Select Case KearColumn
            Case "NoPrincipal"
                ' SetNoPrincipal clears the flag on every other reference of the same Handle, so
                ' afterwards only this row can be principal; a False result means none is, and the
                ' cell is forced back to True.
                If SetNoPrincipal(CType(iRow.Cells("Handle").Value, Long), CType(iRow.Cells("Index").Value, Integer)) = False Then
                    MessageBox.Show("Il doit y avoir au moins un Numéro Principale pour cette Object", "Erreur de No Principal", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cell.Value = True
                End If

            Case "NoArticle"
                ' Clearing the article number also clears the designation.
                If e.Cell.Value.ToString = "" Then
                    iRow.Cells("Désignation").Value = ""
                    Exit Sub
                Else
                    ' Looks up the article with the row's current Tarif and NoArticle text; when
                    ' none is found the designation is left unchanged.
                    Dim iRowTable As Article_TexteRow = Me.GetNoArticle("", iRow)
                    If Not iRowTable Is Nothing Then
                        iRow.Cells("Désignation").Value = iRowTable.Désignation
                    End If
                End If

            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Opens a modal catalogue dialog for the clicked cell button: the Tarif list for Tarif, the
    ''' article catalogue for NoArticle. Cancel leaves the row untouched.
    ''' </summary>
    Private Sub GridReference_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridReference.ClickCellButton

        Dim iRow As UltraGridRow
        Dim KearColumn As String = e.Cell.Column.Key

        Select Case KearColumn

            Case "Tarif"
                iRow = e.Cell.Row
                If ObjCatalogueList Is Nothing Then
                    ObjCatalogueList = New CFCatalogueList
                End If
                With ObjCatalogueList
                    .ShowDialog()
                    Select Case .DialogResult

                        Case Windows.Forms.DialogResult.OK
                            ' On OK the chosen Tarif is written, then the designation is looked up
                            ' again for the row's NoArticle under that Tarif.
                            e.Cell.Value = .Tarif

                            Dim iRowTable As Article_TexteRow = Me.GetNoArticle(.DataBasePath, iRow)
                            If Not iRowTable Is Nothing Then
                                iRow.Cells("Désignation").Value = iRowTable.Désignation
                            End If

                        Case Windows.Forms.DialogResult.Cancel
                            ' DO Nothing

                    End Select
                End With

            Case "NoArticle"
                iRow = e.Cell.Row
                If ObjCatalogue Is Nothing Then
                    ObjCatalogue = New CFCatalogue
                End If
                With ObjCatalogue
                    ' The catalogue opens on the row's current Tarif, and on OK its Tarif and
                    ' NoArticle replace the row's values.
                    .ModeDialogue = True ' dans ce cas, l'option double-clic dans le catalogue renvoi l'article sur le dessin
                    .Tarif = iRow.Cells("Tarif").Text    ' Position du Tarif par défaut

                    .ShowDialog()
                    Select Case .DialogResult

                        Case Windows.Forms.DialogResult.OK
                            iRow.Cells("Tarif").Value = .Tarif
                            iRow.Cells("NoArticle").Value = .NoArticle

                        Case Windows.Forms.DialogResult.Cancel
                            ' DO Nothing

                    End Select

                End With
        End Select

    End Sub

#End Region

    ''' <summary>
    ''' Sélectionner is enabled only while at least one row is selected, yet AcSelection is raised
    ''' on every change, including one that empties the selection.
    ''' </summary>
    Private Sub GridReference_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles GridReference.AfterSelectChange
        BtnSelectionner.Enabled = False

        If Me.GridReference.Selected.Rows.Count > 0 Then
            BtnSelectionner.Enabled = True
        End If

        ' Déclenchement de l'Evènement de Sélection
        Dim e1 As New AcReferenceEventArgs(Me.GridReference.Selected.Rows, Me.OptSelect, m_DataChanged)
        RaiseEvent AcSelection(Me, e1)

    End Sub

    ''' <summary>
    ''' Gives Désignation the width left after four fixed columns and a 30-pixel margin; for
    ''' example, a 900-pixel grid with NoArticle 100, Tarif 100, Matériel 80 and Qte 75 leaves 900 -
    ''' (355 + 30) = 515.
    ''' </summary>
    Private Sub GridReference_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridReference.SizeChanged

        Select Case Me.OptListe.CheckedIndex

            Case 2
                ' Option Objet + Référence
                With Me.GridReference.DisplayLayout.Bands(0)
                    Dim fixedWith As Integer = .Columns.Item("NoArticle").Width + .Columns.Item("Tarif").Width() + .Columns.Item("Matériel").Width() + .Columns.Item("Qte").Width()
                    Me.GridReference.DisplayLayout.Bands(0).Columns.Item("Désignation").Width = Me.GridReference.Width - (fixedWith + 30)
                End With

        End Select

    End Sub

#End Region

#Region " GridReference Methods "

    ' Pas de transaction sur le NoPrincipal dans le cas de DataViews Liées
    Private Function SetNoPrincipal(ByVal Handle As Long, ByVal Index As Integer) As Boolean

        ' Works directly on TblReference: the first pass clears NoPrincipal on each reference of
        ' the Handle whose Index differs, the second returns True as soon as any of them is still
        ' principal. For Handle 42 with Index 1, 2 and 3, a call for Index 2 clears 1 and 3 and
        ' then returns row 2's own flag. No matching rows or any exception gives False.
        Console.WriteLine("SetNoPrincipal")

        Try
            Dim CurTable As TblReferenceDataTable = Ds_Reference.Tables("TblReference")
            ' Mise à zéro des coches dans la ligne secondaire
            Dim RowFilter As String = "Handle=" & Handle.ToString
            Dim DtRows() As DataRow = CurTable.Select(RowFilter)

            If DtRows.Length > 0 Then
                ' la ligne en cours est à False
                Dim iRow As Integer
                For iRow = 0 To DtRows.Length - 1
                    If CType(DtRows(iRow).Item("Index"), Integer) <> Index Then
                        DtRows(iRow).Item("NoPrincipal") = False
                    End If
                Next

                ' Retour True si au moins une Ref soit à True
                For iRow = 0 To DtRows.Length - 1
                    If CType(DtRows(iRow).Item("NoPrincipal"), Boolean) Then
                        Return True
                    End If
                Next

            End If

            ' Retour False il doit toujours y avoir une référence qui soit Principale
            Return False

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Only in objects-only mode (OptListe 0), each top-level row whose DataChanged cell is True is
    ''' painted the dirty colour again; rows with False keep their current colour.
    ''' </summary>
    Private Sub SetGridDataChanged()

        Try
            If Me.OptListe.CheckedIndex = 0 AndAlso Me.GridReference.Rows.Count > 0 Then
                ' mode Object
                Dim EnumGrid As Infragistics.Win.UltraWinGrid.RowEnumerator = Me.GridReference.Rows.GetEnumerator()
                Dim iRow As UltraGridRow
                While EnumGrid.MoveNext()
                    iRow = CType(EnumGrid.Current, Infragistics.Win.UltraWinGrid.UltraGridRow)
                    If CType(iRow.Cells("DataChanged").Value, Boolean) Then
                        iRow.Appearance.BackColor = Color.FromArgb(192, 255, 192)
                    End If
                End While
            End If

        Catch ex As Exception
            MessageBox.Show("Erreur lors du contrôle des References", "CtrlNbReference" & vbCrLf & vbCrLf & ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Sets DataChanged on the first TblEntity row whose Handle matches; nothing happens on an
    ''' empty table, an unknown Handle or an exception.
    ''' </summary>
    Private Sub SetTblDataChanged(ByVal Handle As Long)

        Try
            Dim CurTable As TblEntityDataTable = Ds_Reference.Tables("TblEntity")
            If CurTable.Rows.Count > 0 Then
                Dim RowFilter As String = "Handle=" & Handle.ToString
                Dim DtRows() As DataRow = CurTable.Select(RowFilter)
                If DtRows.Length > 0 Then
                    Dim MyRow As TblEntityRow = CType(DtRows(0), TblEntityRow)
                    MyRow.DataChanged = True
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Ensures each entity that has references has a principal one: when no reference of a Handle
    ''' is principal, the first matching reference in table order is set to True. For example,
    ''' references A and B of Handle 7, both False, make A principal. Entities without references
    ''' are left alone.
    ''' </summary>
    Private Sub CtrlNoPrincipal()

        Console.WriteLine("CtrlNoPrincipal")
        
        Try
            Dim CurTbd As TblEntityDataTable = Ds_Reference.Tables("TblEntity")
            Dim CurTbr As TblReferenceDataTable = Ds_Reference.Tables("TblReference")
            If CurTbd.Rows.Count > 0 Then
                Dim iRow As Integer
                For iRow = 0 To CurTbd.Rows.Count - 1
                    Dim RowFilter As String = "Handle=" & CurTbd.Rows(iRow).Item("Handle").ToString & " And NoPrincipal = True"
                    Dim DtRows As DataRow() = CurTbr.Select(RowFilter)
                    If DtRows.Length = 0 Then
                        RowFilter = "Handle=" & CurTbd.Rows(iRow).Item("Handle").ToString
                        Dim DtRows1 As DataRow() = CurTbr.Select(RowFilter)
                        If DtRows1.Length > 0 Then
                            DtRows1(0).Item("NoPrincipal") = True
                        End If
                    End If
                Next
            End If

        Catch ex As Exception
            MessageBox.Show("Erreur lors du contrôle des NoPrincipal", "CtrlNoPrincipal" & vbCrLf & vbCrLf & ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Writes into each entity's NbReference the number of TblReference rows with its Handle, for
    ''' example 3 matching rows give 3; it runs at load, after every row update and after deletions.
    ''' </summary>
    Private Sub CtrlNbReference()

        Console.WriteLine("CtrlNbReference")

        Try
            Dim CurTbe As TblEntityDataTable = Ds_Reference.Tables("TblEntity")
            Dim CurTbr As TblReferenceDataTable = Ds_Reference.Tables("TblReference")
            If CurTbe.Rows.Count > 0 Then
                For Each CurTblEnt As TblEntityRow In CurTbe
                    Dim RowFilter As String = "Handle=" & CurTblEnt.Handle.ToString
                    Dim DtRows As DataRow() = CurTbr.Select(RowFilter)
                    CurTblEnt.NbReference = DtRows.Length
                Next
            End If

        Catch ex As Exception
            MessageBox.Show("Erreur lors du contrôle des References", "CtrlNbReference" & vbCrLf & vbCrLf & ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ' Set Des Informations de l'Objet en fonction des Options 
    Private Sub SetSymInfos()

        ' Set des Informations de l'Objet, la Reference principale en premier

        If ChpHandle.Text <> "" Then
            Dim RowFilter As String = "Handle=" & ChpHandle.Text
            ' Sorting on NoPrincipal DESC puts the True rows first, so the principal designation
            ' leads the joined text.
            Dim DtRows() As DataRow = CType(Me.Ds_Reference.Tables("TblReference"), TblReferenceDataTable).Select(RowFilter, "NoPrincipal DESC")
            Dim iRow As Integer

            If DtRows.Length > 0 Then
                Dim Infos As String = ""
                For iRow = 0 To DtRows.Length - 1
                    ' Option 0 adds nothing; option 1 keeps the designation of a principal
                    ' reference, the last one if several are flagged; option 2 joins all
                    ' designations with line breaks. With references A (principal) and B, option 1
                    ' gives "A" and option 2 gives "A", a line break, then "B".
                    Select Case Me.OptInformations.CheckedIndex
                        Case 0
                            Continue For
                        Case 1
                            If CType(DtRows(iRow)("NoPrincipal"), Boolean) Then
                                Infos = DtRows(iRow)("Désignation").ToString
                            End If
                        Case 2
                            If Infos = "" Then
                                Infos &= DtRows(iRow)("Désignation").ToString
                            Else
                                Infos &= vbCrLf & DtRows(iRow)("Désignation").ToString
                            End If
                    End Select
                Next

                ' Mise à jour de la Désignation de l'Enregistrement Active de la Table Symbole  
                If Me.OptInformations.CheckedIndex <> 0 Then
                    ' The result goes into the text box bound to TblSymbole.Désignation, and it is
                    ' written only when an option other than 0 is chosen.
                    Me.ChpDésignation.Text = Infos
                End If

            End If ' fin contrôle des références associées

        End If

    End Sub
#End Region

#Region " OptionSet Events "

    ''' <summary>
    ''' One handler serves all three option sets and tells them apart by control name; whichever one
    ''' changed, the dirty colours are reapplied at the end.
    ''' </summary>
    Private Sub OptSelect_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptSelect.ValueChanged, OptListe.ValueChanged, OptInformations.ValueChanged

        Dim SenderCtrl As UltraOptionSet = CType(sender, UltraOptionSet)

        Select Case SenderCtrl.Name
            Case "OptSelect"
                ' Déclenchement de l'Evènement de Sélection
                Dim e1 As New AcReferenceEventArgs(Me.GridReference.Selected.Rows, Me.OptSelect, m_DataChanged)
                RaiseEvent AcSelection(Me, e1)

            Case "OptListe"
                ' Gestion des Bandes d'affichage des Données
                Select Case SenderCtrl.CheckedIndex

                    ' Objects only: reference band 3 is hidden along with the always hidden bands
                    ' 1 and 2.
                    Case 0
                        ' Affichage Object Seul
                        Me.GridReference.DisplayLayout.Bands(0).Hidden = False
                        Me.GridReference.DisplayLayout.Bands(1).Hidden = True
                        Me.GridReference.DisplayLayout.Bands(2).Hidden = True
                        Me.GridReference.DisplayLayout.Bands(3).Hidden = True

                    Case 1
                        ' Affichage Object + Références
                        Me.GridReference.DisplayLayout.Bands(0).Hidden = False
                        Me.GridReference.DisplayLayout.Bands(1).Hidden = True
                        Me.GridReference.DisplayLayout.Bands(2).Hidden = True
                        Me.GridReference.DisplayLayout.Bands(3).Hidden = False
                End Select

            Case "OptInformations"
                ' The manual rebuild button is useful only when an information mode is chosen.
                If OptInformations.CheckedIndex = 0 Then
                    ' Aucune Informations
                    Me.BtnSetInformation.Enabled = False
                Else
                    Me.BtnSetInformation.Enabled = True
                End If

        End Select

        ' ReSet des couleurs du DataChanged
        SetGridDataChanged()

    End Sub

#End Region

#Region " ContextMenuStrip(Actions via Souris) "

    ''' <summary>
    ''' A right-click records the grid row under the pointer before the context menu opens, so the
    ''' Opening handler sees the row that was just clicked; a click outside any row leaves every
    ''' context empty.
    ''' </summary>
    Private Sub GridReference_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridReference.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then

            'Nullity de toutes les variables Contextuelles
            NullifyAllContextObjects()


            ' Specififques sur le Click Droit de la Souris 
            Dim mousePosition As Point = New Point(e.X, e.Y)
            ' e.X and e.Y are already in grid client coordinates, so no PointToClient conversion
            ' is needed here.
            Dim UIElementClick As UIElement = GridReference.DisplayLayout.UIElement.ElementFromPoint(mousePosition)

            If Not UIElementClick Is Nothing Then
                ' Context par rapport Row
                Dim Row As UltraGridRow = CType(UIElementClick.GetContext(GetType(UltraGridRow)), UltraGridRow)
                If Not Row Is Nothing Then
                    Me.m_RowContext = Row
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Resets every context field so that nothing remembered from an earlier right-click is used.
    ''' </summary>
    Private Sub NullifyAllContextObjects()
        m_BandContext = Nothing
        m_CellContext = Nothing
        m_ColumnContext = Nothing
        m_ColumnHeaderContext = Nothing
        m_RowContext = Nothing
    End Sub

    ''' <summary>
    ''' The menu opens only with a right-clicked real row (neither the template nor a pending add
    ''' row), a non-empty grid and a selection; in objects-only mode it never opens. In
    ''' objects-plus-references mode the first selected row must belong to band 3, and then
    ''' Supprimer is shown and the default-Tarif item is enabled only for exactly one selected row.
    ''' </summary>
    Private Sub ContextMenuStrip_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MnuStripCommun.Opening

        ' Contrôle le Row Context Object
        If Me.m_RowContext Is Nothing Or Me.GridReference.Rows.Count = 0 Or GridReference.Selected.Rows.Count = 0 Then
            e.Cancel = True
            Exit Sub
        End If

        ' Contrôle les Instances de Filters et AddRow
        If Me.m_RowContext.IsTemplateAddRow Or Me.m_RowContext.IsAddRow Then
            e.Cancel = True
            Exit Sub
        End If

        ' Attribution du Control Menu Contextuel
        Dim CtrlContextMenu As ContextMenuStrip = CType(sender, ContextMenuStrip)
        ' Récupération de la clé du Header cliqué (string)
        Dim CollRowSel As SelectedRowsCollection = Me.GridReference.Selected.Rows
        Dim MylSelRow As UltraGridRow = Me.m_RowContext

        Select Case Me.OptListe.CheckedIndex

            Case 0
                ' Objects-only mode offers no context actions.
                e.Cancel = True       ' C'est trop simple de sortir ici
                ' mais c'est que l'Algo est mal conçu..

            Case 1
                ' The check uses the first selected row, not the right-clicked one.
                If CollRowSel(0).Band.Index <> 3 Then
                    e.Cancel = True
                    Exit Sub
                Else
                    If CtrlContextMenu.Name = "MnuStripCommun" Then
                        ' S'il n'y a pas de Selection, on sort du Menu contextuel
                        With CtrlContextMenu
                            With .Items.Item("CtxNewRef")
                                CType(CtrlContextMenu.Items.Item("CtxNewRef"), ToolStripMenuItem).Text = "Nouveau"
                                CType(CtrlContextMenu.Items.Item("CtxNewRef"), ToolStripMenuItem).Visible = False
                                CType(CtrlContextMenu.Items.Item("CtxNewRef"), ToolStripMenuItem).Enabled = True
                            End With

                            With .Items.Item("CtxDelRef")
                                CType(CtrlContextMenu.Items.Item("CtxDelRef"), ToolStripMenuItem).Text = "Supprimer"
                                CType(CtrlContextMenu.Items.Item("CtxDelRef"), ToolStripMenuItem).Visible = True
                                CType(CtrlContextMenu.Items.Item("CtxDelRef"), ToolStripMenuItem).Enabled = True
                            End With

                            With .Items.Item("CtxDefTarif")
                                CType(CtrlContextMenu.Items.Item("CtxDefTarif"), ToolStripMenuItem).Text = "Définir ce Tarif par défault"
                                CType(CtrlContextMenu.Items.Item("CtxDefTarif"), ToolStripMenuItem).Visible = True
                                If CollRowSel.Count = 1 Then
                                    CType(CtrlContextMenu.Items.Item("CtxDefTarif"), ToolStripMenuItem).Enabled = True
                                Else
                                    CType(CtrlContextMenu.Items.Item("CtxDefTarif"), ToolStripMenuItem).Enabled = False
                                End If
                            End With
                        End With
                    End If
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Handles the context menu commands: deletion goes through the BeforeRowsDeleted confirmation,
    ''' and default-Tarif copies the single selected row's Tarif.
    ''' </summary>
    Private Sub ContextMenuStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtxDelRef.Click, CtxDefTarif.Click

        Dim CtrlName As String = CType(sender, ToolStripMenuItem).Name

        Select Case CtrlName
            Case "CtxNewRef"
                ' Dans cette rubrique
                Me.GridReference.DisplayLayout.Bands(0).AddNew()

            Case "CtxDelRef"
                If Me.GridReference.Rows.Count > 0 Then
                    Me.CollRowSel = Me.GridReference.Selected.Rows()
                    If Me.CollRowSel.Count > 0 Then
                        ' DeleteSelectedRows triggers BeforeRowsDeleted, so the user is still
                        ' asked to confirm.
                        Me.GridReference.DeleteSelectedRows()
                    End If
                End If

            Case "CtxDefTarif"
                If Me.GridReference.Rows.Count > 0 Then
                    Me.CollRowSel = Me.GridReference.Selected.Rows()
                    If Me.CollRowSel.Count = 1 Then
                        Select Case Me.OptListe.CheckedIndex
                            Case 0
                                ' Objets Seuls

                            Case 1
                                ' Objets + Références
                                m_DefTarif = Me.CollRowSel(0).Cells("Tarif").Value.ToString
                                ' Applying the new default to band 3 at once makes the next added
                                ' reference use it; it reaches the registry only when OK is
                                ' pressed.
                                Me.GridReference.DisplayLayout.Bands(3).Columns("Tarif").DefaultCellValue = m_DefTarif
                        End Select
                    End If
                End If
        End Select

    End Sub

#End Region

#Region " NoArticle Management "


    ''' <summary>
    ''' The lookup uses only the row's displayed Tarif and NoArticle texts; DataBasePath plays no
    ''' part. Callers check for Nothing when no article matches.
    ''' </summary>
    Private Function GetNoArticle(ByVal DataBasePath As String, ByVal iRow As UltraGridRow) As Article_TexteRow

        Return Me.ObjCsArticle.GetNoArticle(iRow.Cells("Tarif").Text, iRow.Cells("NoArticle").Text)
    End Function


#End Region

    Private Sub MyBindingManagerBase_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBindingManagerBase.PositionChanged

        ' Grid navigation moves the TblEntity currency, and this keeps the symbol fields on the
        ' matching TblSymbole row.
        Me.BindingContext(Ds_Reference, "TblSymbole").Position = Me.BindingContext(Ds_Reference, "TblEntity").Position

    End Sub

    Private Sub BtnSetInformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSetInformation.Click

        ' Lets the user rebuild the designation on demand, using the current OptInformations mode.
        Me.SetSymInfos()

    End Sub

    ''' <summary>
    ''' After the user edits the designation box, the selected row's entity is marked dirty with
    ''' grid events off, so the UpdateData below raises no AfterRowUpdate and SetSymInfos does not
    ''' overwrite the typed text. The text is then copied from TblSymbole into the TblEntity row at
    ''' the same index so the grid column shows it. Any exception is silently ignored.
    ''' </summary>
    Private Sub ChpDésignation_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChpDésignation.Validated
        Try
            ' Restitution du DataChanged From Ds 
            If Me.GridReference.Selected.Rows.Count > 0 Then
                ' Restitution du DataChanged on Grid Row
                Me.GridReference.EventManager.AllEventsEnabled = False
                ' Only the first selected row is marked; for a reference row the mark goes to its
                ' parent entity.
                Dim iRow As UltraGridRow = Me.GridReference.Selected.Rows(0)
                If iRow.Band.Index = 0 Then
                    iRow.Cells("DataChanged").Value = True
                    iRow.Appearance.BackColor = Color.FromArgb(192, 255, 192)
                End If

                ' Gestion du DataChanged et de la Back color de la première Band
                If iRow.Band.Index = 3 Then
                    iRow.ParentRow.Cells("DataChanged").Value = True
                    iRow.ParentRow.Appearance.BackColor = Color.FromArgb(192, 255, 192)
                End If

                GridReference.UpdateData()
                Me.GridReference.EventManager.AllEventsEnabled = True
            End If

            ' On recopie la valeur directe de la table pour avoir un refresh sur le grid
            Dim SelIndex As Integer = Me.BindingContext(Ds_Reference, "TblSymbole").Position

            ' Uses the same position for both tables, relying on their rows being aligned one to
            ' one.
            Dim SymRow As TblSymboleRow = Ds_Reference.TblSymbole.Rows(SelIndex)
            Dim EntRow As TblEntityRow = Ds_Reference.TblEntity.Rows(SelIndex)
            EntRow.Désignation = SymRow.Désignation

        Catch ex As Exception

        End Try


    End Sub

End Class
End Namespace
