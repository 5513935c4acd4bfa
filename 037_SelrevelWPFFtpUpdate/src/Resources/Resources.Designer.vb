Option Strict On
Option Explicit On

Imports System

Namespace Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "18.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Partial Public Class Resources
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Contrôle et récup version....
        '''</summary>
        Public Shared ReadOnly Property BtnDwn_Status_CtrlVersion() As String
            Get
                Return ResourceManager.GetString("BtnDwn_Status_CtrlVersion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Recherche de mises à jour....
        '''</summary>
        Public Shared ReadOnly Property BtnDwn_Status_FindInfosMaj() As String
            Get
                Return ResourceManager.GetString("BtnDwn_Status_FindInfosMaj", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Téléchargement de mise à jour AutoCAD....
        '''</summary>
        Public Shared ReadOnly Property Dlg_Version_DWG_MainTitle() As String
            Get
                Return ResourceManager.GetString("Dlg_Version_DWG_MainTitle", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Versions AutoCAD :.
        '''</summary>
        Public Shared ReadOnly Property Dlg_Version_DWG_Status() As String
            Get
                Return ResourceManager.GetString("Dlg_Version_DWG_Status", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Choix de la version :.
        '''</summary>
        Public Shared ReadOnly Property Dlg_Version_LblVersion_Content() As String
            Get
                Return ResourceManager.GetString("Dlg_Version_LblVersion_Content", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Téléchargement de mise à jour SELREVEL....
        '''</summary>
        Public Shared ReadOnly Property Dlg_Version_SELREVEL_MainTitle() As String
            Get
                Return ResourceManager.GetString("Dlg_Version_SELREVEL_MainTitle", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Versions SELREVEL pour Autocad :.
        '''</summary>
        Public Shared ReadOnly Property Dlg_Version_SELREVEL_Status() As String
            Get
                Return ResourceManager.GetString("Dlg_Version_SELREVEL_Status", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à 20XX.
        '''</summary>
        Public Shared ReadOnly Property Frm_Btn20XX_Content() As String
            Get
                Return ResourceManager.GetString("Frm_Btn20XX_Content", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Fermer.
        '''</summary>
        Public Shared ReadOnly Property Frm_BtnClose_Content() As String
            Get
                Return ResourceManager.GetString("Frm_BtnClose_Content", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Fermer la fenêtre actuelle.
        '''</summary>
        Public Shared ReadOnly Property Frm_BtnClose_ToolTip() As String
            Get
                Return ResourceManager.GetString("Frm_BtnClose_ToolTip", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Télécharger.
        '''</summary>
        Public Shared ReadOnly Property Frm_BtnDownload_Content() As String
            Get
                Return ResourceManager.GetString("Frm_BtnDownload_Content", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Téléchargement de la mise à jour.
        '''</summary>
        Public Shared ReadOnly Property Frm_BtnDownLoad_ToolTip() As String
            Get
                Return ResourceManager.GetString("Frm_BtnDownLoad_ToolTip", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Recherche.
        '''</summary>
        Public Shared ReadOnly Property Frm_BtnFind_Content() As String
            Get
                Return ResourceManager.GetString("Frm_BtnFind_Content", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Recherche de version plus à jour.
        '''</summary>
        Public Shared ReadOnly Property Frm_BtnFind_ToolTip() As String
            Get
                Return ResourceManager.GetString("Frm_BtnFind_ToolTip", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Stop.
        '''</summary>
        Public Shared ReadOnly Property Frm_BtnStop_Content() As String
            Get
                Return ResourceManager.GetString("Frm_BtnStop_Content", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Téléchargement de la version 20XX.
        '''</summary>
        Public Shared ReadOnly Property Frm_DownloadVersion2025_ToolTip() As String
            Get
                Return ResourceManager.GetString("Frm_DownloadVersion2025_ToolTip", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Recherche si mise à jour.
        '''</summary>
        Public Shared ReadOnly Property Frm_FindMaj_ToolTip() As String
            Get
                Return ResourceManager.GetString("Frm_FindMaj_ToolTip", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Télécharger :.
        '''</summary>
        Public Shared ReadOnly Property Frm_GrpDownload_Text() As String
            Get
                Return ResourceManager.GetString("Frm_GrpDownload_Text", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Identifiant client :.
        '''</summary>
        Public Shared ReadOnly Property Frm_LblIdent_Text() As String
            Get
                Return ResourceManager.GetString("Frm_LblIdent_Text", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Nombre de fichiers téléchargés :.
        '''</summary>
        Public Shared ReadOnly Property Frm_ProgressBar_Text() As String
            Get
                Return ResourceManager.GetString("Frm_ProgressBar_Text", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Téléchargement des mises à jour....
        '''</summary>
        Public Shared ReadOnly Property Frm_Title() As String
            Get
                Return ResourceManager.GetString("Frm_Title", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Fichier journal de mise à jour du logiciel (*.xml)|*.xml.
        '''</summary>
        Public Shared ReadOnly Property FTP_Mail_DlgEmailFileAttachement_Filter() As String
            Get
                Return ResourceManager.GetString("FTP_Mail_DlgEmailFileAttachement_Filter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Identification du compte.
        '''</summary>
        Public Shared ReadOnly Property FTP_Msg_SendMail_Account_Caption() As String
            Get
                Return ResourceManager.GetString("FTP_Msg_SendMail_Account_Caption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Pas d&apos;identifiant spécifié pour le compte SMTP mail.
        '''Impossible de signaler les informations nécessaires..
        '''</summary>
        Public Shared ReadOnly Property FTP_Msg_SendMail_Account_Text1() As String
            Get
                Return ResourceManager.GetString("FTP_Msg_SendMail_Account_Text1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Veuillez renseigner l&apos;identification du compte SMTP automatique, pour envoyer le rapport automatique de version.
        '''</summary>
        Public Shared ReadOnly Property FTP_Msg_SendMail_Account_Text2() As String
            Get
                Return ResourceManager.GetString("FTP_Msg_SendMail_Account_Text2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Erreur d&apos;envoi du mail.
        '''</summary>
        Public Shared ReadOnly Property FTP_Msg_SendSmtpMail_Error_Caption() As String
            Get
                Return ResourceManager.GetString("FTP_Msg_SendSmtpMail_Error_Caption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Une erreur s&apos;est produite lors de l&apos;envoi du mail..
        '''</summary>
        Public Shared ReadOnly Property FTP_Msg_SendSmtpMail_Error_Text1() As String
            Get
                Return ResourceManager.GetString("FTP_Msg_SendSmtpMail_Error_Text1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à SelreVelNetAddIn.
        '''</summary>
        Public Shared ReadOnly Property FTP_SelrevelNetAddIn() As String
            Get
                Return ResourceManager.GetString("FTP_SelrevelNetAddIn", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Impossible de se connecter. Veuillez signaler votre problème au service support/..
        '''</summary>
        Public Shared ReadOnly Property FtpClient_Msg_ConnectionError_Text() As String
            Get
                Return ResourceManager.GetString("FtpClient_Msg_ConnectionError_Text", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Connection au serveur....
        '''</summary>
        Public Shared ReadOnly Property FtpConnect_ConnectToServer_MsgEvent() As String
            Get
                Return ResourceManager.GetString("FtpConnect_ConnectToServer_MsgEvent", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Identification du client trouvé....
        '''</summary>
        Public Shared ReadOnly Property FtpConnect_IdentFound_MsgEvent() As String
            Get
                Return ResourceManager.GetString("FtpConnect_IdentFound_MsgEvent", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Erreur lors de la lecture de l&apos;identifiant, le client n&apos;est pas identifié....
        '''</summary>
        Public Shared ReadOnly Property FtpConnect_IdentNotFound_MsgEvent() As String
            Get
                Return ResourceManager.GetString("FtpConnect_IdentNotFound_MsgEvent", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Fichier de licence trouvé....
        '''</summary>
        Public Shared ReadOnly Property FtpConnect_LicenceFileFound_MsgEvent() As String
            Get
                Return ResourceManager.GetString("FtpConnect_LicenceFileFound_MsgEvent", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Licence non trouvée.
        '''</summary>
        Public Shared ReadOnly Property FtpConnect_Msg_LicenceFileError_Caption() As String
            Get
                Return ResourceManager.GetString("FtpConnect_Msg_LicenceFileError_Caption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Erreur lors de la lecture du fichier de licence. Le fichier de licence est obligatoire..
        '''</summary>
        Public Shared ReadOnly Property FtpConnect_Msg_LicenceFileError_Text() As String
            Get
                Return ResourceManager.GetString("FtpConnect_Msg_LicenceFileError_Text", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Erreur lors de la lecture du fichier de licence. La licence est obligatoire..
        '''</summary>
        Public Shared ReadOnly Property FtpConnect_Msg_LicenceFileError_Text1() As String
            Get
                Return ResourceManager.GetString("FtpConnect_Msg_LicenceFileError_Text1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Serveur connecté....
        '''</summary>
        Public Shared ReadOnly Property FtpConnect_ServerConnected_MsgEvent() As String
            Get
                Return ResourceManager.GetString("FtpConnect_ServerConnected_MsgEvent", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Erreur de connection au serveur....
        '''</summary>
        Public Shared ReadOnly Property FtpConnect_ServerConnectionError_MsgEvent() As String
            Get
                Return ResourceManager.GetString("FtpConnect_ServerConnectionError_MsgEvent", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Connection au serveur établi....
        '''</summary>
        Public Shared ReadOnly Property FtpConnect_ServerConnectionEstablished_MsgEvent() As String
            Get
                Return ResourceManager.GetString("FtpConnect_ServerConnectionEstablished_MsgEvent", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Pas de connection au serveur....
        '''</summary>
        Public Shared ReadOnly Property FtpConnect_ServerNotConnected_MsgEvent() As String
            Get
                Return ResourceManager.GetString("FtpConnect_ServerNotConnected_MsgEvent", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à En cours....
        '''</summary>
        Public Shared ReadOnly Property FtpConnect_StatusMessage_MasgEvent() As String
            Get
                Return ResourceManager.GetString("FtpConnect_StatusMessage_MasgEvent", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Télécharger.
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_BtnDownload_Text() As String
            Get
                Return ResourceManager.GetString("FtpDwn_BtnDownload_Text", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Rechercher.
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_BtnFind_Text() As String
            Get
                Return ResourceManager.GetString("FtpDwn_BtnFind_Text", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Stop.
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_BtnStop_Text() As String
            Get
                Return ResourceManager.GetString("FtpDwn_BtnStop_Text", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à AutoCAD.
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_Autocad_Txt() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_Autocad_Txt", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à AutoCAD en cours d&apos;utlisation.
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_AutocadInUse_Caption() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_AutocadInUse_Caption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Des dessins sont ouverts ou AutoCAD est exécutable.
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_AutocadInUse_Txt() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_AutocadInUse_Txt", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Choisissez de continuer (avec le risque de perdre les données des dessins actuellement ouvert) ou d&apos;annuler l&apos;installation..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_AutocadInUse_Txt1() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_AutocadInUse_Txt1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Un fichier est obligatoire à l&apos;installation, il est prêt à être installé, veuillez fermer les application en cours, fermer cette fenêtre. Cliquer sur le fichier pour démarrer l&apos;installation de la nouvelle version. Ce fichier est situé dans le dossier &apos;install&apos;. Identification avec les droits administrateurs obligatoire..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_CloseWindowForInstall() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_CloseWindowForInstall", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Erreur de connection au serveur.
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_ConnectionError_Caption() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_ConnectionError_Caption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Fichiers dwgin à jour.
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_DwgInIsUpToDate_Caption() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_DwgInIsUpToDate_Caption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Les nouveaux modèles de dessins et fichiers d&apos;entrée/sortie sont à jours et cohérents..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_DwgInIsUpToDate_Txt() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_DwgInIsUpToDate_Txt", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Erreur lors de la lecture de la version..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_Error_Caption() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_Error_Caption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Erreur lors de la création du fichier temporaire. Impossible de lire le numéro de version..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_Error_Text() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_Error_Text", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Impossible de lire le numéro de version. 
        '''La mise à jour automatique est indisponible..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_GetXmlFileVersion_Text() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_GetXmlFileVersion_Text", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Impossible de lire le numéro de version, la version est inconnue. 
        '''Poursuivre la mise à jour et ignorer le contrôle..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_GetXmlFileVersion_Text1() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_GetXmlFileVersion_Text1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Impossible de lire le numéro de version, Votre version (20{0}) n&apos;est plus compatible avec la licence. 
        '''Impossible de poursuivre la mise à jour. Treize version antérieure à celle prévue dans votre licence sont iterdites..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_GetXmlFileVersion_Text2() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_GetXmlFileVersion_Text2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Voulez-vous les mettres à jour ?.
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_InIsUpToDate_Question_Maj() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_InIsUpToDate_Question_Maj", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Identification du client.
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_NotIdent_Caption() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_NotIdent_Caption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Erreur lors de la lecture du fichier &apos;ident.txt&apos; sur votre compte ftp, 
        '''le client n&apos;est pas identifié..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_NotIdent_Text() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_NotIdent_Text", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Avant de continuer, veuillez signaler votre problème au service support..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_NotIdent_Text1() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_NotIdent_Text1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Mise à jour indisponible.
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_NotMajAviable_Caption() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_NotMajAviable_Caption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Aucunes mise à jour n&apos;est disponible pour votre compte. Pour accéder à une mise à jour, veuillez souscrire au service de mise à jour..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_NotMajAviable_Text() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_NotMajAviable_Text", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Vous pouvez également operer une mise à jour de votre version de SELREVEL à partir du site internet ou contacter le support par mail..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_NotMajAviable_Text1() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_NotMajAviable_Text1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Les fichiers de définitions du plan comptable sont à jour.
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_BrirorenInIsUpToDate_Caption() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_BrirorenInIsUpToDate_Caption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Les nouveaux modèles de dessins et fichiers d&apos;entrée/sortie du plan comptable sont à jours et cohérents..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_BrirorenInIsUpToDate_Txt() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_BrirorenInIsUpToDate_Txt", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à SELREVEL à jour.
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_SelrevelInIsUpToDate_Caption() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_SelrevelInIsUpToDate_Caption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Votre version de SELREVEL est à jour..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_SelrevelInIsUpToDate_Txt() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_SelrevelInIsUpToDate_Txt", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Erreur lors du transfert, le fichier n&apos;a pas pu être téléchargé..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_TransfertError_Text() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_TransfertError_Text", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Le téléchargement de la version a échoué. Téléchargez la mise à jour depuis le site internet, service technique &apos;downloads&apos;.
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Msg_UploadVersion() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Msg_UploadVersion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Automatisme indisponible.
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_GravityNotAviable_Text() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_GravityNotAviable_Text", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Cliquer sur le bouton Fermer pour quitter cette fenêtre..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_ClickClose() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_ClickClose", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Cliquer sur le bouton Rechercher pour demarrer l&apos;opération..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_ClickFind() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_ClickFind", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Suppression du fichier temporaire....
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_DelTempFile() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_DelTempFile", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Suppression du fichier temporaire impossible..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_DelTempFileError() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_DelTempFileError", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Répertoire introuvable....
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_DirectoryNotFound() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_DirectoryNotFound", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Téléchargement annulé....
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_DownloadCanceled() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_DownloadCanceled", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Erreur lors du téléchargement..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_DownloadError() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_DownloadError", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Fin du téléchargement....
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_DownloadFinish() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_DownloadFinish", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Téléchargement de la mise à jour automatique....
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_DownloadGravity() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_DownloadGravity", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Téléchargement annulé, la mise à jour gravité ne peut pas se poursuivre..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_DownloadGravityCanceled() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_DownloadGravityCanceled", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Téléchargement de la mise à jour....
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_DownloadMaj() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_DownloadMaj", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Téléchargement en cours ....
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_DownLoadUpdate() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_DownLoadUpdate", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Fichier introuvable....
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_FileNotFound() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_FileNotFound", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Identification du client....
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_FindIdent() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_FindIdent", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Identification effectuée, votre client est identifié....
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_Ident() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_Ident", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Le fichier du plan comptable, référencé dans la version est à jour, pas de téléchargement..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_IsUpdated() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_IsUpdated", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Pas de connection à la source de données....
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_NotConnection() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_NotConnection", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Aucune donnée, il n&apos;y a rien à télécharger....
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_NotData() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_NotData", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Structure du serveur ftp non conforme..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_NotFtpFolder() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_NotFtpFolder", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Identification du client non aboutie....
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_NotIdent() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_NotIdent", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Mise à jour indisponible. Pour accéder à une mise à jour, veuillez souscrire au service de mise à jour. Vous pouvez également testez une mise à jour manuelle..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_NotMajAviable() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_NotMajAviable", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Fichier d&apos;installation introuvable....
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_NotSetupFile() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_NotSetupFile", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Fichier de lancement des mise à jour, introuvable....
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_NotUpdateFile() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_NotUpdateFile", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Pas d&apos;information sur la version....
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_NotVersionError() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_NotVersionError", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Fichier introuvable ou corrompu..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_NotXmlDataFile() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_NotXmlDataFile", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Fichier de données informatique (*.xml) introuvable....
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_NotXmlFile() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_NotXmlFile", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Aucunes mises à jour n&apos;est disponible pour votre compte..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_NoUpdateAviable() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_NoUpdateAviable", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Vous êtes à jour.
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_NoUpToDate() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_NoUpToDate", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Téléchargement du plan comptable, terminé....
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_NoUpToDate1() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_NoUpToDate1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Fichier d&apos;installation non trouvé . 
        '''Vous pouvez télécharger manuellement la version sur le site internet..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_SetupFileNotFound() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_SetupFileNotFound", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Version inconnue, la mise à jour de votre logiciel n&apos;est pas possible..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_UnknowVersion() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_UnknowVersion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Mise à jour(s) disponible(s)....
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_UpdateAviable() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_UpdateAviable", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Opération annulée. Cliquer sur le bouton Fermer pour quitter cette fenêtre..
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Status_Msg_UpdateCanceled() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Status_Msg_UpdateCanceled", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Mise à jour du logiciel.
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Title_Main() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Title_Main", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Compktable et DWG.
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Title_MainDwgCleanTools() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Title_MainDwgCleanTools", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Plan comptable.
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Title_MainBriroren() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Title_MainBriroren", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à [Inconnue].
        '''</summary>
        Public Shared ReadOnly Property FtpDwn_Title_VersionUnknow() As String
            Get
                Return ResourceManager.GetString("FtpDwn_Title_VersionUnknow", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
