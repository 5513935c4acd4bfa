''' <summary>
''' Form that lets the user choose a replacement ACI color and options for cleaning ByBlock or
''' ByLayer entity colors, exposing the choices as properties for the caller. Load sets defaults and
''' derives the RGB of the new color from its index, then SetNewColor paints the swatches and fills
''' the R/G/B boxes. Shown reads the drawing scale factor and sets the title and check box. DlgColor
''' lets the user pick another index and repaints through SetNewColor. The caller reads the
''' properties after OK closes the form.
''' </summary>
Public Class CFAcColorCleaner

    ' Couleur des entités ByBlock ou ByLayer a remplacer...
    '-----------------------------------------
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ModRefBlocks() As Boolean
        Get
            ' Defaults to True and is reset to True on Load; OK then overwrites it from
            ' CkChangeRefBlock.
            ModRefBlocks = m_OptRefBlocks
        End Get
        Set(ByVal Value As Boolean)
            m_OptRefBlocks = Value
        End Set
    End Property

    ''' <summary>
    ''' Hidden stops the Windows Forms designer from writing this value into generated code, so the
    ''' field initializer and Load stay in charge of the default.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ModEntity() As Boolean
        Get
            ModEntity = m_OptEntity
        End Get
        Set(ByVal Value As Boolean)
            m_OptEntity = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property OptAllDrawing() As Boolean

        Get
            ' Nothing in this form sets or reads the backing field, so it keeps whatever the
            ' caller assigns.
            OptAllDrawing = m_OptAllDrawing
        End Get
        Set(ByVal Value As Boolean)
            m_OptAllDrawing = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ObjectIdColl() As Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection
        Get
            ' Returned as stored and Nothing until a caller assigns it; this form never fills or
            ' reads the collection.
            ObjectIdColl = m_ObjectIdColl
        End Get
        Set(ByVal Value As Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection)
            m_ObjectIdColl = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property NewColorIndex() As Short
        Get
            ' Setting this does not refresh m_NewColorRgb or the swatch; only Load and DlgColor
            ' recompute the RGB before calling SetNewColor.
            NewColorIndex = m_NewColorIndex
        End Get
        Set(ByVal Value As Short)
            m_NewColorIndex = Value
        End Set
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property NewColorRgb() As System.Drawing.Color
        Get
            NewColorRgb = m_NewColorRgb
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_NewColorRgb = Value
        End Set
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property NewAcColor() As Autodesk.AutoCAD.Colors.Color
        Get
            ' Independent of NewColorIndex: no code here builds this color from the index.
            NewAcColor = m_NewAcColor
        End Get
        Set(ByVal Value As Autodesk.AutoCAD.Colors.Color)
            m_NewAcColor = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property HoldColorIndex() As Short
        Get
            ' SetNewColor reads this index to fill the HoldColor R/G/B boxes, defaulting to 252.
            HoldColorIndex = m_HoldColorIndex
        End Get
        Set(ByVal Value As Short)
            m_HoldColorIndex = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property HoldColorRgb() As System.Drawing.Color
        Get
            HoldColorRgb = m_HoldColorRgb
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_HoldColorRgb = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property HoldAcColor() As Autodesk.AutoCAD.Colors.Color
        Get
            HoldAcColor = m_HoldAcColor
        End Get
        Set(ByVal Value As Autodesk.AutoCAD.Colors.Color)
            m_HoldAcColor = Value
        End Set
    End Property

    '-----------------------------------------
    ' Private data
    '-----------------------------------------
    Private m_OptLayerColor As Boolean
    ''' <summary>
    ''' The hold and new colors both start as ACI 252 until changed.
    ''' </summary>
    Private m_HoldColorIndex As Short = 252
    Private m_HoldColorRgb As System.Drawing.Color
    Private m_HoldAcColor As Autodesk.AutoCAD.Colors.Color
    Private m_NewColorIndex As Short = 252
    Private m_NewColorRgb As System.Drawing.Color
    Private m_NewAcColor As Autodesk.AutoCAD.Colors.Color
    Private m_OptRefBlocks As Boolean = True
    Private m_OptEntity As Boolean = True
    ''' <summary>
    ''' Filled when the form is shown.
    ''' </summary>
    Private m_ScaleFactor As Double
    Private m_OptAllDrawing As Boolean
    Private m_ObjectIdColl As Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection
    Private m_FormLoaded As Boolean

    '-----------------------------------------
    Public Sub CFAcColorCleaner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Me.Load
        m_OptRefBlocks = True
        m_OptEntity = True
        m_HoldColorRgb = System.Drawing.Color.FromArgb(255, 0, 0, 0)
        ' This has to run before SetNewColor, which paints the swatch from m_NewColorRgb and not
        ' from the index.
        m_NewColorRgb = LorbeNia.CsColor.AciToColor(m_NewColorIndex)
        SetNewColor()
        m_FormLoaded = True
    End Sub
    '-----------------------------------------
    Private Sub CFAcColorCleaner_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Lets pending paint messages run so the form is drawn before the scale factor and
        ' database are queried.
        System.Windows.Forms.Application.DoEvents()
        m_ScaleFactor = LorbeNia.CsAcFunctions.GetScaleFactor()
        Dim units = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase.Insunits.ToString
        Me.Text = " Nettoyer les Couleurs"
        GetRegValues()
        SetValues()
        ' Set after SetValues, so the box always starts checked.
        CkChangeRefBlock.Checked = True

    End Sub
    '-----------------------------------------
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' Only the reference-block option is read back; ModEntity keeps its current value.
        m_OptRefBlocks = CkChangeRefBlock.Checked

        Me.Close()
    End Sub
    '-----------------------------------------
    Private Sub BtnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAnnuler.Click
        Me.Close()
    End Sub
    '-----------------------------------------
    Private Sub GetRegValues()

    End Sub
    '-----------------------------------------
    Private Sub SetValues()
    End Sub
    Private Sub DlgColor(sender As Object, e As EventArgs) Handles DlgNewColorIndex.Click
        Dim Cd As Autodesk.AutoCAD.Windows.ColorDialog = New Autodesk.AutoCAD.Windows.ColorDialog
        ' Only the ACI tab is offered and ByBlock/ByLayer are excluded, since the new color must
        ' be an index.
        Cd.SetDialogTabs(Autodesk.AutoCAD.Windows.ColorDialog.ColorTabs.ACITab)
        Cd.IncludeByBlockByLayer = False
        ' Opens with the current new index preselected.
        Cd.Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(Autodesk.AutoCAD.Colors.ColorMethod.ByAci, m_NewColorIndex)
        If Cd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' A non-index result is ignored and leaves every field untouched.
            If Cd.Color.IsByAci = True Then
                DlgNewColorIndex.BackColor = LorbeNia.CsColor.AciToColor(Cd.Color.ColorIndex)
                ' For example, picking index 1 stores 1 in Tag and m_NewColorIndex, then the RGB
                ' and the R/G/B boxes follow from index 1.
                DlgNewColorIndex.Tag = Cd.Color.ColorIndex
                m_NewColorIndex = Cd.Color.ColorIndex
                m_NewColorRgb = LorbeNia.CsColor.AciToColor(m_NewColorIndex)
                SetNewColor()
            End If
        End If
        Cd = Nothing
    End Sub
    ''' <summary>
    ''' Syncs the new and hold color controls with the current indexes. The new swatch uses
    ''' m_NewColorRgb from AciToColor, while its R/G/B boxes come from AutoCAD's ColorValue for the
    ''' same index.
    ''' </summary>
    Private Sub SetNewColor()
        Dim ACNewColor As Autodesk.AutoCAD.Colors.Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(Autodesk.AutoCAD.Colors.ColorMethod.ByAci, m_NewColorIndex)
        DlgNewColorIndex.BackColor = m_NewColorRgb
        NewColor_R.Value = ACNewColor.ColorValue.R
        NewColor_G.Value = ACNewColor.ColorValue.G
        NewColor_B.Value = ACNewColor.ColorValue.B

        Dim ACHoldColor As Autodesk.AutoCAD.Colors.Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(Autodesk.AutoCAD.Colors.ColorMethod.ByAci, m_HoldColorIndex)
        ' The hold swatch is painted black whatever m_HoldColorIndex holds, matching the black
        ' m_HoldColorRgb set on Load.
        DlgHoldColorIndex.BackColor = Drawing.Color.FromArgb(0, 0, 0)
        ' The hold R/G/B boxes use the Red/Green/Blue components of ACI m_HoldColorIndex, so they
        ' can differ from the black swatch.
        HoldColor_R.Value = ACHoldColor.Red
        HoldColor_G.Value = ACHoldColor.Green
        HoldColor_B.Value = ACHoldColor.Blue

    End Sub

End Class
