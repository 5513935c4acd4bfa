Imports TelreNex
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CFCadNorm
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Being declared Friend WithEvents, this grid and each control field below can be wired to
    ''' handlers through Handles clauses, and assigning a different control to the field moves those
    ''' handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents GridDbGroupeToAlias As Infragistics.Win.UltraWinGrid.UltraGrid
    ''' <summary>
    ''' Although its name reads like a label, this field is typed as UltraButton, so it raises
    ''' button events such as Click rather than label events.
    ''' </summary>
    Friend WithEvents LblDbLstGroupe As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' The Db edit, delete, add-new and update buttons, together with BtnDbDuplicateGroupe declared
    ''' further down, form one command set attached to GridDbGroupeToAlias.
    ''' </summary>
    Friend WithEvents BtnDbEditGroupe As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnDbDeleteGroupe As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnDbAddNewGroupe As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnDbUpdateGroupe As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnDwgUsePrefixe As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpDwgPrfGrpCadNorm As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpDwgPrfGrpCadNorm As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents GrpDwgPrfGrpLayer As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpDwgPrfGrpLayer As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents GrpDwgPrfGrpAlias As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpDwgPrfGrpAlias As Infragistics.Win.UltraWinEditors.UltraTextEditor
    ''' <summary>
    ''' GridDwgGroupeToAlias and the buttons after it form a second set parallel to the Db grid and
    ''' its buttons, with BtnDwgDuplicateGroupe also declared further down.
    ''' </summary>
    Friend WithEvents GridDwgGroupeToAlias As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents LblDwgLstGroupe As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnDwgEditGroupe As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnDwgDeleteGroupe As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnDwgAddNewGroupe As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnDwgUpdateGroupe As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' Controls on an UltraTabPageControl appear only while that tab is selected, whereas controls
    ''' placed on the UltraTabSharedControlsPage appear on every tab of the control.
    ''' </summary>
    Friend WithEvents TabDb As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents TabPageDbGroupe As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GrpDbPrefixCadNorm As Infragistics.Win.Misc.UltraGroupBox
    ''' <summary>
    ''' Each Db prefix group box pairs a check editor with a text editor, and the same pairing
    ''' repeats for the CadNorm, layer, alias and category prefixes.
    ''' </summary>
    Friend WithEvents CkDbPrefixCadNorm As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChpDbDefPrefixCadNorm As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents GrpDbPrefixStandard As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CkDbPrefixLayer As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChpDbDefPrefixLayer As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents GrpDbPrefixAlias As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CkDbPrefixAlias As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChpDbDefPrefixAlias As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpDwgDefPrefixLayer As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CkDwgPrefixCadNorm As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BtnPurgeDwgAlias As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' ToolStripMenuItem, ToolStripSeparator and ToolStripComboBox entries are displayed only once
    ''' they are placed in the Items collection of a ToolStrip, such as a ContextMenuStrip.
    ''' </summary>
    Friend WithEvents CtxAddGroupe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BtnDwgDuplicateGroupe As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnDbDuplicateGroupe As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GrpDbPrefixCategorie As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CkDbDefPrefixCategorie As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChpDbDefCategorie As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CbFiltreCategorie As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GrpPreference As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpDwgPrefixLayer As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblDefPrefix As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CkUsePrefixLayer As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChpDefaultPreFixLayer As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnAppliquePrefix As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnSynchronise As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CtxAddNewGroupe As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripComboBox exposes its entries through Items and the current choice through
    ''' SelectedItem or SelectedIndex, and SelectedIndex is -1 while nothing is selected.
    ''' </summary>
    Friend WithEvents CtxGrpAliasList As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents CkUseCategoriePrefix As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CtxChangeLineWeigth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxChangeLineType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxDuplicate As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Boolean fields start False, so the form counts as not loaded and free of load errors until
    ''' these are set.
    ''' </summary>
    Private m_FormLoaded As Boolean
    Private m_FormLoadError As Boolean

    Private m_FormShowMode As MelviBex.frmShowMode

    ''' <summary>
    ''' These tooltip helpers start as Nothing until they are assigned, so any member call made on
    ''' them before that throws a NullReferenceException.
    ''' </summary>
    Private uToolTipDbGridCadNorm As ToolTipGridCadNorm
    Private uToolTipDwgGridCadNorm As ToolTipGridCadNorm
    Private uToolTipGridGroupeCadNorm As ToolTipGridGroupeCadNorm

    ''' <summary>
    ''' ObjCFACIColor is also a reference field that stays Nothing until it is assigned.
    ''' </summary>
    Private ObjCFACIColor As CFAciColor

    ''' <summary>
    ''' This starts at zero until a line weight is stored.
    ''' </summary>
    Private m_LineWeight As Integer

    Private m_UsePreFixLayer As Boolean
    Private m_UseCatPreFixLayer As Boolean

    ''' <summary>
    ''' These flags and the status flags further down are plain Booleans with no initializer, so
    ''' they read False until the code sets them.
    ''' </summary>
    Private m_AliasAdded As Boolean
    Private m_GroupeToAliasAdded As Boolean

    ''' <summary>
    ''' Path and file strings start as Nothing. The VB = operator treats Nothing as equal to an
    ''' empty string, but calling a String method on Nothing throws.
    ''' </summary>
    Private m_ImportePath As String
    Private m_ImporteFile As String

    Private m_OptExportTo As CadNormExportTo
    Private m_OptExportReplace As Boolean
    ''' <summary>
    ''' m_OwnerIdent, like the other String fields in this class, starts as Nothing rather than as
    ''' an empty string.
    ''' </summary>
    Private m_OwnerIdent As String

    Private m_ShowMsgChangeAlias As Boolean
    ''' <summary>
    ''' Only text can be stored here, so a cell value that is not a string must be converted to
    ''' String before it is kept.
    ''' </summary>
    Private m_CellOriginalValue As String

    Private m_MajLayerSucess As Boolean
    Private m_DataLoaded As Boolean
    Private m_DataDbChanged As Boolean
    Private m_DataDwgChanged As Boolean
    Private m_DataUpdated As Boolean

    Private m_BaseName As String
    ''' <summary>
    ''' An open OleDbConnection keeps its database connection until Close or Dispose is called on
    ''' it.
    ''' </summary>
    Private m_CnDatas As OleDb.OleDbConnection

    ''' <summary>
    ''' Because the version is held as a String, comparing two versions as strings orders them
    ''' character by character, so "10" sorts before "9".
    ''' </summary>
    Private m_VersionDataBase As String

    Private m_DataType As TelreNex.sTypeDatas

End Class
