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
                    resourceMan = New Global.System.Resources.ResourceManager("GarriVia.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property ClearFilter() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ClearFilter"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Delete"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FindReplace() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FindReplace"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ImportLayers() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ImportLayers"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LayerOFF16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LayerOFF16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LayerOn16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LayerOn16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LineWeigth() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LineWeigth"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MapLayers() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("MapLayers"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewModel() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NewModel"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Refresh() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Refresh"), Global.System.Drawing.Bitmap)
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

        Friend ReadOnly Property TypeLine_16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("TypeLine_16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Update() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Update"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
