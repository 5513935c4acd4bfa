' Shows a palette of 256 indexed colours as coloured labels on a Windows form, and turns what the
' user types into a colour index. SetACIColor fills a table of "R,G,B" strings for indexes 0 to
' 255, and GetACIColor splits one entry into three integers. Form_Load fills the table first, then
' paints each label in three group boxes with the colour for the number in the label's name.
' ControlColor checks the text of ChpColor and stores the result in the shared IndexColor field,
' and SetColor reads IndexColor to paint the Color preview control. Option Compare Text makes
' string comparisons with = and Select Case case-insensitive, and the name matching below relies
' on that.
Option Compare Text
Option Explicit On

Imports System.Diagnostics.FileVersionInfo
Imports System.IO.Directory
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Runtime.InteropServices.Marshal

Partial Public Class CFAciColor
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Each label's palette index is the number after "Color" in its name, and Form_Load uses that
	''' number to pick the label's background. Renaming a label therefore changes its colour:
	''' Color128 gives 128, which is "0,76,57".
	''' </summary>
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
	''' <summary>
	''' Color250 to Color255 take table entries 250 to 255, the six greys that rise from 51,51,51 to
	''' 255,255,255.
	''' </summary>
	Friend WithEvents Color255 As System.Windows.Forms.Label
	Friend WithEvents Color254 As System.Windows.Forms.Label
	Friend WithEvents Color253 As System.Windows.Forms.Label
	Friend WithEvents Color252 As System.Windows.Forms.Label
	Friend WithEvents Color251 As System.Windows.Forms.Label
	Friend WithEvents Color250 As System.Windows.Forms.Label

#Region "Méthodes Window Form"

	''' <summary>
	''' Leaves IndexColor holding the index of the last label that was painted successfully, because
	''' each loop uses that field as its scratch variable.
	''' </summary>
	Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim I_Pt As Integer, I_R As Integer, I_G As Integer, I_B As Integer

		Call SetACIColor()	'Rempli la matrice des couleurs

		' A control whose name does not reduce to a number makes CInt throw, and the empty Catch
		' skips it. An index outside the table makes GetACIColor throw and is skipped the same
		' way, so one bad control never stops the rest from being painted.
		For I_Pt = 0 To GrpColorACI.Controls.Count - 1
			Try
				' String.Replace matches case-sensitively even under Option Compare Text, so only
				' names containing "Color" with exactly that casing reduce to a number.
				Me.IndexColor = CInt(GrpColorACI.Controls(I_Pt).Name.Replace("Color", ""))
				Call GetACIColor(Me.IndexColor, I_R, I_G, I_B)
				GrpColorACI.Controls(I_Pt).BackColor = System.Drawing.Color.FromArgb(I_R, I_G, I_B)
			Catch ex As Exception
			End Try
		Next

		' Same pass for the standard-colour group, with the same skip-on-failure rule.
		For I_Pt = 0 To GrpColorStd.Controls.Count - 1
			Try
				Me.IndexColor = CInt(GrpColorStd.Controls(I_Pt).Name.Replace("Color", ""))
				Call GetACIColor(Me.IndexColor, I_R, I_G, I_B)
				GrpColorStd.Controls(I_Pt).BackColor = System.Drawing.Color.FromArgb(I_R, I_G, I_B)
			Catch ex As Exception
			End Try
		Next

		' Same pass for the grey group, whose labels use indexes 250 to 255.
		For I_Pt = 0 To GrpColorGris.Controls.Count - 1
			Try
				Me.IndexColor = CInt(GrpColorGris.Controls(I_Pt).Name.Replace("Color", ""))
				Call GetACIColor(Me.IndexColor, I_R, I_G, I_B)
				GrpColorGris.Controls(I_Pt).BackColor = System.Drawing.Color.FromArgb(I_R, I_G, I_B)
			Catch ex As Exception
			End Try
		Next

	End Sub 'Form_Load

	''' <summary>
	''' Processes pending window messages once the form is first shown, so its painting is handled
	''' right away.
	''' </summary>
	Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs)
		System.Windows.Forms.Application.DoEvents()
	End Sub


	''' <summary>
	''' Looks up the table entry for IntColorIndex and returns its three components through the
	''' ByRef arguments. The table must already be filled by SetACIColor. An index outside 0 to 255
	''' raises an out-of-range exception for the caller to handle. Example: index 11 gives
	''' "255,127,127", so R=255, G=127, B=127.
	''' </summary>
	Private Sub GetACIColor(ByVal IntColorIndex As Integer, ByRef R As Integer, ByRef G As Integer, ByRef B As Integer)
		Dim charSeparators() As Char = {","c}
		Dim acColor() As String

		acColor = ArrayColor(IntColorIndex).Split(charSeparators)
		' Each part is parsed as Int16 and then widened to Integer. A part that is not a number
		' throws, and values from 0 to 255 fit without loss.
		R = Convert.ToInt16(acColor(0))
		G = Convert.ToInt16(acColor(1))
		B = Convert.ToInt16(acColor(2))
	End Sub 'GetACIColor


#End Region
#Region "Propriétés"


	Private m_ACIColor As Integer
	Public Property ACIColor() As Integer
		Get
			Return m_ACIColor
		End Get
		Set(ByVal Value As Integer)
			' Accepts -2 to 255, so the two negative codes that ControlColor uses for DUCALQUE
			' (-1) and DUBLOC (-2) are kept. Anything else, such as 300 or -5, is stored as 0.
			If Value >= -2 And Value <= 255 Then
				m_ACIColor = Value
			Else
				m_ACIColor = 0
			End If
		End Set
	End Property

	Private m_BtnDuCalqueEnabled As Boolean
	Public Property BtnDuCalqueEnabled() As Boolean
		Get
			Return m_BtnDuCalqueEnabled
		End Get
		Set(ByVal Value As Boolean)
			m_BtnDuCalqueEnabled = Value
		End Set
	End Property

	Private m_BtnDuBlocEnabled As Boolean
	Public Property BtnDuBlocEnabled() As Boolean
		Get
			Return m_BtnDuBlocEnabled
		End Get
		Set(ByVal Value As Boolean)
			m_BtnDuBlocEnabled = Value
		End Set
	End Property


#End Region
#Region "Méthodes Diverses"

	''' <summary>
	''' Holds one "R,G,B" string per colour index. It is written only by SetACIColor and read only
	''' by GetACIColor.
	''' </summary>
	Private ArrayColor() As String
	''' <summary>
	''' Entries 0 to 9 are individual colours. From 10 to 249 the entries come in blocks of ten for
	''' one hue. In each block, the even entries step the brightness down through 255, 204, 152, 127
	''' and 76, and each odd entry is a paler version of the even entry before it. Entries 1 and 10
	''' are both 255,0,0.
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

	''' <summary>
	''' The colour index shared by Form_Load, ControlColor and SetColor. A value of 0 or below means
	''' no palette colour is shown in the preview.
	''' </summary>
	Private IndexColor As Integer
	''' <summary>
	''' Updates the preview from ChpColor. Empty text resets the index to 0 and shows the system
	''' Control colour. A named value is mapped to an index. Only an index above 0 is looked up in
	''' the table.
	''' </summary>
	Private Sub SetColor()
		Dim I_R As Integer, I_B As Integer, I_G As Integer

		If ChpColor.Text = "" Then
			Me.IndexColor = 0
			Color.BackColor = System.Drawing.Color.FromName("Control")
			Exit Sub
		ElseIf IsNum(ChpColor.Text) Then
			' Numeric text is not parsed here: the box is rewritten with the current IndexColor.
			' ControlColor should therefore run first to store the typed number, or the box shows
			' the previous index.
			ChpColor.Text = Me.IndexColor.ToString
		Else
			' The text is lowered, but Option Compare Text still lets it match the mixed-case
			' literals, so "colorrouge" selects 1.
			Select Case ChpColor.Text.ToLower
				Case Is = "ColorRouge" : Me.IndexColor = 1
				Case Is = "ColorJaune" : Me.IndexColor = 2
				Case Is = "ColorVert" : Me.IndexColor = 3
				Case Is = "ColorCyan" : Me.IndexColor = 4
				Case Is = "ColorBleu" : Me.IndexColor = 5
				Case Is = "ColorMagenta" : Me.IndexColor = 6
				Case Is = "ColorBlanc" : Me.IndexColor = 7
				' DUCALQUE gives -1, and DUBLOC gives 0 here but -2 in ControlColor. Neither is
				' above 0, so the preview falls back to the Control colour in both methods.
				Case Is = "DUCALQUE" : Me.IndexColor = -1
				Case Is = "DUBLOC" : Me.IndexColor = 0
				' For any other word the index becomes 7. Because 7 is above 0, the step below
				' replaces the Control background with table entry 7, "255,255,255".
				Case Else
					Me.IndexColor = 7
					Color.BackColor = System.Drawing.Color.FromName("Control")
			End Select
		End If

		' Negative codes and 0 have no table colour to show, so only positive indexes are looked
		' up.
		If Me.IndexColor > 0 Then
			Call GetACIColor(Me.IndexColor, I_R, I_G, I_B)
			Color.BackColor = System.Drawing.Color.FromArgb(I_R, I_G, I_B)
		Else
			Color.BackColor = System.Drawing.Color.FromName("Control")
		End If

	End Sub


	''' <summary>
	''' Returns True when ChpColor holds an acceptable colour and stores its index in IndexColor. On
	''' False, IndexColor keeps whatever value it had before.
	''' </summary>
	Private Function ControlColor() As Boolean
		Dim bIsOK As Boolean		'Code Retour de la fonction de contrôle

		With ChpColor
			'**************** Vérif Couleur ****************
			If .Text = "" Then
				Me.IndexColor = 0
				bIsOK = True
			ElseIf IsNum(.Text) Then
				' Numeric text must be above 0 and at most 255. CInt rounds half to even, so
				' "12.6" stores 13 and "12.5" stores 12. Values such as "0" or "300" leave bIsOK
				' at its default False.
				If Convert.ToDouble(.Text) > 0 And Convert.ToDouble(.Text) <= 255 Then
					Me.IndexColor = CInt(.Text)
					bIsOK = True
				End If
			Else
				' Matching is case-insensitive through Option Compare Text, so any casing of the
				' accepted words works.
				Select Case .Text.ToLower
					Case Is = "ColorRouge" : Me.IndexColor = 1 : bIsOK = True
					Case Is = "ColorJaune" : Me.IndexColor = 2 : bIsOK = True
					Case Is = "ColorVert" : Me.IndexColor = 3 : bIsOK = True
					Case Is = "ColorCyan" : Me.IndexColor = 4 : bIsOK = True
					Case Is = "ColorBleu" : Me.IndexColor = 5 : bIsOK = True
					Case Is = "ColorMagenta" : Me.IndexColor = 6 : bIsOK = True
					Case Is = "ColorBlanc" : Me.IndexColor = 7 : bIsOK = True
					Case Is = "DUCALQUE" : Me.IndexColor = -1 : bIsOK = True
					' -2 is the lowest value the ACIColor property keeps, so this code survives
					' being copied into ACIColor.
					Case Is = "DUBLOC" : Me.IndexColor = -2 : bIsOK = True
					' Any unrecognised word is rejected without changing IndexColor.
					Case Else : bIsOK = False
				End Select
			End If
		End With

		Return bIsOK
	End Function 'ControlColor

#End Region

End Class
