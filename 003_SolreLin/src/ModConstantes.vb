''' <summary>
''' Constants the dialog imports (Imports SolreLin.ModConstantes) that are missing from the tree:
''' REGNET_USER is the registry root of the dialog's user settings (section SSRADIATEUR), the one
''' 015 reads the same section with (RegRootKey.USER_ROOT_KEY, i.e. HKEY_CURRENT_USER).
''' </summary>
Public Module ModConstantes
    Public Const REGNET_USER As MelviBex.RegRootKey = MelviBex.RegRootKey.HKEY_CURRENT_USER
End Module
