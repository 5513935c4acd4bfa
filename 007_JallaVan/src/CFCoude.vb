Option Compare Text
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Public Class CFCoude
    Inherits System.Windows.Forms.Form

#Region "Déclarations GENERALES"
    ''' <summary>
    ''' Connection object created in SetDatas, which closes its underlying connection again once the
    ''' table has been filled.
    ''' </summary>
    Dim CnDatas As TelreNex.CsDatasOleDbConnection
    ''' <summary>
    ''' Registry section under which GetRegValues and SetRegValues read and write the bend
    ''' dimensions and the drawing options.
    ''' </summary>
    Public Const REGNET_SECTION_V_COUDE = "SSCONSTRUCTION/COUDE"
    ''' <summary>
    ''' Default for the hidden Catégorie column of new grid rows. It must equal the value in the
    ''' binding source filter set in SetDatas, or newly added rows would fall out of the filtered
    ''' view.
    ''' </summary>
    Private Const COTE_CATEGORIE = "COUDE"
#End Region

#Region "Public PROPERTY"
    ''' <summary>
    ''' Pipe diameter D. Draw places the outer and inner walls D/2 on either side of the centreline,
    ''' and the field checks keep D below 2 × m_r.
    ''' </summary>
    Private m_D As Double
    ''' <summary>
    ''' Bend radius to the centreline. It is kept above m_D / 2 so that the inner wall radius r −
    ''' D/2 stays positive.
    ''' </summary>
    Private m_r As Double
    ''' <summary>
    ''' Bend angle in degrees. It is accepted from 0 to 360 inclusive and used as the sweep of every
    ''' arc in Draw.
    ''' </summary>
    Private m_Angle As Double
    ''' <summary>
    ''' Tangent length r·tan(angle/2), recomputed by Draw on each paint and shown in ChpX. Because
    ''' the angle used is capped at 90, it never exceeds m_r.
    ''' </summary>
    Private m_x As Double
    ''' <summary>
    ''' When True, the mark at the tangent intersection point is red and the centre mark grey; when
    ''' False, the colours swap. It mirrors option index 1 of OptSetCentrage.
    ''' </summary>
    Private m_OptCentreExt As Boolean
    ''' <summary>
    ''' When True, Draw joins the ends of the outer and inner arcs so the bend outline is closed. It
    ''' mirrors option index 1 of OptSetAspect.
    ''' </summary>
    Private m_OptFermé As Boolean
    ''' <summary>
    ''' m_OptMarques and m_OptBloc follow ChkMarques and ChkBlock and are persisted to the registry;
    ''' Draw does not read them.
    ''' </summary>
    Private m_OptMarques As Boolean
    Private m_OptBloc As Boolean
    ''' <summary>
    ''' Shown and edited in ChpScaleAxe and persisted to the registry; the drawing code in this
    ''' class does not read it.
    ''' </summary>
    Private m_EchTlAxe As Double

    ''' <summary>
    ''' The setter stores the value with no range check. CtrlArguments, and the Shown handler after
    ''' a pick, are where an unusable diameter is caught.
    ''' </summary>
    Public Property Diamètre() As Double
        Get
            Return m_D
        End Get
        Set(ByVal Value As Double)
            m_D = Value
        End Set
    End Property
    Public Property Rayon() As Double
        Get
            Return m_r
        End Get
        Set(ByVal Value As Double)
            m_r = Value
        End Set
    End Property
    Public Property Angle() As Double
        Get
            Return m_Angle
        End Get
        Set(ByVal Value As Double)
            m_Angle = Value
        End Set
    End Property
    Public Property EchTlAxe() As Double
        Get
            Return m_EchTlAxe
        End Get
        Set(ByVal Value As Double)
            m_EchTlAxe = Value
        End Set
    End Property
    Public Property OptCentreExt() As Boolean
        Get
            Return m_OptCentreExt
        End Get
        Set(ByVal Value As Boolean)
            m_OptCentreExt = Value
        End Set
    End Property
    Public Property OptFermé() As Boolean
        Get
            Return m_OptFermé
        End Get
        Set(ByVal Value As Boolean)
            m_OptFermé = Value
        End Set
    End Property
    Public Property OptMarques() As Boolean
        Get
            Return m_OptMarques
        End Get
        Set(ByVal Value As Boolean)
            m_OptMarques = Value
        End Set
    End Property
    Public Property OptBloc() As Boolean
        Get
            Return m_OptBloc
        End Get
        Set(ByVal Value As Boolean)
            m_OptBloc = Value
        End Set
    End Property
    ''' <summary>
    ''' Default Materiel and Type for new grid rows. They stay empty until BtnDefValues copies them
    ''' from the active row.
    ''' </summary>
    Dim m_DefMateriel As String = String.Empty
    Dim m_DefType As String = String.Empty

    ''' <summary>
    ''' Which value field a pick button started on; None means no pick is pending. The Shown handler
    ''' resets it to None.
    ''' </summary>
    Private m_PickButton As PkcButton = PkcButton.None
    ''' <summary>
    ''' Value of the picked field at the moment its pick button was clicked. The Shown handler
    ''' restores it if the new value fails CtrlArguments.
    ''' </summary>
    Private m_PickHoldValue As Double
    Public Property PickButton() As PkcButton
        Get
            Return m_PickButton
        End Get
        Set(ByVal Value As PkcButton)
            m_PickButton = Value
        End Set
    End Property


    ''' <summary>
    ''' Set at the end of the first Load, so a later Load does not reread the registry, rebind the
    ''' data or redo the grid caption setup.
    ''' </summary>
    Private m_FormIsLoaded As Boolean
    ''' <summary>
    ''' Raised while code writes to the value controls, so TrackBar.ValueChanged does not feed the
    ''' programmatic value back into m_Angle and ChpAngle.
    ''' </summary>
    Private m_ChpValidatedEvent As Boolean
    ''' <summary>
    ''' Backing field for DataChanged; its setter also keeps the Save button in step.
    ''' </summary>
    Private m_DataChanged As Boolean

#End Region

