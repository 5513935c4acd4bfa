''' <summary>
''' The user's application settings (HKCU ...\SSAPPLICATION), read by value name: e.g. AppVersion,
''' which the plug-ins write into the data records of the objects they create.
''' </summary>
Public Class CsRegistreApp
    ''' <summary>The value of the SSAPPLICATION key, or DefaultValue when it is absent.</summary>
    Public Shared Function GetRegUserApplication_Value(ByVal ValueName As String, ByVal ValueType As TypeRegValue, ByVal DefaultValue As Object) As Object
        Return CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, CsRegistre.REG_SECTION_APPLICATION, ValueName, CStr(DefaultValue))
    End Function
End Class
