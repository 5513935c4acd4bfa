' Holds the declarations for a Windows Forms dialog: designer controls and binding sources, the
' public events it raises to its host, registry key constants, an OleDb connection, and private
' state for paths, display modes, flags and the current row of each data table and of its matching
' option table. These declarations carry no logic of their own, so every value here starts at its
' type's default (False, 0 or Nothing) until it is assigned.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports System.Runtime.InteropServices
Imports TelreNex
Imports TelreNex.DsPinsert
Imports BellaRel
Imports TelreNex.DsCatalogue
Imports MelviBex

''' <summary>
''' Classe de fenêtrage de la commande 'SSInsert'
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CFInsertSym
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in any part of this partial class attach to these components
    ''' through Handles clauses, and those handlers are moved if the field is reassigned.
    ''' </summary>
    Friend WithEvents BdsMaterielToOptions As System.Windows.Forms.BindingSource
    Friend WithEvents BdsTypeToOptions As System.Windows.Forms.BindingSource
    Friend WithEvents BdsTypeSymboleToOptions As System.Windows.Forms.BindingSource
    Friend WithEvents BdsListInsertToOptions As System.Windows.Forms.BindingSource
    Friend WithEvents BdsListInsert As System.Windows.Forms.BindingSource
    Friend WithEvents CtxReference As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxAllRef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxNoRef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxAsRef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpNewString As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpHldString As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpFiltre As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LinkLabel As Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
    Friend WithEvents LblUrl As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnCtrlDatas As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpDatas As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CkInsItemUse As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChpInsLayerName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Ds_CadNorm As TelreNex.DsAcCadNorm
    Friend WithEvents BdsCadNormAlias As System.Windows.Forms.BindingSource
    Friend WithEvents CtxCacheDir As System.Windows.Forms.ToolStripMenuItem

#Region "Event declarations"
    ''' <summary>
    ''' A subscriber attaches with AddHandler or a WithEvents field, and RaiseEvent must pass the
    ''' arguments that the OpenDwgEventHandler delegate defines.
    ''' </summary>
    Public Event OpenDwg As OpenDwgEventHandler
#End Region

#Region "Declaration des variables Privées"

    ' Handle du document en cours
    Private m_HandleDoc As IntPtr
    ''' <summary>
    ''' These are two separate flags, so finished loading and a load error are recorded
    ''' independently. Both start as False.
    ''' </summary>
    Private m_FormLoaded As Boolean
    Private m_FormLoadError As Boolean
    ''' <summary>
    ''' StopRename starts as False, so renaming is not blocked until this is set.
    ''' </summary>
    Private StopRename As Boolean
    ''' <summary>
    ''' This stays Nothing until an InsertEventArgs instance is assigned.
    ''' </summary>
    Private m_InsertArgs As InsertEventArgs

    Private m_AppPath As String ' Répertoire de l'application et des fichiers des catalogues
    Private m_BiblioPath As String

    Private m_ShowMode As ShowModes
    Private m_FormShowMode As frmShowMode

    Private m_FileShortPath As String
    Private m_FilePath As String
    Private m_FileName As String
    Private m_DynBlockName As String

    Private m_IsDynamic As Boolean
    Private m_AsReference As Boolean
    Private m_AsInformations As Boolean
    Private m_RedefinirBloc As Boolean

    Private m_HideNoSymbole As Boolean
    Private m_EnabledPosZ As Boolean
    Private m_CtrlDatas As Boolean

    Private m_FiltreFile As String
    Private m_StartPath As String

    Private m_CurVue As TypeView
    Private m_CurFiltreSymbole As String

    Private m_CurSubFolderPath As String
    Private m_CurFolderPath As String
    Private m_TypeLastSelected As String
    Private m_TypeSymboleLastSelected As String

    ' Déclaration d'un objet DwgThumbnail

    Private ObjToolTipGridType As ToolTipGridSym
    Private ObjToolTipGridTypeSym As ToolTipGridSym

    Private CollRowSel As SelectedRowsCollection
    Private iRow As Integer
    Private LastSelected As String
    'Fichier de retour de la boite de dialoque saisie
    Private m_ReturnDialogue As String
    'Fichier de retour de la boite de dialoque genérique
    Private m_ReturnDialogue1 As String
    Private m_cTypeList As cTypeList

    Private InsItemUseClicked As Boolean
    Private InsToLayerClicked As Boolean

    Private InsItemUse As cTypeList
    Private InsToLayer As Boolean

    ''' <summary>
    ''' REG_KEY_INSERT has the same text as the public REG_SECTION_INSERTSYM, but only the public
    ''' one can be reached from outside this class.
    ''' </summary>
    Private Const REG_KEY_INSERT As String = "SSINSERT"
    ''' <summary>
    ''' The trailing backslash lets a subkey name be appended directly. For example, this &amp; "X"
    ''' gives a path ending in "SELREVEL\X", with no separator to add.
    ''' </summary>
    Private Const REG_KEY_SSCVSKEYNAME As String = "SOFTWARE\PRINOLOR\SELREVEL\"
    ''' <summary>
    ''' Registry section name used for application-wide settings, as opposed to the insert section.
    ''' </summary>
    Private Const REG_SECTION_APPLICATION As String = "SSAPPLICATION"
    Public Const REG_SECTION_INSERTSYM As String = "SSINSERT"
    ''' <summary>
    ''' The property text "SS_Symbole" is kept in one constant so every use matches exactly.
    ''' </summary>
    Private Const SS_PROP_OBJTYPE As String = "SS_Symbole"

