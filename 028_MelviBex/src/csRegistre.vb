Option Compare Text

Imports System.IO

''' <summary>
''' Shared registry helpers. Methods without an X take sKeyName relative to
''' SOFTWARE\SELRILIN\SELREVEL\, unless FullKey is set. X methods are relative to SOFTWARE\SELRILIN\.
''' Failures show a modal message box, which blocks the calling thread, and return a default instead
''' of throwing.
''' </summary>
Public Class CsRegistre

    Public Const REG_APPNAME As String = "SELREVEL"

    Public Const REG_SECTION_APPLICATION As String = "SSAPPLICATION"

    Public Const REG_SECTION_SELREVEL As String = "SELREVEL"
    Public Const REG_SECTION_SSCVSE As String = "SSCVSE"

    Public Const REG_SECTION_SETUP As String = "Setup"

    Public Const REG_SECTION_DATA As String = "Data"

    Public Const REGNET_SECTION_PRFPE As String = "SSPRFPE"
    Public Const REGNET_SECTION_EUSILENT As String = "SSEUSILENT"
    
    ''' <summary>
    ''' Contains a backslash, so it addresses a key nested under SSAPPLICATION and not a separate
    ''' section.
    ''' </summary>
    Public Const REG_SECTION_APPLOADER As String = "SSAPPLICATION\SSACLOADER"

    Public Const REG_SECTION_PERCEMENT As String = "SSPERCEMENT"

    Public Const REG_SECTION_IGH As String = "SSIGH"

    Public Const REG_SECTION_CATALOGUE As String = "SSCATALOGUE"
    Public Const REG_SECTION_CATALOGUE_TABELLE_DEF As String = "SSCATALOGUE\TABELLE_DEF"
    Public Const REG_SECTION_IMPORTDATAS As String = "SSIMPORTDATAS"
    Public Const REG_SECTION_IMPORTCATALOGUE As String = "SSIMPORTCATALOGUE"
    Public Const REG_SECTION_CTRLDATAS As String = "SSCTRLDATAS"
    Public Const REG_SECTION_CTRLREFERENCE As String = "SSCTRLREFERENCE"
    Public Const REG_SECTION_CLEARDATAS As String = "SSCLEARDATAS"
    Public Const REG_SECTION_CHSOL As String = "SSCHSOL"

    Public Const REG_SECTION_OBJET_ETIQUETTE As String = "SSOBJPROPERTIES\ETIQUETTE"

    Public Const REG_SECTION_SYM_ETIQUETTE As String = "SSYMBOLE\ETIQUETTE"

    Public Const REG_SECTION_LAYERS As String = "SSLAYERS"
    Public Const REG_SECTION_LSTDWGBLOCK As String = "SSLSTDWGBLOCK"
    Public Const REG_SECTION_LAYERISOL As String = "SSLAYERISOL"

    Public Const REG_SECTION_INITSSCVS As String = "SSINITSSCVS"

    Public Const REG_SECTION_APPLOADERS As String = "SSAPPLOADERS"

    Public Const REG_SECTION_UPGRADER As String = "SSUPGRADER"

    Public Const REG_SECTION_PREFERENCE As String = "SSPREFERENCE"

    Public Const REG_SECTION_INSERT As String = "SSINSERT"

    Public Const REG_SECTION_OBJPROPERTIES As String = "SSOBJPROPERTIES"

    Public Const REG_VALUE_APPVERSION As String = "AppVersion"

    Public Const REG_KEY_SELRILIN_KEYNAME As String = "SOFTWARE\SELRILIN\"

    ''' <summary>
    ''' The trailing backslash is relied on at GetRegRecent, which appends the sub key with "&amp;"
    ''' and no separator.
    ''' </summary>
    Public Const REG_KEY_SELREVEL_KEYNAME As String = "SOFTWARE\SELRILIN\SELREVEL\"
    ''' <summary>
    ''' Full paths for the FullKey or full-path methods, which skip the application prefix.
    ''' </summary>
    Public Const REG_FULLKEY_SELREVEL_APPLICATION As String = "SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION"

    Public Const REG_KEY_SELREVEL_NET_KEYNAME As String = "SOFTWARE\SELRILIN\SELREVEL NET\"
    Public Const REG_FULLKEY_SELREVEL_NET_APPLICATION As String = "SOFTWARE\SELRILIN\SELREVEL NET\SSAPPLICATION"

    ''' <summary>
    ''' Relative to ClassesRoot; REG_HKCU_KEY_PATH is the matching path under HKEY_CURRENT_USER.
    ''' </summary>
    Public Const REG_KEY_PATH As String = "CLSID\"

    Public Const REG_HKCU_KEY_PATH As String = "SOFTWARE\Classes\CLSID\"

    Public Const REG_KEY_LIC As String = "{E84E32CD-D9AC-4B11-81DD-1A9321CDE8DE}"

    Public Const REG_KEY_FIRST As String = "ProgId"
    Public Const REG_KEY_START As String = "ProgId0"
    Public Const REG_KEY_END As String = "ProgId1"

    Public Const REG_KEY_ACADKEYNAME As String = "SOFTWARE\Autodesk\AutoCAD"
    Public Const REG_VALUE_ACADAPPLICATION As String = "CurVer"
    Public Const REG_VALUE_ACADLOCATION As String = "AcadLocation"
    Public Const REG_VALUE_ACADPRODUCTNAME As String = "ProductName"
    Public Const REG_VALUE_ACADRELEASE As String = "Release"
    Public Const REG_VALUE_ACADSERIALNUMBER As String = "SerialNumber"

    Public Const REG_VALUE_TRUSTEDPATHS As String = "TRUSTEDPATHS"
    Public Const REG_VALUE_SUPPORTPATHS As String = "ACAD"

    Public Const INI_SECTION_TRUSTEDPATHS As String = "TRUSTEDPATHS"
    Public Const INI_SECTION_SUPPORTPATHS As String = "SUPPORTPATHS"

    ''' <summary>
    ''' Used with the X methods, so it resolves under SOFTWARE\SELRILIN rather than under the SELREVEL
    ''' key.
    ''' </summary>
    Public Const REG_SECTION_LICENSE As String = "Licence\SELREVEL"

    ''' <summary>
    ''' Relative paths starting with "..\", so they depend on the base folder they are resolved
    ''' against.
    ''' </summary>
    Public Const DEF_PATH_DATA As String = "..\Data"

    Public Const DEF_PATH_PERCEMENT As String = "..\Bibliothèque\Percement"
    Public Const DEF_PATH_BIBLIO As String = "..\Bibliothèque"
    Public Const DEF_PATH_CATALOGUE As String = "..\Catalogues\2025"
    Public Const DEF_PATH_IMAGES As String = "..\Images"

    Public Const REG_KEY_CADNORM As String = "SSCADNORM"

    Public Const CL_REFGROUPE_NAME As String = "LAYERSXREF"
    Public Const CL_REFARCHI_NAME As String = "XREF_ARCHITECTE"
    Public Const CL_REFNV0_NAME As String = "XREF_NIVEAU_0"
    Public Const CL_REFNV1_NAME As String = "XREF_NIVEAU_1"
    Public Const CL_REFNV2_NAME As String = "XREF_NIVEAU_2"
    Public Const CL_REF0_NAME As String = "XREF_0"

    Public Const REG_KEY_CALIBRAGE As String = "SSCALIBRAGE"


    Public Const REG_KEY_LAYERCONVERTER As String = "SSLAYERCONVERTER"
    Public Const REG_KEY_CLEANEXPORTGIS As String = "SSCLEANEXPORTGIS "

    Public Const REG_VALUE_VERSIONDATABASE As String = "VersionDataBase"
    Public Const REG_DEFVALUE_VERSIONDATABASE As String = "2025.00.00"

    Public Const REG_SECTION_POLYLINE As String = "SSPOLYLINE"

    Public Const REG_SECTION_REFPOINT As String = "SSREFPOINT"

    '-----------------------------------------------------------------

    Public Const DATA_CADNORM_XMLFILENAME As String = "DataCadNorm.cdm"
    Public Const DATA_LYCONVERT_XMLFILENAME As String = "DataLyConvert.cly"
    Public Const DATA_LYISOL_XMLFILENAME As String = "DataLyIsol.ily"

    Public Const DATA_LANGUAGE_XMLFILENAME As String = "SSLanguage.xml"
    Public Const DATA_AWDATAS_XMLFILENAME As String = "SSAwDatas.xml"
    Public Const DATA_ACDATAS_XMLFILENAME As String = "SSAcDatas.xml"
    '-----------------------------------------------------------------

    Private Shared m_LastError As Exception


    ''' <summary>
    ''' Returns the most recent exception caught by most methods here. It is one shared slot for
    ''' every caller and thread; success never clears it, so call ClearLastRegistreError before the
    ''' operation you want to check.
    ''' </summary>
    Public Shared Function GetLastRegistreError() As Exception
        Return m_LastError
    End Function

    Public Shared Sub ClearLastRegistreError()
        m_LastError = Nothing
    End Sub

    '
    ' Renvoie la chaine pour accéder à une sous clé dans le Registre
    '
    ' Paramètres:
    '     ParameterArray : Un tableau contenant les sous clés à mettre bout à bout
    '
    ' Retourne:
    '     La chaine résultat
    '
    ' Remarques :
    Public Shared Function RegKeyCombine(ParameterArray() As String) As String

        Dim StrKey As String = String.Empty

        ' A one-element array returns that element as is. An empty array throws
        ' IndexOutOfRangeException and Nothing throws NullReferenceException, because nothing here
        ' catches them.
        If ParameterArray.Length > 1 Then
            For I As Integer = 0 To (ParameterArray.Length - 1)
                If I = 0 Then
                    StrKey = ParameterArray(0)
                Else
                    StrKey &= "\" & ParameterArray(I)
                End If
            Next
        Else
            StrKey = ParameterArray(0)
        End If

        ' Trim only removes outer whitespace. Replace collapses each doubled backslash where a
        ' part already ends with one. Example: "SOFTWARE\SELRILIN\SELREVEL\" and "SSLAYERS" join to
        ' "SOFTWARE\SELRILIN\SELREVEL\\SSLAYERS", then become "SOFTWARE\SELRILIN\SELREVEL\SSLAYERS".
        ' Three backslashes in a row become two, not one.
        Return StrKey.Trim.Replace("\\", "\")

    End Function

    '
    ' Renvoie la chaine pour accéder à une sous clé dans le Registre
    '
    ' Parametres:
    '     Key1 : Sous clé 1
    '     Key2 : Sous clé 2
    '
    ' Retourne:
    '     La chaine résultat
    '
    ' Remarques :
    Public Shared Function RegKeyCombine(Key1 As String, Key2 As String) As String

        Return String.Concat(Key1, "\", Key2).Trim.Replace("\\", "\")

    End Function

    '
    ' Renvoie la chaine pour accéder à une sous clé dans le Registre
    '
    ' Parametres:
    '     Key1 : Sous clé 1
    '     Key2 : Sous clé 2
    '     Key3 : Sous clé 3
    '
    ' Retourne:
    '     La chaine résultat
    '
    ' Remarques :
    Public Shared Function RegKeyCombine(Key1 As String, Key2 As String, Key3 As String) As String

        Return String.Concat(Key1, "\", Key2, "\", Key3).Trim.Replace("\\", "\")

    End Function

    '
    ' Renvoie la chaine pour accéder à une sous clé dans le Registre
    '
    ' Parametres:
    '     Key1 : Sous clé 1
    '     Key2 : Sous clé 2
    '     Key3 : Sous clé 3
    '     Key4 : Sous clé 4
    '
    ' Retourne:
    '     La chaine résultat
    '
    ' Remarques :
    Public Shared Function RegKeyCombine(Key1 As String, Key2 As String, Key3 As String, Key4 As String) As String

        Return String.Concat(Key1, "\", Key2, "\", Key3, "\", Key4).Trim.Replace("\\", "\")

    End Function

    '
    ' Renvoie la racine de application pour une valeur donée
    '
    ' Parametres:
    '     sValueName : nom de la valeur
    ' Retourne:
    '     RegRootKey.HKEY_CURRENT_USER : CLSID_ROOT ou SOFTWARE 
    ' Remarques :
    Public Shared Function GetRootKeyApplication(sValueName As String) As RegRootKey

        ' The user hive wins only if the value exists there. Otherwise HKEY_LOCAL_MACHINE is
        ' returned, even if the value is absent there as well.
        If ExistValue(RegRootKey.HKEY_CURRENT_USER, CsRegistre.REG_SECTION_APPLICATION, sValueName) Then

            Return RegRootKey.HKEY_CURRENT_USER

        Else

            Return RegRootKey.HKEY_LOCAL_MACHINE

        End If

    End Function

    '
    ' Renvoie la clé racine pour les clés de l'application
    '
    ' Paramètres:
    '     RootKey : Racine dans laquelle cherher(HKCU ou HKLM)
    ' Retourne:
    '     Une chaine de caractère (paht complet sans la racine) de la clé trouvée ou une chaine vide
    ' Remarques :
    Public Shared Function GetRegAppRacine(ByVal RootKey As RegRootKey) As String 'ApplicationKeyRacine

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        Dim StrResult As String = String.Empty

        Dim StrKey As String = REG_KEY_SELREVEL_KEYNAME

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(StrKey, False)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(StrKey, False)
                    If Reg Is Nothing Then
                        ' For HKEY_CURRENT_USER the base key is created when missing. Every method
                        ' that builds its path through GetRegAppRacine therefore writes to
                        ' HKEY_CURRENT_USER, even when it only reads. HKEY_LOCAL_MACHINE is never
                        ' created here.
                        Reg = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(StrKey, True)
                    End If
            End Select

            ' The result is StrKey when the key opened and an empty string otherwise, which
            ' includes a RootKey other than the two handled cases.
            If Not Reg Is Nothing Then
                StrResult = StrKey
            End If


        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "GetRegAppRacine", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' After an exception the base path is still returned, so callers go on with the normal
            ' path instead of an empty one.
            StrResult = StrKey
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try


        Return (StrResult)
    End Function

    '
    ' Teste si une clé complete(Racine/ClefComplete) existe
    '
    ' Paramètres:
    '     RootKey : Racine dans laquelle cherher(HKCU ou HKLM)
    '     FullKeyName:Clé complete à chercher
    ' Retourne:
    '     True :Trouvé 
    '     False Non trouvé
    ' Remarques :
    Public Shared Function ExistFullKey(ByVal RootKey As RegRootKey, FullKeyName As String) As Boolean

        ' FullKeyName is taken from the hive root as given, with no application prefix. Any
        ' RootKey other than the two handled cases returns False.
        Dim Reg As Microsoft.Win32.RegistryKey = Nothing

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(FullKeyName, False)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(FullKeyName, False)
            End Select

            Return Reg IsNot Nothing

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "ExistFullKey", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try


    End Function

    '
    ' Teste si une clé KeyNAme existe
    '
    ' Paramètres:
    '     RootKey : Racine dans laquelle cherher(HKCU ou HKLM)
    '     KeyName:Clé à chercher(partie commune des clés Application ou Setup
    ' Retourne:
    '     True :Trouvé 
    '     False Non trouvé
    ' Remarques :
    Public Shared Function ExistKey(ByVal RootKey As RegRootKey, KeyName As String) As Boolean

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        ' KeyName is relative to the application key, for example "SSLAYERS" gives
        ' SOFTWARE\SELRILIN\SELREVEL\SSLAYERS. Use ExistFullKey for a path from the hive root.
        Dim FullKeyName As String = RegKeyCombine(CsRegistre.GetRegAppRacine(RootKey), KeyName)


        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(FullKeyName, False)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(FullKeyName, False)
            End Select

            Return Reg IsNot Nothing

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "ExistKey", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try


    End Function

    '
    ' Teste si la valeur ValueName de la clé KeyNAme existe
    '
    ' Paramètres:
    '     RootKey : Racine dans laquelle cherher(HKCU ou HKLM)
    '     KeyName:Clé à chercher(partie commune des clés Application ou Setup
    '     ValueName:Valeur à chercher
    '     FullKey: si KeyName est une sous clé complete 
    ' Retourne:
    '     True :Trouvé 
    '     False Non trouvé
    ' Remarques :
    Public Shared Function ExistValue(ByVal RootKey As RegRootKey, sKeyName As String, sValueName As String, Optional FullKey As Boolean = False) As Boolean

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        Dim FullKeyName As String = RegKeyCombine(CsRegistre.GetRegAppRacine(RootKey), sKeyName)

        ' With FullKey set, sKeyName is used from the hive root. GetRegAppRacine has still run
        ' first, so the user base key may have been created anyway.
        If FullKey Then
            FullKeyName = sKeyName
        End If

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(FullKeyName, False)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(FullKeyName, False)
            End Select

            If Reg IsNot Nothing Then
                ' A value that exists but holds an empty string still counts as present, since
                ' only a missing value gives Nothing.
                If Reg.GetValue(sValueName) IsNot Nothing Then
                    Return True
                End If
            End If

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "ExistValue", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try

        Return False

    End Function

    '
    ' Renvoie la valeur du Registre pour une clé Type REG_SZ
    '
    ' Paramètres:
    '     RootKey:Racine dans laquelle cherher(HKCU ou HKLM)
    '     KeyName:Clé à chercher(partie commune des clés Application ou Setup
    '     ValueName:Valeur à chercher
    '     FullKey: si KeyName est une sous clé complete 

    ' Retourne:
    '     Une chaine de caractère
    '
    ' Remarques :
    Public Shared Function GetRegSZ(ByVal RootKey As RegRootKey, sKeyName As String, sValueName As String, Optional FullKey As Boolean = False) As String

        Dim Result As String = String.Empty
        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        Dim FullKeyName As String = RegKeyCombine(CsRegistre.GetRegAppRacine(RootKey), sKeyName)

        If FullKey Then
            FullKeyName = sKeyName
        End If

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(FullKeyName, False)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(FullKeyName, False)
            End Select

            If Not Reg Is Nothing Then
                ' CStr converts a REG_DWORD to its decimal text, for example 5 gives "5". A
                ' REG_MULTI_SZ or binary value throws InvalidCastException, which shows a message
                ' box and returns "".
                Result = CStr(Reg.GetValue(sValueName, String.Empty))
            End If


        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "GetRegSZ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try

        Return Result

    End Function

    '
    ' Renvoie la valeur du Registre pour une clé Type REG_SZ
    '
    ' Paramètres:
    '     RootKey:Racine dans laquelle cherher(HKCU ou HKLM)
    '     KeyName:Clé à chercher(partie commune des clés Application ou Setup
    '     ValueName:Valeur à chercher
    '     sDefautValue:Valeur par defaut si non trouvé(valeur modifiable)
    '     DefautValueIsEmpty : Vrai si la valeur lue est une chaine vide renvoyer la valeur par defaut
    ' Retourne:
    '     Une chaine de caractère
    '
    ' Remarques :
    Public Shared Function GetRegSZ(ByVal RootKey As RegRootKey, sKeyName As String, sValueName As String, sDefautValue As String, Optional DefautValueIsEmpty As Boolean = False) As String

        ' This overload has no FullKey parameter, so sKeyName is always relative to the
        ' application key. A call with a String fourth argument selects this overload; a Boolean
        ' fourth argument selects the other one.
        Dim Result As String = String.Empty
        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        Dim FullKeyName As String = RegKeyCombine(CsRegistre.GetRegAppRacine(RootKey), sKeyName)

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(FullKeyName, False)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(FullKeyName, False)
            End Select

            If Not Reg Is Nothing Then
                Result = CStr(Reg.GetValue(sValueName, sDefautValue))
            Else
                Result = sDefautValue
            End If

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "GetRegSZ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Result = sDefautValue
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try
        'si True on renvoie la valeur par defaut
        If DefautValueIsEmpty AndAlso Result = String.Empty Then
            ' With DefautValueIsEmpty set, a stored empty string is also replaced by the default,
            ' for example "" with a default of "..\Data" returns "..\Data".
            Return sDefautValue
        End If

        Return Result

    End Function

    '
    ' Charge d'une Valeur pour une clé Type REG_SZ
    '
    ' Paramètres:
    '     RootKey:Racine dans laquelle cherher(HKCU ou HKLM)
    '     KeyName:Clé à chercher(partie commune des clés Application ou Setup
    '     ValueName:Valeur à modifier
    '     sValue: Valeur à charger
    '     FullKey: si KeyName est une sous clé complete 
    ' Retourne:
    '     True charge effectuée
    '     False erreur rencontrée
    ' Remarques :
    Public Shared Function SetRegSZ(ByVal RootKey As RegRootKey, sKeyName As String, sValueName As String, sValue As String, Optional FullKey As Boolean = False) As Boolean

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        Dim FullKeyName As String = RegKeyCombine(CsRegistre.GetRegAppRacine(RootKey), sKeyName)
        If FullKey Then
            FullKeyName = sKeyName
        End If

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    ' CreateSubKey builds every missing level of the path. Writing under
                    ' HKEY_LOCAL_MACHINE normally needs elevation; without it the exception
                    ' becomes a message box and False.
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(FullKeyName, True)
                    If Reg Is Nothing Then
                        Reg = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(FullKeyName)
                    End If
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(FullKeyName, True)
                    If Reg Is Nothing Then
                        Reg = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(FullKeyName)
                    End If
            End Select

            If Not Reg Is Nothing Then
                ' A String is stored as REG_SZ. A Nothing sValue makes SetValue throw, which
                ' becomes a message box and False.
                Reg.SetValue(sValueName, sValue)
                Return True
            End If

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "SetRegSZ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try


        Return False

    End Function

    '
    ' Renvoie la valeur du Registre pour une clé Type REG_DWORD
    '
    ' Paramètres:
    '     RootKey:Racine dans laquelle cherher(HKCU ou HKLM)
    '     KeyName:Clé à lire(partie commune des clés Application ou Setup
    '     ValueName:Valeur à lire
    '     IntDefautValue:Valeur par defaut si non trouvé
    '     FullKey: si KeyName est une sous clé complete 
    ' Retourne:
    '     Une valeur Integer
    '
    ' Remarques :
    Public Shared Function GetRegDWORD(ByVal RootKey As RegRootKey, sKeyName As String, sValueName As String, IntDefautValue As Integer, Optional FullKey As Boolean = False) As Integer

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        Dim FullKeyName As String = RegKeyCombine(CsRegistre.GetRegAppRacine(RootKey), sKeyName)

        If FullKey Then
            FullKeyName = sKeyName
        End If

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(FullKeyName, False)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(FullKeyName, False)
            End Select
            If Not Reg Is Nothing Then
                ' CInt also converts numeric REG_SZ text, for example "12" gives 12. Text that is
                ' not a number, or a REG_QWORD above Int32.MaxValue, throws and falls back to
                ' IntDefautValue.
                Return CInt(Reg.GetValue(sValueName, IntDefautValue))
            Else
                Return IntDefautValue
            End If

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "GetRegDWORD", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return IntDefautValue
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try

     
    End Function

    '
    ' Charge d'une Valeur pour une clé Type REG_DWORD
    '
    ' Paramètres:
    '     RootKey:Racine dans laquelle cherher(HKCU ou HKLM)
    '     KeyName:Clé à chercher(partie commune des clés Application ou Setup
    '     ValueName:Valeur à modifier
    '     IntValue: Valeur à charger
    '     FullKey: si KeyName est une sous clé complete 
    ' Retourne:
    '     True charge effectuée
    '     False erreur rencontrée
    ' Remarques :
    Public Shared Function SetRegDWORD(ByVal RootKey As RegRootKey, sKeyName As String, sValueName As String, IntValue As Integer, Optional FullKey As Boolean = False) As Boolean

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        Dim FullKeyName As String = RegKeyCombine(CsRegistre.GetRegAppRacine(RootKey), sKeyName)
        If FullKey Then
            FullKeyName = sKeyName
        End If
        Try
            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(FullKeyName, True)
                    If Reg Is Nothing Then
                        Reg = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(FullKeyName)
                    End If
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(FullKeyName, True)
                    If Reg Is Nothing Then
                        Reg = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(FullKeyName)
                    End If
            End Select

            If Not Reg Is Nothing Then
                ' An Integer passed to SetValue is stored as REG_DWORD.
                Reg.SetValue(sValueName, IntValue)
                Return True
            End If

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "SetRegDWORD", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try

        Return False

    End Function

    ''' <summary>
    ''' Renvoie la valeur du Registre pour une clé Type REG_QWORD
    ''' </summary>
    ''' <param name="RootKey"></param>
    ''' <param name="sKeyName"></param>
    ''' <param name="sValueName"></param>
    ''' <param name="DefautValue"></param>
    ''' <returns></returns>
    Public Shared Function GetRegQWORD(ByVal RootKey As RegRootKey, sKeyName As String, sValueName As String, DefautValue As Long) As Long

        ' No FullKey parameter: sKeyName is always relative to the application key.
        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        Dim FullKeyName As String = RegKeyCombine(CsRegistre.GetRegAppRacine(RootKey), sKeyName)

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(FullKeyName, False)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(FullKeyName, False)
            End Select
            If Not Reg Is Nothing Then
                ' CLng accepts REG_QWORD, REG_DWORD, or numeric text.
                Return CLng(Reg.GetValue(sValueName, DefautValue))
            Else
                Return DefautValue
            End If

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "GetRegDWORD", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return DefautValue
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try
    End Function

    '
    ' Renvoie la valeur du Registre pour une clé Type REG_DWORD (une valeur BOOL 0 ou 1)
    '
    ' Paramètres:
    '     RootKey:Racine dans laquelle cherher(HKCU ou HKLM)
    '     KeyName:Clé à lire(partie commune des clés Application ou Setup
    '     ValueName:Valeur à lire
    '     DefautValue:Valeur par defaut si non trouvé
    ' Retourne:
    '     True pour 1 False pour 0
    '
    ' Remarques :
    Public Shared Function GetRegBOOL(ByVal RootKey As RegRootKey, sKeyName As String, sValueName As String, DefautValue As Boolean) As Boolean

        Dim Valeur As Boolean
        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        Dim FullKeyName As String = RegKeyCombine(CsRegistre.GetRegAppRacine(RootKey), sKeyName)

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(FullKeyName, False)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(FullKeyName, False)
            End Select
            If Not Reg Is Nothing Then
                ' Only a stored 1 reads as True; 0, 2 and any other number give False. A missing
                ' value reads as DefautValue.
                If CInt(Reg.GetValue(sValueName, If(DefautValue, 1, 0))) = 1 Then
                    Valeur = True
                End If
            Else
                Valeur = DefautValue
            End If

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "GetRegDWORD", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Valeur = DefautValue
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try

        Return Valeur

    End Function

    '
    ' Charge d'une Valeur pour une clé Type REG_DWORD (Type bool)
    '
    ' Paramètres:
    '     RootKey:Racine dans laquelle cherher(HKCU ou HKLM)
    '     KeyName:Clé à lire(partie commune des clés Application ou Setup
    '     ValueName:Valeur à lire
    '     BoolValue:Valeur à charger
    '     FullKey: si KeyName est une sous clé complete 
    ' Retourne:
    '     True pour 1 False pour 0
    '
    ' Remarques :
    Public Shared Function SetRegBOOL(ByVal RootKey As RegRootKey, sKeyName As String, sValueName As String, BoolValue As Boolean, Optional FullKey As Boolean = False) As Boolean

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        Dim Valeur As Integer
        Dim FullKeyName As String = RegKeyCombine(CsRegistre.GetRegAppRacine(RootKey), sKeyName)
        If FullKey Then
            FullKeyName = sKeyName
        End If
        Try
            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(FullKeyName, True)
                    If Reg Is Nothing Then
                        Reg = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(FullKeyName)
                    End If
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(FullKeyName, True)
                    If Reg Is Nothing Then
                        Reg = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(FullKeyName)
                    End If
            End Select

            If Not Reg Is Nothing Then
                If BoolValue Then
                    Valeur = 1
                Else
                    Valeur = 0
                End If

                ' The Boolean is stored as a DWORD 1 or 0, which is the format GetRegBOOL and
                ' GetXRegBOOL test for.
                Reg.SetValue(sValueName, Valeur)
                Return True
            End If

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "SetRegDWORD", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try

        Return False
    End Function

    '
    ' Renvoie la valeur du Registre pour une clé Type REG_SZ
    '
    ' Paramètres:
    '     RootKey:Racine dans laquelle cherher(HKCU ou HKLM)
    '     KeyName:Clé à chercher(partie commune des clés Application ou Setup
    '     ValueName:Valeur à chercher
    ' Retourne:
    '     Une valeur de type Double
    '
    ' Remarques :
    Public Shared Function GetRegDouble(ByVal RootKey As RegRootKey, sKeyName As String, sValueName As String, DblDefautValue As Double, Optional FullKey As Boolean = False) As Double

        Dim Result As Double

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        ' The default is passed as text so that the missing-value path goes through the same CDbl
        ' parse as a stored REG_SZ.
        Dim ValueStrDouble As String = DblDefautValue.ToString
        Dim FullKeyName As String = RegKeyCombine(CsRegistre.GetRegAppRacine(RootKey), sKeyName)

        If FullKey Then
            FullKeyName = sKeyName
        End If

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(FullKeyName, False)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(FullKeyName, False)
            End Select

            If Not Reg Is Nothing Then
                ' CDbl parses with the current culture, matching SetRegDouble. A value written as
                ' "1,5" under a comma-decimal culture does not read back as 1.5 under a
                ' point-decimal one.
                Result = CDbl(Reg.GetValue(sValueName, ValueStrDouble))
            Else
                Result = DblDefautValue
            End If


        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "GetRegDouble", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Result = DblDefautValue
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try

        Return Result

    End Function

    '
    ' Charge d'une Valeur pour une clé Type RREG_SZ de typ double
    '
    ' Paramètres:
    '     RootKey:Racine dans laquelle cherher(HKCU ou HKLM)
    '     KeyName:Clé à chercher(partie commune des clés Application ou Setup
    '     ValueName:Valeur à modifier
    '     DblValue: Valeur à charger
    '     FullKey: si KeyName est une sous clé complete 
    ' Retourne:
    '     True charge effectuée
    '     False erreur rencontrée
    ' Remarques :
    Public Shared Function SetRegDouble(ByVal RootKey As RegRootKey, sKeyName As String, sValueName As String, DblValue As Double, Optional FullKey As Boolean = False) As Boolean

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        Dim FullKeyName As String = RegKeyCombine(CsRegistre.GetRegAppRacine(RootKey), sKeyName)
        If FullKey Then
            FullKeyName = sKeyName
        End If

        Try
            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(FullKeyName, True)
                    If Reg Is Nothing Then
                        Reg = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(FullKeyName)
                    End If
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(FullKeyName, True)
                    If Reg Is Nothing Then
                        Reg = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(FullKeyName)
                    End If
            End Select

            If Not Reg Is Nothing Then
                ' Stored as REG_SZ text in the current culture, for example 1.5 becomes "1,5"
                ' under a French culture.
                Reg.SetValue(sValueName, DblValue.ToString)
                Return True
            End If

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "SetRegDouble", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try


        Return False

    End Function

    '
    ' Renvoie la valeur du Registre pour une clé  
    '
    ' Paramètres:
    '     RootKey:Racine dans laquelle cherher(HKCU ou HKLM)
    '     KeyName:Clé à chercher(partie commune des clés Application ou Setup
    '     ValueName:Valeur à chercher
    ' Retourne:
    '    Arraylist Contenant la liste des valeurs
    ' Remarques :
    Public Shared Function GetRegRecent(ByVal sKeyName As String) As ArrayList
        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        Dim li As String()
        Dim Result As New ArrayList
        Dim StrKey As String = RegKeyCombine(CsRegistre.GetRegAppRacine(RegRootKey.HKEY_CURRENT_USER), sKeyName)

        Try
            ' The base key returned for HKEY_CURRENT_USER ends with a backslash, so plain "&"
            ' gives a valid path with no separator added, for example "SOFTWARE\SELRILIN\SELREVEL\" &
            ' "SSLAYERS". If GetRegAppRacine returns an empty string, only sKeyName is opened from
            ' the hive root.
            Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(CsRegistre.GetRegAppRacine(RegRootKey.HKEY_CURRENT_USER) & sKeyName, False)
            If Not Reg Is Nothing Then
                li = Reg.GetValueNames

                If li.Length > 0 Then
                    For I As Integer = 0 To li.Length - 1

                        ' Each entry reopens the key through GetRegSZ, and entries follow the
                        ' order of GetValueNames. A missing key returns an empty list.
                        Result.Add(GetRegSZ(RegRootKey.HKEY_CURRENT_USER, sKeyName, li(I), "", False))

                    Next
                End If
                Return Result

            Else
                Return Result


            End If

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "GetRegRecent", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Result
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try


    End Function

    '
    ' Enregistre dans le registre une valeur  
    '
    ' Paramètres:
    '     sKeyName:Clé à chercher(partie commune des clés Application ou Setup
    '     sValue:valeur
    '     IntMaxRecent:le nombre maxi de recent
    ' Retourne:
    '     True or False
    ' Remarques :
    Public Shared Function SetRegRecent(sKeyName As String, sValue As String, MaxRecent As Integer) As Boolean
        'On ne stocke pas les valeurs vide !
        If sValue.Trim = "" Then Return True

        ' An empty or blank sValue returns True without touching the registry. A Nothing sValue
        ' throws on Trim, which runs before the Try block.
        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        Dim li As String()
        Dim Result As New ArrayList
        Dim StrKey As String = RegKeyCombine(CsRegistre.GetRegAppRacine(RegRootKey.HKEY_CURRENT_USER), sKeyName)

        ' A MaxRecent of zero or less is raised to 1, so at least the newest value is always
        ' written.
        If MaxRecent < 1 Then MaxRecent = 1 ' au cas ou

        Try
            Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(StrKey, True)

            If Reg Is Nothing Then 'La clé n'existe pas on la crée !
                Reg = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(StrKey)
            End If

            If Not Reg Is Nothing Then
                li = Reg.GetValueNames

                If li.Length > 0 Then
                    For I As Integer = 0 To li.Length - 1
                        Result.Add(GetRegSZ(RegRootKey.HKEY_CURRENT_USER, sKeyName, li(I), "", False))
                    Next
                    ' ArrayList.Contains uses String.Equals, which is ordinal and case sensitive
                    ' despite Option Compare Text, so "C:\A" and "c:\a" are kept as two entries.
                    ' An entry already in the list is not moved to the front; the list is left
                    ' unchanged.
                    If Not Result.Contains(sValue) Then

                        ' The list is rebuilt with the new value first, then the old values in the
                        ' order GetValueNames returned them. Example: Recent0="A", Recent1="B",
                        ' new value "C" and MaxRecent=2 gives Recent0="C", Recent1="A"; "B" is
                        ' dropped.
                        Result.Clear()
                        Result.Add(sValue)
                        For I As Integer = 0 To li.Length - 1
                            Result.Add(GetRegSZ(RegRootKey.HKEY_CURRENT_USER, sKeyName, li(I), "", False))
                        Next


                        'suppression des valeurs
                        DeleteRegValues(RegRootKey.HKEY_CURRENT_USER, sKeyName)
                        'on ajoute nos recents
                        If Result.Count >= MaxRecent Then
                            ' Values are written back as Recent0 to RecentN-1 after every old
                            ' value name has been deleted. Names that did not follow the RecentN
                            ' pattern therefore come back renamed.
                            For I As Integer = 0 To MaxRecent - 1
                                Reg.SetValue("Recent" & I.ToString, Result(I))
                            Next
                        Else
                            For I As Integer = 0 To Result.Count - 1
                                Reg.SetValue("Recent" & I.ToString, Result(I))
                            Next
                        End If


                    Else
                        'Pas de doublons

                    End If
                Else
                    ' An empty key just receives the value as Recent0, whatever MaxRecent is.
                    Reg.SetValue("Recent0", sValue)
                End If

                Return True

            End If


        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "GetRegRecent", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try

    End Function

    '
    ' Efface une valeur dans le Registre
    '
    ' Paramètres:
    '     RootKey : Racine 
    '     sKeyName:Clé à chercher(partie commune des clés Application ou Setup
    '     sValueName:Valeur à effacer
    ' Retourne:
    '     True Effacement OK
    '     False Erreur
    '
    ' Remarques :
    Public Shared Function DeleteRegValue(ByVal RootKey As RegRootKey, sKeyName As String, sValueName As String) As Boolean

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    ' Path.Combine adds no separator because the base path ends with a backslash.
                    ' A rooted sKeyName starting with "\" replaces the base entirely.
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(Path.Combine(CsRegistre.GetRegAppRacine(RootKey), sKeyName), True)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Path.Combine(CsRegistre.GetRegAppRacine(RootKey), sKeyName), True)
            End Select

            If Not Reg Is Nothing Then
                ' With throwOnMissingValue False, a value that does not exist still returns True.
                ' Only a missing key or an error returns False.
                Reg.DeleteValue(sValueName, False)
                Return True
            End If


        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "DeleteRegValues", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try

        Return False

    End Function

    '
    ' Efface une valeur dans le Registre
    '
    ' Paramètres:
    '     RootKey : Racine 
    '     sFullKeyName:Clé complete 
    '     sValueName:Valeur à effacer
    ' Retourne:
    '     True Effacement OK
    '     False Erreur
    '
    ' Remarques :
    Public Shared Function DeleteFullRegValue(ByVal RootKey As RegRootKey, sFullKeyName As String, sValueName As String) As Boolean

        ' sFullKeyName is taken from the hive root, with no application prefix.
        Dim Reg As Microsoft.Win32.RegistryKey = Nothing

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(sFullKeyName, True)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(sFullKeyName, True)
            End Select

            If Not Reg Is Nothing Then
                Reg.DeleteValue(sValueName, False)
                Return True
            End If


        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "DeleteRegValue", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try

        Return False

    End Function


    '
    ' Teste si une sous-clé  existe, si oui elle la detruit
    '
    ' Paramètres:
    '     RootKey : Racine dans laquelle cherher(HKCU ou HKLM)
    '     KeyName:Clé à chercher(partie commune des clés Application ou Setup)
    '     SubKeyName:Sous-clé a détruire
    ' Retourne:
    '     True :sous clé effacee(test on existe ou pas!)
    '     False Non trouvé ou erreur
    ' Remarques :
    Public Shared Function DeleteRegSubKey(ByVal RootKey As RegRootKey, sKeyName As String, sSubKeyName As String) As Boolean

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        Dim FullKeyName As String = String.Empty

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    ' sKeyName is a full path from the hive root, unlike most methods here, which
                    ' add the application prefix.
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(sKeyName, True)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(sKeyName, True)
            End Select

            If Not Reg Is Nothing Then
                FullKeyName = System.IO.Path.Combine(sKeyName, sSubKeyName)
                ' The whole subtree is removed. With throwOnMissingSubKey False, an absent subkey
                ' still returns True.
                Reg.DeleteSubKeyTree(sSubKeyName, False)
                Return True
            End If

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & FullKeyName, "DeleteRegSubKey", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try

       
        Return False

    End Function

    '
    ' Efface toutes les valeurs d'une clé
    '
    ' Paramètres:
    '     sKeyName:Clé à chercher(partie commune des clés Application ou Setup)
    ' Retourne:
    '     True effacement effectué
    '     False Erreur
    '
    ' Remarques :
    Public Shared Function DeleteRegValues(ByVal RootKey As RegRootKey, sKeyName As String) As Boolean

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        Dim li As New ArrayList
        Dim ValueName As String()
        Dim StrKey As String = RegKeyCombine(CsRegistre.GetRegAppRacine(RootKey), sKeyName)

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(StrKey, True)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(StrKey, True)
            End Select

            If Not Reg Is Nothing Then

                ValueName = Reg.GetValueNames

                If ValueName.Length > 0 Then
                    For Each Valeur As String In ValueName
                        ' Deleting while looping is fine because the names were copied into an
                        ' array first.
                        Reg.DeleteValue(Valeur, False)
                    Next
                End If

                Return True

            End If

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "DeleteRegValues", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try

        Return False

    End Function

    '
    ' Renvoie une liste des noms des valeurs d'une clé
    '
    ' Paramètres:
    '     sKeyName:Clé à chercher(partie commune des clés Application ou Setup)
    ' Retourne:
    '     Un tableau de chaine de caractère 
    ' Remarques :
    Public Shared Function GetValueNames(ByVal RootKey As RegRootKey, sKeyName As String, Optional FullKey As Boolean = False) As List(Of String)


        ' Returns value names only, not their data; the list is empty when the key is missing.
        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        Dim Result As New List(Of String)
        Dim FullKeyName As String = RegKeyCombine(CsRegistre.GetRegAppRacine(RootKey), sKeyName)

        If FullKey Then
            FullKeyName = sKeyName
        End If

        Try


            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(FullKeyName, False)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(FullKeyName, False)
            End Select

            If Not Reg Is Nothing Then
                Dim Values() As String = Reg.GetValueNames
                If Values.Length > 0 Then

                    For I As Integer = 0 To Values.Length - 1
                        Result.Add(Values(I))
                    Next
                End If

            End If
        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "GetRegValues", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try


        Return (Result)

    End Function

    '
    ' Lecture de toutes les valeurs d'une clé 
    '
    ' Paramètres:
    '     Rootkey : Racie HKLM ou HKCU 
    '     sKeyName: CLE entière a lire Première clé après la racine
    '
    ' Retourne:
    '     Liste string des valeurs trouvés
    '
    ' Remarques :
    Public Shared Function GetRegValues(ByVal RootKey As RegRootKey, sKeyName As String) As List(Of String)

        ' Returns the data of each value as text, and sKeyName is a full path from the hive root.
        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        Dim Result As New List(Of String)

        Try


            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(sKeyName, False)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(sKeyName, False)
            End Select

            If Not Reg Is Nothing Then
                Dim Values() As String = Reg.GetValueNames
                If Values.Length > 0 Then

                    For I As Integer = 0 To Values.Length - 1
                        Result.Add(CStr(Reg.GetValue(Values(I))))
                    Next
                End If

            End If
        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "GetRegValues", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try


        Return (Result)

    End Function

    '
    ' Lecture de toutes les sous-clés dans une clé dans le Registre
    '
    ' Paramètres:
    '     Rootkey : Racie HKLM ou HKCU 
    '     sKeyName: CLE entière a lire Première clé après la racine
    '
    ' Retourne:
    '     Liste string des sous-clés trouvés
    '
    ' Remarques :
    Public Shared Function GetSubkeyNames(ByVal RootKey As RegRootKey, sKeyName As String) As List(Of String)

        ' sKeyName is a full path from the hive root; only the direct child key names are
        ' returned.
        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        Dim Result As New List(Of String)

        Try


            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(sKeyName, False)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(sKeyName, False)
            End Select

            If Not Reg Is Nothing Then
                Dim Values() As String = Reg.GetSubKeyNames
                If Values.Length > 0 Then

                    For I As Integer = 0 To Values.Length - 1
                        Result.Add(Values(I))
                    Next
                End If

            End If
        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "GetRegValues", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try


        Return (Result)

    End Function

    '
    ' Test si une valeur de KeyName existe et la crée si nécessaire 
    '
    ' Paramètres:
    '     RootKey : Racine dans laquelle cherher(HKCU ou HKLM)
    '     sKeyName: CLE Partielle a tester et créer si nécessaire
    '     sSubKeyName: Sous-CLE Partielle a tester et créer si nécessaire
    ' Retourne:
    '     True : Créée sans erreur
    '     False : Existe déjà, ou doit être créee mais erreur lors de la création
    ' Remarques :
    Public Shared Function CreateRegKey(ByVal RootKey As RegRootKey, sKeyName As String, sSubKeyName As String) As Boolean

        'Pour KEY(sub)
        If Not ExistFullKey(RootKey, Path.Combine(sKeyName, sSubKeyName)) Then

            ' True only when the subkey was just created. It is False when the subkey already
            ' exists, when the parent sKeyName (full path from the hive root) cannot be opened, or
            ' on error.
            Dim Reg As Microsoft.Win32.RegistryKey = Nothing
            Dim Result As Microsoft.Win32.RegistryKey = Nothing
            Try

                Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                        Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(sKeyName, True)
                Case RegRootKey.HKEY_CURRENT_USER
                        Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(sKeyName, True)
                End Select

                If Not Reg Is Nothing Then

                    Result = Reg.CreateSubKey(sSubKeyName)
                    Return True

                End If

            Catch ex As Exception
                m_LastError = ex
                MessageBox.Show(ex.Message, "CreateRegKey", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                If Not Reg Is Nothing Then
                    Reg.Close()
                End If
                ' The handle returned by CreateSubKey is closed here along with the parent.
                If Not Result Is Nothing Then
                    Result.Close()
                End If
            End Try

        End If

        Return False
    End Function

    '
    ' Renvoie le nombre de valeurs trouvées dans la clé sSubKey
    '
    ' Paramètres:
    '     RootKey : Racine dans laquelle cherher(HKCU ou HKLM)
    '     sSubKey:Sous clé du Registre (Année)
    ' Retourne:
    '     Le nombre de valeurs trouvées
    ' Remarques :
    Public Shared Function CountRegValues(ByVal RootKey As RegRootKey, sSubKey As String) As Integer

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        Dim li As New ArrayList
        Dim ValueName As String()

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(Path.Combine(CsRegistre.GetRegAppRacine(RootKey), sSubKey), False)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Path.Combine(CsRegistre.GetRegAppRacine(RootKey), sSubKey), False)
            End Select

            If Not Reg Is Nothing Then

                ValueName = Reg.GetValueNames

                ' A missing key or an error falls through to the implicit return of 0.
                Return ValueName.Length

            End If
        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "CountRegValues", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try

    End Function

    '*********************************************************
    '
    ' Zone clef de registre public (clefs PUBLIC EN ECRITURE ET LECTURE) 
    ' Converison immuable en clef de registre LECTURE SEULLEMENT
    '
    ' Parametres:
    '     sKeyName:Clé de stockage obligatoir
    '     sValueName: Cléf de la donees a lire, ecrire
    '     sDefautvalue: Valeur par defaut a renvoyée si pas de donnees
    ' Retourne:
    '     false si pas de section du registre correspondante
    '*********************************************************


    '
    ' Teste si une clé KeyNAme existe
    '
    ' Paramètres:
    '     RootKey : Racine dans laquelle cherher(HKCU ou HKLM)
    '     KeyName:Clé à chercher(partie commune des clés Application ou Setup
    ' Retourne:
    '     True :Trouvé 
    '     False Non trouvé
    ' Remarques :
    Public Shared Function ExistXKey(ByVal RootKey As RegRootKey, sKeyName As String) As Boolean

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    ' X methods work relative to SOFTWARE\SELRILIN, one level above the
                    ' application key. Example: REG_SECTION_LICENSE becomes
                    ' SOFTWARE\SELRILIN\Licence\SELREVEL.
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELRILIN_KEYNAME, sKeyName), False)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELRILIN_KEYNAME, sKeyName), False)
            End Select

            If Not Reg Is Nothing Then
                Return True
            End If
        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "ExistKey", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try

        Return False
    End Function

    '
    ' Teste si la valeur ValueName de la clé KeyNAme existe
    '
    ' Paramètres:
    '     RootKey : Racine dans laquelle cherher(HKCU ou HKLM)
    '     KeyName:Clé à chercher(partie commune des clés Application ou Setup
    '     ValueName:Valeur à chercher
    ' Retourne:
    '     True :Trouvé 
    '     False Non trouvé
    ' Remarques :
    Public Shared Function ExistXValue(ByVal RootKey As RegRootKey, sKeyName As String, sValueName As String) As Boolean

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELRILIN_KEYNAME, sKeyName), False)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELRILIN_KEYNAME, sKeyName), False)
            End Select

            If Not Reg Is Nothing Then
                If Not Reg.GetValue(sValueName) Is Nothing Then
                    Return True
                End If

            End If
        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "ExistXValue", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Efface une valeur dans le Registre
    ''' </summary>
    ''' <param name="RootKey">Racine Registre</param>
    ''' <param name="sKeyName">CLE Partielle</param>
    ''' <param name="sValueName">Nom de la valeur (clé)</param>
    ''' <returns> Renvoie true si ok sinon False</returns>
    Public Shared Function DeleteXValue(ByVal RootKey As RegRootKey, sKeyName As String, sValueName As String) As Boolean

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELRILIN_KEYNAME, sKeyName), True)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELRILIN_KEYNAME, sKeyName), True)
            End Select

            If Not Reg Is Nothing Then

                ' A value that does not exist still returns True.
                Reg.DeleteValue(sValueName, False)
                Return True

            End If


        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "DeleteXValue", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try

        Return False
    End Function

    '
    ' Renvoie la valeur du Registre pour une clé Type REG_SZ
    '
    ' Paramètres:
    '     RootKey:Racine dans laquelle cherher(HKCU ou HKLM)
    '     KeyName:Clé à chercher(partie commune des clés Application ou Setup
    '     ValueName:Valeur à chercher
    '     sDefautValue:Valeur par defaut si non trouvé(valeur modifiable)
    ' Retourne:
    '     Une chaine de caractère
    '
    ' Remarques :
    Public Shared Function GetXRegSZ(ByVal RootKey As RegRootKey, sKeyName As String, sValueName As String, sDefautValue As String) As String

        ' CStr fails on multi-string or binary values; the default is then returned after a
        ' message box.
        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        Dim StrResult As String

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELRILIN_KEYNAME, sKeyName), False)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELRILIN_KEYNAME, sKeyName), False)
            End Select

            If Not Reg Is Nothing Then
                StrResult = CStr(Reg.GetValue(sValueName, sDefautValue))
            Else
                Return sDefautValue
            End If


        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "GetXRegSZ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return sDefautValue
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try

        Return StrResult

    End Function

    '
    ' Renomme la clé sHoldValueName par sNewValueName
    '
    ' Paramètres:
    '     sKeyName:Clé à chercher(partie commune des clés Application ou Setup)
    '     sHoldValueName:Ancienne valeur à renommer
    '     sNewValueName:Nouvelle valeur 
    ' Retourne:
    '     True renomage effectué
    '     False renomage non effectué ou erreur
    ' Remarques :
    Public Shared Function RenameXRegSZ(ByVal RootKey As RegRootKey, sKeyName As String, sHoldValueName As String, sNewValueName As String) As Boolean

        Dim StrValue As String = String.Empty

        If ExistXValue(RootKey, sKeyName, sHoldValueName) Then
            StrValue = GetXRegSZ(RootKey, sKeyName, sHoldValueName, String.Empty)
            ' The new name is never overwritten: if it already exists, nothing is copied or
            ' deleted and False is returned.
            If Not ExistXValue(RootKey, sKeyName, sNewValueName) Then
                If SetXRegSZ(RootKey, sKeyName, sNewValueName, StrValue) Then
                    ' The value is copied first and the old name is deleted only after the write
                    ' succeeds. A failed delete leaves both names set and returns False. The copy
                    ' is always written as REG_SZ, so a DWORD value becomes its decimal text.
                    Return (DeleteXValue(RootKey, sKeyName, sHoldValueName))
                End If
            End If
        End If

        Return False

    End Function

    '
    ' Renvoie la valeur du Registre pour une clé Type REG_DWORD
    '
    ' Paramètres:
    '     RootKey:Racine dans laquelle cherher(HKCU ou HKLM)
    '     KeyName:Clé à lire(partie commune des clés Application ou Setup
    '     ValueName:Valeur à lire
    '     IntDefautValue:Valeur par defaut si non trouvé
    ' Retourne:
    '     Une valeur Integer
    '
    ' Remarques :
    Public Shared Function GetXRegDWORD(ByVal RootKey As RegRootKey, sKeyName As String, sValueName As String, IntDefautValue As Integer) As Integer

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELRILIN_KEYNAME, sKeyName), False)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELRILIN_KEYNAME, sKeyName), False)
            End Select
            If Not Reg Is Nothing Then
                Return CInt(Reg.GetValue(sValueName, IntDefautValue))
            Else
                Return IntDefautValue
            End If

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "GetXRegDWORD", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try

        Return IntDefautValue

    End Function

    '
    ' Renvoie la valeur du Registre pour une clé Type REG_DWORD (une valeur BOOL 0 ou 1)
    '
    ' Paramètres:
    '     RootKey:Racine dans laquelle cherher(HKCU ou HKLM)
    '     KeyName:Clé à lire(partie commune des clés Application ou Setup
    '     ValueName:Valeur à lire
    '     DefautValue:Valeur par defaut si non trouvé
    ' Retourne:
    '     True pour 1 False pour 0
    '
    ' Remarques :
    Public Shared Function GetXRegBOOL(ByVal RootKey As RegRootKey, sKeyName As String, sValueName As String, DefautValue As Boolean) As Boolean

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing

        Try
            Dim Valeur As Integer
            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELRILIN_KEYNAME, sKeyName), False)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELRILIN_KEYNAME, sKeyName), False)
            End Select
            If Not Reg Is Nothing Then
                ' The default is turned into 1 or 0 so that a missing value reads back as
                ' DefautValue. Any stored number other than 1 reads as False, for example 2 gives
                ' False.
                If DefautValue Then
                    Valeur = 1
                Else
                    Valeur = 0
                End If

                If CInt(Reg.GetValue(sValueName, Valeur)) = 1 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return DefautValue
            End If

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "GetXRegDWORD", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return DefautValue
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try

    End Function

    '
    ' Charge d'une Valeur pour une clé Type REG_SZ
    '
    ' Paramètres:
    '     RootKey:Racine dans laquelle cherher(HKCU ou HKLM)
    '     KeyName:Clé à chercher(partie commune des clés Application ou Setup
    '     ValueName:Valeur à modifier
    '     sValue: Valeur à charger
    ' Retourne:
    '     True charge effectuée
    '     False erreur rencontrée
    ' Remarques :
    Public Shared Function SetXRegSZ(ByVal RootKey As RegRootKey, sKeyName As String, sValueName As String, StrValue As String) As Boolean

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELRILIN_KEYNAME, sKeyName), True)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELRILIN_KEYNAME, sKeyName), True)
            End Select

            If Reg Is Nothing Then
                Reg = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELRILIN_KEYNAME, sKeyName))
            End If

            ' Reaching this line with Reg still Nothing throws NullReferenceException, which the
            ' Catch turns into a message box and False.
            Reg.SetValue(sValueName, StrValue)
            Return True

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "SetXRegSZ", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return False
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try


    End Function

    '
    ' Charge d'une Valeur pour une clé Type REG_DWORD
    '
    ' Paramètres:
    '     RootKey:Racine dans laquelle cherher(HKCU ou HKLM)
    '     KeyName:Clé à chercher(partie commune des clés Application ou Setup
    '     ValueName:Valeur à modifier
    '     IntValue: Valeur à charger
    ' Retourne:
    '     True charge effectuée
    '     False erreur rencontrée
    ' Remarques :
    Public Shared Function SetXRegDWORD(ByVal RootKey As RegRootKey, sKeyName As String, sValueName As String, IntValue As Integer) As Boolean

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing

        Try

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELRILIN_KEYNAME, sKeyName), True)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELRILIN_KEYNAME, sKeyName), True)
            End Select

            If Reg Is Nothing Then
                Reg = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELRILIN_KEYNAME, sKeyName))
            End If

            Reg.SetValue(sValueName, IntValue)
            Return True

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "SetXRegDWORD", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return False
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try


    End Function

    '
    ' Charge d'une Valeur pour une clé Type BOOL
    '
    ' Paramètres:
    '     RootKey:Racine dans laquelle cherher(HKCU ou HKLM)
    '     KeyName:Clé à chercher(partie commune des clés Application ou Setup
    '     ValueName:Valeur à modifier
    '     Value: Valeur à charger
    ' Retourne:
    '     True charge effectuée
    '     False erreur rencontrée
    ' Remarques :
    Public Shared Function SetXRegBOOL(ByVal RootKey As RegRootKey, sKeyName As String, sValueName As String, Value As Boolean) As Boolean

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing

        Try
            Dim Valeur As Integer

            Select Case RootKey
                Case RegRootKey.HKEY_LOCAL_MACHINE
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELRILIN_KEYNAME, sKeyName), True)
                Case RegRootKey.HKEY_CURRENT_USER
                    Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELRILIN_KEYNAME, sKeyName), True)
            End Select

            If Reg Is Nothing Then
                Reg = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELRILIN_KEYNAME, sKeyName))
            End If

            If Value Then
                Valeur = 1
            Else
                Valeur = 0
            End If

            Reg.SetValue(sValueName, Valeur)
            Return True

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "SetXRegDWORD", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return False
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try


    End Function

    ''' <summary>
    ''' Renvoie la date (FileTime) stockée dans HKCR pour une valeur donnée
    ''' </summary>
    ''' <param name="sValueName"></param>
    ''' <param name="LngDefautValue"></param>
    ''' <returns></returns>
    Public Shared Function GetHKCRRegDate(ByVal sValueName As String, LngDefautValue As Long) As Long

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        ' ClassesRoot path "CLSID\" plus the REG_KEY_LIC name. GetHKCURegDate and SetHKCURegDate
        ' use the same CLSID name directly under HKEY_CURRENT_USER\SOFTWARE\Classes.
        Dim FullKeyName As String = CsRegistre.REG_KEY_PATH & CsRegistre.REG_KEY_LIC

        Try


            Reg = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(FullKeyName, False)


            If Not Reg Is Nothing Then
                ' The stored value, or LngDefautValue when the value is absent, is tested as text.
                ' Anything not starting with "13" is replaced by the install date of REG_APPNAME
                ' as a FileTime. Example: a default of 0 gives "0", so the install date is
                ' returned.
                If Not Reg.GetValue(sValueName, LngDefautValue).ToString.StartsWith("13") Then
                    Return CsRegistreAppInstalled.GetInstallDate(CsRegistre.REG_APPNAME).ToFileTime
                Else
                    ' Only a value whose text starts with "13" is returned as stored. CLng throws
                    ' for non-numeric text; the exception is caught and the default is returned.
                    Return CLng(Reg.GetValue(sValueName, LngDefautValue))
                End If
            Else
                Return LngDefautValue
            End If

        Catch ex As Exception
            ' This error path does not set m_LastError, so GetLastRegistreError does not report
            ' failures of the date and licence-date methods.
            MessageBox.Show(ex.Message, "GetHKCRRegDate", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return LngDefautValue
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try


    End Function

    Public Shared Function SetHKCRRegDate(ByVal sValueName As String, LngValue As Long) As Boolean

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing

        Dim FullKeyName As String = CsRegistre.REG_KEY_PATH & CsRegistre.REG_KEY_LIC

        Try

            Reg = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(FullKeyName, True)
            If Reg Is Nothing Then
                ' CreateSubKey on ClassesRoot needs write access to the classes hive. Without it
                ' the call throws, a message box is shown and False is returned.
                Reg = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(FullKeyName)
            End If

            Reg.SetValue(sValueName, LngValue)
            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "GetHKCRRegDate", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try


    End Function

    ''' <summary>
    ''' Renvoie la date (FileTime) stockée dans HKCU pour une valeur donnée
    ''' </summary>
    ''' <param name="sValueName"></param>
    ''' <param name="LngDefautValue"></param>
    ''' <returns></returns>
    Public Shared Function GetHKCURegDate(ByVal sValueName As String, LngDefautValue As Long) As Long

        ' Reads the HKEY_CURRENT_USER copy of the CLSID key. CLng accepts a REG_QWORD or REG_DWORD
        ' value, or numeric text.
        Dim Reg As Microsoft.Win32.RegistryKey = Nothing
        Dim FullKeyName As String = CsRegistre.REG_HKCU_KEY_PATH & CsRegistre.REG_KEY_LIC

        Try

            Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(FullKeyName, False)

            If Not Reg Is Nothing Then
                Return CLng(Reg.GetValue(sValueName, LngDefautValue))
            Else
                Return LngDefautValue
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "GetHKCURegDate", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return LngDefautValue
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try

    End Function

    Public Shared Function SetHKCURegDate(ByVal sValueName As String, LngValue As Long) As Boolean

        Dim Reg As Microsoft.Win32.RegistryKey = Nothing

        Dim FullKeyName As String = CsRegistre.REG_HKCU_KEY_PATH & CsRegistre.REG_KEY_LIC

        Try

            Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(FullKeyName, True)
            If Reg Is Nothing Then
                Reg = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(FullKeyName)
            End If

            ' A Long passed to SetValue is stored as REG_QWORD.
            Reg.SetValue(sValueName, LngValue)
            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "SetHKCURegDate", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            If Not Reg Is Nothing Then
                Reg.Close()
            End If
        End Try

    End Function


    ''' <summary>
    ''' Vérifie si sous windows x64
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function Isx64() As Boolean

        ' Uses the pointer size of the running process: 8 bytes * 8 = 64. A 32-bit process returns
        ' False on any Windows.
        Return (IntPtr.Size * 8) = 64

    End Function

    '**************************************************************
    'Gestions des license de l'aplication
    '**************************************************************


    Public Shared Function GetTypeLicence() As TypeLicence

        ' The default 2, or the stored number, is converted to the enum without a range check.
        ' CType to an enum also accepts numbers with no named member.
        Return (CType(CsRegistre.GetXRegDWORD(RegRootKey.HKEY_CURRENT_USER, CsRegistre.REG_SECTION_LICENSE, "TypeLicence", 2), TypeLicence))

    End Function

    Public Shared Function GetTypeCodeLicence() As TypeCodeLicence

        ' The default here is 1; the same unchecked enum conversion applies.
        Return (CType(CsRegistre.GetXRegDWORD(RegRootKey.HKEY_CURRENT_USER, CsRegistre.REG_SECTION_LICENSE, "TypeCodeLicence", 1), TypeCodeLicence))

    End Function

    Public Shared Function GetEcheanceLicence() As Date

        Dim EchDate As Date = Date.Now
        Dim StrDate As String

        Try
            StrDate = CsRegistre.GetXRegSZ(RegRootKey.HKEY_CURRENT_USER, CsRegistre.REG_SECTION_LICENSE, "RentLicenceExpire", String.Empty)

            ' An absent or empty "RentLicenceExpire" value yields 1 January 2000, a date in the
            ' past.
            If StrDate = String.Empty Then
                'pas en location date mini
                EchDate = #1/1/2000#
            Else
                ' Convert.ToDateTime parses with the current culture, and SetEcheanceLicence
                ' writes with ToShortDateString in the current culture. A date written under one
                ' culture can be misread under another; for example "03/04/2025" is 3 April in
                ' day-first cultures and 4 March in month-first ones.
                EchDate = Convert.ToDateTime(StrDate)
            End If

        Catch ex As Exception
            ' On a parse failure the result stays at Date.Now, the initial value, after the
            ' message box is shown.
            MessageBox.Show("Date invalide", "GetEcheanceLicence", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return (EchDate)

    End Function

    Public Shared Function SetEcheanceLicence(eDate As Date) As Boolean

        ' ToShortDateString drops the time of day and uses the current culture's short date
        ' format.
        Return (CsRegistre.SetXRegSZ(RegRootKey.HKEY_CURRENT_USER, CsRegistre.REG_SECTION_LICENSE, "RentLicenceExpire", eDate.ToShortDateString))

    End Function

    '***********************************************************
    'formate la traduction d'une clé de licence 
    'input (string) xxxxxxxxxxxx (12 caracteres)
    'output (string) xxxx-xxxx-xxxx (4 caracteres pour ++)
    '***********************************************************
    Public Shared Function FormatKey(sKey As String) As String
        Dim xKey As String = sKey
        ' Only a 12-character key is grouped, for example "ABCD1234EFGH" gives "ABCD-1234-EFGH".
        ' Any other length is returned unchanged, and Nothing throws on Length.
        If sKey.Length = 12 Then
            xKey = CStr(sKey.Substring(0, 4)) & "-"
            xKey = xKey & CStr(sKey.Substring(4, 4)) & "-"
            xKey = xKey & sKey.Substring(8, 4)
        End If
        Return (xKey)
    End Function

    ''' <summary>
    ''' Verifie si une variabke de reistre de type AppPath a une valeur
    ''' si oui, verifie si le repertoire existe
    ''' </summary>
    ''' <param name="RootKey"></param>
    ''' <param name="sValue"></param>
    ''' <returns>True si trouvé et si le path est bien deifini Sinon False!</returns>
    Public Shared Function ExistRegAppPath(RootKey As RegRootKey, sValue As String) As Boolean

        ' Both the value must exist under the application key and the directory built from its
        ' text must exist. A missing value or directory gives False.
        If ExistValue(RootKey, REG_SECTION_APPLICATION, sValue) Then
            'Les valeurs de REG_SECTION_APPLICATION sont absolues
            If IO.Directory.Exists(CsFileFolder.SubsPrefixToPath(GetRegSZ(RootKey, REG_SECTION_APPLICATION, sValue), "..", "..")) Then 'on verifie si le repertoire existe
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Verifie si une liste de variables de registre de type AppPath ont une valeur 
    ''' si oui, verifie si le repertoire existe ET CALCUL!!
    ''' </summary>
    ''' <param name="RootKey"></param>
    ''' <param name="sValues"></param>
    ''' <returns></returns>
    Public Shared Function ExistRegAppPaths(RootKey As RegRootKey, sValues As List(Of String)) As Boolean

        Dim Result As Boolean = True
        If sValues.Count > 0 Then

            For I As Integer = 0 To sValues.Count - 1

                ' Every path is checked with no early exit, so each missing value or directory is
                ' evaluated. An empty list returns True.
                If Not ExistRegAppPath(RootKey, sValues(I)) Then
                    Result = False
                End If

            Next

        End If

        Return Result

    End Function

    ''' <summary>
    ''' Verifiy some property of Regdstry key for this applicaiton only 
    ''' </summary>
    ''' <param name="SelrilinApplicationKey"></param>
    Public Shared Function PreserveRegApplication(SelrilinApplicationKey As String) As Boolean

        Dim result As Boolean

        ' The key is taken as a full path under HKEY_CURRENT_USER. The result is False when it has
        ' no values or when HKEY_CURRENT_USER lacks "VersionDatabase"; otherwise it is whether the
        ' machine and user values are equal.
        If GetValueNames(RegRootKey.HKEY_CURRENT_USER, SelrilinApplicationKey, True).Count > 0 Then

            'check VersionDataBase key
            If ExistValue(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_APPLICATION, "VersionDatabase") Then
                ' "VersionDatabase" matches REG_VALUE_VERSIONDATABASE ("VersionDataBase") because
                ' registry value names are case-insensitive.
                result = EqualRegSzValue(REG_SECTION_APPLICATION, "VersionDatabase")
            End If

        End If

        Return result

    End Function

    ''' <summary>
    ''' Compare deux valeurs d'une clé registre de type REG_SZ 
    ''' </summary>
    ''' <param name="sKey"></param>
    ''' <param name="sValue"></param>
    ''' <returns></returns>
    Public Shared Function EqualRegSzValue(sKey As String, sValue As String) As Boolean

        ' Under Option Compare Text this "=" ignores case, so "2025.00.00" and "2025.00.00 "
        ' differ but "Abc" and "abc" match. A value missing in both hives compares "" with "" and
        ' gives True. Note that the HKEY_LOCAL_MACHINE read runs first.
        Return GetRegSZ(RegRootKey.HKEY_LOCAL_MACHINE, sKey, sValue) = GetRegSZ(RegRootKey.HKEY_CURRENT_USER, sKey, sValue)

    End Function

    ''' <summary>
    ''' Compare deux valeurs d'une clé registre de type REG_BOOL 
    ''' </summary>
    ''' <param name="sKey"></param>
    ''' <param name="sValue"></param>
    ''' <returns></returns>
    Public Shared Function EqualRegBoolValue(sKey As String, sValue As String) As Boolean

        ' Both reads default to True, so a key missing in both hives compares equal.
        Return GetRegBOOL(RegRootKey.HKEY_LOCAL_MACHINE, sKey, sValue, True) = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, sKey, sValue, True)

    End Function

    '**************************************************************
    'Valeurs de la clé de licence HKLM\SOFTWARE\SELRILIN\Licence\SELREVEL
    '**************************************************************

    Private Const REG_FULLKEY_LICENCE As String = REG_KEY_SELRILIN_KEYNAME & REG_SECTION_LICENSE

    ' Crée la clé de licence si elle n'existe pas.
    Public Shared Function CreateKeyLic() As Boolean
        Try
            Using Reg As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(REG_FULLKEY_LICENCE)
                Return Reg IsNot Nothing
            End Using
        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "CreateKeyLic", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ' Valeur de la clé de licence, ou DefautValue si la clé ou la valeur manque.
    Public Shared Function GetValueInRegLicence(ByVal sValueName As String, ByVal DefautValue As Object) As Object
        Try
            Using Reg As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(REG_FULLKEY_LICENCE, False)
                If Reg Is Nothing Then Return DefautValue
                Return Reg.GetValue(sValueName, DefautValue)
            End Using
        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "GetValueInRegLicence", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return DefautValue
        End Try
    End Function

    Public Shared Function GetValueStrInRegLicence(ByVal sValueName As String, ByVal sDefautValue As String) As String
        Return CStr(GetValueInRegLicence(sValueName, sDefautValue))
    End Function

    Public Shared Function SetValueInRegLicence(ByVal sValueName As String, ByVal Value As Object, ByVal ValueKind As Microsoft.Win32.RegistryValueKind) As Boolean
        Try
            Using Reg As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(REG_FULLKEY_LICENCE)
                Reg.SetValue(sValueName, Value, ValueKind)
                Return True
            End Using
        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "SetValueInRegLicence", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ' Texte d'une valeur (GUID) de la clé CLSID de licence dans HKCR, vide si absente.
    Public Shared Function GetHKCRRegGuid(ByVal sValueName As String) As String
        Try
            Using Reg As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(REG_KEY_PATH & REG_KEY_LIC, False)
                If Reg Is Nothing Then Return String.Empty
                Return CStr(Reg.GetValue(sValueName, String.Empty))
            End Using
        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show(ex.Message, "GetHKCRRegGuid", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return String.Empty
        End Try
    End Function

End Class
