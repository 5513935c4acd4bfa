' Creates multileader labels in model space from typed text, a dialog or the information stored on
' a picked object. Option Compare Text makes every string comparison in this file
' case-insensitive, including keyword results, the empty-text test and attribute tag matching. The
' commands fill the shared fields m_Texte and m_PikedPoint, then call SetEtiquette, which reads
' label settings from the registry, may let a dialog override them, drags a CsMLeaderJig and
' appends its MLeader to model space. CsAcPercementEtiJig is a separate EntityJig that builds an
' MLeader from a style, scales it about the arrow point, fills block attributes by tag and lets
' the user drag the leader end.
Option Compare Text

Imports MelviBex
Imports LorbeNia
Imports CsAcFunctions = LorbeNia.CsAcFunctions

Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices.Core.Application
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry

Public Class CsSymEtiquette

#Region "Members"
    'Texte de l'étiquette
    Private m_Texte As String

    'Point de flèche de l'étiquette
    Private m_PikedPoint As Point3d

#End Region


    ''' <summary>
    ''' Setup un poingnée
    ''' </summary>
    <CommandMethod("SSETIQUETTE")> Public Sub CmdEtiquette()
        'Vérifier la licence
        If Not CsAcAppUtils.AcLicence.IsValidLicence() Then Exit Sub
        ' True asks for text or the dialog, and False makes SetEtiquette prompt for the arrow
        ' point instead of reusing m_PikedPoint.
        SetEtiquette(True, False)
    End Sub

    ''' <summary>
    ''' Sélectionner un objet pour obtenir les informations contenu a l'intérieuner
    ''' </summary>
    <CommandMethod("SSETIOBJETDLG", CommandFlags.Redraw)> Public Sub ObjEtiquetteDlg()
        Dim AcDoc As Editor = DocumentManager.MdiActiveDocument.Editor
        Dim entId As ObjectId
        Const RegSection As String = "SSYMBOLE\ETIQUETTE"
        ' The stored UseDialogue choice becomes the keyword default, so pressing Enter keeps the
        ' previous answer.
        Dim boolDialogue As Boolean = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, RegSection, "UseDialogue", False)
        Try
            Dim kws As New PromptKeywordOptions(vbCrLf & "Dialogue: ")
            kws.Keywords.Add("Oui")
            kws.Keywords.Add("Non")
            If boolDialogue Then kws.Keywords.Default = "Oui" Else kws.Keywords.Default = "Non"
            ' With AllowNone, pressing Enter yields status None, which matches no Case below: the
            ' stored choice is used and the registry is not rewritten.
            kws.AllowNone = True
            Dim kwRes As PromptResult = AcDoc.GetKeywords(kws)
            Select Case kwRes.Status
                Case PromptStatus.OK
                    Select Case kwRes.StringResult
                        Case "Oui" : boolDialogue = True
                        Case "Non" : boolDialogue = False
                    End Select
                    ' Only an explicit keyword answer is saved for the next run.
                    CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, RegSection, "UseDialogue", boolDialogue, False)

                Case PromptStatus.Cancel : Exit Sub

            End Select

            Dim PromptResult As Autodesk.AutoCAD.EditorInput.PromptEntityResult = CsGetEntity.GetEntity(vbCrLf & "Sélectionnez un Objet : ", True)
            entId = PromptResult.ObjectId
            ' A null id means nothing was selected; Exit Sub inside Try still runs the Finally
            ' block.
            If entId = ObjectId.Null Then Exit Sub

            'Obtenir les informations
            Dim info As InformationItem = CsSymInformations.GetXrdInformations(entId)
            ' Objects without stored information stop the command before any field is changed, so
            ' the previous m_Texte and m_PikedPoint stay as they were.
            If info Is Nothing Then
                MessageBox.Show("Cette Objet ne contient pas d'informations !.", "Informations SELREVEL", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            'Affecter les informations
            Dim des As String = info.Désignation
            m_Texte = des
            ' The point used to pick the object becomes the arrow point, which is why SetEtiquette
            ' is told to skip its own point prompt.
            m_PikedPoint = PromptResult.PickedPoint
            SetEtiquette(boolDialogue, True)


        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            AcDoc.WriteMessage(vbCrLf & "*SSETIOBJET Error*")

        Finally
            ' Removes the selection highlight whichever path left the Try; when the command exits
            ' before selection, entId still holds its default value.
            CsGetEntity.Highlight(entId, False)
        End Try

    End Sub

    ''' <summary>
    ''' Sélectionner un objet pour obtenir les informations contenu a l'intérieuner
    ''' </summary>
    <CommandMethod("SSETIOBJET", CommandFlags.Redraw)> Public Sub ObjEtiquette()
        Dim AcDoc As Editor = DocumentManager.MdiActiveDocument.Editor
        Dim entId As ObjectId
        ' This variant never prompts for text or opens the dialog: SetEtiquette takes m_Texte as
        ' the label text directly.
        Dim boolDialogue As Boolean = False

        Try
            Dim PromptResult As Autodesk.AutoCAD.EditorInput.PromptEntityResult = CsGetEntity.GetEntity(vbCrLf & "Sélectionnez un Objet : ", True)
            entId = PromptResult.ObjectId
            If entId = ObjectId.Null Then Exit Sub

            'Obtenir les informations
            Dim info As InformationItem = CsSymInformations.GetXrdInformations(entId)
            If info Is Nothing Then
                MessageBox.Show("Cette Objet ne contient pas d'informations !.", "Informations SELREVEL", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            'Affecter les informations
            Dim des As String = info.Désignation
            Dim eti As String = info.TexteEti
            ' TexteEti wins when set; an empty or Nothing TexteEti (Nothing compares equal to an
            ' empty string in Visual Basic) falls back to the designation.
            If eti = "" Then m_Texte = des Else m_Texte = eti
            m_PikedPoint = PromptResult.PickedPoint
            SetEtiquette(boolDialogue, True)

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            AcDoc.WriteMessage(vbCrLf & "*SSETIOBJET Error*")

        Finally
            CsGetEntity.Highlight(entId, False)

        End Try
    End Sub

    ''' <summary>
    ''' Gérer les options de SSETIOBJET
    ''' </summary>
    <CommandMethod("SSETIOBJETOPTIONS")> Public Sub CmdEtiObjetOption()
        Dim AcDoc As Editor = DocumentManager.MdiActiveDocument.Editor

        'Formulaire des options
        Dim frmW As CFAcEtiquetteOptions = New CFAcEtiquetteOptions()
        With frmW
            .ShowDialog()
            Select Case .DialogResult

                Case DialogResult.OK

            End Select
        End With
        ' ShowDialog blocks until the form closes, so the form can be disposed right after.
        frmW.Dispose()

    End Sub

#Region "Functions Privates"
    ''' <summary>
    ''' Créer une étiquette
    ''' </summary>
    ''' <param name="DialogeTexte"></param>
    ''' <param name="UsePikedPoint"></param>
    ''' <remarks></remarks>
    Private Sub SetEtiquette(ByVal DialogeTexte As Boolean, ByVal UsePikedPoint As Boolean)
        Dim Annuler As Boolean
        Dim AcDoc As Editor = DocumentManager.MdiActiveDocument.Editor
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim ScaleFactor As Double = CsAcFunctions.GetScaleFactor() 'factoriser le shx
        Const RegSection As String = "SSYMBOLE\ETIQUETTE"
        ' Settings read here apply only to this label, and the dialog below can replace them for
        ' this run; nothing is written back to the registry in this method.
        Dim RegLandingGap As Double = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, RegSection, "LandingGap", 10, False)
        Dim RegArrowSize As Double = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, RegSection, "ArrowSize", 50, False)
        Dim RegDoglegLength As Double = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, RegSection, "DoglegLength", 100, False)
        Dim RegTextHeight As Double = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, RegSection, "HauteurTexte", 50, False)
        Dim RegEnableFrameText As Boolean = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, RegSection, "TexteEncadré", False)
        Dim RegEnableCacheText As Boolean = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, RegSection, "TexteCaché", True)
        Dim RegLTypeSpline As Boolean = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, RegSection, "LTypeSpline", False)
        Dim objJig1 As CsMLeaderJig = Nothing
        Dim strTexte As String = String.Empty
        'Bloc dialogue

        If DialogeTexte Then
            ' An empty answer opens the dialog; any typed text, spaces included, becomes the label
            ' directly.
            Dim pso As New Autodesk.AutoCAD.EditorInput.PromptStringOptions(vbCrLf & "Entrez du Texte ou / <Return> pour le dialogue: ")
            pso.AllowSpaces = True
            Dim pr As Autodesk.AutoCAD.EditorInput.PromptResult = AcDoc.GetString(pso)
            ' Statuses other than OK and Cancel leave strTexte empty and carry on to the point
            ' prompt.
            Select Case pr.Status
                Case Autodesk.AutoCAD.EditorInput.PromptStatus.OK
                    If pr.StringResult = String.Empty Then
                        'Dialogue des informations
                        Dim frmW As CFAcEtiquette = New CFAcEtiquette()
                        'Récupérer le dernier texte
                        With frmW
                            ' The dialog starts from the last remembered text held in m_Texte.
                            .ScaleFactor = ScaleFactor
                            .Texte = m_Texte
                            .ShowDialog()

                            Select Case .DialogResult
                                Case DialogResult.OK
                                    strTexte = .Texte
                                    ' Values chosen in the dialog replace the registry values for
                                    ' this label only.
                                    RegTextHeight = .TextHeight
                                    RegEnableFrameText = .EnableFrameText
                                    RegEnableCacheText = .EnableCacheText
                                    RegLandingGap = .LandingGap
                                    RegDoglegLength = .DoglegLength
                                    RegArrowSize = .ArrowSize
                                    RegLTypeSpline = .LTypeSpline
                                    ' TextRemember decides whether the next dialog opens with this
                                    ' text or empty.
                                    If .TextRemember Then
                                        m_Texte = .Texte
                                    Else
                                        m_Texte = ""
                                    End If

                                Case DialogResult.Cancel
                                    Annuler = True
                            End Select
                        End With
                        frmW.Dispose()

                    Else
                        strTexte = pr.StringResult
                    End If

                ' A cancelled prompt or dialog sets Annuler, which skips the point prompt, the
                ' drag and the database write.
                Case Autodesk.AutoCAD.EditorInput.PromptStatus.Cancel
                    Annuler = True

            End Select

        Else
            ' Without the text prompt, the label uses whatever the calling command stored in
            ' m_Texte.
            strTexte = m_Texte
        End If

        'Piked point
        If Not UsePikedPoint AndAlso Not Annuler Then
            Dim ppo As New Autodesk.AutoCAD.EditorInput.PromptPointOptions(vbCrLf & "Spécifiez l'emplacement de la pointe de flèche : ")
            ' Pressing Enter (status None) keeps the previous m_PikedPoint, so the arrow lands
            ' where the last label's did; only Cancel aborts.
            ppo.AllowNone = True
            Dim ppr As Autodesk.AutoCAD.EditorInput.PromptPointResult = AcDoc.GetPoint(ppo)
            Select Case ppr.Status
                Case PromptStatus.Cancel : Annuler = True
                Case PromptStatus.OK
                    m_PikedPoint = ppr.Value
                Case Else
            End Select

        End If

        'Insérer une étiquette avec un Leader
        If Not Annuler Then
            'Créer notre objet de type Jig
            objJig1 = New CsMLeaderJig(strTexte, m_PikedPoint, ScaleFactor)
            ' The jig receives the text, arrow point and scale factor, then the settings resolved
            ' above; RegLTypeSpline picks a spline or a straight leader line.
            With objJig1
                .TextHeight = RegTextHeight              'Hauteur du texte
                .EnableFrameText = RegEnableFrameText    'Texte encadré
                .BackgroundFill = RegEnableCacheText     'Arière-plan avec Fond de masquer l'arrière-plan
                .LandingGap = RegLandingGap              'Taille du retour
                .DoglegLength = RegDoglegLength          'Longeur de ligne de rappel
                .ArrowSize = RegArrowSize                'Taille de la pointe de flèche

                If RegLTypeSpline Then
                    .LeaderLineType = LeaderType.SplineLeader
                Else
                    .LeaderLineType = LeaderType.StraightLeader
                End If


            End With

            'Exécuter le IJig
            Dim pr As PromptResult
            ' Drag repeats while the status is None, so the user must either place the label (OK)
            ' or cancel.
            Do
                pr = AcDoc.Drag(objJig1)
                Select Case pr.Status
                    Case PromptStatus.OK
                    Case PromptStatus.Cancel : Annuler = True
                    Case PromptStatus.None
                End Select
            Loop Until pr.Status = PromptStatus.OK Or pr.Status = PromptStatus.Cancel

        End If

        'Ajouter l'objet à la base de données
        If Not Annuler Then
            Dim tr As Transaction = acCurDb.TransactionManager.StartTransaction()

            Using tr

                ' The jig's MLeader exists only in memory until it is appended to model space and
                ' registered with the transaction here.
                Dim ml As MLeader = DirectCast(objJig1.GetEntity(), MLeader)

                'Obtenir la table ModelSpace pour la base de données actuelle
                Dim acBlkTbl As BlockTable
                acBlkTbl = DirectCast(tr.GetObject(acCurDb.BlockTableId, OpenMode.ForRead, False), BlockTable)

                'Ouvrir l'enregistrement de la table ModelSpace en mode écriture
                Dim acBlkTblRec As BlockTableRecord
                acBlkTblRec = DirectCast(tr.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite, False), BlockTableRecord)

                'Ajouter le nouvel objet à la table ModelSpace de la table Blocks et à la transaction
                acBlkTblRec.AppendEntity(ml)
                tr.AddNewlyCreatedDBObject(ml, True)

                ' Enregistrement des modifications apportées à la base
                tr.Commit()
            End Using

        End If

    End Sub