#Region "Form Evènements"
    ''' <summary>
    ''' Order matters: registry values go into the fields first, then the fields into the controls,
    ''' then the grid is bound, which raises InitializeLayout and configures the columns.
    ''' </summary>
    Private Sub CFCoude_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        If Not m_FormIsLoaded Then
            GetRegValues()
            SetValues()
            SetDatas()
            'Customize
            Dim rc As Infragistics.Shared.ResourceCustomizer = Infragistics.Win.UltraWinGrid.Resources.Customizer
            rc.SetCustomizedString("RowFilterDropDownNonBlanksItem", "(NonVide)")
            rc.SetCustomizedString("RowFilterDropDownCustomItem", "(Personnalisé)")
            rc.SetCustomizedString("RowFilterDropDownBlanksItem", "(Vide)")
            rc.SetCustomizedString("RowFilterDropDownAllItem", "(Tous)")
            rc.SetCustomizedString("RowFilterDropDownEquals", "(Egal)")
            rc.SetCustomizedString("RowFilterDropDownNotEquals", "(N'est pas égal à)")
            rc.SetCustomizedString("RowFilterDropDownGreaterThan", "(Plus grand que)")
            rc.SetCustomizedString("RowFilterDropDownGreaterThanOrEqualTo", "(Plus grand ou égal à)")
            rc.SetCustomizedString("RowFilterDropDownLessThan", "(Plus petit que)")
            rc.SetCustomizedString("RowFilterDropDownLessThanOrEqualTo", "(Plus petit ou égal à)")
            rc.SetCustomizedString("RowFilterDropDownLike", "(Comme)")
            rc.SetCustomizedString("RowFilterDropDownMatch", "(Correspond à une expression régulière)")
            rc.SetCustomizedString("RowFilterDialogBlanksItem", "(Blancs)")
            rc.SetCustomizedString("RowFilterDropDownNotEquals", "(N'est pas égal à)")
            rc.SetCustomizedString("RowFilterDropDownEquals", "(Egal à)")
            rc.SetCustomizedString("RowFilterDropDown_Operator_Contains", "(Contient)")
            rc.SetCustomizedString("RowFilterDropDown_Operator_DoesNotContain", "(Ne contient pas)")
            rc.SetCustomizedString("RowFilterDropDown_Operator_DoesNotEndWith", "(Ne fini pas avec)")
            rc.SetCustomizedString("RowFilterDropDown_Operator_DoesNotMatch", "(Ne correspond pas)")
            rc.SetCustomizedString("RowFilterDropDown_Operator_DoesNotStartWith", "(Ne commence pas avec)")
            rc.SetCustomizedString("RowFilterDropDown_Operator_StartsWith", "(Commence avec)")
            rc.SetCustomizedString("RowFilterDropDown_Operator_EndsWith", "(Fini avec)")
            rc.SetCustomizedString("RowFilterDropDown_Operator_Like", "(Comme)")
            rc.SetCustomizedString("RowFilterDropDown_Operator_Match", "(Correspond à)")
            rc.SetCustomizedString("RowFilterDropDown_Operator_NotLike", "(N'est pas comme)")
            rc.SetCustomizedString("RowFilterLogicalOperator_And", "(Et)")
            rc.SetCustomizedString("RowFilterLogicalOperator_Or", "(Ou)")


            m_FormIsLoaded = True
        End If
    End Sub
    ''' <summary>
    ''' After a pick, the picked field's current value is checked together with the other
    ''' dimensions. If CtrlArguments accepts, the controls are refreshed; otherwise the field gets
    ''' back its value from before the pick and an error names the field. Either way the picture is
    ''' repainted and the pending pick is cleared.
    ''' </summary>
    Private Sub CFCoude_Shown(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles MyBase.Shown
        ' Runs only once Load has completed and a pick is pending; otherwise only the repaint and
        ' the reset below happen.
        If m_FormIsLoaded AndAlso Not m_PickButton = PkcButton.None Then
            If CtrlArguments() Then
                SetValues()
            Else
                ' DoEvents lets pending window messages run before the message box opens.
                System.Windows.Forms.Application.DoEvents()
                Dim Mess As String = String.Empty
                Select Case m_PickButton
                    Case PkcButton.Angle
                        'Traite l'anomalie
                        m_Angle = m_PickHoldValue
                        Mess = "Valeur de l'Angle incorrect !."
                    Case PkcButton.Rayon
                        'Traite l'anomalie
                        m_r = m_PickHoldValue
                        Mess = "Valeur du Rayon incorrect !."
                    Case PkcButton.Diamètre
                        'Traite l'anomalie
                        m_D = m_PickHoldValue
                        Mess = "Valeur du Diamètre incorrect !."
                End Select
                ' Repaints with the restored value before the error box appears.
                PictureBox.Refresh()
                System.Windows.Forms.Application.DoEvents()
                MessageBox.Show(Mess, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
        PictureBox.Refresh()
        System.Windows.Forms.Application.DoEvents()
        ' Cleared so that a later Shown without a new pick skips the check.
        m_PickButton = PkcButton.None
    End Sub
    
    ''' <summary>
    ''' Remembers which field is being picked and saves its current value; the value itself is not
    ''' changed here. Under Option Compare Text the name match ignores case.
    ''' </summary>
    Private Sub BtnPick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles BtnPickAngle.Click, BtnPickr.Click, BtnPickD.Click
        Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "BtnPickAngle"
                m_PickButton = PkcButton.Angle
                m_PickHoldValue = m_Angle
            Case "BtnPickr"
                m_PickButton = PkcButton.Rayon
                m_PickHoldValue = m_r
            Case "BtnPickD"
                m_PickButton = PkcButton.Diamètre
                m_PickHoldValue = m_D
        End Select
    End Sub
    ''' <summary>
    ''' Ok commits the grid's pending rows to the database, then reads the option controls and
    ''' persists everything to the registry. Appliquer does the same without touching the database,
    ''' and Annuler does nothing here. Dimensions are not read back because the validation handlers
    ''' and the track bar keep m_D, m_r and m_Angle current.
    ''' </summary>
    Private Sub Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles BtnOk.Click, BtnAppliquer.Click, BtnAnnuler.Click
        Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "BtnOk"
                UpdateDatas()
                GetValues()
                SetRegValues()
            Case "BtnAppliquer"
                GetValues()
                SetRegValues()
            Case "BtnAnnuler"
        End Select
    End Sub
    ''' <summary>
    ''' Copies the current bend dimensions into a new grid row. Edits to the current row are ended
    ''' first, AddNew opens a row from the bottom template, and the grid tab is brought forward
    ''' before the cells are filled.
    ''' </summary>
    Private Sub BtnSaveCotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSaveCotes.Click
        BDsAcDatas.EndEdit()
        GridCotes.DisplayLayout.Bands(0).AddNew()
        Tab.Tabs(1).Selected = True
        If Not GridCotes.ActiveRow Is Nothing Then
            With GridCotes.ActiveRow
                ' Cells are written only when the active row is the add row, so an existing
                ' record's values are left as they are.
                If .IsAddRow Then
                    .Cells("Angle").Value = m_Angle
                    .Cells("r").Value = m_r
                    .Cells("d").Value = m_D
                End If
            End With
        End If
    End Sub
#End Region

#Region "Reg values"
    ''' <summary>
    ''' Each value falls back to its default when absent: D 110, r 100, angle 90, options
    ''' True/True/False/True, axis scale 0.1. These defaults pass CtrlArguments, since 100 &gt; 110
    ''' / 2 = 55.
    ''' </summary>
    Private Sub GetRegValues()
        m_D = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.SSA_JalmeRo, REGNET_SECTION_V_COUDE, "Diamètre", 110)
        m_r = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.SSA_JalmeRo, REGNET_SECTION_V_COUDE, "Rayon", 100)
        m_Angle = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.SSA_JalmeRo, REGNET_SECTION_V_COUDE, "Angle", 90)
        m_OptCentreExt = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.SSA_JalmeRo, REGNET_SECTION_V_COUDE, "OptCentreExt", True)
        m_OptFermé = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.SSA_JalmeRo, REGNET_SECTION_V_COUDE, "OptFermé", True)
        m_OptMarques = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.SSA_JalmeRo, REGNET_SECTION_V_COUDE, "OptMarques", False)
        m_OptBloc = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.SSA_JalmeRo, REGNET_SECTION_V_COUDE, "OptBloc", True)
        m_EchTlAxe = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.SSA_JalmeRo, REGNET_SECTION_V_COUDE, "EchTlAxe", 0.1)
    End Sub
    ''' <summary>
    ''' Writes the fields as they stand, with no range check. The Ok and Appliquer buttons call it
    ''' right after GetValues.
    ''' </summary>
    Private Sub SetRegValues()
        MelviBex.CsRegistre.SetRegDouble(MelviBex.RegRootKey.SSA_JalmeRo, REGNET_SECTION_V_COUDE, "Rayon", m_r)
        MelviBex.CsRegistre.SetRegDouble(MelviBex.RegRootKey.SSA_JalmeRo, REGNET_SECTION_V_COUDE, "Diamètre", m_D)
        MelviBex.CsRegistre.SetRegDouble(MelviBex.RegRootKey.SSA_JalmeRo, REGNET_SECTION_V_COUDE, "Rayon", m_r)
        MelviBex.CsRegistre.SetRegDouble(MelviBex.RegRootKey.SSA_JalmeRo, REGNET_SECTION_V_COUDE, "Angle", m_Angle)
        MelviBex.CsRegistre.SetRegBOOL(MelviBex.RegRootKey.SSA_JalmeRo, REGNET_SECTION_V_COUDE, "OptCentreExt", m_OptCentreExt)
        MelviBex.CsRegistre.SetRegBOOL(MelviBex.RegRootKey.SSA_JalmeRo, REGNET_SECTION_V_COUDE, "OptFermé", m_OptFermé)
        MelviBex.CsRegistre.SetRegBOOL(MelviBex.RegRootKey.SSA_JalmeRo, REGNET_SECTION_V_COUDE, "OptMarques", m_OptMarques)
        MelviBex.CsRegistre.SetRegBOOL(MelviBex.RegRootKey.SSA_JalmeRo, REGNET_SECTION_V_COUDE, "OptBloc", m_OptBloc)
        MelviBex.CsRegistre.SetRegDouble(MelviBex.RegRootKey.SSA_JalmeRo, REGNET_SECTION_V_COUDE, "EchTlAxe", m_EchTlAxe)

    End Sub
