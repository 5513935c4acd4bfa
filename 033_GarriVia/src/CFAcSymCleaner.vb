' A dialog collects the options of a symbol purge and saves them per user in the HKCU registry.
' When it is shown with SelResult at None, it fills the layer list from the drawing, reloads the
' excluded layers and the option flags from the registry, and copies the flags into the check
' boxes. Ok and Apply copy the check boxes into the fields first and then write the fields to the
' registry. Callers read the results through the public properties. Text comparison makes the
' Select Case on button names case-insensitive.
Option Compare Text
Imports System.ComponentModel
Imports SSAcTools.CsAutodesk
Imports MelviBex

Public Class CFAcSymCleaner


    Public Const REGNET_SECTION_SSYMPURGE As String = "SSYMPURGE"
    ''' <summary>
    ''' Subkey whose values hold one excluded layer name each, named Exclude_0, Exclude_1 and so on
    ''' in list order.
    ''' </summary>
    Public Const REGNET_SECTION_SSYMPURGE_EXLAY As String = "SSYMPURGE\LAYERSEXCLUDE"

    ''' <summary>
    ''' Excluded layer names, replaced by the registry read in Shown and rebuilt from LstLayersExcl
    ''' by SetValues.
    ''' </summary>
    Private m_ExLayer As New List(Of String)
    Private m_OptAllDrawing As Boolean
    ''' <summary>
    ''' Set by the caller; this form only uses its Count for the selection label.
    ''' </summary>
    Private m_ObjectIdColl As New Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection
    Private m_OptEntity, m_OptRefBlocks, m_OptLineWidth, m_OptPolylignes As Boolean
    Private m_OptPurgeAll As Boolean
    ''' <summary>
    ''' None makes Shown reload layers and options, while eCancel only resets to None and keeps the
    ''' current control contents.
    ''' </summary>
    Private m_SelResult As LorbeNia.AcSelResult


    Public Sub New()
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        ' Ajoutez le code d'initialisation après l'appel de InitializeComponent().
    End Sub

#Region "Contrôles"
    ''' <summary>
    ''' Writes the fields, not the check boxes, so SetValues must run first or the previous values
    ''' are saved again.
    ''' </summary>
    Private Sub SetRgValues()
        CsRegistre.SetRegBOOL(RegRootKey.HKCU, CFAcSymCleaner.REGNET_SECTION_SSYMPURGE, "OptAllDrawing", m_OptAllDrawing, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKCU, CFAcSymCleaner.REGNET_SECTION_SSYMPURGE, "OptEntity", m_OptEntity, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKCU, CFAcSymCleaner.REGNET_SECTION_SSYMPURGE, "OptRefBlocks", m_OptRefBlocks, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKCU, CFAcSymCleaner.REGNET_SECTION_SSYMPURGE, "OptPurgeAll", m_OptPurgeAll, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKCU, CFAcSymCleaner.REGNET_SECTION_SSYMPURGE, "OptLineWidth", m_OptLineWidth, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKCU, CFAcSymCleaner.REGNET_SECTION_SSYMPURGE, "OptPolylignes", m_OptPolylignes, False)
    End Sub

    ''' <summary>
    ''' Defaults match BtnDefaut: entities, referenced blocks, line width and polylines on, whole
    ''' drawing and purge all off.
    ''' </summary>
    Private Sub GetRgValues()
        m_OptAllDrawing = CsRegistre.GetRegBOOL(RegRootKey.HKCU, CFAcSymCleaner.REGNET_SECTION_SSYMPURGE, "OptAllDrawing", False)
        m_OptEntity = CsRegistre.GetRegBOOL(RegRootKey.HKCU, CFAcSymCleaner.REGNET_SECTION_SSYMPURGE, "OptEntity", True)
        m_OptRefBlocks = CsRegistre.GetRegBOOL(RegRootKey.HKCU, CFAcSymCleaner.REGNET_SECTION_SSYMPURGE, "OptRefBlocks", True)
        m_OptPurgeAll = CsRegistre.GetRegBOOL(RegRootKey.HKCU, CFAcSymCleaner.REGNET_SECTION_SSYMPURGE, "OptPurgeAll", False)
        m_OptLineWidth = CsRegistre.GetRegBOOL(RegRootKey.HKCU, CFAcSymCleaner.REGNET_SECTION_SSYMPURGE, "OptLineWidth", True)
        m_OptPolylignes = CsRegistre.GetRegBOOL(RegRootKey.HKCU, CFAcSymCleaner.REGNET_SECTION_SSYMPURGE, "OptPolylignes", True)
    End Sub

    ''' <summary>
    ''' Copies fields into the check boxes, the reverse of SetValues.
    ''' </summary>
    Private Sub GetValues()
        OptEntities.Checked = m_OptEntity
        OptRefBlocks.Checked = m_OptRefBlocks
        OptPurgeAll.Checked = m_OptPurgeAll
        OptAlls.Checked = m_OptAllDrawing
        OptLineWidth.Checked = m_OptLineWidth
        OptPolylignes.Checked = m_OptPolylignes
    End Sub
    ''' <summary>
    ''' Copies the check boxes into the fields and rewrites the exclusion subkey from the list box.
    ''' </summary>
    Private Sub SetValues()
        Dim I As Integer
        Dim wLayer As String

        'ExcludeLayers
        m_ExLayer.Clear()
        ' Clearing old values first keeps a shorter list clean: with 3 saved layers and 1 now
        ' listed, Exclude_1 and Exclude_2 would otherwise remain.
        CsRegistre.DeleteRegValues(RegRootKey.HKCU, REGNET_SECTION_SSYMPURGE_EXLAY)
        If LstLayersExcl.Items.Count > 0 Then
            For Each wLayer In LstLayersExcl.Items
                m_ExLayer.Add(wLayer)
                CsRegistre.SetRegSZ(RegRootKey.HKCU, REGNET_SECTION_SSYMPURGE_EXLAY, "Exclude_" & I.ToString, wLayer, False)
                I += 1
            Next
        End If
        m_OptEntity = OptEntities.Checked
        m_OptRefBlocks = OptRefBlocks.Checked
        m_OptPurgeAll = OptPurgeAll.Checked
        m_OptAllDrawing = OptAlls.Checked
        m_OptLineWidth = OptLineWidth.Checked
        m_OptPolylignes = OptPolylignes.Checked


    End Sub

    Private Sub BtnDefaut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDefaut.Click
        OptAlls.Checked = False
        OptEntities.Checked = True
        OptRefBlocks.Checked = True
        OptPurgeAll.Checked = False
        OptLineWidth.Checked = True
        OptPolylignes.Checked = True
    End Sub

    Private Sub CFAcDialog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim TabLayers As LayerColl
        Dim wLayer As LayerItem
        Dim wStr As String
        Application.DoEvents()


        ' Layers are appended to LstLayers without clearing it first.
        Select Case m_SelResult
            Case LorbeNia.AcSelResult.None
                TabLayers = LorbeNia.CsLayers.LstLayers(False, False)
                If TabLayers.Count > 0 Then
                    wLayer = New LayerItem
                    For Each wLayer In TabLayers
                        LstLayers.Items.Add(wLayer.LayerName)
                    Next
                End If
                'Exclus Layers
                m_ExLayer = CsRegistre.GetRegValues(RegRootKey.HKCU, CsRegistre.RegKeyCombine(CsRegistre.GetRegAppRacine(RegRootKey.HKCU), CFAcSymCleaner.REGNET_SECTION_SSYMPURGE_EXLAY))
                If m_ExLayer.Count > 0 Then
                    For Each wStr In m_ExLayer
                        LstLayersExcl.Items.Add(wStr)
                    Next
                End If

                ' Registry to fields, then fields to check boxes; swapping these would show the
                ' previous field values.
                GetRgValues()
                GetValues()

            Case LorbeNia.AcSelResult.eCancel
                m_SelResult = LorbeNia.AcSelResult.None
        End Select

        ' Label reflects whatever collection the caller assigned through ObjectIdColl before
        ' showing the form.
        If m_ObjectIdColl.Count = 0 Then
            LblSelectionCount.Text = "Aucune Sélection"
        Else
            LblSelectionCount.Text = m_ObjectIdColl.Count.ToString & " object(s) sélectionné(s)"
        End If
    End Sub


    Private Sub BtnEvents(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    BtnAnnuler.Click, BtnOk.Click, BtnAppliquer.Click, BtnAdd.Click, BtnRemove.Click, BtnSelect.Click

        Dim wStr As String
        Dim wObj As Object

        ' Every handled button is dispatched by its control name, so renaming a button in the
        ' designer silently disables its case.
        wStr = CType(sender, Infragistics.Win.Misc.UltraButton).Name
        Select Case wStr

            ' Cancel leaves the fields and registry untouched.
            Case "BtnAnnuler"

            ' Ok and Apply do the same work here.
            Case "BtnOk"
                SetValues()
                SetRgValues()
            Case "BtnAppliquer"
                SetValues()
                SetRgValues()

            Case "BtnSelect"
                ' Hiding keeps the instance and its fields alive, unlike closing.
                Me.Hide()

            Case "BtnAdd"
                If LstLayers.SelectedItems.Count > 0 Then
                    For Each wObj In LstLayers.SelectedItems
                        ' Skips layers already excluded, so adding twice creates no duplicates.
                        If LstLayersExcl.Items.Contains(wObj) = False Then
                            LstLayersExcl.Items.Add(wObj)
                        End If
                    Next
                End If
            Case "BtnRemove"
                If LstLayersExcl.SelectedItems.Count > 0 Then
                    ' Always removes SelectedItems(0) because the selection shrinks after each
                    ' removal; iterating it with For Each while removing would modify the
                    ' collection being enumerated.
                    Do
                        LstLayersExcl.Items.Remove(LstLayersExcl.SelectedItems(0))
                    Loop Until LstLayersExcl.SelectedItems.Count = 0
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Processing the whole drawing makes an object selection pointless, so its button and label
    ''' are disabled.
    ''' </summary>
    Private Sub OptAlls_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptAlls.CheckedChanged
        BtnSelect.Enabled = Not OptAlls.Checked
        LblSelection.Enabled = Not OptAlls.Checked


    End Sub
#End Region

    ''' <summary>
    ''' Hidden keeps the designer from serializing this runtime value into InitializeComponent.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property SelResult() As LorbeNia.AcSelResult
        Get
            Return m_SelResult
        End Get
        Set(ByVal value As LorbeNia.AcSelResult)
            m_SelResult = value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property ObjectIdColl() As Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection
        Get
            Return m_ObjectIdColl
        End Get
        Set(ByVal value As Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection)
            m_ObjectIdColl = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the live list, reflecting the last Shown load or SetValues, and callers can modify
    ''' it.
    ''' </summary>
    Public ReadOnly Property ExcludeLayera() As List(Of String)
        Get
            Return m_ExLayer
        End Get
    End Property
    ''' <summary>
    ''' Values set through these option properties before the form is shown are overwritten by
    ''' GetRgValues when SelResult is None.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property ModEntity() As Boolean
        Get
            Return m_OptEntity
        End Get
        Set(ByVal value As Boolean)
            m_OptEntity = value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property AllDrawing() As Boolean
        Get
            Return m_OptAllDrawing
        End Get
        Set(ByVal value As Boolean)
            m_OptAllDrawing = value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property ModRefBlocks() As Boolean
        Get
            Return m_OptRefBlocks
        End Get
        Set(ByVal value As Boolean)
            m_OptRefBlocks = value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property ModLineWidth() As Boolean
        Get
            Return m_OptLineWidth
        End Get
        Set(ByVal value As Boolean)
            m_OptLineWidth = value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property ModPolylignes() As Boolean
        Get
            Return m_OptPolylignes
        End Get
        Set(ByVal value As Boolean)
            m_OptPolylignes = value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property PurgeAll() As Boolean
        Get
            Return m_OptPurgeAll
        End Get
        Set(ByVal value As Boolean)
            m_OptPurgeAll = value
        End Set
    End Property


End Class
