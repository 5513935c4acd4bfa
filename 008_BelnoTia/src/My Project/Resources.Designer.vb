Option Strict On
Option Explicit On

Namespace My.Resources
    ''' <summary>The part's own resources (My Project/Resources.resx; blank placeholder images).</summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("BelnoTia.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property CheckYes() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("CheckYes"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property CheckNo() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("CheckNo"), Global.System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
