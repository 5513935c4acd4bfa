' Edits the default properties for label objects, which are stored under the current user's
' registry key SSOBJPROPERTIES\ETIQUETTE. The constructor calls Init, which first fills the fixed
' choice lists and then loads the stored values into the controls. That order matters because the
' loaded values are applied as list indexes. OK and Apply both write every control back through
' SetRegValues, while Cancel writes nothing. Yes/no settings are stored as flags derived from the
' index in a two-item list, so list order and stored meaning are tied together.
Option Compare Text
Imports Infragistics.Win.Misc
Imports MelviBex
Namespace SSAcApp
Public Class CFObjEtiquette
    ' Init List ComboboxII
    Private Sub InitList()
        ' Each item's data value equals its position, and the registry code reads and writes
        ' SelectedIndex, so reordering or inserting items changes what the stored numbers mean.
        With LstLayer
            .Items.Clear()
            .Items.Add(0, "Courant")
            .Items.Add(1, "de l'Objet")
            ' NullText is what the editor shows while no item is selected.
            .NullText = "Courant"
        End With
        With LstLineType
            .Items.Clear()
            .Items.Add(0, "DuCalque")
            .Items.Add(1, "Continu")
            .Items.Add(2, "de l'Objet")
            .NullText = "DuCalque"
        End With
        With LstTypeLine
            .Items.Clear()
            .Items.Add(0, "Ligne")
            .Items.Add(1, "Spline")
            .NullText = "Ligne"
        End With
        With LstCache
            .Items.Clear()
            .Items.Add(0, "Oui")
            .Items.Add(1, "Non")
            .NullText = "Oui"
        End With
        With LstFrame
            .Items.Clear()
            .Items.Add(0, "Oui")
            .Items.Add(1, "Non")
            .NullText = "Oui"
        End With
    End Sub

    Public Sub New()

        ' Cet appel est requis par le Concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Init()

    End Sub

    'Initialisation Window
    Public Sub Init()
        ' InitList must run first, because the indexes read from the registry only select
        ' something once the items exist.
        InitList()
        GetRegValues()
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub CFAcDialog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Lets pending window messages, such as painting, be processed as soon as the dialog first
        ' appears.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub SetRegValues()
        Try
            ' The writes run in sequence inside one Try. If one fails, the earlier keys are
            ' already saved, the later ones are skipped, and the only report is a message box.
            CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "Layer", LstLayer.SelectedIndex, False)
            CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "LineType", LstLineType.SelectedIndex, False)
            CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "Color", LstColor.SelectedIndex, False)
            CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "LandingGap", CDbl(ChpLandingGap.Value), False)
            CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "ArrowSize", CDbl(ChpArrowSize.Value), False)
            CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "DoglegLength", CDbl(ChpDoglegLength.Value), False)
            CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "HauteurTexte", CDbl(ChpTextHeight.Value), False)
            ' Index 0 is "Oui" in both LstFrame and LstCache, so "Oui" is saved as True;
            ' GetRegValues maps True back to index 0.
            CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "TexteEncadré", CBool(IIf(LstFrame.SelectedIndex = 0, True, False)), False)
            CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "TexteCaché", CBool(IIf(LstCache.SelectedIndex = 0, True, False)), False)
            ' The spline flag runs the other way: index 0 ("Ligne") saves False and index 1
            ' ("Spline") saves True.
            CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "LTypeSpline", CBool(IIf(LstTypeLine.SelectedIndex = 0, False, True)), False)
        Catch ex As System.Exception
            MessageBox.Show("Une erreur c'est produite lors de la sauvegarde des valeurs !." + vbCrLf + ex.Message, "SetRegValues", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub GetRegValues()
        Try
            ' Each read passes a default as its fourth argument. For Layer that default is 1 ("de
            ' l'Objet"), while the other lists use 0 and the numeric fields use 10, 50, 100 and
            ' 75.
            LstLayer.SelectedIndex = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "Layer", 1, False)
            LstLineType.SelectedIndex = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "LineType", 0, False)
            LstColor.SelectedIndex = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "Color", 0, False)
            ChpLandingGap.Value = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "LandingGap", 10.0, False)
            ChpArrowSize.Value = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "ArrowSize", 50.0, False)
            ChpDoglegLength.Value = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "DoglegLength", 100.0, False)
            ChpTextHeight.Value = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "HauteurTexte", 75.0, False)
            LstCache.SelectedIndex = CInt(IIf(CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "TexteCaché", True), 0, 1)) ' Inversion
            LstFrame.SelectedIndex = CInt(IIf(CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "TexteEncadré", True), 0, 1))
            ' A False flag selects "Ligne", and so does the False default.
            If CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "LTypeSpline", False) Then
                LstTypeLine.SelectedIndex = 1
            Else
                LstTypeLine.SelectedIndex = 0
            End If

        Catch ex As System.Exception
            MessageBox.Show("Une erreur c'est produite lors de la lecture des valeurs !." + vbCrLf + ex.Message, "GetRegValues", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BtnEvents(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAppliquer.Click, BtnAnnuler.Click, BtnOk.Click
        ' Dispatch matches the button's Name string, so renaming a button in the designer makes
        ' its click fall through silently.
        Select Case CType(sender, UltraButton).Name
            ' Cancel leaves the registry untouched.
            Case "BtnAnnuler"
            Case "BtnOk"
                SetRegValues()
            Case "BtnAppliquer"
                SetRegValues()
        End Select
    End Sub

End Class
End Namespace