#End Region

End Class

#Region "Jig"
''' <summary>
''' Classe jig
''' </summary>
''' <remarks></remarks>
Public Class CsAcPercementEtiJig
    Inherits EntityJig

    Private m_pts As Point3dCollection
    ''' <summary>
    ''' Last cursor position accepted by Sampler and applied by Update; it starts at (0,0,0).
    ''' </summary>
    Private m_tempPoint As Point3d
    ''' <summary>
    ''' Index returned by AddLeader, used by Update to set the dogleg direction.
    ''' </summary>
    Private m_leaderIndex As Integer ' Cela pointera sur la ligne de repère que nous ajoutons
    ''' <summary>
    ''' Index of the leader line whose last vertex follows the cursor.
    ''' </summary>
    Private m_leaderLineIndex As Integer ' Cela pointera sur le premier segment de ligne de repère
    ''' <summary>
    ''' Factor applied to the new MLeader about the arrow point and to the style's dogleg length.
    ''' </summary>
    Private m_ScaleFactor As Double = 1.0
    Private m_Scale As Double = 1.0
    Public Property ScaleFactor() As Double
        Get
            Return m_ScaleFactor
        End Get
        Set(ByVal value As Double)
            m_ScaleFactor = value
        End Set
    End Property
    Public Property Scale() As Double
        Get
            Return m_Scale
        End Get
        Set(ByVal value As Double)
            m_Scale = value
        End Set
    End Property

    'Constructeur
    Public Sub New(ByVal MldStyleId As ObjectId, ByVal ArrowPoint As Point3d, ByVal AttributeColl As MleaderAttributeColl, Optional ByVal LayerName As String = "", Optional ByVal ScaleFactor As Double = 1)
        ' The jig works on a new in-memory MLeader that has no database owner until the caller
        ' appends it.
        MyBase.New(New MLeader)

        'Définir l'objet à modifier par ce jig
        'Démarrer avec un objet par défaut pour spécifier un nouveau niveau
        m_ScaleFactor = ScaleFactor

        Dim StrBlockName As String = String.Empty
        'Propriétés par défaut
        Dim mldStyle As MLeaderStyle = CsMleader.GetMleaderStyle(MldStyleId)

        'Configurer notre objet MLeader
        Dim ml As MLeader = TryCast(Me.Entity, MLeader)
        ml.SetDatabaseDefaults()
        ml.MLeaderStyle = MldStyleId
        ' SetFromStyle copies the style's properties onto the new leader before the content type
        ' and block are set from the same style.
        ml.SetFromStyle()


        ml.ContentType = mldStyle.ContentType
        If mldStyle.BlockId.IsValid Then
            ml.BlockContentId = mldStyle.BlockId
        End If


        'Echelle
        Dim m_Matrix As Autodesk.AutoCAD.Geometry.Matrix3d = Autodesk.AutoCAD.Geometry.Matrix3d.Scaling(m_ScaleFactor, ArrowPoint)
        ' Scaling about ArrowPoint keeps the arrow where the user pointed while enlarging the
        ' rest; the dogleg length is then set separately, so a style dogleg of 8 with a factor of
        ' 50 gives 400.
        ml.TransformBy(m_Matrix)

        'Taille de la ligne de rappel
        ml.DoglegLength = mldStyle.DoglegLength * ScaleFactor


        ' A layer name is applied only when that layer exists; otherwise the layer from
        ' SetDatabaseDefaults stays.
        If Not LayerName = "" Then
            If CsLayers.ExistLayer(LayerName) Then
                ml.Layer = LayerName
            End If
        End If


        'Modification des attributs
        If ml.BlockContentId.IsValid Then
            If AttributeColl IsNot Nothing Then
                If AttributeColl.Count > 0 Then
                    ' Attributes are filled only when the leader has block content and at least
                    ' one item is supplied.
                    Dim tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()

                    Try

                        Dim blkRcd As BlockTableRecord = DirectCast(tr.GetObject(ml.BlockContentId, OpenMode.ForWrite, False), BlockTableRecord)

                        ' Imiter AttributeEditorDialog
                        For Each id As ObjectId In blkRcd
                            ' Each entity of the block definition is visited; only attribute
                            ' definitions are used to locate the matching attribute on the leader.
                            Dim obj As Entity = DirectCast(tr.GetObject(id, OpenMode.ForWrite, False), Entity)
                            If TypeOf obj Is AttributeDefinition Then
                                Dim attDef As AttributeDefinition = DirectCast(obj, AttributeDefinition)
                                Dim attRef As AttributeReference = ml.GetBlockAttribute(attDef.ObjectId)

                                'Modifier le texte
                                For Each attitm As MleaderAttributeItem In AttributeColl
                                    ' Tags match case-insensitively under Option Compare Text;
                                    ' when several items share a tag, the last one wins because
                                    ' each match overwrites the text.
                                    If attRef.Tag = attitm.Tag Then
                                        attRef.TextString = attitm.Text
                                        ml.SetBlockAttribute(attDef.ObjectId, attRef)
                                    End If
                                Next

                            End If
                        Next

                        tr.Commit()
                    Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    Finally
                        ' An AutoCAD exception during the attribute loop is caught and
                        ' construction continues with the leader line below.
                        tr.Dispose()
                    End Try

                End If
            End If

        End If

        'Ajouter une nouvelle ligne de text
        m_leaderIndex = ml.AddLeader()
        m_leaderLineIndex = -1
        ' Creates a leader and a line whose first and last vertices both sit at ArrowPoint, so the
        ' line has zero length until Update moves the last vertex.
        m_leaderLineIndex = ml.AddLeaderLine(m_leaderIndex)

        ml.AddFirstVertex(m_leaderLineIndex, ArrowPoint)  ' attacher l'étiquette à cet emplacement
        ml.AddLastVertex(m_leaderLineIndex, ArrowPoint)  ' étendre le leader de cette manière

    End Sub


    Protected Overrides Function Sampler(ByVal prompts As JigPrompts) _
        As SamplerStatus
        Dim jpr As JigPromptPointOptions = New JigPromptPointOptions()
        With jpr
            ' Typed 3D coordinates are accepted as well as picked points.
            .UserInputControls = UserInputControls.Accept3dCoordinates
            .Message = vbLf & "Spécifiez l'emplacement de la ligne de guidage de la ligne de repère : "
        End With
        Dim pr As PromptPointResult = prompts.AcquirePoint(jpr)

        ' Vérifier si nous avons un point de données nouveau/différent
        ' Nous vérifions cela en utilisant le Equals() override
        ' Implémentée dans Point3d.

        If m_tempPoint = pr.Value Then
            Return SamplerStatus.NoChange
        ElseIf pr.Status = PromptStatus.OK Then
            m_tempPoint = pr.Value
            Return SamplerStatus.OK
        Else
            Return SamplerStatus.Cancel
        End If
    End Function

    Protected Overrides Function Update() As Boolean
        Try
            Dim ml As MLeader = TryCast(Me.Entity, MLeader)
            ' The leader end follows the last sampled point while the arrow stays at the first
            ' vertex.
            ml.SetLastVertex(m_leaderLineIndex, m_tempPoint)

            ' Il est permis à une ligne de rappel d'être dessinée à gauche
            ' ou à droite, mais seulement horizontale, donc pour cette raison 
            ' nous devrons utiliser une ligne de repère à double voie et lui
            ' font alors une étape vers la gauche ou la droite, 
            ' selon l'emplacement de la pointe de flèche.

            If ml.GetFirstVertex(m_leaderLineIndex).X - m_tempPoint.X >= 0 Then
                Dim doglegDirection As Vector3d = New Vector3d(-1, 0, 0)
                ml.SetDogleg(m_leaderIndex, doglegDirection)
            Else
                Dim doglegDirection As Vector3d = New Vector3d(1, 0, 0)
                ml.SetDogleg(m_leaderIndex, doglegDirection)
            End If
        Catch ex As System.Exception
            ' Any failure is reported, and returning False tells the jig the entity was not
            ' updated.
            DocumentManager.MdiActiveDocument.Editor.WriteMessage("" & vbLf & "Exception: " & ex.Message)
            Return False
        End Try
        Return True
    End Function

    Public Function GetEntity() As Entity
        ' Lets the caller take the MLeader built by the jig and append it to the database after
        ' the drag.
        Return Me.Entity
    End Function

End Class

#End Region
