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
                    resourceMan = New Global.System.Resources.ResourceManager("ObnoTia.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Filter() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Filter"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property CtxNouveau() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CtxNouveau"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CtxSupprimer() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CtxSupprimer"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CtxModifie() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CtxModifie"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
