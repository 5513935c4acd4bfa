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
                    resourceMan = New Global.System.Resources.ResourceManager("SSAcChSol.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Bsi_COL() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bsi_COL"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bsi_H() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bsi_H"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bsi_HH_1EX_COL() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bsi_HH_1EX_COL"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bsi_HH_1EX_STD() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bsi_HH_1EX_STD"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bsi_HH_2EX_COL() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bsi_HH_2EX_COL"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bsi_HH_2EX_STD() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bsi_HH_2EX_STD"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bsi_HV_1EX_COL() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bsi_HV_1EX_COL"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bsi_HV_1EX_STD() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bsi_HV_1EX_STD"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bsi_HV_2EX_COL() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bsi_HV_2EX_COL"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bsi_HV_2EX_STD() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bsi_HV_2EX_STD"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bsi_V() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bsi_V"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bsi_VH_1EX_COL() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bsi_VH_1EX_COL"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bsi_VH_1EX_STD() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bsi_VH_1EX_STD"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bsi_VH_2EX_COL() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bsi_VH_2EX_COL"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bsi_VH_2EX_STD() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bsi_VH_2EX_STD"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bsi_VV_1EX_COL() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bsi_VV_1EX_COL"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bsi_VV_1EX_STD() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bsi_VV_1EX_STD"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bsi_VV_2EX_COL() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bsi_VV_2EX_COL"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bsi_VV_2EX_STD() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bsi_VV_2EX_STD"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BtnInNordEst() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BtnInNordEst"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BtnInNordOuest() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BtnInNordOuest"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BtnInSudEst() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BtnInSudEst"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BtnInSudOuest() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BtnInSudOuest"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BtnOrientation() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BtnOrientation"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LayerIsolDlg() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LayerIsolDlg"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
