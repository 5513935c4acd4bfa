' Keeps a property set on each polyline or spline of the working AutoCAD drawing: start length,
' end length, horizontal length, total length, UR count and diameter. It also keeps an information
' record and any dependent label text in line with that set. GetProperties handles one picked
' object: it measures the object, creates default properties when none exist, shows the modal
' form, then writes the properties, the record and the labels. UpdateObjects and MajLength work on
' batches: they take type, tarif and article data from the loaded type and calibration tables and
' recompute lengths. Csp keeps the type of the last object read, so callers read Csp.ObjectType
' and Csp.TypeName right after Csp.GetAt. With Option Compare Text, the = and <> string
' comparisons ignore case.
Option Compare Text
Imports MelviBex
Imports LorbeNia
Imports Autodesk.AutoCAD.DatabaseServices
Imports TelreNex

Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports System.IO

Namespace SSAcApp
Public Class CsObjProperties

  ''' <summary>
  ''' Replaced by a new instance in GetProperties and in MajLength, and created by UpdateObjects
  ''' only if it is Nothing. GetMultiSSobjet uses it as it is, so one of those methods must run
  ''' first.
  ''' </summary>
  Private Csp As CsSymProperties
  ''' <summary>
  ''' Created once in the constructor. AsEtiquette and MajEtiquette use it to find the labels that
  ''' depend on an object.
  ''' </summary>
  Private Dep As CsSymDependency

  ''' <summary>
  ''' These label names serve as keys for PrpColl.Key lookups. NewProperty also uses them as
  ''' registry value names for the held values.
  ''' </summary>
  Public Const LGDEPART_LABELNAME As String = "LDEPART"
  Public Const LGFIN_LABELNAME As String = "LFIN"
  Public Const LGHORIZONTAL_LABELNAME As String = "LHORIZONTAL"
  Public Const LGTOTALE_LABELNAME As String = "LTOTALE"
  Public Const UR_LABELNAME As String = "UR"
  Public Const DIAMETRE_LABELNAME As String = "DIEXT"

  Public Sub New()
    MyBase.New()
    Dep = New CsSymDependency
    ' Loads the data tables only when the shared data server reports that they are not loaded yet.
    ' FillDatas returns a result, but it is ignored here.
    If ObjAcDatasServer.DatasLoaded = False Then FillDatas()
  End Sub
#Region "Properties"
  Public Sub GetProperties(ByVal EditMode As Boolean, ByVal DefaultTypeName As String)
    Dim ObjId As ObjectId
    Dim LgLineaire As Double
    Dim ScaleFactor As Double
    ' The scale factor is read once, before selection. Each length is divided by 1000 ×
    ' ScaleFactor and rounded to 2 decimals. For example, a length of 25000 with factor 2 gives
    ' 12.5.
    ScaleFactor = CsAcFunctions.GetScaleFactor()
    Try
      ' GetSSobjet returns ObjectId.Null for no pick or an erased pick. The whole body is then
      ' skipped, and only the form disposal at the end runs.
      ObjId = GetSSobjet()
      If ObjId.IsValid = True And ObjId.IsNull = False Then
        CsGetEntity.Highlight(ObjId, True)
        Using trans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
          Try
            Dim ent As Entity = trans.GetObject(ObjId, OpenMode.ForRead, False)
            ' Only a Polyline or a Spline gets a measured length. Any other entity type, or a
            ' runtime exception while reading, leaves LgLineaire at 0.
            If TypeOf ent Is Polyline Then
              LgLineaire = Math.Round(CsPolyline.GetLwLength(trans.GetObject(ObjId, OpenMode.ForRead, False)) / (1000 * ScaleFactor), 2)
            End If
            If TypeOf ent Is Spline Then
              LgLineaire = Math.Round(CsSpline.GetSplineLength(trans.GetObject(ObjId, OpenMode.ForRead, False)) / (1000 * ScaleFactor), 2)
            End If
            trans.Commit()
          Catch Ex As Autodesk.AutoCAD.Runtime.Exception
            LgLineaire = 0
          End Try
        End Using

        ' The form is created only when none exists. It is disposed and set to Nothing at the end,
        ' so each call starts with a fresh form.
        If ObjCFProperties Is Nothing Then ObjCFProperties = New CFObjProperties

        ObjCFProperties.DataSetAcDatas = ObjAcDatasServer.DataSetDatas
        ' If the requested type is not in the table, a fixed fallback name is written to the
        ' registry and looked up. If that also fails, the registry value is emptied and the sub
        ' exits, though the Finally block still removes the highlight.
        Dim DefaultObjectType As DsAcDatas.Prp_ObjectTypeRow = ObjCFProperties.GetTypeName(DefaultTypeName)
        If DefaultObjectType Is Nothing Then
          CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES", "TypeName", "TUBE PEX SSIGE")
          DefaultObjectType = ObjCFProperties.GetTypeName("TUBE PEX SSIGE")
          If DefaultObjectType Is Nothing Then
            MessageBox.Show("Type par défaut : " & DefaultTypeName & " non valide !.", "Erreur de Type", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES", "TypeName", "")
            Exit Sub
          End If
        End If

        Csp = New CsSymProperties
        ' Csp.ObjectType and Csp.TypeName now hold the stored type of this object. For a new
        ' object they are overwritten below with the default type.
        Dim PrpColl As PropertiesColl = Csp.GetAt(ObjId)
        Dim ItemInfos As InformationItem = Csp.GetSymInfos(ObjId)
        ' An empty collection means the object has no properties yet. A default set is then built
        ' from the measured length, and it cannot have labels yet. An existing object is checked
        ' for dependent labels instead.
        If PrpColl.Count = 0 Then
          Dim PrpCollAdd As PropertiesColl = NewProperty(LgLineaire, "SSOBJPROPERTIES")
          With Csp
            .ObjectType = DefaultObjectType.ObjectType
            .TypeName = DefaultObjectType.TypeName
            PrpColl = .AddProperties(PrpCollAdd)
          End With
          ObjCFProperties.IsNew = True
          ObjCFProperties.AsEtiquette = False
        Else
          ObjCFProperties.IsNew = False
          ObjCFProperties.AsEtiquette = AsEtiquette(ObjId)
        End If
        ' Values are read by label, not by index. The total is recomputed from the length just
        ' measured, not taken from the stored total. For example, 12.5 + 1.2 + 0.8 gives 14.5.
        ObjCFProperties.LgDepart = PrpColl.Key(LGDEPART_LABELNAME).Data
        ObjCFProperties.LgFin = PrpColl.Key(LGFIN_LABELNAME).Data
        ObjCFProperties.LgHorizontal = LgLineaire
        ObjCFProperties.LgTotale = LgLineaire + ObjCFProperties.LgDepart + ObjCFProperties.LgFin
        ObjCFProperties.UR = PrpColl.Key(UR_LABELNAME).Data
        ObjCFProperties.Diamètre = PrpColl.Key(DIAMETRE_LABELNAME).Data.ToString
        ' FirstDiamètre, and Tarif further down, always come from the default type, even when the
        ' object already stores a different type.
        ObjCFProperties.FirstDiamètre = DefaultObjectType.FirstDiamètre
        ObjCFProperties.ObjectType = Csp.ObjectType
        ObjCFProperties.TypeName = Csp.TypeName
        If ItemInfos IsNot Nothing Then
          ObjCFProperties.Tarif = DefaultObjectType.Tarif
          ObjCFProperties.NoArticle = ItemInfos.NoArticle
        Else
          ' A missing information record on an existing object can be rebuilt through
          ' UpdateObjects with a one-item collection. New objects get their record when the user
          ' confirms with OK.
          If ObjCFProperties.IsNew = False Then
            Dim Reponse As DialogResult = MessageBox.Show("Une erreur c'est produite sur les informations de cet objet !." & vbCrLf & _
                                                         "Voulez-vous corriger le problème ?.", _
                                                          "Erreur", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If Reponse = DialogResult.Yes Then
              Dim IdColl As New ObjectIdCollection
              IdColl.Add(ObjId)
              Me.UpdateObjects(IdColl)
            End If
          End If
        End If
        ' The form is shown again with the same PrpColl until it returns OK or Cancel. Retry, and
        ' any other result, leads to another pass; the BtnResult cases do nothing.
        Do
          ObjCFProperties.PrpColl = PrpColl
          ObjCFProperties.DialogResult = Windows.Forms.DialogResult.None
          Application.ShowModalDialog(ObjCFProperties)
          Select Case ObjCFProperties.DialogResult
            Case Windows.Forms.DialogResult.Retry
              Select Case ObjCFProperties.BtnResult
                Case ObpBtnResult.OBP_BTN_CANCEL
                Case ObpBtnResult.OBP_BTN_CLOSE
              End Select
            Case Windows.Forms.DialogResult.OK                         ' Form Confirmation
              ' Both branches write the properties and the information record. Only existing
              ' objects also get their labels rewritten, because a new object has no dependents
              ' yet.
              If ObjCFProperties.IsNew = True Then
                Csp.SetAt(ObjId, PrpColl)
                UpdateSymInformations(ObjId, PrpColl, ObjCFProperties.Tarif, ObjCFProperties.NoArticle, ObjCFProperties.ObjectType, ObjCFProperties.TypeName)
              Else
                Csp.SetAt(ObjId, PrpColl)       ' Write datas on Object Properties
                UpdateSymInformations(ObjId, PrpColl, ObjCFProperties.Tarif, ObjCFProperties.NoArticle, ObjCFProperties.ObjectType, ObjCFProperties.TypeName)
                MajEtiquette(ObjId, PrpColl, ObjCFProperties.ObjectType)
              End If
          End Select
        Loop While ObjCFProperties.DialogResult <> Windows.Forms.DialogResult.OK And ObjCFProperties.DialogResult <> Windows.Forms.DialogResult.Cancel
      End If
    Catch Ex As Autodesk.AutoCAD.Runtime.Exception
      MessageBox.Show("Erreur de propriété" & vbCrLf & _
                      Ex.Message, "Propriétés", MessageBoxButtons.OK, MessageBoxIcon.Error)
    Finally
      If ObjId.IsValid = True And ObjId.IsNull = False Then CsGetEntity.Highlight(ObjId, False)
    End Try
    ' This disposal runs after the Try block, but it is not reached when the sub exits early.
    If ObjCFProperties IsNot Nothing Then ObjCFProperties.Dispose()
    ObjCFProperties = Nothing
  End Sub
  ''' <summary>
  ''' Copies display settings onto the target entity according to registry options under
  ''' SSOBJPROPERTIES\ETIQUETTE. Nothing happens unless both ids are valid and non-null.
  ''' </summary>
  Public Sub SetProperties(ObjIdSource As ObjectId, ObjIdCible As ObjectId)
    Dim LineTypeId As ObjectId
    Dim LtLayerZero As Integer
    Dim LtSourceEntity As Integer
    Dim ColorLayerZero As Integer
    Dim ColorSourceEntity As Integer

    If ObjIdSource.IsValid = True And ObjIdSource.IsNull = False And ObjIdCible.IsValid = True And ObjIdCible.IsNull = False Then
      LtLayerZero = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "LineType", 0)
      ' LineType: 0 means BYLAYER and 1 means CONTINUOUS, each trying a second linetype name if
      ' the first lookup fails. 2 copies the source linetype. Any other value leaves the linetype
      ' as it is.
      Select Case LtLayerZero
        Case 0  '--- BYLAYER
          LineTypeId = CsLineType.GetLineType("BYLAYER") : If LineTypeId.IsValid = True And LineTypeId.IsNull = False Then
            CsLineType.SetEntLineTypeId(ObjIdCible, LineTypeId)
          Else
            LineTypeId = CsLineType.GetLineType("DUCALQUE") : If LineTypeId.IsValid = True And LineTypeId.IsNull = False Then
              CsLineType.SetEntLineTypeId(ObjIdCible, LineTypeId)
            End If
          End If
        Case 1 '--- CONTINUOUS
          LineTypeId = CsLineType.GetLineType("CONTINUOUS") : If LineTypeId.IsValid = True And LineTypeId.IsNull = False Then
            CsLineType.SetEntLineTypeId(ObjIdCible, LineTypeId)
          Else
            LineTypeId = CsLineType.GetLineType("CONTINU") : If LineTypeId.IsValid = True And LineTypeId.IsNull = False Then
              CsLineType.SetEntLineTypeId(ObjIdCible, LineTypeId)
            End If
          End If
        Case 2  '--- BY SELECTED ENTITY
          CsLineType.SetEntLTypeIdToLTypeId(ObjIdSource, ObjIdCible)
      End Select
      ' Color: 0 sets ByLayer and 1 copies the source color. Any other value changes nothing.
      ColorLayerZero = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "Color", 0)
      Select Case ColorLayerZero
        Case 0  '---BYLAYER
          CsColor.SetEntColor(ObjIdCible, AcColorIndex.BYLAYER)
        Case 1  '--- BY SELECTED ENTITY
          CsColor.SetEntColorToColor(ObjIdSource, ObjIdCible)
      End Select

      ' Layer defaults to 1, which copies the source layer. 0 puts the target on the current
      ' layer.
      LtLayerZero = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "Layer", 1)
      Select Case LtLayerZero
        Case 0  '----- Layer Current
          CsLayers.SetEntLayerCurrent(ObjIdCible)
        Case 1  '----- Layer Source
          CsLayers.SetEntLayerIdToLayerId(ObjIdSource, ObjIdCible)
      End Select

    End If

  End Sub
  ''' <summary>
  ''' Builds six items in a fixed order: start, end, horizontal, total, UR and diameter. The
  ''' index-based readers elsewhere treat items 100–105 in that same order.
  ''' </summary>
  Public Function NewProperty(ByVal LwLenght As Double, ByVal REG_SECTION As String) As PropertiesColl
    NewProperty = New PropertiesColl
    Dim NvPrp As PropertiesItem
    ' When OptHoldValues is true, start, end, UR and diameter take the last values stored under
    ' their label names in the REG_SECTION registry key. Otherwise they are 0.
    Dim BooHoldValues As Boolean = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION, "OptHoldValues", False)

    NvPrp = New PropertiesItem
    If BooHoldValues = True Then
      ' The stored start and end lengths are text values, converted with CDbl using the current
      ' culture.
      NvPrp.Data = CDbl(CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION, LGDEPART_LABELNAME, "0"))
    Else
      NvPrp.Data = 0
    End If
    NvPrp.DataType = Autodesk.AutoCAD.DatabaseServices.DxfCode.ExtendedDataReal ' 10=Point 40=Double 70=integer
    NvPrp.Label = LGDEPART_LABELNAME
    ' The format has sections for positive, negative and zero values. So 12.5 shows as "12.5",
    ' while 0 and any negative value show as "-".
    NvPrp.DataFormat = "{0:#.##;-;-}"
    NewProperty.Add(NvPrp)

    NvPrp = New PropertiesItem
    If BooHoldValues = True Then
      NvPrp.Data = CDbl(CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION, LGFIN_LABELNAME, "0"))
    Else
      NvPrp.Data = 0
    End If
    NvPrp.DataType = Autodesk.AutoCAD.DatabaseServices.DxfCode.ExtendedDataReal ' 10=Point 40=Double 70=integer
    NvPrp.Label = LGFIN_LABELNAME
    NvPrp.DataFormat = "{0:#.##;-;-}"
    NewProperty.Add(NvPrp)

    NvPrp = New PropertiesItem
    NvPrp.Data = LwLenght
    NvPrp.DataType = Autodesk.AutoCAD.DatabaseServices.DxfCode.ExtendedDataReal ' 10=Point 40=Double 70=integer
    NvPrp.Label = LGHORIZONTAL_LABELNAME
    NvPrp.DataFormat = "{0:#.##;-;-}"
    NewProperty.Add(NvPrp)

    NvPrp = New PropertiesItem
    ' Horizontal and total both start at the measured length. Start and end are not added here;
    ' GetProperties adds them when it fills the form.
    NvPrp.Data = LwLenght
    NvPrp.DataType = Autodesk.AutoCAD.DatabaseServices.DxfCode.ExtendedDataReal ' 10=Point 40=Double 70=integer
    NvPrp.Label = LGTOTALE_LABELNAME
    NvPrp.DataFormat = "{0:#.##;-;-}"
    NewProperty.Add(NvPrp)

    NvPrp = New PropertiesItem
    If BooHoldValues = True Then
      NvPrp.Data = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION, UR_LABELNAME, 0)
    Else
      NvPrp.Data = 0
    End If
    ' UR is the only integer item. Its format shows whole numbers, for example 3 shows as "3" and
    ' 0 as "-".
    NvPrp.DataType = Autodesk.AutoCAD.DatabaseServices.DxfCode.ExtendedDataInteger32 ' 10=Point 40=Double 70=integer
    NvPrp.Label = UR_LABELNAME
    NvPrp.DataFormat = "{0:#;-;-}"
    NewProperty.Add(NvPrp)

    NvPrp = New PropertiesItem
    If BooHoldValues = True Then
      NvPrp.Data = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION, DIAMETRE_LABELNAME, 0)
    Else
      NvPrp.Data = 0
    End If
    ' The diameter is read as a registry DWORD but stored as a real. It is shown with at most one
    ' decimal.
    NvPrp.DataType = Autodesk.AutoCAD.DatabaseServices.DxfCode.ExtendedDataReal ' 10=Point 40=Double 70=integer
    NvPrp.Label = DIAMETRE_LABELNAME
    NvPrp.DataFormat = "{0:#.#;-;-}"
    NewProperty.Add(NvPrp)
  End Function

  ''' <summary>
  ''' Gives the block reference the color and layer of the polyline. Returns True after commit;
  ''' after a runtime exception it aborts and returns the default False.
  ''' </summary>
  Private Function SetAcProperties(ByVal ObjId As ObjectId, ByVal ObjIdEti As ObjectId) As Boolean
    Dim Db As Database = HostApplicationServices.WorkingDatabase()
    Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

    Using Trans As Transaction = Db.TransactionManager.StartTransaction()
      Try
        Dim Ent As Polyline = Trans.GetObject(ObjId, OpenMode.ForWrite, False)
        Dim Eti As BlockReference = Trans.GetObject(ObjIdEti, OpenMode.ForWrite, False)
        Eti.Color = Ent.Color
        Eti.Layer = Ent.Layer
        Trans.Commit()
        Return True
      Catch Ex As Autodesk.AutoCAD.Runtime.Exception
        Trans.Abort()
      End Try
    End Using

  End Function
  Public Sub MajLength(ByVal ObjId As ObjectId, ByVal Message As Boolean)
    Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
    Try
      ' Objects typed "SELREVEL"/"SSBwSol" are left untouched, as are erased and null ids.
      If ObjId.IsValid = True And ObjId.IsNull = False And ObjId.IsErased = False AndAlso CsXrecord.IsSSobjectType(ObjId, "SELREVEL", "SSBwSol") = False Then
        Dim ItemInfos As InformationItem
        Dim LwLenght As Double

        Dim PrpColl As New PropertiesColl
        Dim PrpItem As New PropertiesItem
        Using Trans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
          Try
            ' If measuring fails, the error is reported and the length stays 0. The update below
            ' still runs with that 0.
            LwLenght = 0
            Dim ent As Entity = Trans.GetObject(ObjId, OpenMode.ForRead, False)
            If TypeOf ent Is Polyline Then
              ' As in GetProperties, this length is divided by 1000 and by the drawing scale
              ' factor.
              LwLenght = Math.Round(CsPolyline.GetLwLength(Trans.GetObject(ObjId, OpenMode.ForRead, False)) / (1000 * CsAcFunctions.GetScaleFactor()), 2)
            End If
            If TypeOf ent Is Spline Then
              LwLenght = Math.Round(CsSpline.GetSplineLength(Trans.GetObject(ObjId, OpenMode.ForRead, False)) / (1000 * CsAcFunctions.GetScaleFactor()), 2)
            End If
            Trans.Commit()
          Catch Ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "*Erreur MajLength")

          End Try
        End Using
        Csp = New CsSymProperties
        PrpColl = Csp.GetAt(ObjId)
        If PrpColl.Count > 0 Then
          ' Only collections with more than 100 items are updated, using indexes 100–103. For
          ' example, start 1.2, end 0.8 and new length 12.5 give a stored total of 14.5.
          If PrpColl.Count > 100 Then
            Dim Hd As Double = PrpColl.Item(100).Data
            Dim Hf As Double = PrpColl.Item(101).Data

            PrpItem = PrpColl.Item(102)
            PrpItem.Data = LwLenght
            PrpColl.Item(102) = PrpItem

            Dim PrpL = LwLenght + Hd + Hf
            PrpItem = PrpColl.Item(103)
            PrpItem.Data = PrpL
            PrpColl.Item(103) = PrpItem
            ' The whole property set is cleared and then written back with the two changed items.
            Csp.ClearProperties(ObjId)
            Csp.SetAt(ObjId, PrpColl)

            If Message = True Then
              Ed.WriteMessage(vbCrLf & "Nouvelle Longueur Totale = " & PrpL.ToString)
            End If
          End If
        End If

        ' The information record is changed only when it already exists. Its quantity is set to
        ' the total length.
        ItemInfos = CsSymInformations.GetInformations(ObjId)
        If ItemInfos IsNot Nothing AndAlso PrpColl.Count > 100 Then
          ItemInfos.Qte = PrpColl.Item(103).Data
          ItemInfos.PrpLongueur = PrpColl.Item(102).Data
          ItemInfos.PrpLtotal = PrpColl.Item(103).Data

          CsSymInformations.ClearInformation(ObjId, True)
          CsSymInformations.SetInformations(ObjId, ItemInfos)
        End If
      End If

    Catch Ex As Autodesk.AutoCAD.Runtime.Exception
      Ed.WriteMessage(vbCrLf & "*Error MajLength*")
    End Try

  End Sub
  ''' <summary>
  ''' A Nothing collection is skipped. Each object gets its own Try block, so one failure does not
  ''' stop the rest.
  ''' </summary>
  Public Sub MajLength(ByVal ObjIdColl As ObjectIdCollection, ByVal Message As Boolean)
    Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
    Dim ObjId As ObjectId

    If Not ObjIdColl Is Nothing Then
      For Each ObjId In ObjIdColl
        MajLength(ObjId, Message)
      Next
    End If
  End Sub


  ''' <summary>
  ''' Mise à jour de l'étiquette (Label / Texte)
  ''' </summary>
  ''' <param name="ObjId"></param>
  ''' <param name="PrpColl"></param>
  ''' <remarks></remarks>
  Public Sub MajEtiquette(ByVal ObjId As ObjectId, ByVal PrpColl As PropertiesColl, ByVal ObjectType As String)
    ' All dependents are handled in one transaction. A runtime exception skips the commit, so none
    ' of the label changes are kept.
    Dim DepArray As New ArrayList
    DepArray = Dep.GetDependency(ObjId)

    If DepArray.Count > 0 Then
      Using Trans0 As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
        Dim Index As Integer
        Try
          For Index = 0 To DepArray.Count - 1
            Dim ObjItem As ObjectId = DepArray(Index)
            If ObjItem.IsValid = True And ObjItem.IsErased = False Then
              Dim Eti As DBObject = Trans0.GetObject(ObjItem, OpenMode.ForWrite, False)
              Dim UR As String = PrpColl.Item(104).Data.ToString
              Dim Dxt As String = PrpColl.Item(105).Data.ToString
              ' Text parts: first the registry prefix for the object type, then " <diameter>mm"
              ' when IncludeDiam is 1 (the default). Then " (<UR>UR)" is added when UR is above 0
              ' and IncludeUR is 1. For example, prefix P, diameter 20 and UR 3 give "P 20mm
              ' (3UR)".
              Dim Regense As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, Path.Combine("SSOBJPROPERTIES", ObjectType), "Prefixe", String.Empty)
              Dim RegenseDxt As Integer = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, Path.Combine("SSOBJPROPERTIES", ObjectType), "IncludeDiam", 1)
              If RegenseDxt = 1 Then
                Regense &= " " & Dxt & "mm"
              End If
              If CInt(UR) > 0 And CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, Path.Combine("SSOBJPROPERTIES", ObjectType), "IncludeUR", 1) = 1 Then
                Regense &= " (" & UR & "UR" & ")"
              End If
              ' Only MLeader and MText dependents get new text. Other dependent types are opened
              ' for write but left unchanged.
              If TypeOf Eti Is MLeader Then
                Dim MlEti As MLeader = Eti
                Dim Mt As MText = MlEti.MText
                Mt.Contents = Regense
                MlEti.MText = Mt
              End If
              If TypeOf Eti Is MText Then
                Dim MtEti As MText = Eti
                MtEti.Contents = Regense
              End If
            End If
          Next
          Trans0.Commit()
        Catch Ex As Autodesk.AutoCAD.Runtime.Exception
          Application.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbCrLf & "*Error MajEtiquette* " & Ex.Message)
        End Try
      End Using
    End If
  End Sub

#End Region

#Region "Traitement Groupe"
  Private Function AsEtiquette(ByVal ObjId As ObjectId) As Boolean
    ' Returns True only for a live object with at least one dependency. Every other path ends the
    ' function with the default False.
    If ObjId.IsValid = True And ObjId.IsErased = False And ObjId.IsEffectivelyErased = False Then
      Dim ItemInfos As InformationItem
      Dim DepArray As New ArrayList
      DepArray = Dep.GetDependency(ObjId)
      If DepArray.Count > 0 Then
        Return True
      End If
    End If

  End Function
  Private Function GetSSobjet() As ObjectId
    ' Erased picks become ObjectId.Null, so callers only need to test IsNull and IsValid.
    Dim ObjId As ObjectId = CsGetEntity.GetPolyOrSpline("" & vbCrLf & "Sélectionnez un Objet SELREVEL ,une Polyligne ou une Spline : ", True)
    If ObjId.IsValid = True And ObjId.IsErased = False And ObjId.IsEffectivelyErased = False Then
      Return ObjId
    Else
      Return ObjectId.Null
    End If
  End Function
  Private Function GetSSobjets() As ObjectIdCollection
    ' The selection is returned as it is, without the erased-object filter used for single picks.
    Return CsGetEntity.GetPolyOrSplines("" & vbCrLf & "Sélectionnez des Objets SELREVEL ,Polylignes ou Splines : ")
  End Function
  ''' <summary>
  ''' Returns the sum of item 104 (UR) over the selected objects that pass the filters. For example,
  ''' two objects with UR 2 and 3 give 5. NbTubeSel is incremented, never reset, so it adds to the
  ''' value the caller passes in.
  ''' </summary>
  Private Function GetMultiSSobjet(ByVal IdemLayer As Boolean, ByVal LayerName As String, ByRef NbTubeSel As Integer) As Integer
    Dim ObjIdColSel As New ObjectIdCollection
    Dim ObjIdColFilt As New ObjectIdCollection
    Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

    Dim ObjId As ObjectId
    Dim LayName As String
    Dim PrpColl As PropertiesColl
    Dim Index As Integer
    Dim NoArticle As Integer            'La notion d'Object traité représente le groupe d'objets identiques ou Idem Layer.
    Try
      '------ Number of Articles
      ObjIdColSel = CsGetEntity.GetSelection("" & vbCrLf & "Sélectionnez un ou plusieurs Objet SELREVEL : ")
      If ObjIdColSel.Count > 0 Then
        For Each ObjId In ObjIdColSel
          Dim TypeName = New ArrayList
          TypeName.Add("SSTbEuPe")
          ' An object is kept only when it is tagged with the application name and matches the one
          ' type name in the list.
          If CsXrecord.IsSSobject(ObjId, "SELREVEL", TypeName) = True Then
            Using LayTrans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
              LayName = DirectCast(LayTrans.GetObject(ObjId, OpenMode.ForRead, False), Entity).Layer
              LayTrans.Commit()
            End Using
            ' The Contains test keeps an object picked twice from being counted twice.
            If ObjIdColFilt.Contains(ObjId) = True Then
            Else
              If IdemLayer = True Then
                ' Under Option Compare Text this layer test ignores case, so "Tubes" matches
                ' "TUBES".
                If LayName = LayerName Then
                  ObjIdColFilt.Add(ObjId)
                  NbTubeSel += 1
                End If
              Else
                ObjIdColFilt.Add(ObjId)
                NbTubeSel += 1
              End If
            End If
          End If
        Next
        ' An object with no properties adds nothing to the sum. A runtime exception anywhere makes
        ' the result 0.
        For Index = 0 To ObjIdColFilt.Count - 1
          ObjId = ObjIdColFilt.Item(Index)
          PrpColl = Csp.GetAt(ObjId)
          If PrpColl.Count > 0 Then
            NoArticle = NoArticle + CInt(PrpColl.Item(104).Data)
          End If
        Next
      End If
      Return NoArticle
    Catch Ex As Autodesk.AutoCAD.Runtime.Exception
      Return 0
    End Try
  End Function
  Public Sub UpdateObjects(ByVal idCols As ObjectIdCollection)
    Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
    Dim Db As Database = HostApplicationServices.WorkingDatabase
    Dim ObjId As ObjectId
    Dim PrpColl As PropertiesColl
    Dim ItemInfos As InformationItem

    Dim ObjectType As String
    Dim TypeName As String
    Dim Dxt As String
    Dim Tarif As String = String.Empty
    Dim NoArticle As String = String.Empty
    Dim MaxCount As Integer
    Dim BooDeleteSym As Boolean

    Dim ScaleFactor As Double
    Try
      ScaleFactor = CsAcFunctions.GetScaleFactor()
      If Csp Is Nothing Then Csp = New CsSymProperties
      '--------- Find diamètre ----------
      ObjectType = String.Empty
      TypeName = String.Empty
      Dxt = String.Empty
      Tarif = String.Empty
      NoArticle = String.Empty
      ' Only objects with more than 100 property items are processed. Others are skipped and not
      ' counted in MaxCount.
      For Each ObjId In idCols
        BooDeleteSym = False
        ItemInfos = CsSymInformations.GetInformations(ObjId)
        PrpColl = Csp.GetAt(ObjId)
        If PrpColl.Count > 0 AndAlso PrpColl.Count > 100 Then
          ObjectType = Csp.ObjectType
          TypeName = Csp.TypeName
          Dxt = PrpColl.Key(DIAMETRE_LABELNAME).Data.ToString
          '--------- find tarif and ObjectType --------
          Dim TypeObjet As DsAcDatas.Prp_ObjectTypeRow = GetTblObjectType(TypeName) ' Return Nothing if not found
          ' If the stored type name is unknown, the first row of the stored object type is used.
          ' Items 1 to 3 are then rewritten with the new type and name. If no row matches either,
          ' both the properties and the record are removed.
          If TypeObjet Is Nothing Then
            TypeObjet = GetFirstTypeName(ObjectType)
            If TypeObjet Is Nothing Then
              BooDeleteSym = True
            Else
              ObjectType = TypeObjet.ObjectType
              TypeName = TypeObjet.TypeName
              Tarif = TypeObjet.Tarif
              PrpColl.Item(1).Data = ObjectType
              PrpColl.Item(2).Data = ""
              PrpColl.Item(3).Data = TypeName
              Csp.ClearProperties(ObjId)
              Csp.SetAt(ObjId, PrpColl)
            End If
          Else
            Tarif = TypeObjet.Tarif
          End If
          '--------- find article number --------
          NoArticle = GetNoArticle(TypeName, Dxt)
          ' The article is looked up by type name and diameter. When no match is found, the fixed
          ' placeholder "999.999" is stored.
          If NoArticle = String.Empty Then NoArticle = "999.999"
          If BooDeleteSym = True Then
            CsSymInformations.ClearInformation(ObjId, True)
            Csp.ClearProperties(ObjId)
          Else
            ' An existing record only gets new type, tarif and article values. A missing record is
            ' built from properties 100–105, and the labels are refreshed only in that case.
            If ItemInfos IsNot Nothing Then
              ItemInfos.ObjectType = ObjectType
              ItemInfos.Tarif = Tarif
              ItemInfos.NoArticle = NoArticle
              CsSymInformations.ClearInformation(ObjId, True)
              CsSymInformations.SetInformations(ObjId, ItemInfos)
              MaxCount += 1
            Else
              ItemInfos = New InformationItem
              ItemInfos.ObjectType = ObjectType
              ItemInfos.Tarif = Tarif
              ItemInfos.NoArticle = NoArticle
              ItemInfos.PrpDiamètre = Dxt
              ItemInfos.PrpHdépart = PrpColl.Item(100).Data
              ItemInfos.PrpHfin = PrpColl.Item(101).Data
              ItemInfos.PrpLongueur = PrpColl.Item(102).Data
              ItemInfos.PrpLtotal = PrpColl.Item(103).Data
              ItemInfos.Qte = PrpColl.Item(103).Data
              ItemInfos.Handle = ObjId.Handle.Value
              CsSymInformations.SetInformations(ObjId, ItemInfos)
              MajEtiquette(ObjId, PrpColl, ObjectType)
              MaxCount += 1
            End If
          End If
        End If
      Next
      ' The lengths of every id in the collection are recomputed afterwards, including objects
      ' skipped above.
      Ed.WriteMessage(vbCrLf & " Mis à jour des longueurs ...")
      MajLength(idCols, False)
      Ed.WriteMessage(vbCrLf & MaxCount.ToString & " Object(s) sur " & idCols.Count.ToString & " Mis à jour.")
    Catch Ex As Autodesk.AutoCAD.Runtime.Exception
      Ed.WriteMessage(vbCrLf & "*Error UpdateObjects* " & Ex.Message)
    Finally
      ' Removes any highlight that GetProperties or a caller put on the objects.
      If idCols.Count > 0 Then CsGetEntity.Highlight(idCols, False)
    End Try
  End Sub
