''' <summary>
''' Maps integer color indices to System.Drawing colors and draws small preview bitmaps for a color
''' or for a line weight. ACIToSysColor refills the shared 256-entry ArrayColor table through
''' SetACIColor. It then has GetACIColor parse the "R,G,B" string at the requested index, so every
''' lookup depends on that fill happening first. Both swatch builders call ACIToSysColor for their
''' inner square, and ColorToString gives text for indices 1 to 7 and for -1 and -2.
''' GetLineWeightBitmap does not use the table and paints a horizontal black band on white.
''' </summary>
Public Class CsAcColor

    Private IndexColor As Integer

    ''' <summary>
    ''' Shared by every caller, with indices 0 to 255 because a VB upper bound is inclusive. Each
    ''' entry holds a comma-separated "R,G,B" string. Entries stay Nothing until SetACIColor runs.
    ''' </summary>
    Private Shared ArrayColor(255) As String

    ''' <summary>
    ''' Draws the same 16x16 swatch as GetColorBitmap, using Bitmap.SetPixel directly. Row is passed
    ''' as x here, and the picture is the same only because the bitmap is square and both loops
    ''' cover the full range.
    ''' </summary>
    Public Shared Function GetColorBitmap1(ACIColor As Integer) As Bitmap
        'Return Bitmap color
        Dim bm As New Bitmap(16, 16)
        Dim Row As Integer, col As Integer
        For Row = 0 To bm.Height - 1
            For col = 0 To bm.Width - 1
                ' The first pass paints every pixel with the named system color "Control". Later
                ' passes overwrite parts of it, so the order of the passes decides the final
                ' picture.
                bm.SetPixel(Row, col, Color.FromName("Control"))
            Next col
        Next Row
        ' Pixels 3 to 12 on both axes become white. The color fill later covers only 4 to 11, and
        ' column 3 and row 3 are turned gray. That leaves a white line on the right and bottom of
        ' the inner square.
        For Row = 3 To bm.Height - 4
            For col = 3 To bm.Width - 4
                bm.SetPixel(Row, col, Color.White)
            Next col
        Next Row
        'Bord cube
        For col = 0 To 14
            ' The left column is white for y 0 to 14 only, so y 15 gets black from the bottom-row
            ' loop. The top-right corner also stays black because the top-row loop stops at x 14.
            bm.SetPixel(0, col, Color.White)
        Next
        For col = 0 To 15
            bm.SetPixel(15, col, Color.Black)
        Next
        'Cube
        For col = 3 To 12
            ' Gray runs at x 3 from y 3 to 12 over the white square. Together with the gray row at
            ' y 3 below, it forms the top and left edge of the inner square.
            bm.SetPixel(3, col, Color.Gray)
        Next
        For Row = 0 To 14
            bm.SetPixel(Row, 0, Color.White)
        Next
        For Row = 0 To 15
            bm.SetPixel(Row, 15, Color.Black)
        Next
        For Row = 3 To 12
            bm.SetPixel(Row, 3, Color.Gray)
        Next
        'Color
        For Row = 4 To bm.Height - 5
            For col = 4 To bm.Width - 5
                ' ACIToSysColor is evaluated for each pixel of the 8 by 8 square from 4 to 11. For
                ' 0, -1, -2 or an out-of-range index it returns Color.Empty, whose ARGB value is
                ' 0, so those pixels become fully transparent.
                bm.SetPixel(Row, col, ACIToSysColor(ACIColor))
            Next col
        Next Row
        Return bm
    End Function
    ''' <summary>
    ''' Draws the same swatch as GetColorBitmap1, written through CsFastPixel. Every SetPixel call
    ''' sits between Lock and Unlock, and the bitmap is returned only after Unlock.
    ''' </summary>
    Public Shared Function GetColorBitmap(ACIColorIndex As Integer) As Bitmap
        'Return Bitmap color
        Dim bm As New Bitmap(16, 16)
        Dim pixel As New CsFastPixel(bm)
        pixel.Lock()
        Dim Row As Integer, col As Integer
        For Row = 0 To bm.Height - 1
            For col = 0 To bm.Width - 1
                pixel.SetPixel(col, Row, Color.FromName("Control"))
            Next col
        Next Row
        For Row = 3 To bm.Height - 4
            For col = 3 To bm.Width - 4
                pixel.SetPixel(col, Row, Color.White)
            Next col
        Next Row
        'Bord cube
        For Row = 0 To 14
            ' The edge passes use the same coordinates as in GetColorBitmap1, so the corners come
            ' out the same: top-left white, bottom-left and top-right black.
            pixel.SetPixel(0, Row, Color.White)
        Next
        For Row = 0 To 15
            pixel.SetPixel(15, Row, Color.Black)
        Next
        'Cube
        For Row = 3 To 12
            pixel.SetPixel(3, Row, Color.Gray)
        Next
        For col = 0 To 14
            pixel.SetPixel(col, 0, Color.White)
        Next
        For col = 0 To 15
            pixel.SetPixel(col, 15, Color.Black)
        Next
        For col = 3 To 12
            pixel.SetPixel(col, 3, Color.Gray)
        Next
        'Color
        For col = 4 To bm.Height - 5
            For Row = 4 To bm.Width - 5
                pixel.SetPixel(col, Row, ACIToSysColor(ACIColorIndex))
            Next Row
        Next col
        pixel.Unlock(True)
        Return bm
    End Function

    ''' <summary>
    ''' Draws a Width by Height image, white, with a full-width black band centred vertically. The
    ''' band's thickness is LineWeight divided by Height, rounded, and at least one row. Example
    ''' with Height 16 and LineWeight 50: 3.125 rounds to 3, the start row (16-3)/2 = 6.5 rounds to
    ''' 6, so rows 6 to 8 are black.
    ''' </summary>
    Public Shared Function GetLineWeightBitmap(LineWeight As Integer,
                                              Width As Integer,
                                              Height As Integer) As Bitmap
        'Return Bitmap linetype
        Dim bm As New Bitmap(Width, Height)
        Dim pixel As New CsFastPixel(bm)
        ' Weights below 10 are raised to 10, so zero or negative weights draw like a weight of 10.
        If LineWeight < 10 Then LineWeight = 10
        Dim Row As Integer, col As Integer
        Dim Ep As Integer 'début du trait en pixel
        Dim EpTot As Integer 'Epaisseur total en pixel
        ' '/' is floating division, and CType to Integer rounds to the nearest value with ties
        ' going to even. So LineWeight 40 with Height 16 gives 2.5, which becomes 2, not 3.
        EpTot = CType(LineWeight / Height, Integer)
        ' Rounding can give 0, for example 10 over Height 32 is 0.3125. The band is therefore
        ' forced to at least one row.
        If EpTot < 1 Then EpTot = 1
        ' The start row uses the same rounding. With Height 16 and a one-row band, 7.5 rounds to
        ' 8, so the band sits just below the exact centre.
        Ep = CType((Height - EpTot) / 2, Integer)
        pixel.Lock()
        For Row = 0 To bm.Height - 1
            For col = 0 To bm.Width - 1
                pixel.SetPixel(col, Row, Color.White)
            Next col
        Next Row
        ' Rows Ep to Ep+EpTot-1 are exactly EpTot rows. They are painted after the white fill and
        ' overwrite it.
        For Row = Ep To (Ep + EpTot - 1)
            For col = 0 To bm.Width - 1
                pixel.SetPixel(col, Row, Color.Black)
            Next col
        Next Row
        pixel.Unlock(True)
        Return bm
    End Function

    ''' <summary>
    ''' Returns a French name for indices 1 to 7, the words DUCALQUE and DUBLOC for -1 and -2, and
    ''' the plain number for anything else. For example, 0 gives "0" and 250 gives "250".
    ''' </summary>
    Public Shared Function ColorToString(ACIColor As Integer) As String
        Select Case ACIColor
            Case 1
                Return "Rouge"
            Case 2
                Return "Jaune"
            Case 3
                Return "Vert"
            Case 4
                Return "Cyan"
            Case 5
                Return "Bleu"
            Case 6
                Return "Magenta"
            Case 7
                Return "Blanc"
            Case -1
                Return "DUCALQUE"
            Case -2
                Return "DUBLOC"
            Case Else
                Return ACIColor.ToString
        End Select
    End Function

    ''' <summary>
    ''' Only indices 1 to 255 produce a color. Indices 0, -1, -2 and anything outside -2 to 255 all
    ''' return Color.Empty. Example: 5 refills the table, GetACIColor reads "0,0,255", and the
    ''' result is Color.FromArgb(0,0,255) with alpha 255.
    ''' </summary>
    Public Shared Function ACIToSysColor(ACIColor As Integer) As Color

        Dim R As Integer, G As Integer, B As Integer

        If ACIColor >= -2 And ACIColor <= 255 Then
            If ACIColor > 0 Then
                ' The table is rewritten on every call before the lookup, so GetACIColor never
                ' meets an unset entry. The cost is 256 string assignments per lookup.
                SetACIColor()
                GetACIColor(ACIColor, R, G, B)
                ACIToSysColor = Color.FromArgb(R, G, B)
            Else
                ACIToSysColor = Color.Empty
            End If
        Else
            ACIToSysColor = Color.Empty
        End If

    End Function

    ''' <summary>
    ''' Results come back through the ByRef R, G and B. Indices outside 1 to 255 give 0,0,0 without
    ''' reading the table, so entry 0 is never read here.
    ''' </summary>
    Private Shared Sub GetACIColor(ByVal IntColorIndex As Integer, ByRef R As Integer, ByRef G As Integer, ByRef B As Integer)
        'Description: convert a color index to the corresponding RGB

        Dim ColorSep As Char = ","c

        If IntColorIndex > 0 And IntColorIndex < 256 Then
            ' Splitting on the comma yields three strings, and Convert.ToInt16 turns each into a
            ' number that is then widened to Integer. A Nothing entry, meaning the table was not
            ' filled, would throw on Split.
            With ArrayColor(IntColorIndex).Split(ColorSep)
                R = Convert.ToInt16(.GetValue(0))
                G = Convert.ToInt16(.GetValue(1))
                B = Convert.ToInt16(.GetValue(2))
            End With
        Else 'Noir par défaut
            R = 0
            G = 0
            B = 0
        End If

    End Sub
    ''' <summary>
    ''' Writes all 256 entries with constant "R,G,B" strings, so calling it again only restores
    ''' identical values. Every component is within 0 to 255, which both Convert.ToInt16 and
    ''' Color.FromArgb accept.
    ''' </summary>
    Private Shared Sub SetACIColor()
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

        ArrayColor(10) = "255,0,0"
        ArrayColor(11) = "255,127,127"
        ArrayColor(12) = "204,0,0"
        ArrayColor(13) = "204,102,102"
        ArrayColor(14) = "152,0,0"
        ArrayColor(15) = "152,76,76"
        ArrayColor(16) = "127,0,0"
        ArrayColor(17) = "127,63,63"
        ArrayColor(18) = "76,0,0"
        ArrayColor(19) = "76,38,38"
        ArrayColor(20) = "255,63,0"
        ArrayColor(21) = "255,159,127"
        ArrayColor(22) = "204,51,0"
        ArrayColor(23) = "204,127,102"
        ArrayColor(24) = "152,38,0"
        ArrayColor(25) = "152,95,76"
        ArrayColor(26) = "127,31,0"
        ArrayColor(27) = "127,79,63"
        ArrayColor(28) = "76,19,0"
        ArrayColor(29) = "76,47,38"
        ArrayColor(30) = "255,127,0"
        ArrayColor(31) = "255,191,127"
        ArrayColor(32) = "204,102,0"
        ArrayColor(33) = "204,153,102"
        ArrayColor(34) = "152,76,0"
        ArrayColor(35) = "152,114,76"
        ArrayColor(36) = "127,63,0"
        ArrayColor(37) = "127,95,63"
        ArrayColor(38) = "76,38,0"
        ArrayColor(39) = "76,57,38"
        ArrayColor(40) = "255,191,0"
        ArrayColor(41) = "255,223,127"
        ArrayColor(42) = "204,153,0"
        ArrayColor(43) = "204,178,102"
        ArrayColor(44) = "152,114,0"
        ArrayColor(45) = "152,133,76"
        ArrayColor(46) = "127,95,0"
        ArrayColor(47) = "127,111,63"
        ArrayColor(48) = "76,57,0"
        ArrayColor(49) = "76,66,38"
        ArrayColor(50) = "255,255,0"
        ArrayColor(51) = "255,255,127"
        ArrayColor(52) = "204,204,0"
        ArrayColor(53) = "204,204,102"
        ArrayColor(54) = "152,152,0"
        ArrayColor(55) = "152,152,76"
        ArrayColor(56) = "127,127,0"
        ArrayColor(57) = "127,127,63"
        ArrayColor(58) = "76,76,0"
        ArrayColor(59) = "76,76,38"
        ArrayColor(60) = "191,255,0"
        ArrayColor(61) = "223,255,127"
        ArrayColor(62) = "153,204,0"
        ArrayColor(63) = "178,204,102"
        ArrayColor(64) = "114,152,0"
        ArrayColor(65) = "133,152,76"
        ArrayColor(66) = "95,127,0"
        ArrayColor(67) = "111,127,63"
        ArrayColor(68) = "57,76,0"
        ArrayColor(69) = "66,76,38"
        ArrayColor(70) = "127,255,0"
        ArrayColor(71) = "191,255,127"
        ArrayColor(72) = "102,204,0"
        ArrayColor(73) = "153,204,102"
        ArrayColor(74) = "76,152,0"
        ArrayColor(75) = "114,152,76"
        ArrayColor(76) = "63,127,0"
        ArrayColor(77) = "95,127,63"
        ArrayColor(78) = "38,76,0"
        ArrayColor(79) = "57,76,38"
        ArrayColor(80) = "63,255,0"
        ArrayColor(81) = "159,255,127"
        ArrayColor(82) = "51,204,0"
        ArrayColor(83) = "127,204,102"
        ArrayColor(84) = "38,152,0"
        ArrayColor(85) = "95,152,76"
        ArrayColor(86) = "31,127,0"
        ArrayColor(87) = "79,127,63"
        ArrayColor(88) = "19,76,0"
        ArrayColor(89) = "47,76,38"
        ArrayColor(90) = "0,255,0"
        ArrayColor(91) = "127,255,127"
        ArrayColor(92) = "0,204,0"
        ArrayColor(93) = "102,204,102"
        ArrayColor(94) = "0,152,0"
        ArrayColor(95) = "76,152,76"
        ArrayColor(96) = "0,127,0"
        ArrayColor(97) = "63,127,63"
        ArrayColor(98) = "0,76,0"
        ArrayColor(99) = "38,76,38"
        ArrayColor(100) = "0,255,63"
        ArrayColor(101) = "127,255,159"
        ArrayColor(102) = "0,204,51"
        ArrayColor(103) = "102,204,127"
        ArrayColor(104) = "0,152,38"
        ArrayColor(105) = "76,152,95"
        ArrayColor(106) = "0,127,31"
        ArrayColor(107) = "63,127,79"
        ArrayColor(108) = "0,76,19"
        ArrayColor(109) = "38,76,47"
        ArrayColor(110) = "0,255,127"
        ArrayColor(111) = "127,255,191"
        ArrayColor(112) = "0,204,102"
        ArrayColor(113) = "102,204,153"
        ArrayColor(114) = "0,152,76"
        ArrayColor(115) = "76,152,114"
        ArrayColor(116) = "0,127,63"
        ArrayColor(117) = "63,127,95"
        ArrayColor(118) = "0,76,38"
        ArrayColor(119) = "38,76,57"
        ArrayColor(120) = "0,255,191"
        ArrayColor(121) = "127,255,223"
        ArrayColor(122) = "0,204,153"
        ArrayColor(123) = "102,204,178"
        ArrayColor(124) = "0,152,114"
        ArrayColor(125) = "76,152,133"
        ArrayColor(126) = "0,127,95"
        ArrayColor(127) = "63,127,111"
        ArrayColor(128) = "0,76,57"
        ArrayColor(129) = "38,76,66"
        ArrayColor(130) = "0,255,255"
        ArrayColor(131) = "127,255,255"
        ArrayColor(132) = "0,204,204"
        ArrayColor(133) = "102,204,204"
        ArrayColor(134) = "0,152,152"
        ArrayColor(135) = "76,152,152"
        ArrayColor(136) = "0,127,127"
        ArrayColor(137) = "63,127,127"
        ArrayColor(138) = "0,76,76"
        ArrayColor(139) = "38,76,76"
        ArrayColor(140) = "0,191,255"
        ArrayColor(141) = "127,223,255"
        ArrayColor(142) = "0,153,204"
        ArrayColor(143) = "102,178,204"
        ArrayColor(144) = "0,114,152"
        ArrayColor(145) = "76,133,152"
        ArrayColor(146) = "0,95,127"
        ArrayColor(147) = "63,111,127"
        ArrayColor(148) = "0,57,76"
        ArrayColor(149) = "38,66,76"
        ArrayColor(150) = "0,127,255"
        ArrayColor(151) = "127,191,255"
        ArrayColor(152) = "0,102,204"
        ArrayColor(153) = "102,153,204"
        ArrayColor(154) = "0,76,152"
        ArrayColor(155) = "76,114,152"
        ArrayColor(156) = "0,63,127"
        ArrayColor(157) = "63,95,127"
        ArrayColor(158) = "0,38,76"
        ArrayColor(159) = "38,57,76"
        ArrayColor(160) = "0,63,255"
        ArrayColor(161) = "127,159,255"
        ArrayColor(162) = "0,51,204"
        ArrayColor(163) = "102,127,204"
        ArrayColor(164) = "0,38,152"
        ArrayColor(165) = "76,95,152"
        ArrayColor(166) = "0,31,127"
        ArrayColor(167) = "63,79,127"
        ArrayColor(168) = "0,19,76"
        ArrayColor(169) = "38,47,76"
        ArrayColor(170) = "0,0,255"
        ArrayColor(171) = "127,127,255"
        ArrayColor(172) = "0,0,204"
        ArrayColor(173) = "102,102,204"
        ArrayColor(174) = "0,0,152"
        ArrayColor(175) = "76,76,152"
        ArrayColor(176) = "0,0,127"
        ArrayColor(177) = "63,63,127"
        ArrayColor(178) = "0,0,76"
        ArrayColor(179) = "38,38,76"
        ArrayColor(180) = "63,0,255"
        ArrayColor(181) = "159,127,255"
        ArrayColor(182) = "51,0,204"
        ArrayColor(183) = "127,102,204"
        ArrayColor(184) = "38,0,152"
        ArrayColor(185) = "95,76,152"
        ArrayColor(186) = "31,0,127"
        ArrayColor(187) = "79,63,127"
        ArrayColor(188) = "19,0,76"
        ArrayColor(189) = "47,38,76"
        ArrayColor(190) = "127,0,255"
        ArrayColor(191) = "191,127,255"
        ArrayColor(192) = "102,0,204"
        ArrayColor(193) = "153,102,204"
        ArrayColor(194) = "76,0,152"
        ArrayColor(195) = "114,76,152"
        ArrayColor(196) = "63,0,127"
        ArrayColor(197) = "95,63,127"
        ArrayColor(198) = "38,0,76"
        ArrayColor(199) = "57,38,76"
        ArrayColor(200) = "191,0,255"
        ArrayColor(201) = "223,127,255"
        ArrayColor(202) = "153,0,204"
        ArrayColor(203) = "178,102,204"
        ArrayColor(204) = "114,0,152"
        ArrayColor(205) = "133,76,152"
        ArrayColor(206) = "95,0,127"
        ArrayColor(207) = "111,63,127"
        ArrayColor(208) = "57,0,76"
        ArrayColor(209) = "66,38,76"
        ArrayColor(210) = "255,0,255"
        ArrayColor(211) = "255,127,255"
        ArrayColor(212) = "204,0,204"
        ArrayColor(213) = "204,102,204"
        ArrayColor(214) = "152,0,152"
        ArrayColor(215) = "152,76,152"
        ArrayColor(216) = "127,0,127"
        ArrayColor(217) = "127,63,127"
        ArrayColor(218) = "76,0,76"
        ArrayColor(219) = "76,38,76"
        ArrayColor(220) = "255,0,191"
        ArrayColor(221) = "255,127,223"
        ArrayColor(222) = "204,0,153"
        ArrayColor(223) = "204,102,178"
        ArrayColor(224) = "152,0,114"
        ArrayColor(225) = "152,76,133"
        ArrayColor(226) = "127,0,95"
        ArrayColor(227) = "127,63,111"
        ArrayColor(228) = "76,0,57"
        ArrayColor(229) = "76,38,66"
        ArrayColor(230) = "255,0,127"
        ArrayColor(231) = "255,127,191"
        ArrayColor(232) = "204,0,102"
        ArrayColor(233) = "204,102,153"
        ArrayColor(234) = "152,0,76"
        ArrayColor(235) = "152,76,114"
        ArrayColor(236) = "127,0,63"
        ArrayColor(237) = "127,63,95"
        ArrayColor(238) = "76,0,38"
        ArrayColor(239) = "76,38,57"
        ArrayColor(240) = "255,0,63"
        ArrayColor(241) = "255,127,159"
        ArrayColor(242) = "204,0,51"
        ArrayColor(243) = "204,102,127"
        ArrayColor(244) = "152,0,38"
        ArrayColor(245) = "152,76,95"
        ArrayColor(246) = "127,0,31"
        ArrayColor(247) = "127,63,79"
        ArrayColor(248) = "76,0,19"
        ArrayColor(249) = "76,38,47"
        ArrayColor(250) = "51,51,51"
        ArrayColor(251) = "91,91,91"
        ArrayColor(252) = "132,132,132"
        ArrayColor(253) = "173,173,173"
        ArrayColor(254) = "214,214,214"
        ArrayColor(255) = "255,255,255"
    End Sub

End Class
