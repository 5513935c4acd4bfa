' Registers the AutoCAD commands that work on SELREVEL drawing objects and on the multileader
' labels attached to them. SSOBJECT and SSOBJECTS hand a type name to
' CsObjProperties.GetProperties, and SSUPDOBJECT passes a selection to
' CsObjProperties.UpdateObjects. SSOMLEADER drags a new MLeader from a picked object, commits it,
' then links it to that object through CsSymDependency and CsEtiInformations. SSUMLEADER later
' follows those links to restyle the labels. Style values, the last type name and the last
' selection keyword are all shared through the current-user registry. Option Compare Text makes
' every string comparison here case-insensitive, which includes the keyword Select Case and the
' empty-string tests.
Option Compare Text

#Region " Imports "

Imports MelviBex
Imports LorbeNia
Imports SSAcShared.CsAcFunctions
Imports SylaVo.CsAcTypeEncadre
Imports SSAwInfragisticsShared.CsUtils
Imports System.Windows.Forms
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.GraphicsSystem
Imports SylaVo.CsAcPStyle
Imports System.Drawing

#End Region

Namespace SSAcApp
''' <summary>
''' Holds no fields. Everything shared between the commands goes through CsApplication, the static
''' helpers and the registry, so each command can run on its own.
''' </summary>
Public Class CsCmdObjProperties

