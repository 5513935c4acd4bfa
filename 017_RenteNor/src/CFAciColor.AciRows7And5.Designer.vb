Partial Class CFAciColor
    Inherits System.Windows.Forms.Form

    Friend WithEvents Color217 As Label
    Friend WithEvents Color207 As Label
    Friend WithEvents Color197 As Label
    Friend WithEvents Color187 As Label
    Friend WithEvents Color177 As Label
    Friend WithEvents Color167 As Label
    Friend WithEvents Color157 As Label
    Friend WithEvents Color147 As Label
    Friend WithEvents Color137 As Label
    Friend WithEvents Color127 As Label
    Friend WithEvents Color117 As Label
    Friend WithEvents Color107 As Label
    Friend WithEvents Color97 As Label
    Friend WithEvents Color87 As Label
    Friend WithEvents Color77 As Label
    Friend WithEvents Color67 As Label
    Friend WithEvents Color57 As Label
    Friend WithEvents Color47 As Label
    Friend WithEvents Color37 As Label
    Friend WithEvents Color27 As Label
    Friend WithEvents Color17 As Label
    Friend WithEvents Color245 As Label
    Friend WithEvents Color235 As Label
    Friend WithEvents Color225 As Label
    Friend WithEvents Color215 As Label
    Friend WithEvents Color205 As Label
    Friend WithEvents Color195 As Label
    Friend WithEvents Color185 As Label
    Friend WithEvents Color175 As Label
    Friend WithEvents Color165 As Label
    Friend WithEvents Color155 As Label
    Friend WithEvents Color145 As Label
    Friend WithEvents Color135 As Label
    Friend WithEvents Color125 As Label
    Friend WithEvents Color115 As Label
    Friend WithEvents Color105 As Label
    Friend WithEvents Color95 As Label
    Friend WithEvents Color85 As Label
    Friend WithEvents Color75 As Label
    Friend WithEvents Color65 As Label
    Friend WithEvents Color55 As Label
    Friend WithEvents Color45 As Label
    Friend WithEvents Color35 As Label

End Class
