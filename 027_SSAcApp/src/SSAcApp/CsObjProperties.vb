' Reads, edits and stores six property values (start length, end length, horizontal length, total
' length, UR count and diameter) on polylines and splines in the working AutoCAD drawing. It also
' keeps each object's information record and the texts of its dependent MLeader or MText objects
' in step with those values. GetProperties is the interactive path: it picks one object, measures
' it, loads or creates its property collection, and shows the dialog shared through
' CsApplication.ObjCFProperties. On OK it writes the properties, a new information record and, for
' objects that already had properties, the label texts. UpdateObjects and MajLength repair and
' refresh many objects at once, taking tariff and article number from the Prp_ObjectType and
' Prp_Calibrage tables of the shared dataset. Registry values under SSOBJPROPERTIES set the
' remembered defaults, the label text parts and the label styling, and several methods reassign or
' reuse the field Csp.
Option Compare Text

Imports MelviBex
Imports CsAcFunctions = LorbeNia.CsAcFunctions
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports System.IO
Imports System.Windows.Forms
Imports TelreNex
Imports LorbeNia

Namespace SSAcApp
''' <summary>
''' Methods such as GetObjTexte create a new instance per call. Each construction may run FillDatas,
''' depending on the data server's DatasLoaded flag.
''' </summary>
Public Class CsObjProperties

