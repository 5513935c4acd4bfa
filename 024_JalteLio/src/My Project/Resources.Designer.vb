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
                    resourceMan = New Global.System.Resources.ResourceManager("JalteLio.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Folder() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Folder"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Folder32() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Folder32"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Folder48() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Folder48"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property open() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("open"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CtxModifie() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CtxModifie"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CtxSupprimer() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CtxSupprimer"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CtxNouveau() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CtxNouveau"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
