' Places a multileader label on a PE pipe block and keeps the label linked to that pipe. The
' SSINSERTEUETI command picks a pipe and passes it to InsertTpeEti. InsertTpeEti builds a
' CsEuTpeInsert in the shared CsAppEuPe state, makes sure the label layer exists, and turns the
' pipe's data into TRONC, LONG and DIAM attributes through GetTpeEtiAttrColl. It then drags the
' leader with one of the two SetTpeMleader overloads. Both overloads need the SSPRTPE multileader
' style, which CreateEuEtiStyle builds through SetEuEtiStyle when it is missing, and
' SSMAJSTYLETITPE reapplies the same settings to an existing style. Registry values under SSPRFPE
' choose the arrow-point mode, the label scale and the label block.
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports LorbeNia
Imports SSAcShared.CsAcFunctions
Imports GarriVia
Imports MelviBex
Imports Acap = Autodesk.AutoCAD.ApplicationServices.Core.Application

''' <summary>
''' Pairs a pipe handle, stored as a Long, with the ObjectId of a label.
''' </summary>
Public Class TpeEtiInfosItem

  ''' <summary>
  ''' Handle value of the pipe; the constructor sets it to 0, while IdEti keeps the default ObjectId
  ''' until it is assigned.
  ''' </summary>
  Private m_HandleTpe As Long
  Private m_IdEti As ObjectId
  Public Sub New()
    m_HandleTpe = 0
  End Sub
  Public Property HandleTpe As Long
    Get
      Return m_HandleTpe
    End Get
    Set(ByVal value As Long)
      m_HandleTpe = value
    End Set
  End Property
  Public Property IdEti As ObjectId
    Get
      Return m_IdEti
    End Get
    Set(ByVal value As ObjectId)
      m_IdEti = value
    End Set
  End Property

End Class

Public Class CsEuTpeEti

  ''' <summary>
  ''' Command entry point: it exits quietly without a valid licence, calls Refresh on CadNormEU,
  ''' then asks for one pipe block with the prompt and block name passed to SelectBlock.
  ''' </summary>
  <CommandMethod("SSINSERTEUETI")> _
  Public Sub CmdInsertTpeEti()


    If Not CsAppEuPe.AcLicence.IsValidLicence() Then Exit Sub
    GarriVia.CsAcAppTools.CadNormEU.Refresh(False)
    ' -----------------------------------------------------------------------
    '           Pick Tuyau Pe     
    ' -----------------------------------------------------------------------
    Dim TpeId As ObjectId = CsGetEntity.SelectBlock(vbCrLf + "Sélectionnez un Tuyau Pe : ", "SSDYNTUPE")
    ' ----------------------------------------------------------------------
    '           Test si Entité blocTpe.          " 
    ' ----------------------------------------------------------------------
    If TpeId.IsValid And Not TpeId.IsErased Then
      ' Only a valid, not erased id reaches InsertTpeEti; any other result of the pick, including
      ' a null or erased id, shows the warning below instead.
      InsertTpeEti(TpeId, GarriVia.CsAcAppTools.CadNormEU)

    Else
      MessageBox.Show("Cet Objet n'est pas un Tuyau Pe !.", "Sélectionnez un Tuyeau Pe", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End If

  End Sub
  ''' <summary>
  ''' Works through the shared CsAppEuPe state: ObjEuTpeInsert and MleaderObjId are overwritten on
  ''' every call, so code reading them afterwards sees this pipe and this label. The id is checked
  ''' again here because the method is Public Shared and can be called without the pick above. Only
  ''' Autodesk runtime exceptions are caught and reported, and the insertion stops at the first one.
  ''' </summary>
  Public Shared Sub InsertTpeEti(ByVal TpeId As ObjectId, ByVal CadNormEuLayers As GarriVia.CsAcCadNormEu)

    ' The scale factor is read once, before the try block, and passed unchanged to whichever
    ' SetTpeMleader overload runs.
    Dim ScaEch As Double = GetScaleFactor()

    Try

      ' ------------------------------------------------------------------------
      '          Test si l'objet est valide et n'est pas effacé      "
      ' ------------------------------------------------------------------------
      If TpeId.IsValid And Not TpeId.IsErased Then

        ' ----------------------------------------------------------------------
        '  Cree Instance objet CsEuTpeInsert  " 
        ' ----------------------------------------------------------------------
        CsAppEuPe.ObjEuTpeInsert = New CsEuTpeInsert(TpeId, CsAppEuPe.CurPrfType)
        ' ----------------------------------------------------------------------
        '  Cree Instance Cad Norme pour le calque  " 
        ' ----------------------------------------------------------------------
        CsAppEuPe.ObjEuTpeInsert.CadNormEuLayers = CadNormEuLayers
        ' ----------------------------------------------------------------------
        '         Calque LayerEti  " 
        ' ----------------------------------------------------------------------
        If Not CsLayers.ExistLayer(CadNormEuLayers.LayerNameEti) Then
          ' The label layer is only created when it is missing, so an existing layer keeps its
          ' colour. With no norm, it is made directly from the name and colour. With STD or NFP,
          ' the name goes through GetAliasLayer for that norm. Any other norm value creates
          ' nothing here.
          Select Case CadNormEuLayers.PrfTypeCadNorm
            Case TypeCadNorm.aucune
              CsLayers.CreateLayer(CadNormEuLayers.LayerNameEti, CadNormEuLayers.LayerColorEti, False)
            Case TypeCadNorm.STD
              CsAcCadNormes.GetAliasLayer(CadNormEuLayers.AliasNameEti, _
                                           CadNormEuLayers.LayerNameEti, _
                                           CadNormEuLayers.LayerColorEti, TypeCadNorm.STD, False)
            Case TypeCadNorm.NFP
              CsAcCadNormes.GetAliasLayer(CadNormEuLayers.AliasNameEti, _
                                           CadNormEuLayers.LayerNameEti, _
                                           CadNormEuLayers.LayerColorEti, TypeCadNorm.NFP, False)
          End Select
        End If
        ' ----------------------------------------------------------------------
        '        Test Existance information sur Pe    "
        ' ----------------------------------------------------------------------
        ' ----------------------------------------------------------------------
        '            SET ATTRIBUT  Objet Tpe
        ' ----------------------------------------------------------------------
        Dim AttributeColl As MleaderAttributeColl = CsEuTpeEti.GetTpeEtiAttrColl(CsAppEuPe.ObjEuTpeInsert.TpeInfosItem)

        ' ----------------------------------------------------------------------
        '             Cree Etiquette 
        ' ----------------------------------------------------------------------
        If CsRegistre.GetRegBOOL(RegRootKey.ACAD, "SSPRFPE", "OptPointEti", False) Then
          ' With OptPointEti set (default False), the user first picks the arrow point. Otherwise
          ' the arrow starts at the pipe's MidPoint and the user goes straight to the jig drag.
          CsAppEuPe.MleaderObjId = CsEuTpeEti.SetTpeMleader(AttributeColl, CadNormEuLayers.LayerNameEti, ScaEch)
        Else
          CsAppEuPe.MleaderObjId = CsEuTpeEti.SetTpeMleader(CsAppEuPe.ObjEuTpeInsert.MidPoint, AttributeColl, CadNormEuLayers.LayerNameEti, ScaEch)
        End If
        ' -------------------------------------------------------
        '   Sauvegarde des informations => Tpe
        '   Arg1 : Position
        '   Arg2 : Object Id Mleader
        ' -------------------------------------------------------
        If CsAppEuPe.MleaderObjId.IsValid And Not CsAppEuPe.MleaderObjId.IsErased Then
          ' A cancelled placement leaves MleaderObjId null, so the pipe's old label and stored
          ' handle stay untouched. When a new leader exists, any label already attached to the
          ' pipe is deleted before HandleEti is overwritten with the new leader's handle, and
          ' UpdateTpeInfos then runs with that new handle set.
          If CsAppEuPe.ObjEuTpeInsert.AsEtiquette() Then CsAppEuPe.ObjEuTpeInsert.DeleteEtiquette()
          CsAppEuPe.ObjEuTpeInsert.HandleEti = CsAppEuPe.MleaderObjId.Handle.Value
          CsAppEuPe.ObjEuTpeInsert.UpdateTpeInfos()

          ' ------------------------------------------------------
          '       Ajout de informations etiquettes
          ' ------------------------------------------------------

          With New CsEtiInformations()
            ' Only Pe and PeSilent pipes get an EtiType. For any other TypePe, the record is still
            ' filled with both handles and stored by SetAt, with no EtiType assigned.
            Select Case CsAppEuPe.ObjEuTpeInsert.TypePe
              Case EuPeTypePe.Pe : .EtiType = SSEtiType.ETI_EUTUPE
              Case EuPeTypePe.PeSilent : .EtiType = SSEtiType.ETI_EUTUSILENT
            End Select

            .HandleEti = CsAppEuPe.MleaderObjId.Handle.Value
            .HandleObject = CsAppEuPe.ObjEuTpeInsert.HandleTpe
            .SetAt(CsAppEuPe.MleaderObjId)
          End With

        End If
      End If
    Catch ex As Autodesk.AutoCAD.Runtime.Exception
      MessageBox.Show("Une Erreur c'est produite lors de l'insertion d'une étiquette !." + vbCrLf + ex.Message,
                      "SSINSERTEUETI", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Try
  End Sub

  ''' <summary>
  ''' Use this overload when the arrow point is known in advance: the arrow starts at ArrowPoint and
  ''' the jig drag is the only user input. It returns the new leader's id, or ObjectId.Null when the
  ''' licence check fails (Nothing converts to the default ObjectId), when the style cannot be made
  ''' or found, on cancel, or when adding the leader to the drawing throws.
  ''' </summary>
  Public Shared Function SetTpeMleader(ByVal ArrowPoint As Point3d, _
                                       ByVal AttributeColl As MleaderAttributeColl, _
                                       ByVal EtiLayerName As String, _
                                       ByVal ScaleFactor As Double) As ObjectId
    If Not CsAppEuPe.AcLicence.IsValidLicence() Then Return Nothing

    ' --------------------------------------------------------------------
    '       Test Existance Document Actif            
    ' --------------------------------------------------------------------
    Dim Ed As Editor = Acap.DocumentManager.MdiActiveDocument.Editor
    ' --------------------------------------------------------------------
    '       Base de données de travail            
    ' --------------------------------------------------------------------
    Dim Db As Database = HostApplicationServices.WorkingDatabase
    ' -----------------------------------------------------------------------------
    '               Style MEtiquette  " 
    ' -----------------------------------------------------------------------------
    Dim IsOK As Boolean = True
    ' OnCancel starts False, and only a Cancel status from the drag sets it.
    Dim OnCancel As Boolean
    Dim JigMld As CsEuTpeEtiJig = Nothing
    Dim EtiId As ObjectId = ObjectId.Null
    ' -------------------------------------------------------
    '            Cree le style SSPRTPE 
    ' -------------------------------------------------------
    If Not CsMleader.ExistMleaderStyle("SSPRTPE") Then
      ' CreateEuEtiStyle yields False when the style settings fail; no leader is made in that case
      ' and EtiId stays null.
      IsOK = CreateEuEtiStyle()
    End If

    If IsOK Then

      Dim MldsId As ObjectId = CsMleader.GetMleaderStyleId("SSPRTPE")
      ' Guards against a style lookup that still fails after creation.
      If Not MldsId.IsValid Or MldsId.IsErased Then Return ObjectId.Null
      ' ----------------------------------------------------------------------
      '       Instance du Mleader Jig       " 
      ' ----------------------------------------------------------------------
      Dim InsScale As Double = CsRegistre.GetRegDouble(RegRootKey.ACAD, "SSPRFPE", "EchelleEti", 2, False)

      ' InsScale comes from the EchelleEti registry value (default 2), the same value
      ' SetEuEtiStyle writes into the style's Scale. ScaleFactor is the value InsertTpeEti got
      ' from GetScaleFactor.
      JigMld = New CsEuTpeEtiJig(MldsId, ArrowPoint, AttributeColl, ScaleFactor, InsScale, 1.0, EtiLayerName)

      ' ----------------------------------------------------------------------
      '           Attend la saisie du point 
      ' ----------------------------------------------------------------------
      Dim Result As PromptResult
      ' The drag is repeated until it ends with OK or Cancel. A keyword or any other status simply
      ' restarts the drag with the same jig instance.
      Do
        Result = Ed.Drag(JigMld)
        ' ------------------------------------------------------------------
        '           Saisie Annulé par l'utilisateur  " 
        ' ------------------------------------------------------------------
        Select Case Result.Status
          Case PromptStatus.Cancel : OnCancel = True
          Case PromptStatus.Keyword
          Case PromptStatus.OK
          Case Else
        End Select
        If Result.Status = PromptStatus.OK Or Result.Status = PromptStatus.Cancel Then Exit Do
      Loop

      ' Nothing has been added to the database yet, so returning null on cancel leaves the drawing
      ' unchanged.
      If OnCancel Then Return ObjectId.Null
      ' ----------------------------------------------------------------------
      '       Ajoute l'entité en base       " 
      ' ----------------------------------------------------------------------
      Using Tr As Transaction = Db.TransactionManager.StartTransaction
        Try
          ' The leader built by the jig is appended to model space, whatever space is current, and
          ' registered with the transaction. If either step throws, the error is shown and the
          ' transaction is disposed without Commit, so its changes are rolled back.
          Dim Mld As MLeader = DirectCast(JigMld.GetEntity(), MLeader)

          Dim Btr As BlockTable = DirectCast(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead, False), BlockTable)
          Dim Ms As BlockTableRecord = _
            DirectCast(Tr.GetObject(Btr(BlockTableRecord.ModelSpace), OpenMode.ForWrite, False), BlockTableRecord)
          ' -------------------------------------------------------
          '         Attache l'etiquette au Document     " 
          ' -------------------------------------------------------
          EtiId = Ms.AppendEntity(Mld)
          Tr.AddNewlyCreatedDBObject(Mld, True)
          Tr.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
          MessageBox.Show(ex.Message, "SetTpeMleader Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

      End Using
    End If
    Return EtiId
  End Function


  ''' <summary>
  ''' Use this overload when the arrow point must be asked for: the user picks it with GetPoint,
  ''' then drags the label exactly as in the other overload. It returns the same values on the same
  ''' failures.
  ''' </summary>
  Public Shared Function SetTpeMleader(ByVal AttributeColl As MleaderAttributeColl, _
                                       ByVal EtiLayerName As String, _
                                       ByVal ScaleFactor As Double) As ObjectId

    If Not CsAppEuPe.AcLicence.IsValidLicence() Then Return Nothing
    ' --------------------------------------------------------------------
    '       Test Existance Document Actif            
    ' --------------------------------------------------------------------
    Dim Ed As Editor = Acap.DocumentManager.MdiActiveDocument.Editor
    ' --------------------------------------------------------------------
    '       Base de données de travail            
    ' --------------------------------------------------------------------
    Dim Db As Database = HostApplicationServices.WorkingDatabase
    ' -----------------------------------------------------------------------------
    '               Style MEtiquette  " 
    ' -----------------------------------------------------------------------------
    Dim IsOK As Boolean = True
    Dim OnCancel As Boolean
    ' Default arrow point (0,0,0), kept whenever the prompt below does not end with OK.
    Dim BasePoint As Point3d = New Point3d()
    Dim JigMld As CsEuTpeEtiJig = Nothing
    Dim EtiId As ObjectId = ObjectId.Null

    If Not CsMleader.ExistMleaderStyle("SSPRTPE") Then
      IsOK = CreateEuEtiStyle()
    End If
    If IsOK Then

      Dim MldsId As ObjectId = CsMleader.GetMleaderStyleId("SSPRTPE")
      If Not MldsId.IsValid Or MldsId.IsErased Then Return ObjectId.Null

      ' ----------------------------------------------------------------------
      '           Saisie point d'insertion         " 
      ' ----------------------------------------------------------------------
      Dim Pto As PromptPointOptions = New PromptPointOptions(vbCrLf + "Spécifiez l'emplacement de la pointe de flèche : ")
      ' AllowNone lets Enter end the prompt with status None. That case is not treated as a
      ' cancel, so the jig then starts from the origin.
      Pto.AllowNone = True
      Dim Res As PromptPointResult = Ed.GetPoint(Pto)
      Select Case Res.Status
        Case PromptStatus.Cancel : OnCancel = True
        Case PromptStatus.None
        Case PromptStatus.OK : BasePoint = Res.Value
        Case Else
      End Select
      ' Only Cancel stops here; every status other than OK falls through with BasePoint unchanged.
      If OnCancel Then Return ObjectId.Null
      ' ----------------------------------------------------------------------
      '       Instance du Mleader Jig       " 
      ' ----------------------------------------------------------------------
      Dim InsScale As Double = CsRegistre.GetRegDouble(RegRootKey.ACAD, "SSPRFPE", "EchelleEti", 2, False)

      ' Takes the same arguments as the first overload, except that the arrow point comes from the
      ' prompt.
      JigMld = New CsEuTpeEtiJig(MldsId, BasePoint, AttributeColl, ScaleFactor, InsScale, 1.0, EtiLayerName)
      ' ----------------------------------------------------------------------
      '           Attend la saisie du point 
      ' ----------------------------------------------------------------------
      Dim Result As PromptResult
      Do
        Result = Ed.Drag(JigMld)
        ' ------------------------------------------------------------------
        '           Saisie Annulé par l'utilisateur  " 
        ' ------------------------------------------------------------------
        Select Case Result.Status
          Case PromptStatus.Cancel : OnCancel = True
          Case PromptStatus.Keyword
          Case PromptStatus.OK
          Case Else
        End Select
        If Result.Status = PromptStatus.OK Or Result.Status = PromptStatus.Cancel Then Exit Do
      Loop

      ' A cancel during the drag also returns before anything is written to the drawing.
      If OnCancel Then Return ObjectId.Null
      ' ----------------------------------------------------------------------
      '       Ajoute l'entité en base       " 
      ' ----------------------------------------------------------------------
      Using Tr As Transaction = Db.TransactionManager.StartTransaction
        Try
          ' The new leader goes to model space in its own transaction, committed only when the
          ' append and the registration both succeed.
          Dim Mld As MLeader = DirectCast(JigMld.GetEntity(), MLeader)

          Dim Btr As BlockTable = DirectCast(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead, False), BlockTable)
          Dim Ms As BlockTableRecord = _
            DirectCast(Tr.GetObject(Btr(BlockTableRecord.ModelSpace), OpenMode.ForWrite, False), BlockTableRecord)
          ' -------------------------------------------------------
          '         Attache l'entite au Document     " 
          ' -------------------------------------------------------
          EtiId = Ms.AppendEntity(Mld)
          Tr.AddNewlyCreatedDBObject(Mld, True)
          Tr.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
          MessageBox.Show(ex.Message, "PrTpeMleader Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
      End Using
    End If

    Return EtiId

  End Function

  ''' <summary>
  ''' Returns the OptInsertEti registry flag, default True. Every TypePe branch reads that same
  ''' value, so the pipe type does not change the answer.
  ''' </summary>
  Public Shared Function InsertEti(ByVal TypePe As EuPeTypePe) As Boolean
    Select Case TypePe
      Case EuPeTypePe.Pe : Return CsRegistre.GetRegBOOL(RegRootKey.ACAD, "SSPRFPE", "OptInsertEti", True)
      Case EuPeTypePe.PeSilent : Return CsRegistre.GetRegBOOL(RegRootKey.ACAD, "SSPRFPE", "OptInsertEti", True)
      Case Else : Return CsRegistre.GetRegBOOL(RegRootKey.ACAD, "SSPRFPE", "OptInsertEti", True)
    End Select
  End Function
  ''' <summary>
  ''' Builds the three attributes the label block shows, in the order TRONC, LONG, DIAM. LONG rounds
  ''' the length to one decimal and always prints one: 12.36 rounds to 12.4 and gives "L=12.4",
  ''' while 12 gives "L=12.0". DIAM puts "PE " or "PS " before the diameter; for any other TypePe no
  ''' text is assigned, but the item is still added.
  ''' </summary>
  Public Shared Function GetTpeEtiAttrColl(ByVal InfosItem As TpeInfosItem) As MleaderAttributeColl

    Dim AttrColl As MleaderAttributeColl = New MleaderAttributeColl
    Try

      ' ------------------------------------------------------------------
      '                  TRONCON 
      ' ------------------------------------------------------------------
      Dim Attribut As New MleaderAttributeItem With {.Tag = ("TRONC"), .Text = (InfosItem.NoTroncon.ToString())}
      AttrColl.Add(Attribut)
      ' ------------------------------------------------------------------
      '                  LONGUEUR 
      ' ------------------------------------------------------------------
      Attribut = New MleaderAttributeItem With {.Tag = ("LONG"), .Text = (String.Format("L={0:0.0}", Math.Round(InfosItem.Longueur, 1)))}
      AttrColl.Add(Attribut)
      ' ------------------------------------------------------------------
      '               Recup Diamètre  
      ' ------------------------------------------------------------------
      Attribut = New MleaderAttributeItem With {.Tag = ("DIAM")}
      ' --------------------------------------------------------------------
      '   Texte du diamètre selon le type de tuyau
      ' --------------------------------------------------------------------
      Select Case InfosItem.TypePe
        Case EuPeTypePe.Pe : Attribut.Text = ("PE " + (InfosItem.Diamètre.ToString()))
        Case EuPeTypePe.PeSilent : Attribut.Text = ("PS " + (InfosItem.Diamètre.ToString()))
      End Select

      AttrColl.Add(Attribut)

    Catch ex As Autodesk.AutoCAD.Runtime.Exception
      ' After a reported Autodesk exception, the items added so far are still returned, so the
      ' collection can be partial or empty.
      MessageBox.Show("GetTpeEtiAttrColl Error" + vbCrLf + ex.Message, "GetTpeEtiAttrColl", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Try
    Return AttrColl
  End Function

  ''' <summary>
  ''' Rewrites the attribute values of an existing label from fresh pipe data. It returns False when
  ''' the id is invalid or InfosItem is Nothing, or after a reported Autodesk exception. It returns
  ''' True even when the built collection is empty and nothing was written. Erased ids are not
  ''' rejected here, only invalid ones.
  ''' </summary>
  Public Shared Function SetTpeAttributEti(ByVal ObjId As ObjectId, ByVal InfosItem As TpeInfosItem) As Boolean

    ' --------------------------------------------------------------------
    '       Test Existance Document Actif            
    ' --------------------------------------------------------------------
    Dim Ed As Editor = Acap.DocumentManager.MdiActiveDocument.Editor

    Try
      If ObjId.IsValid And Not InfosItem Is Nothing Then

        ' ---------------------------------------------------------
        '   Initialise les informations   
        ' ---------------------------------------------------------
        Dim AttributeColl As MleaderAttributeColl = GetTpeEtiAttrColl(InfosItem)

        If Not AttributeColl Is Nothing AndAlso AttributeColl.Count > 0 Then
          ' ---------------------------------------------------------
          '   Initialise les attributs existants 
          ' ---------------------------------------------------------
          With New CsMleaderAttribute
            .SetMleaderAttribute(ObjId, AttributeColl)
          End With
        End If
      Else
        Return False
      End If
      Return True
    Catch ex As Autodesk.AutoCAD.Runtime.Exception
      MessageBox.Show("SetTpeAttributEti Error" + vbCrLf + ex.Message, "SetTpeAttributEti", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Passes straight to CreateEuEtiStyle. What happens when SSPRTPE already exists is decided by
  ''' CsMleader.CreateMLeaderStyle, and the result is not checked.
  ''' </summary>
  <CommandMethod("SSNEWSTYLETITPE")> _
   Private Sub NewPrTpeMleader()

    If Not CsAppEuPe.AcLicence.IsValidLicence() Then Exit Sub
    CreateEuEtiStyle()
  End Sub

  ''' <summary>
  ''' Reapplies the settings of SetEuEtiStyle to the SSPRTPE style already in the drawing, opened
  ''' for write inside one transaction, so changed registry values (label block, block scale,
  ''' EchelleEti) reach the existing style. A missing style only shows a message; the transaction is
  ''' still committed, with nothing changed.
  ''' </summary>
  <CommandMethod("SSMAJSTYLETITPE")> _
  Public Sub CmdMajStyleEtiTpe()

    If Not CsAppEuPe.AcLicence.IsValidLicence() Then Exit Sub

    Dim Db As Database = HostApplicationServices.WorkingDatabase

    Try
      Using Tr As Transaction = Db.TransactionManager.StartTransaction()
        Dim Dic As DBDictionary = DirectCast(Tr.GetObject(Db.MLeaderStyleDictionaryId, OpenMode.ForRead), DBDictionary)
        If Dic.Contains("SSPRTPE") Then
          ' ----------------------------------------------------------
          '       Style Déjà Existant  
          ' ----------------------------------------------------------
          Dim IdMlds As ObjectId = Dic.GetAt("SSPRTPE")
          SetEuEtiStyle(TryCast(Tr.GetObject(IdMlds, OpenMode.ForWrite), MLeaderStyle))
        Else
          MessageBox.Show("Le style SSPRTPE n'existe pas !.", "MajStyleEtiTpe", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Tr.Commit()
      End Using
    Catch ex As Autodesk.AutoCAD.Runtime.Exception
      MessageBox.Show(ex.Message, "MajStyleEtiTpe Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub
  ''' <summary>
  ''' Creates the style in memory, fills it through SetEuEtiStyle, and only then registers it under
  ''' the name SSPRTPE. If SetEuEtiStyle fails, this path has no Return and the function yields
  ''' False, which makes both SetTpeMleader overloads give up.
  ''' </summary>
  Public Shared Function CreateEuEtiStyle() As Boolean
    Dim Ed As Editor = Acap.DocumentManager.MdiActiveDocument.Editor

    ' ----------------------------------------
    '       Initialisation du MLeaderStyle		
    ' ----------------------------------------
    Dim Mlds As MLeaderStyle = New MLeaderStyle()

    ' ----------------------------------------
    '       Creation du style "SSPRTPE"
    ' ----------------------------------------
    Dim DicName As String = "SSPRTPE"
    If SetEuEtiStyle(Mlds) Then Return CsMleader.CreateMLeaderStyle(DicName, Mlds)
  End Function

  ''' <summary>
  ''' Writes every setting of the label style onto the given MLeaderStyle, whether it is new or
  ''' opened for write. It returns True once all settings are applied, even when the label block was
  ''' not found and the style has no content. After a caught Autodesk exception, only a short
  ''' message is written and the result is the default False.
  ''' </summary>
  Private Shared Function SetEuEtiStyle(ByVal Mlds As MLeaderStyle) As Boolean

    Dim Ed As Editor = Acap.DocumentManager.MdiActiveDocument.Editor
    Try
      With Mlds
        ' ---------------------------------
        '		Définition Saisie			
        ' ---------------------------------
        .LeaderLineType = LeaderType.StraightLeader				' Ligne de Repère
        .LeaderLineWeight = LineWeight.LineWeightByBlock
        ' ACI 256 is ByLayer, so the leader line takes the colour of the layer it is drawn on.
        .LeaderLineColor = Color.FromColorIndex(ColorMethod.ByAci, 256)

        .ArrowSize = 20.0
        ' ---------------------------------                		
        '		Définition Contenu			
        ' ---------------------------------
        Dim EtiBlock As String = CsRegistre.GetRegSZ(RegRootKey.ACAD, "SSPRFPE", "EtiquetteName", "SSEtiEuPe.dwg", False)
        ' A name starting with ".." (as SSOPTPRTPE stores it with Path.Combine) is taken as relative to the application folder.
        If EtiBlock.StartsWith("..") Then
          EtiBlock = CsFileFolder.SubsPrefixToFile(EtiBlock, CsFileFolder.GetAppPath(), "..")
        End If

        Dim BlkExist As Boolean = False
        ' The block is looked up first among blocks already in the drawing (by its name: the file's name without
        ' folder and extension, as GetBlockFile names it), then loaded from file.
        Dim BlkId As ObjectId = LorbeNia.CsBlocks.GetBlockId(IO.Path.GetFileNameWithoutExtension(EtiBlock))
        If BlkId.IsValid And Not BlkId.IsErased Then
          BlkExist = True
        Else
          ' The file is loaded only when no usable block definition of that name is found in the
          ' drawing.
          BlkId = LorbeNia.CsBlocks.GetBlockFile("", EtiBlock)
          If BlkId.IsValid And Not BlkId.IsErased Then
            BlkExist = True
          Else
            ' ---------------------------------------------------------------
            '   Bloc étiquette introuvable  
            ' ---------------------------------------------------------------
            Ed.WriteMessage(vbCrLf + "*Error* " + EtiBlock + "not Found")
          End If
        End If
        ' Without the block, the style is still filled in, with no content, so leaders made from
        ' it show no label block.
        If BlkExist Then
          ' ----------------------------------------------------
          '             Il s'agit d'un Bloc
          ' ----------------------------------------------------
          .ContentType = ContentType.BlockContent
          .BlockId = BlkId
          ' ACI 0 is ByBlock for the label block's colour.
          .BlockColor = Color.FromColorIndex(ColorMethod.ByAci, 0)
          .BlockRotation = 0.0
          ' The block scale is uniform in X, Y and Z, read from EtiBlockScale (default 1.0).
          .BlockScale = New Scale3d(CsRegistre.GetRegDouble(RegRootKey.ACAD, "SSPRFPE", "EtiBlockScale", 1.0, False))

          .BlockConnectionType = BlockConnectionType.ConnectBase
        Else
          ' ----------------------------------------------------
          '             Aucun contenu
          ' ----------------------------------------------------
          .ContentType = ContentType.NoneContent
        End If
        ' ----------------------------------------------------
        '        Définitions communes            
        ' ----------------------------------------------------
        .Annotative = AnnotativeStates.True							'	Spécifie que l'objet peu être annoté
        .BreakSize = 20.0
        .DefaultMText = New MText()
        .DoglegLength = 100.0
        .EnableBlockRotation = False									  ' Ne pas Permettre la rotation du bloc
        .EnableBlockScale = True										    ' Permettre echelle du bloc
        .EnableDogleg = False
        .EnableFrameText = False
        .EnableLanding = False
        .FirstSegmentAngleConstraint = AngleConstraint.DegreesAny
        .LandingGap = 10.0
        ' Two points per leader means one straight segment from the arrow to the label.
        .MaxLeaderSegmentsPoints = 2
        ' Same EchelleEti value that the SetTpeMleader overloads pass to the jig as InsScale, so
        ' the style and the jig start from one scale.
        .Scale = CsRegistre.GetRegDouble(RegRootKey.ACAD, "SSPRFPE", "EchelleEti", 2, False)
        .SecondSegmentAngleConstraint = AngleConstraint.DegreesAny
        .TextAlignmentType = TextAlignmentType.CenterAlignment
        .TextAngleType = TextAngleType.HorizontalAngle
        .TextAttachmentType = TextAttachmentType.AttachmentMiddle
        .TextColor = Color.FromColorIndex(ColorMethod.ByAci, 256)
        .TextHeight = 50.0
      End With

      Return True

    Catch ex As Autodesk.AutoCAD.Runtime.Exception
      Ed.WriteMessage(vbCrLf + "SetEuEtiStyle *Error*")
    End Try

  End Function
End Class
