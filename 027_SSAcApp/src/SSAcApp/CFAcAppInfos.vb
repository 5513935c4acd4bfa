' Fills a read-only information window when the form loads: database source names, application
' name, version and folder, licence type and expiry, and the host AutoCAD release and version.
' Form_Load reads each value in order into its own field, and Form_Shown then lets pending window
' messages run. Option Compare Text makes the string matches below ignore case.
Option Compare Text

Namespace SSAcApp
Public Class CFAcAppInfos

    '----------------------------------------------------
    '---- Chargement de la fenetre de Menu Principal ----
    '----------------------------------------------------

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Steps run in order, so one failing call shows a single error box and leaves every later
        ' field unfilled.
        Try
            '---- Chargement des donnees ----

            ChpDataSource.Text = CsApplication.CnData.DataSource
            ChpDataSourceCatalogue.Text = CsApplication.CnCatalogue.DataSource

            ChpName.Text = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKEY_LOCAL_MACHINE, "SSAPPLICATION", "AppName", "SELREVEL", False)
            ChpVersion.Text = MelviBex.CsRegistreApp.GetRegUserApplication_Value("AppVersion", MelviBex.TypeRegValue.REG_SZ, String.Empty.ToString).ToString
            ChpDossier.Text = MelviBex.CsFileFolder.GetAppPath()

            ' Both licence values are read up front; the two Select blocks below only turn them
            ' into display text.
            Dim _Licence As MelviBex.TypeLicence = MelviBex.CsRegistre.GetTypeLicence
            Dim _TypeCodeLicence As MelviBex.TypeCodeLicence = MelviBex.CsRegistre.GetTypeCodeLicence

            Select Case _Licence
                Case MelviBex.TypeLicence.AucuneLicence : ChpTypeLicence.Text = "Aucune Licence"
                Case MelviBex.TypeLicence.SELREVEL : ChpTypeLicence.Text = "SELREVEL"
                Case MelviBex.TypeLicence.DwgCleanTools : ChpTypeLicence.Text = "DwgCleanTools"
                Case MelviBex.TypeLicence.PC_TECH : ChpTypeLicence.Text = "PC-TECH"
                Case MelviBex.TypeLicence.PC_TECH_VISUALISATION
                Case MelviBex.TypeLicence.PC_TECH_ADMINISTRATION
            End Select

            ' Only a rental (Location) licence fills the code-type field and the expiry date and
            ' enables the date field; any other code type leaves them untouched.
            Select Case _TypeCodeLicence
                Case MelviBex.TypeCodeLicence.Test 'Code Test

                Case MelviBex.TypeCodeLicence.Location
                    ChpTypeCodeLIcence.Text = "Location"
                    ' ToShortDateString follows the current culture's short date pattern, so the
                    ' shown format depends on the machine's settings.
                    ChpDateExpiration.Text = MelviBex.CsRegistre.GetEcheanceLicence.ToShortDateString
                    ChpDateExpiration.Enabled = True
            End Select

            ' Autocad Infos 
            Dim _acadVersion As String = Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("ACADVER").ToString()

            ' The raw ACADVER string is matched exactly, apart from case, against known values to
            ' pick a release name; for example "24.3S (LMS TECH)" still gives "Autocad 2024", and
            ' any unlisted string is shown as it is.
            Select Case _acadVersion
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
                Case Else : ChpAcadName.Text = _acadVersion
            End Select

            Dim _config As Object = Autodesk.AutoCAD.ApplicationServices.Core.Application.UserConfigurationManager
            ' This field shows the running AutoCAD's version object as text, separate from the
            ' release name above.
            ChpAcadVersion.Text = Autodesk.AutoCAD.ApplicationServices.Core.Application.Version.ToString


        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors de l'initialisation du Module : CFAppInfo" & vbCrLf _
                            & ex.Message, "Erreur d'initialisation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    '-------------------------------------------
    '---- Affichage de la fenetre de menu   ----
    '-------------------------------------------

    Private Sub Form_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Handles any window messages still waiting once the form first appears.
        System.Windows.Forms.Application.DoEvents()
    End Sub
End Class
End Namespace