#Region "Declarations"
    ' Declarations Variables
    Private Csp As LorbeNia.CsSymProperties
    ''' <summary>
    ''' Created once per instance. AsEtiquette and MajEtiquette use its GetDependency list, and
    ''' MajEtiquette rewrites the MLeader and MText members of that list.
    ''' </summary>
    Private Dep As New CsSymDependency


    ' Const CFPropertiesCls
    Public Const LGDEPART_LABELNAME As String = "LDEPART"
    ''' <summary>
    ''' Labels of the values NewProperty creates, in creation order. GetProperties finds them by
    ''' label with PrpColl.Key, while MajLength, UpdateObjects, MajEtiquette and
    ''' UpdateSymInformations read the same values by position, 100 to 105 in this order.
    ''' </summary>
    Public Const LGFIN_LABELNAME As String = "LFIN"
    Public Const LGHORIZONTAL_LABELNAME As String = "LHORIZONTAL"
    Public Const LGTOTALE_LABELNAME As String = "LTOTALE"
    Public Const UR_LABELNAME As String = "UR"
    Public Const DIAMETRE_LABELNAME As String = "DIEXT"

#End Region

    ''' <summary>
    ''' The lists are loaded only when the data server reports them as not loaded, so repeated
    ''' construction does not reload them. FillDatas' Boolean result is ignored; a load failure
    ''' shows only its own message box.
    ''' </summary>
    Sub New()
        If Not CsApplication.ObjAcDatasServer.DatasLoaded Then FillDatas()
    End Sub

    ''' <summary>
    ''' Get Properties,Commande=SSPROPERTIES
    ''' </summary>
    ''' <param name="DefaultTypeName"></param>
    ''' <remarks></remarks>
    Sub GetProperties(ByVal EditMode As Boolean, ByVal DefaultTypeName As String)
        ' The steps are: pick, measure, resolve the default type row, load or create the property
        ' collection, then loop on the dialog until OK or Cancel. The shared dialog is disposed
        ' and set to Nothing after the outer Try block.
        Dim ObjId As ObjectId
        ' Read once and used to turn drawing length into the displayed length below.
        Dim scaleF As Double = LorbeNia.CsAcFunctions.GetScaleFactor
        Dim Ld As Double

        Try
            ObjId = GetSSobjet()
            ' GetSSobjet returns ObjectId.Null for anything unusable, so this single test skips
            ' the whole edit in that case.
            If ObjId.IsValid And Not ObjId.IsNull Then
                ' Highlighting is switched off again in the Finally block below, whatever path the
                ' edit takes.
                CsGetEntity.Highlight(ObjId, True)   ' Surbrillance

                ' Modif Propriétés de l'objet
                Dim db As Database = HostApplicationServices.WorkingDatabase
                Dim trans As Autodesk.AutoCAD.DatabaseServices.Transaction = db.TransactionManager.StartTransaction()


                Try
                    Using trans
                        Dim Ent As Entity = trans.GetObject(ObjId, OpenMode.ForRead)

                        If TypeOf Ent Is Polyline Then
                            Dim pline As Polyline = trans.GetObject(ObjId, OpenMode.ForRead)
                            ' The drawing length is divided by 1000 and by the scale factor, then
                            ' rounded to two decimals. For example, 24500 units at scale 2 gives
                            ' 12.25. Ld stays 0 for an entity that is neither a polyline nor a
                            ' spline.
                            Ld = Math.Round((CsPolyline.GetLwLength(pline) / 1000 / scaleF), 2)
                        End If

                        If TypeOf Ent Is Spline Then
                            Dim spline As Spline = trans.GetObject(ObjId, OpenMode.ForRead)
                            Ld = Math.Round((CsSpline.GetSplineLength(spline) / 1000 / scaleF), 2)
                        End If
                        trans.Commit()
                    End Using

                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    ' A failed read does not stop the edit; the dialog is shown with a horizontal
                    ' length of 0.
                    Ld = 0
                End Try


                ' The dialog is created on demand. Because this method disposes it and sets it to
                ' Nothing at the end, a normal call starts with a fresh form.
                If CsApplication.ObjCFProperties Is Nothing Then CsApplication.ObjCFProperties = New CFObjProperties

                ' The dialog receives the shared dataset before GetTypeName is called on it below.
                CsApplication.ObjCFProperties.DataSetAcDatas = CsApplication.ObjAcDatasServer.DataSetDatas

                '' Initialise les propriétés par défaut
                Dim PrpColl As LorbeNia.PropertiesColl
                With CsApplication.ObjCFProperties
                    Dim TblRow As DsAcDatas.Prp_ObjectTypeRow = CsApplication.ObjCFProperties.GetTypeName(DefaultTypeName)


                    '' Contrôle validité du typename
                    If TblRow Is Nothing Then
                        ' Réinitilaise le typename par défaut 'TUBE PEX SSIGE'
                        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES", "TypeName", "TUBE PEX SSIGE", False)
                        ' The requested type is tried first. If it has no row, the registry
                        ' default is reset to TUBE PEX SSIGE and that type is tried. If that also
                        ' fails, the registry value is blanked and the method leaves without
                        ' showing the dialog.
                        TblRow = CsApplication.ObjCFProperties.GetTypeName("TUBE PEX SSIGE")
                        If TblRow Is Nothing Then
                            MessageBox.Show("Type par défaut : " & DefaultTypeName & " non valide !.", "Erreur de Type", MessageBoxButtons.OK, MessageBoxIcon.Error)

                            ' Supprimer le type par défaut
                            CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES", "TypeName", "", False)
                            Exit Sub
                        End If
                    End If

                    '' Check if exists Prpoerties of object 
                    Csp = New CsSymProperties
                    ' An empty collection means the object carries no properties yet. A new
                    ' collection is then built by NewProperty from the measured length, stamped
                    ' with the resolved row's type, and marked IsNew with no label. Otherwise the
                    ' stored values are used, and AsEtiquette is True when the object has
                    ' dependants.
                    PrpColl = Csp.GetAt(ObjId)
                    Dim InfoItem As InformationItem = Csp.GetSymInfos(ObjId)  ' Lit les informatios de la base SYMINFOS
                    If PrpColl.Count = 0 Then
                        ' SSOBJPROPERTIES is the registry section from which NewProperty reads
                        ' remembered values when OptHoldValues is set there.
                        Dim Tmp_PrpColl As PropertiesColl = NewProperty(Ld, "SSOBJPROPERTIES")
                        With Csp
                            .ObjectType = TblRow.ObjectType
                            .TypeName = TblRow.TypeName
                            PrpColl = .AddProperties(Tmp_PrpColl)
                        End With
                        .IsNew = True
                        .AsEtiquette = False
                    Else
                        .IsNew = False
                        .AsEtiquette = AsEtiquette(ObjId)
                    End If



                    ' Recupère les Properties 
                    .LgDepart = CType(PrpColl.Key(LGDEPART_LABELNAME).Data, Double)
                    .LgFin = CType(PrpColl.Key(LGFIN_LABELNAME).Data, Double)
                    .LgHorizontal = Ld
                    .LgTotale = Ld + .LgDepart + .LgFin
                    .UR = CType(PrpColl.Key(UR_LABELNAME).Data, Double)
                    .Diamètre = PrpColl.Key(DIAMETRE_LABELNAME).Data.ToString
                    ' The first diameter comes from the resolved default row, not from the picked
                    ' object.
                    .FirstDiamètre = TblRow.FirstDiamètre

                    ' For a new object these are the values just copied from TblRow into Csp.
                    .ObjectType = Csp.ObjectType
                    .TypeName = Csp.TypeName

                    '' Lit les informations de l'AuDatabase a Partir de l'object Symbole 
                    If InfoItem IsNot Nothing Then
                        .Tarif = TblRow.Tarif
                        .NoArticle = InfoItem.NoArticle
                    Else
                        ' Stored properties without an information record are reported to the
                        ' user. Answering Yes runs UpdateObjects on this single id, which rebuilds
                        ' the record from the properties and the tables. New objects skip this
                        ' because their record is written on OK.
                        If .IsNew = False Then
                            If (MessageBox.Show("Une erreur c'est produite sur les informations de cet objet !." & vbCrLf & "Voulez-vous corriger le problème ?.", "Erreur", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes) Then
                                Dim IdCol As New ObjectIdCollection
                                IdCol.Add(ObjId) : UpdateObjects(IdCol)
                            End If
                        End If
                    End If


                    ' DialogResult is reset to None before each showing, and the same collection
                    ' instance is handed back on every pass.
                    Do
                        .PrpColl = PrpColl
                        .DialogResult = System.Windows.Forms.DialogResult.None

                        '' Affichage de la form
                        Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(CsApplication.ObjCFProperties)  ' Requis -AutoCADApplication

                        ' Exec selon DialogResult
                        Select Case .DialogResult
                            ' Retry comes with a BtnResult, but the Edit and Insert cases have no
                            ' action, so Retry simply reopens the dialog.
                            Case DialogResult.Retry
                                Dim TypBtn As ObpBtnResult = .BtnResult
                                Select Case TypBtn
                                    Case ObpBtnResult.Edit, ObpBtnResult.Insert
                                End Select

                            Case DialogResult.Cancel
                                Exit Do

                            Case DialogResult.OK
                                ' Applique les modifs via Form
                                If .IsNew Then
                                    Csp.SetAt(ObjId, PrpColl)
                                    UpdateSymInformations(ObjId, PrpColl, .Tarif, .NoArticle, .ObjectType, .TypeName)
                                Else
                                    Csp.SetAt(ObjId, PrpColl)
                                    UpdateSymInformations(ObjId, PrpColl, .Tarif, .NoArticle, .ObjectType, .TypeName)
                                    MajEtiquette(ObjId, PrpColl, .ObjectType)
                                End If

                        End Select

                    Loop Until .DialogResult = DialogResult.OK Or .DialogResult = DialogResult.Cancel


                End With

            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions are caught here; other exception types pass to the
            ' caller after the Finally block runs.
            MessageBox.Show("Erreur de propriété" & vbCrLf & ex.Message, "Propriétés", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Undoes the highlight set after the pick, including when an AutoCAD error ended the
            ' edit.
            If ObjId.IsValid And Not ObjId.IsNull Then CsGetEntity.Highlight(ObjId, False)
        End Try
        ' Disposes the shared form and clears the reference, so the next call to GetProperties
        ' builds a new one.
        If CsApplication.ObjCFProperties IsNot Nothing Then CsApplication.ObjCFProperties.Dispose()
        CsApplication.ObjCFProperties = Nothing
    End Sub


    ''' <summary>
    ''' Set Properties entity (Couleur Type Calque).
    ''' </summary>
    ''' <param name="ObjIdSource"></param>
    ''' <param name="ObjIdCible"></param>
    ''' <remarks></remarks>
    Sub SetProperties(ByVal ObjIdSource As ObjectId, ByVal ObjIdCible As ObjectId)
        ' Copies linetype, color and layer from the source object to the target, each controlled
        ' by a DWORD under SSOBJPROPERTIES\ETIQUETTE. A registry value outside the listed cases
        ' leaves that attribute of the target unchanged, and nothing happens unless both ids are
        ' valid and non-null.
        Dim LineTypeId As ObjectId

        If ObjIdSource.IsValid And Not ObjIdSource.IsNull And ObjIdCible.IsValid And Not ObjIdCible.IsNull Then
            Select Case CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "LineType", 0, False)
                Case 0 'ByLayer
                    ' Setting 0, the default, tries the name BYLAYER first and DUCALQUE second.
                    ' The first id that resolves is applied, and if neither does, the target keeps
                    ' its linetype.
                    LineTypeId = CsLineType.GetLineType("BYLAYER")
                    If LineTypeId.IsValid And Not LineTypeId.IsNull Then
                        CsLineType.SetEntLineTypeId(ObjIdCible, LineTypeId)
                    Else
                        'Prend le vraitype
                        LineTypeId = CsLineType.GetLineType("DUCALQUE")
                        If LineTypeId.IsValid And Not LineTypeId.IsNull Then
                            CsLineType.SetEntLineTypeId(ObjIdCible, LineTypeId)
                        End If
                    End If

                Case 1 'Continu
                    ' Setting 1 follows the same two-name fallback, first CONTINUOUS and then
                    ' CONTINU.
                    LineTypeId = CsLineType.GetLineType("CONTINUOUS")
                    If LineTypeId.IsValid And Not LineTypeId.IsNull Then
                        CsLineType.SetEntLineTypeId(ObjIdCible, LineTypeId)
                    Else
                        'Prend le vraitype
                        LineTypeId = CsLineType.GetLineType("CONTINU")
                        If LineTypeId.IsValid And Not LineTypeId.IsNull Then
                            CsLineType.SetEntLineTypeId(ObjIdCible, LineTypeId)
                        End If
                    End If

                Case 2 'EtiquetteddLeader
                    ' Setting 2 gives the target the same linetype as the source object.
                    CsLineType.SetEntLTypeIdToLTypeId(ObjIdSource, ObjIdCible)
            End Select

            ' Couleur
            Select Case CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "Color", 0, False)
                Case 0 ' Layer
                    ' Color setting 0, the default, makes the target ByLayer; setting 1 copies the
                    ' source's color.
                    CsColor.SetEntColor(ObjIdCible, AcColorIndex.AcByLayer)
                Case 1 ' Etiquette
                    CsColor.SetEntColorToColor(ObjIdSource, ObjIdCible)
            End Select


            ' The layer setting defaults to 1, unlike the other two settings, so without a
            ' registry value the target moves to the source's layer. Setting 0 puts it on the
            ' current layer instead.
            Select Case CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "Layer", 1, False)
                Case 0 'Layer Actif
                    CsLayers.SetEntLayerCurrent(ObjIdCible)
                Case 1 'Etiquette
                    CsLayers.SetEntLayerIdToLayerId(ObjIdSource, ObjIdCible)
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Créer un Nouvel objet Properties Ajoute les objets CfProperty à la collection.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function NewProperty(ByVal LwLenght As Double, ByVal REG_SECTION As String) As PropertiesColl
        ' Builds the six values in the fixed order the positional readers rely on. When
        ' OptHoldValues is True in the given section, start, end, UR and diameter come from that
        ' section; otherwise they are 0. Both length fields start as the measured length, so the
        ' total equals the horizontal length until start or end is added.
        Dim TmpColl As New PropertiesColl
        Dim TmpItem As PropertiesItem

        Dim Bo As Boolean = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION, "OptHoldValues", False)

        ' Créer les champs de propriétés
        TmpItem = New PropertiesItem
        ' The start value is stored in the registry as a string and converted with CDbl under the
        ' current culture. A missing value yields the default "0", and a non-numeric string makes
        ' CDbl throw.
        If Bo Then TmpItem.Data = CDbl(CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION, LGDEPART_LABELNAME, "0", False)) Else TmpItem.Data = 0
        TmpItem.DataType = DxfCode.ExtendedDataReal
        TmpItem.Label = LGDEPART_LABELNAME
        ' The three format sections cover positive, negative and zero values, so 12.5 shows as
        ' "12.5" while 0 or any negative value shows as "-".
        TmpItem.DataFormat = "{0:#.##;-;-}"
        TmpColl.Add(TmpItem)

        ' Créer les champs de propriétés
        TmpItem = New PropertiesItem
        If Bo Then TmpItem.Data = CDbl(CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION, LGFIN_LABELNAME, "0", False)) Else TmpItem.Data = 0
        TmpItem.DataType = DxfCode.ExtendedDataReal
        TmpItem.Label = LGFIN_LABELNAME
        TmpItem.DataFormat = "{0:#.##;-;-}"
        TmpColl.Add(TmpItem)

        ' Créer les champs de propriétés
        TmpItem = New PropertiesItem With {.Data = LwLenght, .DataType = DxfCode.ExtendedDataReal, .Label = LGHORIZONTAL_LABELNAME, .DataFormat = "{0:#.##;-;-}"}
        TmpColl.Add(TmpItem)

        ' Créer les champs de propriétés
        TmpItem = New PropertiesItem With {.Data = LwLenght, .DataType = DxfCode.ExtendedDataReal, .Label = LGTOTALE_LABELNAME, .DataFormat = "{0:#.##;-;-}"}
        TmpColl.Add(TmpItem)


        ' Créer les champs de propriétés
        TmpItem = New PropertiesItem
        ' UR is read as a DWORD and tagged as a 32-bit integer, with format "{0:#;-;-}", so 3
        ' shows as "3" and 0 as "-".
        If Bo Then TmpItem.Data = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION, UR_LABELNAME, 0, False) Else TmpItem.Data = 0
        TmpItem.DataType = DxfCode.ExtendedDataInteger32
        TmpItem.Label = UR_LABELNAME
        TmpItem.DataFormat = "{0:#;-;-}"
        TmpColl.Add(TmpItem)

        ' Créer les champs de propriétés
        TmpItem = New PropertiesItem
        ' The diameter is read as a DWORD but tagged as a real value, and shown with at most one
        ' decimal.
        If Bo Then TmpItem.Data = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION, DIAMETRE_LABELNAME, 0, False) Else TmpItem.Data = 0
        TmpItem.DataType = DxfCode.ExtendedDataReal
        TmpItem.Label = DIAMETRE_LABELNAME
        TmpItem.DataFormat = "{0:#.#;-;-}"
        TmpColl.Add(TmpItem)

        Return TmpColl
    End Function

    ''' <summary>
    ''' Copies color and layer from a polyline to a block reference in one transaction. It returns
    ''' True only after the commit; when opening fails with an AutoCAD runtime exception, the
    ''' transaction is aborted and the function ends with the Boolean default, False.
    ''' </summary>
    Private Function SetAcProperties(ByVal ObjId As ObjectId, ByVal ObjIdEti As ObjectId) As Boolean
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim trans As Autodesk.AutoCAD.DatabaseServices.Transaction


        trans = db.TransactionManager.StartTransaction()
        Using trans
            Try
                Dim line As Polyline = CType(trans.GetObject(ObjId, OpenMode.ForWrite), Polyline)
                Dim Br As BlockReference = CType(trans.GetObject(ObjIdEti, OpenMode.ForWrite), BlockReference)
                Br.Color = line.Color
                Br.Layer = line.Layer
                trans.Commit()
                Return True
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                trans.Abort()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Recomputes the horizontal and total lengths of one object from its current geometry and
    ''' writes them to both the stored properties and the information record. Invalid, null or
    ''' erased ids are ignored, as are objects for which IsSSobjectType reports SELREVEL / SSBwSol.
    ''' </summary>
    Sub MajLength(ByVal ObjId As ObjectId, ByVal Message As Boolean)
        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor


        Try
            '' Test las appartenace des objets (pour les polyligne ou les elements SS différents)
            If ObjId.IsValid And Not ObjId.IsNull And Not ObjId.IsErased Then
                If CsXrecord.IsSSobjectType(ObjId, "SELREVEL", "SSBwSol", "") Then Exit Sub

                ' Modif Propriétés de l'objet
                Dim NewPrpColl As New PropertiesColl
                Dim TmpItem As New PropertiesItem
                Dim db As Database = HostApplicationServices.WorkingDatabase
                Dim trans As Autodesk.AutoCAD.DatabaseServices.Transaction = db.TransactionManager.StartTransaction()

                ' Lc keeps this 0 for an entity that is neither a polyline nor a spline, or when
                ' reading fails, and that 0 is still written below.
                Dim Lc As Double = 0.00
                Try
                    Using trans
                        Dim Ent As Entity = CType(trans.GetObject(ObjId, OpenMode.ForRead), Entity)

                        If TypeOf Ent Is Polyline Then
                            Dim pline As Polyline = trans.GetObject(ObjId, OpenMode.ForRead)
                            ' As in GetProperties, the length is divided by 1000 and by the drawing
                            ' scale. For example, 12340 drawing units with scale 1 gives 12.34.
                            Lc = Math.Round((CsPolyline.GetLwLength(pline) / 1000 / CsAcFunctions.GetScaleFactor), 2)
                        End If

                        If TypeOf Ent Is Spline Then
                            Dim spline As Spline = trans.GetObject(ObjId, OpenMode.ForRead)
                            Lc = Math.Round((CsSpline.GetSplineLength(spline) / 1000 / CsAcFunctions.GetScaleFactor), 2)
                        End If
                        trans.Commit()
                    End Using

                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    ed.WriteMessage(vbCrLf & "*Erreur MajLength")
                End Try

                '' Recherche dans la basse les information stocké
                Csp = New CsSymProperties
                NewPrpColl = Csp.GetAt(ObjId)
                ' Only collections with more than 100 entries hold the numbered values. Position
                ' 102 receives the new horizontal length, and 103 receives its sum with start
                ' (100) and end (101). For example, 10.2 + 1.5 + 0.3 gives 12.0.
                If NewPrpColl.Count > 0 Then
                    If NewPrpColl.Count > 100 Then
                        Dim LD As Double = CType(NewPrpColl(100).Data, Double)
                        Dim LF As Double = CType(NewPrpColl(101).Data, Double)
                        TmpItem = NewPrpColl(102)
                        TmpItem.Data = Lc
                        NewPrpColl(102) = TmpItem
                        Dim Lt As Double = Lc + LD + LF
                        TmpItem = NewPrpColl(103)
                        TmpItem.Data = Lt
                        NewPrpColl(103) = TmpItem
                        ' The stored properties are cleared and then written again, the same order
                        ' UpdateObjects uses when it rewrites an object's properties.
                        Csp.ClearProperties(ObjId)
                        Csp.SetAt(ObjId, NewPrpColl)
                        If Message Then ed.WriteMessage(vbCrLf & "Nouvelle Longueur Totale = " & Lt.ToString)
                    End If
                End If


                ' Lit les informations de l'AuDatabase a Partir de l'object Symbole 
                Dim InfoItem As InformationItem = CsSymInformations.GetInformations(ObjId)
                ' The record is refreshed only when it exists and the numbered values are present.
                ' Qte takes the new total length, and the record is cleared before being written
                ' back.
                If InfoItem IsNot Nothing AndAlso NewPrpColl.Count > 100 Then
                    With InfoItem
                        .Qte = CType(NewPrpColl(103).Data, Double)
                        .PrpLongueur = CType(NewPrpColl(102).Data, Double)
                        .PrpLtotal = CType(NewPrpColl(103).Data, Double)
                    End With
                    CsSymInformations.ClearInformation(ObjId, True)
                    CsSymInformations.SetInformations(ObjId, InfoItem)
                End If
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage(vbCrLf & "*Error MajLength*")
        End Try

    End Sub

    ''' <summary>
    ''' Runs the single-object overload on each id in turn; a Nothing collection does nothing.
    ''' AutoCAD runtime errors on one object are caught inside that overload, so they do not stop
    ''' the loop.
    ''' </summary>
    Sub MajLength(ByVal ObjIdColl As ObjectIdCollection, ByVal Message As Boolean)
        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        If ObjIdColl IsNot Nothing Then
            For Each itm As ObjectId In ObjIdColl
                MajLength(itm, Message)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Mise à Jour la valeur de l'étiquette.
    ''' </summary>
    ''' <param name="ObjId"></param>
    ''' <remarks></remarks>
    Sub MajEtiquette(ByVal ObjId As ObjectId, ByVal PrpColl As PropertiesColl, ByVal ObjectType As String)
        ' Rewrites the text of each MLeader or MText among the object's dependants. The text is
        ' the registry Prefixe under SSOBJPROPERTIES\<ObjectType>, then the diameter at position
        ' 105 plus "mm" when IncludeDiam is 1, then the position 104 value plus "UR" in
        ' parentheses when it is above 0 and IncludeUR is 1. Both flags default to 1, so prefix
        ' "P", diameter 32 and UR 2 give "P 32mm (2UR)".
        Dim List As New ArrayList


        '' Mets a jour les étiquettes avec le diamètre
        ' Lire les dépendance
        List = Dep.GetDependency(ObjId)
        If List.Count > 0 Then
            Dim db As Database = HostApplicationServices.WorkingDatabase
            Dim trans As Autodesk.AutoCAD.DatabaseServices.Transaction = db.TransactionManager.StartTransaction()
            Dim Idx As Integer

            Try
                ' All dependants are changed inside one transaction. An AutoCAD error disposes it
                ' without Commit, so none of the texts change.
                Using trans
                    For Idx = 0 To List.Count - 1
                        Dim Id As ObjectId = List(Idx)
                        ' Invalid or erased dependants are skipped. Other object types are opened
                        ' for write but left unchanged.
                        If Id.IsValid And Not Id.IsErased Then
                            Dim Obj As DBObject = trans.GetObject(Id, OpenMode.ForWrite)
                            Dim TexteTypeName As String = PrpColl(104).Data.ToString
                            Dim TexteDiam As String = PrpColl(105).Data.ToString
                            ' Path.Combine joins the key with a backslash, so ObjectType TUBE
                            ' reads from SSOBJPROPERTIES\TUBE.
                            Dim Texte As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, Path.Combine("SSOBJPROPERTIES", ObjectType), "Prefixe", String.Empty, False)

                            If CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, Path.Combine("SSOBJPROPERTIES", ObjectType), "IncludeDiam", 1, False) = 1 Then
                                Texte = Texte & " " & TexteDiam & "mm"
                            End If

                            ' The position 104 value is converted to Integer for the test, so it
                            ' must hold a whole number.
                            If CType(TexteTypeName, Integer) > 0 And CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, Path.Combine("SSOBJPROPERTIES", ObjectType), "IncludeUR", 1, False) = 1 Then
                                Texte = Texte & " (" & TexteTypeName & "UR)"
                            End If

                            If TypeOf Obj Is MLeader Then
                                Dim MLeader As MLeader = CType(Obj, MLeader)
                                Dim MText As MText = MLeader.MText
                                MText.Contents = Texte
                                ' The MText obtained from the leader is assigned back so that the
                                ' new contents are stored on the leader.
                                MLeader.MText = MText
                            End If

                            If TypeOf Obj Is MText Then
                                Dim MText As MText = CType(Obj, MText)
                                MText.Contents = Texte
                            End If

                        End If
                    Next

                    trans.Commit()
                End Using

            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbCrLf & "*Error MajEtiquette* " & ex.Message)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Test si l'Objet est une étiquette.
    ''' </summary>
    ''' <param name="ObjId"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function AsEtiquette(ByVal ObjId As ObjectId) As Boolean
        ' Returns True when GetDependency lists at least one object. Invalid or erased ids, and
        ' objects without dependants, leave the Boolean default, False.
        Dim List As New ArrayList


        If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
            ' Lire les dépendance (Objets SS dépendants de la polyline)
            List = Dep.GetDependency(ObjId)

            If List.Count > 0 Then AsEtiquette = True
        End If
    End Function

    ''' <summary>
    ''' Sélection d'un Objet SS ou Polyligne => ObjId.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetSSobjet() As ObjectId

        ' Prompts for one polyline or spline; the True argument is passed on to CsGetEntity
        ' unchanged. Any id that is not valid or is erased comes back as ObjectId.Null, so callers
        ' need only one validity test.
        GetSSobjet = CsGetEntity.GetPolyOrSpline("" & vbCrLf & "Sélectionnez un Objet SELREVEL ,une Polyligne ou une Spline : ", True)
        If GetSSobjet.IsValid And Not GetSSobjet.IsErased And Not GetSSobjet.IsEffectivelyErased Then
            Return GetSSobjet
        End If
        Return ObjectId.Null
    End Function
    ''' <summary>
    ''' Returns the collection from CsGetEntity as is, with no erased-object filtering, unlike the
    ''' single-pick version.
    ''' </summary>
    Private Function GetSSobjets() As ObjectIdCollection
        GetSSobjets = CsGetEntity.GetPolyOrSplines("" & vbCrLf & "Sélectionnez des Objets SELREVEL ,Polylignes ou Splines : ")
    End Function

    ''' <summary>
    ''' Compte le nombre de Tubes sélectionnés
    ''' </summary>
    ''' <param name="NbTubeSel"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetMultiSSobjet(ByVal IdemLayer As Boolean, ByVal LayerName As String, ByRef NbTubeSel As Integer) As Integer
        ' Keeps SELREVEL objects of type SSTbEuPe, each id only once and, when IdemLayer is True,
        ' only those on LayerName. It returns the sum of position 104 over the kept objects that
        ' have stored properties. NbTubeSel is ByRef and only incremented, so the caller must set
        ' its starting value, and an AutoCAD error returns 0 even though NbTubeSel may already
        ' have grown.
        Dim IdColl As New ObjectIdCollection
        Dim TmpColl As New ObjectIdCollection
        Dim Item As ObjectId
        Dim Idx1, Count As Integer
        Dim Lname As String
        Dim Prop As PropertiesColl
        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        Try
            IdColl = CsGetEntity.GetSelection("" & vbCrLf & "Sélectionnez un ou plusieurs Objet SELREVEL : ")
            If IdColl.Count > 0 Then
                For Each Item In IdColl
                    If CsXrecord.IsSSobject(Item, "SELREVEL", New ArrayList From {"SSTbEuPe"}, "") Then
                        ' A short transaction per object reads only its layer name and is
                        ' committed straight away.
                        Using LayTr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
                            Lname = CType(LayTr.GetObject(Item, OpenMode.ForRead, False), Entity).Layer
                            LayTr.Commit()
                        End Using
                        If Not TmpColl.Contains(Item) Then
                            If IdemLayer Then
                                ' Option Compare Text makes this comparison case-insensitive, so
                                ' "Tubes" matches "TUBES".
                                If Lname = LayerName Then
                                    Idx1 = TmpColl.Add(Item)
                                    NbTubeSel = NbTubeSel + 1
                                End If
                            Else
                                Idx1 = TmpColl.Add(Item)
                                NbTubeSel = NbTubeSel + 1
                            End If
                        End If
                    End If
                Next

                'Compte le nombre de tubes sur la sélection.
                For Idx1 = 0 To TmpColl.Count - 1
                    Item = TmpColl(Idx1)
                    ' Reads through the field Csp, which must have been assigned by an earlier
                    ' call on this instance.
                    Prop = Csp.GetAt(Item)
                    If Prop.Count > 0 Then Count = Count + CType(Prop(104).Data, Integer)
                Next
            End If

            Return Count

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Return 0

        Finally

        End Try

    End Function

    ''' <summary>
    ''' Mise à Jour des Prorpiétés via la Collection d'Id d'objets.
    ''' </summary>
    ''' <param name="idCols"></param>
    ''' <remarks></remarks>
    Sub UpdateObjects(ByVal idCols As ObjectIdCollection)
        ' Repairs type, tariff, article number and information record for each object with
        ' numbered properties, then refreshes all lengths and reports how many objects were
        ' updated. A stored type name missing from the table is replaced by GetFirstTypeName's row
        ' for the stored ObjectType, and the properties are rewritten. When that also fails, the
        ' object's information record and properties are removed.
        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim ObjId As ObjectId
        Dim scaleF As Double
        Dim PrpColl As LorbeNia.PropertiesColl
        Dim InfoItem As InformationItem
        Dim ObjectType As String
        Dim TypeName As String
        Dim Diamètre As String
        Dim Tarif As String
        Dim NoArticle As String
        Dim IdMajOk As Integer
        Dim Go As Boolean

        Try
            scaleF = CsAcFunctions.GetScaleFactor

            If Csp Is Nothing Then Csp = New CsSymProperties

            ObjectType = String.Empty
            TypeName = String.Empty
            Diamètre = String.Empty
            Tarif = String.Empty
            NoArticle = String.Empty
            Diamètre = String.Empty

            '' Saisi des nouvelles informations

            ' Trie les éléments
            For Each ObjId In idCols
                InfoItem = CsSymInformations.GetInformations(ObjId)    ' Lit les informations de l'AuDatabase a Partir de l'object Symbole 
                PrpColl = Csp.GetAt(ObjId)
                ' Objects without numbered properties are skipped and are not counted in IdMajOk.
                If PrpColl.Count > 0 Then
                    If PrpColl.Count > 100 Then
                        ' Go is reset for each object; True means the object's stored data is to
                        ' be removed instead of repaired.
                        Go = False
                        ObjectType = Csp.ObjectType
                        TypeName = Csp.TypeName
                        Diamètre = PrpColl.Key(DIAMETRE_LABELNAME).Data.ToString

                        ' Recherche de la Désignation par: TypeName
                        Dim TblRow As DsAcDatas.Prp_ObjectTypeRow
                        TblRow = GetTblObjectType(TypeName)
                        If TblRow Is Nothing Then
                            TblRow = GetFirstTypeName(ObjectType)
                            If TblRow Is Nothing Then
                                Go = True
                            Else
                                ObjectType = TblRow.ObjectType
                                TypeName = TblRow.TypeName
                                Tarif = TblRow.Tarif

                                ' Mise à jour des propriétés
                                PrpColl(1).Data = ObjectType
                                PrpColl(2).Data = ""
                                PrpColl(3).Data = TypeName
                                Csp.ClearProperties(ObjId)
                                Csp.SetAt(ObjId, PrpColl)
                            End If
                        Else
                            Tarif = TblRow.Tarif
                        End If

                        'Recherche de N°Article par: TypeName,Diamètre
                        NoArticle = GetNoArticle(TypeName, Diamètre)
                        ' "999.999" marks objects whose type and diameter pair has no row in
                        ' Prp_Calibrage.
                        If NoArticle = String.Empty Then NoArticle = "999.999"

                        ' Removed objects are not counted as updated.
                        If Go Then
                            CsSymInformations.ClearInformation(ObjId, True)
                            Csp.ClearProperties(ObjId)
                        Else
                            ' An existing record keeps its other fields and gets only the new
                            ' type, tariff and article number. A missing record is built from
                            ' positions 100 to 103 and the diameter, and only in that branch are
                            ' the dependant texts rewritten.
                            If InfoItem IsNot Nothing Then
                                With InfoItem
                                    .ObjectType = ObjectType
                                    .Tarif = Tarif
                                    .NoArticle = NoArticle
                                End With
                                CsSymInformations.ClearInformation(ObjId, True)
                                CsSymInformations.SetInformations(ObjId, InfoItem)
                                IdMajOk = IdMajOk + 1
                            Else
                                InfoItem = New InformationItem
                                With InfoItem
                                    .ObjectType = ObjectType
                                    .Tarif = Tarif
                                    .NoArticle = NoArticle
                                    .PrpDiamètre = Diamètre
                                    .PrpHdépart = CType(PrpColl(100).Data, Double)
                                    .PrpHfin = CType(PrpColl(101).Data, Double)
                                    .PrpLongueur = CType(PrpColl(102).Data, Double)
                                    .PrpLtotal = CType(PrpColl(103).Data, Double)
                                    .Qte = CType(PrpColl(103).Data, Double)
                                    .Handle = ObjId.Handle.Value
                                End With
                                CsSymInformations.SetInformations(ObjId, InfoItem)
                                MajEtiquette(ObjId, PrpColl, ObjectType)
                                IdMajOk = IdMajOk + 1
                            End If
                        End If

                    End If
                End If
            Next

            ' Mise à jour les longeurs
            ed.WriteMessage(vbCrLf & " Mis à jour des longueurs ...")
            ' Runs after the loop, so records created above also receive current lengths and Qte.
            ' No message is printed per object here.
            MajLength(idCols, False)

            ' Sortie du résultat
            ed.WriteMessage(vbCrLf & IdMajOk.ToString & " Object(s) sur " & idCols.Count.ToString & " Mis à jour.")

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage(vbCrLf & "*Error UpdateObjects* " & ex.Message)
        Finally
            ' Removes highlighting from every id in the collection once the update ends, including
            ' after an error.
            If idCols.Count > 0 Then CsGetEntity.Highlight(idCols, False) 'Puis on le repasse en mode normal

        End Try


    End Sub

    ''' <summary>
    ''' Récupère les informations à partir du TypeName.
    ''' </summary>
    ''' <param name="TypeName"></param>
    ''' <returns></returns>
    ''' <remarks>TypeName</remarks>
    Private Function GetTblObjectType(ByVal TypeName As String) As DsAcDatas.Prp_ObjectTypeRow
        ' Finds the Prp_ObjectType row by primary key. Rows.Find needs the table to define one,
        ' and an empty name, an empty table or no match returns Nothing.
        Dim ObjectTypedRow As DsAcDatas.Prp_ObjectTypeRow = Nothing

        Try
            If TypeName <> "" Then
                If CsApplication.ObjAcDatasServer.DataSetDatas.Prp_ObjectType IsNot Nothing Then
                    If CsApplication.ObjAcDatasServer.DataSetDatas.Prp_ObjectType.Count > 0 Then
                        Dim ObjectTypeRow As DataRow = CsApplication.ObjAcDatasServer.DataSetDatas.Prp_ObjectType.Rows.Find(TypeName)
                        ObjectTypedRow = CType(ObjectTypeRow, DsAcDatas.Prp_ObjectTypeRow)
                    End If
                End If
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ObjectTypedRow = Nothing
        End Try

        Return ObjectTypedRow
    End Function

    ''' <summary>
    ''' Récupère tarif de l'ObjectType.
    ''' </summary>
    ''' <param name="TypeName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetObjectTarif(ByVal TypeName As String) As String
        ' SELREVEL is returned when the type cannot be found. The message box appears only when the
        ' table has rows but none match.
        Dim Tarif As String = "SELREVEL"
        Dim ObjectTypedRow As DsAcDatas.Prp_ObjectTypeRow = Nothing
        Try
            If TypeName <> "" Then
                If CsApplication.ObjAcDatasServer.DataSetDatas.Prp_ObjectType IsNot Nothing Then
                    If CsApplication.ObjAcDatasServer.DataSetDatas.Prp_ObjectType.Count > 0 Then
                        Dim ObjectTypeRow As DataRow = CsApplication.ObjAcDatasServer.DataSetDatas.Prp_ObjectType.Rows.Find(TypeName)
                        ObjectTypedRow = CType(ObjectTypeRow, DsAcDatas.Prp_ObjectTypeRow)
                        If ObjectTypedRow IsNot Nothing Then
                            Tarif = ObjectTypedRow.Tarif
                        Else
                            MessageBox.Show("Le Type d'objet " & TypeName & " n'existe pas !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If
                End If
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
        Finally

        End Try

        Return Tarif
    End Function

    ''' <summary>
    ''' Récupère le préfix de l'ObjectType.
    ''' </summary>
    ''' <param name="TypeName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetPrefixObjectType(ByVal TypeName As String) As String
        ' Returns the row's Prefix. A name with no row gives "SSOBJECT", while an empty name, a
        ' missing table or an empty table gives an empty string, so callers receive different
        ' results for these cases.
        Dim Texte As String = String.Empty
        Dim ObjectTypedRow As DsAcDatas.Prp_ObjectTypeRow = Nothing
        Try
            If TypeName <> "" Then
                If CsApplication.ObjAcDatasServer.DataSetDatas.Prp_ObjectType IsNot Nothing Then
                    If CsApplication.ObjAcDatasServer.DataSetDatas.Prp_ObjectType.Count > 0 Then
                        Dim ObjectTypeRow As DataRow = CsApplication.ObjAcDatasServer.DataSetDatas.Prp_ObjectType.Rows.Find(TypeName)
                        If ObjectTypeRow IsNot Nothing Then
                            ObjectTypedRow = CType(ObjectTypeRow, DsAcDatas.Prp_ObjectTypeRow)
                            Texte = ObjectTypedRow.Prefix
                        Else
                            Texte = "SSOBJECT"
                        End If
                    End If
                End If
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
        Finally

        End Try

        Return Texte
    End Function

    ''' <summary>
    ''' Récupère le N°Article par TypeName et Diamètre.
    ''' </summary>
    ''' <param name="TypeName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetNoArticle(ByVal TypeName As String, ByVal Diamètre As String) As String
        ' Prp_Calibrage is searched by a two-column primary key, given as TypeName then Diamètre
        ' in key order. Any miss, an empty name or an empty table gives an empty string, which
        ' UpdateObjects turns into "999.999".
        Dim KeyValues(1) As Object
        Dim NoArticle As String = String.Empty

        Try
            If TypeName <> "" Then
                If CsApplication.ObjAcDatasServer.DataSetDatas.Prp_Calibrage IsNot Nothing Then
                    If CsApplication.ObjAcDatasServer.DataSetDatas.Prp_Calibrage.Count > 0 Then
                        ' Recherche par clef
                        KeyValues(0) = TypeName
                        KeyValues(1) = Diamètre
                        Dim CalibrageRow As DataRow = CsApplication.ObjAcDatasServer.DataSetDatas.Prp_Calibrage.Rows.Find(KeyValues)
                        If CalibrageRow IsNot Nothing Then NoArticle = CalibrageRow("NoArticle").ToString
                    End If
                End If
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            NoArticle = String.Empty
        End Try

        Return NoArticle
    End Function

    ''' <summary>
    ''' Récupère le premier TypeName contenant SSIGE.
    ''' </summary>
    ''' <param name="ObjectType"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetFirstTypeName(ByVal ObjectType As String) As DsAcDatas.Prp_ObjectTypeRow
        Dim TypeName As DsAcDatas.Prp_ObjectTypeRow = Nothing

        Try
            If ObjectType <> "" Then
                If CsApplication.ObjAcDatasServer.DataSetDatas.Prp_ObjectType IsNot Nothing Then
                    If CsApplication.ObjAcDatasServer.DataSetDatas.Prp_ObjectType.Count > 0 Then

                        ' Doubling single quotes keeps the name a single literal in the DataTable
                        ' filter, so A'B becomes 'A''B'.
                        Dim Filter As String = "ObjectType=" & "'" & ObjectType.Replace("'", "''") & "'"
                        Dim Rows() As DsAcDatas.Prp_ObjectTypeRow = CsApplication.ObjAcDatasServer.DataSetDatas.Prp_ObjectType.Select(Filter)
                        If Rows.Length > 0 Then
                            TypeName = Rows(0)
                            ' The first row whose TypeName contains SSIGE wins, otherwise the
                            ' first selected row. String.Contains compares case-sensitively,
                            ' whatever Option Compare says.
                            For Each Obj As DsAcDatas.Prp_ObjectTypeRow In Rows
                                If Obj.TypeName.Contains("SSIGE") Then
                                    TypeName = Obj
                                    Exit For
                                End If
                            Next
                        End If

                    End If
                End If
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            TypeName = Nothing
        End Try

        Return TypeName
    End Function


    ''' <summary>
    ''' Récupère le texte d'un Object.
    ''' </summary>
    ''' <param name="ObjId"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetObjTexte(ByVal ObjId As ObjectId) As String
        ' Builds the same kind of label text as MajEtiquette, but takes the prefix from the
        ' ObjectType table instead of the registry Prefixe value, and tests position 104 as a
        ' Double. It returns an empty string for invalid ids or objects without stored properties.
        ' It uses a local CsSymProperties, so the field Csp is left as it was, and its new
        ' CsObjProperties instance may load the lists on construction.
        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Texte As String = String.Empty
        Dim Prp As New CsObjProperties

        Try
            If ObjId.IsValid Then
                Dim TmpCsp As New CsSymProperties
                Dim Prpcol As PropertiesColl = TmpCsp.GetAt(ObjId)
                If Prpcol.Count > 0 Then

                    Dim ObjectType As String = TmpCsp.ObjectType
                    Dim TypeName As String = TmpCsp.TypeName

                    ' Préfix
                    Texte = Prp.GetPrefixObjectType(TypeName)

                    ' Diamètre
                    If CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, Path.Combine("SSOBJPROPERTIES", ObjectType), "IncludeDiam", 1, False) = 1 Then
                        Texte = Texte & " " & Prpcol(105).Data.ToString & "mm"
                    End If

                    ' Nombre d'unité de réparation
                    If CType(Prpcol(104).Data, Double) > 0 And CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, Path.Combine("SSOBJPROPERTIES", ObjectType), "IncludeUR", 1, False) = 1 Then
                        Texte = Texte & " (" & Prpcol(104).Data.ToString & "UR)"
                    End If

                Else
                    Texte = ""
                End If

            Else
                Texte = ""

            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show(ex.Message, "GetObjTexte Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return Texte
    End Function

    ''' <summary>
    ''' Chargement des listes
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function FillDatas() As Boolean
        ' Loads the lists on ObjDatasServer only when its database is valid, then calls
        ' AcceptChanges so the loaded rows count as unchanged. It returns True only after that
        ' load; an invalid database returns False without a message.
        Try
            If CsApplication.ObjDatasServer.DataBaseIsValid Then
                '' Chargement de la table des Catalogues
                With CsApplication.ObjDatasServer
                    .FillDatas(True, False)
                    CsApplication.ObjDatasServer.DataSetDatas.AcceptChanges()
                End With
                FillDatas = True
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors du chargement des Listes !." & vbCrLf & ex.Message, "FillDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Mise à jour des information d'un object via la création d'un nouvel enregistrement.
    ''' </summary>
    ''' <param name="ObjId"></param>
    ''' <param name="PrpColl"></param>
    ''' <param name="ObjectType"></param>
    ''' <param name="TypeName"></param>
    ''' <remarks>Suppression puis création de l'enregistrement sans détruire les info si il existe .</remarks>
    Sub UpdateSymInformations(ByVal ObjId As ObjectId, ByVal PrpColl As PropertiesColl, ByVal Tarif As String, ByVal NoArticle As String, ByVal ObjectType As String, ByVal TypeName As String)
        ' Writes a complete new information record from the given values and the numbered
        ' properties; nothing is written when the collection is empty.
        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        Try
            If PrpColl.Count > 0 Then
                Dim item As New InformationItem
                With item
                    .Handle = ObjId.Handle.Value
                    .AppName = "SELREVEL"
                    .AppVersion = CsRegistreApp.GetRegUserApplication_Value("AppVersion", TypeRegValue.String_Value, String.Empty.ToString).ToString
                    .AppGroupe = ""      ' Nom du groupe
                    .AppModule = ""      ' Nom du module
                    .AppMacro = ""       ' Nom du macro
                    .ObjectType = ObjectType
                    .BlockName = "SS_SYMBOLE"
                    .FileName = ""
                    .NbReference = 0
                    .Tarif = Tarif
                    .NoArticle = NoArticle
                    .Désignation = TypeName
                    .Vue = TypeView.Model

                    ' Qte and PrpLtotal both take the total length, so a 14.5 total gives a
                    ' quantity of 14.5.
                    .Qte = CDbl(PrpColl(103).Data)
                    .NoTroncon = 0
                    .Longueur = 0
                    .PrpHdépart = CDbl(PrpColl(100).Data) ' Valeur de la Hauteur de départ (décimale)
                    .PrpHfin = CDbl(PrpColl(101).Data) ' Valeur de la Hauteur de fin (décimale)
                    .PrpLongueur = CDbl(PrpColl(102).Data)  ' Valeur de la Longueur horizontale (décimale)
                    .PrpLtotal = CDbl(PrpColl(103).Data)  ' Valeur de la Longueur totale (décimale)
                    .PrpDiamètre = PrpColl(105).Data.ToString      ' Valeur du diamètre (string)
                End With
                CsSymInformations.SetInformations(ObjId, item)

            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage(vbCrLf & "*Error UpdateSymInformations*")
        End Try
    End Sub

    ''' <summary>
    ''' Mise à jour des information d'un object via la création d'un nouvel enregistrement.
    ''' </summary>
    ''' <param name="ObjId"></param>
    ''' <param name="PrpColl"></param>
    ''' <remarks>Suppression puis création de l'enregistrement sans détruire les info si il existe .</remarks>
    Sub UpdateSymInformations(ByVal ObjId As ObjectId, ByVal PrpColl As PropertiesColl, ByVal ItemInfos As InformationItem)
        ' Uses the same record layout as the other overload, but the caller supplies the record.
        ' Its ObjectType, Tarif, NoArticle and Désignation are kept, and the other fields are
        ' overwritten. A Nothing record shows an error box and writes nothing.
        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        Try
            If PrpColl.Count > 0 Then
                If ItemInfos IsNot Nothing Then
                    With ItemInfos
                        .Handle = ObjId.Handle.Value
                        .AppName = "SELREVEL"
                        .AppVersion = CsRegistreApp.GetRegUserApplication_Value("AppVersion", TypeRegValue.String_Value, String.Empty.ToString).ToString
                        .AppGroupe = ""      ' Nom du groupe
                        .AppModule = ""      ' Nom du module
                        .AppMacro = ""       ' Nom du macro
                        .ObjectType = ItemInfos.ObjectType
                        .BlockName = "SS_SYMBOLE"
                        .FileName = ""
                        .NbReference = 0
                        .Tarif = ItemInfos.Tarif
                        .NoArticle = ItemInfos.NoArticle
                        .Désignation = ItemInfos.Désignation
                        .Vue = TypeView.Model

                        .Qte = CDbl(PrpColl(103).Data)
                        .NoTroncon = 0
                        .Longueur = 0
                        .PrpHdépart = CDbl(PrpColl(100).Data) ' Valeur de la Hauteur de départ (décimale)
                        .PrpHfin = CDbl(PrpColl(101).Data) ' Valeur de la Hauteur de fin (décimale)
                        .PrpLongueur = CDbl(PrpColl(102).Data)  ' Valeur de la Longueur horizontale (décimale)
                        .PrpLtotal = CDbl(PrpColl(103).Data)  ' Valeur de la Longueur totale (décimale)
                        .PrpDiamètre = PrpColl(105).Data.ToString      ' Valeur du diamètre (string)
                    End With
                    CsSymInformations.SetInformations(ObjId, ItemInfos)
                Else
                    MessageBox.Show("Aucune Informations à inscrire !.", "UpdateSymInformations", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage(vbCrLf & "*Error UpdateSymInformations*")
        End Try
    End Sub

End Class
End Namespace
