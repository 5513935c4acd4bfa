Partial Class CFAciColor
    Inherits System.Windows.Forms.Form

    Friend WithEvents Color122 As System.Windows.Forms.Label
    Friend WithEvents Color112 As System.Windows.Forms.Label
    Friend WithEvents Color102 As System.Windows.Forms.Label
    Friend WithEvents Color92 As System.Windows.Forms.Label
    Friend WithEvents Color82 As System.Windows.Forms.Label
    Friend WithEvents Color72 As System.Windows.Forms.Label
    Friend WithEvents Color62 As System.Windows.Forms.Label
    Friend WithEvents Color52 As System.Windows.Forms.Label
    Friend WithEvents Color42 As System.Windows.Forms.Label
    Friend WithEvents Color32 As System.Windows.Forms.Label
    Friend WithEvents Color22 As System.Windows.Forms.Label
    Friend WithEvents Color12 As System.Windows.Forms.Label
    Friend WithEvents Color244 As System.Windows.Forms.Label
    Friend WithEvents Color234 As System.Windows.Forms.Label
    Friend WithEvents Color224 As System.Windows.Forms.Label
    Friend WithEvents Color214 As System.Windows.Forms.Label
    Friend WithEvents Color204 As System.Windows.Forms.Label
    Friend WithEvents Color194 As System.Windows.Forms.Label
    Friend WithEvents Color184 As System.Windows.Forms.Label
    Friend WithEvents Color174 As System.Windows.Forms.Label
    Friend WithEvents Color164 As System.Windows.Forms.Label
    Friend WithEvents Color154 As System.Windows.Forms.Label
    Friend WithEvents Color144 As System.Windows.Forms.Label
    Friend WithEvents Color134 As System.Windows.Forms.Label
    Friend WithEvents Color124 As System.Windows.Forms.Label
    Friend WithEvents Color114 As System.Windows.Forms.Label
    Friend WithEvents Color104 As System.Windows.Forms.Label
    Friend WithEvents Color94 As System.Windows.Forms.Label
    Friend WithEvents Color84 As System.Windows.Forms.Label
    Friend WithEvents Color74 As System.Windows.Forms.Label
    Friend WithEvents Color64 As System.Windows.Forms.Label
    Friend WithEvents Color54 As System.Windows.Forms.Label
    Friend WithEvents Color44 As System.Windows.Forms.Label
    Friend WithEvents Color34 As System.Windows.Forms.Label
    Friend WithEvents Color24 As System.Windows.Forms.Label
    Friend WithEvents Color14 As System.Windows.Forms.Label
    Friend WithEvents Color246 As System.Windows.Forms.Label
    Friend WithEvents Color236 As System.Windows.Forms.Label
    Friend WithEvents Color226 As System.Windows.Forms.Label
    Friend WithEvents Color216 As System.Windows.Forms.Label
    Friend WithEvents Color206 As System.Windows.Forms.Label
    Friend WithEvents Color196 As System.Windows.Forms.Label
    Friend WithEvents Color186 As System.Windows.Forms.Label
End Class
