' Holds the value handling and event logic of a properties dialog built on Infragistics editors
' and AutoCAD. GetValues copies the controls into the m_ fields, the Validating and Validated
' handlers range-check numeric editors and refresh those fields, and OK, Apply and the open-file
' button all run GetValues, SetRegValues and UpdateDatas in that order. CbLayers works in two
' modes switched by OptUseCadNorm, plain drawing layer names or CadNorm aliases, and
' m_TypeCadNorm, m_InsLayerName and m_InsAliasName are shared by the selection, list-building and
' saving code. Other handlers load and save the data-set tables, lay out the tariff combo, pick a
' colour and load the thumbnail of the chosen label drawing. Option Compare Text makes every
' string comparison in this file, including the Select Case on control names, case-insensitive.
Option Compare Text

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors

Partial Public Class CFChSolDefProperties
    Inherits System.Windows.Forms.Form


#Region "GetValues/SetValues"

    ''' <summary>
    ''' Copies every control's current value into its field, so it must run before SetRegValues or
    ''' UpdateDatas and before any code that reads the fields after an edit.
    ''' </summary>
    Private Sub GetValues()

        m_EtiFileName = ChpEtiquette.Text
        m_EtiquetteInsert = OptInsEtiquette.Checked
        m_LocalName = ChpLocalName.Text

        ' CInt rounds to the nearest integer with ties going to the even number, so an editor
        ' value of 2.5 is stored as 2.
        m_NoBoucle = CInt(ChpNoBoucle.Value)
        m_NoColonne = CInt(ChpNoColonne.Value)
        m_NoCollecteur = CInt(ChpNoCollecteur.Value)

        m_Debit = CDbl(ChpDebit.Value)
        m_Reglage = CDbl(ChpReglage.Value)
        m_DistanceMur = CDbl(ChpDistanceMur.Value)

        m_EcartInt = CDbl(ChpEcartInt.Value)
        m_EcartExt = CDbl(ChpEcartExt.Value)
        m_NbBordExt = CInt(ChpNbBordExt.Value)
        m_LongBoucleMax = CDbl(ChpLMax.Value)

        m_Rayon = CDbl(ChpRayon.Value)
        m_LongueurDepart = CDbl(ChpLongdepart.Value)
        m_LongueurFin = CDbl(ChpLongFin.Value)

        m_Diametre = CDbl(LstDiametre.Value)

        ' The combo text goes to the layer name or to the alias field according to the mode held
        ' before this call, because the mode is only recomputed further down; swapping the two
        ' steps would change which field receives the text.
        Select Case m_TypeCadNorm
            Case MelviBex.TypeCadNorm.NomCalque
                m_InsLayerName = CbLayers.Text
            Case MelviBex.TypeCadNorm.AliasName
                m_InsAliasName = CbLayers.Text
            Case MelviBex.TypeCadNorm.NumCalque
                m_InsAliasName = CbLayers.Text
        End Select

        m_LyIsolGroupeName = CbGrpIsol.Text

        ' With the box checked the mode becomes AliasName, otherwise NomCalque, so a NumCalque
        ' mode does not survive this call; IIf returns Object and the result is converted back to
        ' the enum.
        m_TypeCadNorm = IIf(OptUseCadNorm.Checked, MelviBex.TypeCadNorm.AliasName, MelviBex.TypeCadNorm.NomCalque)
        m_UseCadNorm = OptUseCadNorm.Checked

    End Sub

    ''' <summary>
    ''' Limits the radius to half the spacing of the active zone, the exterior spacing when
    ''' OptZoneExt is checked and the interior one otherwise, then writes it back to the editor;
    ''' with EcartInt 30 and Rayon 20 the radius becomes 15.
    ''' </summary>
    Private Sub SetRayon()

        If OptZoneExt.Checked Then
            If m_Rayon > m_EcartExt / 2 Then m_Rayon = m_EcartExt / 2
        Else
            If m_Rayon > m_EcartInt / 2 Then m_Rayon = m_EcartInt / 2
        End If

        ChpRayon.Value = m_Rayon

    End Sub

    ''' <summary>
    ''' Returns Value unchanged when it lies within MinValue and MaxValue, both bounds inclusive,
    ''' and DefValue otherwise; CtrlValue(12, 0, 10, 5) gives 5 and CtrlValue(10, 0, 10, 5) gives
    ''' 10.
    ''' </summary>
    Private Function CtrlValue(ByVal Value As Double, ByVal MinValue As Double, ByVal MaxValue As Double, ByVal DefValue As Double) As Double
        CtrlValue = Value
        If Value < MinValue Then CtrlValue = DefValue
        If Value > MaxValue Then CtrlValue = DefValue
    End Function

    ''' <summary>
    ''' Runs only after validation let focus leave the editor, because Windows Forms skips Validated
    ''' when a Validating handler sets Cancel.
    ''' </summary>
    Private Sub Chp_Validated(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles ChpDebit.Validated, ChpEcartInt.Validated, ChpEcartExt.Validated _
     , ChpNbBordExt.Validated, ChpDistanceMur.Validated, ChpNbExt.Validated, ChpRayon.Validated _
     , ChpLongFin.Validated, ChpLongdepart.Validated

        Select Case DirectCast(sender, UltraNumericEditor).Name
            Case "ChpEcartInt" _
             , "ChpEcartExt" _
             , "ChpNbBordExt" _
             , "ChpNbExt" _
             , "ChpDistanceMur" _
             , "ChpRayon"
                ' Any accepted geometry edit enables Apply and reloads all fields from the
                ' controls.
                BtnAppliquer.Enabled = True
                GetValues()

            Case "ChpDebit"
                ' The flow is read from the editor text and the setting is derived from it as the
                ' flow divided by 60, so a flow of 120 gives a setting of 2; both branches give 0
                ' for a zero flow.
                m_Debit = CDbl(ChpDebit.Text)

                If m_Debit = 0 Then
                    m_Reglage = 0
                Else
                    m_Reglage = m_Debit / 60
                End If

                ' Writing both values back as text shows the parsed flow and the derived setting
                ' in their editors at once.
                ChpDebit.Text = m_Debit.ToString
                ChpReglage.Text = m_Reglage.ToString

            Case "ChpLongdepart"


            Case "ChpLongFin"

        End Select

    End Sub

    ''' <summary>
    ''' On an out-of-range value it shows the allowed range and sets Cancel, which keeps focus in
    ''' the editor and suppresses the matching Validated event.
    ''' </summary>
    Private Sub Chp_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles ChpEcartInt.Validating, ChpEcartExt.Validating, ChpNbBordExt.Validating _
    , ChpDistanceMur.Validating, ChpNbExt.Validating, ChpRayon.Validating

        Dim ChpNum As UltraNumericEditor = DirectCast(sender, UltraNumericEditor)

        Select Case ChpNum.Name
            Case "ChpEcartInt" _
            , "ChpEcartExt" _
            , "ChpNbExt" _
            , "ChpRayon"

                ' m_MinValue and m_MaxValue are shared fields, also written by ChpLMax_Validating,
                ' so they always hold the bounds of the editor checked last.
                Select Case ChpNum.Name
                    Case "ChpEcartInt"
                        m_MinValue = EcartInt_Min
                        m_MaxValue = EcartInt_Max
                    Case "ChpEcartExt"
                        m_MinValue = EcartExt_Min
                        m_MaxValue = EcartExt_Max

                    Case "ChpNbExt"
                        m_MinValue = NbExt_Min
                        m_MaxValue = NbExt_Max

                    ' The radius bound comes from the spacing fields as last copied by GetValues,
                    ' not from the spacing editors, and stays one unit below half the spacing:
                    ' with EcartExt 40 the radius may reach 19.
                    Case "ChpRayon"
                        If OptZoneExt.Checked Then
                            m_MinValue = Rayon_Min
                            m_MaxValue = m_EcartExt / 2 - 1
                        Else
                            m_MinValue = Rayon_Min
                            m_MaxValue = m_EcartInt / 2 - 1
                        End If
                End Select

                If CDbl(ChpNum.Text) < m_MinValue Or CDbl(ChpNum.Text) > m_MaxValue Then
                    MessageBox.Show("La valeur comprise entre " & m_MinValue.ToString & " et " & " " & m_MaxValue.ToString & " !.", "Valeur incorrect", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                Else
                    ' Reloading every field here lets a later radius check use the spacing that
                    ' was just accepted.
                    GetValues()
                End If

            Case "ChpNbBordExt"
                ' CInt rounds before the test, so 2.4 counts as 2 and passes, while only values
                ' that round to 1 or 2 are accepted.
                If CInt(ChpNum.Text) < 1 Or System.Convert.ToInt32(ChpNum.Text) > 2 Then
                    MessageBox.Show("La valeur comprise entre 1 et 2 !.", "Valeur incorrect", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            Case "ChpDistanceMur"
                ' The value is rounded by CInt first, so 0 and -0.4 pass and only values that
                ' round below zero are refused.
                If CInt(ChpNum.Text) < 0 Then
                    MessageBox.Show("La valeur doît être plus grande que 0 !.", "Valeur incorrect", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
        End Select

    End Sub
#End Region

#Region "Layers"

    ''' <summary>
    ''' Rebuilds CbLayers from m_DwgLayerColl, one entry per layer with its colour bitmap, then
    ''' restores the stored layer name; a Nothing or empty collection leaves the list untouched, and
    ''' any exception is swallowed.
    ''' </summary>
    Private Sub InitLstLayers()
        Dim Item As MelviBex.LayerItem
        Dim I As Integer

        Try
            If m_DwgLayerColl Is Nothing OrElse m_DwgLayerColl.Count <= 0 Then Exit Sub
            With CbLayers
                .Items.Clear()
                For I = 0 To m_DwgLayerColl.Count - 1
                    Item = m_DwgLayerColl.Item(I)
                    .Items.Add(Item.LayerName)
                    .Items(I).Appearance.Image = Item.ColorBitmap
                Next
                .Text = m_InsLayerName
            End With

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds m_StandardColl as a single item for the insertion layer, thawed, on, unlocked,
    ''' Continuous and in the chosen colour, and passes it to SetLayers only when MajLayers is True.
    ''' </summary>
    Private Sub MajStandardLayers(ByVal MajLayers As Boolean)

        m_StandardColl.Clear()
        Dim StandardItem As New MelviBex.LayerItem
        StandardItem.LayerName = m_InsLayerName
        StandardItem.Freeze = False
        StandardItem.LayerOn = True
        StandardItem.Lock = False
        StandardItem.ColorIndex = m_InsLayerColorIndex
        StandardItem.LineType = "Continuous"
        StandardItem.ColorBitmap = Nothing
        m_StandardColl.add(StandardItem)

        If m_StandardColl.Count > 0 Then
            If MajLayers Then LorbeNia.CsLayers.SetLayers(m_StandardColl, True)
        End If

    End Sub

    ''' <summary>
    ''' A grey background marks a name that does not exist as a layer in the current drawing. In
    ''' alias mode the layer resolved for the alias is looked up.
    ''' </summary>
    Private Sub ColorLstLayers()
        ' In alias mode this reads m_InsCadNormLayerItem, which MajCadNormLayers sets, so that
        ' item must be assigned before this runs.
        If LorbeNia.CsLayers.ExistLayer(If(OptUseCadNorm.Checked, m_InsCadNormLayerItem.LayerName, CbLayers.Text)) Then
            CbLayers.Appearance.BackColor = System.Drawing.Color.White
        Else
            CbLayers.Appearance.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        End If
    End Sub

    ''' <summary>
    ''' Layers are re-read from the drawing on every click, so layers created since the dialog
    ''' opened appear, and the list is rebuilt for the current mode.
    ''' </summary>
    Private Sub CbLayers_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles CbLayers.EditorButtonClick
        Dim CbText As String = CbLayers.Text

        m_DwgLayerColl = LorbeNia.CsLayers.LstLayers(False, False)

        If OptUseCadNorm.Checked Then
            InitLstAliasCadNorm()
        Else
            InitLstLayers()
        End If

        ' Both list builders overwrite the combo text with the stored name, so the text typed
        ' before the click is put back.
        CbLayers.Text = CbText
    End Sub


#End Region

#Region "CadNorm"

    ''' <summary>
    ''' Same steps as InitLstLayers but listing alias names; m_CadNormLayerColl is replaced first,
    ''' outside the Try, so a failure of GetAliasLayerColl reaches the caller instead of being
    ''' swallowed.
    ''' </summary>
    Private Sub InitLstAliasCadNorm()
        Dim Item As MelviBex.LayerItem
        Dim I As Integer

        m_CadNormLayerColl = GarriVia.CsAcCadNormes.GetAliasLayerColl(String.Empty)
        Try
            If m_CadNormLayerColl Is Nothing OrElse m_CadNormLayerColl.Count <= 0 Then Exit Sub
            With CbLayers
                .Items.Clear()
                For I = 0 To m_CadNormLayerColl.Count - 1
                    Item = m_CadNormLayerColl.Item(I)
                    .Items.Add(Item.AliasName)
                    .Items(I).Appearance.Image = Item.ColorBitmap
                Next
                .Text = m_InsAliasName
            End With

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resolves the stored alias into one layer item, passing the stored layer name and colour,
    ''' keeps it in m_InsCadNormLayerItem for ColorLstLayers and writes it to the drawing only when
    ''' MajLayers is True; m_CadNormLayerColl must not be Nothing here.
    ''' </summary>
    Private Sub MajCadNormLayers(ByVal MajLayers As Boolean)

        m_CadNormLayerColl.Clear()

        m_InsCadNormLayerItem = GarriVia.CsAcCadNormes.GetAliasLayer(m_InsAliasName, m_InsLayerName, m_InsLayerColorIndex, MelviBex.TypeCadNorm.AliasName, False)
        m_CadNormLayerColl.add(m_InsCadNormLayerItem)

        If m_CadNormLayerColl.Count > 0 Then
            If MajLayers Then LorbeNia.CsLayers.SetLayers(m_CadNormLayerColl, True)
        End If

    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' The flag marks a change made by a user click, so CheckedChanged events raised when the box
    ''' is set from code do not rebuild the list.
    ''' </summary>
    Private Sub OptUseCadNorm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptUseCadNorm.Click
        m_OptUseCadNormClicked = True
    End Sub
    Private Sub OptUseCadNorm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptUseCadNorm.CheckedChanged
        If m_OptUseCadNormClicked Then
            m_OptUseCadNormClicked = False
            ' Pending window messages are processed before the list is rebuilt.
            Application.DoEvents()
            If OptUseCadNorm.Checked Then
                ' A NumCalque mode is kept when switching to aliases; only NomCalque is turned
                ' into AliasName.
                If m_TypeCadNorm = MelviBex.TypeCadNorm.NomCalque Then
                    m_TypeCadNorm = MelviBex.TypeCadNorm.AliasName
                End If
                InitLstAliasCadNorm()
            Else
                m_TypeCadNorm = MelviBex.TypeCadNorm.NomCalque
                InitLstLayers()
            End If
        End If
    End Sub
    Private Sub SetLstGroupe()
        CbGrpIsol.DataSource = GarriVia.CsAcLayerIsol.GetTblGroupesName()
    End Sub

    ''' <summary>
    ''' Stores the selection into the name field of the current mode and sets the mode to match, so
    ''' GetValues and MajStandardLayers or MajCadNormLayers see the picked entry.
    ''' </summary>
    Private Sub Lst_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbLayers.SelectionChanged
        Dim CbLayer As UltraComboEditor = DirectCast(sender, UltraComboEditor)
        If OptUseCadNorm.Checked Then
            m_TypeCadNorm = MelviBex.TypeCadNorm.AliasName
            m_InsAliasName = CbLayer.Text
        Else
            m_TypeCadNorm = MelviBex.TypeCadNorm.NomCalque
            m_InsLayerName = CbLayer.Text
        End If
    End Sub

    ''' <summary>
    ''' OK and Apply run the same save sequence; Cancel only discards edits to the calibration table
    ''' and leaves the fields and other tables as they are.
    ''' </summary>
    Private Sub BtnClick(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles BtnOk.Click, BtnAppliquer.Click, BtnAnnuler.Click
        Select Case DirectCast(sender, UltraButton).Name
            Case "BtnAnnuler"
                ' RejectChanges discards the edited calibration rows and restores their last
                ' accepted values.
                Ds_AcDatas.Prp_Calibrage.RejectChanges()
            Case "BtnOk"
                GetValues()
                SetRegValues()
                UpdateDatas()
            Case "BtnAppliquer"
                GetValues()
                SetRegValues()
                UpdateDatas()
        End Select

    End Sub

    ''' <summary>
    ''' After a drawing is picked, its full path, base name and folder are stored, then SetValues
    ''' refreshes the controls before the thumbnail is loaded and the file name field is set.
    ''' </summary>
    Private Sub BtnFileDialogue(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEtiquette.Click

        Dim ChpName As UltraButton = CType(sender, UltraButton)

        Dim fDialog As New System.Windows.Forms.OpenFileDialog
        Dim sFilter As String = "dwg files (*.dwg)|*.dwg|All files (*.*)|*.*"

        With fDialog
            .InitialDirectory = "C:\"
            .Filter = sFilter
            .FilterIndex = 1
            .RestoreDirectory = True

            If .ShowDialog() = DialogResult.OK Then
                Select Case ChpName.Name
                    Case "BtnEtiquette"
                        ' Choosing D:\Blocs\Eti01.dwg stores Eti01 as the name and D:\Blocs as the
                        ' folder used by BtnOpenFolder.
                        DwgEtiFileName = .FileName
                        m_EtiFileName = System.IO.Path.GetFileNameWithoutExtension(.FileName)
                        m_EtiPathName = System.IO.Path.GetDirectoryName(.FileName)
                        ChpEtiquette.Text = m_EtiFileName

                        SetValues()
                        GetThumbnailEti()
                        SetChpEtiFileName()
                End Select
            End If
        End With

    End Sub

    ''' <summary>
    ''' The lower bound comes from m_AdjustMinValue and the upper bound is fixed at 100, both
    ''' inclusive.
    ''' </summary>
    Private Sub ChpLMax_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChpLMax.Validating

        m_MinValue = m_AdjustMinValue
        m_MaxValue = 100
        With Me.ChpLMax
            If System.Convert.ToDouble(.Value) < m_MinValue Or System.Convert.ToDouble(.Value) > m_MaxValue Then
                MessageBox.Show("La valeur comprise entre " & m_MinValue.ToString & " et" & " " & m_MaxValue.ToString & " !.", "Valeur incorrect", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            End If
        End With

    End Sub

    ''' <summary>
    ''' The three exterior-zone editors follow the check box, but only while EnableEvents is False.
    ''' </summary>
    Private Sub OptZoneExt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptZoneExt.CheckedChanged
        If EnableEvents = False Then
            ChpEcartExt.Enabled = OptZoneExt.Checked
            ChpNbExt.Enabled = OptZoneExt.Checked
            ChpNbBordExt.Enabled = OptZoneExt.Checked
        End If

    End Sub


#End Region

#Region "Buttom"

    ''' <summary>
    ''' Opens the AutoCAD colour dialog on the ACI tab at the current index and reads the colour
    ''' back after it closes; ACI 0 means ByBlock and 256 ByLayer, so those two show a text label
    ''' and the swatch falls back to colour 7.
    ''' </summary>
    Private Sub LblColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblIndexColor.Click

        Dim EditColor As New Autodesk.AutoCAD.Windows.ColorDialog
        Try
            With EditColor
                .Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(Autodesk.AutoCAD.Colors.ColorMethod.ByAci, m_InsLayerColorIndex)
                .IncludeByBlockByLayer = True
                .SetDialogTabs(Autodesk.AutoCAD.Windows.ColorDialog.ColorTabs.ACITab)
                .ShowDialog()

                m_InsLayerColorIndex = .Color.ColorIndex
                Select Case m_InsLayerColorIndex
                    Case 0
                        ChpInsLayerColorIndex.Text = "DUBLOC"
                        LblIndexColor.BackColor = MelviBex.CsAcColor.ACIToSysColor(7)
                    Case 256
                        ChpInsLayerColorIndex.Text = "DUCALQUE"
                        LblIndexColor.BackColor = MelviBex.CsAcColor.ACIToSysColor(7)
                    Case Else
                        ChpInsLayerColorIndex.Text = m_InsLayerColorIndex.ToString
                        LblIndexColor.BackColor = MelviBex.CsAcColor.ACIToSysColor(m_InsLayerColorIndex)
                End Select

            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub BtnLyIsolDlg_Click(sender As Object, e As EventArgs) Handles BtnLyIsolDlg.Click
        ' The layer-isolation form is created once and kept on the application object, and its
        ' Closed handler is attached only at creation so repeated clicks do not stack handlers.
        If Global.SSAcChSol.SSAcChSol.SSAcChSolApp.ObjAwLayerIsol Is Nothing Then
            Global.SSAcChSol.SSAcChSol.SSAcChSolApp.ObjAwLayerIsol = New RenteNor.CFLayerIsol
            AddHandler Global.SSAcChSol.SSAcChSol.SSAcChSolApp.ObjAwLayerIsol.Closed, AddressOf Form_Closed
        End If
        Try
            ' Every data source and a fresh layer list are assigned before each display, so the
            ' dialog reflects the current drawing.
            With Global.SSAcChSol.SSAcChSol.SSAcChSolApp.ObjAwLayerIsol

                .FormShowMode = MelviBex.frmShowMode.ModalDialogue
                .DataType = ObjAcDatasServer.DataType
                .DataSetDatas = ObjAcDatasServer.DataSetLyIsol
                .DataSetCadNorm = ObjAcDatasServer.DataSetCadNorm
                .DataConnection = ObjAcDatasServer.Connection
                .DataXmlFile = ObjAcDatasServer.AcLyIsolDataXmlFile


                .LayerColl = LorbeNia.CsLayers.LstLayers(False, False)
                .DialogOnly = False

                Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(Global.SSAcChSol.SSAcChSol.SSAcChSolApp.ObjAwLayerIsol)

                ' Only an OK result copies the chosen group into CbGrpIsol; other results leave it
                ' unchanged.
                Select Case .DialogResult
                    Case System.Windows.Forms.DialogResult.OK
                        CbGrpIsol.Text = .GroupeSelected
                    Case System.Windows.Forms.DialogResult.None
                    Case System.Windows.Forms.DialogResult.Cancel
                End Select
            End With

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("Erreur Gestion des isolations de Calques !." & vbCrLf & ex.Message, _
            "Gestion des isolations de Calques", _
            MessageBoxButtons.OK, MessageBoxIcon.Error)


        End Try


    End Sub

#End Region

#Region "Catalogue"

    ''' <summary>
    ''' Of the catalogue columns only Tarif and Information are visible, and DisplayMember makes the
    ''' closed combo show the Tarif value.
    ''' </summary>
    Private Sub CbTarif_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles CbTarif.InitializeLayout
        Dim Band As UltraGridBand = e.Layout.Bands(0)
        With CbTarif
            .DisplayMember = "Tarif"
        End With

        Dim Col As UltraGridColumn = Band.Columns("Tarif")
        Col.Header.Caption = "Tarif"
        Col.Hidden = False
        Col.Width = 150

        Col = Band.Columns("Information")
        Col.Header.Caption = "Information"
        Col.Hidden = False
        Col.Width = 200

        Col = Band.Columns("DataBaseName")
        Col.Header.Caption = "DataBaseName"
        Col.Hidden = True
        Col.Width = 200

        Col = Band.Columns("NoTarif")
        Col.Header.Caption = "NoTarif"
        Col.Hidden = True
        Col.Width = 100

        Col = Band.Columns("URL")
        Col.Header.Caption = "URL"
        Col.Hidden = True
        Col.Width = 100

        Col = Band.Columns("IdList")
        Col.Header.Caption = "IdList"
        Col.Hidden = True
        Col.Width = 50

        Col = Band.Columns("IdYear")
        Col.Header.Caption = "IdYear"
        Col.Hidden = True
        Col.Width = 50

    End Sub

    ''' <summary>
    ''' The catalogue dialog is created on first use and reused after that; Refresh redraws the
    ''' combo once the dialog closes.
    ''' </summary>
    Private Sub CbDefTarif_EditorButtonClick(sender As Object, e As EditorButtonEventArgs) Handles CbTarif.EditorButtonClick
        If ObjCatalogue Is Nothing Then ObjCatalogue = New ObnoTia.CFCatalogue
        With ObjCatalogue
            .ModeDialogue = True
            .ShowDialog()
        End With
        Me.CbTarif.Refresh()
    End Sub

    Private Sub CbTarif_MouseHover(sender As Object, e As EventArgs) Handles CbTarif.MouseHover
    End Sub

    Private Sub CbTarif_MouseLeave(sender As Object, e As EventArgs) Handles CbTarif.MouseLeave

    End Sub

#End Region


#Region "Datas"

    ''' <summary>
    ''' Loads the tables if they are not loaded yet, binds the object-type source filtered on
    ''' TypeName 'PEMD' and the isolation-group source, then sets the tariff combo's data.
    ''' </summary>
    Private Function SetDatas() As Boolean
        Try

            If ObjAcDatasServer.DatasLoaded = False Then FillDatas()

            Me.BdsObjectType.DataSource = Me.Ds_AcDatas
            BdsObjectType.Filter = "TypeName='PEMD'"

            BdsLyIsolGroupeName.DataSource = Me.Ds_AcLyIsol

            With ObjCatalogueServer
                With CbTarif
                    ' Events are switched off while DataMember is cleared so that step raises no
                    ' handlers, and switched back on before the new DataSource is assigned.
                    .EventManager.AllEventsEnabled = False
                    .DataMember = ""
                    .EventManager.AllEventsEnabled = True
                    .DataSource = ObjCatalogueServer.GetCatalogues
                End With
            End With
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "SetDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' Fills the isolation, object-type and calibration tables only for a valid database not yet
    ''' loaded; AcceptChanges marks the loaded rows unchanged, so a later Update sends only the
    ''' user's edits and RejectChanges returns to the loaded values.
    ''' </summary>
    Private Function FillDatas() As Boolean
        Try
            If ObjAcDatasServer.DataBaseIsValid = True And ObjAcDatasServer.DatasLoaded = False Then
                With ObjAcDatasServer
                    .FillLyIsol(True)
                    .FillPrpObjectType(True)
                    .FillPrpCalibrage(True)
                    Ds_AcDatas.AcceptChanges()
                    Return True
                End With
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des Listes !." & vbCrLf & ex.Message, "FillDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function


    ''' <summary>
    ''' UpdateData first commits a cell still being edited in GridPEMD to the data set, otherwise
    ''' that last edit would not be saved; each table is then written and accepted so the next save
    ''' does not resend the same rows.
    ''' </summary>
    Private Function UpdateDatas() As Boolean
        Try
            GridPEMD.UpdateData()
            DaPrpObjectType.Update(Me.Ds_AcDatas.Prp_ObjectType)
            Ds_AcDatas.Prp_ObjectType.AcceptChanges()
            DaPrpCalibrage.Update(Me.Ds_AcDatas.Prp_Calibrage)
            Ds_AcDatas.Prp_Calibrage.AcceptChanges()
            Return True
        Catch ex As Exception
            ' If the calibration write fails after the object-type write succeeded, the
            ' object-type changes are already stored while the method returns False.
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

#End Region

#Region "Valeurs par Défaut"
    ''' <summary>
    ''' No is the default button, and after the defaults are restored SetValues pushes them to the
    ''' controls.
    ''' </summary>
    Private Sub BtnDefaut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDefaut.Click
        If MessageBox.Show("Voulez-vous vraiment remettre les valeurs par défaut ?.", "Valeurs par défaut", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            SetDefautValues()
            SetValues()
        End If
    End Sub

#End Region
#Region "Etiquettes"

    'Charge l'image de l'étiquette
    Private Sub GetThumbnailEti()
        ' An empty path clears the picture box instead of reading a file.
        If DwgEtiFileName <> "" Then
            Using MyDb As New Autodesk.AutoCAD.DatabaseServices.Database
                Try
                    ' The label drawing is read into a separate database object that is disposed
                    ' when the Using block ends, so only its thumbnail is kept.
                    MyDb.ReadDwgFile(DwgEtiFileName, Autodesk.AutoCAD.DatabaseServices.FileOpenMode.OpenForReadAndWriteShare, True, System.DBNull.Value.ToString)
                    Dim tnImage As Bitmap = MyDb.ThumbnailBitmap
                    PbxDwg.Image = tnImage
                Catch ex As System.Exception
                    ' On a read failure the message names the file and the picture box keeps its
                    ' previous image.
                    Windows.Forms.MessageBox.Show("fail to read <" & DwgEtiFileName & ">")
                End Try
            End Using
        Else
            PbxDwg.Image = Nothing
        End If

    End Sub
#End Region

#Region " Etiquettes File Managment "

    Private Sub BtnOpenFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenFolder.Click
        ' Explorer opens on the folder of the last label drawing chosen with BtnEtiquette.
        System.Diagnostics.Process.Start("explorer.exe", m_EtiPathName)
    End Sub

    Private Sub BtnOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenFile.Click
        ' Retry lets the caller tell this close apart from OK or Cancel; the values are saved with
        ' the same sequence as OK before the form closes.
        Me.DialogResult = Windows.Forms.DialogResult.Retry
        GetValues()
        SetRegValues()
        UpdateDatas()
        Me.Close()
    End Sub
#End Region
End Class
