Option Compare Text

Imports System.Windows.Forms
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Colors

Imports MelviBex
Imports LorbeNia
Imports CsAcFunctions = LorbeNia.CsAcFunctions
Imports GarriVia
Imports MelviBex.CsRegistre
Imports SSAcTools.CsAcCadNormes
Imports MelviBex.CsFileFolder
Imports SSAcShared.CsBlockTransparence
Imports SSAcShared.CsLayers
Imports SSAcShared.CsEtiqueteSytles
Imports SSAcShared.CsGeneric
Imports SSAcShared.CsBlocks


Partial Public Class CsAcPercement
    ''' <summary>
    ''' Nine anchor positions on the rectangle's outline and centre; GetPerPointBaseMessage turns
    ''' each one into a prompt and GetPerInsertPoint turns each one into an offset. The values are
    ''' implicit (0 to 8), so PtCentre is the value an unset field holds.
    ''' </summary>
    Public Enum PtInsertPoint As Integer
        PtCentre
        PtBasGauche
        PtMilieuBas
        PtBasDroite
        PtHautGauche
        PtMilieuHaut
        PtHautDroite
        PtMillieuGauche
        PtMillieuDroite
    End Enum

    ''' <summary>
    ''' The standard symbols all live in one drawing. GetPerFileBlock uses this name only as the
    ''' default for the "PercementFile" registry value, then picks one of the four block names
    ''' below, taking the C variants when the dialog's Combiné option is set.
    ''' </summary>
    Public Const PERSYM_FILENAME As String = "SSPERDYN_HV"
    Public Const PERSYM_H_BLOCNAME As String = "SSPERDYN_H"
    Public Const PERSYM_V_BLOCNAME As String = "SSPERDYN_V"
    Public Const PERSYM_CH_BLOCNAME As String = "SSPERDYN_CH"
    Public Const PERSYM_CV_BLOCNAME As String = "SSPERDYN_CV"

    ''' <summary>
    ''' The PBOX file and block names. GetPerFileBlock passes the file name to GetDynBlocExt but
    ''' builds the existence-check path from the literal "SSPERDYN_PBOX.dwg", so the two have to
    ''' stay in step.
    ''' </summary>
    Public Const PERPBOX_FILENAME As String = "SSPERDYN_PBOX"
    Public Const PERPBOX_H_BLOCNAME As String = "PERDYNPBOX_H"
    Public Const PERPBOX_V_BLOCNAME As String = "PERDYNPBOX_V"

    ''' <summary>
    ''' Tube-sleeve names, used by the same pattern as the PBOX names: the constant goes to
    ''' GetDynBlocExt while the path check uses the literal "SSPERDYN_TM.dwg". Only "TP" takes the V
    ''' block name.
    ''' </summary>
    Public Const PERTM_FILENAME As String = "SSPERDYN_TM"
    Public Const PERPTM_H_BLOCNAME As String = "PERDYNTM_H"
    Public Const PERPTM_V_BLOCNAME As String = "PERDYNTM_V"

    Public Const REGNET_SECTION_URL As String = "URL"

    ''' <summary>
    ''' Besides being the default layer name, this string is the registry section for every setting
    ''' the commands read, and DEF_PER_OBJECTTYPE reuses it as the object-type key checked in
    ''' CmdEditPercement. Changing it therefore moves the stored settings and changes which blocks
    ''' are recognised.
    ''' </summary>
    Public Const DEF_PERHV_LAYERNAME_PER As String = "SSPERCEMENT"
    Public Const DEF_PERHV_LAYERNAME_ETI As String = DEF_PERHV_LAYERNAME_PER & "_ETI"
    Public Const DEF_PERHV_LAYERNAME_COT As String = DEF_PERHV_LAYERNAME_PER & "_COT"

    ''' <summary>
    ''' Colour values passed as defaults to the registry reads in the layer commands, which then
    ''' pass them to CsAcCadNormes.GetAliasLayer and CsLayers.SetLayerOn.
    ''' </summary>
    Public Const DEF_PERHV_LAYERCOLOR_PER As Short = 7
    Public Const DEF_PERHV_LAYERCOLOR_ETI As Short = 1
    Public Const DEF_PERHV_LAYERCOLOR_COT As Short = 1

    ''' <summary>
    ''' Horizontal-only layer names. The layer commands use them when the registry flag OptHVLayers
    ''' is set, and the shared names above when it is not.
    ''' </summary>
    Public Const DEF_PERH_LAYERNAME_PER As String = "SSPERCEMENT_H"
    Public Const DEF_PERH_LAYERNAME_ETI As String = DEF_PERH_LAYERNAME_PER & "_ETI"
    Public Const DEF_PERH_LAYERNAME_COT As String = DEF_PERH_LAYERNAME_PER & "_COT"

    Public Const DEF_PERH_LAYERCOLOR_PER As Short = 50 '216 205 194
    Public Const DEF_PERH_LAYERCOLOR_ETI As Short = 1
    Public Const DEF_PERH_LAYERCOLOR_COT As Short = 1

    ''' <summary>
    ''' Vertical-only counterparts of the horizontal names, selected by the same OptHVLayers flag in
    ''' CmdLayerSetOn_V.
    ''' </summary>
    Public Const DEF_PERV_LAYERNAME_PER As String = "SSPERCEMENT_V"
    Public Const DEF_PERV_LAYERNAME_ETI As String = DEF_PERV_LAYERNAME_PER & "_ETI"
    Public Const DEF_PERV_LAYERNAME_COT As String = DEF_PERV_LAYERNAME_PER & "_COT"

    Public Const DEF_PERV_LAYERCOLOR_PER As Short = 32 '113 95 70
    Public Const DEF_PERV_LAYERCOLOR_ETI As Short = 1
    Public Const DEF_PERV_LAYERCOLOR_COT As Short = 1

    ''' <summary>
    ''' CAD-norm alias names used as defaults for the "AliasName…" registry values in the layer
    ''' commands. GetAliasLayer resolves an alias to a real layer.
    ''' </summary>
    Public Const DEF_PERHV_CADNORMNAME_PER As String = "PER_HV"
    Public Const DEF_PERHV_CADNORMNAME_ETI As String = "PER_ETI_HV"
    Public Const DEF_PERHV_CADNORMNAME_COT As String = "PER_COT_HV"

    Public Const DEF_PERH_CADNORMNAME_PER As String = "PER_H"
    Public Const DEF_PERH_CADNORMNAME_ETI As String = "PER_ETI_H"
    Public Const DEF_PERH_CADNORMNAME_COT As String = "PER_COT_H"

    Public Const DEF_PERV_CADNORMNAME_PER As String = "PER_V"
    Public Const DEF_PERV_CADNORMNAME_ETI As String = "PER_ETI_V"
    Public Const DEF_PERV_CADNORMNAME_COT As String = "PER_COT_V"

    Public Const DEF_PER_TRANSPARENCY As Short = 80
    ''' <summary>
    ''' CmdEditPercement passes this value, together with DEF_PER_TARIF, to CsXrecord.IsSSobjectType
    ''' to decide whether a selected block is a percement.
    ''' </summary>
    Public Const DEF_PER_OBJECTTYPE As String = DEF_PERHV_LAYERNAME_PER
    Public Const DEF_PER_SYMBOLENAME As String = ""
    Public Const DEF_PER_BASENAME As String = "SSCVSE.accdb"
    Public Const DEF_PER_TARIF As String = "SELREVEL"
    Public Const DEF_PER_MATERIEL As String = ""

    Public Const DEF_PER_NOARTICLE As String = "999.999"
    ''' <summary>
    ''' Also used as the first keyword in both layer commands, and the keyword result is matched
    ''' against this same constant, so the keyword text and the Select Case label always agree.
    ''' </summary>
    Public Const DEF_PER_DESIGNATION As String = "Percement"

    Public Const DEF_HPER_NOARTICLE As String = "999.999"
    Public Const DEF_HPER_DESIGNATION As String = "Percement Horizontal"

    Public Const DEF_VPER_NOARTICLE As String = "999.999"
    Public Const DEF_VPER_DESIGNATION As String = "Percement Vertical"

    Public Const DEF_TMPER_NOARTICLE As String = "999.999"
    Public Const DEF_TMPER_DESIGNATION As String = "Percement Tube Manchon"

    Public Const DEF_PBOXPER_NOARTICLE As String = "999.999"
    Public Const DEF_PBOXPER_DESIGNATION As String = "Percement PBOX"


    Public Const MLEADER_PER_STYLENAME_H As String = "SSPERH"
    Public Const MLEADER_PER_STYLENAME_V As String = "SSPERV"
    Public Const ETI_DEF_FILEBLOCKNAME_H As String = "SSPERHETI.dwg"
    Public Const ETI_DEF_FILEBLOCKNAME_V As String = "SSPERVETI.dwg"

    ''' <summary>
    ''' One dialog instance, created on first use and then kept, serves all three dialog commands.
    ''' Properties set by one command remain until another command overwrites them, which is why
    ''' each command reassigns the layer lists, mode and status before showing it. WithEvents lets
    ''' ObjPercement_RefreshLayersList react to the dialog's RefreshLayersList event.
    ''' </summary>
    Private WithEvents ObjPercement As CFAcPercement

    ''' <summary>
    ''' Creates a percement: it configures the dialog, loops until OK or Cancel, then inserts the
    ''' block, stores its data and, if the dialog requested it, adds a leader label linked to the
    ''' block.
    ''' </summary>
    <CommandMethod("SSPERCEMENT")>
    Public Sub CmdPercement()
        If CsAcAppUtils.AcLicence.IsValidLicence = False Then Exit Sub
        Dim acCurEd As Editor = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Editor
        ' Dialog sizes are kept in unscaled units. Picked distances are divided by this factor and
        ' GetPerDynProperty multiplies them back. Example: with a factor of 10, a picked distance
        ' of 1500 becomes Longueur 150, and the block's LONGUEUR property is set to 1500.
        Dim ScaleFactor As Double = CsAcFunctions.GetScaleFactor
        Dim OptRegen As Boolean

        Try
            If ObjPercement Is Nothing Then ObjPercement = New CFAcPercement
            If Not ObjPercement Is Nothing Then
                With ObjPercement
                    ' The current transparency of the solids in each block definition, or -1 if
                    ' the definition is absent. These values prefill the dialog and are compared
                    ' after OK to decide whether a regeneration is needed.
                    Dim _PercementH As Short = GetTransRefBlock(PERSYM_H_BLOCNAME)
                    Dim _PercementV As Short = GetTransRefBlock(PERSYM_V_BLOCNAME)

                    .TransparencyPer_H = _PercementH
                    .TransparencyPer_V = _PercementV
                    .ScaleFactor = ScaleFactor
                    .ShowStatus = PshowStatus.Normal
                    .DwgLayerColl = CsLayers.LstLayers(False, False)
                    .CadNormLayerColl = CsAcCadNormes.GetAliasLayerColl("")
                    .ShowModeAc = True

                    ' A pick button closes the dialog with Retry so the editor can prompt.
                    ' Continue Do jumps to the Loop Until test, and because DialogResult is still
                    ' Retry, a cancelled prompt simply reopens the dialog with its values
                    ' unchanged. Any result other than OK or Cancel keeps looping.
                    Do
                        Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(ObjPercement)
                        If .DialogResult = DialogResult.Retry Then

                            Select Case .BtnResult

                                ' One distance prompt serves all three buttons. The inner Select
                                ' then sends the scaled-down value to the field that matches the
                                ' button pressed.
                                Case PbtnResult.PickLongueur, PbtnResult.PickLargueur, PbtnResult.PickHauteur
                                    Dim RetDis As PromptDoubleResult
                                    Dim PtDis As New PromptDistanceOptions("Distance, Spécifiez le premier Point ")
                                    RetDis = acCurEd.GetDistance(PtDis)
                                    If RetDis.Status <> PromptStatus.OK Then Continue Do
                                    Select Case ObjPercement.BtnResult
                                        Case PbtnResult.PickLargueur : ObjPercement.Largeur = RetDis.Value / ScaleFactor
                                        Case PbtnResult.PickLongueur : ObjPercement.Longueur = RetDis.Value / ScaleFactor
                                        Case PbtnResult.PickHauteur : ObjPercement.Hauteur = RetDis.Value / ScaleFactor
                                    End Select

                                ' The base point is stored in drawing coordinates without dividing
                                ' by ScaleFactor, unlike the sizes.
                                Case PbtnResult.PickPointBase
                                    Dim RetPoint As PromptPointResult
                                    Dim PtPoint As New PromptPointOptions("Spécifiez un Point de base ")
                                    RetPoint = acCurEd.GetPoint(PtPoint)
                                    If RetPoint.Status <> PromptStatus.OK Then Continue Do
                                    ObjPercement.PtBaseX = RetPoint.Value.X
                                    ObjPercement.PtBaseY = RetPoint.Value.Y
                                    ObjPercement.PtBaseZ = RetPoint.Value.Z

                                ' Width along X becomes Longueur and height along Y becomes
                                ' Largeur, each rounded to 2 decimals in drawing units before
                                ' scaling. Example: corners (0,0) and (1200.456,800) with a factor
                                ' of 10 give Longueur 120.046 and Largeur 80. If the second corner
                                ' is cancelled, DialogResult stays Retry and the dialog reopens.
                                Case PbtnResult.PickFenêtre
                                    Dim RetPoint As PromptPointResult
                                    Dim PtPoint As New PromptPointOptions("Spécifiez le premier Coin ")
                                    RetPoint = acCurEd.GetPoint(PtPoint)
                                    If RetPoint.Status <> PromptStatus.OK Then Continue Do
                                    Dim RetCorner As PromptPointResult
                                    Dim PtCorner As New PromptCornerOptions(ControlChars.CrLf & "Spécifiez le second Coin ", RetPoint.Value)
                                    RetCorner = acCurEd.GetCorner(PtCorner)
                                    If RetCorner.Status = PromptStatus.OK Then

                                        .Longueur = Math.Round((Math.Abs(RetCorner.Value.X - RetPoint.Value.X)), 2) / ScaleFactor
                                        .Largeur = Math.Round((Math.Abs(RetCorner.Value.Y - RetPoint.Value.Y)), 2) / ScaleFactor
                                        ' With OptionFenêtre set, the window pick itself ends the
                                        ' loop and insertion starts without showing the dialog
                                        ' again.
                                        If .OptionFenêtre = True Then ObjPercement.DialogResult = DialogResult.OK
                                    End If

                            End Select
                        End If
                    Loop Until ObjPercement.DialogResult = DialogResult.OK Or ObjPercement.DialogResult = DialogResult.Cancel

                    If ObjPercement.DialogResult = DialogResult.OK Then
                        Dim PerMessage As String = GetPerPointBaseMessage(ObjPercement.InsertPoint)
                        ' The anchor is computed relative to a block base at the origin, and the
                        ' result is passed to InsertPercement as PointBase with StartPosition also
                        ' at the origin. Example: Longueur 120, Largeur 80, factor 10 and PtCentre
                        ' give (600,400,0) for a rectangular TypeSIA.
                        Dim PerInsertPoint As Point3d = GetPerInsertPoint(ObjPercement.Longueur, ObjPercement.Largeur, New Point3d(0, 0, 0), ObjPercement.InsertPoint, ObjPercement.TypeSIA)
                        Dim PerDynProperty As DynBlockPropertyColl = GetPerDynProperty(ScaleFactor, ObjPercement.TypeSIA)

                        ' Only Vertical and Horizontal write a transparency back to their block
                        ' definition. Any other TypePer leaves iTransPer at 0, which
                        ' InsertPercement still uses. OptRegen is set only when the chosen value
                        ' differs from what was read before the dialog opened.
                        Dim iTransPer As Short = 0
                        Select Case ObjPercement.TypePer
                            Case TypePer.Vertical
                                iTransPer = ObjPercement.TransparencyPer_V
                                SetTransRefBlock(PERSYM_V_BLOCNAME, iTransPer)
                                If _PercementV <> iTransPer Then OptRegen = True
                            Case TypePer.Horizontal
                                iTransPer = ObjPercement.TransparencyPer_H
                                SetTransRefBlock(PERSYM_H_BLOCNAME, iTransPer)
                                If _PercementH <> iTransPer Then OptRegen = True
                        End Select

                        ' With CAD norms on, the dialog's alias is resolved to a layer name;
                        ' otherwise the dialog's literal layer name is used.
                        Dim PerLayerName As String = String.Empty
                        If .UseCadNorm = True Then
                            PerLayerName = CsAcCadNormes.GetAliasLayer(ObjPercement.AliasPerName, TypeCadNorm.SSLayers)
                        Else
                            PerLayerName = ObjPercement.LayerPerName
                        End If

                        ' InsertPercement returns Nothing when no block name could be resolved; in
                        ' that case no data record is written, and the label step below is skipped
                        ' by its guard.
                        Dim PtBlkResult As BlockReference = InsertPercement(New Point3d(0, 0, 0), PerInsertPoint, PerMessage, PerLayerName, ScaleFactor, iTransPer, PerDynProperty)
                        If Not PtBlkResult Is Nothing Then
                            If PtBlkResult.ObjectId.IsValid = True And PtBlkResult.ObjectId.IsErased = False Then

                                ' BlockPercId stays set after the command ends. The label step
                                ' below checks it together with PtBlkResult.
                                CsAcAppUtils.BlockPercId = PtBlkResult.ObjectId

                                ' HandleEti is 0 because no label exists yet; it is filled in and
                                ' saved again after the leader is created. HandlePer holds the
                                ' numeric handle value of the new reference.
                                Dim CsPerInfos As New CsAcPercementInfos With {.Longueur = ObjPercement.Longueur,
                                                                               .Largeur = ObjPercement.Largeur,
                                                                               .Hauteur = ObjPercement.Hauteur,
                                                                               .Diamètre = ObjPercement.Diametre,
                                                                               .TypePer = ObjPercement.TypePer,
                                                                               .TypeSIA = ObjPercement.TypeSIA,
                                                                               .Style = ObjPercement.Style,
                                                                               .Genre = ObjPercement.Genre,
                                                                               .GenreDimension = ObjPercement.GenreDimension,
                                                                               .Désignation = ObjPercement.GenreDimension,
                                                                               .RefSolValue = ObjPercement.RefSolValue,
                                                                               .RefSolTexte = ObjPercement.RefSolTexte,
                                                                               .PrefixRefSol = ObjPercement.PrefixRefSol,
                                                                               .PerBlockReference = PtBlkResult,
                                                                               .HandleEti = 0,
                                                                               .HandlePer = PtBlkResult.ObjectId.Handle.Value,
                                                                               .StyleColor = ObjPercement.SIAColor,
                                                                               .StyleSIA = ObjPercement.SIA
                                                                               }

                                CsPerInfos.UpdatePerInfos()
                            End If
                        End If


                        If ObjPercement.OptionInsEtiquette = True Then

                            ' The label is attached only when this run's insertion succeeded and
                            ' BlockPercId still points to that same reference, so a leftover
                            ' BlockPercId from an earlier command cannot be labelled.
                            If Not PtBlkResult Is Nothing AndAlso PtBlkResult.ObjectId = CsAcAppUtils.BlockPercId AndAlso CsAcAppUtils.BlockPercId.IsValid = True AndAlso CsAcAppUtils.BlockPercId.IsErased = False Then

                                ' The record is rebuilt from the block id rather than reusing
                                ' CsPerInfos. GetPerEtiLayer below reads ObjPerInfos.TypePer, so
                                ' this assignment has to come first.
                                CsAcAppUtils.ObjPerInfos = New CsAcPercementInfos(CsAcAppUtils.BlockPercId)

                                Dim PromptPointOptions As New PromptPointOptions("")
                                Dim MleaderPointBase As New Point3d
                                PromptPointOptions.Message = vbCrLf & "Spécifiez l'emplacement de la pointe de la flèche"
                                Dim RetPoint1 As PromptPointResult = acCurEd.GetPoint(PromptPointOptions)


                                ' If the arrow-point prompt is cancelled, MleaderPointBase stays
                                ' at (0,0,0) and the label is still created there.
                                If RetPoint1.Status = PromptStatus.OK Then
                                    MleaderPointBase = RetPoint1.Value
                                End If

                                Dim CollEti As MleaderAttributeColl = CsAcPercementEti.GetEtiAttrColl(CsAcAppUtils.ObjPerInfos.PerInfosItem)
                                Dim EtiLayerName As String = GetPerEtiLayer(.UseCadNorm)
                                ' EtiScale defaults to 1 and multiplies the drawing scale.
                                ' Example: ScaleFactor 50 with a stored EtiScale of 0.5 gives a
                                ' label scale of 25.
                                Dim EtiScale As Double = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "EtiScale", 1, False)
                                CsAcAppUtils.MleaderObjId = CsAcPercementEti.SetPerMleader(MleaderPointBase, CollEti, CsAcAppUtils.ObjPerInfos.TypePer, EtiLayerName, ScaleFactor * EtiScale)

                                ' Only a valid, live leader is linked. Its handle is saved in the
                                ' percement's record, and a CsEtiInformations entry pairing the
                                ' label handle with the block handle is attached to the leader
                                ' through SetAt, which links the label and the block in both
                                ' directions.
                                If CsAcAppUtils.MleaderObjId.IsValid = True And CsAcAppUtils.MleaderObjId.IsErased = False Then
                                    With CsAcAppUtils.ObjPerInfos
                                        .HandleEti = CsAcAppUtils.MleaderObjId.Handle.Value
                                        .UpdatePerInfos()
                                    End With

                                    Dim Infos As New LorbeNia.CsEtiInformations With {.EtiType = LorbeNia.SSEtiType.PER,
                                                                                        .HandleEti = CsAcAppUtils.MleaderObjId.Handle.Value,
                                                                                        .HandleObject = PtBlkResult.ObjectId.Handle.Value
                                                                                        }
                                    Infos.SetAt(CsAcAppUtils.MleaderObjId)

                                End If
                            End If
                            acCurEd.WriteMessage(ControlChars.CrLf)
                        End If

                    End If
                End With
            End If

            ' A regeneration runs only when a block definition's transparency changed, so existing
            ' references show the new value.
            If OptRegen = True Then acCurEd.Regen()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions are caught here; other exception types pass to the
            ' caller.
            MessageBox.Show("Erreur lors de la création d'un Percement" & vbCrLf & ex.Message, "Création d'un Percement", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Picks the label layer from registry settings according to the CAD-norm flag, the TypePer of
    ''' CsAcAppUtils.ObjPerInfos (which must already be set), OptLayerEti_H/V and OptHVLayers. It
    ''' returns an empty string when the type's OptLayerEti flag is off or the type matches no case.
    ''' </summary>
    Private Function GetPerEtiLayer(UseCadNorm As Boolean) As String
        Dim LayerName As String = String.Empty
        ' CAD-norm branch: a stored alias name is read and resolved through GetAliasLayer.
        ' OptHVLayers set means the type-specific alias key is used; cleared means the shared
        ' "AliasNameEti_HV" key.
        If UseCadNorm = True Then
            Select Case CsAcAppUtils.ObjPerInfos.TypePer
                ' TypePer.None is treated like Horizontal.
                Case TypePer.Horizontal, TypePer.None
                    If CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "OptLayerEti_H", True) = True Then
                        If CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "OptHVLayers", True) = True Then

                            LayerName = CsAcCadNormes.GetAliasLayer(CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "AliasNameEti_H", DEF_PERH_LAYERNAME_ETI, False), TypeCadNorm.SSLayers)
                        Else
                            LayerName = CsAcCadNormes.GetAliasLayer(CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "AliasNameEti_HV", DEF_PERH_LAYERNAME_ETI, False), TypeCadNorm.SSLayers)
                        End If
                    End If
                ' The vertical path mirrors the horizontal one but reads OptLayerEti_V and
                ' AliasNameEti_V.
                Case TypePer.Vertical

                    If CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "OptLayerEti_V", True) = True Then

                        If CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "OptHVLayers", True) = True Then

                            LayerName = CsAcCadNormes.GetAliasLayer(CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "AliasNameEti_V", DEF_PERV_CADNORMNAME_ETI, False), TypeCadNorm.SSLayers)
                        Else
                            LayerName = CsAcCadNormes.GetAliasLayer(CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "AliasNameEti_HV", DEF_PERH_LAYERNAME_ETI, False), TypeCadNorm.SSLayers)
                        End If
                    End If
            End Select
        Else
            ' Without CAD norms, the layer name is read directly from the "LayerEti_…" registry
            ' values, with the same selection by type and OptHVLayers.
            Select Case CsAcAppUtils.ObjPerInfos.TypePer
                Case TypePer.Horizontal, TypePer.None
                    If CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "OptLayerEti_H", True) = True Then
                        If CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "OptHVLayers", True) = True Then

                            LayerName = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerEti_H", DEF_PERH_LAYERNAME_ETI, False)
                        Else
                            LayerName = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerEti_HV", DEF_PERH_LAYERNAME_ETI, False)
                        End If
                    End If
                Case TypePer.Vertical
                    If CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "OptLayerEti_V", True) = True Then
                        If CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "OptHVLayers", True) = True Then
                            LayerName = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerEti_V", DEF_PERV_LAYERNAME_ETI, False)
                        Else
                            LayerName = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerEti_HV", DEF_PERH_LAYERNAME_ETI, False)
                        End If
                    End If
            End Select
        End If
        Return LayerName
    End Function


    ''' <summary>
    ''' Edits an existing percement: after the selection is checked as a percement, its stored data
    ''' prefills the dialog, and on OK the new dynamic properties and transparency are applied to
    ''' the same reference, so its position and handle stay unchanged.
    ''' </summary>
    <CommandMethod("SSEDITPERCEMENT")>
    Public Sub CmdEditPercement()
        If CsAcAppUtils.AcLicence.IsValidLicence = False Then Exit Sub
        Dim AcCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim acCurEd As Editor = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Editor
        ' This transaction spans the whole command. It is committed even when nothing was selected
        ' or the selection is not a percement, aborted on a runtime exception, and disposed in
        ' Finally.
        Dim Trans As Transaction = AcCurDb.TransactionManager.StartTransaction()
        Dim ScaleFactor As Double = CsAcFunctions.GetScaleFactor
        Dim OptRegen As Boolean

        Try
            Dim ent As ObjectId = CsGetEntity.SelectBlock(ControlChars.CrLf & "Sélectionnez un percement : ", "")
            ' IsEffectivelyErased also rejects objects whose owner has been erased.
            If ent.IsValid = True And ent.IsErased = False And ent.IsEffectivelyErased = False Then

                If CsXrecord.IsSSobjectType(ent, DEF_PER_TARIF, DEF_PER_OBJECTTYPE, "") = True Then

                    CsAcAppUtils.ObjPerInfos = New CsAcPercementInfos(ent)
                    If ObjPercement Is Nothing Then ObjPercement = New CFAcPercement
                    With ObjPercement
                        Dim _PercementH As Short = GetTransRefBlock(PERSYM_H_BLOCNAME)
                        Dim _PercementV As Short = GetTransRefBlock(PERSYM_V_BLOCNAME)

                        .TransparencyPer_H = _PercementH
                        .TransparencyPer_V = _PercementV
                        .DwgLayerColl = CsLayers.LstLayers(False, False)
                        .CadNormLayerColl = CsAcCadNormes.GetAliasLayerColl("")
                        .ShowModeAc = True
                        .ShowStatus = PshowStatus.Edit
                        ' InfosItem prefills the dialog from the stored record, and TypeSIA and
                        ' TypePer are set explicitly. Style is read from the block's own "Style"
                        ' dynamic property, not from the record.
                        .InfosItem = CsAcAppUtils.ObjPerInfos.PerInfosItem
                        .TypeSIA = CsAcAppUtils.ObjPerInfos.TypeSIA
                        .TypePer = CsAcAppUtils.ObjPerInfos.TypePer
                        .Style = GetPerStyle(ent)
                        ' The shared dialog keeps its last BtnResult between commands, so the
                        ' value is reset before the first display.
                        .BtnResult = PbtnResult.None

                        ' The same pick loop as in CmdPercement, with one difference: window sizes
                        ' are not rounded before scaling.
                        Do
                            Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(ObjPercement)
                            If .DialogResult = DialogResult.Retry Then

                                Select Case .BtnResult

                                    Case PbtnResult.PickLongueur, PbtnResult.PickLargueur, PbtnResult.PickHauteur
                                        Dim RetDis As PromptDoubleResult
                                        Dim PtDis As New PromptDistanceOptions("Distance, Spécifiez le premier Point ")
                                        RetDis = acCurEd.GetDistance(PtDis)
                                        If RetDis.Status <> PromptStatus.OK Then Continue Do
                                        Select Case .BtnResult
                                            Case PbtnResult.PickLargueur : .Largeur = RetDis.Value / ScaleFactor
                                            Case PbtnResult.PickLongueur : .Longueur = RetDis.Value / ScaleFactor
                                            Case PbtnResult.PickHauteur : .Hauteur = RetDis.Value / ScaleFactor
                                        End Select

                                    Case PbtnResult.PickPointBase
                                        Dim RetPoint As PromptPointResult
                                        Dim PtPoint As New PromptPointOptions("Spécifiez un Point de base ")
                                        RetPoint = acCurEd.GetPoint(PtPoint)
                                        If RetPoint.Status <> PromptStatus.OK Then Continue Do
                                        .PtBaseX = RetPoint.Value.X
                                        .PtBaseY = RetPoint.Value.Y
                                        .PtBaseZ = RetPoint.Value.Z

                                    Case PbtnResult.PickFenêtre
                                        Dim RetPoint As PromptPointResult
                                        Dim PtPoint As New PromptPointOptions("Spécifiez le premier Coin ")
                                        RetPoint = acCurEd.GetPoint(PtPoint)
                                        If RetPoint.Status <> PromptStatus.OK Then Continue Do
                                        Dim RetCorner As PromptPointResult
                                        Dim PtCorner As New PromptCornerOptions(ControlChars.CrLf & "Spécifiez le second Coin ", RetPoint.Value)
                                        RetCorner = acCurEd.GetCorner(PtCorner)
                                        If RetCorner.Status = PromptStatus.OK Then

                                            .Longueur = Math.Abs(RetCorner.Value.X - RetPoint.Value.X) / ScaleFactor
                                            .Largeur = Math.Abs(RetCorner.Value.Y - RetPoint.Value.Y) / ScaleFactor
                                            If .OptionFenêtre = True Then .DialogResult = DialogResult.OK
                                        End If

                                End Select
                            End If
                        Loop Until .DialogResult = DialogResult.OK Or .DialogResult = DialogResult.Cancel

                        If .DialogResult = DialogResult.OK Then
                            CsAcAppUtils.LastObjectId = ent
                            ' The existing reference receives the new property values through
                            ' SetBlockDynProperty; no new block is inserted and no insertion point
                            ' is computed.
                            Dim PerDynProperty As DynBlockPropertyColl = GetPerDynProperty(ScaleFactor, .TypeSIA)
                            CsInsertDynBlock.SetBlockDynProperty(ent, PerDynProperty)

                            ' For Vertical and Horizontal, the transparency is set both on the
                            ' selected reference and on the matching block definition's solids.
                            ' Other types change neither.
                            Dim iTransPer As Short = 0
                            Select Case .TypePer
                                Case TypePer.Vertical
                                    iTransPer = .TransparencyPer_V
                                    CsBlockTransparence.ModTransInsBlock(ent, TransparencyToByte(iTransPer))
                                    SetTransRefBlock(PERSYM_V_BLOCNAME, iTransPer)
                                    If _PercementV <> iTransPer Then OptRegen = True
                                Case TypePer.Horizontal
                                    iTransPer = .TransparencyPer_H
                                    CsBlockTransparence.ModTransInsBlock(ent, TransparencyToByte(iTransPer))
                                    SetTransRefBlock(PERSYM_H_BLOCNAME, iTransPer)
                                    If _PercementH <> iTransPer Then OptRegen = True
                            End Select

                            ' Only the dialog-driven fields are copied back. HandleEti, HandlePer
                            ' and Désignation are left untouched, so an existing label link
                            ' survives the edit.
                            With CsAcAppUtils.ObjPerInfos
                                .Longueur = ObjPercement.Longueur
                                .Largeur = ObjPercement.Largeur
                                .Hauteur = ObjPercement.Hauteur
                                .Diamètre = ObjPercement.Diametre
                                .TypePer = ObjPercement.TypePer
                                .TypeSIA = ObjPercement.TypeSIA
                                .Style = ObjPercement.Style
                                .Genre = ObjPercement.Genre
                                .GenreDimension = ObjPercement.GenreDimension
                                .RefSolValue = ObjPercement.RefSolValue
                                .RefSolTexte = ObjPercement.RefSolTexte
                                .StyleColor = ObjPercement.SIAColor
                                .StyleSIA = ObjPercement.SIA
                                .UpdatePerInfos()
                            End With

                        End If

                    End With
                Else
                    MessageBox.Show("Cet Objet n'est pas un percement !.", "Sélectionnez un percement", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If

            ' The commit happens before the regeneration so the regenerated display reflects the
            ' committed changes.
            Trans.Commit()
            If OptRegen = True Then acCurEd.Regen()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SSGETPER Error" & vbCrLf & ex.Message, "SSGETPER", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Trans.Abort()
        Finally
            If Not Trans Is Nothing Then Trans.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Shows the dialog once in Options mode, with no pick loop. Afterwards the dialog may ask to
    ''' open a drawing and make it active, and to refresh the label styles.
    ''' </summary>
    <CommandMethod("SSOPTIONSPERCEMENT")>
    Public Sub CmdOptionsPercement()
        If CsAcAppUtils.AcLicence.IsValidLicence = False Then Exit Sub
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim AcDoc As Document = Nothing

        If ObjPercement Is Nothing Then ObjPercement = New CFAcPercement
        If Not ObjPercement Is Nothing Then
            With ObjPercement
                .DwgLayerColl = CsLayers.LstLayers(False, False)
                .CadNormLayerColl = CsAcCadNormes.GetAliasLayerColl("")
                .ShowModeAc = True
                .ShowStatus = PshowStatus.Options
                ' InfosItem is cleared because the shared dialog may still hold a record from an
                ' earlier edit.
                .InfosItem = Nothing
                Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(ObjPercement)
                If .OpenDwg = True Then
                    ' OpenDwgFile returns Nothing when the file is missing, already open or fails
                    ' to open, and the active document then stays as it is.
                    AcDoc = OpenDwgFile(.OpenDwgFileName)
                    If Not AcDoc Is Nothing Then Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument = AcDoc
                End If

                ' When the dialog set MajStyleEti, the label update runs through a new
                ' CsAcPercementEti instance.
                If .MajStyleEti = True Then
                    Dim CsPer As New CsAcPercementEti
                    CsPer.MajPerEti()
                End If

            End With
        End If

    End Sub

    ''' <summary>
    ''' Runs when the open dialog raises RefreshLayersList and reloads the same two layer lists the
    ''' commands load before showing it.
    ''' </summary>
    Private Sub ObjPercement_RefreshLayersList(ByVal sender As Object, ByVal e As System.EventArgs) Handles ObjPercement.RefreshLayersList
        With ObjPercement
            .DwgLayerColl = CsLayers.LstLayers(False, False)
            .CadNormLayerColl = CsAcCadNormes.GetAliasLayerColl("")
        End With
    End Sub

    ''' <summary>
    ''' Turns on one horizontal percement layer. The user picks the layer kind by keyword; the name
    ''' and colour come from the registry, using the horizontal-only keys when OptHVLayers is set
    ''' and the shared HV keys otherwise; the layer is then switched on either as a CAD-norm
    ''' LayerItem or by plain name and colour.
    ''' </summary>
    <CommandMethod("SSLAYERSETPERH", CommandFlags.UsePickSet Or CommandFlags.Redraw)>
    Public Sub CmdLayerSetOn_H()
        If CsAcAppUtils.AcLicence.IsValidLicence = False Then Exit Sub

        Dim acCurEd As Editor = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Editor
        Dim MyDB As Database = HostApplicationServices.WorkingDatabase
        ' All six aliases are read up front, whichever keyword is chosen; only the one that
        ' matches the choice and the OptHVLayers setting is used.
        Dim _PerH As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "AliasNamePer_HV", DEF_PERHV_CADNORMNAME_PER, False)
        Dim _EtiH As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "AliasNameEti_HV", DEF_PERHV_CADNORMNAME_ETI, False)
        Dim _CotH As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "AliasNameCot_HV", DEF_PERHV_CADNORMNAME_COT, False)

        Dim _PerH_H As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "AliasNamePer_H", DEF_PERH_CADNORMNAME_PER, False)
        Dim _EtiH_H As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "AliasNameEti_H", DEF_PERH_CADNORMNAME_ETI, False)
        Dim _CotH_H As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "AliasNameCot_H", DEF_PERH_CADNORMNAME_COT, False)

        Dim LayerItem As LayerItem = Nothing
        ' This OptHVLayers read defaults to False, while GetPerEtiLayer reads the same key with a
        ' default of True.
        Dim OptHVLayers As Boolean = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "OptHVLayers", False)
        Try
            ' Fallback values. A prompt status other than OK or Cancel skips the Select, so
            ' SetLayerOn below receives layer "0", colour 7 and a LayerItem of Nothing.
            Dim LayerType As String = "0"
            Dim LayerColor As Short = 7
            Dim LayerTypeOptions As New PromptKeywordOptions("")
            LayerTypeOptions.Message = vbCrLf & "Type de calque"
            With LayerTypeOptions
                .Keywords.Add(DEF_PER_DESIGNATION)
                .Keywords.Add("Cote")
                .Keywords.Add("Etiquette")
                .AllowNone = False
            End With
            Dim LayerTypeResult As PromptResult = acCurEd.GetKeywords(LayerTypeOptions)

            Select Case LayerTypeResult.Status
                Case PromptStatus.Cancel
                    Exit Sub
                Case PromptStatus.OK
                    If OptHVLayers = True Then
                        ' The comparison is case-insensitive under Option Compare Text, and the
                        ' first case label is the same constant that was added as the keyword.
                        Select Case LayerTypeResult.StringResult
                            Case DEF_PER_DESIGNATION
                                LayerType = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerPer_H", DEF_PERH_LAYERNAME_PER, False)
                                LayerColor = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerColorPer_H", DEF_PERH_LAYERCOLOR_PER, False)
                                ' GetAliasLayer receives the alias together with the registry name
                                ' and colour, so it has the values to fall back on when it builds
                                ' the LayerItem.
                                LayerItem = CsAcCadNormes.GetAliasLayer(_PerH_H, LayerType, LayerColor, TypeCadNorm.SSLayers, False)
                            Case "Cote"
                                LayerType = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerCot_H", DEF_PERH_LAYERNAME_COT, False)
                                LayerColor = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerColorCot_H", DEF_PERH_LAYERCOLOR_COT, False)
                                LayerItem = CsAcCadNormes.GetAliasLayer(_CotH_H, LayerType, LayerColor, TypeCadNorm.SSLayers, False)
                            Case "Etiquette"
                                LayerType = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerEti_H", DEF_PERH_LAYERNAME_ETI, False)
                                LayerColor = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerColorEti_H", DEF_PERH_LAYERCOLOR_ETI, False)
                                LayerItem = CsAcCadNormes.GetAliasLayer(_EtiH_H, LayerType, LayerColor, TypeCadNorm.SSLayers, False)
                        End Select
                    Else
                        Select Case LayerTypeResult.StringResult
                            Case DEF_PER_DESIGNATION
                                LayerType = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerPer_HV", DEF_PERHV_LAYERNAME_PER, False)
                                LayerColor = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerColorPer_HV", DEF_PERHV_LAYERCOLOR_PER, False)
                                LayerItem = CsAcCadNormes.GetAliasLayer(_PerH, LayerType, LayerColor, TypeCadNorm.SSLayers, False)
                            Case "Cote"
                                LayerType = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerCot_HV", DEF_PERHV_LAYERNAME_COT, False)
                                LayerColor = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerColorCot_HV", DEF_PERHV_LAYERCOLOR_COT, False)
                                LayerItem = CsAcCadNormes.GetAliasLayer(_CotH, LayerType, LayerColor, TypeCadNorm.SSLayers, False)
                            Case "Etiquette"
                                LayerType = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerEti_HV", DEF_PERHV_LAYERNAME_ETI, False)
                                LayerColor = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerColorEti_HV", DEF_PERHV_LAYERCOLOR_ETI, False)
                                LayerItem = CsAcCadNormes.GetAliasLayer(_EtiH, LayerType, LayerColor, TypeCadNorm.SSLayers, False)
                        End Select
                    End If
            End Select

            ' OptUseCadNorm defaults to True. Only that path uses LayerItem; the other uses the
            ' raw name and colour with a Continuous linetype.
            If CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "OptUseCadNorm", True) = True Then

                CsLayers.SetLayerOn(LayerItem, 256)
            Else
                CsLayers.SetLayerOn(LayerType, LayerColor, 256, LineWeight.ByLineWeightDefault, "Continuous")
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            acCurEd.WriteMessage(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Vertical counterpart of CmdLayerSetOn_H. When OptHVLayers is cleared it reads the same
    ''' shared HV keys as the horizontal command, so both commands then turn on the same layer.
    ''' </summary>
    <CommandMethod("SSLAYERSETPERV", CommandFlags.UsePickSet Or CommandFlags.Redraw)>
    Public Sub CmdLayerSetOn_V()
        If CsAcAppUtils.AcLicence.IsValidLicence = False Then Exit Sub

        Dim acCurEd As Editor = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Editor
        Dim MyDB As Database = HostApplicationServices.WorkingDatabase
        Dim _PerH As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "AliasNamePer_HV", DEF_PERHV_CADNORMNAME_PER, False)
        Dim _EtiH As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "AliasNameEti_HV", DEF_PERHV_CADNORMNAME_ETI, False)
        Dim _CotH As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "AliasNameCot_HV", DEF_PERHV_CADNORMNAME_COT, False)

        Dim _PerV As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "AliasNamePer_V", DEF_PERV_CADNORMNAME_PER, False)
        Dim _EtiV As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "AliasNameEti_V", DEF_PERV_CADNORMNAME_ETI, False)
        Dim _CotV As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "AliasNameCot_V", DEF_PERV_CADNORMNAME_COT, False)

        Dim LayerItem As LayerItem = Nothing
        Dim OptHVLayers As Boolean = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "OptHVLayers", False)
        Try
            Dim LayerType As String = "0"
            Dim LayerColor As Short = 7
            Dim LayerTypeOptions As New PromptKeywordOptions("")
            LayerTypeOptions.Message = vbCrLf & "Type de calque"
            With LayerTypeOptions
                .Keywords.Add(DEF_PER_DESIGNATION)
                .Keywords.Add("Cote")
                .Keywords.Add("Etiquette")
                .AllowNone = False
            End With
            Dim LayerTypeResult As PromptResult = acCurEd.GetKeywords(LayerTypeOptions)

            Select Case LayerTypeResult.Status
                Case PromptStatus.Cancel
                    Exit Sub
                Case PromptStatus.OK
                    If OptHVLayers = True Then
                        Select Case LayerTypeResult.StringResult
                            Case DEF_PER_DESIGNATION
                                LayerType = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerPer_V", DEF_PERV_LAYERNAME_PER, False)
                                LayerColor = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerColorPer_V", DEF_PERV_LAYERCOLOR_PER, False)
                                LayerItem = CsAcCadNormes.GetAliasLayer(_PerV, LayerType, LayerColor, TypeCadNorm.SSLayers, False)
                            Case "Cote"
                                LayerType = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerCot_V", DEF_PERV_LAYERNAME_COT, False)
                                LayerColor = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerColorCot_V", DEF_PERV_LAYERCOLOR_COT, False)
                                LayerItem = CsAcCadNormes.GetAliasLayer(_CotV, LayerType, LayerColor, TypeCadNorm.SSLayers, False)
                            Case "Etiquette"
                                LayerType = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerEti_V", DEF_PERV_LAYERNAME_ETI, False)
                                LayerColor = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerColorEti_V", DEF_PERV_LAYERCOLOR_ETI, False)
                                LayerItem = CsAcCadNormes.GetAliasLayer(_EtiV, LayerType, LayerColor, TypeCadNorm.SSLayers, False)
                        End Select

                    Else
                        Select Case LayerTypeResult.StringResult
                            Case DEF_PER_DESIGNATION
                                LayerType = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerPer_HV", DEF_PERHV_LAYERNAME_PER, False)
                                LayerColor = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerColorPer_HV", DEF_PERHV_LAYERCOLOR_PER, False)
                                LayerItem = CsAcCadNormes.GetAliasLayer(_PerH, LayerType, LayerColor, TypeCadNorm.SSLayers, False)
                            Case "Cote"
                                LayerType = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerCot_HV", DEF_PERHV_LAYERNAME_COT, False)
                                LayerColor = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerColorCot_HV", DEF_PERHV_LAYERCOLOR_COT, False)
                                LayerItem = CsAcCadNormes.GetAliasLayer(_CotH, LayerType, LayerColor, TypeCadNorm.SSLayers, False)
                            Case "Etiquette"
                                LayerType = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerEti_HV", DEF_PERHV_LAYERNAME_ETI, False)
                                LayerColor = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "LayerColorEti_HV", DEF_PERHV_LAYERCOLOR_ETI, False)
                                LayerItem = CsAcCadNormes.GetAliasLayer(_EtiH, LayerType, LayerColor, TypeCadNorm.SSLayers, False)
                        End Select
                    End If
            End Select

            If CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "OptUseCadNorm", True) = True Then

                CsLayers.SetLayerOn(LayerItem, 256)
            Else
                CsLayers.SetLayerOn(LayerType, LayerColor, 256, LineWeight.ByLineWeightDefault, "Continuous")
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            acCurEd.WriteMessage(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Inserts the percement dynamic block. GetPerFileBlock supplies the block name and loads the
    ''' definition from file when needed; an empty name means nothing is inserted and Nothing is
    ''' returned. Rotation is allowed, mirroring and exploding are off, and Z positioning follows
    ''' the SSINSERT "EnabledPositionZ" registry flag.
    ''' </summary>
    Private Function InsertPercement(ByVal StartPosition As Point3d, ByVal PointBase As Point3d, ByVal InsertMessage As String, ByVal LayerName As String, ByVal ScaleFactor As Double, ByVal Tranparency As Short, ByVal PrpColl As DynBlockPropertyColl) As BlockReference
        Dim acCurEd As Editor = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Editor
        Dim InsertBlkRef As BlockReference = Nothing

        Try
            With ObjPercement
                ' The block is chosen from the dialog's TypeSIA and Combiné. The transparency is
                ' passed along so that a definition loaded here gets it on its solids.
                Dim BlkFileName As String = GetPerFileBlock(.TypeSIA, .Combiné, Tranparency)

                If BlkFileName <> String.Empty Then
                    InsertBlkRef = CsInsertDynBlock.InsertDynBlock(New CsInsertOptions("", BlkFileName) With {.StartPosition = StartPosition,
                                                       .PointBase = PointBase,
                                                       .InsertMessage = InsertMessage,
                                                       .LayerName = LayerName,
                                                       .ScaleFactor = ScaleFactor,
                                                       .DynBlockPropertyColl = PrpColl,
                                                       .Rotate = True,
                                                       .Mirror = False,
                                                       .Explode = False,
                                                       .EnabledPosZ = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSINSERT", "EnabledPositionZ", False)
                                                                  })
                    ' The new reference also receives the transparency itself, converted to the
                    ' byte form by TransparencyToByte.
                    CsBlockTransparence.ModTransInsBlock(InsertBlkRef, TransparencyToByte(Tranparency))
                End If
            End With

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Runtime errors are reported in a message box, and whatever InsertBlkRef holds at
            ' that point is returned.
            MessageBox.Show("Erreur lors de la création d'un Percement" & vbCrLf & ex.Message, "Création d'un Percement", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return InsertBlkRef
    End Function

    ''' <summary>
    ''' Builds the point prompt for the anchor the user chose in the dialog; an unmatched value
    ''' gives an empty prompt.
    ''' </summary>
    Private Function GetPerPointBaseMessage(ByVal InsertPoint As PtInsertPoint) As String
        Dim PointMessage As String = String.Empty
        Select Case InsertPoint
            Case PtInsertPoint.PtHautGauche
                PointMessage = "Spécifiez le point Haut Gauche du Percement "
            Case PtInsertPoint.PtMilieuHaut
                PointMessage = "Spécifiez le point Haut Milieu du Percement "
            Case PtInsertPoint.PtHautDroite
                PointMessage = "Spécifiez le point Haut Droite du Percement "
            Case PtInsertPoint.PtMillieuGauche
                PointMessage = "Spécifiez le point Milieu Gauche du Percement "
            Case PtInsertPoint.PtCentre
                PointMessage = "Spécifiez le point Centre du Percement "
            Case PtInsertPoint.PtMillieuDroite
                PointMessage = "Spécifiez le point Milieu Droite du Percement "
            Case PtInsertPoint.PtBasGauche
                PointMessage = "Spécifiez le point Bas Gauche du Percement "
            Case PtInsertPoint.PtMilieuBas
                PointMessage = "Spécifiez le point Bas Milieu du Percement "
            Case PtInsertPoint.PtBasDroite
                PointMessage = "Spécifiez le point Bas Droite du Percement "
        End Select
        Return PointMessage
    End Function

    ''' <summary>
    ''' Returns where the chosen anchor lies relative to InsPoint, taken as the rectangle's
    ''' bottom-left corner, with Longueur along X and Largeur along Y, both first scaled back to
    ''' drawing units. The TypeSIA step then decides whether that offset is used.
    ''' </summary>
    Private Function GetPerInsertPoint(ByVal Longueur As Double, ByVal Largeur As Double, ByVal InsPoint As Point3d, ByVal InsertPoint As PtInsertPoint, ByVal TypeSIA As String) As Point3d
        Dim InsPointResult As Point3d
        Dim InsPointCorrect As Point3d

        ' The scale factor is read here again rather than passed in, so it must equal the factor
        ' the caller used for the dialog values.
        Dim ScaleFactor = CsAcFunctions.GetScaleFactor
        Longueur = Longueur * ScaleFactor
        Largeur = Largeur * ScaleFactor

        ' SSPBOX H & V : InsPoint au Centre
        Select Case InsertPoint
            ' Example with Longueur 120, Largeur 80, factor 10 and InsPoint at the origin:
            ' PtHautGauche gives (0,800), PtCentre (600,400), PtBasDroite (1200,0).
            Case PtInsertPoint.PtHautGauche
                InsPointResult = New Point3d(InsPoint.X, InsPoint.Y + Largeur, InsPoint.Z)
            Case PtInsertPoint.PtMilieuHaut
                InsPointResult = New Point3d(InsPoint.X + (Longueur / 2), InsPoint.Y + Largeur, InsPoint.Z)
            Case PtInsertPoint.PtHautDroite
                InsPointResult = New Point3d(InsPoint.X + Longueur, InsPoint.Y + Largeur, InsPoint.Z)
            Case PtInsertPoint.PtMillieuGauche
                InsPointResult = New Point3d(InsPoint.X, InsPoint.Y + (Largeur / 2), InsPoint.Z)
            Case PtInsertPoint.PtCentre
                InsPointResult = New Point3d(InsPoint.X + (Longueur / 2), InsPoint.Y + (Largeur / 2), InsPoint.Z)
            Case PtInsertPoint.PtMillieuDroite
                InsPointResult = New Point3d(InsPoint.X + Longueur, InsPoint.Y + (Largeur / 2), InsPoint.Z)
            Case PtInsertPoint.PtBasGauche
                InsPointResult = InsPoint
            Case PtInsertPoint.PtMilieuBas
                InsPointResult = New Point3d(InsPoint.X + (Longueur / 2), InsPoint.Y, InsPoint.Z)
            Case PtInsertPoint.PtBasDroite
                InsPointResult = New Point3d(InsPoint.X + Longueur, InsPoint.Y, InsPoint.Z)
            Case Else
                InsPointResult = InsPoint
        End Select

        ' Rectangular types keep the anchor offset. Tube types and PBOX_V ignore it and return
        ' InsPoint. PBOX_H subtracts half the sizes, so PtCentre falls back to InsPoint and
        ' PtHautDroite (1200,800) becomes (600,400). An unmatched TypeSIA leaves InsPointCorrect
        ' at its default of (0,0,0).
        Select Case TypeSIA
            Case "OD", "ED", "OS", "ES", "OF", "EF", "OP", "EP"
                InsPointCorrect = InsPointResult
            Case "TM", "TD", "TS", "TF", "TP"
                InsPointCorrect = InsPoint
            Case "PBOX_H"
                InsPointCorrect = New Point3d(InsPointResult.X - (Longueur / 2), InsPointResult.Y - (Largeur / 2), InsPoint.Z)
            Case "PBOX_V"
                InsPointCorrect = InsPoint
        End Select
        Return InsPointCorrect
    End Function


    ''' <summary>
    ''' Maps TypeSIA to a source drawing and a block name. The name is returned at once if the
    ''' definition already exists in the drawing; otherwise the block is loaded from the drawing in
    ''' the percement folder and its solids receive the given transparency. An empty string signals
    ''' failure: missing file, invalid load or unmatched TypeSIA.
    ''' </summary>
    Private Function GetPerFileBlock(ByVal TypeSIA As String, ByVal Combiné As Boolean, ByVal Tranparency As Short) As String
        Dim BlkPath As String = CsFileFolder.GetPercementPath()
        ' The registry value may hold a full file name; GetFileNameWithoutExtension keeps only the
        ' base name, so "MYPER.dwg" becomes "MYPER", which is then rejoined with the percement
        ' folder.
        Dim FileName As String = System.IO.Path.GetFileNameWithoutExtension(CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, DEF_PERHV_LAYERNAME_PER, "PercementFile", PERSYM_FILENAME, False))
        Dim FilePath As String = ""
        Dim BlkName As String = ""
        Dim BlkNameResult As String = ""

        Select Case TypeSIA
            ' Horizontal rectangular types use the file named in the registry and take the
            ' combined block when Combiné is set.
            Case "OD", "ED", "OS", "ES", "OF", "EF"
                BlkName = FileName
                If Combiné = True Then
                    BlkNameResult = CsAcPercement.PERSYM_CH_BLOCNAME
                Else
                    BlkNameResult = CsAcPercement.PERSYM_H_BLOCNAME
                End If
                FilePath = System.IO.Path.Combine(BlkPath, BlkName & ".dwg")
            ' Vertical rectangular types use the same file with the V or CV block.
            Case "OP", "EP"
                BlkName = FileName
                If Combiné = True Then
                    BlkNameResult = CsAcPercement.PERSYM_CV_BLOCNAME
                Else
                    BlkNameResult = CsAcPercement.PERSYM_V_BLOCNAME
                End If
                FilePath = System.IO.Path.Combine(BlkPath, BlkName & ".dwg")
            Case "TM", "TD", "TS", "TF"
                BlkName = CsAcPercement.PERTM_FILENAME
                BlkNameResult = CsAcPercement.PERPTM_H_BLOCNAME
                FilePath = System.IO.Path.Combine(BlkPath, "SSPERDYN_TM.dwg")
            Case "TP"
                BlkName = CsAcPercement.PERTM_FILENAME
                BlkNameResult = CsAcPercement.PERPTM_V_BLOCNAME
                FilePath = System.IO.Path.Combine(BlkPath, "SSPERDYN_TM.dwg")
            Case "PBOX_H"
                BlkName = CsAcPercement.PERPBOX_FILENAME
                BlkNameResult = CsAcPercement.PERPBOX_H_BLOCNAME
                FilePath = System.IO.Path.Combine(BlkPath, "SSPERDYN_PBOX.dwg")
            Case "PBOX_V"
                BlkName = CsAcPercement.PERPBOX_FILENAME
                BlkNameResult = CsAcPercement.PERPBOX_V_BLOCNAME
                FilePath = System.IO.Path.Combine(BlkPath, "SSPERDYN_PBOX.dwg")
        End Select

        ' A transparency is applied only to a definition loaded here. A definition that already
        ' exists keeps its solids as they are; callers set it separately through SetTransRefBlock.
        If ExistBlockDefinition(BlkNameResult) = False Then
            If System.IO.File.Exists(FilePath) = True Then
                Dim _BlkNameResult As ObjectId = CsDynBlocks.GetDynBlocExt(BlkPath, BlkName, BlkNameResult, False, True)
                ' An invalid id from GetDynBlocExt means the block could not be taken from the
                ' file, so an empty name is returned.
                If _BlkNameResult.IsValid = False Then
                    BlkNameResult = ""
                Else
                    SetNewTransRefBlock(_BlkNameResult, Tranparency)
                End If
            Else
                MessageBox.Show("GetFileBlock Error : " & ControlChars.CrLf & ControlChars.CrLf &
                                "Le Fichier <" & FilePath & "> est introuvable !." & ControlChars.CrLf &
                                "Contrôler le Dossier Percement.",
                                "File No Found Error",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                BlkNameResult = ""
            End If
        End If
        Return BlkNameResult
    End Function

    ''' <summary>
    ''' Builds the dynamic property values for the block type, each multiplied by ScaleFactor so the
    ''' block shows drawing-unit sizes. Property names differ by family, and an unmatched TypeSIA
    ''' returns an empty collection.
    ''' </summary>
    Private Function GetPerDynProperty(ByVal ScaleFactor As Double, ByVal TypeSIA As String) As DynBlockPropertyColl
        Dim PerDynProperty As New DynBlockPropertyColl

        Try
            Select Case TypeSIA
                Case "OD", "ED", "OS", "ES", "OF", "EF", "OP", "EP"
                    PerDynProperty.Add(New DynBlockProperty("LONGUEUR", ObjPercement.Longueur * ScaleFactor))
                    PerDynProperty.Add(New DynBlockProperty("LARGEUR", ObjPercement.Largeur * ScaleFactor))
                    PerDynProperty.Add(New DynBlockProperty("Style", ObjPercement.Style))
                Case "TM", "TD", "TS", "TF"
                    ' Tube blocks take a radius. Example: Diametre 100 with a factor of 10 gives
                    ' Rayon 500; Angle always starts at 0.
                    PerDynProperty.Add(New DynBlockProperty("Rayon", ObjPercement.Diametre / 2 * ScaleFactor))
                    PerDynProperty.Add(New DynBlockProperty("Angle", 0.0))
                    PerDynProperty.Add(New DynBlockProperty("Style", ObjPercement.Style))
                Case "TP"
                    PerDynProperty.Add(New DynBlockProperty("DIAMETRE", ObjPercement.Diametre * ScaleFactor))
                    PerDynProperty.Add(New DynBlockProperty("LONGUEUR", ObjPercement.Longueur * ScaleFactor))
                    PerDynProperty.Add(New DynBlockProperty("Style", ObjPercement.Style))
                Case "PBOX_H"
                    ' PBOX blocks receive four fixed offsets of 200 scaled units. The diameter is
                    ' sent under three property names, as strings for some of them.
                    PerDynProperty.Add(New DynBlockProperty("K1", 200 * ScaleFactor))
                    PerDynProperty.Add(New DynBlockProperty("K2", 200 * ScaleFactor))
                    PerDynProperty.Add(New DynBlockProperty("K3", 200 * ScaleFactor))
                    PerDynProperty.Add(New DynBlockProperty("K4", 200 * ScaleFactor))
                    PerDynProperty.Add(New DynBlockProperty("DIAMETRE", (ObjPercement.Diametre * ScaleFactor).ToString))
                    PerDynProperty.Add(New DynBlockProperty("Diamètre", (ObjPercement.Diametre * ScaleFactor).ToString))
                    PerDynProperty.Add(New DynBlockProperty("HDIAMETRE", (ObjPercement.Diametre * ScaleFactor).ToString))
                Case "PBOX_V"
                    PerDynProperty.Add(New DynBlockProperty("K1", 200 * ScaleFactor))
                    PerDynProperty.Add(New DynBlockProperty("K2", 200 * ScaleFactor))
                    ' PBOX_V sends DIAMETRE as a number but Diamètre and VDIAMETRE as strings, and
                    ' it also sends LONGUEUR.
                    PerDynProperty.Add(New DynBlockProperty("DIAMETRE", ObjPercement.Diametre * ScaleFactor))
                    PerDynProperty.Add(New DynBlockProperty("Diamètre", (ObjPercement.Diametre * ScaleFactor).ToString))
                    PerDynProperty.Add(New DynBlockProperty("VDIAMETRE", (ObjPercement.Diametre * ScaleFactor).ToString))
                    PerDynProperty.Add(New DynBlockProperty("LONGUEUR", ObjPercement.Longueur * ScaleFactor))
            End Select

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors de l'inscription des Propriétés du block !." & vbCrLf & ex.Message, "SetBlkDynProperty", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return PerDynProperty
    End Function

    ''' <summary>
    ''' Reads the reference's dynamic properties and returns only the "Style" value as text, or an
    ''' empty string if the block has no such property or the read fails.
    ''' </summary>
    Private Function GetPerStyle(ByVal PerObjectId As ObjectId) As String
        Dim Result As String = String.Empty
        Dim acCurEd As Editor = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Trans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
        Dim ScaleFactor As Double = CsAcFunctions.GetScaleFactor

        Try
            ' Using disposes the transaction once the properties have been read.
            Using Trans
                Dim BRef As BlockReference = Trans.GetObject(PerObjectId, OpenMode.ForRead, False)
                Dim DynPropColl As DynamicBlockReferencePropertyCollection = BRef.DynamicBlockReferencePropertyCollection
                For Each DynProp As DynamicBlockReferenceProperty In DynPropColl
                    Select Case DynProp.PropertyName
                        Case "Longueur"
                            Dim Resulat As Double = Convert.ToDouble(DynProp.Value) / ScaleFactor
                        Case "Largeur"
                            Dim Resulat As Double = Convert.ToDouble(DynProp.Value) / ScaleFactor
                        Case "Diamètre", "diametre"
                            Dim Resulat As Double = Convert.ToDouble(DynProp.Value) / ScaleFactor
                        Case "Rayon"
                            Dim Resulat As Double = Convert.ToDouble(DynProp.Value) * 2 / ScaleFactor
                        Case "Style"
                            Result = DynProp.Value.ToString

                    End Select
                Next
                Trans.Commit()
            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            acCurEd.WriteMessage("Error GetPerStyle")
        End Try
        Return Result
    End Function


    ''' <summary>
    ''' Opens a drawing for editing (read-only false) and returns its Document. It returns Nothing
    ''' if the file is missing, a document with that name is already open, or opening throws.
    ''' </summary>
    Private Function OpenDwgFile(ByVal DwgName As String) As Document
        Dim OpenedDwg As Document = Nothing
        Try
            If System.IO.File.Exists(DwgName) = True Then
                Dim DocMng As Autodesk.AutoCAD.ApplicationServices.DocumentCollection = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager
                For Each Doc As Document In DocMng
                    ' Under Option Compare Text this name check ignores case, so a path that
                    ' differs only in case counts as already open.
                    If Doc.Name = DwgName Then
                        OpenedDwg = Nothing
                        Exit Function
                    End If
                Next
                OpenedDwg = DocMng.Open(DwgName, False)
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Open Dwg File Error :" & vbCrLf & vbCrLf & ex.Message, "Open Dwg File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            OpenedDwg = Nothing
        End Try
        Return OpenedDwg
    End Function

    ''' <summary>
    ''' Sets the horizontal block definition's transparency to the fixed value 70, without the
    ''' licence check the other commands perform.
    ''' </summary>
    <CommandMethod("SSSETPERHTRANS")>
    Public Sub SetTransPer_H()
        Dim acCurEd As Editor = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Editor
        SetTransRefBlock(PERSYM_H_BLOCNAME, 70)
    End Sub


    ''' <summary>
    ''' Writes one transparency to every Solid entity inside a block definition; other entity types
    ''' are left unchanged. On a runtime error the transaction is disposed uncommitted, which
    ''' discards the partial changes.
    ''' </summary>
    Private Sub SetNewTransRefBlock(ByVal Objectid As ObjectId, ByVal Tranparency As Short)
        Dim acCurEd As Editor = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Editor
        Dim AcCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim Trans As Transaction = AcCurDb.TransactionManager.StartTransaction()

        Try
            Dim acBlkTbl As BlockTable = Trans.GetObject(AcCurDb.BlockTableId, OpenMode.ForWrite)
            Dim acBlkTblRec As BlockTableRecord = Trans.GetObject(Objectid, OpenMode.ForWrite, False)

            For Each EnTid As ObjectId In acBlkTblRec
                Dim acEnt As Entity = Trans.GetObject(EnTid, OpenMode.ForWrite, False)
                If TypeOf acEnt Is Solid Then acEnt.Transparency = New Transparency(TransparencyToByte(Tranparency))
            Next

            Trans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            acCurEd.WriteMessage("Error ModTransparence")
        Finally
            If Not Trans Is Nothing Then Trans.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Reports the horizontal definition's transparency. -1 is returned both when the definition is
    ''' missing and when it holds no Solid, although the message names only the first case.
    ''' </summary>
    <CommandMethod("SSGETPERHTRANS")>
    Public Sub GetTransPer_H()
        Dim acCurEd As Editor = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Tranparence As Short = GetTransRefBlock(PERSYM_H_BLOCNAME)

        If Tranparence = -1 Then
            acCurEd.WriteMessage("Aucun Bloc nommé : SSPERDYN_H dans les références de blocs")
        Else
            acCurEd.WriteMessage("Transparence du bloc  : SSPERDYN_H =" & Tranparence.ToString)
        End If

    End Sub

    ''' <summary>
    ''' Vertical counterpart of GetTransPer_H, with the same meaning of -1.
    ''' </summary>
    <CommandMethod("SSGETPERVTRANS")>
    Public Sub GetTransPer_V()
        Dim acCurEd As Editor = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Tranparence As Short = GetTransRefBlock(PERSYM_V_BLOCNAME)

        If Tranparence = -1 Then
            acCurEd.WriteMessage("Aucun Bloc nommé : SSPERDYN_V dans les références de blocs")
        Else
            acCurEd.WriteMessage("Transparence du bloc  : SSPERDYN_V =" & Tranparence.ToString)
        End If

    End Sub

    ''' <summary>
    ''' Reads the transparency of the Solid entities in a named block definition, starting at -1.
    ''' When there are several solids, the last one visited decides the result, so the value is
    ''' meaningful only if all solids share one transparency, which SetNewTransRefBlock ensures.
    ''' </summary>
    Private Function GetTransRefBlock(ByVal BlocName As String) As Short
        Dim Tranparence As Short = -1
        Dim acCurEd As Editor = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Editor
        Dim MyDB As Database = HostApplicationServices.WorkingDatabase
        Dim Trans As Transaction = MyDB.TransactionManager.StartTransaction()

        Try
            Dim acBlkTbl As BlockTable = Trans.GetObject(MyDB.BlockTableId, OpenMode.ForRead)
            If acBlkTbl.Has(BlocName) Then
                Dim BlkId As ObjectId = acBlkTbl(BlocName)
                If BlkId.IsValid = True And BlkId.IsErased = False Then
                    Dim acBlkTblRec As BlockTableRecord = Trans.GetObject(BlkId, OpenMode.ForRead)

                    For Each EnTid As ObjectId In acBlkTblRec
                        If EnTid.IsErased = False And EnTid.IsValid = True Then
                            Dim acEnt As Entity = Trans.GetObject(EnTid, OpenMode.ForWrite, False)
                            ' ByteToTransparency converts the stored alpha back to the same scale
                            ' as the dialog's transparency values, the reverse of
                            ' TransparencyToByte used when writing.
                            If TypeOf acEnt Is Solid Then Tranparence = ByteToTransparency(acEnt.Transparency.Alpha)
                        End If
                    Next
                End If
            End If
            Trans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            acCurEd.WriteMessage("Error GetTransRefBlock")
            Trans.Abort()
        Finally
            If Not Trans Is Nothing Then Trans.Dispose()
        End Try
        Return Tranparence
    End Function


End Class
