' Manages a drawing-configuration form: it shows help text for the numeric setting fields, saves
' and reloads an XML file of drawing system variables plus a text style, and keeps the text-style
' fields and font combos in step. Saving calls GetValues, divides the length-like values by
' m_ScaleFactor and serializes a ConfigureItem. Loading multiplies the same values back, then
' calls GetTexteStyleItem and SetValues. The text-style routines share the m_Cur* and m_Text*
' fields with the font-combo selection handler, which overwrites the current file name, big-font
' name and typeface whenever a font is selected. For that reason the style combo index is always
' set after the font is selected. Option Compare Text makes every = and Select Case string
' comparison in this class case-insensitive.
Option Compare Text

Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports System.IO
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports LorbeNia
Imports MelviBex

Partial Public Class CFAcDwgConfigure
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows a help text in LblRemarques for the field under the mouse, chosen by the control's
    ''' Name. Several controls share one text, such as the X and Y parts of one variable, or all
    ''' three INSBASE parts.
    ''' </summary>
    Private Sub Chp_MouseHover(sender As Object, e As EventArgs) Handles ChpGRIDUNITY.MouseHover _
        , ChpGRIDUNITX.MouseHover _
        , ChpLIMMAXY.MouseHover _
        , ChpLIMMAXX.MouseHover _
        , ChpLIMMINY.MouseHover _
        , ChpLIMMINX.MouseHover _
        , ChpSNAPUNITY.MouseHover _
        , ChpSNAPUNITX.MouseHover _
        , ChpINSBASEY.MouseHover _
        , ChpINSBASEX.MouseHover _
        , ChpINSBASEZ.MouseHover _
        , ChpLTSCALE.MouseHover _
        , ChpTEXTQLTY.MouseHover _
        , ChpTextSize.MouseHover _
        , ChpTextAngleOblique.MouseHover _
        , ChpTextExpension.MouseHover _
        , ChpPDSIZE.MouseHover
        ' DirectCast throws if any control added to the Handles list is not an UltraTextEditor.
        Dim NameCorrespondant As String = (DirectCast(sender, Infragistics.Win.UltraWinEditors.UltraTextEditor)).Name

        ' Because of Option Compare Text this match ignores case. A name with no Case leaves the
        ' previous label text in place.
        Select Case NameCorrespondant
            Case "ChpGRIDUNITX", "ChpGRIDUNITY"
                LblRemarques.Text = "GRIDUNIT : Indique l'espacement de grille (X et Y) dans la fenêtre active."
            Case "ChpSNAPUNITX", "ChpSNAPUNITY"
                LblRemarques.Text = "SNAPUNIT : Définit l'espacement d'accrochage de la fenêtre courante. SiSNAPSTYL a pour valeur 1, AutoCAD ajuste automatiquement la valeur X de SNAPUNIT pour appliquer la résolution isométrique."
            Case "ChpLIMMINX", "ChpLIMMINY"
                LblRemarques.Text = "LIMMIN : Enregistre les limites inférieures gauches du dessin pour l'espace courant, exprimées en coordonnées générales. LIMMIN est en lecture seule lorsque l'espace papier est actif et que l'arrière-plan et les marges du papier sont affichés."
            Case "ChpLIMMAXX", "ChpLIMMAXY"
                LblRemarques.Text = "LIMMAX : Enregistre les limites supérieures droites du dessin pour l'espace courant, exprimées en coordonnées générales. LIMMAX est en lecture seule lorsque l'espace papier est actif et que l'arrière-plan et les marges du papier sont affichés."
            Case "ChpINSBASEX", "ChpINSBASEY", "ChpINSBASEZ"
                LblRemarques.Text = "INSBASE : Stocke le point de base d'insertion défini par la commandeBASE, exprimé en tant que coordonnée SCU pour l'espace courant."
            Case "ChpPDSIZE"
                LblRemarques.Text = "PDSIZE : Définit la taille d'affichage des objets point."
            Case "ChpLTSCALE"
                LblRemarques.Text = "LTSCALE : Définit le facteur d'échelle général des types de ligne. Le facteur d'échelle ne peut pas être nul."
            Case "ChpTEXTQLTY"
                LblRemarques.Text = "TEXTQLTY : Définit la finesse des contours de texte pour les polices TrueType pendant le traçage et le rendu. Avec la valeur 0, rien n'est fait pour affiner l'apparence du texte, tandis qu'avec la valeur 100, elle est affinée au maximum. Les plus basses réduisent la résolution et augmentent la vitesse du traçage. Les valeurs plus élevées augmentent la résolution et réduisent la vitesse de traçage."
            Case "ChpTextSize"
                LblRemarques.Text = $"Définit la taille du texte en fonction de la valeur entrée. Si vous entrez 0.0, AutoCAD vous demande d'indiquer la taille de texte chaque fois que vous entrez du texte en utilisant ce style. Si vous entrez une taille supérieure à 0.0, cette taille est appliquée à ce style. Les polices TrueType peuvent apparaître avec une taille inférieure à celle des polices SHX, même si la valeur de taille entrée est identique. {vbCrLf}{vbCrLf}                                     Remarque  la hauteur de texte que vous indiquez peut ne pas être représentée de façon exacte par les lettres majuscules des polices TrueType fournies avec AutoCAD. Voir la section Utilisation de styles de texte dans le Manuel d'utilisation."
            Case "ChpTextExpension"
                LblRemarques.Text = "Définit l'espacement des caractères. Entrez une valeur inférieure à 1.0 pour condenser le texte. Entrez une valeur supérieure à 1.0 pour l'étendre."
            Case "ChpTextAngleOblique"
                LblRemarques.Text = "Définit l'angle d'inclinaison du texte. Entrez une valeur comprise entre -85 et 85 pour incliner les caractères."
        End Select
    End Sub

    ''' <summary>
    ''' Clears the help text whenever the mouse leaves any of the fields served by the hover
    ''' handler. The Handles lists of the two handlers cover the same controls.
    ''' </summary>
    Private Sub Chp_MouseLeave(sender As Object, e As EventArgs) Handles ChpGRIDUNITY.MouseLeave _
        , ChpGRIDUNITX.MouseLeave _
        , ChpLIMMAXY.MouseLeave _
        , ChpLIMMAXX.MouseLeave _
        , ChpLIMMINY.MouseLeave _
        , ChpLIMMINX.MouseLeave _
        , ChpSNAPUNITY.MouseLeave _
        , ChpSNAPUNITX.MouseLeave _
        , ChpINSBASEY.MouseLeave _
        , ChpINSBASEX.MouseLeave _
        , ChpINSBASEZ.MouseLeave _
        , ChpLTSCALE.MouseLeave _
        , ChpTEXTQLTY.MouseLeave _
        , ChpTextSize.MouseLeave _
        , ChpTextAngleOblique.MouseLeave _
        , ChpTextExpension.MouseLeave _
        , ChpPDSIZE.MouseLeave
        LblRemarques.Text = ""
    End Sub

    ''' <summary>
    ''' Asks for confirmation before writing. The second button (No) is the default, so pressing
    ''' Enter does not overwrite the file.
    ''' </summary>
    Private Sub BtnSaveConfiguration_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Dim rep As System.Windows.Forms.DialogResult = MessageBox.Show("Voulez-vous vraiment sauver les valeurs en cours dans le fichier de configuration ?",
                                                                       "Sauver dans un fichier",
                                                                       MessageBoxButtons.YesNo,
                                                                       MessageBoxIcon.Question,
                                                                       MessageBoxDefaultButton.Button2)
        ' Any answer other than Yes, including closing the dialog, leaves the file untouched.
        If rep <> Windows.Forms.DialogResult.Yes Then Exit Sub
        SaveConfig()
    End Sub

    ''' <summary>
    ''' Builds a ConfigureItem from the m_ fields refreshed by GetValues and writes it as XML to the
    ''' path in ChpFileXML. Grid, snap, limits, LTSCALE and PDSIZE are divided by m_ScaleFactor; the
    ''' INSBASE values and the flags are stored as they are. With m_ScaleFactor = 12 and m_GRIDUNITX
    ''' = 24, for example, the file gets GRIDUNITX = 2. BtnDefault_Click multiplies by 12 to get 24
    ''' again.
    ''' </summary>
    Private Sub SaveConfig()
        Dim mySerializer As New System.Xml.Serialization.XmlSerializer(GetType(ConfigureItem))
        Dim myConfigItem As New ConfigureItem
        Try
            '*** Utilise les variables de départ en unité configuré
            '*** Ces variables sont stockées en FT_UNITS ( * (1 / m_ScaleFactor)) car le dessin est en FT_UNITS
            GetValues()

            '*** Utilise les variables de départ en unité configuré
            '*** Ces variables sont stockées en FT_UNITS
            myConfigItem.ATTDIA = m_ATTDIA
            ' Dialog, coordinate-display and unit settings are copied without scaling.
            myConfigItem.CMDDIA = m_CMDDIA
            myConfigItem.FILEDIA = m_FILEDIA
            myConfigItem.COORDS = m_COORDS

            myConfigItem.LUNITS = m_LUNITS
            myConfigItem.AUNITS = m_AUNITS
            myConfigItem.LUPREC = m_LUPREC
            myConfigItem.AUPREC = m_AUPREC

            ' Each division here is paired with a multiplication in BtnDefault_Click. A value
            ' added on one side needs the matching conversion on the other, or it drifts by the
            ' scale factor on every save-and-load round trip.
            myConfigItem.GRIDUNITX = m_GRIDUNITX / m_ScaleFactor
            myConfigItem.GRIDUNITY = m_GRIDUNITY / m_ScaleFactor

            myConfigItem.SNAPUNITX = m_SNAPUNITX / m_ScaleFactor
            myConfigItem.SNAPUNITY = m_SNAPUNITY / m_ScaleFactor

            myConfigItem.LIMMINX = m_LIMMINX / m_ScaleFactor
            myConfigItem.LIMMINY = m_LIMMINY / m_ScaleFactor

            myConfigItem.LIMMAXX = m_LIMMAXX / m_ScaleFactor
            myConfigItem.LIMMAXY = m_LIMMAXY / m_ScaleFactor

            ' The insertion base is not scaled, either here or on load.
            myConfigItem.INSBASEX = m_INSBASEX
            myConfigItem.INSBASEY = m_INSBASEY
            myConfigItem.INSBASEZ = m_INSBASEZ

            myConfigItem.LTSCALE = m_LTSCALE / m_ScaleFactor

            myConfigItem.PDMODE = m_PDMODE
            myConfigItem.PDSIZE = m_PDSIZE / m_ScaleFactor

            myConfigItem.TEXTFILL = m_TEXTFILL
            myConfigItem.QTEXTMODE = m_QTEXTMODE
            myConfigItem.MIRRTEXT = m_MIRRTEXT
            myConfigItem.TEXTQLTY = m_TEXTQLTY

            ' m_TextStyleItem is serialized as it stands. SetTexteStyleItem must have refreshed it
            ' from the controls beforehand, or the text settings saved are the last ones loaded.
            myConfigItem.TextStyle = m_TextStyleItem

            '*** Sauver la configuration
            If ChpFileXML.Text = "" Then ChpFileXML.Text = CsFileFolder.AddDirSep(m_SupportPath) & "XmlConfigure\DwgCfgDefault.xml"
            ' An empty ChpFileXML is first replaced with the default file under m_SupportPath.
            ' GetDirectoryName returns an empty string when the text is a bare file name.
            m_DirXmlConfigue = System.IO.Path.GetDirectoryName(ChpFileXML.Text)
            ' A bare file name, such as "Mine.xml", is placed under the XmlConfigure folder of the
            ' current support path, and the full path is written back to the field.
            If m_DirXmlConfigue = "" Then
                m_DirXmlConfigue = CsFileFolder.AddDirSep(CsFileFolder.GetCurrentSupportPath & "\XmlConfigure")
                ChpFileXML.Text = System.IO.Path.Combine(m_DirXmlConfigue, ChpFileXML.Text)
            End If
            ' Creates the target folder if needed, so that opening the FileStream does not fail on
            ' a missing directory.
            If Not System.IO.Directory.Exists(m_DirXmlConfigue) Then System.IO.Directory.CreateDirectory(m_DirXmlConfigue)

            ' FileMode.Create truncates an existing file, so the previous configuration is
            ' replaced, not merged.
            Dim myWriter As New System.IO.FileStream(ChpFileXML.Text, System.IO.FileMode.Create)
            mySerializer.Serialize(myWriter, myConfigItem)
            myWriter.Close()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions are caught here. File-system and serialization
            ' exceptions propagate out of SaveConfig.
            System.Windows.Forms.MessageBox.Show("Une Erreur c'est produite lors de l'enregistrement de la Configuration !." & vbCrLf & vbCrLf & ex.Message, "Enregistre la Configuration", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the configuration from the XML file named in ChpFileXML and pushes it into the m_
    ''' fields and the controls. An empty path does nothing, and a missing file only shows a
    ''' warning.
    ''' </summary>
    Private Sub BtnDefault_Click(sender As Object, e As EventArgs) Handles BtnDefault.Click
        Dim myStream As System.IO.FileStream = Nothing
        If ChpFileXML.Text <> "" Then
            If System.IO.File.Exists(ChpFileXML.Text) Then
                Try
                    ' The stream is declared outside the Try so that Finally can close it on every
                    ' path, including the Exit Sub in each Catch.
                    myStream = New System.IO.FileStream(ChpFileXML.Text, System.IO.FileMode.Open)
                    Dim mySerializer As New System.Xml.Serialization.XmlSerializer(GetType(ConfigureItem))
                    ' A malformed or mismatched XML file makes Deserialize throw
                    ' InvalidOperationException, which the second Catch reports.
                    Dim myConfigItem = DirectCast(mySerializer.Deserialize(myStream), ConfigureItem)

                    '*** met dans les variables en unité dessin
                    '*** Ces variables sont en FT_UNITS
                    m_ATTDIA = myConfigItem.ATTDIA
                    m_CMDDIA = myConfigItem.CMDDIA
                    m_FILEDIA = myConfigItem.FILEDIA
                    m_COORDS = myConfigItem.COORDS

                    m_LUNITS = myConfigItem.LUNITS
                    m_AUNITS = myConfigItem.AUNITS
                    m_LUPREC = myConfigItem.LUPREC
                    m_AUPREC = myConfigItem.AUPREC

                    ' Converts stored values back to drawing units by multiplying by
                    ' m_ScaleFactor, the inverse of the division in SaveConfig.
                    m_GRIDUNITX = myConfigItem.GRIDUNITX * m_ScaleFactor
                    m_GRIDUNITY = myConfigItem.GRIDUNITY * m_ScaleFactor

                    m_SNAPUNITX = myConfigItem.SNAPUNITX * m_ScaleFactor
                    m_SNAPUNITY = myConfigItem.SNAPUNITY * m_ScaleFactor

                    m_LIMMINX = myConfigItem.LIMMINX * m_ScaleFactor
                    m_LIMMINY = myConfigItem.LIMMINY * m_ScaleFactor

                    m_LIMMAXX = myConfigItem.LIMMAXX * m_ScaleFactor
                    m_LIMMAXY = myConfigItem.LIMMAXY * m_ScaleFactor

                    m_INSBASEX = myConfigItem.INSBASEX
                    m_INSBASEY = myConfigItem.INSBASEY
                    m_INSBASEZ = myConfigItem.INSBASEZ

                    m_LTSCALE = myConfigItem.LTSCALE * m_ScaleFactor

                    m_PDMODE = myConfigItem.PDMODE
                    m_PDSIZE = myConfigItem.PDSIZE * m_ScaleFactor

                    m_TEXTFILL = myConfigItem.TEXTFILL
                    m_QTEXTMODE = myConfigItem.QTEXTMODE
                    m_MIRRTEXT = myConfigItem.MIRRTEXT
                    m_TEXTQLTY = myConfigItem.TEXTQLTY

                    ' In VB a Nothing string compares equal to String.Empty, so a missing or empty
                    ' style name becomes "STANDARD".
                    myConfigItem.TextStyle.Name = ConvertNullString(myConfigItem.TextStyle.Name, "STANDARD")
                    m_TextStyleItem = myConfigItem.TextStyle

                    myConfigItem = Nothing


                    ' GetTexteStyleItem must run after m_TextStyleItem is assigned, because it
                    ' reads that field to fill the text controls.
                    GetTexteStyleItem()
                    SetValues()

                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    System.Windows.Forms.MessageBox.Show("Une Erreur c'est produite lors de la lecture du fichier de Configuration par défaut !." & vbCrLf & vbCrLf & ex.Message, "Fichier de Configuration par défaut", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Catch ex As System.InvalidOperationException
                    System.Windows.Forms.MessageBox.Show("Une Erreur c'est produite lors de la lecture du fichier de Configuration par défaut !." & vbCrLf & vbCrLf & ex.Message, "Fichier de Configuration par défaut", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Finally
                    If myStream IsNot Nothing Then myStream.Close()
                End Try
            Else
                System.Windows.Forms.MessageBox.Show("Le Fichier de configuration <" & ChpFileXML.Text & "> n'exite pas !." & vbCrLf & vbCrLf & "Contrôlez le dossier support SELREVEL.", "Fichier de Configuration par défaut", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Option 0 stores the current size in Tag, then zeroes and disables the field. Options 1 and 2
    ''' re-enable it and restore the size from Tag, so the number survives a round trip through
    ''' option 0. Only the unit label differs between 1 and 2.
    ''' </summary>
    Private Sub OptPDSIZE_ValueChanged(sender As Object, e As EventArgs) Handles OptPDSIZE.ValueChanged

        Select Case OptPDSIZE.CheckedIndex
            Case 0
                ChpPDSIZE.Tag = ChpPDSIZE.Value
                ChpPDSIZE.Value = 0
                ChpPDSIZE.Enabled = False
                LblPDSIZEUNIT.Text = ""
            Case 1
                ChpPDSIZE.Enabled = True
                ChpPDSIZE.Value = ChpPDSIZE.Tag
                LblPDSIZEUNIT.Text = "Unité"
            Case 2
                ChpPDSIZE.Enabled = True
                ChpPDSIZE.Value = ChpPDSIZE.Tag
                LblPDSIZEUNIT.Text = "%"
        End Select
    End Sub

    ''' <summary>
    ''' Copies the selected item's picture onto the combo itself, so that the closed combo shows the
    ''' chosen point style.
    ''' </summary>
    Private Sub CbPDMODE_ValueChanged(sender As Object, e As EventArgs) Handles CbPDMODE.ValueChanged
        CbPDMODE.Appearance.Image = CbPDMODE.SelectedItem.Appearance.Image
    End Sub

    ''' <summary>
    '''Sélectionne l'item dans PoliceStyle
    ''' </summary>
    Private Sub CbPoliceNamesSelectItem(ByVal sItem As String, NoFoundSelect As String)
        ' p records the fallback item (NoFoundSelect) if it is seen during the scan, before any
        ' exit.
        Dim p As Infragistics.Win.ValueListItem = Nothing
        Dim ItemTrouve As Boolean
        Dim i As Infragistics.Win.ValueListItemEnumerator = CbPoliceNames.Items.GetEnumerator
        ' Stops at the first display text equal to sItem, ignoring case through Option Compare
        ' Text. For example, "arial" matches "Arial".
        While i.MoveNext
            Dim item = i.Current
            '*** Pour le et au cas ou non trouvé
            If item.DisplayText = NoFoundSelect Then p = item
            If item.DisplayText = sItem Then
                CbPoliceNames.SelectedItem = item
                ItemTrouve = True
                Exit While
            End If
        End While
        CbPoliceNames.Enabled = True
        ' If no match is found, the fallback item is selected when present. Otherwise the combo is
        ' disabled and its current selection is left as it was.
        If ItemTrouve = False Then
            If Not p Is Nothing Then
                CbPoliceNames.SelectedItem = p
            Else
                CbPoliceNames.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    '''Sélectionne l'item dans TextStyles
    ''' </summary>
    Private Sub CbTextStylesSelectItem(ByVal sItem As String, NoFoundSelect As String)
        ' Same search-and-fallback logic as CbPoliceNamesSelectItem, applied to the text style
        ' combo.
        Dim p As Infragistics.Win.ValueListItem = Nothing
        Dim ItemTrouve As Boolean
        Dim i As Infragistics.Win.ValueListItemEnumerator = CbTextStyles.Items.GetEnumerator
        While i.MoveNext
            Dim item = i.Current
            '*** Pour le et au cas ou non trouvé
            If item.DisplayText = NoFoundSelect Then p = item
            If item.DisplayText = sItem Then
                CbTextStyles.SelectedItem = item
                ItemTrouve = True
                Exit While
            End If
        End While
        CbTextStyles.Enabled = True
        If ItemTrouve = False Then
            If Not p Is Nothing Then
                CbTextStyles.SelectedItem = p
            Else
                CbTextStyles.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads the AutoCAD text style named m_CurTextStyle into the m_Text* and m_Cur* fields and
    ''' shows it in the controls. The obliquing angle is converted from radians to degrees, and bits
    ''' 4 and 2 of the flags become the reverse and reflect options.
    ''' </summary>
    Private Sub GetTexteStyle()

        Dim myTextStyle = LorbeNia.CsTextStyle.GetTextStyle(m_CurTextStyle)

        m_CurFileName = myTextStyle.FileName
        ' A file name with no extension and a font with no typeface is treated as an AutoCAD shape
        ' font, so "txt" becomes "txt.shx".
        Dim ExtIsEmpty As Boolean = System.IO.Path.GetExtension(m_CurFileName) = ""
        Dim fontDesc = myTextStyle.Font
        If ExtIsEmpty And fontDesc.TypeFace = "" Then
            m_CurFileName &= ".shx"
        End If

        With myTextStyle
            m_TextHeigth = .TextSize
            m_TextVertical = .IsVertical
            m_TextAngle = MelviBex.CsAcFunctions.RadToDeg(.ObliquingAngle)
            m_TextExpand = .XScale

            '*** Bits indiquant si le texte est d'orientation verticale, inversé ou réfléchi
            m_TextFlagBits = .FlagBits
            ' Flag bit 4 gives the reverse option and bit 2 gives the reflect option. A FlagBits
            ' of 6 turns on both.
            m_TextReverse = IIf((m_TextFlagBits And 4) = 4, True, False)
            m_TextReflet = IIf((m_TextFlagBits And 2) = 2, True, False)
        End With

        ChpTextSize.Text = String.Format("{0:0.00}", m_TextHeigth)
        ChpTextAngleOblique.Text = String.Format("{0:0.00}", m_TextAngle)
        ChpTextExpension.Text = String.Format("{0:0.00}", m_TextExpand)
        OptReflet.Checked = m_TextReflet
        OptReverse.Checked = m_TextReverse

        ' InfragisticsCasModes holds the same font descriptor as fontDesc. Its Bold and Italic are
        ' combined into m_PoliceStyle as 1, 2 or 3.
        Dim InfragisticsCasModes = myTextStyle.Font
        ' The comparison ignores case, so ".shx" and ".SHX" both take this branch.
        If m_CurFileName.EndsWith(".shx", StringComparison.OrdinalIgnoreCase) Then
            ' Shape fonts have no typeface or styles, so the style combo is emptied and disabled.
            m_CurPoliceName = m_CurFileName
            m_CurTypeFace = ""
            m_CurBigFontFileName = myTextStyle.BigFontFileName
            CbPoliceStyle.Enabled = False
            CbPoliceStyle.Items.Clear()
        Else
            Dim monStyle As Integer = 0
            m_CurPoliceName = InfragisticsCasModes.TypeFace
            m_CurTypeFace = InfragisticsCasModes.TypeFace
            m_CurBigFontFileName = myTextStyle.BigFontFileName
            If InfragisticsCasModes.Bold Then monStyle = monStyle Or 1
            If InfragisticsCasModes.Italic Then monStyle = monStyle Or 2
            m_PoliceStyle = monStyle
        End If

        '*** Sélectionne l'item dans PoliceStyle
        '*** Exécute SelectionChanged de CbPoliceNames ainsi l'item de CbPoliceStyle est lui auusi sélectionné
        CbPoliceNamesSelectItem(m_CurPoliceName, "ARIAL")

        ' Keeps the index within range: the stored style is used only when it is smaller than the
        ' item count. With 4 items a style of 3 selects index 3; with 1 item a style of 2 falls
        ' back to index 0.
        If Not CbPoliceStyle.Items.Count <= m_PoliceStyle Then
            CbPoliceStyle.SelectedIndex = m_PoliceStyle
        Else
            CbPoliceStyle.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' The reverse of GetTexteStyleItem: reads the text controls and builds a new m_TextStyleItem,
    ''' which SaveConfig then serializes.
    ''' </summary>
    Private Sub SetTexteStyleItem()

        m_CurTextStyle = ConvertNullString(CbTextStyles.Text, "STANDARD")

        '*** Récupère la police dans les controles d'affichage
        m_CurPoliceName = CbPoliceNames.Text

        m_PoliceStyle = CbPoliceStyle.SelectedIndex


        '*** Récupère le texte dans les controles d'affichage
        m_TextHeigth = ChpTextSize.Text
        m_TextVertical = OptVertical.Checked
        m_TextAngle = ChpTextAngleOblique.Text
        m_TextExpand = ChpTextExpension.Text
        m_TextReverse = OptReverse.Checked
        m_TextReflet = OptReflet.Checked

        ' Only bits 4 and 2 are changed; any other bits already in m_TextFlagBits are kept. For
        ' example, 6 with reverse cleared becomes 6 And Not 4 = 2.
        If m_TextReverse Then
            m_TextFlagBits = m_TextFlagBits Or 4
        Else
            m_TextFlagBits = m_TextFlagBits And (Not 4)
        End If

        If m_TextReflet Then
            m_TextFlagBits = m_TextFlagBits Or 2
        Else
            m_TextFlagBits = m_TextFlagBits And (Not 2)
        End If

        m_TextStyleItem = New TextStyleItem
        With m_TextStyleItem
            .Name = m_CurTextStyle
            .FileName = m_CurFileName
            .BigFontFileName = m_CurBigFontFileName
            .FlagBits = m_TextFlagBits
            .IsVertical = m_TextVertical
            ' Degrees are stored as radians: 15 degrees gives about 0.2618.
            .ObliquingAngle = m_TextAngle * System.Math.PI / 180
            .TextSize = m_TextHeigth
            .XScale = m_TextExpand

            ' Shape fonts are stored with an empty typeface and no bold or italic. TrueType fonts
            ' take their bold and italic from bits 1 and 2 of m_PoliceStyle.
            If m_CurPoliceName.EndsWith(".shx", StringComparison.OrdinalIgnoreCase) Then
                .IsShapeFile = False
                .PriorSize = 20
                .TypeFace = ""
                .Bold = False
                .Italic = False
                .CharacterSet = 0
                .PitchAndFamily = 0
            Else
                .IsShapeFile = False
                .PriorSize = 20
                .TypeFace = m_CurTypeFace
                .Bold = IIf((m_PoliceStyle And 1) = 1, True, False)
                .Italic = IIf((m_PoliceStyle And 2) = 2, True, False)
                .CharacterSet = 0
                .PitchAndFamily = 0

            End If
        End With

    End Sub

    ''' <summary>
    ''' Returns DefautValue when Value is empty. Under VB string equality this is also the case when
    ''' Value is Nothing.
    ''' </summary>
    Private Function ConvertNullString(ByVal Value As String, ByVal DefautValue As String) As String
        If Value = String.Empty Then Value = DefautValue
        Return Value
    End Function


    ''' <summary>
    ''' Copies m_TextStyleItem into the working m_ fields and the text controls, mirroring
    ''' GetTexteStyle but reading the serialized item instead of the drawing.
    ''' </summary>
    Private Sub GetTexteStyleItem()
        '*** Récupère le Style de texte en cours
        With m_TextStyleItem

            m_CurTextStyle = ConvertNullString(.Name, "STANDARD")
            m_CurFileName = .FileName
            m_CurBigFontFileName = .BigFontFileName
            m_TextFlagBits = .FlagBits
            m_TextVertical = .IsVertical
            m_TextAngle = MelviBex.CsAcFunctions.RadToDeg(.ObliquingAngle)
            m_TextHeigth = .TextSize
            m_TextExpand = .XScale

            m_TextReverse = IIf((m_TextFlagBits And 4) = 4, True, False)
            m_TextReflet = IIf((m_TextFlagBits And 2) = 2, True, False)

            m_CurTypeFace = .TypeFace
            m_PoliceStyle = 0
            If .Bold Then m_PoliceStyle = m_PoliceStyle Or 1
            If .Italic Then m_PoliceStyle = m_PoliceStyle Or 2

            ' The default String.EndsWith and Replace are case-sensitive and are not affected by
            ' Option Compare Text. A TrueType name such as "Arial.ttf" becomes "Arial", to match a
            ' font entry's display text.
            If m_CurFileName.EndsWith("shx") Then
                m_CurPoliceName = m_CurFileName
            Else
                m_CurPoliceName = m_CurFileName.Replace(".ttf", "")
            End If

        End With

        '*** Affiche le Style de texte en cours ***'
        CbTextStyles.Text = m_CurTextStyle
        ChpTextSize.Text = String.Format("{0:0.00}", m_TextHeigth)
        ChpTextAngleOblique.Text = String.Format("{0:0.00}", m_TextAngle)
        ChpTextExpension.Text = String.Format("{0:0.00}", m_TextExpand)
        OptReflet.Checked = m_TextReflet
        OptReverse.Checked = m_TextReverse

        '*** Affiche la police Type de texte qui cette dans m_textstyle. ***'
        CbPoliceNamesSelectItem(m_CurPoliceName, "ARIAL")

        If Not CbPoliceStyle.Items.Count <= m_PoliceStyle Then
            CbPoliceStyle.SelectedIndex = m_PoliceStyle
        Else
            CbPoliceStyle.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Refills the style combo for the chosen font and sets the current font fields. A FontFamily
    ''' item is a TrueType font whose file name is taken as its name plus ".ttf". Any other item's
    ''' DataValue text is used directly as the file name.
    ''' </summary>
    Private Sub CbPoliceNames_SelectionChanged(sender As Object, e As EventArgs) Handles CbPoliceNames.SelectionChanged
        Dim PoliceStyleCombo As Infragistics.Win.UltraWinEditors.UltraComboEditor = CbPoliceStyle
        PoliceStyleCombo.Items.Clear()

        '*** List les Styles associé à la police *** ' 
        If TypeOf CbPoliceNames.SelectedItem.DataValue Is System.Drawing.FontFamily Then
            Dim FontFamily As System.Drawing.FontFamily = DirectCast(CbPoliceNames.SelectedItem.DataValue, System.Drawing.FontFamily)

            Dim Reg As Boolean = FontFamily.IsStyleAvailable(Drawing.FontStyle.Regular)
            Dim Bold As Boolean = FontFamily.IsStyleAvailable(Drawing.FontStyle.Bold)
            Dim Ita As Boolean = FontFamily.IsStyleAvailable(Drawing.FontStyle.Italic)
            Dim UnLi As Boolean = FontFamily.IsStyleAvailable(Drawing.FontStyle.Underline)
            Dim Barr As Boolean = FontFamily.IsStyleAvailable(Drawing.FontStyle.Strikeout)

            '*** List les Styles associé à la police *** ' 
            If Reg = True Then PoliceStyleCombo.Items.Add(0, "Standard")
            ' Each item's data value is the style bit mask, but callers select by position.
            ' Positions line up with the mask only when all four styles are listed.
            If Bold = True Then PoliceStyleCombo.Items.Add(1, "Gras")
            If Ita = True Then PoliceStyleCombo.Items.Add(2, "Italique")
            ' The combined entry is added only when both bold and italic exist. An underline or
            ' strikeout result does not add an entry.
            If Bold = True And Ita = True Then PoliceStyleCombo.Items.Add(3, "Gras Italique")

            m_CurPoliceName = FontFamily.Name
            m_CurFileName = FontFamily.Name & ".ttf"
            m_CurBigFontFileName = ""
            m_CurTypeFace = FontFamily.Name

        Else
            m_CurPoliceName = CbPoliceNames.SelectedItem.DataValue.ToString
            m_CurFileName = m_CurPoliceName
            m_CurBigFontFileName = ""
            m_CurTypeFace = ""

        End If
        ' Clearing the style combo drops the previous selection, so the first listed style becomes
        ' the default for the new font.
        PoliceStyleCombo.SelectedIndex = 0
        '*** Pas de style sur les polices Autocad *** ' 
        CbPoliceStyle.Enabled() = (CbPoliceNames.Text.EndsWith(".shx")) = False
    End Sub

    ''' <summary>
    ''' Tracks the chosen text style name. With no selection it becomes "Standard", which still
    ''' matches "STANDARD" in this class's = comparisons because of Option Compare Text.
    ''' </summary>
    Private Sub CbTextStyles_SelectionChanged(sender As Object, e As EventArgs) Handles CbTextStyles.SelectionChanged
        If CbTextStyles.SelectedItem Is Nothing Then
            m_CurTextStyle = "Standard"
        Else
            m_CurTextStyle = CbTextStyles.SelectedItem.DisplayText
        End If
    End Sub


End Class
