Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' LanvoVia's settings: where and how CFsMateriel was last shown (SaveDualScreen writes them,
    ''' SetDualScreen reads them). A size of (0,0) means none has been saved yet.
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

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Normal")>
        Public Property CFAcMaterielWindowState() As Global.System.Windows.Forms.FormWindowState
            Get
                Return CType(Me("CFAcMaterielWindowState"), Global.System.Windows.Forms.FormWindowState)
            End Get
            Set(ByVal value As Global.System.Windows.Forms.FormWindowState)
                Me("CFAcMaterielWindowState") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property CFAcMaterielLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("CFAcMaterielLocation"), Global.System.Drawing.Point)
            End Get
            Set(ByVal value As Global.System.Drawing.Point)
                Me("CFAcMaterielLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property CFAcMaterielSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("CFAcMaterielSize"), Global.System.Drawing.Size)
            End Get
            Set(ByVal value As Global.System.Drawing.Size)
                Me("CFAcMaterielSize") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.LanvoVia.My.MySettings
            Get
                Return Global.LanvoVia.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
