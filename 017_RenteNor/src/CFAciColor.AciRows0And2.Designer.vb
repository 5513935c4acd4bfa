Public Partial Class CFAciColor
    Inherits System.Windows.Forms.Form

    Friend WithEvents Color71 As Label
    Friend WithEvents Color61 As Label
    Friend WithEvents Color51 As Label
    Friend WithEvents Color41 As Label
    Friend WithEvents Color31 As Label
    Friend WithEvents Color21 As Label
    Friend WithEvents Color11 As Label
    Friend WithEvents Color240 As Label
    Friend WithEvents Color230 As Label
    Friend WithEvents Color220 As Label
    Friend WithEvents Color210 As Label
    Friend WithEvents Color200 As Label
    Friend WithEvents Color190 As Label
    Friend WithEvents Color180 As Label
    Friend WithEvents Color170 As Label
    Friend WithEvents Color160 As Label
    Friend WithEvents Color150 As Label
    Friend WithEvents Color140 As Label
    Friend WithEvents Color130 As Label
    Friend WithEvents Color120 As Label
    Friend WithEvents Color110 As Label
    Friend WithEvents Color100 As Label
    Friend WithEvents Color90 As Label
    Friend WithEvents Color80 As Label
    Friend WithEvents Color70 As Label
    Friend WithEvents Color60 As Label
    Friend WithEvents Color50 As Label
    Friend WithEvents Color40 As Label
    Friend WithEvents Color30 As Label
    Friend WithEvents Color20 As Label
    Friend WithEvents Color10 As Label
    Friend WithEvents Color242 As Label
    Friend WithEvents Color232 As Label
    Friend WithEvents Color222 As Label
    Friend WithEvents Color212 As Label
    Friend WithEvents Color202 As Label
    Friend WithEvents Color192 As Label
    Friend WithEvents Color182 As Label
    Friend WithEvents Color172 As Label
    Friend WithEvents Color162 As Label
    Friend WithEvents Color152 As Label
    Friend WithEvents Color142 As Label
    Friend WithEvents Color132 As Label
End Class
