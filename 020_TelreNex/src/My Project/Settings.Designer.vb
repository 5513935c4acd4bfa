Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' TelreNex's settings: the two connection strings of the TableAdapters. CsDatasOleDbConnection
    ''' and CsCatalogueOleDbConnection write the string they open into them.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.ACE.OLEDB.12.0;Password=;User ID=Admin;Data Source=C:\Program Files\SELREVEL\Data\SELREVEL.accdb")>
        Public ReadOnly Property OleDbDataConnectionString() As String
            Get
                Return CType(Me("OleDbDataConnectionString"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.ACE.OLEDB.12.0;Password=;User ID=Admin;Data Source=C:\Program Files\SELREVEL\Catalogues\2025\SSCVSE.accdb")>
        Public ReadOnly Property OleDbCatalogueConnectionString() As String
            Get
                Return CType(Me("OleDbCatalogueConnectionString"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.TelreNex.My.MySettings
            Get
                Return Global.TelreNex.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
