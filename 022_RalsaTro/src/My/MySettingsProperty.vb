Option Strict On
Option Explicit On

Namespace My
    ''' <summary>My.Settings of the part (MySettings.Designer.vb holds the class).</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        ''' <summary>
        ''' Each read returns MySettings.Default, and HideModuleName lets callers write My.Settings
        ''' without naming this module.
        ''' </summary>
        Friend ReadOnly Property Settings() As Global.RalsaTro.My.MySettings
            Get
                Return Global.RalsaTro.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
