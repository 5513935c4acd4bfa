' Runs a Windows Forms dialog for editing label settings: text height, landing gap, dogleg length,
' arrow size, a spline flag, and hidden-text and framed-text switches. The values persist under
' the current-user registry key SSYMBOLE\ETIQUETTE. When the form is shown, GetRegValues reads the
' registry into the private fields, scaled by ScaleFactor, and GetValues copies those fields into
' the controls. OK and Apply check that the four numeric boxes parse, then SetValues divides by
' ScaleFactor and SetRegValues writes the results back. ScaleFactor must be set before the form is
' shown, because both directions of the conversion read it.
Option Compare Text

Imports MelviBex

Public Class CFAcEtiquetteOptions
    Private m_CurTypeName As String = ""
    Private m_EnableFrameText As Boolean
    Private m_EnableCacheText As Boolean
    Private m_TextHeight As Double
    Private m_LandingGap As Double
    Private m_DoglegLength As Double
    Private m_ArrowSize As Double
    Private m_LTypeSpline As Boolean
    ''' <summary>
    ''' Starts at 1 so that, unless a caller sets it, registry values appear unchanged in the
    ''' controls and are not divided by zero on save.
    ''' </summary>
    Private m_ScaleFactor As Double = 1
    Public Sub New()

        ' Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

    End Sub


#Region "../Props"

    ''' <summary>
    ''' Values assigned through these properties before the form is shown are replaced, because
    ''' Form_Shown reloads every field from the registry.
    ''' </summary>
    Public Property TextHeight() As Double
        Get
            Return m_TextHeight
        End Get
        Set(ByVal value As Double)
            m_TextHeight = value
        End Set
    End Property

    Public Property ArrowSize() As Double
        Get
            Return m_ArrowSize
        End Get
        Set(ByVal value As Double)
            m_ArrowSize = value
        End Set
    End Property

    Public Property LandingGap() As Double
        Get
            Return m_LandingGap
        End Get
        Set(ByVal value As Double)
            m_LandingGap = value
        End Set
    End Property

    Public Property DoglegLength() As Double
        Get
            Return m_DoglegLength
        End Get
        Set(ByVal value As Double)
            m_DoglegLength = value
        End Set
    End Property

    Public Property EnableFrameText() As Boolean
        Get
            Return m_EnableFrameText
        End Get
        Set(ByVal value As Boolean)
            m_EnableFrameText = value
        End Set
    End Property

    Public Property EnableCacheText() As Boolean
        Get
            Return m_EnableCacheText
        End Get
        Set(ByVal value As Boolean)
            m_EnableCacheText = value
        End Set
    End Property

    Public Property ScaleFactor() As Double
        Get
            Return m_ScaleFactor
        End Get
        Set(ByVal value As Double)
            m_ScaleFactor = value
        End Set
    End Property

    Public Property LTypeSpline() As Boolean
        Get
            Return m_LTypeSpline
        End Get
        Set(ByVal value As Boolean)
            m_LTypeSpline = value
        End Set
    End Property

