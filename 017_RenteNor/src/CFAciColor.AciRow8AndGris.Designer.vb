Partial Class CFAciColor
    Inherits System.Windows.Forms.Form

    Friend WithEvents Color176 As System.Windows.Forms.Label
    Friend WithEvents Color166 As System.Windows.Forms.Label
    Friend WithEvents Color156 As System.Windows.Forms.Label
    Friend WithEvents Color146 As System.Windows.Forms.Label
    Friend WithEvents Color136 As System.Windows.Forms.Label
    Friend WithEvents Color126 As System.Windows.Forms.Label
    Friend WithEvents Color116 As System.Windows.Forms.Label
    Friend WithEvents Color106 As System.Windows.Forms.Label
    Friend WithEvents Color96 As System.Windows.Forms.Label
    Friend WithEvents Color86 As System.Windows.Forms.Label
    Friend WithEvents Color76 As System.Windows.Forms.Label
    Friend WithEvents Color66 As System.Windows.Forms.Label
    Friend WithEvents Color56 As System.Windows.Forms.Label
    Friend WithEvents Color46 As System.Windows.Forms.Label
    Friend WithEvents Color36 As System.Windows.Forms.Label
    Friend WithEvents Color26 As System.Windows.Forms.Label
    Friend WithEvents Color16 As System.Windows.Forms.Label
    Friend WithEvents Color248 As System.Windows.Forms.Label
    Friend WithEvents Color238 As System.Windows.Forms.Label
    Friend WithEvents Color228 As System.Windows.Forms.Label
    Friend WithEvents Color218 As System.Windows.Forms.Label
    Friend WithEvents Color208 As System.Windows.Forms.Label
    Friend WithEvents Color198 As System.Windows.Forms.Label
    Friend WithEvents Color188 As System.Windows.Forms.Label
    Friend WithEvents Color178 As System.Windows.Forms.Label
    Friend WithEvents Color168 As System.Windows.Forms.Label
    Friend WithEvents Color158 As System.Windows.Forms.Label
    Friend WithEvents Color148 As System.Windows.Forms.Label
    Friend WithEvents Color138 As System.Windows.Forms.Label
    Friend WithEvents Color128 As System.Windows.Forms.Label
    Friend WithEvents Color118 As System.Windows.Forms.Label
    Friend WithEvents Color108 As System.Windows.Forms.Label
    Friend WithEvents Color98 As System.Windows.Forms.Label
    Friend WithEvents Color88 As System.Windows.Forms.Label
    Friend WithEvents Color78 As System.Windows.Forms.Label
    Friend WithEvents Color68 As System.Windows.Forms.Label
    Friend WithEvents Color58 As System.Windows.Forms.Label
    Friend WithEvents Color48 As System.Windows.Forms.Label
    Friend WithEvents Color38 As System.Windows.Forms.Label
    Friend WithEvents Color28 As System.Windows.Forms.Label
    Friend WithEvents Color18 As System.Windows.Forms.Label
    Friend WithEvents GrpColorGris As System.Windows.Forms.GroupBox
    Friend WithEvents Color255 As System.Windows.Forms.Label
    Friend WithEvents Color254 As System.Windows.Forms.Label

End Class
