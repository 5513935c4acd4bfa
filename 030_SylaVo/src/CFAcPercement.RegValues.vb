' Moves the drilling-tool settings between the current user's registry (keys "SSPERCEMENT" and
' "URL"), the form's private fields and its controls. GetRegValues loads stored values into the
' fields and then calls SetInsPoint and SetValues to show them, so the fields must be filled
' before any control is set. GetValues goes the other way: it reads the controls back into the
' fields and derives the orientation and the dimensions from m_TypeSIA. SetChpValues writes the
' dimension fields back into the text boxes, rescaled. Option Compare Text makes the string
' comparisons in these Select Case blocks case-insensitive, so "od" matches "OD".
Option Compare Text

Imports System
Imports System.Runtime.InteropServices

Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput

Imports MelviBex
Imports ZalbeTra
Imports GarriVia
Imports LorbeNia
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid 'pour usage de la grille

Imports System.Windows.Forms

Imports Microsoft.VisualBasic
Imports Microsoft.Win32

Partial Public Class CFAcPercement
    Inherits System.Windows.Forms.Form

    Private Sub GetRegValues()
        Try
            ' Every registry read passes a fallback value, and that value is used when the entry
            ' is absent. The m_Hld fields and the working fields are loaded from the same
            ' "Longueur", "Largeur" and "Hauteur" entries, but the working height falls back to
            ' 100 where the held height falls back to 1000.
            m_HldLongueur = CSRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPERCEMENT", "Longueur", 100, False)
            m_HldLargeur = CSRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPERCEMENT", "Largeur", 100, False)
            m_HldHauteur = CSRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPERCEMENT", "Hauteur", 1000, False)
            m_HldDiamPbox = CSRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPERCEMENT", "DiamPBOX", 56, False)
            m_HldLongueurPbox = CSRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPERCEMENT", "LongueurPBOX", 200, False)
            m_HldDiamTM = CSRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPERCEMENT", "DiamTM", 100, False)
            m_HldLongueurTM = CSRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPERCEMENT", "LongueurTM", 200, False)
            m_Longueur = CSRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPERCEMENT", "Longueur", 100, False)
            m_Largeur = CSRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPERCEMENT", "Largeur", 100, False)
            m_Hauteur = CSRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPERCEMENT", "Hauteur", 100, False)
            m_OptInsBase = CSRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSPERCEMENT", "OptInsBase", True)
            m_InsertPoint = CSRegistre.GetRegDWORD(RegRootKey.CurrentUser, "SSPERCEMENT", "InsertPoint", 0, False)
            ' Keeps the loaded insert point in a second field, so the value read from the registry
            ' stays available after GetValues overwrites m_InsertPoint with GetInsPoint().
            m_HldInsertPoint = m_InsertPoint
            m_OptSIA = CSRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSPERCEMENT", "OptSIA", True)
            m_OptColor = CSRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSPERCEMENT", "OptColor", False)
            m_TypePer = CSRegistre.GetRegDWORD(RegRootKey.CurrentUser, "SSPERCEMENT", "TypePercement", 2, False)
            m_TransparencyDefault = CSRegistre.GetRegDWORD(RegRootKey.CurrentUser, "SSPERCEMENT", "TransparencyDefault", 80, False)
            ' Order matters: m_TransparencyDefault is read first because it is the fallback for
            ' both per-orientation values. For example, if TransparencyDefault holds 80 and
            ' Transparency_H is absent, m_Transparency_H becomes 80.
            m_Transparency_H = CSRegistre.GetRegDWORD(RegRootKey.CurrentUser, "SSPERCEMENT", "Transparency_H", m_TransparencyDefault, False)
            m_Transparency_V = CSRegistre.GetRegDWORD(RegRootKey.CurrentUser, "SSPERCEMENT", "Transparency_V", m_TransparencyDefault, False)

            m_OptTypeH = CSRegistre.GetRegDWORD(RegRootKey.CurrentUser, "SSPERCEMENT", "OptTypeH", 0, False)
            m_OptTypeV = CSRegistre.GetRegDWORD(RegRootKey.CurrentUser, "SSPERCEMENT", "OptTypeV", 0, False)
            m_TabTypeIndex = CSRegistre.GetRegDWORD(RegRootKey.CurrentUser, "SSPERCEMENT", "TabTypeIndex", 0, False)
            m_CbPboxIndex = CSRegistre.GetRegDWORD(RegRootKey.CurrentUser, "SSPERCEMENT", "PboxIndex", 0, False)
            m_Genre = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "Genre", "S", False)
            m_GenreDim = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "GenreDim", "", False)
            m_DefRefSol = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "DefReference", "cm sur sol brut", False)
            m_RefSolValue = CSRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPERCEMENT", "RefSolValue", 0, False)
            m_RefSolText = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "RefSolText", "cm sur sol brut", False)
            m_PrefixRefSol = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "PrefixRefSol", "bs =", False)
            m_FileDefaut = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "PercementFile", "SSPERDYN_HV", False)
            m_OptHVLayers = CSRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSPERCEMENT", "OptHVLayers", False)
            ' Goes straight into the checkbox rather than into a field, so GetValues reads
            ' OptUseCadNorm.Checked directly to choose the layer source.
            OptUseCadNorm.Checked = CSRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSPERCEMENT", "OptUseCadNorm", True)
            m_OptSetColor = CSRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSPERCEMENT", "OptSetColor", True)
            m_OptInsLayerPer = CSRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSPERCEMENT", "OptInsLayerPer", True)
            m_OptInsLayerEti = CSRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSPERCEMENT", "OptInsLayerEti", True)

            'LAYER NAMES
            m_LayerNamePer_HV = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "LayerPer_HV", "SSPERCEMENT", False)
            ' Each orientation (HV, H, V) has its own three layer names, for the drilling, the
            ' label and the dimension. They are read here, and the colours follow.
            m_LayerNameEti_HV = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "LayerEti_HV", "SSPERCEMENT_ETI", False)
            m_LayerNameCot_HV = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "LayerCot_HV", "SSPERCEMENT_COT", False)

            ' Colour entries are DWORD values. Only the drilling layers get different defaults per
            ' orientation (7, 50, 32); the label and dimension layers all default to 1.
            m_LayerColorPer_HV = CSRegistre.GetRegDWORD(RegRootKey.CurrentUser, "SSPERCEMENT", "LayerColorPer_HV", 7, False)
            m_LayerColorEti_HV = CSRegistre.GetRegDWORD(RegRootKey.CurrentUser, "SSPERCEMENT", "LayerColorEti_HV", 1, False)
            m_LayerColorCot_HV = CSRegistre.GetRegDWORD(RegRootKey.CurrentUser, "SSPERCEMENT", "LayerColorCot_HV", 1, False)


            m_LayerNamePer_H = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "LayerPer_H", "SSPERCEMENT_H", False)
            m_LayerNameEti_H = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "LayerEti_H", "SSPERCEMENT_H_ETI", False)
            m_LayerNameCot_H = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "LayerCot_H", "SSPERCEMENT_H_COT", False)

            m_LayerColorPer_H = CSRegistre.GetRegDWORD(RegRootKey.CurrentUser, "SSPERCEMENT", "LayerColorPer_H", 50, False)
            m_LayerColorEti_H = CSRegistre.GetRegDWORD(RegRootKey.CurrentUser, "SSPERCEMENT", "LayerColorEti_H", 1, False)
            m_LayerColorCot_H = CSRegistre.GetRegDWORD(RegRootKey.CurrentUser, "SSPERCEMENT", "LayerColorCot_H", 1, False)


            m_LayerNamePer_V = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "LayerPer_V", "SSPERCEMENT_V", False)
            m_LayerNameEti_V = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "LayerEti_V", "SSPERCEMENT_V_ETI", False)
            m_LayerNameCot_V = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "LayerCot_V", "SSPERCEMENT_V_COT", False)

            m_LayerColorPer_V = CSRegistre.GetRegDWORD(RegRootKey.CurrentUser, "SSPERCEMENT", "LayerColorPer_V", 32, False)
            m_LayerColorEti_V = CSRegistre.GetRegDWORD(RegRootKey.CurrentUser, "SSPERCEMENT", "LayerColorEti_V", 1, False)
            m_LayerColorCot_V = CSRegistre.GetRegDWORD(RegRootKey.CurrentUser, "SSPERCEMENT", "LayerColorCot_V", 1, False)

            'ALIAS NAMES
            m_AliasNamePer = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "AliasNamePer", "PER_HV", False)
            ' The unsuffixed alias names use the same defaults as the _HV ones but are read from
            ' separate registry entries, so the two sets can differ.
            m_AliasNameEti = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "AliasNameEti", "PER_ETI_HV", False)
            m_AliasNameCot = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "AliasNameCot", "PER_COT_HV", False)

            m_AliasNamePer_HV = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "AliasNamePer_HV", "PER_HV", False)
            m_AliasNameEti_HV = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "AliasNameEti_HV", "PER_ETI_HV", False)
            m_AliasNameCot_HV = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "AliasNameCot_HV", "PER_COT_HV", False)

            m_AliasNamePer_H = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "AliasNamePer_H", "PER_H", False)
            m_AliasNameEti_H = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "AliasNameEti_H", "PER_ETI_H", False)
            m_AliasNameCot_H = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "AliasNameCot_H", "PER_COT_H", False)

            m_AliasNamePer_V = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "AliasNamePer_V", "PER_V", False)
            m_AliasNameEti_V = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "AliasNameEti_V", "PER_ETI_V", False)
            m_AliasNameCot_V = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPERCEMENT", "AliasNameCot_V", "PER_COT_V", False)

            ' The URL entries sit under their own "URL" key rather than "SSPERCEMENT". SetValues
            ' later shows m_UrlPBOX in the link control.
            m_UrlPBOX = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "URL", "UrlPbox", "http://www.pc-tech.ch/produits_p_box.php", False)
            m_UrlSIA = CSRegistre.GetRegSZ(RegRootKey.CurrentUser, "URL", "UrlSIA", "http://www.sia.ch/cf/warendetail.cfm?ID=1764547&Art_ID=D-410/1/2&Lang=f", False)

            'etiquette
            m_StyleTMIndex = CSRegistre.GetRegDWORD(RegRootKey.CurrentUser, "SSPERCEMENT", "StyleTMIndex", 0, False)
            ' Label settings. EtiLandingGap and EtiTextHeight are loaded here, while GetValues
            ' reads back only scale, arrow, break and dogleg from the form.
            m_OptInsEtiquette = CSRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSPERCEMENT", "OptInsEtiquette", False)
            m_EtiScale = CSRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPERCEMENT", "EtiScale", 2, False)
            m_EtiArrowSize = CSRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPERCEMENT", "EtiArrowSize", 40, False)
            m_EtiBreakSize = CSRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPERCEMENT", "EtiBreakSize", 20, False)
            m_EtiDoglegLength = CSRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPERCEMENT", "EtiDoglegLength", 50, False)
            m_EtiLandingGap = CSRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPERCEMENT", "EtiLandingGap", 10, False)
            m_EtiTextHeight = CSRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPERCEMENT", "EtiTextHeight", 50, False)

            ' Runs only after every field has been loaded, because both calls read those fields.
            ' Being inside the Try, any error they raise is also reported by the Catch below.
            SetInsPoint()
            SetValues()

        Catch ex As System.Exception
            ' The error is shown and not rethrown. Fields assigned before the failing call keep
            ' their new values, and the rest keep what they held before.
            MessageBox.Show("Une Erreur c'est produite lors de l'initialisation des valeurs !." + vbCrLf + vbCrLf + "Détail : " + ex.Message, _
                            "GetRegValues Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the form back into the fields. Orientation and dimensions both come from m_TypeSIA, so
    ''' that code must already be set when this runs.
    ''' </summary>
    Private Sub GetValues()

        ' Maps each type code to horizontal or vertical. A code not listed here leaves m_TypePer
        ' as it was.
        Select Case m_TypeSIA
            Case "OD", "ED", "OS", "ES", "OF", "EF" 'type Horizontal
                m_TypePer = TypePer.Horizontal

            Case "OP", "EP"
                m_TypePer = TypePer.Vertical

            Case "TM", "TD", "TS", "TF" 'type Horizontal
                m_TypePer = TypePer.Horizontal

            Case "TP"
                m_TypePer = TypePer.Vertical


            Case "PBOX_H"
                m_TypePer = TypePer.Horizontal

            Case "PBOX_V"
                m_TypePer = TypePer.Vertical

        End Select

        'Dimensions des parties Rect/Cyl
        Select Case m_TypeSIA
            ' Rectangular codes take all three sizes from the text boxes and divide them by
            ' m_ScaleFactor. For example, with a factor of 10, a "1000" entry is stored as 100.
            ' The diameter is zeroed.
            Case "OD", "ED", "OS", "ES", "OF", "EF", "OP", "EP"
                m_Longueur = CtrlValeurs(ChpLongueur.Text, 100) / m_ScaleFactor
                m_Largeur = CtrlValeurs(ChpLargeur.Text, 100) / m_ScaleFactor
                m_Hauteur = CtrlValeurs(ChpHauteur.Text, 100) / m_ScaleFactor
                m_Diametre = 0
            ' Round codes reuse the height box as the diameter and zero the other three sizes.
            Case "TM", "TD", "TS", "TF"
                m_Longueur = 0
                m_Largeur = 0
                m_Hauteur = 0
                m_Diametre = CtrlValeurs(ChpHauteur.Text, 100) / m_ScaleFactor
            ' TP keeps a length and takes the diameter from the height box.
            Case "TP"
                m_Longueur = CtrlValeurs(ChpLongueur.Text, 100) / m_ScaleFactor
                m_Largeur = 0
                m_Hauteur = 0
                m_Diametre = CtrlValeurs(ChpHauteur.Text, 100) / m_ScaleFactor


            ' PBOX_H uses fixed 200 sizes. The diameter comes from the combo value, with 56 as the
            ' second argument, and is not divided by m_ScaleFactor, unlike the text-box sizes.
            Case "PBOX_H"
                m_Longueur = 200
                m_Largeur = 200
                m_Hauteur = 0
                m_Diametre = CtrlValeurs(CbPbox.Value, 56)
            Case "PBOX_V"
                ' PBOX_V takes its length from the text box, scaled like the rectangular sizes,
                ' and keeps the fixed width of 200 and the unscaled combo diameter.
                m_Longueur = CtrlValeurs(ChpLongueur.Text, 100) / m_ScaleFactor
                m_Largeur = 200
                m_Hauteur = 0
                m_Diametre = CtrlValeurs(CbPbox.Value, 56)
        End Select

        ' Called once m_TypePer and the dimension fields have their new values.
        SetTypeStyle()


        'Point d'insertion
        m_PtBaseX = ChpX.Text
        m_PtBaseY = ChpY.Text
        m_PtBaseZ = ChpZ.Text

        m_OptInsBase = OptInsBase.Checked
        m_OptSIA = OptSIA.Checked
        m_OptColor = OptColor.Checked

        m_OptTypeH = OptTypeSIA_H.CheckedIndex
        m_OptTypeV = OptTypeSIA_V.CheckedIndex

        ' The selected tab decides which orientation's transparency is updated below: tab 0 is
        ' horizontal and tab 1 is vertical.
        m_TabTypeIndex = TabType.SelectedTab.Index

        m_CbPboxIndex = CbPbox.SelectedIndex
        m_Genre = CbGenre.Text
        m_GenreDim = ChpGenreDim.Text

        m_TransparencyDefault = ChpTransparencyDefault.Value
        m_TransparencyCurrent = ChpTransparencyCurrent.Value

        ' Only the active orientation's value changes. The track bar is set to match so both
        ' controls show the same number, and any other tab index updates neither value.
        Select Case m_TabTypeIndex
            Case 0
                m_Transparency_H = ChpTransparencyCurrent.Value
                TrbTransparencyCurrent.Value = m_Transparency_H
            Case 1
                m_Transparency_V = ChpTransparencyCurrent.Value
                TrbTransparencyCurrent.Value = m_Transparency_V
        End Select


        'Reference
        Dim refSolValue As Double
        ' TryParse keeps the previous m_RefSolValue when the text is not a number. For example,
        ' "abc" leaves the old value in place, while "12.5" replaces it, parsed with the current
        ' culture.
        If Double.TryParse(ChpRefSolValue.Text, refSolValue) Then m_RefSolValue = refSolValue
        m_RefSolText = ChpRefSolText.Text
        m_PrefixRefSol = ChpPrefixRefSol.Text
        m_FileDefaut = ChpFilePercement.Text
        ' Runs after m_FileDefaut takes the text box value, so it sees the new file name.
        SetChpFilePercement()

        'LAYERS
        If OptUseCadNorm.Checked Then
            ' The layer fields come from one of two sources, chosen by the checkbox that
            ' GetRegValues set from "OptUseCadNorm".
            GetCadNormValues()
        Else
            GetLayersValues()
        End If

        'LAYERS SETTINGS
        m_OptInsLayerPer = OptInsLayerPer.Checked
        m_OptInsLayerEti = OptInsLayerEti.Checked

        ' Stores the insert point chosen on the form. m_HldInsertPoint keeps the value read from
        ' the registry.
        m_InsertPoint = GetInsPoint()

        'ETIQUETTE
        m_StyleTMIndex = CbTMStyle.SelectedIndex
        m_OptInsEtiquette = OptInsEtiquette.Checked
        ' Label sizes are assigned straight from the text boxes with no parse check, unlike the
        ' reference value above.
        m_EtiScale = ChpEtiScale.Text
        m_EtiArrowSize = ChpEtiArrowSize.Text
        m_EtiBreakSize = ChpEtiBreakSize.Text
        m_EtiDoglegLength = ChpEtiDoglegLength.Text

    End Sub

    ''' <summary>
    ''' Pushes the fields into the controls. It is the reverse of GetValues and is called at the end
    ''' of GetRegValues.
    ''' </summary>
    Private Sub SetValues()

        'Point d'insertion
        ChpX.Text = m_PtBaseX.ToString
        ChpY.Text = m_PtBaseY.ToString
        ChpZ.Text = m_PtBaseZ.ToString

        ' Manual coordinates and the pick button are usable only when the base-point option is
        ' off.
        ChpX.Enabled = Not m_OptInsBase
        ChpY.Enabled = Not m_OptInsBase
        ChpZ.Enabled = Not m_OptInsBase
        BtnPickPointBase.Enabled = Not m_OptInsBase

        OptInsBase.Checked = m_OptInsBase

        OptSIA.Checked = m_OptSIA
        OptColor.Checked = m_OptColor


        ChpTransparencyDefault.Value = m_TransparencyDefault

        ' The current transparency follows the orientation in m_TypePer. A value that is neither
        ' Vertical nor Horizontal leaves m_TransparencyCurrent and both controls unchanged.
        Select Case m_TypePer
            Case TypePer.Vertical
                m_TransparencyCurrent = m_Transparency_V
                ChpTransparencyCurrent.Value = m_Transparency_V
                TrbTransparencyCurrent.Value = m_TransparencyCurrent

            Case TypePer.Horizontal
                m_TransparencyCurrent = m_Transparency_H
                ChpTransparencyCurrent.Value = m_TransparencyCurrent
                TrbTransparencyCurrent.Value = m_TransparencyCurrent

        End Select

        OptTypeSIA_H.CheckedIndex = m_OptTypeH
        OptTypeSIA_V.CheckedIndex = m_OptTypeV

        ' Selects the tab by its stored index, so m_TabTypeIndex is expected to be a valid index
        ' into TabType.Tabs. The selected tab is what the block at the end of this method reads.
        TabType.Tabs(m_TabTypeIndex).Selected = True

        CbPbox.SelectedIndex = m_CbPboxIndex
        CbGenre.Text = m_Genre
        ChpGenreDim.Text = m_GenreDim

        ChpRefSolValue.Text = m_RefSolValue.ToString
        ChpRefSolText.Text = m_RefSolText
        ChpPrefixRefSol.Text = m_PrefixRefSol
        ChpDirPercement.Text = m_PercementPath

        ' The file name is placed in the text box before SetChpFilePercement runs, the same order
        ' as in GetValues.
        ChpFilePercement.Text = m_FileDefaut
        SetChpFilePercement()
        OptInsLayerPer.Checked = m_OptInsLayerPer
        OptInsLayerEti.Checked = m_OptInsLayerEti
        LkURL.Value = m_UrlPBOX

        'etiquette
        CbTMStyle.SelectedIndex = m_StyleTMIndex
        OptInsEtiquette.Checked = m_OptInsEtiquette
        ChpEtiScale.Text = m_EtiScale.ToString
        ChpEtiArrowSize.Text = m_EtiArrowSize.ToString
        ChpEtiBreakSize.Text = m_EtiBreakSize.ToString
        ChpEtiDoglegLength.Text = m_EtiDoglegLength.ToString


        ' Only in the SSSnCreEn show status, this runs OptGenre_ValueChanged with the active tab's
        ' option set as the sender and Nothing as the event arguments, so the form reacts as if
        ' that option had just changed.
        If m_ShowStatus = ShowStatusEnum.SSSnCreEn Then
            Select Case TabType.SelectedTab.Index
                Case 0 'Horizontal
                    OptGenre_ValueChanged(Me.OptTypeSIA_H, Nothing)

                Case 1 'Vertical
                    OptGenre_ValueChanged(Me.OptTypeSIA_V, Nothing)

            End Select

        End If


    End Sub

    ''' <summary>
    ''' Shows the dimension fields in the text boxes, multiplied by m_ScaleFactor to undo the
    ''' division in GetValues. For example, a stored 100 with a factor of 10 is shown as "100" times
    ''' 10, that is "1000".
    ''' </summary>
    Private Sub SetChpValues()
        ChpLongueur.Text = (m_Longueur * m_ScaleFactor).ToString
        ChpLargeur.Text = (m_Largeur * m_ScaleFactor).ToString
        ChpHauteur.Text = (m_Hauteur * m_ScaleFactor).ToString

        ' For the round codes and TP, the height box shows the diameter, replacing the height
        ' written just above. Rectangular and PBOX codes keep the three plain sizes.
        Select Case m_TypeSIA
            Case "OD", "ED", "OS", "ES", "OF", "EF", "OP", "EP"

            Case "TM", "TD", "TS", "TF"
                ChpHauteur.Text = (m_Diametre * m_ScaleFactor).ToString
            Case "TP"
                ChpHauteur.Text = (m_Diametre * m_ScaleFactor).ToString
            Case "PBOX_H"

            Case "PBOX_V"

        End Select



        'Point d'insertion
        ChpX.Text = m_PtBaseX.ToString
        ChpY.Text = m_PtBaseY.ToString
        ChpZ.Text = m_PtBaseZ.ToString


    End Sub

End Class
'EOF
