' Fills, reads and applies the piercing form's layer choices for three roles (Per, Eti, Cot), each
' with a horizontal and a vertical variant. The six combo lists are loaded either from the
' CAD-norm alias collection or by InitLstLayers, and SetCadNormValues puts the stored alias names
' back into them. GetLayersValues and GetCadNormValues read the combos into fields, taking the
' active names from the H or V lists according to m_TypePer and the OptHVLayers option.
' MajCadNormLayers then turns the active alias names into a layer collection and can write those
' layers. The refresh button runs these steps in order: raise the event, repopulate the lists,
' recompute the layers.
Imports LorbeNia
Imports GarriVia

Imports MelviBex

Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime

Imports Infragistics.Win.Misc

Partial Public Class CFAcPercement
    Inherits Form

#Region "Declarations"

    ''' <summary>
    ''' Signature of the RefreshLayersList event, which the refresh button raises before it rebuilds
    ''' the lists.
    ''' </summary>
    Public Delegate Sub RefreshLayersListEventHandler(sender As Object, e As EventArgs)

#End Region

#Region "Variables"

#End Region

#Region "Constructor"
    ''' <summary>
    ''' Scale, status, piercing type, the drawing layer collection and the thumbnail helper get
    ''' their defaults before the controls are built; the application and support folders are looked
    ''' up afterwards.
    ''' </summary>
    Public Sub New()
        m_ScaleFactor = 1
        m_ShowStatus = PshowStatus.Normal
        m_TypePer = TypePer.None
        m_DwgLayerColl = New LayerColl
        Gd = New BellaRel.CsDwgThumbnail

        InitializeComponent()

        m_AppPath = CsFileFolder.GetAppPath()
        m_SupportPath = CsFileFolder.GetCurrentSupportPath()
    End Sub
#End Region

#Region "Routines"
    ''' <summary>
    ''' With OptHVLayers on, the active names come from the H lists for TypePer.None or Horizontal
    ''' and from the V lists for Vertical; with it off, the H lists serve both directions. The H
    ''' combos are stored in the _H fields or in the _HV fields depending on the option, so each
    ''' mode keeps its own choice. The V combos are stored in every case.
    ''' </summary>
    Private Sub GetLayersValues()

        m_OptHVLayers = OptHVLayers.Checked

        If m_OptHVLayers Then
            Select Case m_TypePer
                Case TypePer.None, TypePer.Horizontal
                    m_LayerNamePer = LstLayerPer_H.Text
                    m_LayerNameEti = LstLayerEti_H.Text
                    m_LayerNameCot = LstLayerCot_H.Text
                Case TypePer.Vertical
                    m_LayerNamePer = LstLayerPer_V.Text
                    m_LayerNameEti = LstLayerEti_V.Text
                    m_LayerNameCot = LstLayerCot_V.Text
            End Select
        Else
            m_LayerNamePer = LstLayerPer_H.Text
            m_LayerNameEti = LstLayerEti_H.Text
            m_LayerNameCot = LstLayerCot_H.Text
        End If

        If m_OptHVLayers Then
            m_LayerNamePer_H = LstLayerPer_H.Text
            m_LayerNameEti_H = LstLayerEti_H.Text
            m_LayerNameCot_H = LstLayerCot_H.Text
        Else
            m_LayerNamePer_HV = LstLayerPer_H.Text
            m_LayerNameEti_HV = LstLayerEti_H.Text
            m_LayerNameCot_HV = LstLayerCot_H.Text
        End If
        m_LayerNamePer_V = LstLayerPer_V.Text
        m_LayerNameEti_V = LstLayerEti_V.Text
        m_LayerNameCot_V = LstLayerCot_V.Text

        m_OptSetColor = OptSetColor.Checked

    End Sub

    ''' <summary>
    ''' Rebuilds all six combos from the alias collection, each entry showing the alias name and its
    ''' colour bitmap. It then reselects the stored aliases and applies the H/V option. Any
    ''' exception empties the lists and shows its message in an error box.
    ''' </summary>
    Private Sub InitLstAliasCadNorm()
        Try

            ' Clearing first is required because Items(I) below addresses the entry just added,
            ' which matches only while each list starts empty.
            ClearList()

            If m_CadNormLayerColl IsNot Nothing AndAlso m_CadNormLayerColl.Count > 0 Then

                Dim I As Int32
                Dim ItemLayer As LayerItem

                With LstLayerPer_H
                    For I = 0 To m_CadNormLayerColl.Count - 1
                        ItemLayer = m_CadNormLayerColl.Item(I)
                        .Items.Add(ItemLayer.AliasName)
                        .Items(I).Appearance.Image = ItemLayer.ColorBitmap
                    Next
                End With

                With LstLayerEti_H
                    For I = 0 To m_CadNormLayerColl.Count - 1
                        ItemLayer = m_CadNormLayerColl.Item(I)
                        .Items.Add(ItemLayer.AliasName)
                        .Items(I).Appearance.Image = ItemLayer.ColorBitmap
                    Next
                End With

                With LstLayerCot_H
                    For I = 0 To m_CadNormLayerColl.Count - 1
                        ItemLayer = m_CadNormLayerColl.Item(I)
                        .Items.Add(ItemLayer.AliasName)
                        .Items(I).Appearance.Image = ItemLayer.ColorBitmap
                    Next
                End With

                With LstLayerPer_V
                    For I = 0 To m_CadNormLayerColl.Count - 1
                        ItemLayer = m_CadNormLayerColl.Item(I)
                        .Items.Add(ItemLayer.AliasName)
                        .Items(I).Appearance.Image = ItemLayer.ColorBitmap
                    Next
                End With
                With LstLayerEti_V
                    For I = 0 To m_CadNormLayerColl.Count - 1
                        ItemLayer = m_CadNormLayerColl.Item(I)
                        .Items.Add(ItemLayer.AliasName)
                        .Items(I).Appearance.Image = ItemLayer.ColorBitmap
                    Next
                End With
                With LstLayerCot_V
                    For I = 0 To m_CadNormLayerColl.Count - 1
                        ItemLayer = m_CadNormLayerColl.Item(I)
                        .Items.Add(ItemLayer.AliasName)
                        .Items(I).Appearance.Image = ItemLayer.ColorBitmap
                    Next
                End With

            End If

            ' Runs even when the collection is missing or empty, so the combo texts and colour
            ' labels still show the stored names.
            SetCadNormValues()
            SetOptHVLayers()

        Catch ex As Exception
            ClearList()
            MessageBox.Show(ex.Message, "Liste des calques", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Converts the alias's ACI colour index to a display colour. Index 7 is used when the
    ''' collection is missing or empty or does not contain the alias; for example, an unknown alias
    ''' yields ACIToSysColor(7).
    ''' </summary>
    Private Function GetAliasColor(AliasName As String) As Color
        Dim IColor As Integer = 7

        If m_CadNormLayerColl IsNot Nothing AndAlso m_CadNormLayerColl.Count > 0 AndAlso m_CadNormLayerColl.KeyAlias(AliasName) IsNot Nothing Then
            With m_CadNormLayerColl.KeyAlias(AliasName)
                IColor = .ColorIndex
            End With
        End If

        Return CsAcColor.ACIToSysColor(IColor)
    End Function

    ''' <summary>
    ''' Reverse of GetCadNormValues. It tests the m_OptHVLayers field rather than the checkbox, so
    ''' the H combos show the _H set or the _HV set according to the value last stored in that
    ''' field.
    ''' </summary>
    Private Sub SetCadNormValues()

        If m_OptHVLayers Then
            LstLayerPer_H.Text = m_AliasNamePer_H
            LstLayerEti_H.Text = m_AliasNameEti_H
            LstLayerCot_H.Text = m_AliasNameCot_H

            LblColorPer_H.BackColor = GetAliasColor(m_AliasNamePer_H)
            LblColorEti_H.BackColor = GetAliasColor(m_AliasNameEti_H)
            LblColorCot_H.BackColor = GetAliasColor(m_AliasNameCot_H)
        Else
            LstLayerPer_H.Text = m_AliasNamePer_HV
            LstLayerEti_H.Text = m_AliasNameEti_HV
            LstLayerCot_H.Text = m_AliasNameCot_HV

            LblColorPer_H.BackColor = GetAliasColor(m_AliasNamePer_HV)
            LblColorEti_H.BackColor = GetAliasColor(m_AliasNameEti_HV)
            LblColorCot_H.BackColor = GetAliasColor(m_AliasNameCot_HV)
        End If

        LstLayerPer_V.Text = m_AliasNamePer_V
        LstLayerEti_V.Text = m_AliasNameEti_V
        LstLayerCot_V.Text = m_AliasNameCot_V

        LblColorPer_V.BackColor = GetAliasColor(m_AliasNamePer_V)
        LblColorEti_V.BackColor = GetAliasColor(m_AliasNameEti_V)
        LblColorCot_V.BackColor = GetAliasColor(m_AliasNameCot_V)

        OptSetColor.Checked = m_OptSetColor

    End Sub

    ''' <summary>
    ''' Follows the same selection rules as GetLayersValues, but for alias names. The insert options
    ''' are read only in the horizontal/None case or when the H/V option is off; for a vertical
    ''' piercing with separate layers, those fields keep their previous values.
    ''' </summary>
    Private Sub GetCadNormValues()

        m_OptHVLayers = OptHVLayers.Checked

        If m_OptHVLayers Then
            Select Case m_TypePer
                Case TypePer.None, TypePer.Horizontal
                    m_AliasNamePer = LstLayerPer_H.Text
                    m_AliasNameEti = LstLayerEti_H.Text
                    m_AliasNameCot = LstLayerCot_H.Text
                    m_OptInsLayerPer = OptInsLayerPer.Checked
                    m_OptInsLayerEti = OptInsLayerEti.Checked
                Case TypePer.Vertical
                    m_AliasNamePer = LstLayerPer_V.Text
                    m_AliasNameEti = LstLayerEti_V.Text
                    m_AliasNameCot = LstLayerCot_V.Text
            End Select
        Else
            m_AliasNamePer = LstLayerPer_H.Text
            m_AliasNameEti = LstLayerEti_H.Text
            m_AliasNameCot = LstLayerCot_H.Text
            m_OptInsLayerPer = OptInsLayerPer.Checked
            m_OptInsLayerEti = OptInsLayerEti.Checked
        End If

        If m_OptHVLayers Then
            m_AliasNamePer_H = LstLayerPer_H.Text
            m_AliasNameEti_H = LstLayerEti_H.Text
            m_AliasNameCot_H = LstLayerCot_H.Text
        Else
            m_AliasNamePer_HV = LstLayerPer_H.Text
            m_AliasNameEti_HV = LstLayerEti_H.Text
            m_AliasNameCot_HV = LstLayerCot_H.Text
        End If
        m_AliasNamePer_V = LstLayerPer_V.Text
        m_AliasNameEti_V = LstLayerEti_V.Text
        m_AliasNameCot_V = LstLayerCot_V.Text

        m_OptSetColor = OptSetColor.Checked

    End Sub

    ''' <summary>
    ''' Resolves the three active alias names through GetAliasLayer, so GetCadNormValues must have
    ''' set them first. Each result is kept in an m_CadNormItem field. The layers are written only
    ''' when FormAcadShowMode is set, MajLayers is True and the alias collection is not empty; with
    ''' MajLayers False, only the item fields are refreshed.
    ''' </summary>
    Private Sub MajCadNormLayers(MajLayers As Boolean)

        If FormAcadShowMode Then

            Dim LayerColl As New LayerColl

            m_CadNormItemPer = CsAcCadNormes.GetAliasLayer(m_AliasNamePer, m_LayerNamePer, m_LayerColorPer, TypeCadNorm.Standard, False)
            LayerColl.add(m_CadNormItemPer)

            m_CadNormItemEti = CsAcCadNormes.GetAliasLayer(m_AliasNameEti, m_LayerNameEti, m_LayerColorEti, TypeCadNorm.Standard, False)
            LayerColl.add(m_CadNormItemEti)

            m_CadNormItemCot = CsAcCadNormes.GetAliasLayer(m_AliasNameCot, m_LayerNameCot, m_LayerColorCot, TypeCadNorm.Standard, False)
            LayerColl.add(m_CadNormItemCot)

            If m_CadNormLayerColl.Count > 0 Then
                If MajLayers Then CsLayers.SetLayers(LayerColl, OptSetColor.Checked)
            End If

        End If

    End Sub

#End Region

#Region "Events"
#Region "Form"

#End Region

#Region "Controls"

    ''' <summary>
    ''' Does nothing until FormLoaded is set, so checkbox changes made while the form loads don't
    ''' rebuild the lists.
    ''' </summary>
    Private Sub OptUseCadNorm_CheckedChanged(sender As Object, e As EventArgs) Handles OptUseCadNorm.CheckedChanged
        If Me.FormLoaded Then
            If OptUseCadNorm.Checked Then
                InitLstAliasCadNorm()
            Else
                InitLstLayers()
            End If
            SetValues()
        End If
    End Sub

    Private Sub ClearList()
        LstLayerPer_H.Items.Clear()
        LstLayerEti_H.Items.Clear()
        LstLayerCot_H.Items.Clear()
        LstLayerPer_V.Items.Clear()
        LstLayerEti_V.Items.Clear()
        LstLayerCot_V.Items.Clear()
    End Sub

    ''' <summary>
    ''' A Yes answer deletes the SSPERCEMENT values under HKCU; the open form's controls and fields
    ''' are left unchanged.
    ''' </summary>
    Private Sub BtnLayersListDefaut_Click(sender As Object, e As EventArgs) Handles BtnLayersListDefaut.Click

        Dim Msg As String = "Voulez-vous vraiment redéfinir les valeurs par défaut ?."
        Dim Title As String = "Valeurs par défaut"

        Dim result As DialogResult = MessageBox.Show(Msg, Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

        If result = Windows.Forms.DialogResult.Yes Then
            CsRegistre.DeleteRegValues(RegRootKey.HKCU, "SSPERCEMENT")
        End If

    End Sub

    ''' <summary>
    ''' The event is raised before the lists are rebuilt. Both layer sets are then recomputed with
    ''' False, so no layer is written.
    ''' </summary>
    Private Sub BtnLayerListRefresh_Click(sender As Object, e As EventArgs) Handles BtnLayerListRefresh.Click

        RaiseEvent RefreshLayersList(Me, New EventArgs())

        If OptUseCadNorm.Checked Then
            InitLstAliasCadNorm()
        Else
            InitLstLayers()
        End If

        MajCadNormLayers(False)
        MajStandardLayers(False)

        LstLayerPer_H.RefreshList()
        LstLayerPer_V.RefreshList()

    End Sub
#End Region
#End Region
End Class