#End Region

#Region "Déclaration des propriétés des contrôles"

    ''' <summary>
    ''' These events hand work to the host through their delegate types; RaiseEvent does nothing
    ''' when no handler is attached.
    ''' </summary>
    Public Event BtnInsert As BtnInsertEventHandler

    Public Event LayersList As LayersListEventHandler
    Public Event CadNormList As CadNormListEventHandler

    Public Event DynBlockList As DynBlockListEventHandler

#End Region

#Region "Delégation des controles contenus dans les objets composés"

    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxOptInsert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxContrôle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxCtrlOptions As System.Windows.Forms.ToolStripMenuItem

#End Region
#Region "Déclaration des objets associés aux composants de présentation"

    ''' <summary>
    ''' As a WithEvents field, the events of the CFRefArticles instance reach Handles clauses only
    ''' while it is assigned to this field.
    ''' </summary>
    Friend WithEvents ObjCFRefArticles As CFRefArticles

#End Region

#Region "Déclaration des variables liées aux contrôles de présentation"
    ''' <summary>
    ''' Each table has a row field paired with its option row field (for example pIns_TypeRow and
    ''' pIns_Opt_TypeRow). Both fields of a pair are Nothing until a row is selected.
    ''' </summary>
    Private m_CurMaterielRow As pIns_MaterielRow
    Private m_CurOptMaterielRow As pIns_Opt_MaterielRow
    Private m_CurTypeRow As pIns_TypeRow
    Private m_CurOptTypeRow As pIns_Opt_TypeRow
    Private m_CurTypeSymboleRow As pIns_TypeSymboleRow
    Private m_CurOptTypeSymboleRow As pIns_Opt_TypeSymboleRow
    Private m_CurListInsertRow As Pins_ListInsertRow
    Private m_CurOptListInsertRow As pIns_Opt_ListInsertRow
#End Region

#Region "Déclaration des variables publiques"
    ' Chargement terminé des données
    Private m_DataLoaded As Boolean
    ' Données modifiées et non enregistrées
    Private m_DataChanged As Boolean
    ' Dernière mise à jour des données
    Private m_DataUpdated As Boolean
    ''' <summary>
    ''' Holds the arguments of the last update-end notification and stays Nothing until one is
    ''' stored.
    ''' </summary>
    Private m_UpdateDataEndEvent As UpdateDataEndEventArgs
    Public Event DataUpdated As DataUpdatedEventHandler

    Private m_NewMateriel As Boolean
    ''' <summary>
    ''' The index starts at 0, the same value a first position would have, so m_NewMateriel is the
    ''' separate flag for a new item.
    ''' </summary>
    Private m_CurIndexMateriel As Integer

    Private m_DataSource As String
    Private m_DataSourceCatalogue As String
    Private m_DefTarif As String

    ''' <summary>
    ''' The OleDb connection is Nothing until it is created, and commands need it to be opened
    ''' first.
    ''' </summary>
    Private CnCatalogue As System.Data.OleDb.OleDbConnection
    Private m_TblListCatalogue As TelreNex.DsCatalogue.TblListCatalogueDataTable
    Private m_Tarif As String

    ''' <summary>
    ''' Both heights are declared on one line and each starts at 0.
    ''' </summary>
    Private HeightOptFilterDiff, HeightOptInsertDiff As Integer
#End Region

    ''' <summary>
    ''' Single-character prefix "%" used where text is marked for replacement.
    ''' </summary>
    Private Const REPLACE_PREFIX_CAR As String = "%"

    ''' <summary>
    ''' Dim at class level declares a Private field, so this is only visible inside the class.
    ''' </summary>
    Dim ultraToolTipContextHelperForGrid As ToolTipGridFolderPath

    ''' <summary>
    ''' Init starts as False.
    ''' </summary>
    Private Init As Boolean

    ' Icon du répertoire référence sans sous-répertoires
    Private _folderIcon As Icon
    ' Icon du répertoire référence avec sous-répertoires
    Private _folderIcon32 As Icon
    ' Icon du répertoire référence marqué
    Private _folderIcon48 As Icon
    ' Icon du répertoire référence marqué avec sous-répertoires
    Private _folderOpenIcon As Icon

#Region "Windows.API"

    ''' <summary>
    ''' Declare binds to the Win32 SetFocus in user32, which gives keyboard focus to the window
    ''' whose handle is passed and returns the handle of the window that held focus before, or zero.
    ''' </summary>
    Private Declare Function SetFocus Lib "user32" Alias "SetFocus" (ByVal hwnd As IntPtr) As IntPtr

#End Region

End Class
