' Edits and stores the options of an AutoCAD drawing-cleaning command in a form: each option lives
' in a private field, and the form copies those fields to checkboxes, option sets and layer combos
' and back. Fields are filled either by GetRegValues from the registry section SSDWGCLEANER or by
' one of the preset routines picked in LstProfil. SetValues then pushes them to the controls. On
' Ok or Apply, GetValues reads the controls back, SetItemValues packs the fields into a fresh
' AcDwgCleanerItem, and SetRegValues writes them to the registry. CheckedChanged and ValueChanged
' handlers recompute enabling and group tinting, while m_InitForm holds enabling back during first
' display; callers read the outcome through DwgCleanerItem, SelResult, ObjectIdColl and
' OpenDwgTest.
Imports MelviBex
Imports MelviBex.CsRegistre

Public Class CFAcDwgCleaner

    ''' <summary>
    ''' Block-definition options; the four sub-options below only take effect in the UI while
    ''' OptRefBlocks is checked, as EnabledValues enforces.
    ''' </summary>
    Private m_OptRefBlocks As Boolean = True
    Private m_OptHatchBlocks As Boolean = True
    Private m_OptSolideBlocks As Boolean = True
    Private m_OptNodalBlocks As Boolean = True
    Private m_OptWipeOutBlocks As Boolean = True

    ''' <summary>
    ''' Entity options in drawing and block definitions; most sub-options are enabled only while
    ''' OptEntities is checked.
    ''' </summary>
    Private m_OptEntity As Boolean = True
    Private m_OptColorByLayer As Boolean = True
    Private m_OptLineWidth As Boolean = True
    Private m_OptPolylignes As Boolean = True
    Private m_OptNodal As Boolean = True
    Private m_OptMaillage As Boolean = True
    Private m_Opt3DSolide As Boolean = True
    Private m_OptWipeOut As Boolean = True
    ''' <summary>
    ''' The InDoc and InBlock flags are only meaningful while m_OptHatchSolid is True; GetValues
    ''' forces both to False when it is not.
    ''' </summary>
    Private m_OptHatchSolid As Boolean = True
    Private m_OptHatchSolidInDoc As Boolean = True
    Private m_OptHatchSolidInBlock As Boolean = True

    ''' <summary>
    ''' Hatch handling; m_OptSetHatch is the option-set index where 0 means erase and 1 means move
    ''' to the layer named in m_LayerHatchName, as EraseHatch maps it.
    ''' </summary>
    Private m_OptHatch As Boolean
    Private m_OptSetHatch As Integer
    Private m_LayerColorHatch As Short = 252
    Private m_LayerHatchName As String = "0"

    ''' <summary>
    ''' Solid handling mirrors the hatch fields: m_OptSetSolide 0 means erase, 1 means move to
    ''' m_LayerSolideName.
    ''' </summary>
    Private m_OptSolide As Boolean
    Private m_OptSetSolide As Integer
    Private m_LayerColorSolide As Short = 252
    Private m_LayerSolideName As String = "0"

    Private m_OptLayerColor As Boolean
    ''' <summary>
    ''' 252 is the same starting index that GetRegValues falls back to and that every preset
    ''' assigns, so all three paths agree.
    ''' </summary>
    Private m_LayerColorIndex As Short = 252

    Private m_OptSaveLayersState As Boolean = True
    Private m_OptDimStyle As Boolean = True
    Private m_OptPurgeAll As Boolean = True
    Private m_OptTextStyle As Boolean = True

    Private m_OptZposition As Boolean = True
    ''' <summary>
    ''' Set only by BtnLoadDwgTest_Click; the caller checks it after the form closes.
    ''' </summary>
    Private m_OpenDwgTest As Boolean
    ''' <summary>
    ''' Not stored in the registry, so it keeps whatever the presets or the OptAlls checkbox last
    ''' gave it.
    ''' </summary>
    Private m_OptAllDrawing As Boolean
    ''' <summary>
    ''' Filled and read by the caller through ObjectIdColl; nothing in this form touches it.
    ''' </summary>
    Private m_ObjectIdColl As Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection
    ''' <summary>
    ''' Drives Form_Shown: None means a full initialisation, eCancel is reset to None so the next
    ''' showing initialises again.
    ''' </summary>
    Private m_SelResult As LorbeNia.AcSelResult
    ''' <summary>
    ''' Source list for both layer combos, filled in SetLstLayers; starts as an empty collection
    ''' rather than Nothing.
    ''' </summary>
    Private m_LayerColl As MelviBex.LayerColl = New MelviBex.LayerColl
    ''' <summary>
    ''' Rebuilt from scratch by every SetItemValues call, so holders of an older instance do not see
    ''' later changes.
    ''' </summary>
    Private m_DwgCleanerItem As AcDwgCleanerItem
    ''' <summary>
    ''' True only while Form_Shown loads the first profile, so EnabledValues skips its work during
    ''' that burst of control events.
    ''' </summary>
    Private m_InitForm As Boolean

    '    /// ----------------------------------------------
    Public Const REG_SECTION_SSDWGCLEANER As String = "SSDWGCLEANER"
    ''' <summary>
    ''' Layer names and colours used only as registry fallbacks in GetRegValues when a key is
    ''' missing.
    ''' </summary>
    Public Const DEF_LAYERNAME_HATCH As String = "SSDWGCLEANER_HATCH"
    Public Const DEF_LAYERNAME_SOLIDE As String = "SSDWGCLEANER_SOLIDE"
    Public Const DEF_LAYERCOLOR_HATCH As Short = 7
    Public Const DEF_LAYERCOLOR_SOLIDE As Short = 7
    '    /// ----------------------------------------------
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' DoEvents lets pending messages run before the controls are filled. Setting LstProfil to 0
    ''' raises LstProfil_SelectionChanged, which loads the registry and pushes values to the
    ''' controls. Because m_InitForm is True, the CheckedChanged handlers it triggers skip
    ''' EnabledValues, and one EnabledValues call is made at the end instead. Any other SelResult
    ''' value leaves the form exactly as it was, for example after BtnSelect hid it for a selection.
    ''' </summary>
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Application.DoEvents()
        Select Case m_SelResult
            Case LorbeNia.AcSelResult.None
                m_InitForm = True
                LstProfil.SelectedIndex = 0
                SetLstLayers()
                ColorLstLayers()
                m_InitForm = False
                EnabledValues()

            ' Resetting to None means the next Shown event runs the full initialisation branch.
            Case LorbeNia.AcSelResult.eCancel
                m_SelResult = LorbeNia.AcSelResult.None
        End Select

    End Sub

    ''' <summary>
    ''' Opens the AutoCAD colour dialog on its index-colour tab only, with ByBlock and ByLayer
    ''' excluded, preset to m_LayerColorIndex. Only an index colour is accepted; the swatch
    ''' background, its Tag and m_LayerColorIndex are updated together. GetValues never reads this
    ''' colour, so m_LayerColorIndex is the only place the choice survives until SetItemValues and
    ''' SetRegValues use it.
    ''' </summary>
    Private Sub DlgColor(sender As Object, e As EventArgs) Handles DlgColorIndex.Click
        Dim DlgColor As Autodesk.AutoCAD.Windows.ColorDialog = New Autodesk.AutoCAD.Windows.ColorDialog
        DlgColor.SetDialogTabs(Autodesk.AutoCAD.Windows.ColorDialog.ColorTabs.ACITab)
        DlgColor.IncludeByBlockByLayer = False
        DlgColor.Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(Autodesk.AutoCAD.Colors.ColorMethod.ByAci, m_LayerColorIndex)
        If DlgColor.ShowDialog = Windows.Forms.DialogResult.OK Then
            If DlgColor.Color.IsByAci Then
                DlgColorIndex.BackColor = LorbeNia.CsColor.AciToColor(DlgColor.Color.ColorIndex)
                DlgColorIndex.Tag = DlgColor.Color.ColorIndex
                m_LayerColorIndex = DlgColor.Color.ColorIndex
            End If
        End If
        DlgColor = Nothing
    End Sub

    ''' <summary>
    ''' Shared by Ok and Apply. The order matters: GetValues must run first so the item and the
    ''' registry both see the current controls, and SetItemValues runs before SetRegValues, which
    ''' can still change the InDoc and InBlock fields.
    ''' </summary>
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click, BtnAppliquer.Click
        GetValues()
        SetItemValues()
        SetRegValues()
    End Sub

    ''' <summary>
    ''' Hides rather than closes, so fields and controls survive and Form_Shown can skip
    ''' reinitialising when the form is shown again.
    ''' </summary>
    Private Sub BtnSelect_Click(sender As Object, e As EventArgs) Handles BtnSelect.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Selecting profile 1 raises LstProfil_SelectionChanged, which calls SetDefault(False).
    ''' </summary>
    Private Sub BtnDefaut_Click(sender As Object, e As EventArgs) Handles BtnDefaut.Click
        LstProfil.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Preset that leaves hatch and solid processing off, both in block definitions and as
    ''' entities, while turning the other cleaning and document options on. ChangeLayerColor becomes
    ''' the layer-colour option, so profile 1 passes False and profile 2 passes True. The layer
    ''' names are taken from the current combo text so a preset does not discard the user's layer
    ''' choice. SetValues then refreshes the controls and SetItemValues rebuilds the item, so a
    ''' preset is usable without Ok.
    ''' </summary>
    Private Sub SetDefault(ChangeLayerColor As Boolean)
        m_OptRefBlocks = True
        m_OptHatchBlocks = False
        m_OptSolideBlocks = False
        m_OptNodalBlocks = True
        m_OptWipeOutBlocks = True
        m_OptEntity = True
        m_OptHatch = False
        m_OptSolide = False
        m_OptNodal = True
        m_OptWipeOut = True
        m_OptColorByLayer = True
        m_OptLineWidth = True
        m_OptPolylignes = True
        m_Opt3DSolide = True
        m_OptMaillage = True
        m_OptHatchSolid = True
        m_OptHatchSolidInDoc = True
        m_OptHatchSolidInBlock = True

        m_OptHatch = False
        m_OptSetHatch = 0
        m_LayerColorHatch = 252
        m_LayerHatchName = LstLayerHatch.Text

        m_OptSolide = False
        m_OptSetSolide = 0
        m_LayerColorSolide = 252
        m_LayerSolideName = LstLayerSolide.Text

        m_OptLayerColor = ChangeLayerColor
        m_LayerColorIndex = 252

        m_OptSaveLayersState = True
        m_OptDimStyle = True
        m_OptPurgeAll = True
        m_OptTextStyle = True
        m_OptZposition = True
        m_OptAllDrawing = True

        SetValues()
        SetItemValues()
    End Sub

    ''' <summary>
    ''' Preset with every block, entity, hatch and solid option on and both set to erase (index 0).
    ''' Unlike SetDefault, it leaves m_OptZposition unchanged. Profile 3 passes the current
    ''' OptLayerColor state, so the layer-colour choice carries over.
    ''' </summary>
    Private Sub SetHatchSolid(ChangeLayerColor As Boolean)
        m_OptRefBlocks = True
        m_OptHatchBlocks = True
        m_OptSolideBlocks = True
        m_OptNodalBlocks = True
        m_OptWipeOutBlocks = True
        m_OptEntity = True
        m_OptHatch = True
        m_OptSolide = True
        m_OptNodal = True
        m_OptWipeOut = True
        m_OptColorByLayer = True
        m_OptLineWidth = True
        m_OptPolylignes = True
        m_Opt3DSolide = True
        m_OptMaillage = True
        m_OptHatchSolid = True
        m_OptHatchSolidInDoc = True
        m_OptHatchSolidInBlock = True

        m_OptSetHatch = 0
        m_LayerColorHatch = 252
        m_LayerHatchName = LstLayerHatch.Text

        m_OptSetSolide = 0
        m_LayerColorSolide = 252
        m_LayerSolideName = LstLayerSolide.Text

        m_OptLayerColor = ChangeLayerColor
        m_LayerColorIndex = 252

        m_OptSaveLayersState = True
        m_OptDimStyle = True
        m_OptPurgeAll = True
        m_OptTextStyle = True
        m_OptAllDrawing = True

        SetValues()
        SetItemValues()
    End Sub

    ''' <summary>
    ''' Preset that switches off block and entity processing and all document options, but keeps
    ''' hatch, solid, nodal, wipeout and SOLID-hatch options on. Because OptRefBlocks and
    ''' OptEntities end up unchecked, Opt_CheckedChanged disables the entity, hatch, solid and layer
    ''' groups even though their flags are True.
    ''' </summary>
    Private Sub SetEraseHatchSolid(ChangeLayerColor As Boolean)
        m_OptRefBlocks = False
        m_OptHatchBlocks = True
        m_OptSolideBlocks = True
        m_OptNodalBlocks = True
        m_OptWipeOutBlocks = True
        m_OptEntity = False
        m_OptHatch = True
        m_OptSolide = True
        m_OptNodal = True
        m_OptWipeOut = True
        m_OptColorByLayer = False
        m_OptLineWidth = False
        m_OptPolylignes = False
        m_Opt3DSolide = False
        m_OptMaillage = False
        m_OptHatchSolid = True
        m_OptHatchSolidInDoc = True
        m_OptHatchSolidInBlock = True

        m_OptSetHatch = 0
        m_LayerColorHatch = 252
        m_LayerHatchName = LstLayerHatch.Text

        m_OptSetSolide = 0
        m_LayerColorSolide = 252
        m_LayerSolideName = LstLayerSolide.Text

        m_OptLayerColor = ChangeLayerColor
        m_LayerColorIndex = 252

        m_OptSaveLayersState = False
        m_OptDimStyle = False
        m_OptPurgeAll = False
        m_OptTextStyle = False
        m_OptAllDrawing = True

        SetValues()
        SetItemValues()
    End Sub

    ''' <summary>
    ''' The properties below read and write the fields directly with no validation or control
    ''' refresh; hiding them from designer serialisation keeps the form designer from writing their
    ''' values into generated code.
    ''' </summary>
    <System.ComponentModel.Browsable(False),
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ModRefBlocks() As Boolean
        Get
            Return m_OptRefBlocks
        End Get
        Set(ByVal value As Boolean)
            m_OptRefBlocks = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ModEntity() As Boolean
        Get
            Return m_OptEntity
        End Get
        Set(ByVal value As Boolean)
            m_OptEntity = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ModColorByLayer() As Boolean
        Get
            Return m_OptColorByLayer
        End Get
        Set(ByVal value As Boolean)
            m_OptColorByLayer = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ModLayersColor() As Boolean
        Get
            Return m_OptLayerColor
        End Get
        Set(ByVal value As Boolean)
            m_OptLayerColor = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ModDimStyle() As Boolean
        Get
            Return m_OptDimStyle
        End Get
        Set(ByVal value As Boolean)
            m_OptDimStyle = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ModLineWidth() As Boolean
        Get
            Return m_OptLineWidth
        End Get
        Set(ByVal value As Boolean)
            m_OptLineWidth = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ModPolylines() As Boolean
        Get
            Return m_OptPolylignes
        End Get
        Set(ByVal value As Boolean)
            m_OptPolylignes = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property EraseNodal() As Boolean
        Get
            Return m_OptNodal
        End Get
        Set(ByVal value As Boolean)
            m_OptNodal = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property EraseMaillage() As Boolean
        Get
            Return m_OptMaillage
        End Get
        Set(ByVal value As Boolean)
            m_OptMaillage = value
        End Set
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property Erase3DSolide() As Boolean
        Get
            Return m_Opt3DSolide
        End Get
        Set(ByVal value As Boolean)
            m_Opt3DSolide = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property SaveLayersState() As Boolean
        Get
            Return m_OptSaveLayersState
        End Get
        Set(ByVal value As Boolean)
            m_OptSaveLayersState = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property PurgeAll() As Boolean
        Get
            Return m_OptPurgeAll
        End Get
        Set(ByVal value As Boolean)
            m_OptPurgeAll = value
        End Set
    End Property

    ''' <summary>
    ''' Same field the colour dialog and presets set; a caller changing it after the form is shown
    ''' does not update the swatch until SetValues runs.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property LayerColorIndex() As Short
        Get
            Return m_LayerColorIndex
        End Get
        Set(ByVal value As Short)
            m_LayerColorIndex = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property AllDrawing() As Boolean
        Get
            Return m_OptAllDrawing
        End Get
        Set(ByVal value As Boolean)
            m_OptAllDrawing = value
        End Set
    End Property

    ''' <summary>
    ''' Pass-through for the caller's selected object ids; the form itself never fills or reads this
    ''' collection.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ObjectIdColl() As Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection
        Get
            Return m_ObjectIdColl
        End Get
        Set(ByVal value As Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection)
            m_ObjectIdColl = value
        End Set
    End Property

    ''' <summary>
    ''' Set by the caller before showing the form; Form_Shown reads and may reset it, as described
    ''' there.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property SelResult() As LorbeNia.AcSelResult
        Get
            Return m_SelResult
        End Get
        Set(ByVal value As LorbeNia.AcSelResult)
            m_SelResult = value
        End Set
    End Property

    ''' <summary>
    ''' Must be assigned before the form is shown for the layer combos to be filled, since
    ''' SetLstLayers runs only in Form_Shown.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property LayerColl() As MelviBex.LayerColl
        Get
            Return m_LayerColl
        End Get
        Set(ByVal value As MelviBex.LayerColl)
            m_LayerColl = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ModHatch() As Boolean
        Get
            Return m_OptHatch
        End Get
        Set(ByVal value As Boolean)
            m_OptHatch = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ModHatchSolid() As Boolean
        Get
            Return m_OptHatchSolid
        End Get
        Set(ByVal value As Boolean)
            m_OptHatchSolid = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ModHatchSolidInDoc() As Boolean
        Get
            Return m_OptHatchSolidInDoc
        End Get
        Set(ByVal value As Boolean)
            m_OptHatchSolidInDoc = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ModHatchSolidInBlock() As Boolean
        Get
            Return m_OptHatchSolidInBlock
        End Get
        Set(ByVal value As Boolean)
            m_OptHatchSolidInBlock = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ModHatchBlocks() As Boolean
        Get
            Return m_OptHatchBlocks
        End Get
        Set(ByVal value As Boolean)
            m_OptHatchBlocks = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property EraseNodalBlocks() As Boolean
        Get
            Return m_OptNodalBlocks
        End Get
        Set(ByVal value As Boolean)
            m_OptNodalBlocks = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property LayerHatchName() As String
        Get
            Return m_LayerHatchName
        End Get
        Set(ByVal value As String)
            m_LayerHatchName = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property LayerColorHatch() As Short
        Get
            Return m_LayerColorHatch
        End Get
        Set(ByVal value As Short)
            m_LayerColorHatch = value
        End Set
    End Property

    ''' <summary>
    ''' Maps the hatch option-set index to a Boolean: index 0 gives True, any other value gives
    ''' False. The setter writes 0 for True and 1 for False, so an index such as 2 read back from
    ''' the registry comes out False and is written back as 1.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property EraseHatch() As Boolean
        Get
            If m_OptSetHatch = 0 Then
                EraseHatch = True
            Else
                EraseHatch = False
            End If
        End Get
        Set(ByVal value As Boolean)
            If value Then : m_OptSetHatch = 0 : Else : m_OptSetHatch = 1 : End If
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ModSolide() As Boolean
        Get
            Return m_OptSolide
        End Get
        Set(ByVal value As Boolean)
            m_OptSolide = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ModSolideBlocks() As Boolean
        Get
            Return m_OptSolideBlocks
        End Get
        Set(ByVal value As Boolean)
            m_OptSolideBlocks = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property LayerSolideName() As String
        Get
            Return m_LayerSolideName
        End Get
        Set(ByVal value As String)
            m_LayerSolideName = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property LayerColorSolide() As Short
        Get
            Return m_LayerColorSolide
        End Get
        Set(ByVal value As Short)
            m_LayerColorSolide = value
        End Set
    End Property

    ''' <summary>
    ''' Same mapping as EraseHatch, applied to m_OptSetSolide.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property EraseSolide() As Boolean
        Get
            If m_OptSetSolide = 0 Then
                EraseSolide = True
            Else
                EraseSolide = False
            End If
        End Get
        Set(ByVal value As Boolean)
            If value Then : m_OptSetSolide = 0 : Else : m_OptSetSolide = 1 : End If
        End Set
    End Property

    ''' <summary>
    ''' The item built by SetItemValues; it stays Nothing until Ok, Apply or a preset profile has
    ''' run.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property DwgCleanerItem() As AcDwgCleanerItem
        Get
            Return m_DwgCleanerItem
        End Get
        Set(ByVal value As AcDwgCleanerItem)
            m_DwgCleanerItem = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property EraseWipeOutBlocks() As Boolean
        Get
            Return m_OptWipeOutBlocks
        End Get
        Set(ByVal value As Boolean)
            m_OptWipeOutBlocks = value
        End Set
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property EraseWipeOut() As Boolean
        Get
            Return m_OptWipeOut
        End Get
        Set(ByVal value As Boolean)
            m_OptWipeOut = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property OptTextStyle1() As Boolean
        Get
            Return m_OptTextStyle
        End Get
        Set(ByVal value As Boolean)
            m_OptTextStyle = value
        End Set
    End Property

    ''' <summary>
    ''' True after BtnLoadDwgTest closed the form; the form never resets it.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property OpenDwgTest() As Boolean
        Get
            Return m_OpenDwgTest
        End Get
        Set(ByVal value As Boolean)
            m_OpenDwgTest = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property OptZposition() As Boolean
        Get
            Return m_OptZposition
        End Get
        Set(ByVal value As Boolean)
            m_OptZposition = value
        End Set
    End Property

    ''' <summary>
    ''' Writes each option under REG_SECTION_SSDWGCLEANER, Booleans with SetRegBOOL and the
    ''' option-set indexes and colour index with SetRegDWORD. The layer names come from the combo
    ''' text, not from the fields. Only the layer names of hatch and solid are written here, not
    ''' their layer colours.
    ''' </summary>
    Private Sub SetRegValues()
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptEntity", m_OptEntity, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptRefBlocks", m_OptRefBlocks, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptLayerColor", m_OptLayerColor, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptDimStyle", m_OptDimStyle, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptPurgeAll", m_OptPurgeAll, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptColorByLayer", m_OptColorByLayer, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptLineWidth", m_OptLineWidth, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptPolylignes", m_OptPolylignes, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptSaveLayersState", m_OptSaveLayersState, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptTextStyle", m_OptTextStyle, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptZposition", m_OptZposition, False)

        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptHatch", m_OptHatch, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptHatchBlocks", m_OptHatchBlocks, False)
        SetRegDWORD(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptSetHatch", m_OptSetHatch, False)

        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptHatchSolid", m_OptHatchSolid, False)
        ' When the SOLID-hatch option is off, GetValues has already forced InDoc and InBlock to
        ' False and the item got those. The fields are reloaded here from the checkboxes, so the
        ' registry keeps the user's sub-choices for the next load. Afterwards the fields no longer
        ' match the item.
        If m_OptHatchSolid Then
            SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptHatchSolidInDoc", m_OptHatchSolidInDoc, False)
            SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptHatchSolidInBlock", m_OptHatchSolidInBlock, False)
        Else
            m_OptHatchSolidInDoc = OptHatchSolidInDoc.Checked
            m_OptHatchSolidInBlock = OptHatchSolidInBlock.Checked
            SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptHatchSolidInDoc", m_OptHatchSolidInDoc, False)
            SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptHatchSolidInBlock", m_OptHatchSolidInBlock, False)
        End If

        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptSolide", m_OptSolide, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptSolideBlocks", m_OptSolideBlocks, False)
        SetRegDWORD(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptSetSolide", m_OptSetSolide, False)

        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptNodal", m_OptNodal, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptNodalBlocks", m_OptNodalBlocks, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptMaillage", m_OptMaillage, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "Opt3DSolide", m_Opt3DSolide, False)

        SetRegSZ(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "LayerNameHatch", LstLayerHatch.Text, False)
        SetRegSZ(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "LayerNameSolide", LstLayerSolide.Text, False)
        SetRegDWORD(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "LayerColorIndex", m_LayerColorIndex, False)

        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptWipeOut", m_OptWipeOut, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptWipeOutBlocks", m_OptWipeOutBlocks, False)
    End Sub

    ''' <summary>
    ''' Loads every persisted option, falling back to the given default when a key is absent. Most
    ''' defaults are True; OptHatch, OptHatchSolidInBlock, OptHatchBlocks and both wipeout flags
    ''' default to False. Option-set indexes default to 0 (erase) and the colour index to 252. The
    ''' layer name and colour fallbacks are the DEF_ constants. m_OptAllDrawing is not loaded, so it
    ''' keeps its current value.
    ''' </summary>
    Private Sub GetRegValues()
        m_OptEntity = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptEntity", True)
        m_OptRefBlocks = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptRefBlocks", True)
        m_OptLayerColor = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptLayerColor", True)
        m_OptDimStyle = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptDimStyle", True)
        m_OptPurgeAll = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptPurgeAll", True)
        m_OptColorByLayer = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptColorByLayer", True)
        m_OptLineWidth = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptLineWidth", True)
        m_OptPolylignes = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptPolylignes", True)
        m_OptSaveLayersState = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptSaveLayersState", True)
        m_OptTextStyle = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptTextStyle", True)
        m_OptZposition = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptZposition", True)

        m_OptHatch = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptHatch", False)
        m_OptHatchSolid = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptHatchSolid", True)
        m_OptHatchSolidInDoc = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptHatchSolidInDoc", True)
        m_OptHatchSolidInBlock = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptHatchSolidInBlock", False)
        m_OptHatchBlocks = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptHatchBlocks", False)
        m_OptSetHatch = GetRegDWORD(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptSetHatch", 0, False)
        m_LayerHatchName = GetRegSZ(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "LayerNameHatch", DEF_LAYERNAME_HATCH, False)
        m_LayerColorHatch = GetRegDWORD(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "LayerColorHatch", DEF_LAYERCOLOR_HATCH, False)

        m_OptSolide = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptSolide", True)
        m_OptSolideBlocks = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptSolideBlocks", True)
        m_OptSetSolide = GetRegDWORD(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptSetSolide", 0, False)
        m_LayerSolideName = GetRegSZ(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "LayerNameSolide", DEF_LAYERNAME_SOLIDE, False)
        m_LayerColorSolide = GetRegDWORD(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "LayerColorSolide", DEF_LAYERCOLOR_SOLIDE, False)

        m_OptNodal = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptNodal", True)
        m_OptNodalBlocks = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptNodalBlocks", True)
        m_OptMaillage = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptMaillage", True)
        m_Opt3DSolide = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "Opt3DSolide", True)

        m_OptWipeOut = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptWipeOut", False)
        m_OptWipeOutBlocks = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "OptWipeOutBlocks", False)

        m_LayerColorIndex = GetRegDWORD(RegRootKey.HKEY_CURRENT_USER_SSLM, REG_SECTION_SSDWGCLEANER, "LayerColorIndex", 252, False)
    End Sub

    ''' <summary>
    ''' Copies every field to its control. Setting Checked or CheckedIndex can raise
    ''' Opt_CheckedChanged or Opt_ValueChanged for each control, so enabling and tinting are
    ''' recomputed as this runs. The swatch colour is derived from m_LayerColorIndex, but its Tag is
    ''' not set here.
    ''' </summary>
    Private Sub SetValues()
        OptRefBlocks.Checked = m_OptRefBlocks
        OptHatchBlocks.Checked = m_OptHatchBlocks
        OptSolideBlocks.Checked = m_OptSolideBlocks
        OptNodalBlocks.Checked = m_OptNodalBlocks
        OptWipeOutBlocks.Checked = m_OptWipeOutBlocks

        OptEntities.Checked = m_OptEntity
        OptColorByLayer.Checked = m_OptColorByLayer
        OptLineWidth.Checked = m_OptLineWidth
        OptPolylignes.Checked = m_OptPolylignes
        OptNodal.Checked = m_OptNodal
        OptMaillage.Checked = m_OptMaillage
        Opt3DSolide.Checked = m_Opt3DSolide
        OptWipeOut.Checked = m_OptWipeOut
        OptHatchSolid.Checked = m_OptHatchSolid

        OptHatchSolidInDoc.Checked = m_OptHatchSolidInDoc
        OptHatchSolidInBlock.Checked = m_OptHatchSolidInBlock

        OptHatch.Checked = m_OptHatch
        OptSetHatch.CheckedIndex = m_OptSetHatch
        LstLayerHatch.Text = m_LayerHatchName

        OptSolide.Checked = m_OptSolide
        OptSetSolide.CheckedIndex = m_OptSetSolide
        LstLayerSolide.Text = m_LayerSolideName

        OptLayerColor.Checked = m_OptLayerColor
        DlgColorIndex.BackColor = LorbeNia.CsColor.AciToColor(m_LayerColorIndex)

        OptSaveLayersState.Checked = m_OptSaveLayersState
        OptDimStyle.Checked = m_OptDimStyle
        OptPurgeAll.Checked = m_OptPurgeAll
        OptTextStyle.Checked = m_OptTextStyle
        OptCtrlZposition.Checked = m_OptZposition
        OptAlls.Checked = m_OptAllDrawing
    End Sub

    ''' <summary>
    ''' Inverse of SetValues for everything except the colour, which only the colour dialog sets.
    ''' The hatch and solid layer colours are not read either and keep their loaded values.
    ''' </summary>
    Private Sub GetValues()

        m_OptRefBlocks = OptRefBlocks.Checked
        m_OptHatchBlocks = OptHatchBlocks.Checked
        m_OptSolideBlocks = OptSolideBlocks.Checked
        m_OptNodalBlocks = OptNodalBlocks.Checked
        m_OptWipeOutBlocks = OptWipeOutBlocks.Checked

        m_OptEntity = OptEntities.Checked
        m_OptColorByLayer = OptColorByLayer.Checked
        m_OptLineWidth = OptLineWidth.Checked
        m_OptPolylignes = OptPolylignes.Checked
        m_OptNodal = OptNodal.Checked
        m_OptMaillage = OptMaillage.Checked
        m_Opt3DSolide = Opt3DSolide.Checked
        m_OptWipeOut = OptWipeOut.Checked
        m_OptHatchSolid = OptHatchSolid.Checked
        ' A disabled SOLID-hatch option drops both sub-options, so the item never asks for
        ' SOLID-hatch work in the drawing or in blocks when the parent is off.
        If m_OptHatchSolid Then
            m_OptHatchSolidInDoc = OptHatchSolidInDoc.Checked
            m_OptHatchSolidInBlock = OptHatchSolidInBlock.Checked
        Else
            m_OptHatchSolidInDoc = False
            m_OptHatchSolidInBlock = False
        End If


        m_OptHatch = OptHatch.Checked
        m_OptSetHatch = OptSetHatch.CheckedIndex
        m_LayerHatchName = LstLayerHatch.Text

        m_OptSolide = OptSolide.Checked
        m_OptSetSolide = OptSetSolide.CheckedIndex
        m_LayerSolideName = LstLayerSolide.Text

        m_OptLayerColor = OptLayerColor.Checked

        m_OptSaveLayersState = OptSaveLayersState.Checked
        m_OptDimStyle = OptDimStyle.Checked
        m_OptPurgeAll = OptPurgeAll.Checked
        m_OptTextStyle = OptTextStyle.Checked
        m_OptZposition = OptCtrlZposition.Checked
        m_OptAllDrawing = OptAlls.Checked

    End Sub

    ''' <summary>
    ''' Builds a new item from the fields alone, never from the controls, so GetValues or a preset
    ''' must run first. The option-set indexes become Booleans by comparison with 0; for example,
    ''' index 1 (move to a layer) gives EraseHatch False.
    ''' </summary>
    Private Sub SetItemValues()
        m_DwgCleanerItem = New AcDwgCleanerItem

        With m_DwgCleanerItem
            .ModRefBlocks = m_OptRefBlocks
            .ModHatchBlocks = m_OptHatchBlocks
            .ModSolideBlocks = m_OptSolideBlocks
            .EraseNodalBlocks = m_OptNodalBlocks
            .EraseWipeOutBlocks = m_OptWipeOutBlocks

            .ModEntity = m_OptEntity
            .ModColorByLayer = m_OptColorByLayer
            .ModLineWidth = m_OptLineWidth
            .ModPolylines = m_OptPolylignes
            .EraseNodal = m_OptNodal
            .EraseMaillage = m_OptMaillage
            .Erase3DSolide = m_Opt3DSolide
            .EraseWipeOut = m_OptWipeOut
            .ModHatchSolid = m_OptHatchSolid
            .ModHatchSolidInDoc = m_OptHatchSolidInDoc
            .ModHatchSolidInBlock = m_OptHatchSolidInBlock

            .ModHatch = m_OptHatch
            .EraseHatch = (m_OptSetHatch = 0)
            .LayerColorHatch = m_LayerColorHatch
            .LayerHatchName = m_LayerHatchName

            .ModSolide = m_OptSolide
            .EraseSolide = (m_OptSetSolide = 0)
            .LayerColorSolide = m_LayerColorSolide
            .LayerSolideName = m_LayerSolideName

            .ModLayersColor = m_OptLayerColor
            .LayerColorIndex = m_LayerColorIndex
            .SaveLayersState = m_OptSaveLayersState
            .ModDimStyle = m_OptDimStyle
            .PurgeAll = m_OptPurgeAll
            .ModTextStyle = m_OptTextStyle
            .OptZposition = m_OptZposition
            .AllDrawing = m_OptAllDrawing
        End With
    End Sub

    ''' <summary>
    ''' Applies the dependency rules between controls, and does nothing while m_InitForm is set. The
    ''' selection button is usable only when the whole drawing is not selected. Each layer combo is
    ''' usable only when its option set is on index 1, moving to a specific layer. Block sub-options
    ''' follow OptRefBlocks, entity sub-options follow OptEntities, and the SOLID-hatch sub-options
    ''' follow OptHatchSolid. The colour label and swatch follow OptLayerColor.
    ''' </summary>
    Private Sub EnabledValues()
        If Not m_InitForm Then
            BtnSelect.Enabled = Not OptAlls.Checked
            LblSelection.Enabled = Not OptAlls.Checked
            LstLayerHatch.Enabled = (OptSetHatch.CheckedIndex = 1)
            LstLayerSolide.Enabled = (OptSetSolide.CheckedIndex = 1)

            OptHatchBlocks.Enabled = OptRefBlocks.Checked
            OptSolideBlocks.Enabled = OptRefBlocks.Checked
            OptNodalBlocks.Enabled = OptRefBlocks.Checked
            OptWipeOutBlocks.Enabled = OptRefBlocks.Checked

            OptHatch.Enabled = OptEntities.Checked
            OptSolide.Enabled = OptEntities.Checked
            OptNodal.Enabled = OptEntities.Checked
            OptWipeOut.Enabled = OptEntities.Checked

            OptColorByLayer.Enabled = OptEntities.Checked
            OptLineWidth.Enabled = OptEntities.Checked
            OptPolylignes.Enabled = OptEntities.Checked

            OptHatchSolidInDoc.Enabled = OptHatchSolid.Checked
            OptHatchSolidInBlock.Enabled = OptHatchSolid.Checked

            LblColor.Enabled = OptLayerColor.Checked
            DlgColorIndex.Enabled = OptLayerColor.Checked
        End If
    End Sub

    ''' <summary>
    ''' Tints the hatch and solid groups when they will be processed. For each group, the second
    ''' test overwrites the first, so the final colour is set by blocks-on-and-hatch-in-blocks or
    ''' entities-on-and-hatch. For example, with OptHatchBlocks and OptRefBlocks checked and
    ''' OptHatch unchecked, the group ends up tinted.
    ''' </summary>
    Private Sub ColorsValues()
        If OptHatch.Checked And OptEntities.Checked Then
            GrpHatch.ContentAreaAppearance.BackColor = Color.FromArgb(255, 224, 192)
        Else
            GrpHatch.ContentAreaAppearance.BackColor = Color.Transparent
        End If

        If (OptHatchBlocks.Checked And OptRefBlocks.Checked) Or (OptHatch.Checked And OptEntities.Checked) Then
            GrpHatch.ContentAreaAppearance.BackColor = Color.FromArgb(255, 224, 192)
        Else
            GrpHatch.ContentAreaAppearance.BackColor = Color.Transparent
        End If

        If OptSolide.Checked And OptEntities.Checked Then
            GrpSolide.ContentAreaAppearance.BackColor = Color.FromArgb(192, 255, 192)
        Else
            GrpSolide.ContentAreaAppearance.BackColor = Color.Transparent
        End If

        If (OptSolideBlocks.Checked And OptRefBlocks.Checked) Or (OptSolide.Checked And OptEntities.Checked) Then
            GrpSolide.ContentAreaAppearance.BackColor = Color.FromArgb(192, 255, 192)
        Else
            GrpSolide.ContentAreaAppearance.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Runs for the main checkboxes. Besides enabling and tinting, it disables the entity, hatch,
    ''' solid and layer groups whenever neither block definitions nor entities are processed.
    ''' </summary>
    Private Sub Opt_CheckedChanged(sender As Object, e As EventArgs) Handles OptRefBlocks.CheckedChanged, OptAlls.CheckedChanged, OptHatch.CheckedChanged, OptSolide.CheckedChanged, OptEntities.CheckedChanged, OptLayerColor.CheckedChanged, OptHatchSolid.CheckedChanged, OptHatchBlocks.CheckedChanged
        EnabledValues()
        ColorsValues()
        GrpOptEntities.Enabled = (OptRefBlocks.Checked Or OptEntities.Checked)
        GrpHatch.Enabled = (OptRefBlocks.Checked Or OptEntities.Checked)
        GrpSolide.Enabled = (OptRefBlocks.Checked Or OptEntities.Checked)
        GrpLayers.Enabled = (OptRefBlocks.Checked Or OptEntities.Checked)
    End Sub

    ''' <summary>
    ''' The option sets only change which layer combo is enabled and the tint, so the group-level
    ''' enabling is not redone here.
    ''' </summary>
    Private Sub Opt_ValueChanged(sender As Object, e As EventArgs) Handles OptSetHatch.ValueChanged, OptSetSolide.ValueChanged
        EnabledValues()
        ColorsValues()
    End Sub

    ''' <summary>
    ''' Fills both layer combos with the same layer names, each item showing the layer's colour
    ''' bitmap. Items(J) addresses the item just added, which holds because the list was cleared
    ''' first. A Nothing or empty collection leaves the combos as they were. Any exception is
    ''' swallowed and can leave a combo partly filled.
    ''' </summary>
    Private Sub SetLstLayers()
        Try
            If m_LayerColl IsNot Nothing Then
                If m_LayerColl.Count > 0 Then
                    With LstLayerHatch
                        .Items.Clear()
                        Dim J As Integer
                        Dim Item As MelviBex.LayerItem
                        For J = 0 To m_LayerColl.Count - 1
                            Item = m_LayerColl(J)
                            .Items.Add(Item.LayerName)
                            .Items(J).Appearance.Image = Item.ColorBitmap
                        Next J
                    End With
                    With LstLayerSolide
                        .Items.Clear()
                        Dim J As Integer
                        Dim Item As MelviBex.LayerItem
                        For J = 0 To m_LayerColl.Count - 1
                            Item = m_LayerColl(J)
                            .Items.Add(Item.LayerName)
                            .Items(J).Appearance.Image = Item.ColorBitmap
                        Next J
                    End With
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows whether the typed layer name exists in the drawing: white if ExistLayer finds it,
    ''' light grey if not, for example a registry name such as the DEF_ hatch layer not yet created.
    ''' It runs only from Form_Shown, so typing a new name does not recolour the combo.
    ''' </summary>
    Private Sub ColorLstLayers()
        If LorbeNia.CsLayers.ExistLayer(LstLayerHatch.Text) Then
            LstLayerHatch.Appearance.BackColor = Color.White
        Else
            LstLayerHatch.Appearance.BackColor = Color.FromArgb(224, 224, 224)
        End If
        If LorbeNia.CsLayers.ExistLayer(LstLayerSolide.Text) Then
            LstLayerSolide.Appearance.BackColor = Color.White
        Else
            LstLayerSolide.Appearance.BackColor = Color.FromArgb(224, 224, 224)
        End If
    End Sub

    ''' <summary>
    ''' Sets the French captions, button tooltips and option-set item labels. Item 0 of each option
    ''' set is the erase choice and item 1 the specific-layer choice, which matches the 0 and 1
    ''' meanings used by EraseHatch and EraseSolide. Any exception is swallowed, so a missing
    ''' option-set item leaves the remaining captions unset.
    ''' </summary>
    Private Sub InitControls()
        Try
            Me.Text = "Nettoyer le document"
            BtnAnnuler.Text = "&Annuler"
            BtnOk.Text = "O&k"
            BtnAppliquer.Text = "A&ppliquer"
            BtnDefaut.Text = "&Défaut"

            GrpDocument.Text = "Options document"
            GrpOptBlocks.Text = "Options définitions de bloc"
            GrpOptEntities.Text = "Entités dans le dessin et les définitions de bloc"
            GrpSelection.Text = "Sélection de blocs"
            GrpHatch.Text = "Hachures dans le dessin et les définitions de bloc"
            GrpHatchSOLID.Text = "Options Hachures de type 'SOLID'"
            GrpDrawing.Text = "Options dans le dessin"
            GrpLayers.Text = "Options Calques"
            GrpSolide.Text = "Solides dans le dessin et les définitions de bloc"

            LblSelection.Text = "Sélection"
            LblColor.Text = "Couleur des Calques"

            OptAlls.Text = "Dessin Entier"
            OptEntities.Text = "Traiter les Entités"

            OptDimStyle.Text = "Change les Styles de cotes"
            OptHatch.Text = "Traiter les Hachures"
            OptHatchBlocks.Text = "Traiter les Hachures"
            OptHatchSolid.Text = "Supprimer les Hachures du Type 'SOLID'"
            OptHatchSolidInBlock.Text = "dans les définitions de blocs"
            OptHatchSolidInDoc.Text = "dans le dessin"
            OptLayerColor.Text = "Change la couleur des calques"
            OptLineWidth.Text = "Epaisseur de ligne DuCalque"
            OptNodal.Text = "Supprimer les points Nodaux"
            OptNodalBlocks.Text = "Supprimer les points Nodaux"
            OptPolylignes.Text = "Largeur globale des Polylignes > 0"
            OptPurgeAll.Text = "Purger le document"
            OptRefBlocks.Text = "Traiter les définitions de bloc"
            OptSaveLayersState.Text = "Sauvegarde l'état des Calques"
            OptSolide.Text = "Traiter les Solides"
            OptSolideBlocks.Text = "Traiter les Solides"

            OptSetHatch.Items.Item(0).DisplayText = "supprimer les Hachures"
            OptSetHatch.Items.Item(1).DisplayText = "dans un Calque spécifique"
            OptSetSolide.Items.Item(0).DisplayText = "supprimer les Solides"
            OptSetSolide.Items.Item(1).DisplayText = "dans un Calque spécifique"

            Dim TipInfo As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo
            TipInfo = UltraToolTipManager.GetUltraToolTip(BtnOk)
            TipInfo.ToolTipTitle = "Action :"
            TipInfo.ToolTipText = "Appliquer les valeurs et Fermer"

            TipInfo = UltraToolTipManager.GetUltraToolTip(BtnAnnuler)
            TipInfo.ToolTipTitle = "Action :"
            TipInfo.ToolTipText = "Annuler"

            TipInfo = UltraToolTipManager.GetUltraToolTip(BtnAppliquer)
            TipInfo.ToolTipTitle = "Action :"
            TipInfo.ToolTipText = "Appliquer les valeurs"

            TipInfo = UltraToolTipManager.GetUltraToolTip(BtnDefaut)
            TipInfo.ToolTipTitle = "Action :"
            TipInfo.ToolTipText = "Valeurs par défaut"
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Profile 0 reloads the registry and refreshes the controls but does not rebuild the item,
    ''' while profiles 1 to 4 call presets that also rebuild it. Indexes outside 0 to 4 change
    ''' nothing.
    ''' </summary>
    Private Sub LstProfil_SelectionChanged(sender As Object, e As EventArgs) Handles LstProfil.SelectionChanged
        Select Case LstProfil.SelectedIndex
            Case 0
                GetRegValues()
                SetValues()
            Case 1
                SetDefault(False)
            Case 2
                SetDefault(True)
            Case 3
                SetHatchSolid(OptLayerColor.Checked)
            Case 4
                SetEraseHatchSolid(False)
        End Select
    End Sub

    ''' <summary>
    ''' Closes with OK and flags m_OpenDwgTest without calling GetValues, so DwgCleanerItem is
    ''' whatever the last Ok, Apply or preset built.
    ''' </summary>
    Private Sub BtnLoadDwgTest_Click(sender As Object, e As EventArgs) Handles BtnLoadDwgTest.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        m_OpenDwgTest = True
        Me.Close()
    End Sub
End Class
