' Moves the percement form's settings between the per-user registry, private fields and the form's
' controls. GetRegValues reads every setting from the "SSPERCEMENT" and "URL" keys, falling back
' to a built-in default when an entry is absent, and then pushes the loaded fields into the
' controls through SetInsPoint and SetValues. GetValues goes the other way: it reads the controls
' back into the same fields, derives horizontal or vertical from the m_TypeSIA code and converts
' displayed dimensions into stored units by dividing by m_ScaleFactor. SetChpValues multiplies
' those dimensions back for display. Option Compare Text makes the string Select Case tests on
' m_TypeSIA ignore letter case.
Option Compare Text

Imports System.Runtime.InteropServices.Marshal
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.GraphicsInterface

Imports SSAcShared26r0
Imports SSAcTools26r0
Imports SylaVo.CsAcPercement

Imports Microsoft.Win32.Registry
Imports System.Exception
Imports MelviBex.CsRegistre
Imports TelreNex.CsConv
Imports ZalbeTra.CsLicence
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.FormattedLinkLabel
Imports TelreNex.OleDbSqlService
Imports Infragistics.Win
Imports System.Math
Imports System
Imports MelviBex
Partial Public Class CFAcPercement
    Inherits System.Windows.Forms.Form


#Region "Membres privé, Valeurs du registre utilisateur"

    'Lecture du registre utilisateur
    Private Sub GetRegValues()

        ' Every read sits inside one Try, so the first exception skips the remaining reads as well
        ' as SetInsPoint and SetValues. Fields read before the failure keep their new values and
        ' the later ones keep whatever they held before.
        Try

            'Valeurs par défaut
            m_HldLongueur = CsRegistre.GetRegDouble(RegRootKey.HKCU, "SSPERCEMENT", "Longueur", 100, False)
            ' The held (Hld) dimensions and the current dimensions further down read the same
            ' registry names. When "Hauteur" is absent, the held value falls back to 1000 but
            ' m_Hauteur falls back to 100.
            m_HldLargeur = CsRegistre.GetRegDouble(RegRootKey.HKCU, "SSPERCEMENT", "Largeur", 100, False)
            m_HldHauteur = CsRegistre.GetRegDouble(RegRootKey.HKCU, "SSPERCEMENT", "Hauteur", 1000, False)
            m_HldDiamPbox = CsRegistre.GetRegDouble(RegRootKey.HKCU, "SSPERCEMENT", "DiamPBOX", 56, False)
            m_HldLongueurPbox = CsRegistre.GetRegDouble(RegRootKey.HKCU, "SSPERCEMENT", "LongueurPBOX", 200, False)
            m_HldDiamTM = CsRegistre.GetRegDouble(RegRootKey.HKCU, "SSPERCEMENT", "DiamTM", 100, False)
            m_HldLongueurTM = CsRegistre.GetRegDouble(RegRootKey.HKCU, "SSPERCEMENT", "LongueurTM", 200, False)

            m_Longueur = CsRegistre.GetRegDouble(RegRootKey.HKCU, "SSPERCEMENT", "Longueur", 100, False)
            m_Largeur = CsRegistre.GetRegDouble(RegRootKey.HKCU, "SSPERCEMENT", "Largeur", 100, False)
            m_Hauteur = CsRegistre.GetRegDouble(RegRootKey.HKCU, "SSPERCEMENT", "Hauteur", 100, False)

            'Lecture du point de base
            m_OptInsBase = CsRegistre.GetRegBOOL(RegRootKey.HKCU, "SSPERCEMENT", "OptInsBase", True)

            ' m_HldInsertPoint starts equal to the stored insert point, which GetValues later
            ' replaces with GetInsPoint().
            m_InsertPoint = CsRegistre.GetRegDWORD(RegRootKey.HKCU, "SSPERCEMENT", "InsertPoint", 0, False)
            m_HldInsertPoint = m_InsertPoint

            'Options globales
            m_OptSIA = CsRegistre.GetRegBOOL(RegRootKey.HKCU, "SSPERCEMENT", "OptSIA", True)
            m_OptColor = CsRegistre.GetRegBOOL(RegRootKey.HKCU, "SSPERCEMENT", "OptColor", False)

            ' SetValues compares this value with TypePer.Horizontal and TypePer.Vertical. A stored
            ' value matching neither leaves the current transparency fields and controls untouched
            ' there.
            m_TypePer = CsRegistre.GetRegDWORD(RegRootKey.HKCU, "SSPERCEMENT", "TypePercement", 2, False)
            ' TransparencyDefault must be read first because it serves as the fallback for the
            ' horizontal and vertical values. With no entries all three are 80; with
            ' TransparencyDefault stored as 60 and no Transparency_H, m_Transparency_H becomes 60.
            m_TransparencyDefault = CsRegistre.GetRegDWORD(RegRootKey.HKCU, "SSPERCEMENT", "TransparencyDefault", 80, False)
            m_Transparency_H = CsRegistre.GetRegDWORD(RegRootKey.HKCU, "SSPERCEMENT", "Transparency_H", m_TransparencyDefault, False)
            m_Transparency_V = CsRegistre.GetRegDWORD(RegRootKey.HKCU, "SSPERCEMENT", "Transparency_V", m_TransparencyDefault, False)

            m_OptTypeH = CsRegistre.GetRegDWORD(RegRootKey.HKCU, "SSPERCEMENT", "OptTypeH", 0, False)
            m_OptTypeV = CsRegistre.GetRegDWORD(RegRootKey.HKCU, "SSPERCEMENT", "OptTypeV", 0, False)

            'Derniers types de percement utilisés
            m_TabTypeIndex = CsRegistre.GetRegDWORD(RegRootKey.HKCU, "SSPERCEMENT", "TabTypeIndex", 0, False)
            m_CbPboxIndex = CsRegistre.GetRegDWORD(RegRootKey.HKCU, "SSPERCEMENT", "PboxIndex", 0, False)

            'Derniers sujets utilisés
            m_Genre = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "Genre", "S", False)
            m_GenreDim = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "GenreDim", "", False)

            'Valeurs par défaut pour la référence
            m_DefRefSol = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "DefReference", "cm sur sol brut", False)
            m_RefSolValue = CsRegistre.GetRegDouble(RegRootKey.HKCU, "SSPERCEMENT", "RefSolValue", 0, False)
            m_RefSolText = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "RefSolText", "cm sur sol brut", False)
            m_PrefixRefSol = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "PrefixRefSol", "bs =", False)

            'Lecture du fichier par défaut
            m_FileDefaut = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "PercementFile", "SSPERDYN_HV", False)

            'Lecture des layers par défaut
            m_OptHVLayers = CsRegistre.GetRegBOOL(RegRootKey.HKCU, "SSPERCEMENT", "OptHVLayers", False)
            ' This option goes straight to its checkbox rather than a field. GetValues reads the
            ' checkbox to choose between GetCadNormValues and GetLayersValues.
            OptUseCadNorm.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKCU, "SSPERCEMENT", "OptUseCadNorm", True)
            m_OptSetColor = CsRegistre.GetRegBOOL(RegRootKey.HKCU, "SSPERCEMENT", "OptSetColor", True)
            m_OptInsLayerPer = CsRegistre.GetRegBOOL(RegRootKey.HKCU, "SSPERCEMENT", "OptInsLayerPer", True)
            m_OptInsLayerEti = CsRegistre.GetRegBOOL(RegRootKey.HKCU, "SSPERCEMENT", "OptInsLayerEti", True)

            'Layers pour les percements avec H et V
            m_LayerNamePer_HV = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "LayerPer_HV", "SSPERCEMENT", False)
            m_LayerNameEti_HV = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "LayerEti_HV", "SSPERCEMENT_ETI", False)
            m_LayerNameCot_HV = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "LayerCot_HV", "SSPERCEMENT_COT", False)


            ' Layer colours are stored as DWORD colour indexes, each with its own default per kind
            ' (combined, horizontal, vertical).
            m_LayerColorPer_HV = CsRegistre.GetRegDWORD(RegRootKey.HKCU, "SSPERCEMENT", "LayerColorPer_HV", 7, False)
            m_LayerColorEti_HV = CsRegistre.GetRegDWORD(RegRootKey.HKCU, "SSPERCEMENT", "LayerColorEti_HV", 1, False)
            m_LayerColorCot_HV = CsRegistre.GetRegDWORD(RegRootKey.HKCU, "SSPERCEMENT", "LayerColorCot_HV", 1, False)

            'Layers pour les percements horizontaux
            m_LayerNamePer_H = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "LayerPer_H", "SSPERCEMENT_H", False)
            m_LayerNameEti_H = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "LayerEti_H", "SSPERCEMENT_H_ETI", False)
            m_LayerNameCot_H = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "LayerCot_H", "SSPERCEMENT_H_COT", False)


            m_LayerColorPer_H = CsRegistre.GetRegDWORD(RegRootKey.HKCU, "SSPERCEMENT", "LayerColorPer_H", 50, False)
            m_LayerColorEti_H = CsRegistre.GetRegDWORD(RegRootKey.HKCU, "SSPERCEMENT", "LayerColorEti_H", 1, False)
            m_LayerColorCot_H = CsRegistre.GetRegDWORD(RegRootKey.HKCU, "SSPERCEMENT", "LayerColorCot_H", 1, False)

            'Layers pour les percements verticaux
            m_LayerNamePer_V = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "LayerPer_V", "SSPERCEMENT_V", False)
            m_LayerNameEti_V = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "LayerEti_V", "SSPERCEMENT_V_ETI", False)
            m_LayerNameCot_V = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "LayerCot_V", "SSPERCEMENT_V_COT", False)


            m_LayerColorPer_V = CsRegistre.GetRegDWORD(RegRootKey.HKCU, "SSPERCEMENT", "LayerColorPer_V", 32, False)
            m_LayerColorEti_V = CsRegistre.GetRegDWORD(RegRootKey.HKCU, "SSPERCEMENT", "LayerColorEti_V", 1, False)
            m_LayerColorCot_V = CsRegistre.GetRegDWORD(RegRootKey.HKCU, "SSPERCEMENT", "LayerColorCot_V", 1, False)


            'Alias
            m_AliasNamePer = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "AliasNamePer", "PER_HV", False)
            m_AliasNameEti = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "AliasNameEti", "PER_ETI_HV", False)
            m_AliasNameCot = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "AliasNameCot", "PER_COT_HV", False)

            m_AliasNamePer_HV = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "AliasNamePer_HV", "PER_HV", False)
            m_AliasNameEti_HV = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "AliasNameEti_HV", "PER_ETI_HV", False)
            m_AliasNameCot_HV = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "AliasNameCot_HV", "PER_COT_HV", False)

            m_AliasNamePer_H = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "AliasNamePer_H", "PER_H", False)
            m_AliasNameEti_H = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "AliasNameEti_H", "PER_ETI_H", False)
            m_AliasNameCot_H = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "AliasNameCot_H", "PER_COT_H", False)

            m_AliasNamePer_V = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "AliasNamePer_V", "PER_V", False)
            m_AliasNameEti_V = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "AliasNameEti_V", "PER_ETI_V", False)
            m_AliasNameCot_V = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSPERCEMENT", "AliasNameCot_V", "PER_COT_V", False)

            'Adresses URL
            m_UrlPBOX = CsRegistre.GetRegSZ(RegRootKey.HKCU, "URL", "UrlPbox", "http://www.pc-tech.ch/produits_p_box.php", False)
            m_UrlSIA = CsRegistre.GetRegSZ(RegRootKey.HKCU, "URL", "UrlSIA", "http://www.sia.ch/cf/warendetail.cfm?ID=1764547&Art_ID=D-410/1/2&Lang=f", False)

            'Style de TM
            m_StyleTMIndex = CsRegistre.GetRegDWORD(RegRootKey.HKCU, "SSPERCEMENT", "StyleTMIndex", 0, False)

            'Lecture des valeurs pour les étiquettes
            m_OptInsEtiquette = CsRegistre.GetRegBOOL(RegRootKey.HKCU, "SSPERCEMENT", "OptInsEtiquette", False)
            ' Label geometry sizes are read as doubles with their own defaults when the entries
            ' are absent.
            m_EtiScale = CsRegistre.GetRegDouble(RegRootKey.HKCU, "SSPERCEMENT", "EtiScale", 2, False)
            m_EtiArrowSize = CsRegistre.GetRegDouble(RegRootKey.HKCU, "SSPERCEMENT", "EtiArrowSize", 40, False)
            m_EtiBreakSize = CsRegistre.GetRegDouble(RegRootKey.HKCU, "SSPERCEMENT", "EtiBreakSize", 20, False)
            m_EtiDoglegLength = CsRegistre.GetRegDouble(RegRootKey.HKCU, "SSPERCEMENT", "EtiDoglegLength", 50, False)
            m_EtiLandingGap = CsRegistre.GetRegDouble(RegRootKey.HKCU, "SSPERCEMENT", "EtiLandingGap", 10, False)
            m_EtiTextHeight = CsRegistre.GetRegDouble(RegRootKey.HKCU, "SSPERCEMENT", "EtiTextHeight", 50, False)

            ' The controls are filled only once every read has succeeded, and SetValues relies on
            ' all the fields above being set.
            SetInsPoint()
            SetValues()

        Catch ex As System.Exception
            ' Any failure during loading is reported in one message box with the exception text;
            ' the form stays open with partly loaded values.
            MessageBox.Show("Une Erreur c'est produite lors de l'initialisation des valeurs !." & vbNewLine & vbNewLine & "Détail : " & ex.Message, "GetRegValues Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    'Lecture des valeurs depuis les controles
    Private Sub GetValues()
        ' Each listed code maps to horizontal or vertical. A code not listed here leaves m_TypePer
        ' as it was, for example the value loaded from the registry.
        Select Case m_TypeSIA
            Case "OD", "ED", "OS", "ES", "OF", "EF"
                m_TypePer = TypePer.Horizontal
            Case "OP", "EP"
                m_TypePer = TypePer.Vertical
            Case "TM", "TD", "TS", "TF"
                m_TypePer = TypePer.Horizontal
            Case "TP"
                m_TypePer = TypePer.Vertical
            Case "PBOX_H"
                m_TypePer = TypePer.Horizontal
            Case "PBOX_V"
                m_TypePer = TypePer.Vertical
        End Select

        ' Displayed dimensions are turned into stored ones by dividing the CtrlValeurs result by
        ' m_ScaleFactor (fallback argument 100). With a factor of 10, a result of 250 becomes 25,
        ' and SetChpValues shows it again as 250.
        Select Case m_TypeSIA
            'Cas des ouvertures standart
            Case "OD", "ED", "OS", "ES", "OF", "EF", "OP", "EP"
                m_Longueur = CtrlValeurs(ChpLongueur.Text, 100) / m_ScaleFactor
                m_Largeur = CtrlValeurs(ChpLargeur.Text, 100) / m_ScaleFactor
                m_Hauteur = CtrlValeurs(ChpHauteur.Text, 100) / m_ScaleFactor
                m_Diametre = 0
            'Cas des Tubulures Mécaniques
            Case "TM", "TD", "TS", "TF"
                ' Mechanical tubes keep only a diameter, which the user enters in the height
                ' field; the box dimensions are zeroed.
                m_Longueur = 0
                m_Largeur = 0
                m_Hauteur = 0
                m_Diametre = CtrlValeurs(ChpHauteur.Text, 100) / m_ScaleFactor

            'Cas des Tubulures Parois
            Case "TP"
                ' Wall tubes keep a length and a diameter, the diameter again coming from the
                ' height field.
                m_Longueur = CtrlValeurs(ChpLongueur.Text, 100) / m_ScaleFactor
                m_Largeur = 0
                m_Hauteur = 0
                m_Diametre = CtrlValeurs(ChpHauteur.Text, 100) / m_ScaleFactor
            'Cas des PBOX
            Case "PBOX_H"
                ' A horizontal PBOX has a fixed 200 by 200 footprint. Its diameter comes from the
                ' combo value with 56 as fallback and is not divided by the scale factor.
                m_Longueur = 200
                m_Largeur = 200
                m_Hauteur = 0
                m_Diametre = CtrlValeurs(CbPbox.Value, 56)
            Case "PBOX_V"
                ' A vertical PBOX takes its length from the field, scaled like the other
                ' dimensions, while its width stays fixed at 200.
                m_Longueur = CtrlValeurs(ChpLongueur.Text, 100) / m_ScaleFactor
                m_Largeur = 200
                m_Hauteur = 0
                m_Diametre = CtrlValeurs(CbPbox.Value, 56)

        End Select

        ' Called after the dimensions and m_TypePer are set for the current code.
        SetTypeStyle()

        'Lecture du point de base
        m_PtBaseX = ChpX.Text
        ' The coordinate texts are assigned directly to the base-point fields. SetValues and
        ' SetChpValues write them back with ToString.
        m_PtBaseY = ChpY.Text
        m_PtBaseZ = ChpZ.Text

        ' When this option is on, SetValues disables the coordinate fields and the pick button.
        m_OptInsBase = OptInsBase.Checked

        'Options de creation globale
        m_OptSIA = OptSIA.Checked
        m_OptColor = OptColor.Checked

        ' Each option set stores only its checked index; SetValues restores it through
        ' CheckedIndex.
        m_OptTypeH = OptTypeSIA_H.CheckedIndex
        m_OptTypeV = OptTypeSIA_V.CheckedIndex

        m_TabTypeIndex = TabType.SelectedTab.Index
        m_CbPboxIndex = CbPbox.SelectedIndex
        m_Genre = CbGenre.Text
        m_GenreDim = ChpGenreDim.Text
        m_TransparencyDefault = ChpTransparencyDefault.Value
        m_TransparencyCurrent = ChpTransparencyCurrent.Value

        ' Tab 0 stores the current transparency as the horizontal value and tab 1 as the vertical
        ' value. Any other index updates neither, although m_TransparencyCurrent is still set.
        Select Case m_TabTypeIndex
            Case 0 'Horizontal
                m_Transparency_H = ChpTransparencyCurrent.Value
                TrbTransparencyCurrent.Value = m_Transparency_H
            Case 1 'Vertical
                m_Transparency_V = ChpTransparencyCurrent.Value
                TrbTransparencyCurrent.Value = m_Transparency_V
        End Select

        Dim refSolValue As Double
        ' Text that does not parse keeps the previous reference value instead of resetting it to
        ' zero.
        If Double.TryParse(ChpRefSolValue.Text, refSolValue) Then m_RefSolValue = refSolValue
        m_RefSolText = ChpRefSolText.Text
        m_PrefixRefSol = ChpPrefixRefSol.Text

        m_FileDefaut = ChpFilePercement.Text
        ' Refreshes the file field after m_FileDefaut has changed; SetValues follows the same
        ' order.
        SetChpFilePercement()

        ' The checkbox decides where the layer settings come from.
        If OptUseCadNorm.Checked Then
            GetCadNormValues()
        Else
            GetLayersValues()
        End If

        m_OptInsLayerPer = OptInsLayerPer.Checked
        m_OptInsLayerEti = OptInsLayerEti.Checked

        ' The insert point is recomputed from the controls rather than taken from the held value.
        m_InsertPoint = GetInsPoint()

        m_StyleTMIndex = CbTMStyle.SelectedIndex

        m_OptInsEtiquette = OptInsEtiquette.Checked
        ' The label sizes are assigned from the field texts; SetValues writes them back with
        ' ToString.
        m_EtiScale = ChpEtiScale.Text
        m_EtiArrowSize = ChpEtiArrowSize.Text
        m_EtiBreakSize = ChpEtiBreakSize.Text
        m_EtiDoglegLength = ChpEtiDoglegLength.Text

    End Sub

    ''' <summary>
    ''' Pushes the loaded or edited fields into the controls. It leaves the dimension fields to
    ''' SetChpValues.
    ''' </summary>
    Private Sub SetValues()

        ChpX.Text = m_PtBaseX.ToString
        ChpY.Text = m_PtBaseY.ToString
        ChpZ.Text = m_PtBaseZ.ToString
        ' Coordinates can be typed or picked only when insertion at the base option is off.
        ChpX.Enabled = Not m_OptInsBase
        ChpY.Enabled = Not m_OptInsBase
        ChpZ.Enabled = Not m_OptInsBase
        BtnPickPointBase.Enabled = Not m_OptInsBase

        OptInsBase.Checked = m_OptInsBase
        OptSIA.Checked = m_OptSIA
        OptColor.Checked = m_OptColor

        ChpTransparencyDefault.Value = m_TransparencyDefault

        ' The current transparency shown follows m_TypePer, using the stored horizontal or
        ' vertical value.
        Select Case m_TypePer
            Case TypePer.Horizontal
                m_TransparencyCurrent = m_Transparency_H
                ChpTransparencyCurrent.Value = m_TransparencyCurrent
                TrbTransparencyCurrent.Value = m_TransparencyCurrent
            Case TypePer.Vertical
                m_TransparencyCurrent = m_Transparency_V
                ChpTransparencyCurrent.Value = m_Transparency_V
                TrbTransparencyCurrent.Value = m_TransparencyCurrent
        End Select

        OptTypeSIA_H.CheckedIndex = m_OptTypeH
        OptTypeSIA_V.CheckedIndex = m_OptTypeV

        ' Selecting the saved tab restores the tab that GetValues read through
        ' TabType.SelectedTab.Index.
        TabType.Tabs(m_TabTypeIndex).Selected = True
        CbPbox.SelectedIndex = m_CbPboxIndex
        CbGenre.Text = m_Genre
        ChpGenreDim.Text = m_GenreDim

        ChpRefSolValue.Text = m_RefSolValue.ToString
        ChpRefSolText.Text = m_RefSolText
        ChpPrefixRefSol.Text = m_PrefixRefSol

        ' m_PercementPath is not read from the registry here; it is only displayed.
        ChpDirPercement.Text = m_PercementPath
        ChpFilePercement.Text = m_FileDefaut
        SetChpFilePercement()

        OptInsLayerPer.Checked = m_OptInsLayerPer
        OptInsLayerEti.Checked = m_OptInsLayerEti

        LkURL.Value = m_UrlPBOX

        CbTMStyle.SelectedIndex = m_StyleTMIndex

        OptInsEtiquette.Checked = m_OptInsEtiquette

        ChpEtiScale.Text = m_EtiScale.ToString
        ChpEtiArrowSize.Text = m_EtiArrowSize.ToString
        ChpEtiBreakSize.Text = m_EtiBreakSize.ToString
        ChpEtiDoglegLength.Text = m_EtiDoglegLength.ToString

        ' In simple mode, the genre handler is called for the option set of the selected tab, with
        ' Nothing as event arguments, so that dependent state is refreshed as if the user had
        ' changed the choice.
        If m_ShowStatus = ShowStatus.Simple Then
            Select Case TabType.SelectedTab.Index
                Case 0
                    OptGenre_ValueChanged(OptTypeSIA_H, Nothing)
                Case 1
                    OptGenre_ValueChanged(OptTypeSIA_V, Nothing)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Reverses the dimension step of GetValues by multiplying the stored values by m_ScaleFactor
    ''' for display. For example, an m_Longueur of 25 with a factor of 10 shows "250".
    ''' </summary>
    Private Sub SetChpValues()

        ChpLongueur.Text = (m_Longueur * m_ScaleFactor).ToString
        ChpLargeur.Text = (m_Largeur * m_ScaleFactor).ToString
        ChpHauteur.Text = (m_Hauteur * m_ScaleFactor).ToString

        ' Standard openings and both PBOX codes keep the three fields written above. Tube codes
        ' then overwrite the height field with the scaled diameter, matching where GetValues reads
        ' it.
        Select Case m_TypeSIA
            'Cas des ouvertures standart
            Case "OD", "ED", "OS", "ES", "OF", "EF", "OP", "EP"
            'Cas des Tubulures Mécaniques
            Case "TM", "TD", "TS", "TF"
                ChpHauteur.Text = (m_Diametre * m_ScaleFactor).ToString
            'Cas des Tubulures Parois
            Case "TP"
                ChpHauteur.Text = (m_Diametre * m_ScaleFactor).ToString
            'Cas des PBOX
            Case "PBOX_H"
            Case "PBOX_V"
        End Select

        ' Refreshes the base-point fields together with the dimensions, because this method does
        ' not go through SetValues.
        ChpX.Text = m_PtBaseX.ToString
        ChpY.Text = m_PtBaseY.ToString
        ChpZ.Text = m_PtBaseZ.ToString

    End Sub


#End Region

End Class
