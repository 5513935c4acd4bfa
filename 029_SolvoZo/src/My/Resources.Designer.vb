Option Strict On
Option Explicit On

Namespace My.Resources
    ''' <summary>The part's own resources (My/Resources.resx): the splash screens' background images.</summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("SolvoZo.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property AlriLix() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AlriLix"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SplashScreen_Selvitra() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SplashScreen_Selvitra"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
