Imports System.Data.DataSet
Imports System.Data.OleDb
Imports System.Data.OleDb.OleDbConnection

Imports System.Windows.Forms.Form

Imports MelviBex.ModCom
Imports MelviBex.SQLCom
Imports MelviBex.FctWinNet
Imports TelreNex.ModDatasOleDb

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win.FormattedLinkLabel
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors

Partial Public Class CFClient
#Region "Déclarations"
    ''' <summary>
    ''' Both load flags start as False, because Visual Basic initializes Boolean fields to False
    ''' when the form object is constructed.
    ''' </summary>
    Private m_FormLoaded As Boolean
    Private m_FormLoadError As Boolean
    Private m_FormShowMode As MelviBex.frmShowMode
    Private uToolTip As ToolTipGridsClient

    ''' <summary>
    ''' A Const is fixed at compile time and shared by every instance, so this section name cannot
    ''' vary per form.
    ''' </summary>
    Private Const REG_SECTION_CLIENT As String = "SSCLIENT"

    Private m_GrpDiffHeight As Integer
    Private m_GrpEnabledEvents As Boolean
    Private m_IndexOptionsListe As Integer

    Private m_DefPays As String
    Private m_DefCatégorie As String
    Private m_DefIndice As String

    ''' <summary>
    ''' The client number starts at 0, while the affair identifier is a String and starts as
    ''' Nothing.
    ''' </summary>
    Private m_NoClient As Integer
    Private m_NoAffaire As String
    Private m_Dialogue As Boolean
    Private bEnabled As Boolean
    Private m_SelectViewClient As SelectViewClient
    Private DeleteButton As System.Windows.Forms.ToolStripItem

    ''' <summary>
    ''' This field holds Nothing until a connection is assigned.
    ''' </summary>
    Private CnData As OleDbConnection
    ''' <summary>
    ''' These three data-state flags are independent Booleans, and all are False at construction.
    ''' </summary>
    Private m_DataModified As Boolean
    Private m_DataChanged As Boolean
    Private m_DataUpdated As Boolean

#End Region

End Class
