''' <summary>
''' A dialog for choosing a replacement AutoCAD Color Index and showing its red, green and blue
''' parts next to those of a hold color, with options a caller reads back through properties after
''' the form closes. Load sets the defaults and paints the new-color swatch with SetNewColor. Shown
''' then reads the drawing scale factor and ticks the block-reference box. The color button opens
''' AutoCAD's color dialog limited to index colors and repaints through SetNewColor. OK copies the
''' checkbox into the block-reference option before closing, while Cancel closes without copying it.
''' </summary>
Public Class CFAcColorCleaner

#Region " Déclarations "

    Private m_OptLayerColor As Boolean
    ''' <summary>
    ''' Both index fields start at 252, and Load converts the new index into the first swatch color,
    ''' so this default is what the user sees before picking.
    ''' </summary>
    Private m_HoldColorIndex As Short = 252
    Private m_HoldColorRgb As Color

    ''' <summary>
    ''' Only read and written through HoldAcColor, since nothing in this class assigns it.
    ''' </summary>
    Private m_HoldAcColor As Autodesk.AutoCAD.Colors.Color

    Private m_NewColorIndex As Short = 252
    Private m_NewColorRgb As Color

    ''' <summary>
    ''' Only read and written through NewAcColor, since the color dialog updates the index and RGB
    ''' fields, not this one.
    ''' </summary>
    Private m_NewAcColor As Autodesk.AutoCAD.Colors.Color

    Private m_OptRefBlocks As Boolean = True
    Private m_OptEntity As Boolean = True
    ''' <summary>
    ''' Filled on each Shown event from LorbeNia.CsAcFunctions.GetScaleFactor.
    ''' </summary>
    Private m_ScaleFactor As Double

    Private m_OptAllDrawing As Boolean

    ''' <summary>
    ''' Held for the caller and returned as given, since this form never reads the collection
    ''' itself.
    ''' </summary>
    Private m_ObjectIdColl As Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection
    ''' <summary>
    ''' Becomes True only at the end of Load, after the first SetNewColor call.
    ''' </summary>
    Private m_FormLoaded As Boolean

#End Region

#Region " Properties "

    ''' <summary>
    ''' Load resets the field to True, so a value set before the form loads is replaced, and after
    ''' OK it mirrors the checkbox.
    ''' </summary>
    Public Property ModRefBlocks() As Boolean
        Get
            Return m_OptRefBlocks
        End Get
        Set(ByVal Value As Boolean)
            m_OptRefBlocks = Value
        End Set
    End Property

    ''' <summary>
    ''' Load also resets this to True, so a caller must set it after the form has loaded for the
    ''' value to survive.
    ''' </summary>
    Public Property ModEntity() As Boolean
        Get
            Return m_OptEntity
        End Get
        Set(ByVal Value As Boolean)
            m_OptEntity = Value
        End Set
    End Property

    Public Property OptAllDrawing() As Boolean
        Get
            Return m_OptAllDrawing
        End Get
        Set(ByVal Value As Boolean)
            m_OptAllDrawing = Value
        End Set
    End Property

    Public Property ObjectIdColl() As Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection
        Get
            Return m_ObjectIdColl
        End Get
        Set(ByVal Value As Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection)
            m_ObjectIdColl = Value
        End Set
    End Property

#End Region


#Region " New Color "

    Public Property NewColorIndex() As Short
        Get
            Return m_NewColorIndex
        End Get
        Set(ByVal Value As Short)
            m_NewColorIndex = Value
        End Set
    End Property

    Public Property NewColorRgb() As Color
        Get
            Return m_NewColorRgb
        End Get
        Set(ByVal Value As Color)
            m_NewColorRgb = Value
        End Set
    End Property

    Public Property NewAcColor() As Autodesk.AutoCAD.Colors.Color
        Get
            Return m_NewAcColor
        End Get
        Set(ByVal Value As Autodesk.AutoCAD.Colors.Color)
            m_NewAcColor = Value
        End Set
    End Property

#End Region

#Region " Hold Color "

    Public Property HoldColorIndex() As Short
        Get
            Return m_HoldColorIndex
        End Get
        Set(ByVal Value As Short)
            m_HoldColorIndex = Value
        End Set
    End Property

    Public Property HoldColorRgb() As Color
        Get
            Return m_HoldColorRgb
        End Get
        Set(ByVal Value As Color)
            m_HoldColorRgb = Value
        End Set
    End Property

    Public Property HoldAcColor() As Autodesk.AutoCAD.Colors.Color
        Get
            Return m_HoldAcColor
        End Get
        Set(ByVal Value As Autodesk.AutoCAD.Colors.Color)
            m_HoldAcColor = Value
        End Set
    End Property

#End Region

#Region " Form "


    Public Sub CFAcColorCleaner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        m_OptRefBlocks = True
        m_OptEntity = True

        m_HoldColorRgb = Color.FromArgb(255, 0, 0, 0)

        ' The RGB value must be computed before SetNewColor, because SetNewColor paints the swatch
        ' from m_NewColorRgb rather than from the index.
        m_NewColorRgb = LorbeNia.CsColor.AciToColor(m_NewColorIndex)
        SetNewColor()
        m_FormLoaded = True

    End Sub

    Private Sub CFAcColorCleaner_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Pending messages are processed first so the form can finish drawing before the
        ' scale-factor query runs.
        Application.DoEvents()
        m_ScaleFactor = LorbeNia.CsAcFunctions.GetScaleFactor()

        Dim m_Ins As String = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase.Insunits.ToString

        Me.Text = " Nettoyer les Couleurs"

        GetRegValues()
        SetValues()

        ' Set on every Shown, so OK reports True unless the user clears the box.
        CkChangeRefBlock.Checked = True

    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click

        m_OptRefBlocks = CkChangeRefBlock.Checked

        Me.Close()

    End Sub

    Private Sub BtnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAnnuler.Click
        Me.Close()
    End Sub

    '-----------------------------------------------------------------------
    ' Fonctions Privé
    '-----------------------------------------------------------------------
    Private Sub GetRegValues()


    End Sub

    Private Sub SetValues()


    End Sub

    Private Sub DlgColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles DlgNewColorIndex.Click

        Dim AcCd As Autodesk.AutoCAD.Windows.ColorDialog

        AcCd = New Autodesk.AutoCAD.Windows.ColorDialog
        AcCd.SetDialogTabs(Autodesk.AutoCAD.Windows.ColorDialog.ColorTabs.ACITab)
        AcCd.IncludeByBlockByLayer = False
        ' The dialog opens on the current new index so that closing it with OK and no change keeps
        ' the same value.
        AcCd.Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(Autodesk.AutoCAD.Colors.ColorMethod.ByAci, Me.m_NewColorIndex)

        Select Case AcCd.ShowDialog()

            Case DialogResult.OK

                ' A result that is not an index color is ignored, which leaves the index, the
                ' swatch and the Tag unchanged.
                If Not AcCd.Color.IsByAci Then Exit Sub

                DlgNewColorIndex.BackColor = LorbeNia.CsColor.AciToColor(AcCd.Color.ColorIndex)
                ' The Tag keeps the chosen index beside the painted swatch.
                DlgNewColorIndex.Tag = AcCd.Color.ColorIndex
                m_NewColorIndex = AcCd.Color.ColorIndex
                m_NewColorRgb = LorbeNia.CsColor.AciToColor(m_NewColorIndex)
                SetNewColor()

        End Select

        AcCd = Nothing

    End Sub

    ''' <summary>
    ''' The new-color swatch comes from m_NewColorRgb, while its three number fields come from the
    ''' AutoCAD color built from m_NewColorIndex, so callers update both fields first.
    ''' </summary>
    Private Sub SetNewColor()

        Dim m_AcCol As Autodesk.AutoCAD.Colors.Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(Autodesk.AutoCAD.Colors.ColorMethod.ByAci, Me.m_NewColorIndex)
        DlgNewColorIndex.BackColor = m_NewColorRgb

        NewColor_R.Value = m_AcCol.ColorValue.R
        NewColor_G.Value = m_AcCol.ColorValue.G
        NewColor_B.Value = m_AcCol.ColorValue.B

        Dim m_AcCol2 As Autodesk.AutoCAD.Colors.Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(Autodesk.AutoCAD.Colors.ColorMethod.ByAci, Me.m_HoldColorIndex)
        ' The hold swatch is always painted opaque black, matching the black hold RGB set at Load.
        DlgHoldColorIndex.BackColor = System.Drawing.Color.FromArgb(0, 0, 0)

        ' The hold number fields are filled from the index color built from m_HoldColorIndex,
        ' whatever color the swatch shows.
        HoldColor_R.Value = m_AcCol2.Red
        HoldColor_G.Value = m_AcCol2.Green
        HoldColor_B.Value = m_AcCol2.Blue


    End Sub

#End Region

End Class
