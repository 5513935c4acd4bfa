Option Strict On
Option Explicit On

Namespace My.Resources
    ''' <summary>The part's own resources (My Project/Resources.resx); images are blank placeholders.</summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("LanvoVia.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property GListe() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GListe"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Print() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Print"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