#End Region

#Region "Get infos"
  Private Function GetTblObjectType(ByVal TypeName As String) As DsAcDatas.Prp_ObjectTypeRow
    Dim er As DsAcDatas.Prp_ObjectTypeRow = Nothing
    Try
      ' Rows.Find searches the table's primary key. An empty name, an empty table or an unknown
      ' name gives Nothing.
      If TypeName <> "" AndAlso ObjAcDatasServer.DataSetDatas.Prp_ObjectType IsNot Nothing AndAlso ObjAcDatasServer.DataSetDatas.Prp_ObjectType.Count > 0 Then
        er = ObjAcDatasServer.DataSetDatas.Prp_ObjectType.Rows.Find(TypeName)
      End If
    Catch Ex As Autodesk.AutoCAD.Runtime.Exception
      er = Nothing
    End Try
    Return er
  End Function
  Public Function GetObjectTarif(ByVal TypeName As String) As String
    ' "SELREVEL" is returned when the name is empty, the table is empty, or the type is unknown. An
    ' unknown type also shows a message.
    Dim Tarif As String = "SELREVEL"
    Dim ObjectType As DsAcDatas.Prp_ObjectTypeRow = Nothing
    Try
      If TypeName <> "" AndAlso ObjAcDatasServer.DataSetDatas.Prp_ObjectType IsNot Nothing AndAlso ObjAcDatasServer.DataSetDatas.Prp_ObjectType.Count > 0 Then
        ObjectType = ObjAcDatasServer.DataSetDatas.Prp_ObjectType.Rows.Find(TypeName)
        If ObjectType IsNot Nothing Then
          Tarif = ObjectType.Tarif
        Else
          MessageBox.Show("Le Type d'objet " & TypeName & " n'existe pas !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
      End If
    Catch Ex As Autodesk.AutoCAD.Runtime.Exception
    End Try
    Return Tarif
  End Function
  Public Function GetPrefixObjectType(ByVal TypeName As String) As String
    Dim Prefix As String = String.Empty
    Try
      ' An empty name or an empty table gives an empty prefix. A name missing from a non-empty
      ' table gives "SSOBJECT".
      If TypeName <> "" AndAlso ObjAcDatasServer.DataSetDatas.Prp_ObjectType IsNot Nothing AndAlso ObjAcDatasServer.DataSetDatas.Prp_ObjectType.Count > 0 Then
        Dim TypeRow As DataRow = ObjAcDatasServer.DataSetDatas.Prp_ObjectType.Rows.Find(TypeName)
        If TypeRow IsNot Nothing Then
          Prefix = DirectCast(TypeRow, DsAcDatas.Prp_ObjectTypeRow).Prefix
        Else
          Prefix = "SSOBJECT"
        End If
      End If
    Catch Ex As Autodesk.AutoCAD.Runtime.Exception
    End Try
    Return Prefix
  End Function
  Public Function GetNoArticle(ByVal TypeName As String, ByVal Diamètre As String) As String
    Dim NoArticle As String = String.Empty
    Try
      If TypeName <> "" AndAlso ObjAcDatasServer.DataSetDatas.Prp_Calibrage IsNot Nothing AndAlso ObjAcDatasServer.DataSetDatas.Prp_Calibrage.Count > 0 Then
        ' Prp_Calibrage is searched on a two-part key of type name and diameter text. The result
        ' is empty when no row matches.
        Dim Keys(1) As Object
        Keys(0) = TypeName : Keys(1) = Diamètre
        Dim Row As DataRow = ObjAcDatasServer.DataSetDatas.Prp_Calibrage.Rows.Find(Keys)
        If Row IsNot Nothing Then NoArticle = Row("NoArticle").ToString
      End If
    Catch Ex As Autodesk.AutoCAD.Runtime.Exception
      NoArticle = String.Empty
    End Try
    Return NoArticle
  End Function
  Public Function GetFirstTypeName(ByVal ObjectType As String) As DsAcDatas.Prp_ObjectTypeRow
    Dim Row As DsAcDatas.Prp_ObjectTypeRow = Nothing
    Try
      If ObjectType <> "" AndAlso ObjAcDatasServer.DataSetDatas.Prp_ObjectType IsNot Nothing AndAlso ObjAcDatasServer.DataSetDatas.Prp_ObjectType.Count > 0 Then
        ' Single quotes are doubled for the DataTable.Select expression. For example, O'X becomes
        ' 'O''X'.
        Dim filter As String = "ObjectType='" & ObjectType.Replace("'", "''") & "'"
        Dim Rows As DsAcDatas.Prp_ObjectTypeRow() = ObjAcDatasServer.DataSetDatas.Prp_ObjectType.Select(filter)
        If Rows.Length > 0 Then
          Row = Rows(0)
          ' The first row is the default choice. A later row wins if its TypeName contains the
          ' marker text; String.Contains here is case-sensitive, whatever Option Compare Text
          ' says.
          For Each TypeNameRow As DsAcDatas.Prp_ObjectTypeRow In Rows
            If TypeNameRow.TypeName.Contains("SSIGE") Then
              Row = TypeNameRow
              Exit For
            End If
          Next
        End If
      End If
    Catch Ex As Autodesk.AutoCAD.Runtime.Exception
      Row = Nothing
    End Try
    Return Row
  End Function

#End Region

#Region "Get datas"

  Public Function GetObjTexte(ByVal ObjId As ObjectId) As String
    Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
    Dim Regense As String = String.Empty
    ' A second CsObjProperties instance is created only to read the type prefix. Its constructor
    ' may also load the data tables.
    Dim CsObj As New CsObjProperties
    Try
      If ObjId.IsValid Then
        Dim Csp As New CsSymProperties
        Dim PrpColl As PropertiesColl = Csp.GetAt(ObjId)
        If PrpColl.Count > 0 Then
          Dim ObjectType As String = Csp.ObjectType
          Dim Typename As String = Csp.TypeName
          ' The text follows the MajEtiquette pattern, but the prefix comes from the type table,
          ' not from the registry. UR is tested as a Double here rather than an Integer.
          Regense = CsObj.GetPrefixObjectType(Typename)
          Dim RegenseDxt As Integer = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, Path.Combine("SSOBJPROPERTIES", ObjectType), "IncludeDiam", 1)
          If RegenseDxt = 1 Then
            Regense &= " " & PrpColl.Item(105).Data.ToString & "mm"
          End If
          If CDbl(PrpColl.Item(104).Data) > 0 And CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, Path.Combine("SSOBJPROPERTIES", ObjectType), "IncludeUR", 1) = 1 Then
            Regense &= " (" & PrpColl.Item(104).Data.ToString & "UR" & ")"
          End If
        Else
          Regense = ""
        End If
      Else
        Regense = ""
      End If
    Catch Ex As Autodesk.AutoCAD.Runtime.Exception
      MessageBox.Show(Ex.Message, "GetObjTexte Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
    Return Regense
  End Function

  Private Function FillDatas() As Boolean
    Try
      ' Returns True only after the tables are filled and AcceptChanges marks all rows as
      ' unchanged. Otherwise it returns the default False.
      If ObjDatasServer.DataBaseIsValid = True Then
        ObjDatasServer.FillDatas(True, False)
        ObjDatasServer.DataSetDatas.AcceptChanges()
        Return True
      End If
    Catch Ex As Autodesk.AutoCAD.Runtime.Exception
      MessageBox.Show("Erreur lors du chargement des Listes !." & vbCrLf & Ex.Message, "FillDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Function
  Public Sub UpdateSymInformations(ByVal ObjId As ObjectId, ByVal PrpColl As PropertiesColl, ByVal Tarif As String, ByVal NoArticle As String, _
                                   ByVal ObjectType As String, ByVal TypeName As String)

    Dim ItemInfos As InformationItem
    Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

    Try
      ' Builds a new record every time. The properties must have items 100–105: the total fills
      ' both Qte and PrpLtotal, and TypeName is stored as the designation.
      If PrpColl.Count > 0 Then
        ' New Instance of informationItem
        ItemInfos = New InformationItem
        With ItemInfos
          ItemInfos.Handle = ObjId.Handle.Value
          .AppName = "SELREVEL"
          .AppVersion = CsRegistreApp.GetRegUserApplication_Value("AppVersion", 1, String.Empty.ToString).ToString
          .AppGroupe = "" : .AppModule = "" : .AppMacro = ""
          .ObjectType = ObjectType
          .BlockName = "SS_SYMBOLE"
          .FileName = "" ' Empty Filename
          .NbReference = 0
          .Tarif = Tarif
          .NoArticle = NoArticle
          .Désignation = TypeName
          .Vue = TypeView.Plan
          .Qte = PrpColl.Item(103).Data
          .NoTroncon = 0
          .Longueur = 0.0
          .PrpHdépart = PrpColl.Item(100).Data
          .PrpHfin = PrpColl.Item(101).Data
          .PrpLongueur = PrpColl.Item(102).Data
          .PrpLtotal = PrpColl.Item(103).Data
          .PrpDiamètre = PrpColl.Item(105).Data.ToString
        End With

        ' Write datas to Object on Database
        LorbeNia.CsSymInformations.SetInformations(ObjId, ItemInfos)
      End If
    Catch Ex As Autodesk.AutoCAD.Runtime.Exception
      Ed.WriteMessage(vbCrLf & "*Error UpdateSymInformations*")
    End Try
  End Sub

  Public Sub UpdateSymInformations(ByVal ObjId As ObjectId, ByVal PrpColl As PropertiesColl, ByVal ItemInfos As InformationItem)
    Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

    Try
      If PrpColl.Count > 0 Then
        If ItemInfos IsNot Nothing Then
          ' Keeps the type, tarif, article and designation already in the caller's record. The
          ' application fields and the values taken from the properties are overwritten.
          With ItemInfos
            ItemInfos.Handle = ObjId.Handle.Value
            .AppName = "SELREVEL"
            .AppVersion = CsRegistreApp.GetRegUserApplication_Value("AppVersion", 1, String.Empty.ToString).ToString
            .AppGroupe = "" : .AppModule = "" : .AppMacro = ""
            .ObjectType = ItemInfos.ObjectType
            .BlockName = "SS_SYMBOLE"
            .FileName = "" ' Empty Filename
            .NbReference = 0
            .Tarif = ItemInfos.Tarif
            .NoArticle = ItemInfos.NoArticle
            .Désignation = ItemInfos.Désignation
            .Vue = TypeView.Plan
            .Qte = PrpColl.Item(103).Data
            .NoTroncon = 0
            .Longueur = 0.0
            .PrpHdépart = PrpColl.Item(100).Data
            .PrpHfin = PrpColl.Item(101).Data
            .PrpLongueur = PrpColl.Item(102).Data
            .PrpLtotal = PrpColl.Item(103).Data
            .PrpDiamètre = PrpColl.Item(105).Data.ToString
          End With
          ' Write datas to Object on Database
          LorbeNia.CsSymInformations.SetInformations(ObjId, ItemInfos)
        Else
          ' A Nothing record writes nothing and shows an error instead. An empty property
          ' collection does nothing and shows no message.
          MessageBox.Show("Aucune Informations à inscrire !.", "UpdateSymInformations", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
      End If
    Catch Ex As Autodesk.AutoCAD.Runtime.Exception
      Ed.WriteMessage(vbCrLf & "*Error UpdateSymInformations*")
    End Try

  End Sub
#End Region

End Class
End Namespace
