' Provides a dialog that sets a drawing's insertion units and derives one scale factor, either
' from a measured length and the real distance it stands for, or from a conversion between two
' unit lists. The caller sets InsUnits, Distance and Digits before showing it. On Shown, the unit
' list, the measure field and the enabled groups are synced, and SetScaleFactor computes the
' factor; every later change of a list, the checkbox or a field computes it again. SetScaleFactor
' writes the factor rounded to Digits into the editors while m_ScaleFactor keeps it unrounded. The
' DimStyleScale and LtGlobaleScale getters map a still-rounded editor value back to that unrounded
' figure, and Option Compare Text makes the string comparisons here case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports LorbeNia
Imports MelviBex


Public Class CFAcInsScale

    Private m_InsUnits As SSInsUnits = SSInsUnits.Milimeter
    ''' <summary>
    ''' Target units in conversion mode; refreshed from the list on a selection change and whenever
    ''' ConvertInsUnits is read.
    ''' </summary>
    Private m_ConvertInsUnits As SSInsUnits = SSInsUnits.Milimeter

    ''' <summary>
    ''' Unrounded factor; only copies rounded to m_Digits reach the editors.
    ''' </summary>
    Private m_ScaleFactor As Double = 1.0
    Private m_DimStyleScale As Double = 1.0
    Private m_LtGlobaleScale As Double = 1.0

    Private m_Mesure As Double = 1.0
    Private m_Distance As Double = 1.0
    ''' <summary>
    ''' Defaults to 0, so unless Digits is set, Math.Round keeps no decimals: with banker's rounding
    ''' a factor of 0.25 shows as 0.
    ''' </summary>
    Private m_Digits As Integer

    ''' <summary>
    ''' The lists are filled before the captions are set, and the unit list starts on m_InsUnits'
    ''' default, Milimeter.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        InitLgList()
        SetlgControls()
    End Sub


#Region "Form Design"

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
     Public Property InsUnits() As SSInsUnits
        Get
            Return m_InsUnits
        End Get
        Set(ByVal Value As SSInsUnits)
            ' Any value outside the None to Meter range falls back to Milimeter.
            If Value >= SSInsUnits.None And Value <= SSInsUnits.Meter Then
                m_InsUnits = Value
            Else
                m_InsUnits = SSInsUnits.Milimeter
            End If
        End Set
    End Property

    Public ReadOnly Property ConvertInsUnits() As SSInsUnits
        Get
            ' Reads the list on every call so the result matches the current selection, and stores
            ' it for SetScaleFactor.
            m_ConvertInsUnits = CType(LstConvertInsUnits.Value, SSInsUnits)
            Return m_ConvertInsUnits
        End Get
    End Property


    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property ScaleFactor() As Double
        Get
            Return m_ScaleFactor
        End Get
        Set(ByVal Value As Double)
            m_ScaleFactor = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property DimStyleScale() As Double
        Get
            ' Reads the editor, so a value typed by the user is what the caller gets; the value
            ' computed by SetScaleFactor gives the unrounded drawing scale.
            m_DimStyleScale = CType(ChpDimStyleScale.Value, Double)
            If m_DimStyleScale = Math.Round(m_ScaleFactor, m_Digits) Then m_DimStyleScale = m_ScaleFactor
            Return m_DimStyleScale
        End Get
        Set(ByVal Value As Double)
            ' The getter reads the editor again, so the field is never the source on its own.
            ChpDimStyleScale.Value = Value
            m_DimStyleScale = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property LtGlobaleScale() As Double
        Get
            m_LtGlobaleScale = CType(ChpLtGlobaleScale.Value, Double)
            ' Same rounded-match rule as DimStyleScale.
            If m_LtGlobaleScale = Math.Round(m_ScaleFactor, m_Digits) Then m_LtGlobaleScale = m_ScaleFactor
            Return m_LtGlobaleScale
        End Get
        Set(ByVal Value As Double)
            ChpLtGlobaleScale.Value = Value
            m_LtGlobaleScale = Value
        End Set
    End Property


    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Distance() As Double
        Get
            ' Reads and writes m_Mesure, the measured length that Form_Shown puts into ChpMesure;
            ' m_Distance is not exposed.
            Return m_Mesure
        End Get
        Set(ByVal Value As Double)
            m_Mesure = Value
        End Set
    End Property

    Public ReadOnly Property IsConvertUnits() As Boolean
        Get
            Return CkConvertTo.Checked
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Digits() As Integer
        Get
            Return m_Digits
        End Get
        Set(ByVal Value As Integer)
            m_Digits = Value
        End Set
    End Property