#Region " Méthodes Commandes Objet "

    ''' <summary>
    ''' Asks for an object type name, using the stored one as the default, and then opens the common
    ''' properties workflow for that type.
    ''' </summary>
    <CommandMethod("SSOBJECT", CommandFlags.Redraw)>
    Public Sub CmdObjectProperties()

        ' Every command here except SSPMLEADER checks the licence first and returns quietly
        ' without prompting when it fails.
        If Not CsApplication.AcLicence.IsValidLicence() Then Exit Sub

        Dim Editor As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        Dim PO As New PromptStringOptions("Type d'objet : ")
        ' If the registry value is missing, the literal fallback is used as the default type name.
        Dim TypeName As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES", "TypeName", "TUBE PEX SSIGE", False)
        ' With AllowSpaces off, a space ends the input like Enter does. A typed name therefore
        ' cannot contain spaces, although the stored default can.
        PO.AllowSpaces = False
        PO.DefaultValue = TypeName
        PO.UseDefaultValue = True
        Dim PR As PromptResult = Editor.GetString(PO)
        ' Only an OK reply with text replaces the stored name. Any other status, including cancel,
        ' keeps the registry value, and GetProperties still runs with it.
        Select Case PR.Status   ' Traitement des resultats 
            Case PromptStatus.None
            Case PromptStatus.OK
                If PR.StringResult <> "" Then TypeName = PR.StringResult
        End Select

        ' Appel une classe commune aux objets
        Dim CFCommun As New CsObjProperties()
        ' Nothing is written back to the registry here, so a typed name is not remembered by this
        ' method.
        CFCommun.GetProperties(False, TypeName)

    End Sub

    ''' <summary>
    ''' Skips the prompt and reuses the last stored type name. This matches SSOBJECT when the user
    ''' simply accepts the default.
    ''' </summary>
    <CommandMethod("SSOBJECTS", CommandFlags.Redraw)>
    Public Sub CmdObjectsProperties()

        If Not CsApplication.AcLicence.IsValidLicence() Then Exit Sub

        Dim Typename As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES", "TypeName", "TUBE PEX SSIGE", False)
        ' Appel une classe commune aux objets
        Dim CFCommun As New CsObjProperties()
        CFCommun.GetProperties(False, Typename)  'False = sort de la boucle après la création d'un objet

    End Sub

    ''' <summary>
    ''' Shows the label dialog modally with no licence check. Its DialogResult does not change what
    ''' happens next, and the form is disposed inside the With block.
    ''' </summary>
    <CommandMethod("SSPMLEADER")>
    Public Sub CmdPrpQleader()
        Dim Fmleader As New CFObjEtiquette()
        Try
            With Fmleader
                Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(Fmleader)
                Select Case .DialogResult
                    Case System.Windows.Forms.DialogResult.OK
                    Case Else
                End Select
                .Dispose()
            End With
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Dim PrSentence As String = "Erreur Propriétés !."
            Dim Title As String = "Propriétés d'une étiquette"
            MessageBox.Show(PrSentence & vbCrLf & ex.Message, Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user choose all matching objects or a manual selection. It highlights them, asks
    ''' for confirmation, and then hands the ids to CsObjProperties.UpdateObjects.
    ''' </summary>
    <CommandMethod("SSUPDOBJECT")>
    Public Sub CmdUpdObject()

        If Not CsApplication.AcLicence.IsValidLicence() Then Exit Sub

        Dim Editor As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase

        ' Appel une classe commune aux objets
        Dim CFCommun As New CsObjProperties()

        ' Lecture Variable Registre
        Dim DefaultWord As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSTB", "DefaultKeyword", "", False)

        ' Définition du mot clef
        Dim PTSelOptions As New PromptKeywordOptions(vbCrLf & "Type de sélection : ")
        PTSelOptions.Keywords.Add("Tous")
        PTSelOptions.Keywords.Add("Select")
        ' An empty stored value leaves the prompt without a default keyword.
        If DefaultWord <> "" Then PTSelOptions.Keywords.Default = DefaultWord
        ' With AllowNone, an empty reply is accepted instead of re-prompting. The selection
        ' branches below only run when the status is OK.
        PTSelOptions.AllowNone = True
        Dim PTSelResult As PromptResult = Editor.GetKeywords(PTSelOptions)
        Select Case PTSelResult.Status
            Case PromptStatus.OK
                Dim IdsCollection As New ObjectIdCollection
                ' The list of known object types is passed to GetFilterSelAll together with the
                ' entity filter, so only polylines, lightweight polylines and splines of those
                ' types are collected.
                Dim TypesObjectsList As ArrayList = CsSymObjectsTypes.GetTypesObjects()
                Select Case PTSelResult.StringResult
                    Case "Tous"
                        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSTB", "DefaultKeyword", "Tous", False)
                        ' Lecture de tous les objets dessin ayant un SSObject
                        IdsCollection = CsGetEntity.GetFilterSelAll(True, "POLYLINE,LWPOLYLINE,SPLINE", TypesObjectsList, False, True)
                    Case "Select"
                        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSTB", "DefaultKeyword", "Select", False)
                        ' Sélection objets dessin
                        IdsCollection = CsGetEntity.GetFilterSelAll(False, "POLYLINE,LWPOLYLINE,SPLINE", TypesObjectsList, False, True)
                End Select
                ' An empty result ends the command without a dialog.
                If IdsCollection.Count > 0 Then
                    ' Mise en évidence des objets du dessin
                    CsGetEntity.Highlight(IdsCollection, True)
                    ' Mise à jour des objets du dessin 
                    Dim PrSentence As String = IdsCollection.Count.ToString & " Objet(s) trouvé(s)."
                    Dim STitre As String = "Voulez-vous mettre à jour les Objects ?."
                    Dim Title As String = "Mise à jour des Objects SELREVEL"
                    Dim Response As DialogResult = MessageBox.Show(PrSentence & vbCrLf & STitre, Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    ' Answering No leaves the objects unchanged.
                    If Response = DialogResult.Yes Then
                        CFCommun.UpdateObjects(IdsCollection)
                    End If
                End If
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Creates one label for one picked SELREVEL object. The object must pass the SELREVEL xrecord
    ''' check and have a type the properties form knows. The leader is then dragged, appended to
    ''' model space and committed, after which its properties, dependency link and label record are
    ''' written.
    ''' </summary>
    <CommandMethod("SSOMLEADER")>
    Public Sub CmdoMleader()

        If Not CsApplication.AcLicence.IsValidLicence() Then Exit Sub

        Dim ObjId As ObjectId
        Dim PkdPt As Point3d
        Dim ObjIdsel As ObjectId
        Dim SelObjId As ObjectId
        Dim TxtLabel As String
        Dim BPoint As Boolean

        Dim Editor As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase

        ' Classe pour la gestion des objets 
        Dim CFCommun As New CsObjProperties()

        Dim JigMleader As CsMLeaderJig = Nothing

        Dim LdgGap As Double
        Dim ArrowSize As Double
        Dim DoglegLength As Double
        Dim TextHeight As Double
        Dim EnableFrameText As Boolean
        Dim BackgroundFill As Boolean
        Dim BLTypeSpline As Boolean

        ' The shared properties form is created on first use and reused. Its dataset is reassigned
        ' on every run so ExistObjectType checks against the current server data.
        If CsApplication.ObjCFProperties Is Nothing Then
            CsApplication.ObjCFProperties = New CFObjProperties()
        End If
        CsApplication.ObjCFProperties.DataSetAcDatas = CsApplication.ObjAcDatasServer.DataSetDatas

        'Facteur d'échelle par rapport à 1:100
        Dim ScaleFactor As Double = GetScaleFactor()

        ' Lecture Variable Registre
        LdgGap = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "LandingGap", 10.0, False)
        ArrowSize = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "ArrowSize", 50.0, False)
        DoglegLength = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "DoglegLength", 100.0, False)
        TextHeight = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "HauteurTexte", 50.0, False)
        EnableFrameText = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "TexteEncadré", True)
        BackgroundFill = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "TexteCaché", True)
        BLTypeSpline = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "LTypeSpline", False)

        ' Sélection d'un object
        ObjIdsel = CsGetEntity.GetEntity(vbCrLf & "Sélectionnez un Objet SELREVEL : ")

        ' A cancelled or empty pick gives an id that fails these tests, and the command ends
        ' without touching the highlight.
        If ObjIdsel.IsValid And Not ObjIdsel.IsErased And Not ObjIdsel.IsEffectivelyErased Then
            ' The label text is read before the SELREVEL type check below. It is only used if that
            ' check passes.
            TxtLabel = CFCommun.GetObjTexte(ObjIdsel)
            'Récupération du point picker ainsi que de l'objet sélectionné
            PkdPt = CsGetEntity.PikedPoint
            SelObjId = CsGetEntity.SelObjId

            ' Vérification du type de l'objet
            If CsXrecord.IsSSobject(ObjIdsel, "SELREVEL", Nothing, "") Then
                Dim Label As String = CsXrecord.ObjetType
                If CsApplication.ObjCFProperties.ExistObjectType(Label) Then
                    ' Validation de la création du leader
                    If Not BPoint Then
                        ' The jig starts at the picked point and gets the scale factor. The
                        ' registry style values are set on it before the first drag.
                        JigMleader = New CsMLeaderJig(TxtLabel, PkdPt, ScaleFactor)
                        With JigMleader
                            .TextHeight = TextHeight
                            .EnableFrameText = EnableFrameText
                            .BackgroundFill = BackgroundFill
                            .LandingGap = LdgGap
                            .DoglegLength = DoglegLength
                            .ArrowSize = ArrowSize
                            If BLTypeSpline Then
                                .LeaderLineType = LeaderType.SplineLeader
                            Else
                                .LeaderLineType = LeaderType.StraightLeader
                            End If
                        End With
                        Dim PrPointRes As PromptResult
                        ' Any status other than OK or Cancel, such as None, restarts the drag.
                        ' Only placing the label or cancelling ends the loop.
                        Do
                            PrPointRes = Editor.Drag(JigMleader)
                            Select Case PrPointRes.Status
                                Case PromptStatus.Cancel
                                    BPoint = True
                                Case PromptStatus.OK
                                Case Else
                            End Select
                        Loop Until (PrPointRes.Status = PromptStatus.OK) Or (PrPointRes.Status = PromptStatus.Cancel)
                    End If

                    ' A cancelled drag creates nothing, but the highlight is still reset further
                    ' down.
                    If Not BPoint Then

                        ' The transaction is started outside Using but disposed by it. If an
                        ' exception is thrown before Commit, the Using block ends it without
                        ' committing.
                        Dim acTrans As Transaction = Db.TransactionManager.StartTransaction()
                        Try
                            Using acTrans
                                'Création de l'objet MLeader
                                Dim MLeader As MLeader = CType(JigMleader.GetEntity, MLeader)
                                Dim bt As BlockTable = acTrans.GetObject(Db.BlockTableId, OpenMode.ForRead, False)
                                Dim btr As BlockTableRecord = acTrans.GetObject(bt(BlockTableRecord.ModelSpace), OpenMode.ForWrite, False)

                                ObjId = btr.AppendEntity(MLeader)
                                acTrans.AddNewlyCreatedDBObject(MLeader, True)
                                acTrans.Commit()
                            End Using

                            ' Mise à jour des propriétés de l'objet
                            CFCommun.SetProperties(ObjIdsel, ObjId)

                            ' The link from source object to label is what
                            ' CsSymDependency.GetIdColDependency returns later, which lets
                            ' SSUMLEADER find the labels from the selected objects.
                            Dim OSymDepency As New CsSymDependency
                            OSymDepency.Add(ObjIdsel, ObjId)

                            ' The label record stores both handles as numbers: the label's own
                            ' handle and the source object's handle. SetAt then attaches the
                            ' record to the new leader.
                            Dim InfoEti As New CsEtiInformations
                            With InfoEti
                                .EtiType = SSEtiType.ETI_OBJECT
                                .HandleEti = ObjId.Handle.Value
                                .HandleObject = ObjIdsel.Handle.Value
                                .SetAt(ObjId)
                            End With
                        Catch ex As Autodesk.AutoCAD.Runtime.Exception
                            MessageBox.Show(ex.Message, "SSOMLEADER Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try

                    End If

                Else
                    'Type de l'objet non traité
                End If
            Else
                'Pas un objet
            End If
            'Rétablissement du hilight
            CsGetEntity.Highlight(ObjIdsel, False)
        End If

    End Sub

    ''' <summary>
    ''' Uses the same selection flow as SSUPDOBJECT. After confirmation it restyles every MLeader
    ''' linked to the selected objects with the current registry values.
    ''' </summary>
    <CommandMethod("SSUMLEADER")>
    Public Sub CmdUpdMleader()

        If Not CsApplication.AcLicence.IsValidLicence() Then Exit Sub

        Dim Editor As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase


        ' Lecture Variable Registre
        Dim DefaultWord As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSTB", "DefaultKeyword", "", False)

        ' Définition du mot clef
        Dim PTSelOptions As New PromptKeywordOptions(vbCrLf & "Type de sélection : ")
        PTSelOptions.Keywords.Add("Tous")
        PTSelOptions.Keywords.Add("Select")
        If DefaultWord <> "" Then PTSelOptions.Keywords.Default = DefaultWord
        PTSelOptions.AllowNone = True
        Dim PTSelResult As PromptResult = Editor.GetKeywords(PTSelOptions)
        Select Case PTSelResult.Status
            Case PromptStatus.OK
                Dim IdsCollection As New ObjectIdCollection
                Dim TypesObjectsList As ArrayList = CsSymObjectsTypes.GetTypesObjects()
                Select Case PTSelResult.StringResult
                    Case "Tous"
                        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSTB", "DefaultKeyword", "Tous", False)
                        ' Lecture de tous les objets dessin ayant un SSObject
                        IdsCollection = CsGetEntity.GetFilterSelAll(True, "POLYLINE,LWPOLYLINE,SPLINE", TypesObjectsList, False, True)
                    Case "Select"
                        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSTB", "DefaultKeyword", "Select", False)
                        ' Sélection objets dessin
                        IdsCollection = CsGetEntity.GetFilterSelAll(False, "POLYLINE,LWPOLYLINE,SPLINE", TypesObjectsList, False, True)
                End Select
                If IdsCollection.Count > 0 Then
                    ' Mise en évidence des étiquettes du dessins
                    CsGetEntity.Highlight(IdsCollection, True)
                    ' Redraws the screen so the highlight is visible before the modal message box
                    ' blocks the command.
                    Autodesk.AutoCAD.ApplicationServices.Core.Application.UpdateScreen()
                    ' Mise à jour des étiquettes du dessin 
                    Dim PrSentence As String = IdsCollection.Count.ToString & " Objet(s) trouvé(s)."
                    Dim STitre As String = "Voulez-vous mettre à jour les étiquettes ?."
                    Dim Title As String = "Mis à jour des étiquettes"
                    Dim Response As DialogResult = MessageBox.Show(PrSentence & vbCrLf & STitre, Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If Response = DialogResult.Yes Then
                        'Facteur d'échelle par rapport à 1:100
                        Dim ScaleFactor As Double = GetScaleFactor()
                        ' The style values are read only after the user answers Yes, so answering
                        ' No costs no registry reads.
                        Dim TextHeight As Double = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "HauteurTexte", 50.0, False)
                        Dim ArrowSize As Double = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "ArrowSize", 50.0, False)
                        Dim LandingGap As Double = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "LandingGap", 10.0, False)
                        Dim DoglegLength As Double = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "DoglegLength", 100.0, False)
                        Dim EnableFrameText As Boolean = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "TexteEncadré", True)
                        Dim BackgroundFill As Boolean = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "TexteCaché", True)
                        Dim BLTypeSpline As Boolean = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSOBJPROPERTIES\ETIQUETTE", "LTypeSpline", False)
                        UpdateMleader(IdsCollection, TextHeight, ArrowSize, LandingGap, DoglegLength, EnableFrameText, BackgroundFill, BLTypeSpline)
                    End If
                    ' The highlight is cleared whether the user answered Yes or No.
                    If IdsCollection.Count > 0 Then
                        CsGetEntity.Highlight(IdsCollection, False)
                        Autodesk.AutoCAD.ApplicationServices.Core.Application.UpdateScreen()
                    End If
                End If
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' For each source id it looks up the linked labels and opens each one for write, but only
    ''' MLeader entities are changed; other dependents are opened and left alone. The values are
    ''' applied as given, with no scaling done here.
    ''' </summary>
    Private Sub UpdateMleader(ObjIds As ObjectIdCollection, TextHeight As Double, ArrowSize As Double, LandingGap As Double, DoglegLength As Double, EnableFrameText As Boolean, BackgroundFill As Boolean, LTypeSpline As Boolean)

        ' The licence is checked again here, in addition to the check in the calling command.
        If Not CsApplication.AcLicence.IsValidLicence() Then Exit Sub

        If ObjIds.Count > 0 Then
            ' Classe des dépendances des objects
            Dim OSymDepency As New CsSymDependency

            Dim Db As Database = HostApplicationServices.WorkingDatabase
            Using Trans As Transaction = Db.TransactionManager.StartTransaction()
                Try
                    For Each ObjId As ObjectId In ObjIds
                        ' Invalid or erased source ids are skipped without error.
                        If ObjId.IsValid And Not ObjId.IsErased Then
                            ' Dépendance d'une étiquette
                            Dim DepIds As ObjectIdCollection = OSymDepency.GetIdColDependency(ObjId)
                            ' A source object with no linked labels adds nothing to the batch.
                            If DepIds.Count > 0 Then
                                For Each ObjIdDep As ObjectId In DepIds
                                    ' Labels that are invalid or erased are skipped, so a label
                                    ' deleted by hand does not stop the update.
                                    If ObjIdDep.IsValid And Not ObjIdDep.IsErased Then
                                        Dim [Object] As DBObject = Trans.GetObject(ObjIdDep, OpenMode.ForWrite, False)
                                        If TypeOf [Object] Is MLeader Then
                                            With CType([Object], MLeader)
                                                ' The leader's MText is edited and then assigned
                                                ' back through .MText, so the text height and
                                                ' background fill are applied to the leader.
                                                Dim Texte As MText = .MText
                                                .TextHeight = TextHeight
                                                .ArrowSize = ArrowSize
                                                .LandingGap = LandingGap
                                                .DoglegLength = DoglegLength
                                                .EnableFrameText = EnableFrameText
                                                If LTypeSpline Then
                                                    .LeaderLineType = LeaderType.SplineLeader
                                                Else
                                                    .LeaderLineType = LeaderType.StraightLeader
                                                End If
                                                Texte.TextHeight = TextHeight
                                                Texte.BackgroundFill = BackgroundFill
                                                .MText = Texte
                                            End With
                                        End If
                                    End If
                                Next
                            End If
                        End If
                    Next
                    ' All labels are changed in one transaction. Any AutoCAD exception aborts the
                    ' whole batch, so no label is updated, and the error message is shown.
                    Trans.Commit()
                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    Trans.Abort()
                    MessageBox.Show(ex.Message, "SSUMLEADER Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End Using
        End If
    End Sub

#End Region

End Class
End Namespace
