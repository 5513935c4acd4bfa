Partial Class CFAciColor
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAciColor))
        Me.BtnAnnuler = New System.Windows.Forms.Button
        Me.BtnOk = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.BtnByBlock = New System.Windows.Forms.Button
        Me.BtnByLayer = New System.Windows.Forms.Button
        Me.Color = New System.Windows.Forms.Label
        Me.ChpColor = New System.Windows.Forms.TextBox
        Me.GrpColorStd = New System.Windows.Forms.GroupBox
        Me.Color9 = New System.Windows.Forms.Label
        Me.Color8 = New System.Windows.Forms.Label
        Me.Color7 = New System.Windows.Forms.Label
        Me.Color6 = New System.Windows.Forms.Label
        Me.Color5 = New System.Windows.Forms.Label
        Me.Color4 = New System.Windows.Forms.Label
        Me.Color3 = New System.Windows.Forms.Label
        Me.Color2 = New System.Windows.Forms.Label
        Me.Color1 = New System.Windows.Forms.Label
        Me.GrpColorACI = New System.Windows.Forms.GroupBox
        Me.Color249 = New System.Windows.Forms.Label
        Me.Color239 = New System.Windows.Forms.Label
        Me.Color229 = New System.Windows.Forms.Label
        Me.Color219 = New System.Windows.Forms.Label
        Me.Color209 = New System.Windows.Forms.Label
        Me.Color199 = New System.Windows.Forms.Label
        Me.Color189 = New System.Windows.Forms.Label
        Me.Color179 = New System.Windows.Forms.Label
        Me.Color169 = New System.Windows.Forms.Label
        Me.Color159 = New System.Windows.Forms.Label
        Me.Color149 = New System.Windows.Forms.Label
        Me.Color139 = New System.Windows.Forms.Label
        Me.Color129 = New System.Windows.Forms.Label
        Me.Color119 = New System.Windows.Forms.Label
        Me.Color109 = New System.Windows.Forms.Label
        Me.Color99 = New System.Windows.Forms.Label
        Me.Color89 = New System.Windows.Forms.Label
        Me.Color79 = New System.Windows.Forms.Label
        Me.Color69 = New System.Windows.Forms.Label
        Me.Color59 = New System.Windows.Forms.Label
        Me.Color49 = New System.Windows.Forms.Label
        Me.Color39 = New System.Windows.Forms.Label
        Me.Color29 = New System.Windows.Forms.Label
        Me.Color19 = New System.Windows.Forms.Label
        Me.Color247 = New System.Windows.Forms.Label
        Me.Color237 = New System.Windows.Forms.Label
        Me.Color227 = New System.Windows.Forms.Label
        Me.Color217 = New System.Windows.Forms.Label
        Me.Color207 = New System.Windows.Forms.Label
        Me.Color197 = New System.Windows.Forms.Label
        Me.Color187 = New System.Windows.Forms.Label
        Me.Color177 = New System.Windows.Forms.Label
        Me.Color167 = New System.Windows.Forms.Label
        Me.Color157 = New System.Windows.Forms.Label
        Me.Color147 = New System.Windows.Forms.Label
        Me.Color137 = New System.Windows.Forms.Label
        Me.Color127 = New System.Windows.Forms.Label
        Me.Color117 = New System.Windows.Forms.Label
        Me.Color107 = New System.Windows.Forms.Label
        Me.Color97 = New System.Windows.Forms.Label
        Me.Color87 = New System.Windows.Forms.Label
        Me.Color77 = New System.Windows.Forms.Label
        Me.Color67 = New System.Windows.Forms.Label
        Me.Color57 = New System.Windows.Forms.Label
        Me.Color47 = New System.Windows.Forms.Label
        Me.Color37 = New System.Windows.Forms.Label
        Me.Color27 = New System.Windows.Forms.Label
        Me.Color17 = New System.Windows.Forms.Label
        Me.Color245 = New System.Windows.Forms.Label
        Me.Color235 = New System.Windows.Forms.Label
        Me.Color225 = New System.Windows.Forms.Label
        Me.Color215 = New System.Windows.Forms.Label
        Me.Color205 = New System.Windows.Forms.Label
        Me.Color195 = New System.Windows.Forms.Label
        Me.Color185 = New System.Windows.Forms.Label
        Me.Color175 = New System.Windows.Forms.Label
        Me.Color165 = New System.Windows.Forms.Label
        Me.Color155 = New System.Windows.Forms.Label
        Me.Color145 = New System.Windows.Forms.Label
        Me.Color135 = New System.Windows.Forms.Label
        Me.Color125 = New System.Windows.Forms.Label
        Me.Color115 = New System.Windows.Forms.Label
        Me.Color105 = New System.Windows.Forms.Label
        Me.Color95 = New System.Windows.Forms.Label
        Me.Color85 = New System.Windows.Forms.Label
        Me.Color75 = New System.Windows.Forms.Label
        Me.Color65 = New System.Windows.Forms.Label
        Me.Color55 = New System.Windows.Forms.Label
        Me.Color45 = New System.Windows.Forms.Label
        Me.Color35 = New System.Windows.Forms.Label
        Me.Color25 = New System.Windows.Forms.Label
        Me.Color15 = New System.Windows.Forms.Label
        Me.Color243 = New System.Windows.Forms.Label
        Me.Color233 = New System.Windows.Forms.Label
        Me.Color223 = New System.Windows.Forms.Label
        Me.Color213 = New System.Windows.Forms.Label
        Me.Color203 = New System.Windows.Forms.Label
        Me.Color193 = New System.Windows.Forms.Label
        Me.Color183 = New System.Windows.Forms.Label
        Me.Color173 = New System.Windows.Forms.Label
        Me.Color163 = New System.Windows.Forms.Label
        Me.Color153 = New System.Windows.Forms.Label
        Me.Color143 = New System.Windows.Forms.Label
        Me.Color133 = New System.Windows.Forms.Label
        Me.Color123 = New System.Windows.Forms.Label
        Me.Color113 = New System.Windows.Forms.Label
        Me.Color103 = New System.Windows.Forms.Label
        Me.Color93 = New System.Windows.Forms.Label
        Me.Color83 = New System.Windows.Forms.Label
        Me.Color73 = New System.Windows.Forms.Label
        Me.Color63 = New System.Windows.Forms.Label
        Me.Color53 = New System.Windows.Forms.Label
        Me.Color43 = New System.Windows.Forms.Label
        Me.Color33 = New System.Windows.Forms.Label
        Me.Color23 = New System.Windows.Forms.Label
        Me.Color13 = New System.Windows.Forms.Label
        Me.Color241 = New System.Windows.Forms.Label
        Me.Color231 = New System.Windows.Forms.Label
        Me.Color221 = New System.Windows.Forms.Label
        Me.Color211 = New System.Windows.Forms.Label
        Me.Color201 = New System.Windows.Forms.Label
        Me.Color191 = New System.Windows.Forms.Label
        Me.Color181 = New System.Windows.Forms.Label
        Me.Color171 = New System.Windows.Forms.Label
        Me.Color161 = New System.Windows.Forms.Label
        Me.Color151 = New System.Windows.Forms.Label
        Me.Color141 = New System.Windows.Forms.Label
        Me.Color131 = New System.Windows.Forms.Label
        Me.Color121 = New System.Windows.Forms.Label
        Me.Color111 = New System.Windows.Forms.Label
        Me.Color101 = New System.Windows.Forms.Label
        Me.Color91 = New System.Windows.Forms.Label
        Me.Color81 = New System.Windows.Forms.Label
        Me.Color71 = New System.Windows.Forms.Label
        Me.Color61 = New System.Windows.Forms.Label
        Me.Color51 = New System.Windows.Forms.Label
        Me.Color41 = New System.Windows.Forms.Label
        Me.Color31 = New System.Windows.Forms.Label
        Me.Color21 = New System.Windows.Forms.Label
        Me.Color11 = New System.Windows.Forms.Label
        Me.Color240 = New System.Windows.Forms.Label
        Me.Color230 = New System.Windows.Forms.Label
        Me.Color220 = New System.Windows.Forms.Label
        Me.Color210 = New System.Windows.Forms.Label
        Me.Color200 = New System.Windows.Forms.Label
        Me.Color190 = New System.Windows.Forms.Label
        Me.Color180 = New System.Windows.Forms.Label
        Me.Color170 = New System.Windows.Forms.Label
        Me.Color160 = New System.Windows.Forms.Label
        Me.Color150 = New System.Windows.Forms.Label
        Me.Color140 = New System.Windows.Forms.Label
        Me.Color130 = New System.Windows.Forms.Label
        Me.Color120 = New System.Windows.Forms.Label
        Me.Color110 = New System.Windows.Forms.Label
        Me.Color100 = New System.Windows.Forms.Label
        Me.Color90 = New System.Windows.Forms.Label
        Me.Color80 = New System.Windows.Forms.Label
        Me.Color70 = New System.Windows.Forms.Label
        Me.Color60 = New System.Windows.Forms.Label
        Me.Color50 = New System.Windows.Forms.Label
        Me.Color40 = New System.Windows.Forms.Label
        Me.Color30 = New System.Windows.Forms.Label
        Me.Color20 = New System.Windows.Forms.Label
        Me.Color10 = New System.Windows.Forms.Label
        Me.Color242 = New System.Windows.Forms.Label
        Me.Color232 = New System.Windows.Forms.Label
        Me.Color222 = New System.Windows.Forms.Label
        Me.Color212 = New System.Windows.Forms.Label
        Me.Color202 = New System.Windows.Forms.Label
        Me.Color192 = New System.Windows.Forms.Label
        Me.Color182 = New System.Windows.Forms.Label
        Me.Color172 = New System.Windows.Forms.Label
        Me.Color162 = New System.Windows.Forms.Label
        Me.Color152 = New System.Windows.Forms.Label
        Me.Color142 = New System.Windows.Forms.Label
        Me.Color132 = New System.Windows.Forms.Label
        Me.Color122 = New System.Windows.Forms.Label
        Me.Color112 = New System.Windows.Forms.Label
        Me.Color102 = New System.Windows.Forms.Label
        Me.Color92 = New System.Windows.Forms.Label
        Me.Color82 = New System.Windows.Forms.Label
        Me.Color72 = New System.Windows.Forms.Label
        Me.Color62 = New System.Windows.Forms.Label
        Me.Color52 = New System.Windows.Forms.Label
        Me.Color42 = New System.Windows.Forms.Label
        Me.Color32 = New System.Windows.Forms.Label
        Me.Color22 = New System.Windows.Forms.Label
        Me.Color12 = New System.Windows.Forms.Label
        Me.Color244 = New System.Windows.Forms.Label
        Me.Color234 = New System.Windows.Forms.Label
        Me.Color224 = New System.Windows.Forms.Label
        Me.Color214 = New System.Windows.Forms.Label
        Me.Color204 = New System.Windows.Forms.Label
        Me.Color194 = New System.Windows.Forms.Label
        Me.Color184 = New System.Windows.Forms.Label
        Me.Color174 = New System.Windows.Forms.Label
        Me.Color164 = New System.Windows.Forms.Label
        Me.Color154 = New System.Windows.Forms.Label
        Me.Color144 = New System.Windows.Forms.Label
        Me.Color134 = New System.Windows.Forms.Label
        Me.Color124 = New System.Windows.Forms.Label
        Me.Color114 = New System.Windows.Forms.Label
        Me.Color104 = New System.Windows.Forms.Label
        Me.Color94 = New System.Windows.Forms.Label
        Me.Color84 = New System.Windows.Forms.Label
        Me.Color74 = New System.Windows.Forms.Label
        Me.Color64 = New System.Windows.Forms.Label
        Me.Color54 = New System.Windows.Forms.Label
        Me.Color44 = New System.Windows.Forms.Label
        Me.Color34 = New System.Windows.Forms.Label
        Me.Color24 = New System.Windows.Forms.Label
        Me.Color14 = New System.Windows.Forms.Label
        Me.Color246 = New System.Windows.Forms.Label
        Me.Color236 = New System.Windows.Forms.Label
        Me.Color226 = New System.Windows.Forms.Label
        Me.Color216 = New System.Windows.Forms.Label
        Me.Color206 = New System.Windows.Forms.Label
        Me.Color196 = New System.Windows.Forms.Label
        Me.Color186 = New System.Windows.Forms.Label
        Me.Color176 = New System.Windows.Forms.Label
        Me.Color166 = New System.Windows.Forms.Label
        Me.Color156 = New System.Windows.Forms.Label
        Me.Color146 = New System.Windows.Forms.Label
        Me.Color136 = New System.Windows.Forms.Label
        Me.Color126 = New System.Windows.Forms.Label
        Me.Color116 = New System.Windows.Forms.Label
        Me.Color106 = New System.Windows.Forms.Label
        Me.Color96 = New System.Windows.Forms.Label
        Me.Color86 = New System.Windows.Forms.Label
        Me.Color76 = New System.Windows.Forms.Label
        Me.Color66 = New System.Windows.Forms.Label
        Me.Color56 = New System.Windows.Forms.Label
        Me.Color46 = New System.Windows.Forms.Label
        Me.Color36 = New System.Windows.Forms.Label
        Me.Color26 = New System.Windows.Forms.Label
        Me.Color16 = New System.Windows.Forms.Label
        Me.Color248 = New System.Windows.Forms.Label
        Me.Color238 = New System.Windows.Forms.Label
        Me.Color228 = New System.Windows.Forms.Label
        Me.Color218 = New System.Windows.Forms.Label
        Me.Color208 = New System.Windows.Forms.Label
        Me.Color198 = New System.Windows.Forms.Label
        Me.Color188 = New System.Windows.Forms.Label
        Me.Color178 = New System.Windows.Forms.Label
        Me.Color168 = New System.Windows.Forms.Label
        Me.Color158 = New System.Windows.Forms.Label
        Me.Color148 = New System.Windows.Forms.Label
        Me.Color138 = New System.Windows.Forms.Label
        Me.Color128 = New System.Windows.Forms.Label
        Me.Color118 = New System.Windows.Forms.Label
        Me.Color108 = New System.Windows.Forms.Label
        Me.Color98 = New System.Windows.Forms.Label
        Me.Color88 = New System.Windows.Forms.Label
        Me.Color78 = New System.Windows.Forms.Label
        Me.Color68 = New System.Windows.Forms.Label
        Me.Color58 = New System.Windows.Forms.Label
        Me.Color48 = New System.Windows.Forms.Label
        Me.Color38 = New System.Windows.Forms.Label
        Me.Color28 = New System.Windows.Forms.Label
        Me.Color18 = New System.Windows.Forms.Label
        Me.GrpColorGris = New System.Windows.Forms.GroupBox
        Me.Color255 = New System.Windows.Forms.Label
        Me.Color254 = New System.Windows.Forms.Label
        Me.Color253 = New System.Windows.Forms.Label
        Me.Color252 = New System.Windows.Forms.Label
        Me.Color251 = New System.Windows.Forms.Label
        Me.Color250 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GrpColorStd.SuspendLayout()
        Me.GrpColorACI.SuspendLayout()
        Me.GrpColorGris.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 307)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(92, 24)
        Me.BtnAnnuler.TabIndex = 11
        Me.BtnAnnuler.Text = "Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnOk.Location = New System.Drawing.Point(312, 307)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(92, 24)
        Me.BtnOk.TabIndex = 10
        Me.BtnOk.Text = "Ok"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BtnByBlock)
        Me.GroupBox1.Controls.Add(Me.BtnByLayer)
        Me.GroupBox1.Controls.Add(Me.Color)
        Me.GroupBox1.Controls.Add(Me.ChpColor)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 257)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 44)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'BtnByBlock
        '
        Me.BtnByBlock.Enabled = False
        Me.BtnByBlock.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnByBlock.Location = New System.Drawing.Point(308, 14)
        Me.BtnByBlock.Name = "BtnByBlock"
        Me.BtnByBlock.Size = New System.Drawing.Size(84, 24)
        Me.BtnByBlock.TabIndex = 11
        Me.BtnByBlock.Text = "DUBLOC"
        '
        'BtnByLayer
        '
        Me.BtnByLayer.Enabled = False
        Me.BtnByLayer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnByLayer.Location = New System.Drawing.Point(220, 14)
        Me.BtnByLayer.Name = "BtnByLayer"
        Me.BtnByLayer.Size = New System.Drawing.Size(84, 24)
        Me.BtnByLayer.TabIndex = 10
        Me.BtnByLayer.Text = "DUCALQUE"
        '
        'Color
        '
        Me.Color.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color.Location = New System.Drawing.Point(116, 16)
        Me.Color.Name = "Color"
        Me.Color.Size = New System.Drawing.Size(20, 20)
        Me.Color.TabIndex = 9
        '
        'ChpColor
        '
        Me.ChpColor.HideSelection = False
        Me.ChpColor.Location = New System.Drawing.Point(8, 16)
        Me.ChpColor.Name = "ChpColor"
        Me.ChpColor.Size = New System.Drawing.Size(104, 20)
        Me.ChpColor.TabIndex = 0
        Me.ChpColor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GrpColorStd
        '
        Me.GrpColorStd.Controls.Add(Me.Color9)
        Me.GrpColorStd.Controls.Add(Me.Color8)
        Me.GrpColorStd.Controls.Add(Me.Color7)
        Me.GrpColorStd.Controls.Add(Me.Color6)
        Me.GrpColorStd.Controls.Add(Me.Color5)
        Me.GrpColorStd.Controls.Add(Me.Color4)
        Me.GrpColorStd.Controls.Add(Me.Color3)
        Me.GrpColorStd.Controls.Add(Me.Color2)
        Me.GrpColorStd.Controls.Add(Me.Color1)
        Me.GrpColorStd.Location = New System.Drawing.Point(5, 5)
        Me.GrpColorStd.Name = "GrpColorStd"
        Me.GrpColorStd.Size = New System.Drawing.Size(228, 48)
        Me.GrpColorStd.TabIndex = 6
        Me.GrpColorStd.TabStop = False
        Me.GrpColorStd.Text = "Couleurs Standard"
        '
        'Color9
        '
        Me.Color9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color9.Location = New System.Drawing.Point(200, 20)
        Me.Color9.Name = "Color9"
        Me.Color9.Size = New System.Drawing.Size(20, 20)
        Me.Color9.TabIndex = 8
        '
        'Color8
        '
        Me.Color8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color8.Location = New System.Drawing.Point(176, 20)
        Me.Color8.Name = "Color8"
        Me.Color8.Size = New System.Drawing.Size(20, 20)
        Me.Color8.TabIndex = 7
        '
        'Color7
        '
        Me.Color7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color7.Location = New System.Drawing.Point(152, 20)
        Me.Color7.Name = "Color7"
        Me.Color7.Size = New System.Drawing.Size(20, 20)
        Me.Color7.TabIndex = 6
        '
        'Color6
        '
        Me.Color6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color6.Location = New System.Drawing.Point(128, 20)
        Me.Color6.Name = "Color6"
        Me.Color6.Size = New System.Drawing.Size(20, 20)
        Me.Color6.TabIndex = 5
        '
        'Color5
        '
        Me.Color5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color5.Location = New System.Drawing.Point(104, 20)
        Me.Color5.Name = "Color5"
        Me.Color5.Size = New System.Drawing.Size(20, 20)
        Me.Color5.TabIndex = 4
        '
        'Color4
        '
        Me.Color4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color4.Location = New System.Drawing.Point(80, 20)
        Me.Color4.Name = "Color4"
        Me.Color4.Size = New System.Drawing.Size(20, 20)
        Me.Color4.TabIndex = 3
        '
        'Color3
        '
        Me.Color3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color3.Location = New System.Drawing.Point(56, 20)
        Me.Color3.Name = "Color3"
        Me.Color3.Size = New System.Drawing.Size(20, 20)
        Me.Color3.TabIndex = 2
        '
        'Color2
        '
        Me.Color2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color2.Location = New System.Drawing.Point(32, 20)
        Me.Color2.Name = "Color2"
        Me.Color2.Size = New System.Drawing.Size(20, 20)
        Me.Color2.TabIndex = 1
        '
        'Color1
        '
        Me.Color1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color1.Location = New System.Drawing.Point(8, 20)
        Me.Color1.Name = "Color1"
        Me.Color1.Size = New System.Drawing.Size(20, 20)
        Me.Color1.TabIndex = 0
        '
        'GrpColorACI
        '
        Me.GrpColorACI.Controls.Add(Me.Color249)
        Me.GrpColorACI.Controls.Add(Me.Color239)
        Me.GrpColorACI.Controls.Add(Me.Color229)
        Me.GrpColorACI.Controls.Add(Me.Color219)
        Me.GrpColorACI.Controls.Add(Me.Color209)
        Me.GrpColorACI.Controls.Add(Me.Color199)
        Me.GrpColorACI.Controls.Add(Me.Color189)
        Me.GrpColorACI.Controls.Add(Me.Color179)
        Me.GrpColorACI.Controls.Add(Me.Color169)
        Me.GrpColorACI.Controls.Add(Me.Color159)
        Me.GrpColorACI.Controls.Add(Me.Color149)
        Me.GrpColorACI.Controls.Add(Me.Color139)
        Me.GrpColorACI.Controls.Add(Me.Color129)
        Me.GrpColorACI.Controls.Add(Me.Color119)
        Me.GrpColorACI.Controls.Add(Me.Color109)
        Me.GrpColorACI.Controls.Add(Me.Color99)
        Me.GrpColorACI.Controls.Add(Me.Color89)
        Me.GrpColorACI.Controls.Add(Me.Color79)
        Me.GrpColorACI.Controls.Add(Me.Color69)
        Me.GrpColorACI.Controls.Add(Me.Color59)
        Me.GrpColorACI.Controls.Add(Me.Color49)
        Me.GrpColorACI.Controls.Add(Me.Color39)
        Me.GrpColorACI.Controls.Add(Me.Color29)
        Me.GrpColorACI.Controls.Add(Me.Color19)
        Me.GrpColorACI.Controls.Add(Me.Color247)
        Me.GrpColorACI.Controls.Add(Me.Color237)
        Me.GrpColorACI.Controls.Add(Me.Color227)
        Me.GrpColorACI.Controls.Add(Me.Color217)
        Me.GrpColorACI.Controls.Add(Me.Color207)
        Me.GrpColorACI.Controls.Add(Me.Color197)
        Me.GrpColorACI.Controls.Add(Me.Color187)
        Me.GrpColorACI.Controls.Add(Me.Color177)
        Me.GrpColorACI.Controls.Add(Me.Color167)
        Me.GrpColorACI.Controls.Add(Me.Color157)
        Me.GrpColorACI.Controls.Add(Me.Color147)
        Me.GrpColorACI.Controls.Add(Me.Color137)
        Me.GrpColorACI.Controls.Add(Me.Color127)
        Me.GrpColorACI.Controls.Add(Me.Color117)
        Me.GrpColorACI.Controls.Add(Me.Color107)
        Me.GrpColorACI.Controls.Add(Me.Color97)
        Me.GrpColorACI.Controls.Add(Me.Color87)
        Me.GrpColorACI.Controls.Add(Me.Color77)
        Me.GrpColorACI.Controls.Add(Me.Color67)
        Me.GrpColorACI.Controls.Add(Me.Color57)
        Me.GrpColorACI.Controls.Add(Me.Color47)
        Me.GrpColorACI.Controls.Add(Me.Color37)
        Me.GrpColorACI.Controls.Add(Me.Color27)
        Me.GrpColorACI.Controls.Add(Me.Color17)
        Me.GrpColorACI.Controls.Add(Me.Color245)
        Me.GrpColorACI.Controls.Add(Me.Color235)
        Me.GrpColorACI.Controls.Add(Me.Color225)
        Me.GrpColorACI.Controls.Add(Me.Color215)
        Me.GrpColorACI.Controls.Add(Me.Color205)
        Me.GrpColorACI.Controls.Add(Me.Color195)
        Me.GrpColorACI.Controls.Add(Me.Color185)
        Me.GrpColorACI.Controls.Add(Me.Color175)
        Me.GrpColorACI.Controls.Add(Me.Color165)
        Me.GrpColorACI.Controls.Add(Me.Color155)
        Me.GrpColorACI.Controls.Add(Me.Color145)
        Me.GrpColorACI.Controls.Add(Me.Color135)
        Me.GrpColorACI.Controls.Add(Me.Color125)
        Me.GrpColorACI.Controls.Add(Me.Color115)
        Me.GrpColorACI.Controls.Add(Me.Color105)
        Me.GrpColorACI.Controls.Add(Me.Color95)
        Me.GrpColorACI.Controls.Add(Me.Color85)
        Me.GrpColorACI.Controls.Add(Me.Color75)
        Me.GrpColorACI.Controls.Add(Me.Color65)
        Me.GrpColorACI.Controls.Add(Me.Color55)
        Me.GrpColorACI.Controls.Add(Me.Color45)
        Me.GrpColorACI.Controls.Add(Me.Color35)
        Me.GrpColorACI.Controls.Add(Me.Color25)
        Me.GrpColorACI.Controls.Add(Me.Color15)
        Me.GrpColorACI.Controls.Add(Me.Color243)
        Me.GrpColorACI.Controls.Add(Me.Color233)
        Me.GrpColorACI.Controls.Add(Me.Color223)
        Me.GrpColorACI.Controls.Add(Me.Color213)
        Me.GrpColorACI.Controls.Add(Me.Color203)
        Me.GrpColorACI.Controls.Add(Me.Color193)
        Me.GrpColorACI.Controls.Add(Me.Color183)
        Me.GrpColorACI.Controls.Add(Me.Color173)
        Me.GrpColorACI.Controls.Add(Me.Color163)
        Me.GrpColorACI.Controls.Add(Me.Color153)
        Me.GrpColorACI.Controls.Add(Me.Color143)
        Me.GrpColorACI.Controls.Add(Me.Color133)
        Me.GrpColorACI.Controls.Add(Me.Color123)
        Me.GrpColorACI.Controls.Add(Me.Color113)
        Me.GrpColorACI.Controls.Add(Me.Color103)
        Me.GrpColorACI.Controls.Add(Me.Color93)
        Me.GrpColorACI.Controls.Add(Me.Color83)
        Me.GrpColorACI.Controls.Add(Me.Color73)
        Me.GrpColorACI.Controls.Add(Me.Color63)
        Me.GrpColorACI.Controls.Add(Me.Color53)
        Me.GrpColorACI.Controls.Add(Me.Color43)
        Me.GrpColorACI.Controls.Add(Me.Color33)
        Me.GrpColorACI.Controls.Add(Me.Color23)
        Me.GrpColorACI.Controls.Add(Me.Color13)
        Me.GrpColorACI.Controls.Add(Me.Color241)
        Me.GrpColorACI.Controls.Add(Me.Color231)
        Me.GrpColorACI.Controls.Add(Me.Color221)
        Me.GrpColorACI.Controls.Add(Me.Color211)
        Me.GrpColorACI.Controls.Add(Me.Color201)
        Me.GrpColorACI.Controls.Add(Me.Color191)
        Me.GrpColorACI.Controls.Add(Me.Color181)
        Me.GrpColorACI.Controls.Add(Me.Color171)
        Me.GrpColorACI.Controls.Add(Me.Color161)
        Me.GrpColorACI.Controls.Add(Me.Color151)
        Me.GrpColorACI.Controls.Add(Me.Color141)
        Me.GrpColorACI.Controls.Add(Me.Color131)
        Me.GrpColorACI.Controls.Add(Me.Color121)
        Me.GrpColorACI.Controls.Add(Me.Color111)
        Me.GrpColorACI.Controls.Add(Me.Color101)
        Me.GrpColorACI.Controls.Add(Me.Color91)
        Me.GrpColorACI.Controls.Add(Me.Color81)
        Me.GrpColorACI.Controls.Add(Me.Color71)
        Me.GrpColorACI.Controls.Add(Me.Color61)
        Me.GrpColorACI.Controls.Add(Me.Color51)
        Me.GrpColorACI.Controls.Add(Me.Color41)
        Me.GrpColorACI.Controls.Add(Me.Color31)
        Me.GrpColorACI.Controls.Add(Me.Color21)
        Me.GrpColorACI.Controls.Add(Me.Color11)
        Me.GrpColorACI.Controls.Add(Me.Color240)
        Me.GrpColorACI.Controls.Add(Me.Color230)
        Me.GrpColorACI.Controls.Add(Me.Color220)
        Me.GrpColorACI.Controls.Add(Me.Color210)
        Me.GrpColorACI.Controls.Add(Me.Color200)
        Me.GrpColorACI.Controls.Add(Me.Color190)
        Me.GrpColorACI.Controls.Add(Me.Color180)
        Me.GrpColorACI.Controls.Add(Me.Color170)
        Me.GrpColorACI.Controls.Add(Me.Color160)
        Me.GrpColorACI.Controls.Add(Me.Color150)
        Me.GrpColorACI.Controls.Add(Me.Color140)
        Me.GrpColorACI.Controls.Add(Me.Color130)
        Me.GrpColorACI.Controls.Add(Me.Color120)
        Me.GrpColorACI.Controls.Add(Me.Color110)
        Me.GrpColorACI.Controls.Add(Me.Color100)
        Me.GrpColorACI.Controls.Add(Me.Color90)
        Me.GrpColorACI.Controls.Add(Me.Color80)
        Me.GrpColorACI.Controls.Add(Me.Color70)
        Me.GrpColorACI.Controls.Add(Me.Color60)
        Me.GrpColorACI.Controls.Add(Me.Color50)
        Me.GrpColorACI.Controls.Add(Me.Color40)
        Me.GrpColorACI.Controls.Add(Me.Color30)
        Me.GrpColorACI.Controls.Add(Me.Color20)
        Me.GrpColorACI.Controls.Add(Me.Color10)
        Me.GrpColorACI.Controls.Add(Me.Color242)
        Me.GrpColorACI.Controls.Add(Me.Color232)
        Me.GrpColorACI.Controls.Add(Me.Color222)
        Me.GrpColorACI.Controls.Add(Me.Color212)
        Me.GrpColorACI.Controls.Add(Me.Color202)
        Me.GrpColorACI.Controls.Add(Me.Color192)
        Me.GrpColorACI.Controls.Add(Me.Color182)
        Me.GrpColorACI.Controls.Add(Me.Color172)
        Me.GrpColorACI.Controls.Add(Me.Color162)
        Me.GrpColorACI.Controls.Add(Me.Color152)
        Me.GrpColorACI.Controls.Add(Me.Color142)
        Me.GrpColorACI.Controls.Add(Me.Color132)
        Me.GrpColorACI.Controls.Add(Me.Color122)
        Me.GrpColorACI.Controls.Add(Me.Color112)
        Me.GrpColorACI.Controls.Add(Me.Color102)
        Me.GrpColorACI.Controls.Add(Me.Color92)
        Me.GrpColorACI.Controls.Add(Me.Color82)
        Me.GrpColorACI.Controls.Add(Me.Color72)
        Me.GrpColorACI.Controls.Add(Me.Color62)
        Me.GrpColorACI.Controls.Add(Me.Color52)
        Me.GrpColorACI.Controls.Add(Me.Color42)
        Me.GrpColorACI.Controls.Add(Me.Color32)
        Me.GrpColorACI.Controls.Add(Me.Color22)
        Me.GrpColorACI.Controls.Add(Me.Color12)
        Me.GrpColorACI.Controls.Add(Me.Color244)
        Me.GrpColorACI.Controls.Add(Me.Color234)
        Me.GrpColorACI.Controls.Add(Me.Color224)
        Me.GrpColorACI.Controls.Add(Me.Color214)
        Me.GrpColorACI.Controls.Add(Me.Color204)
        Me.GrpColorACI.Controls.Add(Me.Color194)
        Me.GrpColorACI.Controls.Add(Me.Color184)
        Me.GrpColorACI.Controls.Add(Me.Color174)
        Me.GrpColorACI.Controls.Add(Me.Color164)
        Me.GrpColorACI.Controls.Add(Me.Color154)
        Me.GrpColorACI.Controls.Add(Me.Color144)
        Me.GrpColorACI.Controls.Add(Me.Color134)
        Me.GrpColorACI.Controls.Add(Me.Color124)
        Me.GrpColorACI.Controls.Add(Me.Color114)
        Me.GrpColorACI.Controls.Add(Me.Color104)
        Me.GrpColorACI.Controls.Add(Me.Color94)
        Me.GrpColorACI.Controls.Add(Me.Color84)
        Me.GrpColorACI.Controls.Add(Me.Color74)
        Me.GrpColorACI.Controls.Add(Me.Color64)
        Me.GrpColorACI.Controls.Add(Me.Color54)
        Me.GrpColorACI.Controls.Add(Me.Color44)
        Me.GrpColorACI.Controls.Add(Me.Color34)
        Me.GrpColorACI.Controls.Add(Me.Color24)
        Me.GrpColorACI.Controls.Add(Me.Color14)
        Me.GrpColorACI.Controls.Add(Me.Color246)
        Me.GrpColorACI.Controls.Add(Me.Color236)
        Me.GrpColorACI.Controls.Add(Me.Color226)
        Me.GrpColorACI.Controls.Add(Me.Color216)
        Me.GrpColorACI.Controls.Add(Me.Color206)
        Me.GrpColorACI.Controls.Add(Me.Color196)
        Me.GrpColorACI.Controls.Add(Me.Color186)
        Me.GrpColorACI.Controls.Add(Me.Color176)
        Me.GrpColorACI.Controls.Add(Me.Color166)
        Me.GrpColorACI.Controls.Add(Me.Color156)
        Me.GrpColorACI.Controls.Add(Me.Color146)
        Me.GrpColorACI.Controls.Add(Me.Color136)
        Me.GrpColorACI.Controls.Add(Me.Color126)
        Me.GrpColorACI.Controls.Add(Me.Color116)
        Me.GrpColorACI.Controls.Add(Me.Color106)
        Me.GrpColorACI.Controls.Add(Me.Color96)
        Me.GrpColorACI.Controls.Add(Me.Color86)
        Me.GrpColorACI.Controls.Add(Me.Color76)
        Me.GrpColorACI.Controls.Add(Me.Color66)
        Me.GrpColorACI.Controls.Add(Me.Color56)
        Me.GrpColorACI.Controls.Add(Me.Color46)
        Me.GrpColorACI.Controls.Add(Me.Color36)
        Me.GrpColorACI.Controls.Add(Me.Color26)
        Me.GrpColorACI.Controls.Add(Me.Color16)
        Me.GrpColorACI.Controls.Add(Me.Color248)
        Me.GrpColorACI.Controls.Add(Me.Color238)
        Me.GrpColorACI.Controls.Add(Me.Color228)
        Me.GrpColorACI.Controls.Add(Me.Color218)
        Me.GrpColorACI.Controls.Add(Me.Color208)
        Me.GrpColorACI.Controls.Add(Me.Color198)
        Me.GrpColorACI.Controls.Add(Me.Color188)
        Me.GrpColorACI.Controls.Add(Me.Color178)
        Me.GrpColorACI.Controls.Add(Me.Color168)
        Me.GrpColorACI.Controls.Add(Me.Color158)
        Me.GrpColorACI.Controls.Add(Me.Color148)
        Me.GrpColorACI.Controls.Add(Me.Color138)
        Me.GrpColorACI.Controls.Add(Me.Color128)
        Me.GrpColorACI.Controls.Add(Me.Color118)
        Me.GrpColorACI.Controls.Add(Me.Color108)
        Me.GrpColorACI.Controls.Add(Me.Color98)
        Me.GrpColorACI.Controls.Add(Me.Color88)
        Me.GrpColorACI.Controls.Add(Me.Color78)
        Me.GrpColorACI.Controls.Add(Me.Color68)
        Me.GrpColorACI.Controls.Add(Me.Color58)
        Me.GrpColorACI.Controls.Add(Me.Color48)
        Me.GrpColorACI.Controls.Add(Me.Color38)
        Me.GrpColorACI.Controls.Add(Me.Color28)
        Me.GrpColorACI.Controls.Add(Me.Color18)
        Me.GrpColorACI.Location = New System.Drawing.Point(5, 59)
        Me.GrpColorACI.Name = "GrpColorACI"
        Me.GrpColorACI.Size = New System.Drawing.Size(400, 192)
        Me.GrpColorACI.TabIndex = 8
        Me.GrpColorACI.TabStop = False
        Me.GrpColorACI.Text = "Palette de Couleurs ACI"
        '
        'Color249
        '
        Me.Color249.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color249.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color249.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color249.Location = New System.Drawing.Point(376, 168)
        Me.Color249.Name = "Color249"
        Me.Color249.Size = New System.Drawing.Size(15, 15)
        Me.Color249.TabIndex = 257
        '
        'Color239
        '
        Me.Color239.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color239.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color239.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color239.Location = New System.Drawing.Point(360, 168)
        Me.Color239.Name = "Color239"
        Me.Color239.Size = New System.Drawing.Size(15, 15)
        Me.Color239.TabIndex = 256
        '
        'Color229
        '
        Me.Color229.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color229.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color229.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color229.Location = New System.Drawing.Point(344, 168)
        Me.Color229.Name = "Color229"
        Me.Color229.Size = New System.Drawing.Size(15, 15)
        Me.Color229.TabIndex = 255
        '
        'Color219
        '
        Me.Color219.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color219.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color219.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color219.Location = New System.Drawing.Point(328, 168)
        Me.Color219.Name = "Color219"
        Me.Color219.Size = New System.Drawing.Size(15, 15)
        Me.Color219.TabIndex = 254
        '
        'Color209
        '
        Me.Color209.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color209.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color209.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color209.Location = New System.Drawing.Point(312, 168)
        Me.Color209.Name = "Color209"
        Me.Color209.Size = New System.Drawing.Size(15, 15)
        Me.Color209.TabIndex = 253
        '
        'Color199
        '
        Me.Color199.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color199.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color199.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color199.Location = New System.Drawing.Point(296, 168)
        Me.Color199.Name = "Color199"
        Me.Color199.Size = New System.Drawing.Size(15, 15)
        Me.Color199.TabIndex = 252
        '
        'Color189
        '
        Me.Color189.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color189.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color189.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color189.Location = New System.Drawing.Point(280, 168)
        Me.Color189.Name = "Color189"
        Me.Color189.Size = New System.Drawing.Size(15, 15)
        Me.Color189.TabIndex = 251
        '
        'Color179
        '
        Me.Color179.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color179.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color179.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color179.Location = New System.Drawing.Point(264, 168)
        Me.Color179.Name = "Color179"
        Me.Color179.Size = New System.Drawing.Size(15, 15)
        Me.Color179.TabIndex = 250
        '
        'Color169
        '
        Me.Color169.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color169.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color169.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color169.Location = New System.Drawing.Point(248, 168)
        Me.Color169.Name = "Color169"
        Me.Color169.Size = New System.Drawing.Size(15, 15)
        Me.Color169.TabIndex = 249
        '
        'Color159
        '
        Me.Color159.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color159.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color159.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color159.Location = New System.Drawing.Point(232, 168)
        Me.Color159.Name = "Color159"
        Me.Color159.Size = New System.Drawing.Size(15, 15)
        Me.Color159.TabIndex = 248
        '
        'Color149
        '
        Me.Color149.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color149.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color149.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color149.Location = New System.Drawing.Point(216, 168)
        Me.Color149.Name = "Color149"
        Me.Color149.Size = New System.Drawing.Size(15, 15)
        Me.Color149.TabIndex = 247
        '
        'Color139
        '
        Me.Color139.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color139.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color139.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color139.Location = New System.Drawing.Point(200, 168)
        Me.Color139.Name = "Color139"
        Me.Color139.Size = New System.Drawing.Size(15, 15)
        Me.Color139.TabIndex = 246
        '
        'Color129
        '
        Me.Color129.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color129.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color129.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color129.Location = New System.Drawing.Point(184, 168)
        Me.Color129.Name = "Color129"
        Me.Color129.Size = New System.Drawing.Size(15, 15)
        Me.Color129.TabIndex = 245
        '
        'Color119
        '
        Me.Color119.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color119.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color119.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color119.Location = New System.Drawing.Point(168, 168)
        Me.Color119.Name = "Color119"
        Me.Color119.Size = New System.Drawing.Size(15, 15)
        Me.Color119.TabIndex = 244
        '
        'Color109
        '
        Me.Color109.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color109.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color109.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color109.Location = New System.Drawing.Point(152, 168)
        Me.Color109.Name = "Color109"
        Me.Color109.Size = New System.Drawing.Size(15, 15)
        Me.Color109.TabIndex = 243
        '
        'Color99
        '
        Me.Color99.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color99.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color99.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color99.Location = New System.Drawing.Point(136, 168)
        Me.Color99.Name = "Color99"
        Me.Color99.Size = New System.Drawing.Size(15, 15)
        Me.Color99.TabIndex = 242
        '
        'Color89
        '
        Me.Color89.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color89.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color89.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color89.Location = New System.Drawing.Point(120, 168)
        Me.Color89.Name = "Color89"
        Me.Color89.Size = New System.Drawing.Size(15, 15)
        Me.Color89.TabIndex = 241
        '
        'Color79
        '
        Me.Color79.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color79.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color79.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color79.Location = New System.Drawing.Point(104, 168)
        Me.Color79.Name = "Color79"
        Me.Color79.Size = New System.Drawing.Size(15, 15)
        Me.Color79.TabIndex = 240
        '
        'Color69
        '
        Me.Color69.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color69.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color69.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color69.Location = New System.Drawing.Point(88, 168)
        Me.Color69.Name = "Color69"
        Me.Color69.Size = New System.Drawing.Size(15, 15)
        Me.Color69.TabIndex = 239
        '
        'Color59
        '
        Me.Color59.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color59.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color59.Location = New System.Drawing.Point(72, 168)
        Me.Color59.Name = "Color59"
        Me.Color59.Size = New System.Drawing.Size(15, 15)
        Me.Color59.TabIndex = 238
        '
        'Color49
        '
        Me.Color49.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color49.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color49.Location = New System.Drawing.Point(56, 168)
        Me.Color49.Name = "Color49"
        Me.Color49.Size = New System.Drawing.Size(15, 15)
        Me.Color49.TabIndex = 237
        '
        'Color39
        '
        Me.Color39.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color39.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color39.Location = New System.Drawing.Point(40, 168)
        Me.Color39.Name = "Color39"
        Me.Color39.Size = New System.Drawing.Size(15, 15)
        Me.Color39.TabIndex = 236
        '
        'Color29
        '
        Me.Color29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color29.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color29.Location = New System.Drawing.Point(24, 168)
        Me.Color29.Name = "Color29"
        Me.Color29.Size = New System.Drawing.Size(15, 15)
        Me.Color29.TabIndex = 235
        '
        'Color19
        '
        Me.Color19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color19.Location = New System.Drawing.Point(8, 168)
        Me.Color19.Name = "Color19"
        Me.Color19.Size = New System.Drawing.Size(15, 15)
        Me.Color19.TabIndex = 234
        '
        'Color247
        '
        Me.Color247.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color247.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color247.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color247.Location = New System.Drawing.Point(376, 152)
        Me.Color247.Name = "Color247"
        Me.Color247.Size = New System.Drawing.Size(15, 15)
        Me.Color247.TabIndex = 233
        '
        'Color237
        '
        Me.Color237.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color237.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color237.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color237.Location = New System.Drawing.Point(360, 152)
        Me.Color237.Name = "Color237"
        Me.Color237.Size = New System.Drawing.Size(15, 15)
        Me.Color237.TabIndex = 232
        '
        'Color227
        '
        Me.Color227.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color227.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color227.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color227.Location = New System.Drawing.Point(344, 152)
        Me.Color227.Name = "Color227"
        Me.Color227.Size = New System.Drawing.Size(15, 15)
        Me.Color227.TabIndex = 231
        '
        'Color217
        '
        Me.Color217.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color217.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color217.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color217.Location = New System.Drawing.Point(328, 152)
        Me.Color217.Name = "Color217"
        Me.Color217.Size = New System.Drawing.Size(15, 15)
        Me.Color217.TabIndex = 230
        '
        'Color207
        '
        Me.Color207.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color207.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color207.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color207.Location = New System.Drawing.Point(312, 152)
        Me.Color207.Name = "Color207"
        Me.Color207.Size = New System.Drawing.Size(15, 15)
        Me.Color207.TabIndex = 229
        '
        'Color197
        '
        Me.Color197.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color197.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color197.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color197.Location = New System.Drawing.Point(296, 152)
        Me.Color197.Name = "Color197"
        Me.Color197.Size = New System.Drawing.Size(15, 15)
        Me.Color197.TabIndex = 228
        '
        'Color187
        '
        Me.Color187.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color187.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color187.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color187.Location = New System.Drawing.Point(280, 152)
        Me.Color187.Name = "Color187"
        Me.Color187.Size = New System.Drawing.Size(15, 15)
        Me.Color187.TabIndex = 227
        '
        'Color177
        '
        Me.Color177.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color177.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color177.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color177.Location = New System.Drawing.Point(264, 152)
        Me.Color177.Name = "Color177"
        Me.Color177.Size = New System.Drawing.Size(15, 15)
        Me.Color177.TabIndex = 226
        '
        'Color167
        '
        Me.Color167.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color167.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color167.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color167.Location = New System.Drawing.Point(248, 152)
        Me.Color167.Name = "Color167"
        Me.Color167.Size = New System.Drawing.Size(15, 15)
        Me.Color167.TabIndex = 225
        '
        'Color157
        '
        Me.Color157.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color157.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color157.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color157.Location = New System.Drawing.Point(232, 152)
        Me.Color157.Name = "Color157"
        Me.Color157.Size = New System.Drawing.Size(15, 15)
        Me.Color157.TabIndex = 224
        '
        'Color147
        '
        Me.Color147.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color147.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color147.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color147.Location = New System.Drawing.Point(216, 152)
        Me.Color147.Name = "Color147"
        Me.Color147.Size = New System.Drawing.Size(15, 15)
        Me.Color147.TabIndex = 223
        '
        'Color137
        '
        Me.Color137.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color137.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color137.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color137.Location = New System.Drawing.Point(200, 152)
        Me.Color137.Name = "Color137"
        Me.Color137.Size = New System.Drawing.Size(15, 15)
        Me.Color137.TabIndex = 222
        '
        'Color127
        '
        Me.Color127.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color127.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color127.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color127.Location = New System.Drawing.Point(184, 152)
        Me.Color127.Name = "Color127"
        Me.Color127.Size = New System.Drawing.Size(15, 15)
        Me.Color127.TabIndex = 221
        '
        'Color117
        '
        Me.Color117.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color117.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color117.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color117.Location = New System.Drawing.Point(168, 152)
        Me.Color117.Name = "Color117"
        Me.Color117.Size = New System.Drawing.Size(15, 15)
        Me.Color117.TabIndex = 220
        '
        'Color107
        '
        Me.Color107.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color107.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color107.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color107.Location = New System.Drawing.Point(152, 152)
        Me.Color107.Name = "Color107"
        Me.Color107.Size = New System.Drawing.Size(15, 15)
        Me.Color107.TabIndex = 219
        '
        'Color97
        '
        Me.Color97.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color97.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color97.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color97.Location = New System.Drawing.Point(136, 152)
        Me.Color97.Name = "Color97"
        Me.Color97.Size = New System.Drawing.Size(15, 15)
        Me.Color97.TabIndex = 218
        '
        'Color87
        '
        Me.Color87.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color87.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color87.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color87.Location = New System.Drawing.Point(120, 152)
        Me.Color87.Name = "Color87"
        Me.Color87.Size = New System.Drawing.Size(15, 15)
        Me.Color87.TabIndex = 217
        '
        'Color77
        '
        Me.Color77.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color77.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color77.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color77.Location = New System.Drawing.Point(104, 152)
        Me.Color77.Name = "Color77"
        Me.Color77.Size = New System.Drawing.Size(15, 15)
        Me.Color77.TabIndex = 216
        '
        'Color67
        '
        Me.Color67.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color67.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color67.Location = New System.Drawing.Point(88, 152)
        Me.Color67.Name = "Color67"
        Me.Color67.Size = New System.Drawing.Size(15, 15)
        Me.Color67.TabIndex = 215
        '
        'Color57
        '
        Me.Color57.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color57.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color57.Location = New System.Drawing.Point(72, 152)
        Me.Color57.Name = "Color57"
        Me.Color57.Size = New System.Drawing.Size(15, 15)
        Me.Color57.TabIndex = 214
        '
        'Color47
        '
        Me.Color47.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color47.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color47.Location = New System.Drawing.Point(56, 152)
        Me.Color47.Name = "Color47"
        Me.Color47.Size = New System.Drawing.Size(15, 15)
        Me.Color47.TabIndex = 213
        '
        'Color37
        '
        Me.Color37.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color37.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color37.Location = New System.Drawing.Point(40, 152)
        Me.Color37.Name = "Color37"
        Me.Color37.Size = New System.Drawing.Size(15, 15)
        Me.Color37.TabIndex = 212
        '
        'Color27
        '
        Me.Color27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color27.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color27.Location = New System.Drawing.Point(24, 152)
        Me.Color27.Name = "Color27"
        Me.Color27.Size = New System.Drawing.Size(15, 15)
        Me.Color27.TabIndex = 211
        '
        'Color17
        '
        Me.Color17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color17.Location = New System.Drawing.Point(8, 152)
        Me.Color17.Name = "Color17"
        Me.Color17.Size = New System.Drawing.Size(15, 15)
        Me.Color17.TabIndex = 210
        '
        'Color245
        '
        Me.Color245.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color245.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color245.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color245.Location = New System.Drawing.Point(376, 136)
        Me.Color245.Name = "Color245"
        Me.Color245.Size = New System.Drawing.Size(15, 15)
        Me.Color245.TabIndex = 209
        '
        'Color235
        '
        Me.Color235.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color235.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color235.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color235.Location = New System.Drawing.Point(360, 136)
        Me.Color235.Name = "Color235"
        Me.Color235.Size = New System.Drawing.Size(15, 15)
        Me.Color235.TabIndex = 208
        '
        'Color225
        '
        Me.Color225.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color225.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color225.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color225.Location = New System.Drawing.Point(344, 136)
        Me.Color225.Name = "Color225"
        Me.Color225.Size = New System.Drawing.Size(15, 15)
        Me.Color225.TabIndex = 207
        '
        'Color215
        '
        Me.Color215.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color215.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color215.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color215.Location = New System.Drawing.Point(328, 136)
        Me.Color215.Name = "Color215"
        Me.Color215.Size = New System.Drawing.Size(15, 15)
        Me.Color215.TabIndex = 206
        '
        'Color205
        '
        Me.Color205.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color205.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color205.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color205.Location = New System.Drawing.Point(312, 136)
        Me.Color205.Name = "Color205"
        Me.Color205.Size = New System.Drawing.Size(15, 15)
        Me.Color205.TabIndex = 205
        '
        'Color195
        '
        Me.Color195.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color195.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color195.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color195.Location = New System.Drawing.Point(296, 136)
        Me.Color195.Name = "Color195"
        Me.Color195.Size = New System.Drawing.Size(15, 15)
        Me.Color195.TabIndex = 204
        '
        'Color185
        '
        Me.Color185.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color185.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color185.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color185.Location = New System.Drawing.Point(280, 136)
        Me.Color185.Name = "Color185"
        Me.Color185.Size = New System.Drawing.Size(15, 15)
        Me.Color185.TabIndex = 203
        '
        'Color175
        '
        Me.Color175.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color175.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color175.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color175.Location = New System.Drawing.Point(264, 136)
        Me.Color175.Name = "Color175"
        Me.Color175.Size = New System.Drawing.Size(15, 15)
        Me.Color175.TabIndex = 202
        '
        'Color165
        '
        Me.Color165.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color165.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color165.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color165.Location = New System.Drawing.Point(248, 136)
        Me.Color165.Name = "Color165"
        Me.Color165.Size = New System.Drawing.Size(15, 15)
        Me.Color165.TabIndex = 201
        '
        'Color155
        '
        Me.Color155.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color155.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color155.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color155.Location = New System.Drawing.Point(232, 136)
        Me.Color155.Name = "Color155"
        Me.Color155.Size = New System.Drawing.Size(15, 15)
        Me.Color155.TabIndex = 200
        '
        'Color145
        '
        Me.Color145.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color145.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color145.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color145.Location = New System.Drawing.Point(216, 136)
        Me.Color145.Name = "Color145"
        Me.Color145.Size = New System.Drawing.Size(15, 15)
        Me.Color145.TabIndex = 199
        '
        'Color135
        '
        Me.Color135.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color135.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color135.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color135.Location = New System.Drawing.Point(200, 136)
        Me.Color135.Name = "Color135"
        Me.Color135.Size = New System.Drawing.Size(15, 15)
        Me.Color135.TabIndex = 198
        '
        'Color125
        '
        Me.Color125.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color125.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color125.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color125.Location = New System.Drawing.Point(184, 136)
        Me.Color125.Name = "Color125"
        Me.Color125.Size = New System.Drawing.Size(15, 15)
        Me.Color125.TabIndex = 197
        '
        'Color115
        '
        Me.Color115.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color115.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color115.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color115.Location = New System.Drawing.Point(168, 136)
        Me.Color115.Name = "Color115"
        Me.Color115.Size = New System.Drawing.Size(15, 15)
        Me.Color115.TabIndex = 196
        '
        'Color105
        '
        Me.Color105.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color105.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color105.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color105.Location = New System.Drawing.Point(152, 136)
        Me.Color105.Name = "Color105"
        Me.Color105.Size = New System.Drawing.Size(15, 15)
        Me.Color105.TabIndex = 195
        '
        'Color95
        '
        Me.Color95.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color95.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color95.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color95.Location = New System.Drawing.Point(136, 136)
        Me.Color95.Name = "Color95"
        Me.Color95.Size = New System.Drawing.Size(15, 15)
        Me.Color95.TabIndex = 194
        '
        'Color85
        '
        Me.Color85.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color85.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color85.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color85.Location = New System.Drawing.Point(120, 136)
        Me.Color85.Name = "Color85"
        Me.Color85.Size = New System.Drawing.Size(15, 15)
        Me.Color85.TabIndex = 193
        '
        'Color75
        '
        Me.Color75.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color75.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color75.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color75.Location = New System.Drawing.Point(104, 136)
        Me.Color75.Name = "Color75"
        Me.Color75.Size = New System.Drawing.Size(15, 15)
        Me.Color75.TabIndex = 192
        '
        'Color65
        '
        Me.Color65.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color65.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color65.Location = New System.Drawing.Point(88, 136)
        Me.Color65.Name = "Color65"
        Me.Color65.Size = New System.Drawing.Size(15, 15)
        Me.Color65.TabIndex = 191
        '
        'Color55
        '
        Me.Color55.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color55.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color55.Location = New System.Drawing.Point(72, 136)
        Me.Color55.Name = "Color55"
        Me.Color55.Size = New System.Drawing.Size(15, 15)
        Me.Color55.TabIndex = 190
        '
        'Color45
        '
        Me.Color45.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color45.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color45.Location = New System.Drawing.Point(56, 136)
        Me.Color45.Name = "Color45"
        Me.Color45.Size = New System.Drawing.Size(15, 15)
        Me.Color45.TabIndex = 189
        '
        'Color35
        '
        Me.Color35.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color35.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color35.Location = New System.Drawing.Point(40, 136)
        Me.Color35.Name = "Color35"
        Me.Color35.Size = New System.Drawing.Size(15, 15)
        Me.Color35.TabIndex = 188
        '
        'Color25
        '
        Me.Color25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color25.Location = New System.Drawing.Point(24, 136)
        Me.Color25.Name = "Color25"
        Me.Color25.Size = New System.Drawing.Size(15, 15)
        Me.Color25.TabIndex = 187
        '
        'Color15
        '
        Me.Color15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color15.Location = New System.Drawing.Point(8, 136)
        Me.Color15.Name = "Color15"
        Me.Color15.Size = New System.Drawing.Size(15, 15)
        Me.Color15.TabIndex = 186
        '
        'Color243
        '
        Me.Color243.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color243.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color243.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color243.Location = New System.Drawing.Point(376, 120)
        Me.Color243.Name = "Color243"
        Me.Color243.Size = New System.Drawing.Size(15, 15)
        Me.Color243.TabIndex = 185
        '
        'Color233
        '
        Me.Color233.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color233.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color233.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color233.Location = New System.Drawing.Point(360, 120)
        Me.Color233.Name = "Color233"
        Me.Color233.Size = New System.Drawing.Size(15, 15)
        Me.Color233.TabIndex = 184
        '
        'Color223
        '
        Me.Color223.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color223.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color223.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color223.Location = New System.Drawing.Point(344, 120)
        Me.Color223.Name = "Color223"
        Me.Color223.Size = New System.Drawing.Size(15, 15)
        Me.Color223.TabIndex = 183
        '
        'Color213
        '
        Me.Color213.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color213.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color213.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color213.Location = New System.Drawing.Point(328, 120)
        Me.Color213.Name = "Color213"
        Me.Color213.Size = New System.Drawing.Size(15, 15)
        Me.Color213.TabIndex = 182
        '
        'Color203
        '
        Me.Color203.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color203.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color203.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color203.Location = New System.Drawing.Point(312, 120)
        Me.Color203.Name = "Color203"
        Me.Color203.Size = New System.Drawing.Size(15, 15)
        Me.Color203.TabIndex = 181
        '
        'Color193
        '
        Me.Color193.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color193.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color193.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color193.Location = New System.Drawing.Point(296, 120)
        Me.Color193.Name = "Color193"
        Me.Color193.Size = New System.Drawing.Size(15, 15)
        Me.Color193.TabIndex = 180
        '
        'Color183
        '
        Me.Color183.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color183.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color183.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color183.Location = New System.Drawing.Point(280, 120)
        Me.Color183.Name = "Color183"
        Me.Color183.Size = New System.Drawing.Size(15, 15)
        Me.Color183.TabIndex = 179
        '
        'Color173
        '
        Me.Color173.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color173.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color173.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color173.Location = New System.Drawing.Point(264, 120)
        Me.Color173.Name = "Color173"
        Me.Color173.Size = New System.Drawing.Size(15, 15)
        Me.Color173.TabIndex = 178
        '
        'Color163
        '
        Me.Color163.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color163.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color163.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color163.Location = New System.Drawing.Point(248, 120)
        Me.Color163.Name = "Color163"
        Me.Color163.Size = New System.Drawing.Size(15, 15)
        Me.Color163.TabIndex = 177
        '
        'Color153
        '
        Me.Color153.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color153.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color153.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color153.Location = New System.Drawing.Point(232, 120)
        Me.Color153.Name = "Color153"
        Me.Color153.Size = New System.Drawing.Size(15, 15)
        Me.Color153.TabIndex = 176
        '
        'Color143
        '
        Me.Color143.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color143.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color143.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color143.Location = New System.Drawing.Point(216, 120)
        Me.Color143.Name = "Color143"
        Me.Color143.Size = New System.Drawing.Size(15, 15)
        Me.Color143.TabIndex = 175
        '
        'Color133
        '
        Me.Color133.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color133.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color133.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color133.Location = New System.Drawing.Point(200, 120)
        Me.Color133.Name = "Color133"
        Me.Color133.Size = New System.Drawing.Size(15, 15)
        Me.Color133.TabIndex = 174
        '
        'Color123
        '
        Me.Color123.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color123.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color123.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color123.Location = New System.Drawing.Point(184, 120)
        Me.Color123.Name = "Color123"
        Me.Color123.Size = New System.Drawing.Size(15, 15)
        Me.Color123.TabIndex = 173
        '
        'Color113
        '
        Me.Color113.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color113.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color113.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color113.Location = New System.Drawing.Point(168, 120)
        Me.Color113.Name = "Color113"
        Me.Color113.Size = New System.Drawing.Size(15, 15)
        Me.Color113.TabIndex = 172
        '
        'Color103
        '
        Me.Color103.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color103.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color103.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color103.Location = New System.Drawing.Point(152, 120)
        Me.Color103.Name = "Color103"
        Me.Color103.Size = New System.Drawing.Size(15, 15)
        Me.Color103.TabIndex = 171
        '
        'Color93
        '
        Me.Color93.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color93.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color93.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color93.Location = New System.Drawing.Point(136, 120)
        Me.Color93.Name = "Color93"
        Me.Color93.Size = New System.Drawing.Size(15, 15)
        Me.Color93.TabIndex = 170
        '
        'Color83
        '
        Me.Color83.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color83.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color83.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color83.Location = New System.Drawing.Point(120, 120)
        Me.Color83.Name = "Color83"
        Me.Color83.Size = New System.Drawing.Size(15, 15)
        Me.Color83.TabIndex = 169
        '
        'Color73
        '
        Me.Color73.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color73.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color73.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color73.Location = New System.Drawing.Point(104, 120)
        Me.Color73.Name = "Color73"
        Me.Color73.Size = New System.Drawing.Size(15, 15)
        Me.Color73.TabIndex = 168
        '
        'Color63
        '
        Me.Color63.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color63.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color63.Location = New System.Drawing.Point(88, 120)
        Me.Color63.Name = "Color63"
        Me.Color63.Size = New System.Drawing.Size(15, 15)
        Me.Color63.TabIndex = 167
        '
        'Color53
        '
        Me.Color53.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color53.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color53.Location = New System.Drawing.Point(72, 120)
        Me.Color53.Name = "Color53"
        Me.Color53.Size = New System.Drawing.Size(15, 15)
        Me.Color53.TabIndex = 166
        '
        'Color43
        '
        Me.Color43.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color43.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color43.Location = New System.Drawing.Point(56, 120)
        Me.Color43.Name = "Color43"
        Me.Color43.Size = New System.Drawing.Size(15, 15)
        Me.Color43.TabIndex = 165
        '
        'Color33
        '
        Me.Color33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color33.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color33.Location = New System.Drawing.Point(40, 120)
        Me.Color33.Name = "Color33"
        Me.Color33.Size = New System.Drawing.Size(15, 15)
        Me.Color33.TabIndex = 164
        '
        'Color23
        '
        Me.Color23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color23.Location = New System.Drawing.Point(24, 120)
        Me.Color23.Name = "Color23"
        Me.Color23.Size = New System.Drawing.Size(15, 15)
        Me.Color23.TabIndex = 163
        '
        'Color13
        '
        Me.Color13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color13.Location = New System.Drawing.Point(8, 120)
        Me.Color13.Name = "Color13"
        Me.Color13.Size = New System.Drawing.Size(15, 15)
        Me.Color13.TabIndex = 162
        '
        'Color241
        '
        Me.Color241.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color241.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color241.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color241.Location = New System.Drawing.Point(376, 104)
        Me.Color241.Name = "Color241"
        Me.Color241.Size = New System.Drawing.Size(15, 15)
        Me.Color241.TabIndex = 161
        '
        'Color231
        '
        Me.Color231.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color231.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color231.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color231.Location = New System.Drawing.Point(360, 104)
        Me.Color231.Name = "Color231"
        Me.Color231.Size = New System.Drawing.Size(15, 15)
        Me.Color231.TabIndex = 160
        '
        'Color221
        '
        Me.Color221.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color221.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color221.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color221.Location = New System.Drawing.Point(344, 104)
        Me.Color221.Name = "Color221"
        Me.Color221.Size = New System.Drawing.Size(15, 15)
        Me.Color221.TabIndex = 159
        '
        'Color211
        '
        Me.Color211.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color211.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color211.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color211.Location = New System.Drawing.Point(328, 104)
        Me.Color211.Name = "Color211"
        Me.Color211.Size = New System.Drawing.Size(15, 15)
        Me.Color211.TabIndex = 158
        '
        'Color201
        '
        Me.Color201.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color201.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color201.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color201.Location = New System.Drawing.Point(312, 104)
        Me.Color201.Name = "Color201"
        Me.Color201.Size = New System.Drawing.Size(15, 15)
        Me.Color201.TabIndex = 157
        '
        'Color191
        '
        Me.Color191.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color191.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color191.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color191.Location = New System.Drawing.Point(296, 104)
        Me.Color191.Name = "Color191"
        Me.Color191.Size = New System.Drawing.Size(15, 15)
        Me.Color191.TabIndex = 156
        '
        'Color181
        '
        Me.Color181.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color181.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color181.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color181.Location = New System.Drawing.Point(280, 104)
        Me.Color181.Name = "Color181"
        Me.Color181.Size = New System.Drawing.Size(15, 15)
        Me.Color181.TabIndex = 155
        '
        'Color171
        '
        Me.Color171.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color171.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color171.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color171.Location = New System.Drawing.Point(264, 104)
        Me.Color171.Name = "Color171"
        Me.Color171.Size = New System.Drawing.Size(15, 15)
        Me.Color171.TabIndex = 154
        '
        'Color161
        '
        Me.Color161.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color161.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color161.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color161.Location = New System.Drawing.Point(248, 104)
        Me.Color161.Name = "Color161"
        Me.Color161.Size = New System.Drawing.Size(15, 15)
        Me.Color161.TabIndex = 153
        '
        'Color151
        '
        Me.Color151.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color151.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color151.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color151.Location = New System.Drawing.Point(232, 104)
        Me.Color151.Name = "Color151"
        Me.Color151.Size = New System.Drawing.Size(15, 15)
        Me.Color151.TabIndex = 152
        '
        'Color141
        '
        Me.Color141.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color141.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color141.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color141.Location = New System.Drawing.Point(216, 104)
        Me.Color141.Name = "Color141"
        Me.Color141.Size = New System.Drawing.Size(15, 15)
        Me.Color141.TabIndex = 151
        '
        'Color131
        '
        Me.Color131.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color131.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color131.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color131.Location = New System.Drawing.Point(200, 104)
        Me.Color131.Name = "Color131"
        Me.Color131.Size = New System.Drawing.Size(15, 15)
        Me.Color131.TabIndex = 150
        '
        'Color121
        '
        Me.Color121.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color121.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color121.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color121.Location = New System.Drawing.Point(184, 104)
        Me.Color121.Name = "Color121"
        Me.Color121.Size = New System.Drawing.Size(15, 15)
        Me.Color121.TabIndex = 149
        '
        'Color111
        '
        Me.Color111.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color111.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color111.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color111.Location = New System.Drawing.Point(168, 104)
        Me.Color111.Name = "Color111"
        Me.Color111.Size = New System.Drawing.Size(15, 15)
        Me.Color111.TabIndex = 148
        '
        'Color101
        '
        Me.Color101.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color101.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color101.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color101.Location = New System.Drawing.Point(152, 104)
        Me.Color101.Name = "Color101"
        Me.Color101.Size = New System.Drawing.Size(15, 15)
        Me.Color101.TabIndex = 147
        '
        'Color91
        '
        Me.Color91.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color91.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color91.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color91.Location = New System.Drawing.Point(136, 104)
        Me.Color91.Name = "Color91"
        Me.Color91.Size = New System.Drawing.Size(15, 15)
        Me.Color91.TabIndex = 146
        '
        'Color81
        '
        Me.Color81.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color81.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color81.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color81.Location = New System.Drawing.Point(120, 104)
        Me.Color81.Name = "Color81"
        Me.Color81.Size = New System.Drawing.Size(15, 15)
        Me.Color81.TabIndex = 145
        '
        'Color71
        '
        Me.Color71.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color71.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color71.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color71.Location = New System.Drawing.Point(104, 104)
        Me.Color71.Name = "Color71"
        Me.Color71.Size = New System.Drawing.Size(15, 15)
        Me.Color71.TabIndex = 144
        '
        'Color61
        '
        Me.Color61.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color61.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color61.Location = New System.Drawing.Point(88, 104)
        Me.Color61.Name = "Color61"
        Me.Color61.Size = New System.Drawing.Size(15, 15)
        Me.Color61.TabIndex = 143
        '
        'Color51
        '
        Me.Color51.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color51.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color51.Location = New System.Drawing.Point(72, 104)
        Me.Color51.Name = "Color51"
        Me.Color51.Size = New System.Drawing.Size(15, 15)
        Me.Color51.TabIndex = 142
        '
        'Color41
        '
        Me.Color41.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color41.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color41.Location = New System.Drawing.Point(56, 104)
        Me.Color41.Name = "Color41"
        Me.Color41.Size = New System.Drawing.Size(15, 15)
        Me.Color41.TabIndex = 141
        '
        'Color31
        '
        Me.Color31.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color31.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color31.Location = New System.Drawing.Point(40, 104)
        Me.Color31.Name = "Color31"
        Me.Color31.Size = New System.Drawing.Size(15, 15)
        Me.Color31.TabIndex = 140
        '
        'Color21
        '
        Me.Color21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color21.Location = New System.Drawing.Point(24, 104)
        Me.Color21.Name = "Color21"
        Me.Color21.Size = New System.Drawing.Size(15, 15)
        Me.Color21.TabIndex = 139
        '
        'Color11
        '
        Me.Color11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color11.Location = New System.Drawing.Point(8, 104)
        Me.Color11.Name = "Color11"
        Me.Color11.Size = New System.Drawing.Size(15, 15)
        Me.Color11.TabIndex = 138
        '
        'Color240
        '
        Me.Color240.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color240.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color240.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color240.Location = New System.Drawing.Point(376, 84)
        Me.Color240.Name = "Color240"
        Me.Color240.Size = New System.Drawing.Size(15, 15)
        Me.Color240.TabIndex = 137
        '
        'Color230
        '
        Me.Color230.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color230.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color230.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color230.Location = New System.Drawing.Point(360, 84)
        Me.Color230.Name = "Color230"
        Me.Color230.Size = New System.Drawing.Size(15, 15)
        Me.Color230.TabIndex = 136
        '
        'Color220
        '
        Me.Color220.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color220.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color220.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color220.Location = New System.Drawing.Point(344, 84)
        Me.Color220.Name = "Color220"
        Me.Color220.Size = New System.Drawing.Size(15, 15)
        Me.Color220.TabIndex = 135
        '
        'Color210
        '
        Me.Color210.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color210.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color210.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color210.Location = New System.Drawing.Point(328, 84)
        Me.Color210.Name = "Color210"
        Me.Color210.Size = New System.Drawing.Size(15, 15)
        Me.Color210.TabIndex = 134
        '
        'Color200
        '
        Me.Color200.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color200.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color200.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color200.Location = New System.Drawing.Point(312, 84)
        Me.Color200.Name = "Color200"
        Me.Color200.Size = New System.Drawing.Size(15, 15)
        Me.Color200.TabIndex = 133
        '
        'Color190
        '
        Me.Color190.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color190.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color190.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color190.Location = New System.Drawing.Point(296, 84)
        Me.Color190.Name = "Color190"
        Me.Color190.Size = New System.Drawing.Size(15, 15)
        Me.Color190.TabIndex = 132
        '
        'Color180
        '
        Me.Color180.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color180.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color180.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color180.Location = New System.Drawing.Point(280, 84)
        Me.Color180.Name = "Color180"
        Me.Color180.Size = New System.Drawing.Size(15, 15)
        Me.Color180.TabIndex = 131
        '
        'Color170
        '
        Me.Color170.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color170.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color170.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color170.Location = New System.Drawing.Point(264, 84)
        Me.Color170.Name = "Color170"
        Me.Color170.Size = New System.Drawing.Size(15, 15)
        Me.Color170.TabIndex = 130
        '
        'Color160
        '
        Me.Color160.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color160.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color160.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color160.Location = New System.Drawing.Point(248, 84)
        Me.Color160.Name = "Color160"
        Me.Color160.Size = New System.Drawing.Size(15, 15)
        Me.Color160.TabIndex = 129
        '
        'Color150
        '
        Me.Color150.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color150.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color150.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color150.Location = New System.Drawing.Point(232, 84)
        Me.Color150.Name = "Color150"
        Me.Color150.Size = New System.Drawing.Size(15, 15)
        Me.Color150.TabIndex = 128
        '
        'Color140
        '
        Me.Color140.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color140.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color140.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color140.Location = New System.Drawing.Point(216, 84)
        Me.Color140.Name = "Color140"
        Me.Color140.Size = New System.Drawing.Size(15, 15)
        Me.Color140.TabIndex = 127
        '
        'Color130
        '
        Me.Color130.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color130.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color130.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color130.Location = New System.Drawing.Point(200, 84)
        Me.Color130.Name = "Color130"
        Me.Color130.Size = New System.Drawing.Size(15, 15)
        Me.Color130.TabIndex = 126
        '
        'Color120
        '
        Me.Color120.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color120.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color120.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color120.Location = New System.Drawing.Point(184, 84)
        Me.Color120.Name = "Color120"
        Me.Color120.Size = New System.Drawing.Size(15, 15)
        Me.Color120.TabIndex = 125
        '
        'Color110
        '
        Me.Color110.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color110.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color110.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color110.Location = New System.Drawing.Point(168, 84)
        Me.Color110.Name = "Color110"
        Me.Color110.Size = New System.Drawing.Size(15, 15)
        Me.Color110.TabIndex = 124
        '
        'Color100
        '
        Me.Color100.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color100.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color100.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color100.Location = New System.Drawing.Point(152, 84)
        Me.Color100.Name = "Color100"
        Me.Color100.Size = New System.Drawing.Size(15, 15)
        Me.Color100.TabIndex = 123
        '
        'Color90
        '
        Me.Color90.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color90.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color90.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color90.Location = New System.Drawing.Point(136, 84)
        Me.Color90.Name = "Color90"
        Me.Color90.Size = New System.Drawing.Size(15, 15)
        Me.Color90.TabIndex = 122
        '
        'Color80
        '
        Me.Color80.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color80.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color80.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color80.Location = New System.Drawing.Point(120, 84)
        Me.Color80.Name = "Color80"
        Me.Color80.Size = New System.Drawing.Size(15, 15)
        Me.Color80.TabIndex = 121
        '
        'Color70
        '
        Me.Color70.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color70.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color70.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color70.Location = New System.Drawing.Point(104, 84)
        Me.Color70.Name = "Color70"
        Me.Color70.Size = New System.Drawing.Size(15, 15)
        Me.Color70.TabIndex = 120
        '
        'Color60
        '
        Me.Color60.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color60.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color60.Location = New System.Drawing.Point(88, 84)
        Me.Color60.Name = "Color60"
        Me.Color60.Size = New System.Drawing.Size(15, 15)
        Me.Color60.TabIndex = 119
        '
        'Color50
        '
        Me.Color50.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color50.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color50.Location = New System.Drawing.Point(72, 84)
        Me.Color50.Name = "Color50"
        Me.Color50.Size = New System.Drawing.Size(15, 15)
        Me.Color50.TabIndex = 118
        '
        'Color40
        '
        Me.Color40.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color40.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color40.Location = New System.Drawing.Point(56, 84)
        Me.Color40.Name = "Color40"
        Me.Color40.Size = New System.Drawing.Size(15, 15)
        Me.Color40.TabIndex = 117
        '
        'Color30
        '
        Me.Color30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color30.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color30.Location = New System.Drawing.Point(40, 84)
        Me.Color30.Name = "Color30"
        Me.Color30.Size = New System.Drawing.Size(15, 15)
        Me.Color30.TabIndex = 116
        '
        'Color20
        '
        Me.Color20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color20.Location = New System.Drawing.Point(24, 84)
        Me.Color20.Name = "Color20"
        Me.Color20.Size = New System.Drawing.Size(15, 15)
        Me.Color20.TabIndex = 115
        '
        'Color10
        '
        Me.Color10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color10.Location = New System.Drawing.Point(8, 84)
        Me.Color10.Name = "Color10"
        Me.Color10.Size = New System.Drawing.Size(15, 15)
        Me.Color10.TabIndex = 114
        '
        'Color242
        '
        Me.Color242.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color242.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color242.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color242.Location = New System.Drawing.Point(376, 68)
        Me.Color242.Name = "Color242"
        Me.Color242.Size = New System.Drawing.Size(15, 15)
        Me.Color242.TabIndex = 113
        '
        'Color232
        '
        Me.Color232.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color232.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color232.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color232.Location = New System.Drawing.Point(360, 68)
        Me.Color232.Name = "Color232"
        Me.Color232.Size = New System.Drawing.Size(15, 15)
        Me.Color232.TabIndex = 112
        '
        'Color222
        '
        Me.Color222.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color222.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color222.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color222.Location = New System.Drawing.Point(344, 68)
        Me.Color222.Name = "Color222"
        Me.Color222.Size = New System.Drawing.Size(15, 15)
        Me.Color222.TabIndex = 111
        '
        'Color212
        '
        Me.Color212.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color212.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color212.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color212.Location = New System.Drawing.Point(328, 68)
        Me.Color212.Name = "Color212"
        Me.Color212.Size = New System.Drawing.Size(15, 15)
        Me.Color212.TabIndex = 110
        '
        'Color202
        '
        Me.Color202.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color202.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color202.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color202.Location = New System.Drawing.Point(312, 68)
        Me.Color202.Name = "Color202"
        Me.Color202.Size = New System.Drawing.Size(15, 15)
        Me.Color202.TabIndex = 109
        '
        'Color192
        '
        Me.Color192.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color192.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color192.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color192.Location = New System.Drawing.Point(296, 68)
        Me.Color192.Name = "Color192"
        Me.Color192.Size = New System.Drawing.Size(15, 15)
        Me.Color192.TabIndex = 108
        '
        'Color182
        '
        Me.Color182.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color182.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color182.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color182.Location = New System.Drawing.Point(280, 68)
        Me.Color182.Name = "Color182"
        Me.Color182.Size = New System.Drawing.Size(15, 15)
        Me.Color182.TabIndex = 107
        '
        'Color172
        '
        Me.Color172.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color172.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color172.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color172.Location = New System.Drawing.Point(264, 68)
        Me.Color172.Name = "Color172"
        Me.Color172.Size = New System.Drawing.Size(15, 15)
        Me.Color172.TabIndex = 106
        '
        'Color162
        '
        Me.Color162.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color162.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color162.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color162.Location = New System.Drawing.Point(248, 68)
        Me.Color162.Name = "Color162"
        Me.Color162.Size = New System.Drawing.Size(15, 15)
        Me.Color162.TabIndex = 105
        '
        'Color152
        '
        Me.Color152.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color152.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color152.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color152.Location = New System.Drawing.Point(232, 68)
        Me.Color152.Name = "Color152"
        Me.Color152.Size = New System.Drawing.Size(15, 15)
        Me.Color152.TabIndex = 104
        '
        'Color142
        '
        Me.Color142.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color142.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color142.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color142.Location = New System.Drawing.Point(216, 68)
        Me.Color142.Name = "Color142"
        Me.Color142.Size = New System.Drawing.Size(15, 15)
        Me.Color142.TabIndex = 103
        '
        'Color132
        '
        Me.Color132.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color132.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color132.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color132.Location = New System.Drawing.Point(200, 68)
        Me.Color132.Name = "Color132"
        Me.Color132.Size = New System.Drawing.Size(15, 15)
        Me.Color132.TabIndex = 102
        '
        'Color122
        '
        Me.Color122.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color122.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color122.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color122.Location = New System.Drawing.Point(184, 68)
        Me.Color122.Name = "Color122"
        Me.Color122.Size = New System.Drawing.Size(15, 15)
        Me.Color122.TabIndex = 101
        '
        'Color112
        '
        Me.Color112.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color112.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color112.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color112.Location = New System.Drawing.Point(168, 68)
        Me.Color112.Name = "Color112"
        Me.Color112.Size = New System.Drawing.Size(15, 15)
        Me.Color112.TabIndex = 100
        '
        'Color102
        '
        Me.Color102.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color102.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color102.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color102.Location = New System.Drawing.Point(152, 68)
        Me.Color102.Name = "Color102"
        Me.Color102.Size = New System.Drawing.Size(15, 15)
        Me.Color102.TabIndex = 99
        '
        'Color92
        '
        Me.Color92.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color92.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color92.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color92.Location = New System.Drawing.Point(136, 68)
        Me.Color92.Name = "Color92"
        Me.Color92.Size = New System.Drawing.Size(15, 15)
        Me.Color92.TabIndex = 98
        '
        'Color82
        '
        Me.Color82.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color82.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color82.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color82.Location = New System.Drawing.Point(120, 68)
        Me.Color82.Name = "Color82"
        Me.Color82.Size = New System.Drawing.Size(15, 15)
        Me.Color82.TabIndex = 97
        '
        'Color72
        '
        Me.Color72.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color72.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color72.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color72.Location = New System.Drawing.Point(104, 68)
        Me.Color72.Name = "Color72"
        Me.Color72.Size = New System.Drawing.Size(15, 15)
        Me.Color72.TabIndex = 96
        '
        'Color62
        '
        Me.Color62.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color62.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color62.Location = New System.Drawing.Point(88, 68)
        Me.Color62.Name = "Color62"
        Me.Color62.Size = New System.Drawing.Size(15, 15)
        Me.Color62.TabIndex = 95
        '
        'Color52
        '
        Me.Color52.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color52.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color52.Location = New System.Drawing.Point(72, 68)
        Me.Color52.Name = "Color52"
        Me.Color52.Size = New System.Drawing.Size(15, 15)
        Me.Color52.TabIndex = 94
        '
        'Color42
        '
        Me.Color42.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color42.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color42.Location = New System.Drawing.Point(56, 68)
        Me.Color42.Name = "Color42"
        Me.Color42.Size = New System.Drawing.Size(15, 15)
        Me.Color42.TabIndex = 93
        '
        'Color32
        '
        Me.Color32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color32.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color32.Location = New System.Drawing.Point(40, 68)
        Me.Color32.Name = "Color32"
        Me.Color32.Size = New System.Drawing.Size(15, 15)
        Me.Color32.TabIndex = 92
        '
        'Color22
        '
        Me.Color22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color22.Location = New System.Drawing.Point(24, 68)
        Me.Color22.Name = "Color22"
        Me.Color22.Size = New System.Drawing.Size(15, 15)
        Me.Color22.TabIndex = 91
        '
        'Color12
        '
        Me.Color12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color12.Location = New System.Drawing.Point(8, 68)
        Me.Color12.Name = "Color12"
        Me.Color12.Size = New System.Drawing.Size(15, 15)
        Me.Color12.TabIndex = 90
        '
        'Color244
        '
        Me.Color244.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color244.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color244.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color244.Location = New System.Drawing.Point(376, 52)
        Me.Color244.Name = "Color244"
        Me.Color244.Size = New System.Drawing.Size(15, 15)
        Me.Color244.TabIndex = 89
        '
        'Color234
        '
        Me.Color234.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color234.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color234.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color234.Location = New System.Drawing.Point(360, 52)
        Me.Color234.Name = "Color234"
        Me.Color234.Size = New System.Drawing.Size(15, 15)
        Me.Color234.TabIndex = 88
        '
        'Color224
        '
        Me.Color224.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color224.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color224.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color224.Location = New System.Drawing.Point(344, 52)
        Me.Color224.Name = "Color224"
        Me.Color224.Size = New System.Drawing.Size(15, 15)
        Me.Color224.TabIndex = 87
        '
        'Color214
        '
        Me.Color214.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color214.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color214.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color214.Location = New System.Drawing.Point(328, 52)
        Me.Color214.Name = "Color214"
        Me.Color214.Size = New System.Drawing.Size(15, 15)
        Me.Color214.TabIndex = 86
        '
        'Color204
        '
        Me.Color204.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color204.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color204.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color204.Location = New System.Drawing.Point(312, 52)
        Me.Color204.Name = "Color204"
        Me.Color204.Size = New System.Drawing.Size(15, 15)
        Me.Color204.TabIndex = 85
        '
        'Color194
        '
        Me.Color194.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color194.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color194.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color194.Location = New System.Drawing.Point(296, 52)
        Me.Color194.Name = "Color194"
        Me.Color194.Size = New System.Drawing.Size(15, 15)
        Me.Color194.TabIndex = 84
        '
        'Color184
        '
        Me.Color184.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color184.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color184.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color184.Location = New System.Drawing.Point(280, 52)
        Me.Color184.Name = "Color184"
        Me.Color184.Size = New System.Drawing.Size(15, 15)
        Me.Color184.TabIndex = 83
        '
        'Color174
        '
        Me.Color174.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color174.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color174.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color174.Location = New System.Drawing.Point(264, 52)
        Me.Color174.Name = "Color174"
        Me.Color174.Size = New System.Drawing.Size(15, 15)
        Me.Color174.TabIndex = 82
        '
        'Color164
        '
        Me.Color164.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color164.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color164.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color164.Location = New System.Drawing.Point(248, 52)
        Me.Color164.Name = "Color164"
        Me.Color164.Size = New System.Drawing.Size(15, 15)
        Me.Color164.TabIndex = 81
        '
        'Color154
        '
        Me.Color154.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color154.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color154.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color154.Location = New System.Drawing.Point(232, 52)
        Me.Color154.Name = "Color154"
        Me.Color154.Size = New System.Drawing.Size(15, 15)
        Me.Color154.TabIndex = 80
        '
        'Color144
        '
        Me.Color144.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color144.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color144.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color144.Location = New System.Drawing.Point(216, 52)
        Me.Color144.Name = "Color144"
        Me.Color144.Size = New System.Drawing.Size(15, 15)
        Me.Color144.TabIndex = 79
        '
        'Color134
        '
        Me.Color134.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color134.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color134.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color134.Location = New System.Drawing.Point(200, 52)
        Me.Color134.Name = "Color134"
        Me.Color134.Size = New System.Drawing.Size(15, 15)
        Me.Color134.TabIndex = 78
        '
        'Color124
        '
        Me.Color124.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color124.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color124.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color124.Location = New System.Drawing.Point(184, 52)
        Me.Color124.Name = "Color124"
        Me.Color124.Size = New System.Drawing.Size(15, 15)
        Me.Color124.TabIndex = 77
        '
        'Color114
        '
        Me.Color114.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color114.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color114.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color114.Location = New System.Drawing.Point(168, 52)
        Me.Color114.Name = "Color114"
        Me.Color114.Size = New System.Drawing.Size(15, 15)
        Me.Color114.TabIndex = 76
        '
        'Color104
        '
        Me.Color104.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color104.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color104.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color104.Location = New System.Drawing.Point(152, 52)
        Me.Color104.Name = "Color104"
        Me.Color104.Size = New System.Drawing.Size(15, 15)
        Me.Color104.TabIndex = 75
        '
        'Color94
        '
        Me.Color94.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color94.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color94.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color94.Location = New System.Drawing.Point(136, 52)
        Me.Color94.Name = "Color94"
        Me.Color94.Size = New System.Drawing.Size(15, 15)
        Me.Color94.TabIndex = 74
        '
        'Color84
        '
        Me.Color84.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color84.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color84.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color84.Location = New System.Drawing.Point(120, 52)
        Me.Color84.Name = "Color84"
        Me.Color84.Size = New System.Drawing.Size(15, 15)
        Me.Color84.TabIndex = 73
        '
        'Color74
        '
        Me.Color74.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color74.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color74.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color74.Location = New System.Drawing.Point(104, 52)
        Me.Color74.Name = "Color74"
        Me.Color74.Size = New System.Drawing.Size(15, 15)
        Me.Color74.TabIndex = 72
        '
        'Color64
        '
        Me.Color64.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color64.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color64.Location = New System.Drawing.Point(88, 52)
        Me.Color64.Name = "Color64"
        Me.Color64.Size = New System.Drawing.Size(15, 15)
        Me.Color64.TabIndex = 71
        '
        'Color54
        '
        Me.Color54.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color54.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color54.Location = New System.Drawing.Point(72, 52)
        Me.Color54.Name = "Color54"
        Me.Color54.Size = New System.Drawing.Size(15, 15)
        Me.Color54.TabIndex = 70
        '
        'Color44
        '
        Me.Color44.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color44.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color44.Location = New System.Drawing.Point(56, 52)
        Me.Color44.Name = "Color44"
        Me.Color44.Size = New System.Drawing.Size(15, 15)
        Me.Color44.TabIndex = 69
        '
        'Color34
        '
        Me.Color34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color34.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color34.Location = New System.Drawing.Point(40, 52)
        Me.Color34.Name = "Color34"
        Me.Color34.Size = New System.Drawing.Size(15, 15)
        Me.Color34.TabIndex = 68
        '
        'Color24
        '
        Me.Color24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color24.Location = New System.Drawing.Point(24, 52)
        Me.Color24.Name = "Color24"
        Me.Color24.Size = New System.Drawing.Size(15, 15)
        Me.Color24.TabIndex = 67
        '
        'Color14
        '
        Me.Color14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color14.Location = New System.Drawing.Point(8, 52)
        Me.Color14.Name = "Color14"
        Me.Color14.Size = New System.Drawing.Size(15, 15)
        Me.Color14.TabIndex = 66
        '
        'Color246
        '
        Me.Color246.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color246.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color246.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color246.Location = New System.Drawing.Point(376, 36)
        Me.Color246.Name = "Color246"
        Me.Color246.Size = New System.Drawing.Size(15, 15)
        Me.Color246.TabIndex = 65
        '
        'Color236
        '
        Me.Color236.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color236.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color236.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color236.Location = New System.Drawing.Point(360, 36)
        Me.Color236.Name = "Color236"
        Me.Color236.Size = New System.Drawing.Size(15, 15)
        Me.Color236.TabIndex = 64
        '
        'Color226
        '
        Me.Color226.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color226.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color226.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color226.Location = New System.Drawing.Point(344, 36)
        Me.Color226.Name = "Color226"
        Me.Color226.Size = New System.Drawing.Size(15, 15)
        Me.Color226.TabIndex = 63
        '
        'Color216
        '
        Me.Color216.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color216.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color216.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color216.Location = New System.Drawing.Point(328, 36)
        Me.Color216.Name = "Color216"
        Me.Color216.Size = New System.Drawing.Size(15, 15)
        Me.Color216.TabIndex = 62
        '
        'Color206
        '
        Me.Color206.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color206.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color206.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color206.Location = New System.Drawing.Point(312, 36)
        Me.Color206.Name = "Color206"
        Me.Color206.Size = New System.Drawing.Size(15, 15)
        Me.Color206.TabIndex = 61
        '
        'Color196
        '
        Me.Color196.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color196.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color196.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color196.Location = New System.Drawing.Point(296, 36)
        Me.Color196.Name = "Color196"
        Me.Color196.Size = New System.Drawing.Size(15, 15)
        Me.Color196.TabIndex = 60
        '
        'Color186
        '
        Me.Color186.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color186.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color186.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color186.Location = New System.Drawing.Point(280, 36)
        Me.Color186.Name = "Color186"
        Me.Color186.Size = New System.Drawing.Size(15, 15)
        Me.Color186.TabIndex = 59
        '
        'Color176
        '
        Me.Color176.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color176.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color176.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color176.Location = New System.Drawing.Point(264, 36)
        Me.Color176.Name = "Color176"
        Me.Color176.Size = New System.Drawing.Size(15, 15)
        Me.Color176.TabIndex = 58
        '
        'Color166
        '
        Me.Color166.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color166.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color166.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color166.Location = New System.Drawing.Point(248, 36)
        Me.Color166.Name = "Color166"
        Me.Color166.Size = New System.Drawing.Size(15, 15)
        Me.Color166.TabIndex = 57
        '
        'Color156
        '
        Me.Color156.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color156.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color156.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color156.Location = New System.Drawing.Point(232, 36)
        Me.Color156.Name = "Color156"
        Me.Color156.Size = New System.Drawing.Size(15, 15)
        Me.Color156.TabIndex = 56
        '
        'Color146
        '
        Me.Color146.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color146.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color146.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color146.Location = New System.Drawing.Point(216, 36)
        Me.Color146.Name = "Color146"
        Me.Color146.Size = New System.Drawing.Size(15, 15)
        Me.Color146.TabIndex = 55
        '
        'Color136
        '
        Me.Color136.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color136.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color136.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color136.Location = New System.Drawing.Point(200, 36)
        Me.Color136.Name = "Color136"
        Me.Color136.Size = New System.Drawing.Size(15, 15)
        Me.Color136.TabIndex = 54
        '
        'Color126
        '
        Me.Color126.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color126.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color126.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color126.Location = New System.Drawing.Point(184, 36)
        Me.Color126.Name = "Color126"
        Me.Color126.Size = New System.Drawing.Size(15, 15)
        Me.Color126.TabIndex = 53
        '
        'Color116
        '
        Me.Color116.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color116.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color116.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color116.Location = New System.Drawing.Point(168, 36)
        Me.Color116.Name = "Color116"
        Me.Color116.Size = New System.Drawing.Size(15, 15)
        Me.Color116.TabIndex = 52
        '
        'Color106
        '
        Me.Color106.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color106.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color106.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color106.Location = New System.Drawing.Point(152, 36)
        Me.Color106.Name = "Color106"
        Me.Color106.Size = New System.Drawing.Size(15, 15)
        Me.Color106.TabIndex = 51
        '
        'Color96
        '
        Me.Color96.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color96.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color96.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color96.Location = New System.Drawing.Point(136, 36)
        Me.Color96.Name = "Color96"
        Me.Color96.Size = New System.Drawing.Size(15, 15)
        Me.Color96.TabIndex = 50
        '
        'Color86
        '
        Me.Color86.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color86.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color86.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color86.Location = New System.Drawing.Point(120, 36)
        Me.Color86.Name = "Color86"
        Me.Color86.Size = New System.Drawing.Size(15, 15)
        Me.Color86.TabIndex = 49
        '
        'Color76
        '
        Me.Color76.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color76.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color76.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color76.Location = New System.Drawing.Point(104, 36)
        Me.Color76.Name = "Color76"
        Me.Color76.Size = New System.Drawing.Size(15, 15)
        Me.Color76.TabIndex = 48
        '
        'Color66
        '
        Me.Color66.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color66.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color66.Location = New System.Drawing.Point(88, 36)
        Me.Color66.Name = "Color66"
        Me.Color66.Size = New System.Drawing.Size(15, 15)
        Me.Color66.TabIndex = 47
        '
        'Color56
        '
        Me.Color56.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color56.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color56.Location = New System.Drawing.Point(72, 36)
        Me.Color56.Name = "Color56"
        Me.Color56.Size = New System.Drawing.Size(15, 15)
        Me.Color56.TabIndex = 46
        '
        'Color46
        '
        Me.Color46.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color46.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color46.Location = New System.Drawing.Point(56, 36)
        Me.Color46.Name = "Color46"
        Me.Color46.Size = New System.Drawing.Size(15, 15)
        Me.Color46.TabIndex = 45
        '
        'Color36
        '
        Me.Color36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color36.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color36.Location = New System.Drawing.Point(40, 36)
        Me.Color36.Name = "Color36"
        Me.Color36.Size = New System.Drawing.Size(15, 15)
        Me.Color36.TabIndex = 44
        '
        'Color26
        '
        Me.Color26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color26.Location = New System.Drawing.Point(24, 36)
        Me.Color26.Name = "Color26"
        Me.Color26.Size = New System.Drawing.Size(15, 15)
        Me.Color26.TabIndex = 43
        '
        'Color16
        '
        Me.Color16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color16.Location = New System.Drawing.Point(8, 36)
        Me.Color16.Name = "Color16"
        Me.Color16.Size = New System.Drawing.Size(15, 15)
        Me.Color16.TabIndex = 42
        '
        'Color248
        '
        Me.Color248.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color248.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color248.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color248.Location = New System.Drawing.Point(376, 20)
        Me.Color248.Name = "Color248"
        Me.Color248.Size = New System.Drawing.Size(15, 15)
        Me.Color248.TabIndex = 41
        '
        'Color238
        '
        Me.Color238.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color238.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color238.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color238.Location = New System.Drawing.Point(360, 20)
        Me.Color238.Name = "Color238"
        Me.Color238.Size = New System.Drawing.Size(15, 15)
        Me.Color238.TabIndex = 40
        '
        'Color228
        '
        Me.Color228.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color228.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color228.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color228.Location = New System.Drawing.Point(344, 20)
        Me.Color228.Name = "Color228"
        Me.Color228.Size = New System.Drawing.Size(15, 15)
        Me.Color228.TabIndex = 39
        '
        'Color218
        '
        Me.Color218.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color218.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color218.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color218.Location = New System.Drawing.Point(328, 20)
        Me.Color218.Name = "Color218"
        Me.Color218.Size = New System.Drawing.Size(15, 15)
        Me.Color218.TabIndex = 38
        '
        'Color208
        '
        Me.Color208.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color208.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color208.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color208.Location = New System.Drawing.Point(312, 20)
        Me.Color208.Name = "Color208"
        Me.Color208.Size = New System.Drawing.Size(15, 15)
        Me.Color208.TabIndex = 37
        '
        'Color198
        '
        Me.Color198.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color198.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color198.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color198.Location = New System.Drawing.Point(296, 20)
        Me.Color198.Name = "Color198"
        Me.Color198.Size = New System.Drawing.Size(15, 15)
        Me.Color198.TabIndex = 36
        '
        'Color188
        '
        Me.Color188.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color188.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color188.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color188.Location = New System.Drawing.Point(280, 20)
        Me.Color188.Name = "Color188"
        Me.Color188.Size = New System.Drawing.Size(15, 15)
        Me.Color188.TabIndex = 35
        '
        'Color178
        '
        Me.Color178.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color178.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color178.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color178.Location = New System.Drawing.Point(264, 20)
        Me.Color178.Name = "Color178"
        Me.Color178.Size = New System.Drawing.Size(15, 15)
        Me.Color178.TabIndex = 34
        '
        'Color168
        '
        Me.Color168.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color168.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color168.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color168.Location = New System.Drawing.Point(248, 20)
        Me.Color168.Name = "Color168"
        Me.Color168.Size = New System.Drawing.Size(15, 15)
        Me.Color168.TabIndex = 33
        '
        'Color158
        '
        Me.Color158.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color158.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color158.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color158.Location = New System.Drawing.Point(232, 20)
        Me.Color158.Name = "Color158"
        Me.Color158.Size = New System.Drawing.Size(15, 15)
        Me.Color158.TabIndex = 32
        '
        'Color148
        '
        Me.Color148.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color148.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color148.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color148.Location = New System.Drawing.Point(216, 20)
        Me.Color148.Name = "Color148"
        Me.Color148.Size = New System.Drawing.Size(15, 15)
        Me.Color148.TabIndex = 31
        '
        'Color138
        '
        Me.Color138.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color138.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color138.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color138.Location = New System.Drawing.Point(200, 20)
        Me.Color138.Name = "Color138"
        Me.Color138.Size = New System.Drawing.Size(15, 15)
        Me.Color138.TabIndex = 30
        '
        'Color128
        '
        Me.Color128.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color128.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color128.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color128.Location = New System.Drawing.Point(184, 20)
        Me.Color128.Name = "Color128"
        Me.Color128.Size = New System.Drawing.Size(15, 15)
        Me.Color128.TabIndex = 29
        '
        'Color118
        '
        Me.Color118.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color118.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color118.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color118.Location = New System.Drawing.Point(168, 20)
        Me.Color118.Name = "Color118"
        Me.Color118.Size = New System.Drawing.Size(15, 15)
        Me.Color118.TabIndex = 28
        '
        'Color108
        '
        Me.Color108.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color108.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color108.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color108.Location = New System.Drawing.Point(152, 20)
        Me.Color108.Name = "Color108"
        Me.Color108.Size = New System.Drawing.Size(15, 15)
        Me.Color108.TabIndex = 27
        '
        'Color98
        '
        Me.Color98.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color98.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color98.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color98.Location = New System.Drawing.Point(136, 20)
        Me.Color98.Name = "Color98"
        Me.Color98.Size = New System.Drawing.Size(15, 15)
        Me.Color98.TabIndex = 26
        '
        'Color88
        '
        Me.Color88.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color88.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color88.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color88.Location = New System.Drawing.Point(120, 20)
        Me.Color88.Name = "Color88"
        Me.Color88.Size = New System.Drawing.Size(15, 15)
        Me.Color88.TabIndex = 25
        '
        'Color78
        '
        Me.Color78.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color78.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color78.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color78.Location = New System.Drawing.Point(104, 20)
        Me.Color78.Name = "Color78"
        Me.Color78.Size = New System.Drawing.Size(15, 15)
        Me.Color78.TabIndex = 24
        '
        'Color68
        '
        Me.Color68.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color68.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color68.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color68.Location = New System.Drawing.Point(88, 20)
        Me.Color68.Name = "Color68"
        Me.Color68.Size = New System.Drawing.Size(15, 15)
        Me.Color68.TabIndex = 23
        '
        'Color58
        '
        Me.Color58.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color58.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color58.Location = New System.Drawing.Point(72, 20)
        Me.Color58.Name = "Color58"
        Me.Color58.Size = New System.Drawing.Size(15, 15)
        Me.Color58.TabIndex = 22
        '
        'Color48
        '
        Me.Color48.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color48.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color48.Location = New System.Drawing.Point(56, 20)
        Me.Color48.Name = "Color48"
        Me.Color48.Size = New System.Drawing.Size(15, 15)
        Me.Color48.TabIndex = 21
        '
        'Color38
        '
        Me.Color38.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color38.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color38.Location = New System.Drawing.Point(40, 20)
        Me.Color38.Name = "Color38"
        Me.Color38.Size = New System.Drawing.Size(15, 15)
        Me.Color38.TabIndex = 20
        '
        'Color28
        '
        Me.Color28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color28.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color28.Location = New System.Drawing.Point(24, 20)
        Me.Color28.Name = "Color28"
        Me.Color28.Size = New System.Drawing.Size(15, 15)
        Me.Color28.TabIndex = 19
        '
        'Color18
        '
        Me.Color18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color18.Location = New System.Drawing.Point(8, 20)
        Me.Color18.Name = "Color18"
        Me.Color18.Size = New System.Drawing.Size(15, 15)
        Me.Color18.TabIndex = 18
        '
        'GrpColorGris
        '
        Me.GrpColorGris.Controls.Add(Me.Color255)
        Me.GrpColorGris.Controls.Add(Me.Color254)
        Me.GrpColorGris.Controls.Add(Me.Color253)
        Me.GrpColorGris.Controls.Add(Me.Color252)
        Me.GrpColorGris.Controls.Add(Me.Color251)
        Me.GrpColorGris.Controls.Add(Me.Color250)
        Me.GrpColorGris.Location = New System.Drawing.Point(248, 5)
        Me.GrpColorGris.Name = "GrpColorGris"
        Me.GrpColorGris.Size = New System.Drawing.Size(156, 48)
        Me.GrpColorGris.TabIndex = 7
        Me.GrpColorGris.TabStop = False
        Me.GrpColorGris.Text = "Nuances de Gris"
        '
        'Color255
        '
        Me.Color255.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color255.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color255.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color255.Location = New System.Drawing.Point(128, 20)
        Me.Color255.Name = "Color255"
        Me.Color255.Size = New System.Drawing.Size(20, 20)
        Me.Color255.TabIndex = 5
        '
        'Color254
        '
        Me.Color254.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color254.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color254.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color254.Location = New System.Drawing.Point(104, 20)
        Me.Color254.Name = "Color254"
        Me.Color254.Size = New System.Drawing.Size(20, 20)
        Me.Color254.TabIndex = 4
        '
        'Color253
        '
        Me.Color253.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color253.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color253.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color253.Location = New System.Drawing.Point(80, 20)
        Me.Color253.Name = "Color253"
        Me.Color253.Size = New System.Drawing.Size(20, 20)
        Me.Color253.TabIndex = 3
        '
        'Color252
        '
        Me.Color252.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color252.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color252.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color252.Location = New System.Drawing.Point(56, 20)
        Me.Color252.Name = "Color252"
        Me.Color252.Size = New System.Drawing.Size(20, 20)
        Me.Color252.TabIndex = 2
        '
        'Color251
        '
        Me.Color251.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color251.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color251.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color251.Location = New System.Drawing.Point(32, 20)
        Me.Color251.Name = "Color251"
        Me.Color251.Size = New System.Drawing.Size(20, 20)
        Me.Color251.TabIndex = 1
        '
        'Color250
        '
        Me.Color250.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color250.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Color250.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Color250.Location = New System.Drawing.Point(8, 20)
        Me.Color250.Name = "Color250"
        Me.Color250.Size = New System.Drawing.Size(20, 20)
        Me.Color250.TabIndex = 0
        '
        'CFAciColor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(409, 337)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GrpColorStd)
        Me.Controls.Add(Me.GrpColorACI)
        Me.Controls.Add(Me.GrpColorGris)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFAciColor"
        Me.Text = " Sélectionnez une couleur ACI"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrpColorStd.ResumeLayout(False)
        Me.GrpColorACI.ResumeLayout(False)
        Me.GrpColorGris.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
