' Registers AutoCAD commands that edit the properties attached to drawing objects and create or
' restyle the multileader labels linked to them. Each command except SSPMLEADER first returns
' silently when the licence is expired. The commands then read remembered choices from the
' current-user registry, prompt in the editor, and pass the work to CsObjProperties, CsGetEntity
' and related helpers. SSOMLEADER creates a leader for one picked object and records the
' object-to-leader link through CsSymDependency and CsEtiInformations. SSUMLEADER later follows
' those same dependency links to restyle existing leaders through UpdateMleader. With Option
' Compare Text, string comparisons here, including the keyword Select Case and the empty-string
' checks, ignore case.
Option Compare Text
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports Selrevel.WPF.Licence.Manager
Imports MelviBex
Imports LorbeNia

Namespace SSAcApp
    ''' <summary>
    ''' The class has no fields. State shared between commands lives on CsApplication (licence
    ''' manager, ObjCFProperties, data server) and in the registry keys SSOBJPROPERTIES and SSTB.
    ''' </summary>
    Public Class CsCmdObjProperties
        ''' <summary>
        ''' Modification des propriétés rédéfinis pour un objet XYZ
        ''' pour des objets selectionnés avec Y de X
        ''' </summary>
        ''' <remarks>Objet = Points de regard</remarks>
        <CommandMethod("SSOBJECT", CommandFlags.UsePickSet)>
        Public Sub CmdObjectProperties()
            If CsApplication.AcLicenceManager.LicenceStatus = LicStatus.Expired Then Return
            Dim EdAc As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

            Dim pStringOptions As New PromptStringOptions("Type d'objet : ")
            'récup. dans la BdR
            Dim H As String = CsRegistre.GetRegSZ(RegRootKey.CURRENT_USER, "SSOBJPROPERTIES", "TypeName", "TUBE PEX SSIGE", False)
            ' With spaces disallowed, a space ends input like Enter does. A multi-word type name
            ' such as the stored default can therefore only be reused through the default value,
            ' not typed.
            pStringOptions.AllowSpaces = False
            pStringOptions.DefaultValue = H
            pStringOptions.UseDefaultValue = True

            ' The Case Else branch always runs, so the prompt is shown exactly once.
            Select Case True
                Case Else
                    Dim pStringResult As PromptResult = EdAc.GetString(pStringOptions)

                    ' Only an OK result with non-empty text replaces H. None, Cancel or any other
                    ' status keep the registry value, and GetProperties still runs afterwards.
                    Select Case pStringResult.Status
                        Case PromptStatus.None

                        Case PromptStatus.OK
                            ' Example: typing PE100 makes H equal PE100, while accepting the
                            ' offered default leaves H equal to the stored name either way.
                            If pStringResult.StringResult <> "" Then
                                H = pStringResult.StringResult
                            End If
                    End Select

            End Select

            ' A new CsObjProperties is built per call, and SSOBJECTS passes the same False first
            ' argument.
            Dim ObjProps As New CsObjProperties
            ObjProps.GetProperties(False, H)

        End Sub
        ''' <summary>
        ''' Modification des propriétés rédéfinis pour un objet XYZ
        ''' sur tous les objets de la BD
        ''' </summary>
        ''' <remarks></remarks>
        <CommandMethod("SSOBJECTS", CommandFlags.UsePickSet)>
        Public Sub CmdObjectsProperties()
            ' Same flow as SSOBJECT without the prompt: the stored TypeName goes straight to
            ' GetProperties.
            If CsApplication.AcLicenceManager.LicenceStatus = LicStatus.Expired Then Return
            Dim H As String = CsRegistre.GetRegSZ(RegRootKey.CURRENT_USER, "SSOBJPROPERTIES", "TypeName", "TUBE PEX SSIGE", False)
            Dim ObjProps As New CsObjProperties
            ObjProps.GetProperties(False, H)
        End Sub
        ''' <summary>
        ''' Affichage/Modification des propriétés d'une étiquette
        ''' </summary>
        ''' <remarks></remarks>
        <CommandMethod("SSPMLEADER")>
        Public Sub CmdPrpQleader()

            ' The form is created per call and shown through AutoCAD's ShowModalDialog, which
            ' blocks until the form closes.
            Dim ObjEtiquette As New CFObjEtiquette
            Try

                With ObjEtiquette
                    Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(ObjEtiquette)
                    Dim result As DialogResult = .DialogResult
                    ' Dispose is reached only when ShowModalDialog returns normally; an exception
                    ' skips it.
                    .Dispose()
                End With

            Catch Err As Autodesk.AutoCAD.Runtime.Exception
                ' Only AutoCAD runtime exceptions are caught and reported here; other exception
                ' types propagate to AutoCAD.
                MessageBox.Show("Erreur Propriétés !." & vbCrLf & Err.Message, "Propriétés d'une étiquette", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End Sub
        ''' <summary>
        ''' Mise à jour des objets d'ACACIA
        ''' </summary>
        ''' <remarks></remarks>
        <CommandMethod("SSUPDOBJECT")>
        Public Sub CmdUpdObject()
            If CsApplication.AcLicenceManager.LicenceStatus = LicStatus.Expired Then Return

            Dim EdAc As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
            Dim DbAc As Database = HostApplicationServices.WorkingDatabase

            ' The helper is built before the prompts but used only if the user confirms the
            ' update.
            Dim ObjProps As New CsObjProperties

            '------------------------------------------
            'Type de selection
            '------------------------------------------

            'Valeurs par défaut enregistrées                                
            Dim DefKEY As String = CsRegistre.GetRegSZ(RegRootKey.CURRENT_USER, "SSTB", "DefaultKeyword", "", False)

            'Saisie du mot clé
            Dim PrKeyOpt As New PromptKeywordOptions(vbCrLf & "Type de sélection : ")
            ' The two keywords are matched by the Select Case below. The stored default is applied
            ' only when non-empty, so the very first run offers no default.
            PrKeyOpt.Keywords.Add("Tous")
            PrKeyOpt.Keywords.Add("Select")
            If DefKEY <> "" Then PrKeyOpt.Keywords.Default = DefKEY
            ' Enter alone is accepted, but the command continues only when the result status is
            ' OK.
            PrKeyOpt.AllowNone = True
            Dim PrKeyRes As PromptResult = EdAc.GetKeywords(PrKeyOpt)


            '------------------------------------------
            'Menu Contextuel
            '------------------------------------------
            If PrKeyRes.Status = Autodesk.AutoCAD.EditorInput.PromptStatus.OK Then

                ' This placeholder is replaced by GetFilterSelAll. If the keyword matches neither
                ' case, the empty collection fails the Count test and nothing happens.
                Dim oID_col As ObjectIdCollection = New ObjectIdCollection                                'lsite des Id  Objects. à traiter

                'Types des objects
                Dim alTyObj As ArrayList = CsSymObjectsTypes.GetTypesObjects()

                ' Each branch first saves the chosen keyword as the SSTB DefaultKeyword.
                ' SSUMLEADER reads and writes the same value, so the last mode chosen in either
                ' command becomes the default for both.
                Select Case PrKeyRes.StringResult
                    Case "Tous"
                        CsRegistre.SetRegSZ(RegRootKey.CURRENT_USER, "SSTB", "DefaultKeyword", "Tous", False)
                        ' Tous passes True and Select passes False as the first argument. The
                        ' entity filter (the DXF type names POLYLINE, LWPOLYLINE and SPLINE) and
                        ' the type list alTyObj are identical in both branches.
                        oID_col = CsGetEntity.GetFilterSelAll(True, "POLYLINE,LWPOLYLINE,SPLINE", alTyObj, False, True)
                    Case "Select"
                        CsRegistre.SetRegSZ(RegRootKey.CURRENT_USER, "SSTB", "DefaultKeyword", "Select", False)
                        oID_col = CsGetEntity.GetFilterSelAll(False, "POLYLINE,LWPOLYLINE,SPLINE", alTyObj, False, True)

                End Select
                'Nombre de block trouvés
                If oID_col.Count > 0 Then

                    ' The objects are highlighted before the question so the user sees which ones
                    ' would be updated.
                    CsGetEntity.Highlight(oID_col, True)

                    ' Example: a collection of 4 ids produces 4 Objet(s) trouvé(s). as the first
                    ' line of the message.
                    Dim T1 As String = oID_col.Count.ToString & " Objet(s) trouvé(s)."
                    Dim T2 As String = "Voulez-vous mettre à jour les Objects ?."
                    Dim T3 As String = "Mise à jour des Objects SELREVEL"
                    If MessageBox.Show(T1 & vbCrLf & T2, T3, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' Only a Yes answer updates the objects; No leaves the drawing unchanged.
                        ObjProps.UpdateObjects(oID_col)
                    End If


                End If

            End If

        End Sub
        <CommandMethod("SSOMLEADER")>
        Public Sub CmdoMleader()
            ' Exited is False on entry and becomes True only when the drag is cancelled. It gates
            ' the database write that adds the leader.
            Dim Exited As Boolean
            If CsApplication.AcLicenceManager.LicenceStatus = LicStatus.Expired Then Return

            Dim EdAc As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
            Dim DbAc As Database = HostApplicationServices.WorkingDatabase
            Dim ObjProp As New CsObjProperties

            Dim MLeaderJig As CsMLeaderJig = Nothing

            'Récupère les propriétés de l'étiquette dans la base de registre
            If CsApplication.ObjCFProperties Is Nothing Then CsApplication.ObjCFProperties = New CFObjProperties

            'Récup données SQL Serveur
            CsApplication.ObjCFProperties.DataSetAcDatas = CsApplication.ObjAcDatasServer.DataSetDatas

            Dim FactorScale As Double = CsAcFunctions.GetScaleFactor
            ' These seven label settings, with the same literals, are also read by SSUMLEADER.
            ' Keep both lists in step so new and restyled leaders get the same style.
            Dim LandingGap As Double = CsRegistre.GetRegDouble(RegRootKey.CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "LandingGap", 10, False)
            Dim ArrowSize As Double = CsRegistre.GetRegDouble(RegRootKey.CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "ArrowSize", 50, False)
            Dim DoglegLength As Double = CsRegistre.GetRegDouble(RegRootKey.CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "DoglegLength", 100, False)

            Dim TextHeight As Double = CsRegistre.GetRegDouble(RegRootKey.CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "HauteurTexte", 50, False)
            Dim EnableFrameText As Boolean = CsRegistre.GetRegBOOL(RegRootKey.CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "TexteEncadré", True)
            Dim BackgroundFill As Boolean = CsRegistre.GetRegBOOL(RegRootKey.CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "TexteCaché", True)
            Dim LTypeSpline As Boolean = CsRegistre.GetRegBOOL(RegRootKey.CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "LTypeSpline", False)

            ' A cancelled or failed pick yields an id that fails the checks below, so nothing else
            ' runs.
            Dim ObjPoly As ObjectId = CsGetEntity.GetEntity(vbCrLf & "Sélectionnez un Objet SELREVEL : ")
            If ObjPoly.IsValid And Not ObjPoly.IsErased And Not ObjPoly.IsEffectivelyErased Then

                Dim StrTexte As String = ObjProp.GetObjTexte(ObjPoly)
                ' PtDef is read from CsGetEntity straight after the pick. It is then handed to the
                ' jig together with the object's text and FactorScale.
                Dim PtDef As Point3d = CsGetEntity.PikedPoint
                Dim selPick = CsGetEntity.SelObjId

                If CsXrecord.IsSSobject(ObjPoly, "SELREVEL", Nothing, "") Then

                    ' NameObj is read from CsXrecord right after IsSSobject has checked this
                    ' object. The leader is created only when ObjCFProperties knows that type.
                    Dim NameObj = CsXrecord.ObjetType
                    'Type existant ?
                    If CsApplication.ObjCFProperties.ExistObjectType(NameObj) Then

                        If Not Exited Then

                            MLeaderJig = New CsMLeaderJig(StrTexte, PtDef, FactorScale)

                            With MLeaderJig
                                .TextHeight = TextHeight
                                .EnableFrameText = EnableFrameText
                                .BackgroundFill = BackgroundFill
                                .LandingGap = LandingGap
                                .DoglegLength = DoglegLength
                                .ArrowSize = ArrowSize
                                ' The stored spline flag selects a spline leader when True and a
                                ' straight leader otherwise.
                                If LTypeSpline Then
                                    .LeaderLineType = LeaderType.SplineLeader
                                Else
                                    .LeaderLineType = LeaderType.StraightLeader
                                End If
                            End With

                            Dim res As PromptResult

                            ' Drag repeats on any status other than OK or Cancel. OK keeps the
                            ' leader built by the jig; Cancel sets Exited so nothing is added.
                            Do

                                res = EdAc.Drag(MLeaderJig)

                                Select Case res.Status
                                    Case PromptStatus.Cancel
                                        Exited = True

                                End Select

                            Loop Until res.Status = PromptStatus.OK Or res.Status = PromptStatus.Cancel

                        End If

                        If Not Exited Then

                            'Creation svg
                            Dim DbTrans As Autodesk.AutoCAD.DatabaseServices.Transaction = DbAc.TransactionManager.StartTransaction()
                            Dim instance As ObjectId
                            Try
                                ' Using disposes the transaction, so if Commit is not reached the
                                ' model-space change is rolled back.
                                Using DbTrans
                                    Dim ObjMLeader As MLeader = MLeaderJig.GetEntity

                                    Dim DbTabBlock As Autodesk.AutoCAD.DatabaseServices.BlockTable = DbTrans.GetObject(DbAc.BlockTableId, OpenMode.ForRead, False)
                                    Dim DbTabBlockTblRec As Autodesk.AutoCAD.DatabaseServices.BlockTableRecord
                                    DbTabBlockTblRec = DbTrans.GetObject(DbTabBlock(BlockTableRecord.ModelSpace), OpenMode.ForWrite, False)
                                    ' AppendEntity returns the new leader's ObjectId. It is kept
                                    ' in instance for the linking steps that run after the
                                    ' transaction.
                                    instance = DbTabBlockTblRec.AppendEntity(ObjMLeader)
                                    ' Registering the new leader with the transaction is needed
                                    ' for it to be committed along with the model-space change.
                                    DbTrans.AddNewlyCreatedDBObject(ObjMLeader, True)
                                    ' Commit happens before the linking calls, so the leader is
                                    ' already in the drawing when they run. A failure in those
                                    ' calls leaves the leader in place without its links.
                                    DbTrans.Commit()
                                End Using

                                'Mise à jour des données de l'étiquette d'un objet
                                ObjProp.SetProperties(ObjPoly, instance)

                                'Propriétés liées
                                Dim SymD As New CsSymDependency
                                ' This object-to-leader dependency is what UpdateMleader reads
                                ' back through GetIdColDependency to find the leaders of a
                                ' selected object.
                                SymD.Add(ObjPoly, instance)

                                'Enregistrement des données de l'étiquette
                                Dim DataQLeader As New CsEtiInformations
                                With DataQLeader
                                    .EtiType = LorbeNia.SSEtiType.ssMLeader
                                    ' Handles are stored as Long values because, unlike ObjectIds,
                                    ' handles stay the same when the drawing is reopened.
                                    .HandleEti = instance.Handle.Value
                                    .HandleObject = ObjPoly.Handle.Value
                                End With
                                ' The label record is attached to the leader's id, not to the
                                ' picked object.
                                DataQLeader.SetAt(instance)

                            Catch Err As Autodesk.AutoCAD.Runtime.Exception
                                ' Only AutoCAD runtime exceptions are reported here; other
                                ' exception types propagate.
                                MessageBox.Show(Err.Message, "SSOMLEADER Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try

                        End If

                    End If

                End If
                '----------------------------
                'Dé surligne sym
                '----------------------------
                CsGetEntity.Highlight(ObjPoly, False)

            End If
        End Sub
        ''' <summary>
        ''' Mise à jour d'un groupe d'étiquette
        ''' </summary>
        ''' <remarks></remarks>
        <CommandMethod("SSUMLEADER")>
        Public Sub CmdUpdMleader()
            If CsApplication.AcLicenceManager.LicenceStatus = LicStatus.Expired Then Return

            Dim EdAc As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
            Dim DbAc As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase

            '------------------------------------------
            'Type de selection
            '------------------------------------------

            'Valeurs par défaut enregistrées                                
            Dim DefKEY As String = CsRegistre.GetRegSZ(RegRootKey.CURRENT_USER, "SSTB", "DefaultKeyword", "", False)

            'Saisie du mot clé
            Dim PrKeyOpt As New PromptKeywordOptions(vbCrLf & "Type de sélection : ")
            PrKeyOpt.Keywords.Add("Tous")
            PrKeyOpt.Keywords.Add("Select")
            ' Same keyword prompt as SSUPDOBJECT, using the shared SSTB DefaultKeyword.
            If DefKEY <> "" Then PrKeyOpt.Keywords.Default = DefKEY
            PrKeyOpt.AllowNone = True
            Dim PrKeyRes As PromptResult = EdAc.GetKeywords(PrKeyOpt)


            '------------------------------------------
            'Menu Contextuel
            '------------------------------------------
            If PrKeyRes.Status = Autodesk.AutoCAD.EditorInput.PromptStatus.OK Then

                Dim oID_col As ObjectIdCollection = New ObjectIdCollection                                'lsite des Id blocs  à traiter

                'Types des blocs
                Dim alTyObj As ArrayList = CsSymObjectsTypes.GetTypesObjects()

                Select Case PrKeyRes.StringResult
                    Case "Tous"
                        CsRegistre.SetRegSZ(RegRootKey.CURRENT_USER, "SSTB", "DefaultKeyword", "Tous", False)
                        ' Same two selection calls as SSUPDOBJECT: True for Tous and False for
                        ' Select, with the same entity filter and type list.
                        oID_col = CsGetEntity.GetFilterSelAll(True, "POLYLINE,LWPOLYLINE,SPLINE", alTyObj, False, True)
                    Case "Select"
                        CsRegistre.SetRegSZ(RegRootKey.CURRENT_USER, "SSTB", "DefaultKeyword", "Select", False)
                        oID_col = CsGetEntity.GetFilterSelAll(False, "POLYLINE,LWPOLYLINE,SPLINE", alTyObj, False, True)

                End Select
                'Nombre de block trouvés
                If oID_col.Count > 0 Then


                    CsGetEntity.Highlight(oID_col, True)
                    ' UpdateScreen forces the highlight to be drawn before the modal message box
                    ' blocks the session.
                    Autodesk.AutoCAD.ApplicationServices.Core.Application.UpdateScreen()

                    Dim T1 As String = oID_col.Count.ToString & " Objet(s) trouvé(s)."
                    Dim T2 As String = "Voulez-vous mettre à jour les étiquettes ?."
                    Dim T3 As String = "Mis à jour des étiquettes"
                    If MessageBox.Show(T1 & vbCrLf & T2, T3, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                        ' Label settings are read only after a Yes answer, from the same registry
                        ' values that SSOMLEADER uses.
                        Dim FactorScale As Double = CsAcFunctions.GetScaleFactor
                        Dim TextHeight As Double = CsRegistre.GetRegDouble(RegRootKey.CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "HauteurTexte", 50, False)
                        Dim ArrowSize As Double = CsRegistre.GetRegDouble(RegRootKey.CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "ArrowSize", 50, False)
                        Dim LandingGap As Double = CsRegistre.GetRegDouble(RegRootKey.CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "LandingGap", 10, False)
                        Dim DoglegLength As Double = CsRegistre.GetRegDouble(RegRootKey.CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "DoglegLength", 100, False)

                        Dim EnableFrameText As Boolean = CsRegistre.GetRegBOOL(RegRootKey.CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "TexteEncadré", True)
                        Dim BackgroundFill As Boolean = CsRegistre.GetRegBOOL(RegRootKey.CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "TexteCaché", True)
                        Dim LTypeSpline As Boolean = CsRegistre.GetRegBOOL(RegRootKey.CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "LTypeSpline", False)

                        UpdateMleader(oID_col, TextHeight, ArrowSize, LandingGap, DoglegLength, EnableFrameText, BackgroundFill, LTypeSpline)

                    End If

                    'Dé surligne sym
                    If oID_col.Count > 0 Then
                        ' Highlighting is removed whether the answer was Yes or No.
                        CsGetEntity.Highlight(oID_col, False)
                        Autodesk.AutoCAD.ApplicationServices.Core.Application.UpdateScreen()
                    End If

                End If

            End If

        End Sub

#Region "Update Mleaders"
        ''' <summary>
        ''' Mise à jour des Mleaders
        ''' </summary>
        ''' <param name="ObjIds">Collection des entitées à mettre à jour</param>
        ''' <param name="TextHeight">Hauteur du texte de l'étiquette</param>
        ''' <param name="ArrowSize">Taille de la flêche</param>
        ''' <param name="LandingGap">Taille du talon</param>
        ''' <param name="DoglegLength">Longueur du texte</param>
        ''' <param name="EnableFrameText">Activer si le texte de l'étiquette est encadré</param>
        ''' <param name="BackgroundFill">Activer si le texte de l'étiquette est caché</param>
        ''' <param name="LTypeSpline">Dessine l'étiquette sous forme de ligne spline (True) ou straight (False)</param>
        ''' <remarks></remarks>
        Private Sub UpdateMleader(ObjIds As ObjectIdCollection,
                                  TextHeight As Double,
                                  ArrowSize As Double,
                                  LandingGap As Double,
                                  DoglegLength As Double,
                                  EnableFrameText As Boolean,
                                  BackgroundFill As Boolean,
                                  LTypeSpline As Boolean)

            ' The licence is checked again, and an empty collection returns before any transaction
            ' starts.
            If CsApplication.AcLicenceManager.LicenceStatus = LicStatus.Expired Then Return
            'Nombre de blocs à traiter
            If ObjIds.Count <= 0 Then Return

            Dim ObjSymD As New CsSymDependency
            Dim ObjId As ObjectId


            'Ok Start transaction
            Dim DbTrans As Autodesk.AutoCAD.DatabaseServices.Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()

            ' One transaction covers every leader. Commit runs only after the whole loop, so an
            ' AutoCAD exception on any object leaves all leaders unchanged.
            Using DbTrans

                Try

                    Dim ObjIdColSym As ObjectIdCollection                   'liste des sym depedent
                    Dim ObjSym As DBObject                      'objet block ou geodata
                    'Traitement de la sélection
                    For Each ObjId In ObjIds

                        ' Invalid or erased ids in the selection are skipped.
                        If ObjId.IsValid And Not ObjId.IsErased Then

                            ' The dependent ids are those registered by CsSymDependency.Add in
                            ' SSOMLEADER. An object with a count of zero is passed over.
                            ObjIdColSym = ObjSymD.GetIdColDependency(ObjId)

                            'Nombres de Blocks trouvés et presents dans les templates
                            If ObjIdColSym.Count > 0 Then
                                For Each idBl As ObjectId In ObjIdColSym

                                    If idBl.IsValid And Not idBl.IsErased Then
                                        ' Each dependent is opened for write before its type is
                                        ' known, but only MLeaders are changed.
                                        ObjSym = DbTrans.GetObject(idBl, OpenMode.ForWrite, False)

                                        If TypeOf (ObjSym) Is MLeader Then

                                            Dim _MLeader As MLeader = ObjSym

                                            ' The MText is edited through this local variable and
                                            ' assigned back to the leader below. That assignment
                                            ' is how the new height and background fill reach the
                                            ' leader's text.
                                            Dim _Mtext As MText = _MLeader.MText

                                            ' TextHeight is set on both the leader and its MText.
                                            ' The frame setting goes on the leader; the background
                                            ' fill goes on the MText.
                                            _MLeader.TextHeight = TextHeight
                                            _MLeader.ArrowSize = ArrowSize
                                            _MLeader.LandingGap = LandingGap
                                            _MLeader.DoglegLength = DoglegLength
                                            _MLeader.EnableFrameText = EnableFrameText
                                            If LTypeSpline Then
                                                _MLeader.LeaderLineType = LeaderType.SplineLeader
                                            Else
                                                _MLeader.LeaderLineType = LeaderType.StraightLeader
                                            End If

                                            _Mtext.TextHeight = TextHeight
                                            _Mtext.BackgroundFill = BackgroundFill

                                            _MLeader.MText = _Mtext

                                        End If

                                    End If

                                Next 'idBl
                            End If

                        End If

                    Next 'ObjId 
                    '------------------------------------------------------
                    'Validation des propriétés du block
                    '------------------------------------------------------
                    DbTrans.Commit()

                Catch Err As Autodesk.AutoCAD.Runtime.Exception
                    ' Abort rolls back every leader changed so far in this call before the error
                    ' is shown.
                    DbTrans.Abort()
                    MessageBox.Show("Erreur mise à jour des étiquettes !." & vbCrLf & Err.Message, "Mis à jour des étiquettes", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try

            End Using

        End Sub

#End Region
    End Class
End Namespace
