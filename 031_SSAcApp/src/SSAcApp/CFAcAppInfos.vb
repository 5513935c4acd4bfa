' Fills a read-only information form with the data source names of the application's connections,
' the application name and version from the registry, the support folder, the licence type and
' terms, and the running AutoCAD release. All of this happens once in the Load handler, and any
' failure is reported in a single message box. The Shown handler then only pumps pending window
' messages. Option Compare Text makes every string comparison here case-insensitive, including the
' ACADVER matching below.
Option Compare Text

#Region " Imports "
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput

Imports System.Windows.Forms
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Imports SSAcShared26r0
Imports MelviBex
#End Region

Namespace SSAcApp
''' <summary>
''' Affiche les informations de l'application
''' </summary>
Public Class CFAcAppInfos

#Region "Evènements du formulaire"
    ''' <summary>
    ''' Initialisations à l'ouverture du formulaire
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' One Try covers every field, so the first exception skips all later fields, but the form
        ' still opens.
        Try

            'ConnectionData OLEDB
            If Not CsApplication.CnData Is Nothing Then
                ' Both data source labels depend only on CnData being set; when it is Nothing,
                ' both labels are cleared.
                ChpDataSource.Text = CsApplication.CnData.DataSource()
                ChpDataSourceCatalogue.Text = CsApplication.CnCatalogue.DataSource()
            Else
                ChpDataSource.Text = String.Empty
                ChpDataSourceCatalogue.Text = String.Empty
            End If

            'Information sur l'application SELREVEL
            ChpName.Text = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSAPPLICATION", "AppName", "SELREVEL", False)
            ' Reads AppVersion as a REG_SZ value with an empty default, so a missing value shows a
            ' blank field rather than failing.
            ChpVersion.Text = CsRegistreApp.GetRegUserApplication_Value("AppVersion", TypeRegValue.REG_SZ, String.Empty.ToString).ToString
            ChpDossier.Text = CsFileFolder.GetCurrentSupportPath

            'Licence
            Dim iTypeLicence As TypeLicence = CsRegistre.GetTypeLicence()
            Dim iTypeCodeLicence As TypeCodeLicence = CsRegistre.GetTypeCodeLicence()

            'Licence
            Select Case iTypeLicence
                ' Each licence type is mapped to a fixed display label; a type with no Case here
                ' leaves ChpTypeLicence unchanged.
                Case TypeLicence.AUCUNE_LICENCE
                    ChpTypeLicence.Text = "Aucune Licence"
                Case TypeLicence.SELREVEL
                    ChpTypeLicence.Text = "SELREVEL"
                Case TypeLicence.DWGCLEANTOOLS
                    ChpTypeLicence.Text = "DwgCleanTools"
                Case TypeLicence.PCTECH
                    ChpTypeLicence.Text = "PC-TECH"
                Case TypeLicence.DEMO
                ' The Or is a bitwise combination, so this Case matches only the combined flag
                ' value, not DEMO or SELREVEL alone.
                Case TypeLicence.DEMO Or TypeLicence.SELREVEL
            End Select

            'Type de Code de License
            Select Case iTypeCodeLicence
                ' Only a rental (LOCATION) licence fills the type label and the expiry date;
                ' PERMANENT leaves both fields untouched.
                Case TypeCodeLicence.PERMANENT
                Case TypeCodeLicence.LOCATION
                    ChpTypeCodeLIcence.Text = "Location"
                    ' The expiry date is shown in the short date format of the current culture,
                    ' and the field is enabled only in this branch.
                    ChpDateExpiration.Text = CsRegistre.GetEcheanceLicence().ToShortDateString
                    ChpDateExpiration.Enabled = True
            End Select

            'Information sur Autocad
            Dim objAcadVersion As Object = Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("ACADVER")
            Dim sAcadVer As String = objAcadVersion.ToString
            ' The raw ACADVER string is matched against known values and mapped to a release name;
            ' any value that is not listed is shown verbatim as a fallback.
            Select Case sAcadVer
                Case "25.0s (LMS Tech)" : ChpAcadName.Text = "AutoCAD 2026"
                Case "24.3s (LMS Tech)" : ChpAcadName.Text = "Autocad 2024"
                Case "24.2s (LMS Tech)" : ChpAcadName.Text = "Autocad 2023"
                Case "24.1s (LMS Tech)" : ChpAcadName.Text = "Autocad 2022"
                Case "24.0s (LMS Tech)" : ChpAcadName.Text = "Autocad 2021"
                Case "23.1s (LMS Tech)" : ChpAcadName.Text = "Autocad 2020"
                Case "23.0s (LMS Tech)" : ChpAcadName.Text = "Autocad 2019"
                Case "22.0s (LMS Tech)" : ChpAcadName.Text = "Autocad 2018"
                Case "21.0s (LMS Tech)" : ChpAcadName.Text = "Autocad 2017"
                Case "20.1s (LMS Tech)" : ChpAcadName.Text = "Autocad 2016"
                Case "20.0s (LMS Tech)" : ChpAcadName.Text = "Autocad 2015"
                Case "19.1s (LMS Tech)" : ChpAcadName.Text = "Autocad 2014"
                Case "19.0s (LMS Tech)" : ChpAcadName.Text = "Autocad 2013"
                Case "18.2s (LMS Tech)" : ChpAcadName.Text = "Autocad 2012"
                Case "18.1s (LMS Tech)" : ChpAcadName.Text = "Autocad 2011"
                Case "18.0s (LMS Tech)" : ChpAcadName.Text = "Autocad 2010"
                Case Else : ChpAcadName.Text = sAcadVer
            End Select
            Dim objAcadUserConfig As Autodesk.AutoCAD.ApplicationServices.UserConfigurationManager = Autodesk.AutoCAD.ApplicationServices.Core.Application.UserConfigurationManager
            ' The version shown is the host's Application.Version, kept separate from the
            ' ACADVER-based name above.
            ChpAcadVersion.Text = Autodesk.AutoCAD.ApplicationServices.Core.Application.Version.ToString

        Catch ex As System.Exception
            ' The error text gives the module name plus ex.Message, so the user can see which
            ' initialisation failed.
            MessageBox.Show("Une erreur c'est produite lors de l'initialisation du Module : CFAppInfo" & vbNewLine & ex.Message, "Erreur d'initialisation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Initialisations à l'ouverture du formulaire
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' DoEvents processes the queued paint messages so the newly shown form draws fully at
        ' once.
        System.Windows.Forms.Application.DoEvents()
    End Sub
#End Region



End Class
End Namespace
