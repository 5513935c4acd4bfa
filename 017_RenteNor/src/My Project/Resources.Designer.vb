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
                    resourceMan = New Global.System.Resources.ResourceManager("RenteNor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property LedRed_11x11() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LedRed_11x11"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LedGreen_11x11() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LedGreen_11x11"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LayerOn16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LayerOn16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Filter() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Filter"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewModel() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NewModel"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Delete"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Save() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Save"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SaveOnFile() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SaveOnFile"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Refresh() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Refresh"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
