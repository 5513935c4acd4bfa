Option Compare Text

Imports System.ComponentModel
Imports System.ComponentModel.DesignerSerializationVisibility

Partial Public Class CFAciColor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The table must be filled before any lookup, so SetACIColor runs first. Each child of the
    ''' three groups is then painted from its own name. A child whose name does not reduce to an
    ''' integer throws in CInt, and the empty Catch skips it.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetACIColor()
        Dim I As Integer
        Dim R, G, B As Integer

        For I = 0 To Me.GrpColorACI.Controls.Count - 1
            Try
                ' Replace removes every "Color" in the name, so "Color12" gives 12.
                IndexColor = CInt(Me.GrpColorACI.Controls.Item(I).Name.Replace("Color", ""))

                GetACIColor(IndexColor, R, G, B)
                Me.GrpColorACI.Controls.Item(I).BackColor = System.Drawing.Color.FromArgb(R, G, B)
            Catch ex As Exception
            End Try
        Next
        ' This is the same painting pass as above, for the standard-colors group.
        For I = 0 To Me.GrpColorStd.Controls.Count - 1
            Try
                IndexColor = CInt(Me.GrpColorStd.Controls.Item(I).Name.Replace("Color", ""))

                GetACIColor(IndexColor, R, G, B)
                Me.GrpColorStd.Controls.Item(I).BackColor = System.Drawing.Color.FromArgb(R, G, B)
            Catch ex As Exception
            End Try
        Next
        ' This is the same painting pass as above, for the grey group.
        For I = 0 To Me.GrpColorGris.Controls.Count - 1
            Try
                IndexColor = CInt(Me.GrpColorGris.Controls.Item(I).Name.Replace("Color", ""))

                GetACIColor(IndexColor, R, G, B)
                Me.GrpColorGris.Controls.Item(I).BackColor = System.Drawing.Color.FromArgb(R, G, B)
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' DoEvents lets pending paint messages run once the form is on screen.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Splits the table entry on commas into three channels. Example: index 11 holds "255,127,127",
    ''' giving R=255, G=127, B=127. The index must be within 0..255, and the entry must have three
    ''' numeric parts, or this throws.
    ''' </summary>
    Private Sub GetACIColor(ByVal IntColorIndex As Integer, ByRef R As Integer, ByRef G As Integer, ByRef B As Integer)
        Dim sep As Char = ","
        Dim TabRgB() As String = Me.ArrayColor(IntColorIndex).Split(sep)
        R = Convert.ToInt16(TabRgB(0))
        G = Convert.ToInt16(TabRgB(1))
        B = Convert.ToInt16(TabRgB(2))
    End Sub

    ''' <summary>
    ''' Hidden keeps the designer from writing this value into the generated form code.
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(Hidden)> _
    Public Property ACIColor() As Integer
        Get
            ACIColor = m_ACIColor
        End Get
        Set(ByVal Value As Integer)
            ' Accepts -2..255. Here -1 and -2 are the by-layer and by-block codes that
            ' ControlColor produces. Any other value, including 256, is stored as 0.
            If Value >= -2 And Value <= 255 Then
                m_ACIColor = Value
            Else
                m_ACIColor = 0
            End If
        End Set
    End Property

    <DesignerSerializationVisibilityAttribute(Hidden)> _
    Public Property BtnDuCalqueEnabled() As Boolean
        Get
            BtnDuCalqueEnabled = m_BtnDuCalqueEnabled
        End Get
        Set(ByVal Value As Boolean)
            m_BtnDuCalqueEnabled = Value
        End Set
    End Property

    <DesignerSerializationVisibilityAttribute(Hidden)> _
    Public Property BtnDuBlocEnabled() As Boolean
        Get
            BtnDuBlocEnabled = m_BtnDuBlocEnabled
        End Get
        Set(ByVal Value As Boolean)
            m_BtnDuBlocEnabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Fills all 256 entries. Indexes 0 to 9 are the basic colors and 250 to 255 are a grey ramp.
    ''' Each block of ten from 10 to 249 is one hue. Even offsets hold the hue at a main level of
    ''' 255, 204, 152, 127 and then 76. Each odd offset repeats the entry before it with the empty
    ''' channels raised to half the main level.
    ''' </summary>
    Private Sub SetACIColor()
        ArrayColor(0) = "0,0,0"
        ArrayColor(1) = "255,0,0"
        ArrayColor(2) = "255,255,0"
        ArrayColor(3) = "0,255,0"
        ArrayColor(4) = "0,255,255"
        ArrayColor(5) = "0,0,255"
        ArrayColor(6) = "255,0,255"
        ArrayColor(7) = "255,255,255"
        ArrayColor(8) = "128,128,128"
        ArrayColor(9) = "192,192,192"

        ' Worked example: 12 is "204,0,0" and 13 is "204,102,102", because 102 is half of 204. In
        ' mixed hues the partial channel also moves halfway up: 20 is "255,63,0" and 21 is
        ' "255,159,127".
        ArrayColor(10) = "255,0,0"     'Rouge
        ArrayColor(11) = "255,127,127" 'Rouge très clair
        ArrayColor(12) = "204,0,0"     'Rouge foncé
        ArrayColor(13) = "204,102,102" 'Rouge clair
        ArrayColor(14) = "152,0,0"     'Rouge moyen
        ArrayColor(15) = "152,76,76"   'Rouge clair moyen
        ArrayColor(16) = "127,0,0"     'Rouge moyen foncé
        ArrayColor(17) = "127,63,63"   'Rouge très clair moyen foncé
        ArrayColor(18) = "76,0,0"      'Rouge foncé
        ArrayColor(19) = "76,38,38"    'Rouge très clair foncé

        ArrayColor(20) = "255,63,0"     'Rouge_Orange
        ArrayColor(21) = "255,159,127"  'Rouge_Orange très clair
        ArrayColor(22) = "204,51,0"     'Rouge_Orange foncé
        ArrayColor(23) = "204,127,102"  'Rouge_Orange clair
        ArrayColor(24) = "152,38,0"     'Rouge_Orange moyen
        ArrayColor(25) = "152,95,76"    'Rouge_Orange clair moyen
        ArrayColor(26) = "127,31,0"     'Rouge_Orange moyen foncé
        ArrayColor(27) = "127,79,63"    'Rouge_Orange très clair moyen foncé
        ArrayColor(28) = "76,19,0"      'Rouge_Orange clair foncé
        ArrayColor(29) = "76,47,38"     'Rouge_Orange très clair foncé

        ArrayColor(30) = "255,127,0"     'Orange
        ArrayColor(31) = "255,191,127"  'Orange très clair
        ArrayColor(32) = "204,102,0"     'Orange foncé
        ArrayColor(33) = "204,153,102"  'Orange clair
        ArrayColor(34) = "152,76,0"     'Orange moyen
        ArrayColor(35) = "152,114,76"   'Orange clair moyen
        ArrayColor(36) = "127,63,0"     'Orange moyen foncé
        ArrayColor(37) = "127,95,63"    'Orange très clair moyen foncé
        ArrayColor(38) = "76,38,0"      'Orange clair foncé
        ArrayColor(39) = "76,57,38"     'Orange très clair foncé

        ArrayColor(40) = "255,191,0"     'Jaune_Orange
        ArrayColor(41) = "255,223,127"  'Jaune_Orange très clair
        ArrayColor(42) = "204,153,0"     'Jaune_Orange foncé
        ArrayColor(43) = "204,178,102"  'Jaune_Orange clair
        ArrayColor(44) = "152,114,0"     'Jaune_Orange moyen
        ArrayColor(45) = "152,133,76"   'Jaune_Orange clair moyen
        ArrayColor(46) = "127,95,0"     'Jaune_Orange moyen foncé
        ArrayColor(47) = "127,111,63"   'Jaune_Orange très clair moyen foncé
        ArrayColor(48) = "76,57,0"      'Jaune_Orange clair foncé
        ArrayColor(49) = "76,66,38"     'Jaune_Orange très clair foncé

        ArrayColor(50) = "255,255,0"     'Jaune
        ArrayColor(51) = "255,255,127"  'Jaune très clair
        ArrayColor(52) = "204,204,0"     'Jaune foncé
        ArrayColor(53) = "204,204,102"  'Jaune clair
        ArrayColor(54) = "152,152,0"     'Jaune moyen
        ArrayColor(55) = "152,152,76"   'Jaune clair moyen
        ArrayColor(56) = "127,127,0"     'Jaune moyen foncé
        ArrayColor(57) = "127,127,63"   'Jaune très clair moyen foncé
        ArrayColor(58) = "76,76,0"      'Jaune clair foncé
        ArrayColor(59) = "76,76,38"     'Jaune très clair foncé

        ArrayColor(60) = "191,255,0"     'Vert_Jaune
        ArrayColor(61) = "223,255,127"  'Vert_Jaune très clair
        ArrayColor(62) = "153,204,0"     'Vert_Jaune foncé
        ArrayColor(63) = "178,204,102"  'Vert_Jaune clair
        ArrayColor(64) = "114,152,0"     'Vert_Jaune moyen
        ArrayColor(65) = "133,152,76"   'Vert_Jaune clair moyen
        ArrayColor(66) = "95,127,0"     'Vert_Jaune moyen foncé
        ArrayColor(67) = "111,127,63"   'Vert_Jaune très clair moyen foncé
        ArrayColor(68) = "57,76,0"      'Vert_Jaune clair foncé
        ArrayColor(69) = "66,76,38"     'Vert_Jaune très clair foncé

        ArrayColor(70) = "127,255,0"     'Chartreuse
        ArrayColor(71) = "191,255,127"  'Chartreuse très clair
        ArrayColor(72) = "102,204,0"     'Chartreuse foncé
        ArrayColor(73) = "153,204,102"  'Chartreuse clair
        ArrayColor(74) = "76,152,0"     'Chartreuse moyen
        ArrayColor(75) = "114,152,76"   'Chartreuse clair moyen
        ArrayColor(76) = "63,127,0"     'Chartreuse moyen foncé
        ArrayColor(77) = "95,127,63"    'Chartreuse très clair moyen foncé
        ArrayColor(78) = "38,76,0"      'Chartreuse clair foncé
        ArrayColor(79) = "57,76,38"     'Chartreuse très clair foncé

        ArrayColor(80) = "63,255,0"     'Vert_Chartreuse
        ArrayColor(81) = "159,255,127"  'Vert_Chartreuse très clair
        ArrayColor(82) = "51,204,0"     'Vert_Chartreuse foncé
        ArrayColor(83) = "127,204,102"  'Vert_Chartreuse clair
        ArrayColor(84) = "38,152,0"     'Vert_Chartreuse moyen
        ArrayColor(85) = "95,152,76"   'Vert_Chartreuse clair moyen
        ArrayColor(86) = "31,127,0"     'Vert_Chartreuse moyen foncé
        ArrayColor(87) = "79,127,63"  'Vert_Chartreuse très clair moyen foncé
        ArrayColor(88) = "19,76,0"      'Vert_Chartreuse clair foncé
        ArrayColor(89) = "47,76,38"     'Vert_Chartreuse très clair foncé

        ArrayColor(90) = "0,255,0"     'Vert
        ArrayColor(91) = "127,255,127"  'Vert très clair
        ArrayColor(92) = "0,204,0"     'Vert foncé
        ArrayColor(93) = "102,204,102"  'Vert clair
        ArrayColor(94) = "0,152,0"     'Vert moyen
        ArrayColor(95) = "76,152,76"   'Vert clair moyen
        ArrayColor(96) = "0,127,0"     'Vert moyen foncé
        ArrayColor(97) = "63,127,63"   'Vert très clair moyen foncé
        ArrayColor(98) = "0,76,0"      'Vert clair foncé
        ArrayColor(99) = "38,76,38"    'Vert très clair foncé

        ArrayColor(100) = "0,255,63"     'Vert_Cyan
        ArrayColor(101) = "127,255,159"  'Vert_Cyan très clair
        ArrayColor(102) = "0,204,51"     'Vert_Cyan foncé
        ArrayColor(103) = "102,204,127"  'Vert_Cyan clair
        ArrayColor(104) = "0,152,38"     'Vert_Cyan moyen
        ArrayColor(105) = "76,152,95"    'Vert_Cyan clair moyen
        ArrayColor(106) = "0,127,31"     'Vert_Cyan moyen foncé
        ArrayColor(107) = "63,127,79"    'Vert_Cyan très clair moyen foncé
        ArrayColor(108) = "0,76,19"      'Vert_Cyan clair foncé
        ArrayColor(109) = "38,76,47"     'Vert_Cyan très clair foncé

        ArrayColor(110) = "0,255,127"     'Cyan_Vert
        ArrayColor(111) = "127,255,191"  'Cyan_Vert très clair
        ArrayColor(112) = "0,204,102"     'Cyan_Vert foncé
        ArrayColor(113) = "102,204,153"  'Cyan_Vert clair
        ArrayColor(114) = "0,152,76"     'Cyan_Vert moyen
        ArrayColor(115) = "76,152,114"   'Cyan_Vert clair moyen
        ArrayColor(116) = "0,127,63"     'Cyan_Vert moyen foncé
        ArrayColor(117) = "63,127,95"    'Cyan_Vert très clair moyen foncé
        ArrayColor(118) = "0,76,38"      'Cyan_Vert clair foncé
        ArrayColor(119) = "38,76,57"     'Cyan_Vert très clair foncé

        ArrayColor(120) = "0,255,191"     'Cyan_Vert_Cyan
        ArrayColor(121) = "127,255,223"  'Cyan_Vert_Cyan très clair
        ArrayColor(122) = "0,204,153"     'Cyan_Vert_Cyan foncé
        ArrayColor(123) = "102,204,178"  'Cyan_Vert_Cyan clair
        ArrayColor(124) = "0,152,114"     'Cyan_Vert_Cyan moyen
        ArrayColor(125) = "76,152,133"   'Cyan_Vert_Cyan clair moyen
        ArrayColor(126) = "0,127,95"     'Cyan_Vert_Cyan moyen foncé
        ArrayColor(127) = "63,127,111"   'Cyan_Vert_Cyan très clair moyen foncé
        ArrayColor(128) = "0,76,57"      'Cyan_Vert_Cyan clair foncé
        ArrayColor(129) = "38,76,66"     'Cyan_Vert_Cyan très clair foncé

        ArrayColor(130) = "0,255,255"     'Cyan
        ArrayColor(131) = "127,255,255"  'Cyan très clair
        ArrayColor(132) = "0,204,204"     'Cyan foncé
        ArrayColor(133) = "102,204,204"  'Cyan clair
        ArrayColor(134) = "0,152,152"     'Cyan moyen
        ArrayColor(135) = "76,152,152"   'Cyan clair moyen
        ArrayColor(136) = "0,127,127"     'Cyan moyen foncé
        ArrayColor(137) = "63,127,127"   'Cyan très clair moyen foncé
        ArrayColor(138) = "0,76,76"      'Cyan clair foncé
        ArrayColor(139) = "38,76,76"     'Cyan très clair foncé

        ArrayColor(140) = "0,191,255"     'Cyan_Bleu
        ArrayColor(141) = "127,223,255"  'Cyan_Bleu très clair
        ArrayColor(142) = "0,153,204"     'Cyan_Bleu foncé
        ArrayColor(143) = "102,178,204"  'Cyan_Bleu clair
        ArrayColor(144) = "0,114,152"     'Cyan_Bleu moyen
        ArrayColor(145) = "76,133,152"   'Cyan_Bleu clair moyen
        ArrayColor(146) = "0,95,127"     'Cyan_Bleu moyen foncé
        ArrayColor(147) = "63,111,127"   'Cyan_Bleu très clair moyen foncé
        ArrayColor(148) = "0,57,76"      'Cyan_Bleu clair foncé
        ArrayColor(149) = "38,66,76"     'Cyan_Bleu très clair foncé

        ArrayColor(150) = "0,127,255"     'Bleu_Cyan
        ArrayColor(151) = "127,191,255"  'Bleu_Cyan très clair
        ArrayColor(152) = "0,102,204"     'Bleu_Cyan foncé
        ArrayColor(153) = "102,153,204"  'Bleu_Cyan clair
        ArrayColor(154) = "0,76,152"     'Bleu_Cyan moyen
        ArrayColor(155) = "76,114,152"   'Bleu_Cyan clair moyen
        ArrayColor(156) = "0,63,127"     'Bleu_Cyan moyen foncé
        ArrayColor(157) = "63,95,127"    'Bleu_Cyan très clair moyen foncé
        ArrayColor(158) = "0,38,76"      'Bleu_Cyan clair foncé
        ArrayColor(159) = "38,57,76"     'Bleu_Cyan très clair foncé

        ArrayColor(160) = "0,63,255"     'Bleu_Cyan_Bleu
        ArrayColor(161) = "127,159,255"  'Bleu_Cyan_Bleu très clair
        ArrayColor(162) = "0,51,204"     'Bleu_Cyan_Bleu foncé
        ArrayColor(163) = "102,127,204"  'Bleu_Cyan_Bleu clair
        ArrayColor(164) = "0,38,152"     'Bleu_Cyan_Bleu moyen
        ArrayColor(165) = "76,95,152"    'Bleu_Cyan_Bleu clair moyen
        ArrayColor(166) = "0,31,127"     'Bleu_Cyan_Bleu moyen foncé
        ArrayColor(167) = "63,79,127"    'Bleu_Cyan_Bleu très clair moyen foncé
        ArrayColor(168) = "0,19,76"      'Bleu_Cyan_Bleu clair foncé
        ArrayColor(169) = "38,47,76"     'Bleu_Cyan_Bleu très clair foncé

        ArrayColor(170) = "0,0,255"     'Bleu
        ArrayColor(171) = "127,127,255"  'Bleu très clair
        ArrayColor(172) = "0,0,204"     'Bleu foncé
        ArrayColor(173) = "102,102,204"  'Bleu clair
        ArrayColor(174) = "0,0,152"     'Bleu moyen
        ArrayColor(175) = "76,76,152"   'Bleu clair moyen
        ArrayColor(176) = "0,0,127"     'Bleu moyen foncé
        ArrayColor(177) = "63,63,127"   'Bleu très clair moyen foncé
        ArrayColor(178) = "0,0,76"      'Bleu clair foncé
        ArrayColor(179) = "38,38,76"    'Bleu très clair foncé

        ArrayColor(180) = "63,0,255"     'Bleu_Bleu_Magenta
        ArrayColor(181) = "159,127,255"  'Bleu_Bleu_Magenta très clair
        ArrayColor(182) = "51,0,204"     'Bleu_Bleu_Magenta foncé
        ArrayColor(183) = "127,102,204"  'Bleu_Bleu_Magenta clair
        ArrayColor(184) = "38,0,152"     'Bleu_Bleu_Magenta moyen
        ArrayColor(185) = "95,76,152"    'Bleu_Bleu_Magenta clair moyen
        ArrayColor(186) = "31,0,127"     'Bleu_Bleu_Magenta moyen foncé
        ArrayColor(187) = "79,63,127"    'Bleu_Bleu_Magenta très clair moyen foncé
        ArrayColor(188) = "19,0,76"      'Bleu_Bleu_Magenta clair foncé
        ArrayColor(189) = "47,38,76"     'Bleu_Bleu_Magenta très clair foncé

        ArrayColor(190) = "127,0,255"     'Bleu_Magenta
        ArrayColor(191) = "191,127,255"  'Bleu_Magenta très clair
        ArrayColor(192) = "102,0,204"     'Bleu_Magenta foncé
        ArrayColor(193) = "153,102,204"  'Bleu_Magenta clair
        ArrayColor(194) = "76,0,152"     'Bleu_Magenta moyen
        ArrayColor(195) = "114,76,152"   'Bleu_Magenta clair moyen
        ArrayColor(196) = "63,0,127"     'Bleu_Magenta moyen foncé
        ArrayColor(197) = "95,63,127"    'Bleu_Magenta très clair moyen foncé
        ArrayColor(198) = "38,0,76"      'Bleu_Magenta clair foncé
        ArrayColor(199) = "57,38,76"     'Bleu_Magenta très clair foncé

        ArrayColor(200) = "191,0,255"     'Magenta_Bleu
        ArrayColor(201) = "223,127,255"  'Magenta_Bleu très clair
        ArrayColor(202) = "153,0,204"     'Magenta_Bleu foncé
        ArrayColor(203) = "178,102,204"  'Magenta_Bleu clair
        ArrayColor(204) = "114,0,152"     'Magenta_Bleu moyen
        ArrayColor(205) = "133,76,152"   'Magenta_Bleu clair moyen
        ArrayColor(206) = "95,0,127"     'Magenta_Bleu moyen foncé
        ArrayColor(207) = "111,63,127"   'Magenta_Bleu très clair moyen foncé
        ArrayColor(208) = "57,0,76"      'Magenta_Bleu clair foncé
        ArrayColor(209) = "66,38,76"     'Magenta_Bleu très clair foncé

        ArrayColor(210) = "255,0,255"     'Magenta
        ArrayColor(211) = "255,127,255"  'Magenta très clair
        ArrayColor(212) = "204,0,204"     'Magenta foncé
        ArrayColor(213) = "204,102,204"  'Magenta clair
        ArrayColor(214) = "152,0,152"     'Magenta moyen
        ArrayColor(215) = "152,76,152"   'Magenta clair moyen
        ArrayColor(216) = "127,0,127"     'Magenta moyen foncé
        ArrayColor(217) = "127,63,127"   'Magenta très clair moyen foncé
        ArrayColor(218) = "76,0,76"      'Magenta clair foncé
        ArrayColor(219) = "76,38,76"     'Magenta très clair foncé

        ArrayColor(220) = "255,0,191"     'Magenta_Rouge
        ArrayColor(221) = "255,127,223"  'Magenta_Rouge très clair
        ArrayColor(222) = "204,0,153"     'Magenta_Rouge foncé
        ArrayColor(223) = "204,102,178"  'Magenta_Rouge clair
        ArrayColor(224) = "152,0,114"     'Magenta_Rouge moyen
        ArrayColor(225) = "152,76,133"   'Magenta_Rouge clair moyen
        ArrayColor(226) = "127,0,95"     'Magenta_Rouge moyen foncé
        ArrayColor(227) = "127,63,111"   'Magenta_Rouge très clair moyen foncé
        ArrayColor(228) = "76,0,57"      'Magenta_Rouge clair foncé
        ArrayColor(229) = "76,38,66"     'Magenta_Rouge très clair foncé

        ArrayColor(230) = "255,0,127"     'Rouge_Magenta
        ArrayColor(231) = "255,127,191"  'Rouge_Magenta très clair
        ArrayColor(232) = "204,0,102"     'Rouge_Magenta foncé
        ArrayColor(233) = "204,102,153"  'Rouge_Magenta clair
        ArrayColor(234) = "152,0,76"     'Rouge_Magenta moyen
        ArrayColor(235) = "152,76,114"   'Rouge_Magenta clair moyen
        ArrayColor(236) = "127,0,63"     'Rouge_Magenta moyen foncé
        ArrayColor(237) = "127,63,95"    'Rouge_Magenta très clair moyen foncé
        ArrayColor(238) = "76,0,38"      'Rouge_Magenta clair foncé
        ArrayColor(239) = "76,38,57"     'Rouge_Magenta très clair foncé

        ArrayColor(240) = "255,0,63"     'Rouge_Magenta_Rouge
        ArrayColor(241) = "255,127,159"  'Rouge_Magenta_Rouge très clair
        ArrayColor(242) = "204,0,51"     'Rouge_Magenta_Rouge foncé
        ArrayColor(243) = "204,102,127"  'Rouge_Magenta_Rouge clair
        ArrayColor(244) = "152,0,38"     'Rouge_Magenta_Rouge moyen
        ArrayColor(245) = "152,76,95"   'Rouge_Magenta_Rouge clair moyen
        ArrayColor(246) = "127,0,31"     'Rouge_Magenta_Rouge moyen foncé
        ArrayColor(247) = "127,63,79"   'Rouge_Magenta_Rouge très clair moyen foncé
        ArrayColor(248) = "76,0,19"      'Rouge_Magenta_Rouge clair foncé
        ArrayColor(249) = "76,38,47"     'Rouge_Magenta_Rouge très clair foncé

        ' Grey steps go from 51 to 255 in increments of 40 or 41.
        ArrayColor(250) = "51,51,51"  'Noir à blanc
        ArrayColor(251) = "91,91,91"
        ArrayColor(252) = "132,132,132"
        ArrayColor(253) = "173,173,173"
        ArrayColor(254) = "214,214,214"
        ArrayColor(255) = "255,255,255"
    End Sub

    ''' <summary>
    ''' Refreshes the preview from the text box. For numeric text it expects IndexColor to have been
    ''' set already, and both callers run ControlColor just before. Empty text gives index 0 and the
    ''' neutral Control background.
    ''' </summary>
    Private Sub SetColor()
        If Me.ChpColor.Text = "" Then
            IndexColor = 0
            Me.Color.BackColor = System.Drawing.Color.FromName("Control")
            Return
        End If
        ' Writes back the index that ControlColor stored, so the box shows the number in normal
        ' form. For example, "007" becomes "7".
        If IsNum(Me.ChpColor.Text) = True Then
            Me.ChpColor.Text = IndexColor.ToString
        Else
            ' Under Option Compare Text these string cases match without regard to case, so the
            ' lowered text still matches "ColorRouge" or "DUCALQUE". Here by-layer maps to 256, as
            ' BtnByLayer_Click does, while ControlColor maps it to -1. An unknown name falls back
            ' to 7.
            Select Case ChpColor.Text.ToLower
                Case "ColorRouge" : IndexColor = 1
                Case "ColorJaune" : IndexColor = 2
                Case "ColorVert" : IndexColor = 3
                Case "ColorCyan" : IndexColor = 4
                Case "ColorBleu" : IndexColor = 5
                Case "ColorMagenta" : IndexColor = 6
                Case "ColorBlanc" : IndexColor = 7
                Case "DUCALQUE" : IndexColor = 256
                Case "DUBLOC" : IndexColor = 0
                Case Else
                    IndexColor = 7
                    Color.BackColor = System.Drawing.Color.FromName("Control")
            End Select
        End If
        ' Index 0 covers both empty text and by-block, and shows the neutral Control color rather
        ' than a table color.
        If IndexColor > 0 And IndexColor <= 255 Then
            Dim R, G, B As Integer
            GetACIColor(IndexColor, R, G, B)
            Me.Color.BackColor = System.Drawing.Color.FromArgb(R, G, B)
        Else
            Me.Color.BackColor = System.Drawing.Color.FromName("Control")
        End If
    End Sub

    ''' <summary>
    ''' Checks the text and sets IndexColor. Returns True for empty text (index 0), for 1..255 and
    ''' for the listed names. It returns False for unknown names, and for numbers that fall through
    ''' the range check, because a Boolean function with no Return gives False.
    ''' </summary>
    Private Function ControlColor() As Boolean
        With Me.ChpColor

            If .Text = "" Then
                IndexColor = 0
                Return True
            End If

            If IsNum(.Text) = True Then
                ' The accepted range is 1..255. The value 0 typed as a number is rejected even
                ' though empty text maps to 0. Numbers outside the Int16 range never reach this
                ' point, because IsNum is False for them and they fall into the name cases below.
                If Convert.ToInt16(.Text) > 0 And Convert.ToInt16(.Text) <= 255 Then
                    IndexColor = CInt(.Text)
                    Return True
                End If
            Else
                ' Under Option Compare Text these matches ignore case, as in SetColor.
                Select Case .Text.ToLower
                    Case "ColorRouge"
                        IndexColor = 1
                        Return True
                    Case "ColorJaune"
                        IndexColor = 2
                        Return True
                    Case "ColorVert"
                        IndexColor = 3
                        Return True
                    Case "ColorCyan"
                        IndexColor = 4
                        Return True
                    Case "ColorBleu"
                        IndexColor = 5
                        Return True
                    Case "ColorMagenta"
                        IndexColor = 6
                        Return True
                    Case "ColorBlanc"
                        IndexColor = 7
                        Return True
                    Case "DUCALQUE"
                        ' The codes -1 and -2 are inside the range the ACIColor setter accepts.
                        IndexColor = -1
                        Return True
                    Case "DUBLOC"
                        IndexColor = -2
                        Return True
                    Case Else
                        Return False
                End Select
            End If
        End With
    End Function

    ''' <summary>
    ''' True only for text that Convert.ToInt16 parses: an optional sign and digits in
    ''' -32768..32767, with surrounding spaces allowed. "1.5" and "40000" give False.
    ''' </summary>
    Private Function IsNum(ByVal StrValue As String) As Boolean
        Try
            Convert.ToInt16(StrValue)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Handles keys only while the text box is active. Returning True ends processing of the
    ''' message, and everything else goes to ProcessKeyEventArgs.
    ''' </summary>
    Protected Overrides Function ProcessKeyPreview(ByRef m As System.Windows.Forms.Message) As Boolean
        If ActiveControl.Name = "ChpColor" Then
            ' WParam holds the virtual-key code for WM_KEYDOWN and the character code for WM_CHAR.
            ' Enter (13) and Escape (27) are the same in both. Keys.F2 is 113, the code WM_CHAR
            ' carries for "q", so the message checks below keep typing "q" from being treated as
            ' F2.
            Dim lKey As Integer = m.WParam.ToInt32
            Select Case lKey
                Case System.Windows.Forms.Keys.Enter
                    ' Only the WM_CHAR form of Enter runs the check. Returning True for it keeps
                    ' the carriage return out of the text box.
                    Select Case m.Msg.ToString
                        Case WM_CHAR
                            If m.WParam.ToInt32 = 13 Then
                                If ControlColor() Then
                                    SetColor()
                                Else
                                    MessageBox.Show("Nom ou valeur de couleur incorrect", "Color Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    ActiveControl.Text = ""
                                    Me.Color.BackColor = System.Drawing.Color.FromName("Control")
                                End If
                            End If
                            Return True
                        Case Else
                            Return MyBase.ProcessKeyEventArgs(m)
                    End Select
                ' F2 clears the text on key-down. Its character message passes through.
                Case System.Windows.Forms.Keys.F2
                    If m.Msg.ToString = WM_KEYDOWN Then
                        ActiveControl.Text = ""
                        Return True
                    Else
                        Return MyBase.ProcessKeyEventArgs(m)
                    End If
                ' The Escape character is consumed so the text box never gets it. The key-down is
                ' not consumed.
                Case System.Windows.Forms.Keys.Escape
                    If m.Msg.ToString = WM_CHAR Then
                        Return True
                    Else
                        Return MyBase.ProcessKeyEventArgs(m)
                    End If
                Case Else
                    Return MyBase.ProcessKeyEventArgs(m)
            End Select
        Else
            Return MyBase.ProcessKeyEventArgs(m)
        End If
    End Function

    ''' <summary>
    ''' Runs when focus leaves the box. On failure, e.Cancel keeps focus here, and the text is
    ''' cleared. Because empty text passes ControlColor, the next attempt to leave succeeds.
    ''' </summary>
    Private Sub ChpColor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChpColor.Validating
        If ControlColor() Then
            SetColor()
        Else
            e.Cancel = True
            MessageBox.Show("InvalidColor", "Color Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            IndexColor = 0
            Me.ChpColor.Text = ""
            Me.Color.BackColor = System.Drawing.Color.FromName("Control")
        End If
    End Sub

    ''' <summary>
    ''' One handler serves every swatch from Color1 to Color255. Color0 is not in the list, so index
    ''' 0 cannot be chosen by a click.
    ''' </summary>
    Private Sub Color_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Color255.Click, Color254.Click, _
                Color253.Click, Color252.Click, Color251.Click, Color250.Click, Color249.Click, Color248.Click, Color247.Click, Color246.Click, Color245.Click, _
                Color244.Click, Color243.Click, Color242.Click, Color241.Click, Color240.Click, Color239.Click, Color238.Click, Color237.Click, Color236.Click, _
                Color235.Click, Color234.Click, Color233.Click, Color232.Click, Color231.Click, Color230.Click, Color229.Click, Color228.Click, Color227.Click, _
                Color226.Click, Color225.Click, Color224.Click, Color223.Click, Color222.Click, Color221.Click, Color220.Click, Color219.Click, Color218.Click, _
                Color217.Click, Color216.Click, Color215.Click, Color214.Click, Color213.Click, Color212.Click, Color211.Click, Color210.Click, Color209.Click, _
                Color208.Click, Color207.Click, Color206.Click, Color205.Click, Color204.Click, Color203.Click, Color202.Click, Color201.Click, Color200.Click, _
                Color199.Click, Color198.Click, Color197.Click, Color196.Click, Color195.Click, Color194.Click, Color193.Click, Color192.Click, Color191.Click, _
                Color190.Click, Color189.Click, Color188.Click, Color187.Click, Color186.Click, Color185.Click, Color184.Click, Color183.Click, Color182.Click, _
                Color181.Click, Color180.Click, Color179.Click, Color178.Click, Color177.Click, Color176.Click, Color175.Click, Color174.Click, Color173.Click, _
                Color172.Click, Color171.Click, Color170.Click, Color169.Click, Color168.Click, Color167.Click, Color166.Click, Color165.Click, Color164.Click, _
                Color163.Click, Color162.Click, Color161.Click, Color160.Click, Color159.Click, Color158.Click, Color157.Click, Color156.Click, Color155.Click, _
                Color154.Click, Color153.Click, Color152.Click, Color151.Click, Color150.Click, Color149.Click, Color148.Click, Color147.Click, Color146.Click, _
                Color145.Click, Color144.Click, Color143.Click, Color142.Click, Color141.Click, Color140.Click, Color139.Click, Color138.Click, Color137.Click, _
                Color136.Click, Color135.Click, Color134.Click, Color133.Click, Color132.Click, Color131.Click, Color130.Click, Color129.Click, Color128.Click, _
                Color127.Click, Color126.Click, Color125.Click, Color124.Click, Color123.Click, Color122.Click, Color121.Click, Color120.Click, Color119.Click, _
                Color118.Click, Color117.Click, Color116.Click, Color115.Click, Color114.Click, Color113.Click, Color112.Click, Color111.Click, Color110.Click, _
                Color109.Click, Color108.Click, Color107.Click, Color106.Click, Color105.Click, Color104.Click, Color103.Click, Color102.Click, Color101.Click, _
                Color100.Click, Color99.Click, Color98.Click, Color97.Click, Color96.Click, Color95.Click, Color94.Click, Color93.Click, Color92.Click, _
                Color91.Click, Color90.Click, Color89.Click, Color88.Click, Color87.Click, Color86.Click, Color85.Click, Color84.Click, Color83.Click, _
                Color82.Click, Color81.Click, Color80.Click, Color79.Click, Color78.Click, Color77.Click, Color76.Click, Color75.Click, Color74.Click, _
                Color73.Click, Color72.Click, Color71.Click, Color70.Click, Color69.Click, Color68.Click, Color67.Click, Color66.Click, Color65.Click, _
                Color64.Click, Color63.Click, Color62.Click, Color61.Click, Color60.Click, Color59.Click, Color58.Click, Color57.Click, Color56.Click, _
                Color55.Click, Color54.Click, Color53.Click, Color52.Click, Color51.Click, Color50.Click, Color49.Click, Color48.Click, Color47.Click, _
                Color46.Click, Color45.Click, Color44.Click, Color43.Click, Color42.Click, Color41.Click, Color40.Click, Color39.Click, Color38.Click, _
                Color37.Click, Color36.Click, Color35.Click, Color34.Click, Color33.Click, Color32.Click, Color31.Click, Color30.Click, Color29.Click, _
                Color28.Click, Color27.Click, Color26.Click, Color25.Click, Color24.Click, Color23.Click, Color22.Click, Color21.Click, Color20.Click, _
                Color19.Click, Color18.Click, Color17.Click, Color16.Click, Color15.Click, Color14.Click, Color13.Click, Color12.Click, Color11.Click, _
                Color10.Click, Color9.Click, Color8.Click, Color7.Click, Color6.Click, Color5.Click, Color4.Click, Color3.Click, Color2.Click, Color1.Click
        ' Only Label swatches are wired to this handler, so the cast holds.
        Dim Lab As Label = CType(sender, Label)
        ' The index comes from the label's name, exactly as in Form_Load.
        IndexColor = CInt(Lab.Name.Replace("Color", ""))
        Me.ChpColor.Text = IndexColor.ToString
        Dim R, G, B As Integer
        GetACIColor(IndexColor, R, G, B)
        Me.Color.BackColor = System.Drawing.Color.FromArgb(R, G, B)
    End Sub

    ''' <summary>
    ''' By layer stores 256, which has no table entry, so the preview is left neutral rather than
    ''' looked up.
    ''' </summary>
    Private Sub BtnByLayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnByLayer.Click
        Me.ChpColor.Text = "DUCALQUE"
        IndexColor = 256
        Me.Color.BackColor = System.Drawing.Color.FromName("Control")
    End Sub

    ''' <summary>
    ''' By block shares index 0 with empty text. Nothing in IndexColor tells the two apart.
    ''' </summary>
    Private Sub BtnByBlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnByBlock.Click
        Me.ChpColor.Text = "DUBLOC"
        IndexColor = 0
        Me.Color.BackColor = System.Drawing.Color.FromName("Control")
    End Sub

    ''' <summary>
    ''' Copies the working index to the field without the setter's range check, so 256 from the
    ''' by-layer button reaches the caller as it is.
    ''' </summary>
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        m_ACIColor = IndexColor
    End Sub

    ''' <summary>
    ''' Cancel returns 0, the same value that by block and an empty entry give.
    ''' </summary>
    Private Sub BtnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAnnuler.Click
        m_ACIColor = 0
    End Sub

End Class