#End Region

#Region "Frm Values"
    ''' <summary>
    ''' Pushes the fields into the controls. The flag is up for the whole call so the TrackBar
    ''' assignment does not update m_Angle and ChpAngle again through UltraTrackBar1_ValueChanged;
    ''' it is lowered at the end.
    ''' </summary>
    Private Sub SetValues()
        m_ChpValidatedEvent = True
        Try
            ChpAngle.Text = m_Angle.ToString
            ' TrackBar.Value is an integer, so a fractional angle such as 47.5 becomes 48 on the
            ' bar while ChpAngle shows the exact number. An exception from any assignment here,
            ' such as a value outside the bar's range, is caught below and leaves the later
            ' controls unchanged, but the repaint still runs.
            TrackBar.Value = m_Angle
            ChpDiamètre.Text = m_D.ToString
            ChpRayon.Text = m_r.ToString
            ChpScaleAxe.Text = m_EchTlAxe.ToString
            ChkBlock.Checked = m_OptBloc
            ChkMarques.Checked = m_OptMarques
            ' Option index 1 means a closed outline (and, for centring, the red mark at the
            ' tangent point), index 0 the opposite. This matches GetValues and
            ' OptSetAspect_ValueChanged.
            If m_OptFermé Then
                OptSetAspect.CheckedIndex = 1
            Else
                OptSetAspect.CheckedIndex = 0
            End If
            If m_OptCentreExt Then
                OptSetCentrage.CheckedIndex = 1
            Else
                OptSetCentrage.CheckedIndex = 0
            End If
        Catch ex As Exception
        End Try
        PictureBox.Refresh()
        m_ChpValidatedEvent = False
    End Sub
    ''' <summary>
    ''' Reads only the axis scale and the options. The scale text is converted to Double by an
    ''' implicit conversion using the current culture.
    ''' </summary>
    Private Sub GetValues()
        m_EchTlAxe = ChpScaleAxe.Text
        m_OptBloc = ChkBlock.Checked
        m_OptMarques = ChkMarques.Checked
        ' Index 0 gives False; any other index gives True.
        If OptSetAspect.CheckedIndex = 0 Then
            m_OptFermé = False
        Else
            m_OptFermé = True
        End If
        If OptSetCentrage.CheckedIndex = 0 Then
            m_OptCentreExt = False
        Else
            m_OptCentreExt = True
        End If
    End Sub

    Private Sub ChpDiamètre_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles ChpDiamètre.KeyDown
        Select Case e.KeyCode
            Case Keys.Up
            Case Keys.Down
            Case Keys.F3
        End Select
    End Sub
    ''' <summary>
    ''' Field check raised by the text box before the value is stored; setting e.Cancel rejects the
    ''' entry. The angle must lie in 0..360 inclusive, and the other fields must be above 0.
    ''' Diameter and radius are then cross-checked against the other stored field. Example: with m_r
    ''' 100, a diameter of 200 is refused (200 / 2 &gt;= 100) and 199 accepted; with m_D 110, a
    ''' radius of 55 is refused and 56 accepted.
    ''' </summary>
    Private Sub Chp_OnValidated(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles ChpAngle.OnValidated, ChpDiamètre.OnValidated, ChpRayon.OnValidated, ChpScaleAxe.OnValidated
        Dim Chp As GaldaNex.TextBoxPlus = CType(sender, GaldaNex.TextBoxPlus)
        Try
            Dim Value As Double = Convert.ToDouble(Chp.Text)
            If Chp.Name = "ChpAngle" Then
                If Value < 0 Then
                    MessageBox.Show("Valeur négative !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
                If Value > 360 Then
                    MessageBox.Show("Valeur Trop Grande !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            Else
                If Value <= 0 Then
                    MessageBox.Show("Valeur négative ou 0 !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            End If
            ' Cross-checks run only after the range checks pass, so a single bad entry shows at
            ' most one message. ChpScaleAxe has no cross-check.
            If Not e.Cancel Then
                Select Case Chp.Name
                    Case "ChpDiamètre"
                        If Value / 2 >= m_r Then
                            MessageBox.Show("Cette valeur doit être inférieure à 2x le rayon !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            e.Cancel = True
                        End If
                    Case "ChpRayon"
                        If Value <= m_D / 2 Then
                            MessageBox.Show("Cette valeur doit être supérieure au diamètre /2. !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            e.Cancel = True
                        End If
                End Select
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur :" & vbCrLf & ex.Message, "Erreur de Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End Try
    End Sub
    ''' <summary>
    ''' Stores the accepted value in the matching field and rewrites every control from the fields,
    ''' which also puts the text in Double.ToString form. The flag keeps the direct TrackBar
    ''' assignment from looping back through the bar's handler.
    ''' </summary>
    Private Sub Chp_Validated(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles ChpAngle.Validated, ChpDiamètre.Validated, ChpRayon.Validated, ChpScaleAxe.Validated
        Dim Chp As GaldaNex.TextBoxPlus = CType(sender, GaldaNex.TextBoxPlus)
        m_ChpValidatedEvent = True
        Try
            Dim Value As Double = Convert.ToDouble(Chp.Text)
            Select Case Chp.Name
                Case "ChpAngle" : m_Angle = Value : TrackBar.Value = Value
                Case "ChpDiamètre" : m_D = Value
                Case "ChpRayon" : m_r = Value
                Case "ChpScaleAxe" : m_EchTlAxe = Value
            End Select
            ' SetValues lowers the flag itself at its end.
            SetValues()
            PictureBox.Refresh()
        Catch ex As Exception
            MessageBox.Show("Erreur :" & vbCrLf & ex.Message, "Erreur de Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        m_ChpValidatedEvent = False
    End Sub
    ''' <summary>
    ''' Degrees to radians: 90 gives π/2, 45 gives π/4.
    ''' </summary>
    Private Function DegToRad(ByVal Value As Double) As Double
        DegToRad = (Value / 180) * System.Math.PI
    End Function

    ''' <summary>
    ''' Reacts only to the user moving the bar; while SetValues or Chp_Validated write to the bar,
    ''' the flag is up and nothing happens. A move writes the whole-number angle into the field and
    ''' text box and repaints. It does not pass through Chp_OnValidated, so the bar's own range
    ''' bounds the angle.
    ''' </summary>
    Private Sub UltraTrackBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles TrackBar.ValueChanged
        If Not m_ChpValidatedEvent Then
            m_Angle = TrackBar.Value
            ChpAngle.Text = m_Angle.ToString
            PictureBox.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Both option sets share this handler. Index 0 clears the matching flag and any other index
    ''' sets it, and the picture is redrawn at once. The registry is still written only by Ok or
    ''' Appliquer.
    ''' </summary>
    Private Sub OptSetAspect_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles OptSetAspect.ValueChanged, OptSetCentrage.ValueChanged
        Dim OptSet As Infragistics.Win.UltraWinEditors.UltraOptionSet = CType(sender, Infragistics.Win.UltraWinEditors.UltraOptionSet)
        Select Case OptSet.Name
            Case "OptSetAspect"
                If OptSet.CheckedIndex = 0 Then
                    m_OptFermé = False
                Else
                    m_OptFermé = True
                End If
            Case "OptSetCentrage"
                If OptSet.CheckedIndex = 0 Then
                    m_OptCentreExt = False
                Else
                    m_OptCentreExt = True
                End If
        End Select
        PictureBox.Refresh()
    End Sub
    ''' <summary>
    ''' When the tab keyed "Values" becomes active, the grid shows a selection: the active row if
    ''' there is one, otherwise the first row. The key comparison ignores case under Option Compare
    ''' Text.
    ''' </summary>
    Private Sub Tab_ActiveTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.ActiveTabChangedEventArgs) _
    Handles Tab.ActiveTabChanged
        If e.Tab.Key = "Values" Then
            If GridCotes.Rows.Count > 0 Then
                If GridCotes.ActiveRow Is Nothing Then
                    GridCotes.Rows(0).Selected = True
                Else
                    GridCotes.ActiveRow.Selected = True
                End If
            End If
        End If
    End Sub
#End Region

#Region "Dessin"
    ''' <summary>
    ''' Draw computes m_x as a side effect, so ChpX is updated after it. When CtrlArguments fails,
    ''' Draw returns before resetting m_x, and ChpX keeps the last computed length.
    ''' </summary>
    Private Sub PictureBox_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
    Handles PictureBox.Paint
        Draw(e)
        ChpX.Text = m_x.ToString
    End Sub

    ''' <summary>
    ''' True only if r and D are not both zero, r exceeds D / 2, and the angle lies in 0..360
    ''' inclusive. Example: D 110, r 100, angle 90 passes; r 55 fails because 55 is not above 55;
    ''' angle 400 fails. The return variable starts False, so when the first test does not set it,
    ''' the result is failure.
    ''' </summary>
    Private Function CtrlArguments() As Boolean
        If Not (m_r = 0 And m_D = 0) AndAlso m_r > (m_D / 2) Then CtrlArguments = True
        If CtrlArguments AndAlso m_Angle <= 360 And m_Angle >= 0 Then
            CtrlArguments = True
        Else
            CtrlArguments = False
        End If
    End Function
    ''' <summary>
    ''' Builds the bend in model units, then scales and centres it in the picture box. It draws the
    ''' outer and inner walls, the dash-dot centreline, the optional closing lines, the tangent
    ''' construction, two marks and three dimension annotations. Unusable dimensions show LblError
    ''' and draw nothing.
    ''' </summary>
    Private Sub Draw(ByVal e As System.Windows.Forms.PaintEventArgs)
        If Not CtrlArguments() Then
            LblError.Visible = True
            Exit Sub
        Else
            LblError.Visible = False
        End If
        ' MinimumSize here is the form's. The ratio of the current form height to its minimum
        ' height (VR) scales the offset of the X dimension. Example: height 600 with a minimum of
        ' 400 gives VR 1.5 and an offset of 105 pixels instead of 70.
        With MinimumSize
            Dim Ha As Single = .Height
            Dim Ha0 As Single = .Width
            Dim HR As Single = Me.Width / Ha0
            Dim VR As Single = Me.Height / Ha
            Dim Hp As Single = PictureBox.Height
            Dim Wp As Single = PictureBox.Width
            ' The three arcs share one centre. The outer square spans 0..2r+D, the inner square
            ' starts at D with side 2r−D, and the centreline square starts at D/2 with side 2r.
            ' With D 110 and r 100 these span 0..310, 110..200 and 55..255, all centred on 155,
            ' giving radii 155, 45 and 100.
            Dim RayonExt As Single = (m_r * 2) + m_D
            Dim RayonLine As Single = m_r * 2
            Dim RayonInt As Single = (m_r * 2) - m_D
            Dim PathCoude As New GraphicsPath
            Dim ScaleEch As Single
            ' The scale fits the outer square into two thirds of the smaller picture side.
            ' Example: a 300×200 picture with an outer side of 310 gives (200 / 1.5) / 310 ≈ 0.43.
            If Wp > Hp Then
                ScaleEch = (Hp / 1.5) / RayonExt
            Else
                ScaleEch = (Wp / 1.5) / RayonExt
            End If
            Dim MatriceEch As New Matrix()
            MatriceEch.Scale(ScaleEch, ScaleEch)

            Dim Centre As New PointF(Wp / 2, Hp / 2)
            Dim MatOffsetPlan As New Matrix
            ' Translating by the picture centre minus half the scaled outer square puts the common
            ' arc centre exactly on Centre. That is why Centre is used later as the bend centre
            ' for the marks and the radius arrow.
            Dim xOffset As Single = Centre.X - (RayonExt / 2) * ScaleEch
            Dim yOffset As Single = Centre.Y - (RayonExt / 2) * ScaleEch
            MatOffsetPlan.Translate(xOffset, yOffset)
            Dim PenCoude As New Pen(Color.Black, 2)
            Dim PenCote As New Pen(Color.Black, 1)
            Dim PenPlansA As New Pen(Color.Blue, 1)
            PenPlansA.DashStyle = DashStyle.DashDot
            PenPlansA.DashPattern = New Single() {20, 5, 2, 5}
            Dim points() As PointF = Nothing
            Dim pointsA() As PointF = Nothing
            Dim pXa As PointF
            ' Reset before the tangent construction. The labels are made visible here and hidden
            ' below only when their annotation cannot be drawn.
            m_x = 0
            LblX.Visible = True
            LblD.Visible = True
            Lblr.Visible = True
            With PathCoude
                .StartFigure()
                ' GDI+ measures angles clockwise from the positive x axis, so each arc starts at
                ' 90°, straight below the centre, and sweeps m_Angle clockwise towards the left.
                ' The outer and inner arcs go in as two figures of one path, which GetPoints
                ' relies on to find their end points.
                .AddArc(New RectangleF(0, 0, RayonExt, RayonExt), 90, CType(m_Angle, Single))
                .StartFigure()
                .AddArc(New RectangleF(CSng(m_D), CSng(m_D), RayonInt, RayonInt), 90, CType(m_Angle, Single))
                ' Scaling first and translating second keeps the offset in pixels.
                .Transform(MatriceEch)
                .Transform(MatOffsetPlan)
                e.Graphics.DrawPath(PenCoude, PathCoude)
                If .PointCount > 0 Then
                    points = GetPoints(PathCoude)
                    ' points(0) and points(2) are the starts of the outer and inner arcs, and
                    ' points(3) and points(1) are their ends. The two lines close the section at
                    ' both ends of the bend.
                    If Not points Is Nothing AndAlso m_OptFermé Then
                        e.Graphics.DrawLine(PenCoude, points(0).X, points(0).Y, points(2).X, points(2).Y)
                        e.Graphics.DrawLine(PenCoude, points(1).X, points(1).Y, points(3).X, points(3).Y)
                    End If
                End If

                'ArcA 
                PathCoude.Dispose()
                PathCoude = New GraphicsPath
                With PathCoude
                    .AddArc(New RectangleF(CSng(m_D / 2), CSng(m_D / 2), RayonLine, RayonLine), 90, CType(m_Angle, Single))
                    .Transform(MatriceEch)
                    .Transform(MatOffsetPlan)
                    e.Graphics.DrawPath(PenPlansA, PathCoude)
                    If .PointCount > 0 Then
                        ' An arc's PathPoints are cubic Bézier points: index 0 is the arc start
                        ' and index 3 ends its first segment.
                        pointsA = PathCoude.PathPoints
                        If Not pointsA Is Nothing Then
                            ' The tangent length uses at most 90°, so x = r·tan(angle/2) never
                            ' exceeds r. Examples: 90° gives x = r = 100; 60° gives 100·tan 30° ≈
                            ' 57.7; 120° is treated as 90°.
                            Dim xx As Double = m_Angle
                            If xx > 90 Then xx = 90
                            m_x = m_r * System.Math.Tan(DegToRad(xx / 2))
                            Dim Xscale As Single = CType(m_x * ScaleEch, Single)
                            ' At its start the centreline runs horizontally, so moving left by the
                            ' scaled x gives the tangent intersection point pXa. The grey dashed
                            ' lines join pXa to the arc start and to point index 3.
                            pXa = New PointF(pointsA(0).X - Xscale, pointsA(0).Y)
                            Dim PenRef As New Pen(Color.LightGray, 1)
                            PenRef.DashStyle = DashStyle.Dash
                            PenRef.DashPattern = New Single() {5, 5}
                            e.Graphics.DrawLine(PenRef, pointsA(0), pXa)
                            e.Graphics.DrawLine(PenRef, pXa, pointsA(3))
                            PenRef.Dispose()
                        End If
                    End If
                End With

                ' Both marks are drawn in either case; OptCentreExt only decides which one is red.
                If m_OptCentreExt Then
                    e.Graphics.DrawPath(Pens.Gray, GrFunctions.SetMarque(10, Centre, 3, _
                                                                            0))
                    e.Graphics.DrawPath(Pens.Red, GrFunctions.SetMarque(10, pXa, 3, _
                                                                            0))
                Else
                    e.Graphics.DrawPath(Pens.Red, GrFunctions.SetMarque(10, Centre, 3, _
                                                                            0))
                    e.Graphics.DrawPath(Pens.Gray, GrFunctions.SetMarque(10, pXa, 3, _
                                                                            0))
                End If
                '---------------------------------------
                'Calcul et tracé de la cote Cote D
                '---------------------------------------
                If Not points Is Nothing Then
                    ' The D dimension is anchored at the inner arc's end, points(1), and turned
                    ' about it by 270 + angle degrees, so its direction follows the bend angle.
                    ' Its length is D in pixels, and LblD is placed near the middle point reported
                    ' by CsCote.
                    Dim MatRot As Matrix
                    MatRot = New Matrix
                    MatRot.RotateAt(270 + m_Angle, points(1))
                    Dim CcoteExt1 As New CsCote(CType(m_D * ScaleEch, Single), 10, 20, 10, points(1), 180, MatRot)
                    With CcoteExt1
                        e.Graphics.DrawPath(PenCote, .SetCote)
                        e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl1)
                        e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl2)
                        LblD.Location = GetTxtPoint(CcoteExt1.MiddleLcote, -2, -5)
                    End With
                    MatRot.Dispose()
                Else : LblD.Visible = False
                End If
                '---------------------------------------
                'Calcul et tracé de la cote Cote X
                '---------------------------------------
                If Not points Is Nothing Then
                    ' The X dimension has the scaled tangent length, starts at pXa and is not
                    ' rotated. Its offset grows with VR.
                    Dim CcoteX1 As New CsCote(CType(m_x * ScaleEch, Single), 10, 70 * VR, 10, pXa, 0, Nothing)
                    With CcoteX1
                        e.Graphics.DrawPath(PenCote, .SetCote)
                        e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl1)
                        e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl2)
                        LblX.Location = GetTxtPoint(CcoteX1.MiddleLcote, -2, -3)
                    End With
                Else : LblX.Visible = False
                End If
                '---------------------------------------
                'Calcul et tracé de la cote Cote r
                '---------------------------------------
                If Not points Is Nothing Then
                    ' Alpha is half the angle, capped at 45°, so the radius arrow points at the
                    ' middle of the centreline arc for angles up to 90° and at the 45° position
                    ' beyond that. Example: 60° gives Alpha 30°, so with r 100 the tip sits at
                    ' (−50, 86.6) from the centre in model units.
                    Dim Alpha As Double = m_Angle / 2
                    If Alpha > 45 Then Alpha = 45
                    Dim Dxlr As Single = CType(m_r * System.Math.Sin(DegToRad(Alpha)), Single) * ScaleEch
                    Dim Dylr As Single = CType(m_r * System.Math.Cos(DegToRad(Alpha)), Single) * ScaleEch
                    Dim PtArrow As New PointF(Centre.X - Dxlr, Centre.Y + Dylr)
                    PathCoude.Dispose()
                    PathCoude = New GraphicsPath
                    ' The leader runs from the arrow tip to the centre, then 30 pixels to the
                    ' right, where the r label is placed.
                    PathCoude.AddLines(New PointF() {PtArrow, Centre, New PointF(Centre.X + 30, Centre.Y)})
                    e.Graphics.DrawPath(Pens.Blue, PathCoude)
                    Dim Pt As PointF = PathCoude.GetLastPoint
                    Lblr.Location = GetTxtPoint(Pt, -2, -3)

                    PathCoude.Dispose()
                    ' The arrow head sits at the tip, turned by Alpha − 90 degrees; both its
                    ' outline and its fill are drawn.
                    PathCoude = GrFunctions.SetArrow(10, PtArrow, CType(Alpha - 90, Single))
                    With PathCoude
                        e.Graphics.DrawPath(PenCote, PathCoude)
                        e.Graphics.FillPolygon(Brushes.Blue, .PathPoints, FillMode.Alternate)
                    End With
                Else : Lblr.Visible = False
                End If
            End With
            ' Disposes the last path, the pens and the matrices created in this call; PenRef is
            ' disposed where it is made.
            PathCoude.Dispose()
            PenCoude.Dispose()
            PenCote.Dispose()
            PenPlansA.Dispose()
            MatriceEch.Dispose()
            MatOffsetPlan.Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Returns five slots: 0 holds the path's first point, 1 its last point, 2 the first point of
    ''' the last figure after the first, and 3 the point just before it; slot 4 stays empty. For the
    ''' outer-plus-inner path these are outer start, inner end, inner start and outer end. Type 0 in
    ''' PathData.Types marks a figure start. An empty path gives Nothing.
    ''' </summary>
    Private Function GetPoints(ByVal gPath As System.Drawing.Drawing2D.GraphicsPath) As PointF()
        With gPath
            Dim Pf(4) As PointF
            If .PointCount > 0 Then
                Dim PathDatas As PathData
                PathDatas = .PathData
                If PathDatas.Points.Length > 0 Then
                    Pf(0) = PathDatas.Points(0)
                    Pf(1) = PathDatas.Points(PathDatas.Points.Length - 1)
                    Dim i As Integer
                    For i = 0 To PathDatas.Points.Length - 1
                        If PathDatas.Types(i) = 0 And i > 0 Then
                            Pf(2) = PathDatas.Points(i)
                            Pf(3) = PathDatas.Points(i - 1)
                        End If
                    Next
                End If
                Return Pf
            End If
            Return Nothing
        End With
    End Function
    ''' <summary>
    ''' CInt rounds to the nearest integer, with ties going to even, after the pixel offsets are
    ''' added.
    ''' </summary>
    Private Function GetTxtPoint(ByVal Pt As PointF, ByVal offsetx As Single, ByVal offsety As Single) As Point
        Dim xp As Integer = CInt(Pt.X + offsetx)
        Dim yp As Integer = CInt(Pt.Y + offsety)
        Return New Point(xp, yp)
    End Function
#End Region

#Region "UltraGrid"
    ''' <summary>
    ''' The navigator add and delete items and the two value buttons are enabled only on a real data
    ''' row, not on the add-row template or the filter row.
    ''' </summary>
    Private Sub GridCotes_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCotes.AfterRowActivate
        Dim ByRow As Infragistics.Win.UltraWinGrid.UltraGridRow = GridCotes.ActiveRow
        If Not ByRow.IsAddRow And Not ByRow.IsFilterRow Then
            BindingNavigatorAddNewItem.Enabled = True
            BindingNavigatorDeleteItem.Enabled = True
            BtnDefValues.Enabled = True
            BtnSetValues.Enabled = True
        Else
            BindingNavigatorAddNewItem.Enabled = False
            BindingNavigatorDeleteItem.Enabled = False
            BtnDefValues.Enabled = False
            BtnSetValues.Enabled = False

        End If
    End Sub
    Private Sub GridCotes_AfterRowFilterChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) _
         Handles GridCotes.AfterRowFilterChanged
        If e.Column.Key = "Catégorie" Then
        End If
    End Sub
    ''' <summary>
    ''' Runs when the grid is bound. A failure is reported in a message box and the form carries on.
    ''' </summary>
    Private Sub GridCotes_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) _
    Handles GridCotes.InitializeLayout
        Try
            GridCotesInitBand_0(e.Layout.Bands(0))
            GridCotes.Text = "Cotes Coudes"
            e.Layout.CaptionVisible = Infragistics.Win.DefaultableBoolean.True
            e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
            e.Layout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Catégorie is hidden and preset to the bend category so rows added here match the binding
    ''' filter. Materiel and Type take the current defaults, which are empty at bind time and later
    ''' set by BtnDefValues. Numeric columns default to 0, except Angle, which defaults to 90. Only
    ''' Catégorie, Materiel and Type allow row filtering.
    ''' </summary>
    Private Sub GridCotesInitBand_0(ByVal GridBand As Infragistics.Win.UltraWinGrid.UltraGridBand)
        GridBand.HeaderVisible = False
        With GridBand
            .Header.Caption = "Cotes Coudes"
            .Header.Appearance.BackColor = Color.FromArgb(255, 128, 255)
            .Header.Appearance.BackColor2 = Color.FromArgb(255, 192, 255)
        End With

        With GridBand.Columns("Create")
            .Hidden = True
            .Header.Caption = "User Create"
            .DefaultCellValue = "USER"
        End With

        With GridBand.Columns("Catégorie")
            .Hidden = True
            .Header.Caption = "Catégorie"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 75
            .DefaultCellValue = COTE_CATEGORIE
        End With

        With GridBand.Columns("Materiel")
            .Hidden = False
            .Header.Caption = "Materiel"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 100
            .DefaultCellValue = m_DefMateriel
        End With

        With GridBand.Columns("Type")
            .Hidden = False
            .Header.Caption = "Type"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 120
            .DefaultCellValue = m_DefType
        End With
        With GridBand.Columns("NoArticle")
            .Hidden = False
            .Header.Caption = "No Article"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 100
            .DefaultCellValue = ""
        End With
        With GridBand.Columns("Dimension")
            .Hidden = False
            .Header.Caption = "Dimension"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 100
            .DefaultCellValue = ""
        End With
        With GridBand.Columns("d")
            .Hidden = False
            .Header.Caption = "Diamètre"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 75
            .DefaultCellValue = 0
        End With
        With GridBand.Columns("d1")
            .Hidden = True
            .Header.Caption = "d1"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With
        With GridBand.Columns("A")
            .Hidden = True
            .Header.Caption = "A"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 75
            .DefaultCellValue = 0
        End With
        With GridBand.Columns("X1")
            .Hidden = True
            .Header.Caption = "X1"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With
        With GridBand.Columns("X2")
            .Hidden = True
            .Header.Caption = "X2"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With
        With GridBand.Columns("X3")
            .Hidden = True
            .Header.Caption = "X3"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With
        With GridBand.Columns("H0")
            .Hidden = True
            .Header.Caption = "H0"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With
        With GridBand.Columns("h")
            .Hidden = True
            .Header.Caption = "h"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With
        With GridBand.Columns("h1")
            .Hidden = True
            .Header.Caption = "h1"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With
        With GridBand.Columns("K1")
            .Hidden = True
            .Header.Caption = "K1"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With
        With GridBand.Columns("K2")
            .Hidden = True
            .Header.Caption = "K2"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With
        With GridBand.Columns("K3")
            .Hidden = True
            .Header.Caption = "K3"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With
        With GridBand.Columns("r")
            .Hidden = False
            .Header.Caption = "Rayon"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 75
            .DefaultCellValue = 0
        End With
        With GridBand.Columns("Angle")
            .Hidden = False
            .Header.Caption = "Angle"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 90
        End With

        ' New rows come from a template row at the bottom. Filtering uses a filter row with a
        ' combo operand and offers only the Equals operator.
        With GridBand.Override
            .AllowDelete = Infragistics.Win.DefaultableBoolean.True
            .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            .RowSelectors = Infragistics.Win.DefaultableBoolean.True
            .RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            .RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton

            .TemplateAddRowPrompt = "Click ici pour un nouveau Coude..."
            .TemplateAddRowPromptAppearance.ForeColor = Color.Maroon
            .TemplateAddRowPromptAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .TemplateAddRowAppearance.BackColor = Color.FromArgb(245, 250, 255)
            .TemplateAddRowAppearance.ForeColor = System.Drawing.SystemColors.GrayText
            .AddRowAppearance.BackColor = Color.LightYellow
            .AddRowAppearance.ForeColor = Color.Blue
            .TemplateAddRowSpacingAfter = -1
            .TemplateAddRowSpacingBefore = -1

            .SpecialRowSeparator = Infragistics.Win.UltraWinGrid.SpecialRowSeparator.FilterRow
            .SpecialRowSeparatorAppearance.BackColor = Color.Maroon

            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            .FilterEvaluationTrigger = Infragistics.Win.UltraWinGrid.FilterEvaluationTrigger.Default
            .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Combo
            .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.WithOperand
            .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
            .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Equals
            .FilterRowPrompt = ""
        End With
    End Sub
    ''' <summary>
    ''' Replaces the grid's own delete prompt with a Yes/No box whose default is No. Yes lets the
    ''' delete go ahead and enables Save through DataChanged; No cancels it. The rows leave the
    ''' database only when UpdateDatas runs.
    ''' </summary>
    Private Sub GridCotes_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) _
    Handles GridCotes.BeforeRowsDeleted
        e.DisplayPromptMsg = False
        Dim MessRes As DialogResult = MessageBox.Show("Voulez-vous vraiment supprimer " & e.Rows.Length.ToString _
        & " Enregistrement(s) ?.", "Supprimer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
    MessageBoxDefaultButton.Button2)
        Select Case MessRes
            Case System.Windows.Forms.DialogResult.Yes
                Dim DataRows = e.Rows
                DataChanged = True
            Case System.Windows.Forms.DialogResult.No : e.Cancel = True
        End Select
    End Sub
    ''' <summary>
    ''' Checks typed values for d, r and Angle with the same rules as the value fields, reading the
    ''' other dimension from the same row. Example: in a row with r 100, a d of 200 is refused and
    ''' 150 accepted. Unlike the text fields, 0 passes the sign check here. Both checks of a case
    ''' run, so two messages can appear for one value.
    ''' </summary>
    Private Sub GridCotes_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) _
    Handles GridCotes.BeforeCellUpdate
        Dim ByRow As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row
        ' A cleared cell holds a database null and has no number to check.
        If e.NewValue IsNot Nothing AndAlso Not IsDBNull(e.NewValue) Then
            Select Case e.Cell.Column.Key
                Case "d"
                    Dim Newval As Double = Convert.ToDouble(e.NewValue)
                    Dim Ractuel As Double = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(ByRow.Cells("r").Value)
                    If Newval < 0 Then
                        MessageBox.Show("Valeur négative interdite !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End If
                    If Newval / 2 >= Ractuel Then
                        MessageBox.Show("Cette valeur doit être inférieure à 2x le rayon !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End If
                Case "r"
                    Dim Newval As Double = Convert.ToDouble(e.NewValue)
                    Dim Dactuel As Double = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(ByRow.Cells("d").Value)
                    If Newval < 0 Then
                        MessageBox.Show("Valeur négative interdite !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End If
                    If Newval <= Dactuel / 2 Then
                        MessageBox.Show("Cette valeur doit être supérieure au diamètre /2. !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End If
                Case "Angle"
                    Dim Newval As Double = Convert.ToDouble(e.NewValue)
                    If Newval > 360 Then
                        MessageBox.Show("Valeur trop Grande !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End If
                    If Newval < 0 Then
                        MessageBox.Show("Valeur négative interdite !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End If
            End Select
           
        End If
    End Sub
    Private Sub GridCotes_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) _
    Handles GridCotes.AfterCellUpdate
    End Sub
    Private Sub GridCotes_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) _
    Handles GridCotes.AfterSelectChange
    End Sub
    ''' <summary>
    ''' Any committed row change enables Save.
    ''' </summary>
    Private Sub GridCotes_AfterRowUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) _
    Handles GridCotes.AfterRowUpdate
        DataChanged = True
    End Sub
    ''' <summary>
    ''' Loads the row's d, r and Angle into the working fields, refreshes the controls and switches
    ''' to the first tab, where Draw shows LblError if the stored values fail CtrlArguments. Neither
    ''' sender nor e is read, which is why BtnSetValues can pass Nothing.
    ''' </summary>
    Private Sub GridCotes_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles GridCotes.DoubleClickRow
        If Not GridCotes.ActiveRow Is Nothing Then
            With GridCotes.ActiveRow
                If Not .IsAddRow And Not .IsFilterRow Then
                    m_D = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(.Cells("d").Value)
                    m_r = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(.Cells("r").Value)
                    m_Angle = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(.Cells("Angle").Value)
                    SetValues()
                    Tab.Tabs(0).Selected = True
                End If
            End With
        End If
    End Sub

#End Region

#Region "Functions Mise à jour"
    ''' <summary>
    ''' Returns True when there was nothing to save or the adapter update went through. It returns
    ''' False, the function's default, when the change set has errors or an exception occurs.
    ''' AcceptChanges runs only after a successful Update, so a failed save leaves the changes
    ''' pending for the next attempt.
    ''' </summary>
    Private Function UpdateDatas() As Boolean
        Try
            ' Grid edits are pushed to the binding source, and its current edit is ended, before
            ' HasChanges is asked; otherwise the row being typed would be missed.
            GridCotes.UpdateData()
            BDsAcDatas.EndEdit()
            If Ds_Cotes.HasChanges() Then
                ' Only the changed rows are sent to the adapter.
                Dim Ds_Changes As TelreNex.DsAcDatas = Ds_Cotes.GetChanges
                If Ds_Changes.HasErrors Then
                    MessageBox.Show("Erreur lors de l'enregistrement des données !.", "UpdateDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    daCotes.Update(Ds_Changes)
                    Ds_Cotes.AcceptChanges()
                    UpdateDatas = True
                End If
            Else
                UpdateDatas = True
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
#End Region

#Region "Datas LOADS"
    ''' <summary>
    ''' Fills the table only when the connection reports a valid database. The binding source then
    ''' shows only rows whose category is COUDE, and the grid binds to that filtered source. The
    ''' Finally block closes the connection if it is still open, whether or not the fill succeeded.
    ''' </summary>
    Private Sub SetDatas()
        CnDatas = New TelreNex.CsDatasOleDbConnection(True)
        Try
            If CnDatas.DataBaseIsValid Then
                daCotes.Fill(Ds_Cotes.mCsl_Cotes)

                BDsAcDatas.DataMember = "mCsl_Cotes"
                BDsAcDatas.DataSource = Ds_Cotes
                BDsAcDatas.Filter = "Catégorie ='COUDE'"
                GridCotes.DataMember = ""
                GridCotes.DataSource = BDsAcDatas
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur de datas" & vbCrLf & vbCrLf & ex.Message, "SetDatas", _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If CnDatas.DataBaseIsValid Then
                If CnDatas.Connection.State = ConnectionState.Open Then CnDatas.Connection.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Setting the flag also enables or disables the navigator's Save button to match.
    ''' </summary>
    Public Property DataChanged() As Boolean
        Get
            Return m_DataChanged
        End Get
        Set(ByVal Value As Boolean)
            m_DataChanged = Value
            If BindingNavigatorSaveItem.Enabled <> m_DataChanged Then
                BindingNavigatorSaveItem.Enabled = m_DataChanged
            End If
        End Set
    End Property
    ''' <summary>
    ''' A successful push from a bound, not read-only control into the data source marks the data as
    ''' changed. Any binding operation that does not succeed shows its error text.
    ''' </summary>
    Private Sub BindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.BindingCompleteEventArgs) _
    Handles BDsAcDatas.BindingComplete
        If e.BindingCompleteContext = BindingCompleteContext.DataSourceUpdate AndAlso _
                (e.BindingCompleteState = BindingCompleteState.Success And _
                Not e.Binding.Control.BindingContext.IsReadOnly) Then
            DataChanged = True
        End If
        If e.BindingCompleteState <> BindingCompleteState.Success Then
            MessageBox.Show("partNumberBinding: " & e.ErrorText)
        End If
    End Sub
#End Region

#Region "NavigQtor"
    ''' <summary>
    ''' The navigator buttons are routed here by item name.
    ''' </summary>
    Private Sub NavigatorTexte_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) _
    Handles BindingNavigator.ItemClicked
        Select Case e.ClickedItem.Name
            Case "BindingNavigatorDeleteItem"
                ' Clearing DeleteItem detaches the navigator's own delete action from the button.
                ' The delete is left to the grid, which raises BeforeRowsDeleted and its
                ' confirmation.
                BindingNavigator.DeleteItem = Nothing
                BDsAcDatas.EndEdit()
                GridCotes.DeleteSelectedRows()
            Case "BindingNavigatorAddNewItem"
                ' Likewise for AddNewItem: the new row is created through the grid band instead.
                BindingNavigator.AddNewItem = Nothing
                BDsAcDatas.EndEdit()
                GridCotes.DisplayLayout.Bands(0).AddNew()
            Case "BindingNavigatorSaveItem"
                ' Save stays enabled when the update fails, so the user can retry; the grid then
                ' re-sorts its rows.
                If UpdateDatas() Then DataChanged = False Else DataChanged = True
                GridCotes.DisplayLayout.Bands(0).SortedColumns.RefreshSort(True)
            ' Copies the active row's Materiel and Type into the defaults and straight onto the
            ' columns, so the next added row is prefilled with them.
            Case "BtnDefValues"
                If Not GridCotes.ActiveRow Is Nothing Then
                    With GridCotes.ActiveRow
                        If Not .IsAddRow And Not .IsFilterRow Then
                            m_DefMateriel = .Cells("Materiel").Text
                            m_DefType = .Cells("Type").Text
                            GridCotes.DisplayLayout.Bands(0).Columns("Materiel").DefaultCellValue = m_DefMateriel
                            GridCotes.DisplayLayout.Bands(0).Columns("Type").DefaultCellValue = m_DefType
                        End If
                    End With
                End If
            Case "BtnSetValues"
                ' The same steps as a row double-click.
                GridCotes_DoubleClickRow(GridCotes, Nothing)
        End Select

    End Sub
    ''' <summary>
    ''' Discards the binding source's pending edit on the current row.
    ''' </summary>
    Private Sub CancelEdit()
        BDsAcDatas.CancelEdit()
    End Sub

#End Region

    Private Sub Tab_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles Tab.SelectedTabChanged

    End Sub
End Class