#End Region

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        Application.DoEvents()                                      ' Permet de traiter tous les changements de paramètres de fenetre

        ' charge les données de la base  
        GetRegValues()
        ' Must follow GetRegValues, because it displays whatever the fields hold at that moment.
        GetValues()

    End Sub

    '******************************************************************
    Private Sub GetRegValues()

        ' Each numeric setting is multiplied by ScaleFactor for display. For example, with a
        ' factor of 2 and no stored HauteurTexte, the default 50 becomes 100.
        m_TextHeight = MelviBex.CsRegistre.GetRegDouble(RegRootKey.CURRENT_USER, "SSYMBOLE\ETIQUETTE", "HauteurTexte", 50, False) * m_ScaleFactor
        m_LandingGap = MelviBex.CsRegistre.GetRegDouble(RegRootKey.CURRENT_USER, "SSYMBOLE\ETIQUETTE", "LandingGap", 10, False) * m_ScaleFactor
        m_DoglegLength = MelviBex.CsRegistre.GetRegDouble(RegRootKey.CURRENT_USER, "SSYMBOLE\ETIQUETTE", "DoglegLength", 100, False) * m_ScaleFactor
        m_ArrowSize = MelviBex.CsRegistre.GetRegDouble(RegRootKey.CURRENT_USER, "SSYMBOLE\ETIQUETTE", "ArrowSize", 50, False) * m_ScaleFactor
        ' The three flags are not scaled, and none of them is written to the controls here.
        m_LTypeSpline = MelviBex.CsRegistre.GetRegBOOL(RegRootKey.CURRENT_USER, "SSYMBOLE\ETIQUETTE", "LTypeSpline", False)
        m_EnableCacheText = MelviBex.CsRegistre.GetRegBOOL(RegRootKey.CURRENT_USER, "SSYMBOLE\ETIQUETTE", "TexteCaché", True)
        m_EnableFrameText = MelviBex.CsRegistre.GetRegBOOL(RegRootKey.CURRENT_USER, "SSYMBOLE\ETIQUETTE", "TexteEncadré", True)

    End Sub

    Private Sub SetRegValues()

        MelviBex.CsRegistre.SetRegDouble(RegRootKey.CURRENT_USER, "SSYMBOLE\ETIQUETTE", "HauteurTexte", m_TextHeight, False)
        MelviBex.CsRegistre.SetRegDouble(RegRootKey.CURRENT_USER, "SSYMBOLE\ETIQUETTE", "LandingGap", m_LandingGap, False)
        MelviBex.CsRegistre.SetRegDouble(RegRootKey.CURRENT_USER, "SSYMBOLE\ETIQUETTE", "DoglegLength", m_DoglegLength, False)
        MelviBex.CsRegistre.SetRegDouble(RegRootKey.CURRENT_USER, "SSYMBOLE\ETIQUETTE", "ArrowSize", m_ArrowSize, False)
        MelviBex.CsRegistre.SetRegBOOL(RegRootKey.CURRENT_USER, "SSYMBOLE\ETIQUETTE", "LTypeSpline", m_LTypeSpline, False)
        MelviBex.CsRegistre.SetRegBOOL(RegRootKey.CURRENT_USER, "SSYMBOLE\ETIQUETTE", "TexteCaché", m_EnableCacheText, False)
        MelviBex.CsRegistre.SetRegBOOL(RegRootKey.CURRENT_USER, "SSYMBOLE\ETIQUETTE", "TexteEncadré", m_EnableFrameText, False)

    End Sub

    Private Sub GetValues()

        ChpTextHeight.Text = m_TextHeight.ToString
        ChpLandingGap.Text = m_LandingGap.ToString
        ChpDoglegLength.Text = m_DoglegLength.ToString
        ChpArrowSize.Text = m_ArrowSize.ToString
        LTypePline.Checked = m_LTypeSpline
        OptCache.Checked = m_EnableCacheText
        OptFrame.Checked = m_EnableFrameText

    End Sub

    Private Sub SetValues()

        ' Reverses the scaling from GetRegValues, so 100 typed with a factor of 2 is stored as 50.
        ' After this the fields hold registry units, not the displayed ones. CDbl would throw on
        ' text that does not parse, so ChampsNumeriques must pass first.
        m_TextHeight = CDbl(ChpTextHeight.Text) / m_ScaleFactor
        m_LandingGap = CDbl(ChpLandingGap.Text) / m_ScaleFactor
        m_DoglegLength = CDbl(ChpDoglegLength.Text) / m_ScaleFactor
        m_ArrowSize = CDbl(ChpArrowSize.Text) / m_ScaleFactor
        m_LTypeSpline = LTypePline.Checked
        m_EnableFrameText = OptFrame.Checked
        m_EnableCacheText = OptCache.Checked

    End Sub

    Private Function ChampsNumeriques() As Boolean
        ' Both IsNumeric and the later CDbl parse with the current culture, so they agree on what
        ' counts as a decimal separator.
        Return IsNumeric(ChpTextHeight.Text) AndAlso IsNumeric(ChpLandingGap.Text) AndAlso IsNumeric(ChpDoglegLength.Text) AndAlso IsNumeric(ChpArrowSize.Text)
    End Function

    Private Sub BtnEvents(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAnnuler.Click, BtnOk.Click, BtnAppliquer.Click

        ' Because of Option Compare Text, the name match ignores case.
        Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
            ' Cancel writes nothing, so the registry keeps its previous values.
            Case "BtnAnnuler"


            Case "BtnOk"

                ' Resetting DialogResult to None keeps the dialog open so the user can correct the
                ' invalid field. Nothing is saved.
                If Not ChampsNumeriques() Then Me.DialogResult = DialogResult.None : Exit Sub
                SetValues()
                SetRegValues()

            Case "BtnAppliquer"

                ' Apply saves without closing the dialog. An invalid field is silently ignored,
                ' and nothing is written.
                If Not ChampsNumeriques() Then Exit Sub
                SetValues()
                SetRegValues()

        End Select

    End Sub

End Class