#End Region

#Region "Form Methods"

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Application.DoEvents()

        ' Assumes each unit's numeric value equals its position in the list built by InitLgList.
        LstInsUnits.SelectedIndex = CInt(m_InsUnits)
        ' SetScaleFactor parses this text back, so the factor uses the rounded measure: with
        ' Digits 0, a measure of 2.4 becomes "2".
        ChpMesure.Text = CDbl(Math.Round(m_Mesure, m_Digits)).ToString
        GrpPickEchelle.Enabled = Not CkConvertTo.Checked

        LstConvertInsUnits.Enabled = CkConvertTo.Checked

        SetScaleFactor()

    End Sub

    Private Sub BtnEvents(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAnnuler.Click, _
                                                               BtnOk.Click
        ' Cancel changes nothing; the names match regardless of case because of Option Compare
        ' Text.
        Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "BtnAnnuler"
            Case "BtnOk"
                ' Recomputes before the dialog closes; a dimension-style or linetype value that the
                ' user typed (one that differs from the computed scale) is kept.
                Dim oldScale As Double = Math.Round(m_ScaleFactor, m_Digits)
                Dim dimScale As Double = CType(ChpDimStyleScale.Value, Double)
                Dim ltScale As Double = CType(ChpLtGlobaleScale.Value, Double)
                SetScaleFactor()
                ' Example with Digits 2 and a factor of 1/3: the editors hold 0.33; a typed 0.5
                ' differs, so it is written back after SetScaleFactor has overwritten it.
                If dimScale <> oldScale Then DimStyleScale = dimScale
                If ltScale <> oldScale Then LtGlobaleScale = ltScale
        End Select
    End Sub

    ''' <summary>
    ''' Either field leaving focus after validation computes the factor again.
    ''' </summary>
    Private Sub ChpMesure_Validated(sender As Object, e As EventArgs) Handles ChpMesure.Validated, ChpDistance.Validated
        SetScaleFactor()
    End Sub

    Private Sub BtnDefUnits_Click(sender As System.Object, e As System.EventArgs) Handles BtnDefUnits.Click
        ' Reads the machine-wide default with Milimeter as the fallback; the value is cast
        ' directly, so the InsUnits range check does not apply.
        m_InsUnits = CType(CsRegistre.GetRegDWORD(RegRootKey.HKEY_LOCAL_MACHINE, "SSAPPLICATION", "DefInsUnits", SSInsUnits.Milimeter, False), SSInsUnits)
        LstInsUnits.SelectedIndex = CInt(m_InsUnits)
    End Sub

    Private Sub SetScaleFactor()

        If CkConvertTo.Checked = True Then
            ' Conversion mode ignores both text fields, and Distance then reads 1.
            m_Mesure = 1
            m_ScaleFactor = CsAcUnits.GetConvertScale(m_InsUnits, m_ConvertInsUnits)
        Else
            ' Negative entries become positive; non-numeric text counts as zero.
            m_Mesure = Math.Abs(If(IsNumeric(ChpMesure.Text), CDbl(ChpMesure.Text), 0.0))
            m_Distance = Math.Abs(If(IsNumeric(ChpDistance.Text), CDbl(ChpDistance.Text), 0.0))

            If m_Mesure = 0 Then
                m_Mesure = 1
                ChpMesure.Text = "1"
            End If

            If m_Distance = 0 Then
                m_Distance = 1
                ChpDistance.Text = "1"
            End If

            If m_Mesure > 0.0 And m_Distance > 0.0 Then
                ' Measure 2 and distance 100 give 50; measure 4 and distance 1 give 0.25.
                m_ScaleFactor = m_Distance / m_Mesure
            Else
                m_ScaleFactor = 1.0
            End If

        End If

        ChpDwgScale.Text = CDbl(Math.Round(m_ScaleFactor, m_Digits)).ToString

        ' The getters and the OK handler compare against this rounded value to tell a typed entry
        ' from a computed one.
        ChpDimStyleScale.Value = Math.Round(m_ScaleFactor, m_Digits)
        ChpLtGlobaleScale.Value = Math.Round(m_ScaleFactor, m_Digits)

    End Sub

    ''' <summary>
    ''' Handles both lists and reads both, so a change to either refreshes both fields.
    ''' </summary>
    Private Sub LstInsUnits_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles LstInsUnits.SelectionChanged, LstConvertInsUnits.SelectionChanged

        m_InsUnits = CType(LstInsUnits.Value, SSInsUnits)
        m_ConvertInsUnits = CType(LstConvertInsUnits.Value, SSInsUnits)

        ' None also shows "mm"; any unit not listed keeps the previous label.
        Select Case m_InsUnits
            Case SSInsUnits.None
                LblScaleFactor.Text = "mm"

            Case SSInsUnits.Milimeter
                LblScaleFactor.Text = "mm"
            Case SSInsUnits.Centimeter
                LblScaleFactor.Text = "cm"
            Case SSInsUnits.Meter
                LblScaleFactor.Text = "m"
            Case SSInsUnits.Inches
                LblScaleFactor.Text = "Inches"
            Case SSInsUnits.Feet
                LblScaleFactor.Text = "Feet"
            Case SSInsUnits.Miles
                LblScaleFactor.Text = "Miles"

        End Select

        GrpPickEchelle.Enabled = Not CkConvertTo.Checked
        LstConvertInsUnits.Enabled = CkConvertTo.Checked

        SetScaleFactor()

    End Sub

    ''' <summary>
    ''' Turning conversion off parses ChpMesure again, so the manual measure comes back even though
    ''' conversion set m_Mesure to 1.
    ''' </summary>
    Private Sub CkConvertTo_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CkConvertTo.CheckedChanged
        GrpPickEchelle.Enabled = Not CkConvertTo.Checked
        LstConvertInsUnits.Enabled = CkConvertTo.Checked
        SetScaleFactor()
    End Sub

    Private Sub SetlgControls()
        Try
            Me.Text = " Echelle / Unités"
            BtnAnnuler.Text = "&Annuler"
            BtnOk.Text = "O&k"
            BtnDefUnits.Text = "&Valeur par défaut"
            LblInsUnits.Text = "Echelle du dessin"
            LblScaleFactor.Text = "mm"
            LblDwgScale.Text = "Dessin"
            LblDimStyleScale.Text = "Styles de cotes et repères"
            LblLtGlobalScale.Text = "Echelle globale des types de lignes"
            CkConvertTo.Text = "Convertir en >>"
            GrpEchelle.Text = "Echelle / Unit"
            GrpPickEchelle.Text = "Pick Echelle / Mesure"
            GrpConvertUnits.Text = "Convertion Echelle / Unit"
            GrpScale.Text = "Facteurs d'échelle"
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetLgList()
        With Me.LstInsUnits
            .Items(0).DisplayText = "Sans Unité"
            .Items(1).DisplayText = "Pouces"
            .Items(2).DisplayText = "Pieds"
            .Items(3).DisplayText = "Miles"
            .Items(4).DisplayText = "Millimètres"
            .Items(5).DisplayText = "Centimètres"
            .Items(6).DisplayText = "Mètres"
        End With
        With Me.LstConvertInsUnits
            .Items(4).DisplayText = "Millimètres"
            .Items(5).DisplayText = "Centimètres"
            .Items(6).DisplayText = "Mètres"
        End With
    End Sub

    Private Sub InitLgList()
        With Me.LstInsUnits
            ' Clearing first keeps repeated calls from duplicating items; each item's data value
            ' is the unit's number, which Value returns to the casts.
            .Items.Clear()
            .Items.Add(CInt(SSInsUnits.None), "Sans Unité")
            .Items.Add(CInt(SSInsUnits.Inches), "Pouces")
            .Items.Add(CInt(SSInsUnits.Feet), "Pieds")
            .Items.Add(CInt(SSInsUnits.Miles), "Miles")
            .Items.Add(CInt(SSInsUnits.Milimeter), "Millimètres")
            .Items.Add(CInt(SSInsUnits.Centimeter), "Centimètres")
            .Items.Add(CInt(SSInsUnits.Meter), "Mètres")
            .SelectedIndex = CInt(m_InsUnits)
        End With

        With Me.LstConvertInsUnits
            .Items.Clear()
            ' Only metric targets are offered, and the list starts on Millimètres.
            .Items.Add(CInt(SSInsUnits.Milimeter), "Millimètres")
            .Items.Add(CInt(SSInsUnits.Centimeter), "Centimètres")
            .Items.Add(CInt(SSInsUnits.Meter), "Mètres")
            .SelectedIndex = 0
        End With

    End Sub


#End Region

End Class
