Option Strict On
Option Explicit On

Namespace Resources
    ''' <summary>The licence manager's strings (Resources/Resources.resx); Lic_AC and Lic_RGY are blank placeholders.</summary>
    Public Class Resources
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Selrevel.WPF.Licence.Resources.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Public Shared ReadOnly Property Lic_AC() As String
            Get
                Return ResourceManager.GetString("Lic_AC", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_RGY() As String
            Get
                Return ResourceManager.GetString("Lic_RGY", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_About() As String
            Get
                Return ResourceManager.GetString("Lic_About", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_AddInVersion() As String
            Get
                Return ResourceManager.GetString("Lic_AddInVersion", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_AutocadVersion() As String
            Get
                Return ResourceManager.GetString("Lic_AutocadVersion", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_BuildVersion() As String
            Get
                Return ResourceManager.GetString("Lic_BuildVersion", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_Expire_Le() As String
            Get
                Return ResourceManager.GetString("Lic_Expire_Le", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_GravityVersion() As String
            Get
                Return ResourceManager.GetString("Lic_GravityVersion", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_Licence() As String
            Get
                Return ResourceManager.GetString("Lic_Licence", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_LicenceExpirée() As String
            Get
                Return ResourceManager.GetString("Lic_LicenceExpirée", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_LicenceInvalide() As String
            Get
                Return ResourceManager.GetString("Lic_LicenceInvalide", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_ValideLocation() As String
            Get
                Return ResourceManager.GetString("Lic_ValideLocation", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_VersionEssais_Reste() As String
            Get
                Return ResourceManager.GetString("Lic_VersionEssais_Reste", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_MsgCodesUpdatedAndSaved_Text() As String
            Get
                Return ResourceManager.GetString("Lic_MsgCodesUpdatedAndSaved_Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_MsgCodesUpdated_Caption() As String
            Get
                Return ResourceManager.GetString("Lic_MsgCodesUpdated_Caption", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_MsgCodesUpdated_Text() As String
            Get
                Return ResourceManager.GetString("Lic_MsgCodesUpdated_Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_MsgSaveValuesError_Text() As String
            Get
                Return ResourceManager.GetString("Lic_MsgSaveValuesError_Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_MsgSaveValues_Caption() As String
            Get
                Return ResourceManager.GetString("Lic_MsgSaveValues_Caption", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_MsgSaveValues_Text() As String
            Get
                Return ResourceManager.GetString("Lic_MsgSaveValues_Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_MsgSendMail_Caption() As String
            Get
                Return ResourceManager.GetString("Lic_MsgSendMail_Caption", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_MsgSendMail_Error_Caption() As String
            Get
                Return ResourceManager.GetString("Lic_MsgSendMail_Error_Caption", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_MsgSendMail_Error_Text() As String
            Get
                Return ResourceManager.GetString("Lic_MsgSendMail_Error_Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_MsgSendMail_Outlook_Text1() As String
            Get
                Return ResourceManager.GetString("Lic_MsgSendMail_Outlook_Text1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_MsgSendMail_Outlook_Text2() As String
            Get
                Return ResourceManager.GetString("Lic_MsgSendMail_Outlook_Text2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_MsgSendMail_SMTP_Text1() As String
            Get
                Return ResourceManager.GetString("Lic_MsgSendMail_SMTP_Text1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_MsgSendMail_SMTP_Text2() As String
            Get
                Return ResourceManager.GetString("Lic_MsgSendMail_SMTP_Text2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_MsgSendMail_Text() As String
            Get
                Return ResourceManager.GetString("Lic_MsgSendMail_Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_MsgServerLicenceNotFound_Caption() As String
            Get
                Return ResourceManager.GetString("Lic_MsgServerLicenceNotFound_Caption", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_MsgServerLicenceNotFound_Text() As String
            Get
                Return ResourceManager.GetString("Lic_MsgServerLicenceNotFound_Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_MsgServerLicenceNotFound_Text1() As String
            Get
                Return ResourceManager.GetString("Lic_MsgServerLicenceNotFound_Text1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_Msg_ParameterSmtp_Null_Text1() As String
            Get
                Return ResourceManager.GetString("Lic_Msg_ParameterSmtp_Null_Text1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_Msg_ParameterSmtp_Null_Text2() As String
            Get
                Return ResourceManager.GetString("Lic_Msg_ParameterSmtp_Null_Text2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_SendMail_Subject() As String
            Get
                Return ResourceManager.GetString("Lic_SendMail_Subject", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_TxtMailBody_Adresse() As String
            Get
                Return ResourceManager.GetString("Lic_TxtMailBody_Adresse", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_TxtMailBody_AdresseEmail() As String
            Get
                Return ResourceManager.GetString("Lic_TxtMailBody_AdresseEmail", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_TxtMailBody_CodePostal() As String
            Get
                Return ResourceManager.GetString("Lic_TxtMailBody_CodePostal", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_TxtMailBody_Entreprise() As String
            Get
                Return ResourceManager.GetString("Lic_TxtMailBody_Entreprise", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_TxtMailBody_Ident() As String
            Get
                Return ResourceManager.GetString("Lic_TxtMailBody_Ident", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_TxtMailBody_NoMobile() As String
            Get
                Return ResourceManager.GetString("Lic_TxtMailBody_NoMobile", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_TxtMailBody_NoTel() As String
            Get
                Return ResourceManager.GetString("Lic_TxtMailBody_NoTel", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_TxtMailBody_Nom() As String
            Get
                Return ResourceManager.GetString("Lic_TxtMailBody_Nom", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_TxtMailBody_Prenom() As String
            Get
                Return ResourceManager.GetString("Lic_TxtMailBody_Prenom", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_TxtMailBody_Remarque() As String
            Get
                Return ResourceManager.GetString("Lic_TxtMailBody_Remarque", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_TxtMailBody_RequestCode() As String
            Get
                Return ResourceManager.GetString("Lic_TxtMailBody_RequestCode", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Lic_TxtMailBody_Ville() As String
            Get
                Return ResourceManager.GetString("Lic_TxtMailBody_Ville", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Manager_Msg_DateInvalide() As String
            Get
                Return ResourceManager.GetString("Manager_Msg_DateInvalide", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Manager_Msg_EcheanceDateInvalide() As String
            Get
                Return ResourceManager.GetString("Manager_Msg_EcheanceDateInvalide", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Manager_Msg_EcheanceDateInvalide_Capion() As String
            Get
                Return ResourceManager.GetString("Manager_Msg_EcheanceDateInvalide_Capion", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Manager_Msg_ErrorInfosDeskop() As String
            Get
                Return ResourceManager.GetString("Manager_Msg_ErrorInfosDeskop", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Manager_Msg_FindLicence() As String
            Get
                Return ResourceManager.GetString("Manager_Msg_FindLicence", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Manager_Msg_KeyNotValide() As String
            Get
                Return ResourceManager.GetString("Manager_Msg_KeyNotValide", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Manager_Msg_LicDetectedFromFile() As String
            Get
                Return ResourceManager.GetString("Manager_Msg_LicDetectedFromFile", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Manager_Msg_LicDetectedFromRegistry() As String
            Get
                Return ResourceManager.GetString("Manager_Msg_LicDetectedFromRegistry", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Manager_Msg_LicDetectedFromServer() As String
            Get
                Return ResourceManager.GetString("Manager_Msg_LicDetectedFromServer", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Manager_Msg_NotConnectionInternet() As String
            Get
                Return ResourceManager.GetString("Manager_Msg_NotConnectionInternet", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Manager_Msg_NotDetectLicence() As String
            Get
                Return ResourceManager.GetString("Manager_Msg_NotDetectLicence", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Manager_Msg_TypeCodeLicenceInvalid() As String
            Get
                Return ResourceManager.GetString("Manager_Msg_TypeCodeLicenceInvalid", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Manager_Msg_TypeLicenceInvalid() As String
            Get
                Return ResourceManager.GetString("Manager_Msg_TypeLicenceInvalid", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
