' Holds the Windows Forms side of a licence dialog built on Infragistics editors: control fields,
' disposal and the constructor. The private fields keep the form's state: a licence manager and
' status, dataset rows, four DataLicenceItem slots with found flags, mail and registry settings,
' FTP connection values and version download details. The constructor must run InitializeComponent
' before any member touches a control field. Two objects, ObjFtpClient and m_DsVersionIdents, are
' created by field initializers, which run before the constructor body.
Imports MelviBex
Imports System.Runtime.InteropServices
Imports MineNor
Imports Microsoft.Win32
Imports System.Net

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CFLicence
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the component container throws,
        ' so the form's own handle is still released.
        Try
            ' When disposing is False the call comes from the finalizer, and managed components
            ' must not be touched; components can also be Nothing if no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new instance to a
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents LblTypeCode As Windows.Forms.Label
    Friend WithEvents CbTypeCodeLicence As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ChpEcheance As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents LblEndDate As Windows.Forms.Label
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents BtnServeur As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblMessage As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpMessage As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents GrpCodeLicence As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CkJustLookRegistre As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BtnActualise As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnRefresh As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblTypeLicence As Windows.Forms.Label
    Friend WithEvents CbTypeLicence As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents LblKey_5 As Windows.Forms.Label
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Ds_Licence As DsLicence
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GrpEmail As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblEmailRemarques As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnSendEmail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpEmailRequestCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblEmailRequestCode As Windows.Forms.Label
    Friend WithEvents ChpRemarque As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnRequestEmail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpFileAttachement As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblFileAttachement As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpPort As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents LblDefaultPort As Windows.Forms.Label
    Friend WithEvents LblPort As Windows.Forms.Label
    Friend WithEvents CbSmtpSecutity As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents CbSmtpAuthentification As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents BtnCopieMessage As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblKey_51 As Windows.Forms.Label

    Dim m_FormLoaded As Boolean
    Dim m_DesabledEvents As Boolean
    Dim ObjLic As CsLicenceManager
    Dim m_LicenceStatus As LicStatus
    Dim m_Ident As String
    Dim m_IdentHold As String
    Dim m_FormatWithSpace As Boolean
    Dim m_OriginalColor As System.Drawing.Color
    Dim m_LicenceXmlFile As String
    Dim m_MailServerName As String
    Dim m_MailServerType As String
    Dim m_SuffixTitle As String
    Dim m_LicenceRow As DsLicence.TblLicenceRow
    Dim m_IdentRow As DsVersionIdents.TblIdentRow
    Dim m_CodesRow As DsVersionIdents.TblCodesRow

    'Données info chargées
    Dim m_DataLicenceServer As DataLicenceItem
    Dim m_DataLicenceFile As DataLicenceItem
    Dim m_DataLicenceRegistre As DataLicenceItem
    Dim m_DataLicenceCurrent As DataLicenceItem
    Dim m_DataLicenceServerFound As Boolean
    Dim m_DataLicenceFileFound As Boolean
    Dim m_DataLicenceRegistreFound As Boolean
    Dim m_ValuesFromRegistre As Boolean

    ''' <summary>
    ''' Win32 system-command message and close command values; declared with Dim, so they are
    ''' per-instance fields rather than constants.
    ''' </summary>
    Dim WM_SYSCOMMAND As Integer = &H112
    Dim SC_CLOSE As Integer = &HF060

    ''' <summary>
    ''' Registry key path and the two value names below are compile-time string constants shared by
    ''' all instances.
    ''' </summary>
    Const REG_KEY_ACCMANAGER As String = "Software\Microsoft\Internet Account Manager"
    Const REG_VALUE_DEFACCOUNT As String = "Default Mail Account"
    Const REG_VALUE_SMTPSERVERNAME As String = "SMTP Server"

    ''' <summary>
    ''' Two mail type labels, plain constants like the registry names above.
    ''' </summary>
    Const REG_VALUE_EMAILTYPE_OUTLOOK As String = "Outlook"
    Const REG_VALUE_EMAILTYPE_SMTP As String = "SMTP"

    ''' <summary>
    ''' These tooltip buttons stay Nothing until assigned, so any code using them first has to
    ''' create them or check for Nothing.
    ''' </summary>
    Dim uToolTipKey_1 As ToolTipEditorButton = Nothing
    Dim uToolTipKey_2 As ToolTipEditorButton = Nothing
    Dim uToolTipKey_3 As ToolTipEditorButton = Nothing
    Dim uToolTipKey_4 As ToolTipEditorButton = Nothing
    Dim uToolTipKey_5 As ToolTipEditorButton = Nothing
    Dim uToolTipSendFrom As ToolTipEditorButton = Nothing
    Dim uToolTipEmailRequestCode As ToolTipEditorButton = Nothing

    Dim uToolTipNom As ToolTipEditorButton = Nothing
    Dim uToolTipAdresse As ToolTipEditorButton = Nothing
    Dim uToolTipCP As ToolTipEditorButton = Nothing
    Dim uToolTipVille As ToolTipEditorButton = Nothing
    Dim m_DirAssembly As String 'Repertoire de DorriRia.exe (Application)
    Dim m_OutlookInstalled As Boolean

    ''' <summary>
    ''' ObjFtpConnect has no instance yet, so its event handlers only fire after something assigns
    ''' it; ObjFtpClient is created during field initialization.
    ''' </summary>
    Dim WithEvents ObjFtpConnect As FtpConnect
    Dim WithEvents ObjFtpClient As FtpClient = New FtpClient()

    ''' <summary>
    ''' FTP connection data, including the user and password, is kept as plain instance strings
    ''' alongside the credential object.
    ''' </summary>
    Dim m_Credential As NetworkCredential
    Dim m_WebClient As FtpWebRequest
    Dim m_FtpBaseAdresse As String
    Dim m_FtpPath As String
    Dim m_FtpUser As String
    Dim m_FtpPass As String

    '20161105_Var_DownloadUpVersion En-tete.
    Dim m_FileDownload As String
    Dim m_PathDownload As String
    Dim m_TempPath As String
    Dim m_XmlFileVersion As String
    ''' <summary>
    ''' The entry list is Nothing until assigned, so callers must create it before adding to it.
    ''' </summary>
    Dim m_DirDetails As System.Collections.Generic.List(Of EntryInfo)

    ''' <summary>
    ''' Current and downloaded version numbers are stored as strings, not numeric versions.
    ''' </summary>
    Dim m_CurVersion As String        'Numero de version courante matériel.
    Dim m_DwnVersion As String        'Numero de version Download.
    Dim m_dwnProcess As FtpProcessStatus  '20161105_Objet FTP.
    Dim m_Cancel As Boolean
    Dim m_DsVersionIdents As DsVersionIdents = New DsVersionIdents

    ''' <summary>
    ''' InitializeComponent has to come first; any constructor code added later that touches a
    ''' control must follow this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
