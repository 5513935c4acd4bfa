Partial Class CFAciColor
    Inherits System.Windows.Forms.Form

    Friend WithEvents Color153 As System.Windows.Forms.Label
    Friend WithEvents Color143 As System.Windows.Forms.Label
    Friend WithEvents Color133 As System.Windows.Forms.Label
    Friend WithEvents Color123 As System.Windows.Forms.Label
    Friend WithEvents Color113 As System.Windows.Forms.Label
    Friend WithEvents Color103 As System.Windows.Forms.Label
    Friend WithEvents Color93 As System.Windows.Forms.Label
    Friend WithEvents Color83 As System.Windows.Forms.Label
    Friend WithEvents Color73 As System.Windows.Forms.Label
    Friend WithEvents Color63 As System.Windows.Forms.Label
    Friend WithEvents Color53 As System.Windows.Forms.Label
    Friend WithEvents Color43 As System.Windows.Forms.Label
    Friend WithEvents Color33 As System.Windows.Forms.Label
    Friend WithEvents Color23 As System.Windows.Forms.Label
    Friend WithEvents Color13 As System.Windows.Forms.Label
    Friend WithEvents Color241 As System.Windows.Forms.Label
    Friend WithEvents Color231 As System.Windows.Forms.Label
    Friend WithEvents Color221 As System.Windows.Forms.Label
    Friend WithEvents Color211 As System.Windows.Forms.Label
    Friend WithEvents Color201 As System.Windows.Forms.Label
    Friend WithEvents Color191 As System.Windows.Forms.Label
    Friend WithEvents Color181 As System.Windows.Forms.Label
    Friend WithEvents Color171 As System.Windows.Forms.Label
    Friend WithEvents Color161 As System.Windows.Forms.Label
    Friend WithEvents Color151 As System.Windows.Forms.Label
    Friend WithEvents Color141 As System.Windows.Forms.Label
    Friend WithEvents Color131 As System.Windows.Forms.Label
    Friend WithEvents Color121 As System.Windows.Forms.Label
    Friend WithEvents Color111 As System.Windows.Forms.Label
    Friend WithEvents Color101 As System.Windows.Forms.Label
    Friend WithEvents Color91 As System.Windows.Forms.Label
    Friend WithEvents Color81 As System.Windows.Forms.Label
    Friend WithEvents Color71 As System.Windows.Forms.Label
    Friend WithEvents Color61 As System.Windows.Forms.Label
    Friend WithEvents Color51 As System.Windows.Forms.Label
    Friend WithEvents Color41 As System.Windows.Forms.Label
    Friend WithEvents Color31 As System.Windows.Forms.Label
    Friend WithEvents Color21 As System.Windows.Forms.Label
    Friend WithEvents Color11 As System.Windows.Forms.Label
    Friend WithEvents Color240 As System.Windows.Forms.Label
    Friend WithEvents Color230 As System.Windows.Forms.Label
    Friend WithEvents Color220 As System.Windows.Forms.Label
    Friend WithEvents Color210 As System.Windows.Forms.Label
    Friend WithEvents Color200 As System.Windows.Forms.Label
    Friend WithEvents Color190 As System.Windows.Forms.Label
    Friend WithEvents Color180 As System.Windows.Forms.Label
    Friend WithEvents Color170 As System.Windows.Forms.Label
    Friend WithEvents Color160 As System.Windows.Forms.Label
    Friend WithEvents Color150 As System.Windows.Forms.Label

End Class
