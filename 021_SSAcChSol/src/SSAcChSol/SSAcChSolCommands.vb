' Registers AutoCAD commands that draw, tag, fillet, stretch and attach etiquette blocks to
' polylines carrying the SSBWSOL object type, and that edit the property collection stored on
' them. Drawing runs from ChBwsolCmd through GetBwValues, which builds a BsDrawJig from registry
' settings or a typed style name, to a new polyline in the current space. That polyline then gets
' an optional fillet, an information record (SetNewBwInformations), a property collection
' (SetBwProperties) and, optionally, an etiquette block. GetBoucle is the common selection step:
' it accepts tagged polylines and, when allowed, tags a plain polyline through InitBwProperties
' and InitBwInformations. Etiquettes get their attributes from the tagged polyline's properties,
' take its layer and color, and are registered as its dependents. Settings live under the registry
' key SSCHSOL, CurBsColorIndex carries the last jig color between runs, and FILLETRAD and
' ORTHOMODE are saved before they are changed and set back afterwards.
Option Compare Text

Imports MelviBex
Imports LorbeNia
Imports CsAcFunctions = LorbeNia.CsAcFunctions
Imports RenteNor
Imports GarriVia
Imports System
Imports System.IO

Imports Acad = Autodesk.AutoCAD.ApplicationServices.Application
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports System.Windows.Forms
Imports Autodesk.AutoCAD
Imports System.Collections.Generic


Namespace SSAcChSol

    ''' <summary>
    ''' AutoCAD creates a separate instance of a class with non-shared command methods for each
    ''' document, so the fields below, including CurBsColorIndex, are kept per document; NamedUCS is
    ''' Shared and cannot reach them.
    ''' </summary>
    Public Class SSAcChSolCommands

        ''' <summary>
        ''' Checked first by SSCHSOLETI, SSCHSOLSELETI, SSCHSOLFIL, SSCHSOLSTRETCH, SSCHBWSOL and
        ''' SSCHSOLDELFIL, each of which returns without any message when IsValidLicence is False;
        ''' the other commands in this class do not consult it.
        ''' </summary>
        Dim Lic As DorriRia.CsLicenceManager = New DorriRia.CsLicenceManager(False, False)
        Dim LayerArray As New ArrayList
        Dim ArrayPt As New ArrayList
        ''' <summary>
        ''' Kept for the life of the instance; SSCHBWSOLREGEN hands it every tagged polyline found
        ''' in model space.
        ''' </summary>
        Dim ObjCsBwModify As New CsBwModify
        Dim ObjChSolProp As New CFChSolProperties

        'Registre
        Const SS_REGVAL_APPNAME As String = "SELREVEL"
        Const SS_REGKEY_APPLICATION As String = "SSAPPLICATION"

        'Property 
        Const SS_PROP_APPNAME As String = "SELREVEL" ' Fixe le nom d'application dans le document file Actif
        ''' <summary>
        ''' Object type written into each InformationItem and tested, together with SS_PROP_APPNAME,
        ''' by CsXrecord.IsSSobjectType in GetBoucle and IsLwBoucle; a polyline without this pair is
        ''' not accepted as tagged. Also serves as the caption of the SSCHBWSOL error box.
        ''' </summary>
        Public Const SS_PROP_OBJTYPE As String = "SSBWSOL"
        ''' <summary>
        ''' Used as the TypeName of every CsSymProperties writer here, as InformationItem.BlockName,
        ''' as the dialog's default TypeName, and as the prefix of the default article number:
        ''' SS_PROP_TYPENAME &amp; "16" gives "PEMD16", the same value as the NoArticle registry
        ''' default in ChBwSolPropCmd.
        ''' </summary>
        Public Const SS_PROP_TYPENAME As String = "PEMD"
        Const SS_PROP_RESERVED As String = "RESERVED"

        'Option
        WithEvents DocColl As Autodesk.AutoCAD.ApplicationServices.DocumentCollection = _
        Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager
        Dim CurDoc As String
        ''' <summary>
        ''' -1 means no jig has completed in this instance yet, so ChBwsolCmd uses the registry
        ''' InsLayerColorIndex (default 7); after a successful jig it holds the jig's BsColorIndex
        ''' and overrides the registry value on the next run.
        ''' </summary>
        Dim CurBsColorIndex As Short = -1

        '' SSCHSOLETI ''
        <CommandMethod("SSCHSOLETI")> _
        Public Sub InsNewEtiChSol()
            ' Passing ObjectId.Null makes SetNewEtiquette ask for the polyline itself through
            ' GetBoucle(False), so only polylines that are already tagged can get an etiquette
            ' from this command.
            If Not Lic.IsValidLicence Then Exit Sub
            Dim EtiquetteName As String = CsScharedChSol.GetChSolEtiFileName ' Utilise les options "options+"
            ' The drawing scale factor becomes the insertion scale of the etiquette block.
            Dim EtiScale As Double = CsAcFunctions.GetScaleFactor
            SetNewEtiquette(EtiquetteName, ObjectId.Null, EtiScale)
        End Sub

        '' SSCHSOLSELETI ''
        <CommandMethod("SSCHSOLSELETI")> _
        Public Sub InsEtiChSol()
            If Not Lic.IsValidLicence Then Exit Sub
            Dim EtiScale As Double = CsAcFunctions.GetScaleFactor
            ' Unlike SSCHSOLETI, no block is inserted: the user picks an existing block reference,
            ' which receives the tagged polyline's property values.
            SetSelEtiquette(EtiScale)
        End Sub

        '' FILLET ''
        <CommandMethod("SSCHSOLFIL")> _
        Public Sub Fillet()
            If Not Lic.IsValidLicence Then Exit Sub
            Dim Edt As Editor = Acad.DocumentManager.MdiActiveDocument.Editor
            Try
                ' GetBoucle(False) rejects untagged polylines instead of offering to convert them
                ' and returns ObjectId.Null, which fails IsValid and skips the fillet.
                Dim ObjId As ObjectId = GetBoucle(False)
                If ObjId.IsValid And Not ObjId.IsErased Then
                    ' The registry radius is multiplied by ten times the scale factor: with
                    ' GetScaleFactor = 1 and the default Rayon of 5, FILLETRAD becomes 5 × 1 × 10
                    ' = 50 drawing units.
                    Dim ScaleFactor As Double = CsAcFunctions.GetScaleFactor * 10
                    Dim Rayon As Double = CsRegistre.GetRegDouble(RegRootKey.UserMachine, "SSCHSOL", "Rayon", 5, False) * ScaleFactor
                    ' FILLETRAD is saved so the user's own fillet radius comes back once FILLET
                    ' has run on the polyline.
                    Dim CurSysVarFillet As Double = Acad.GetSystemVariable("FILLETRAD") ' Get Acad Fillet Rayon Value
                    Acad.SetSystemVariable("FILLETRAD", Rayon)
                    ' Editor.Command runs FILLET synchronously with its Polyline option, which
                    ' fillets every vertex of the polyline, so FILLETRAD still holds Rayon during
                    ' the fillet and is reset only after FILLET finishes.
                    Edt.Command("_FILLET", "_P", ObjId)
                    Acad.SetSystemVariable("FILLETRAD", CurSysVarFillet) ' Set Acad Fillet Rayon Value
                End If
            Catch ex As Runtime.Exception
                MessageBox.Show("Fillet Error", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        '' Stretch ''
        <CommandMethod("SSCHSOLSTRETCH")> _
        Public Sub ChSolStretch()
            If Not Lic.IsValidLicence Then Exit Sub
            ' Any entity may be picked here; there is no SSBWSOL tag check as in GetBoucle, only
            ' the Polyline type test below.
            Dim ObjId As ObjectId = CsGetEntity.GetEntity("" & vbCrLf & "Sélectionnez une boucle de sol : ")
            ' Invalid, erased or effectively erased picks, such as a cancelled selection, end the
            ' command without a message.
            If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
                ' The transaction only opens the entity for reading, to test its type and get its
                ' layer; if opening fails the command ends silently.
                Dim Trans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
                Dim Ent As Entity
                Try
                    Ent = Trans.GetObject(ObjId, OpenMode.ForRead, False)
                    Trans.Commit()
                Catch ex As Runtime.Exception
                    Exit Sub
                Finally
                    If Trans IsNot Nothing Then Trans.Dispose()
                End Try
                If TypeOf Ent Is Polyline Then
                    Try
                        ' CsLayerLock.LayersLock is given the polyline's layer and True before
                        ' STRETCH is queued.
                        CsLayerLock.LayersLock(Ent.Layer, True)
                        ' The string starts STRETCH and answers its first object prompt with C, so
                        ' the user is then asked for crossing-window corners; each vbCr acts as a
                        ' press of Enter.
                        Dim SendStr As String = "_Stretch" & vbCr & "C" & vbCr
                        ' SendStringToExecute queues the text to run after this command returns,
                        ' without activating another document and without echoing the string on
                        ' the command line.
                        Acad.DocumentManager.MdiActiveDocument.SendStringToExecute(SendStr, False, True, False)
                    Catch ex As Runtime.Exception
                        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    MessageBox.Show("Cette Objet n'est pas une boucle de sol !.", "Sélectionne une boucle de sol", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        End Sub

        '' Options ''
        <CommandMethod("SSCHSOLOPTIONS")> _
        Public Sub ChSolOptions()
            Dim Db As Database = HostApplicationServices.WorkingDatabase
            Dim Doc As Document = Nothing
            Dim ChSolOptions As New CFChSolOptions
            ' The drawing's INSUNITS value is handed to the dialog before it is shown.
            ChSolOptions.InsUnits = Db.Insunits
            Acad.ShowModalDialog(ChSolOptions)
            ' Only Retry leads to action: the DWG named by DwgEtiFileName is opened through
            ' CsScharedChSol.OpenDwgFile and made the active document; OK, Cancel and Abort return
            ' without further work here.
            Select Case ChSolOptions.DialogResult
                Case Windows.Forms.DialogResult.OK
                Case Windows.Forms.DialogResult.Cancel
                Case Windows.Forms.DialogResult.Abort
                Case Windows.Forms.DialogResult.Retry
                    Doc = CsScharedChSol.OpenDwgFile(ChSolOptions.DwgEtiFileName)
                    Acad.DocumentManager.MdiActiveDocument = Doc
            End Select
        End Sub

        '' Properties ''
        <CommandMethod("SSCHSOLPRP")> _
        Public Sub ChSolProperties()
            ' SSCHSOLPRP routes to BwProperties, which selects the polyline with conversion
            ' allowed and opens the property dialog.
            BwProperties(False)
        End Sub

        '' SSInitInfos ''
        <CommandMethod("SSINITINFOS")> _
        Public Sub SSInitInfos()
            ' Resets a picked object to default tagged data; no licence check and no type check
            ' are made before its length is read and its stored data is replaced.
            Dim BwObjId As ObjectId = CsGetEntity.GetEntity("Sélectionnez un Objet : ")
            Dim Ech As Double = CsAcFunctions.GetScaleFactor
            ' Length in drawing units divided by 1000 × scale factor, rounded to two decimals: a
            ' 12345.6-unit polyline at scale factor 1 gives 12.3456, stored as 12.35 in Longueur.
            Dim Lg As Double = Math.Round(CsPolyline.GetLwLength(BwObjId) / (1000 * Ech), 2)
            ' Each Clear call comes before the matching Init call, so what is written last is the
            ' fresh default set built from Lg.
            CsXrecord.ClearXrdProperties(BwObjId)
            Dim BwPropertiesItem As New BwPropertiesItem With _
                {.Longueur = Lg}
            InitBwProperties(BwObjId, BwPropertiesItem)

            CsSymInformations.ClearInformation(BwObjId, True)
            InitBwInformations(BwObjId, BwPropertiesItem)
        End Sub

        '' CmdAcDatas ''
        <CommandMethod("SSACDATAS")> _
        Public Sub CmdAcDatas()
            Dim ObjArticle As New CsBwArticle
        End Sub

        ''' <summary>
        ''' Shared, so it runs without this class's instance state and without the licence check; it
        ''' prints the name of every record in the drawing's UCS table.
        ''' </summary>
        <CommandMethod("SSNamedUCS")> _
        Public Shared Sub NamedUCS()
            Dim doc As Document = _
                Acad.DocumentManager.MdiActiveDocument
            Dim db As Database = doc.Database
            Dim ed As Editor = doc.Editor

            Using tr As Transaction = db.TransactionManager.StartTransaction
                Dim ut As UcsTable = _
                    TryCast(tr.GetObject(db.UcsTableId, OpenMode.ForRead), UcsTable)
                ' Each record name is written on its own line, prefixed with " - UCS: ".
                For Each id As ObjectId In ut
                    Dim rcd As UcsTableRecord = _
                        TryCast(tr.GetObject(id, OpenMode.ForRead), UcsTableRecord)
                    ed.WriteMessage(ControlChars.Lf + " - UCS: " + rcd.Name)
                Next
                ' Commit ends the read-only transaction; since nothing was modified, no database
                ' change results.
                tr.Commit()
            End Using
        End Sub

        'BwJig
        <CommandMethod("SSCHBWSOL")> _
        Public Sub ChBwsolCmd()

            If Not Lic.IsValidLicence Then Exit Sub

            ' ORTHOMODE is saved before the Try so that the Finally block can restore it even when
            ' the jig or the property writes throw.
            Dim CurSysVarOrtho As Integer = Acad.GetSystemVariable("ORTHOMODE")
            Try
                Dim Edt As Editor = Acad.DocumentManager.MdiActiveDocument.Editor
                Dim Db As Database = Edt.Document.Database
                Dim BwJig As BsDrawJig
                Dim BwPropertiesItem As New BwPropertiesItem
                Dim DrawingCanceled As Boolean
                Dim de As Point3d

                'Orthomode

                Acad.SetSystemVariable("ORTHOMODE", 0)

                ' This scale factor is used twice below: as the fillet radius multiplier and as
                ' part of the divisor for the length stored in Longueur.
                Dim ScaleFactor As Double = CsAcFunctions.GetScaleFactor

                Dim Lgformat As Double
                ' The layer name falls back to "0" and the color index to 7 when the SSCHSOL
                ' registry values are absent.
                Dim BwLayerName As String = CsRegistre.GetRegSZ(RegRootKey.UserMachine, "SSCHSOL", "InsLayerName", "0", False)

                Dim BwColorIndex As Short = CsRegistre.GetRegDWORD(RegRootKey.UserMachine, "SSCHSOL", "InsLayerColorIndex", 7, False)

                ' A color chosen in an earlier jig run of this instance wins over the registry
                ' color, so both the layer created below and the jig start from it.
                If CurBsColorIndex <> -1 Then
                    BwColorIndex = CurBsColorIndex
                End If
                Dim BwLayerOption As Boolean = CsRegistre.GetRegBOOL(RegRootKey.UserMachine, "SSCHSOL", "OptInsToLayer", True)
                Dim AliasName As String = CsRegistre.GetRegSZ(RegRootKey.UserMachine, "SSCHSOL", "InsAliasName", "CHA_SOL_BOUCLES", False)
                Dim UseCadNorm As Boolean = CsRegistre.GetRegBOOL(RegRootKey.UserMachine, "SSCHSOL", "UseCadNorm", False)
                Dim CadNorm As TypeCadNorm = CsRegistre.GetRegDWORD(RegRootKey.UserMachine, "SSCHSOL", "OptTypeCadNorm", TypeCadNorm.ByBlock, False)
                ' When UseCadNorm is set, the layer name comes from the alias InsAliasName
                ' (default CHA_SOL_BOUCLES) resolved for the OptTypeCadNorm type.
                If UseCadNorm Then
                    BwLayerName = CsAcCadNormes.GetAliasLayer(AliasName, CadNorm)
                    ' Only the empty-name case needs action, hence the empty Then branch: an alias
                    ' that resolves to nothing falls back to the registry InsLayerName.
                    If Not BwLayerName = String.Empty Then
                    Else
                        BwLayerName = CsRegistre.GetRegSZ(RegRootKey.UserMachine, "SSCHSOL", "InsLayerName", "0", False)
                    End If
                End If

                If BwLayerOption = True Then
                    If CsLayers.ExistLayer(BwLayerName) = False Then
                        ' Colors 1 to 255 are accepted for a new layer; anything else, such as 0
                        ' or 256, falls back to 7. For example, a CurBsColorIndex of 256 from a
                        ' previous run creates the layer with color 7. An existing layer is left
                        ' as it is.
                        If BwColorIndex > 0 And BwColorIndex < 256 Then
                            CsLayers.CreateLayer(BwLayerName, BwColorIndex, True)
                        Else
                            CsLayers.CreateLayer(BwLayerName, 7, True)
                        End If
                    End If
                End If

                Dim CurUCS As Matrix3d = Edt.CurrentUserCoordinateSystem

                Dim BwCmdUserInput As BwCmdUserInput = BwCmdUserInput.Point
                Dim PtOptions As New PromptPointOptions("Spécifiez le premier coin ou")
                ' AllowNone lets a bare Enter return PromptStatus.None, which is handled like the
                ' Style keyword below.
                PtOptions.AllowNone = True
                PtOptions.Keywords.Add("Style")

                Dim BwResult As PromptPointResult = Edt.GetPoint(PtOptions)

                ' Enter or the Style keyword lead to the style-name prompt in GetBwValues; a
                ' picked point is kept in de as a UCS point for the jig.
                Select Case BwResult.Status
                    Case PromptStatus.Keyword, PromptStatus.None
                        BwCmdUserInput = BwCmdUserInput.Style
                    Case PromptStatus.OK
                        BwCmdUserInput = BwCmdUserInput.Point
                        de = BwResult.Value
                End Select
                ' GetBwValues returns Nothing when the style prompt is cancelled or the style name
                ' is unknown, which stops the command before anything is drawn.
                BwJig = GetBwValues(BwCmdUserInput, de, BwColorIndex)
                If BwJig Is Nothing Then
                    DrawingCanceled = True
                End If
                If Not DrawingCanceled Then
                    ' DoIt runs the interactive drawing; vertices are read and settings saved only
                    ' when Success is set.
                    BwJig.DoIt() 'just starts the ssDraw process
                    If BwJig.Success Then

                        'We're assuming it's finished drawing
                        Dim Pts As Point3dCollection = BwJig.Vertices 'get the drawn vertices
                        ' A polyline needs at least two vertices; with fewer nothing is created,
                        ' yet the jig settings are still saved below because that block sits
                        ' outside this test.
                        If Pts.Count > 1 Then  'just equips us for validity
                            Dim ObjPline As New Polyline
                            For i As Integer = 0 To Pts.Count - 1  'create polyline from points
                                ' Each vertex is converted with the default Plane (WCS XY at the
                                ' origin), so its X and Y are kept and Z is dropped; bulge 0 and
                                ' widths 0 make every segment a straight line.
                                ObjPline.AddVertexAt(i, Pts(i).Convert2d(New Plane()), 0, 0, 0)
                            Next
                            If BwLayerOption = True Then
                                ObjPline.Layer = BwLayerName
                            End If
                            ' The color comes from the jig and is set explicitly on the entity, so
                            ' it can differ from the layer color.
                            ObjPline.ColorIndex = BwJig.BsColorIndex

                            ' The polyline goes into the current space, model or layout.
                            ' AddNewlyCreatedDBObject lets the transaction manage the new object;
                            ' after Commit, ObjPline.ObjectId is valid and can be passed to FILLET
                            ' and to the property writers.
                            Using Trans As Transaction = Db.TransactionManager.StartTransaction
                                Dim AcBlkTblRec As BlockTableRecord = _
                                    Trans.GetObject(Db.CurrentSpaceId, _
                                                    OpenMode.ForWrite)
                                AcBlkTblRec.AppendEntity(ObjPline)
                                Trans.AddNewlyCreatedDBObject(ObjPline, True)
                                Trans.Commit()
                            End Using

                            'Fillet

                            Dim BwObjId As ObjectId = ObjPline.ObjectId
                            ' BwPropertiesItem was created with New at the start and has not yet
                            ' received any jig values, so Arrondir, Rayon, EtiquetteInsert and
                            ' EtiquetteName come from its own initialisation.
                            If BwPropertiesItem.Arrondir Then

                                '' Anciennement on utilisait la ligne de commande

                                Dim CurSysVarFillet As Double = Acad.GetSystemVariable("FILLETRAD") ' Get Acad Fillet Rayon Value
                                ' Here the radius is Rayon × ScaleFactor with no factor of 10,
                                ' unlike SSCHSOLFIL: Rayon 50 at scale factor 1 gives a FILLETRAD
                                ' of 50.
                                Acad.SetSystemVariable("FILLETRAD", BwPropertiesItem.Rayon * ScaleFactor)
                                ' Command runs synchronously, so the fillet is finished before
                                ' FILLETRAD is restored and before the length is measured.
                                Edt.Command("_FILLET", "_P", BwObjId)
                                Acad.SetSystemVariable("FILLETRAD", CurSysVarFillet) ' Set Acad Fillet Rayon Value

                            End If

                            'Init Bw properties

                            Lgformat = Math.Round(CsPolyline.GetLwLength(BwObjId) / (1000 * ScaleFactor), 2)

                            ' Lgformat was measured after the optional fillet, so it includes the
                            ' rounded corners; for example, 8765.4 drawing units at scale factor 1
                            ' give 8.7654, stored as 8.77 in Longueur.
                            With BwPropertiesItem
                                .Longueur = Lgformat
                                ' The Colimasson interior style never keeps an outer-zone spacing;
                                ' other styles keep the jig's EcartZoneExt only when at least one
                                ' outer border row was chosen. For example, style HH_2EX_STD
                                ' (NbBordExt 2) keeps the jig value, while style H (NbBordExt 0)
                                ' stores 0.
                                Select Case BwJig.StyleBsInt
                                    Case BsiStyle.Colimasson
                                        .EcartZoneExt = 0.0
                                    Case Else
                                        If BwJig.NbBordExt > 0 Then
                                            .EcartZoneExt = BwJig.EcartZoneExt
                                        Else
                                            .EcartZoneExt = 0.0
                                        End If
                                End Select
                                .EcartZoneInt = BwJig.EcartZoneInt
                                .NbBoucleExt = BwJig.NbBoucleExt  '' NE SERT A RIEN POUR LE MOMENT
                            End With

                            'PropertieItem avec Diamètre

                            'Diamètre contenu dans la Base de données d'article
                            With BwPropertiesItem
                                ' ExistDiamètre is asked about the jig's diameter first; Tarif,
                                ' Diamètre and NoArticle are then read from the same shared
                                ' article object, so they are taken over only when the lookup
                                ' succeeds, and otherwise the item keeps its own values.
                                If SSAcChSolApp.ObjBwArticle.ExistDiamètre(BwJig.Diamètre) Then
                                    .Tarif = SSAcChSolApp.ObjBwArticle.Tarif
                                    .Diamètre = SSAcChSolApp.ObjBwArticle.Diamètre
                                    .NoArticle = SSAcChSolApp.ObjBwArticle.NoArticle
                                End If
                            End With
                            'Fin diamètre contenu dans la Base de données d'articles

                            'Affectation des Propriétés Acad et Ultra
                            SetNewBwInformations(BwObjId, BwPropertiesItem)
                            ' Both writes need the committed ObjectId. The etiquette inserted next
                            ' reads the properties back through GetAtProperties and is skipped
                            ' when none are found, so it must come after SetBwProperties.
                            SetBwProperties(BwObjId, BwPropertiesItem)

                            If BwPropertiesItem.EtiquetteInsert Then
                                ' Passing the new ObjectId means SetNewEtiquette does not prompt
                                ' for a polyline; the drawing scale factor sets the etiquette
                                ' size.
                                SetNewEtiquette(BwPropertiesItem.EtiquetteName, BwObjId, ScaleFactor)
                            End If

                        End If
                        ' Stores the jig's final settings: the color in CurBsColorIndex for this
                        ' instance and every value under the SSCHSOL key; GetBwValues reads
                        ' StyleBsInt, StyleBsExt and InOrientation back from these names on the
                        ' next run.
                        With BwJig
                            CurBsColorIndex = .BsColorIndex
                            CsRegistre.SetRegDWORD(RegRootKey.UserMachine, "SSCHSOL", "CurBsColorIndex", .BsColorIndex, False)
                            CsRegistre.SetRegDouble(RegRootKey.UserMachine, "SSCHSOL", "DistanceMur", .DistanceMur, False)
                            CsRegistre.SetRegDouble(RegRootKey.UserMachine, "SSCHSOL", "EcartExt", .EcartZoneExt, False)
                            CsRegistre.SetRegDouble(RegRootKey.UserMachine, "SSCHSOL", "EcartInt", .EcartZoneInt, False)
                            CsRegistre.SetRegDWORD(RegRootKey.UserMachine, "SSCHSOL", "StyleBsInt", .StyleBsInt, False)
                            CsRegistre.SetRegDWORD(RegRootKey.UserMachine, "SSCHSOL", "StyleBsExt", .StyleBsExt, False)
                            CsRegistre.SetRegDWORD(RegRootKey.UserMachine, "SSCHSOL", "InOrientation", .InOrientation, False)
                            CsRegistre.SetRegDWORD(RegRootKey.UserMachine, "SSCHSOL", "NbBordExt", .NbBordExt, False)
                            CsRegistre.SetRegDWORD(RegRootKey.UserMachine, "SSCHSOL", "NbBoucleExt", .NbBoucleExt, False)
                        End With
                    End If
                End If
            Catch ex As System.Exception
                ' Any exception is shown with SS_PROP_OBJTYPE as the caption; the Finally block
                ' then puts ORTHOMODE back.
                MessageBox.Show("SSBWSOL Error" & ControlChars.CrLf & ex.Message, SS_PROP_OBJTYPE, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Acad.SetSystemVariable("ORTHOMODE", CurSysVarOrtho)
            End Try

        End Sub

        ''' <summary>
        ''' Builds the jig from the current UCS, default distances from a new BwPropertiesItem, the
        ''' current layer's color and the color passed in. It then fixes the style either from the
        ''' registry, when a point was given, or from a typed style name. It returns Nothing when
        ''' the style prompt is cancelled or the name is unknown, and ChBwsolCmd treats that as
        ''' cancellation.
        ''' </summary>
        Private Function GetBwValues(ByVal CmdUserInput As BwCmdUserInput, ByVal FirstPoint As Point3d, ByVal BsColorIndex As Short) As BsDrawJig

            Dim Edt As Editor = Acad.DocumentManager.MdiActiveDocument.Editor
            Dim CurUCS As Matrix3d = Edt.CurrentUserCoordinateSystem
            Dim ObjBsDrawJig As New BsDrawJig(CurUCS)
            Dim BwPropertiesItem As New BwPropertiesItem

            With ObjBsDrawJig
                .BwArticle = SSAcChSolApp.ObjBwArticle
                ' Lmax, the distances and the counts come from a fresh BwPropertiesItem, so they
                ' start at that class's defaults.
                .Lmax = BwPropertiesItem.LongMax
                .LayerColorIndex = CsLayers.GetCurLayerColorIndex
                .BsColorIndex = BsColorIndex
                .DistanceMur = BwPropertiesItem.DistanceMur
                .EcartZoneExt = BwPropertiesItem.EcartZoneExt
                .EcartZoneInt = BwPropertiesItem.EcartZoneInt
                .NbBordExt = BwPropertiesItem.NbBordExt
                .NbBoucleExt = BwPropertiesItem.NbBoucleExt
                ' Orientation is read from the registry in both modes, with BsInOrientation.SO as
                ' the default.
                .InOrientation = CsRegistre.GetRegDWORD(RegRootKey.UserMachine, "SSCHSOL", "InOrientation", BsInOrientation.SO, False)
                Select Case CmdUserInput
                    Case BwCmdUserInput.Point
                        .FirstPoint = FirstPoint
                        ' With a picked point, the styles last saved by ChBwsolCmd are reused; on
                        ' a first run the defaults are Verticale inside and Standard_H outside.
                        .StyleBsInt = CsRegistre.GetRegDWORD(RegRootKey.UserMachine, "SSCHSOL", "StyleBsInt", BsiStyle.Verticale, False)
                        .StyleBsExt = CsRegistre.GetRegDWORD(RegRootKey.UserMachine, "SSCHSOL", "StyleBsExt", BseStyle.Standard_H, False)
                    Case BwCmdUserInput.Style
                        Dim BwStyle As PromptStringOptions = New PromptStringOptions("" & vbCrLf & "Nom du Style ")
                        BwStyle.UseDefaultValue = True
                        ' The prompt offers DefStyleName, default "Horizontal", and pressing Enter
                        ' returns that default as StringResult.
                        BwStyle.DefaultValue = CsRegistre.GetRegSZ(RegRootKey.UserMachine, "SSCHSOL", "DefStyleName", "Horizontal", False)
                        Dim BwStyleResult As PromptResult = Edt.GetString(BwStyle)
                        Select Case BwStyleResult.Status
                            Case PromptStatus.OK
                                ' Option Compare Text makes these string cases case-insensitive,
                                ' so "vh_2ex_col" matches. The first letter gives the inner style
                                ' (H or V), the second the outer direction (H or V), 1EX or 2EX
                                ' sets NbBordExt, and COL or STD picks the Colimasson or Standard
                                ' outer style. For example, "VH_2EX_COL" gives Verticale,
                                ' Colimasson_H and 2. H, V and C have no outer rows.
                                Select Case BwStyleResult.StringResult
                                    Case "H"
                                        .StyleBsInt = BsiStyle.Horizontal
                                        .StyleBsExt = BseStyle.Standard_H
                                        .NbBordExt = 0
                                    Case "HH_1EX_COL"
                                        .StyleBsInt = BsiStyle.Horizontal
                                        .StyleBsExt = BseStyle.Colimasson_H
                                        .NbBordExt = 1
                                    Case "HH_1EX_STD"
                                        .StyleBsInt = BsiStyle.Horizontal
                                        .StyleBsExt = BseStyle.Standard_H
                                        .NbBordExt = 1
                                    Case "HH_2EX_COL"
                                        .StyleBsInt = BsiStyle.Horizontal
                                        .StyleBsExt = BseStyle.Colimasson_H
                                        .NbBordExt = 2
                                    Case "HH_2EX_STD"
                                        .StyleBsInt = BsiStyle.Horizontal
                                        .StyleBsExt = BseStyle.Standard_H
                                        .NbBordExt = 2
                                    Case "HV_1EX_COL"
                                        .StyleBsInt = BsiStyle.Horizontal
                                        .StyleBsExt = BseStyle.Colimasson_V
                                        .NbBordExt = 1
                                    Case "HV_1EX_STD"
                                        .StyleBsInt = BsiStyle.Horizontal
                                        .StyleBsExt = BseStyle.Standard_V
                                        .NbBordExt = 1
                                    Case "HV_2EX_COL"
                                        .StyleBsInt = BsiStyle.Horizontal
                                        .StyleBsExt = BseStyle.Colimasson_V
                                        .NbBordExt = 2
                                    Case "HV_2EX_STD"
                                        .StyleBsInt = BsiStyle.Horizontal
                                        .StyleBsExt = BseStyle.Standard_V
                                        .NbBordExt = 2
                                    Case "V"
                                        .StyleBsInt = BsiStyle.Verticale
                                        .StyleBsExt = BseStyle.Standard_V
                                        .NbBordExt = 0
                                    Case "VH_1EX_COL"
                                        .StyleBsInt = BsiStyle.Verticale
                                        .StyleBsExt = BseStyle.Colimasson_H
                                        .NbBordExt = 1
                                    Case "VH_1EX_STD"
                                        .StyleBsInt = BsiStyle.Verticale
                                        .StyleBsExt = BseStyle.Standard_H
                                        .NbBordExt = 1
                                    Case "VH_2EX_COL"
                                        .StyleBsInt = BsiStyle.Verticale
                                        .StyleBsExt = BseStyle.Colimasson_H
                                        .NbBordExt = 2
                                    Case "VH_2EX_STD"
                                        .StyleBsInt = BsiStyle.Verticale
                                        .StyleBsExt = BseStyle.Standard_H
                                        .NbBordExt = 2
                                    Case "VV_1EX_COL"
                                        .StyleBsInt = BsiStyle.Verticale
                                        .StyleBsExt = BseStyle.Colimasson_V
                                        .NbBordExt = 1
                                    Case "VV_1EX_STD"
                                        .StyleBsInt = BsiStyle.Verticale
                                        .StyleBsExt = BseStyle.Standard_V
                                        .NbBordExt = 1
                                    Case "VV_2EX_COL"
                                        .StyleBsInt = BsiStyle.Verticale
                                        .StyleBsExt = BseStyle.Colimasson_V
                                        .NbBordExt = 2
                                    Case "VV_2EX_STD"
                                        .StyleBsInt = BsiStyle.Verticale
                                        .StyleBsExt = BseStyle.Standard_V
                                        .NbBordExt = 2
                                    ' C selects the Colimasson inner style; ChBwsolCmd later
                                    ' forces EcartZoneExt to 0 for it.
                                    Case "C"
                                        .StyleBsInt = BsiStyle.Colimasson
                                        .StyleBsExt = BseStyle.Standard_H
                                        .NbBordExt = 0
                                    Case Else
                                        Edt.WriteMessage(vbCrLf & "*Erreur* Style n'existe pas !.")
                                        Return Nothing
                                End Select
                            ' Any result other than OK, such as Esc, returns Nothing.
                            Case Else
                                Return Nothing
                        End Select
                End Select
            End With

            Return ObjBsDrawJig

        End Function

        ''' <summary>
        ''' Builds the information record for a newly drawn polyline from its computed properties,
        ''' unlike InitBwInformations, which uses fixed article values and LongueurTotale.
        ''' </summary>
        Private Sub SetNewBwInformations(ByVal ObjId As ObjectId, ByVal BwProperties As BwPropertiesItem)
            Dim Information As New InformationItem

            With Information
                .Handle = ObjId.Handle.Value
                .AppName = SS_PROP_APPNAME
                ' AppVersion comes from the application's user registry value and defaults to an
                ' empty string when that value is absent.
                .AppVersion = CsRegistreApp.GetRegUserApplication_Value("AppVersion", TypeRegValue.RegString, String.Empty.ToString).ToString
                .AppGroupe = ""
                .AppModule = ""
                .AppMacro = ""
                .ObjectType = SS_PROP_OBJTYPE
                .BlockName = SS_PROP_TYPENAME
                .FileName = ""
                .FilePath = ""
                .FileShortPath = ""
                .NbReference = Nothing
                .Tarif = BwProperties.Tarif
                .NoArticle = BwProperties.NoArticle
                .Désignation = BwProperties.TypeName
                ' Qte adds the horizontal length to the start and end lengths: Longueur 12.5 with
                ' LongueurDépart 2 and LongueurFin 1.5 gives 16.
                .Qte = BwProperties.Longueur + BwProperties.LongueurDépart + BwProperties.LongueurFin
                ' NoTroncon and Longueur are always written as 0 here; the lengths go into the Prp
                ' fields below.
                .NoTroncon = 0
                .Longueur = 0.0
                .PrpHdépart = BwProperties.LongueurDépart
                .PrpHfin = BwProperties.LongueurFin
                .PrpLongueur = BwProperties.Longueur
                .PrpLtotal = BwProperties.LongueurTotale
                .PrpDiamètre = BwProperties.Diamètre.ToString
            End With

            CsSymInformations.SetInformations(ObjId, Information)
        End Sub

        'BwJig
        <CommandMethod("SSCHBWSOLPROP")> _
        Public Sub ChBwSolPropCmd()

            Dim Db As Database = HostApplicationServices.WorkingDatabase
            Dim Doc As Document = Nothing
            Dim BwDefaultProperties As New CFChSolDefProperties
            ' The dialog is seeded from the SSCHSOL registry: Tarif defaults to SS_REGVAL_APPNAME,
            ' NoArticle to "PEMD16", Diametre to 16.0 and TypeName to SS_PROP_TYPENAME. The
            ' drawing units, the scale factor and the layer list are also handed over.
            With BwDefaultProperties
                .Tarif = CsRegistre.GetRegSZ(RegRootKey.UserMachine, "SSCHSOL", "Tarif", SS_REGVAL_APPNAME, False)
                .NoArticle = CsRegistre.GetRegSZ(RegRootKey.UserMachine, "SSCHSOL", "NoArticle", "PEMD16", False)
                .Diametre = CsRegistre.GetRegDouble(RegRootKey.UserMachine, "SSCHSOL", "Diametre", 16.0, False)
                .TypeName = CsRegistre.GetRegSZ(RegRootKey.UserMachine, "SSCHSOL", "TypeName", SS_PROP_TYPENAME, False)
                .InsUnits = Db.Insunits
                .ScaleFactor = CsAcFunctions.GetScaleFactor
                .DwgLayerColl = CsLayers.LstLayers(False, False)
            End With

            Acad.ShowModalDialog(BwDefaultProperties)

            ' As in SSCHSOLOPTIONS, only Retry leads to action: it opens DwgEtiFileName and makes
            ' it the active document.
            Select Case BwDefaultProperties.DialogResult
                Case Windows.Forms.DialogResult.OK
                Case Windows.Forms.DialogResult.Cancel
                Case Windows.Forms.DialogResult.Abort
                Case Windows.Forms.DialogResult.Retry
                    Doc = CsScharedChSol.OpenDwgFile(BwDefaultProperties.DwgEtiFileName)
                    Acad.DocumentManager.MdiActiveDocument = Doc
            End Select
        End Sub

        '' SSCHBWSOLREGEN ''
        <CommandMethod("SSCHBWSOLREGEN")> _
        Public Sub CmdChBwSolRegen()
            ' GetBoucles(False) collects every tagged polyline in model space without printing the
            ' count, and the whole collection goes to MajLwBoucle with True.
            ObjCsBwModify.MajLwBoucle(GetBoucles(False), True)
        End Sub

        '' Delete All Fillet ''
        <CommandMethod("SSCHSOLDELFIL", CommandFlags.UsePickSet Or CommandFlags.Redraw)> _
        Public Sub CmdSchSolDelFill()
            If Not Lic.IsValidLicence Then Exit Sub
            Dim Edt As Editor = Acad.DocumentManager.MdiActiveDocument.Editor
            Try
                ' UsePickSet lets SelectImplied return objects selected before the command
                ' started; a Status of Error means there were none, and the user is prompted
                ' instead.
                Dim PromptSelResult As PromptSelectionResult = Edt.SelectImplied()
                If PromptSelResult.Status = PromptStatus.Error Then
                    Dim PromptSysOpt As New PromptSelectionOptions With {.MessageForAdding = vbLf & "Sélectionnez une ou plusieurs boucles de sol : "}
                    PromptSelResult = Edt.GetSelection(PromptSysOpt)
                Else
                    ' The pickfirst set is cleared once it has been taken, so it does not stay
                    ' selected after the command.
                    Edt.SetImpliedSelection(CType(Nothing, ObjectId()))
                End If
                If PromptSelResult.Status = PromptStatus.OK Then
                    Dim Radius As Double = 0
                    Dim CurSysVarFillet As Double = Acad.GetSystemVariable("FILLETRAD")
                    ' FILLETRAD is set to 0 and FILLET's Polyline option runs synchronously on
                    ' each selected object in turn; the saved radius is restored after the loop.
                    Acad.SetSystemVariable("FILLETRAD", Radius)
                    For Each Id As ObjectId In PromptSelResult.Value.GetObjectIds
                        Edt.Command("_FILLET", "_P", Id)
                    Next
                    Acad.SetSystemVariable("FILLETRAD", CurSysVarFillet)
                End If
            Catch ex As Runtime.Exception
                ' Errors are only written to the command line, with no dialog.
                Edt.WriteMessage(ex.Message)
            End Try
        End Sub

#Region "Modules Fonctions"

#Region "Properties"
        '' SetProperties ''
        Private Sub SetNewEtiquette(ByVal EtiquetteName As String, ByVal ObjIdBw As ObjectId, ByVal EtiScale As Double)
            Dim Edt As Editor = Acad.DocumentManager.MdiActiveDocument.Editor
            Dim CurUCS As Matrix3d = Edt.CurrentUserCoordinateSystem
            Try
                Dim AppPath As String = CsFileFolder.GetAppPath
                Dim RacineSupportFolder As String = CsFileFolder.GetRacineSupportFolderPath
                ' EtiquetteName is a full DWG path, split into its folder and file name for
                ' CsInsertBlock.InsertBlk. A missing folder ends the method without any message,
                ' while a missing file shows an error box.
                Dim CheminAppli As String = Path.GetDirectoryName(EtiquetteName)
                Dim EtiFilename As String = Path.GetFileName(EtiquetteName)
                If Directory.Exists(CheminAppli) Then
                    If File.Exists(EtiquetteName) Then
                        ' ObjectId.Null from SSCHSOLETI means the polyline is asked for here;
                        ' ChBwsolCmd passes its new polyline and so skips this prompt.
                        If ObjIdBw.IsNull Then
                            ObjIdBw = GetBoucle(False)
                        End If
                        If ObjIdBw.IsValid And Not ObjIdBw.IsNull Then
                            'activation du dialogue de sélection
                            Dim SSPC As New CsSymProperties
                            Dim SSPrpColl As PropertiesColl = SSPC.GetAtProperties(ObjIdBw)

                            ' A polyline with no stored properties gets no etiquette, because the
                            ' etiquette attributes are filled from this collection.
                            If SSPrpColl.Count > 0 Then
                                Dim CsInsertBlock As New CsInsertBlock
                                ' The user picks the insertion point, and the block from the
                                ' etiquette file is inserted at EtiScale.
                                Dim BlockId As ObjectId = CsInsertBlock.InsertBlk(vbCrLf & "Spécifiez le point d'insertion de l'étiquette : ", _
                                                                    CheminAppli, EtiFilename, EtiScale)
                                'Ajout des propriétés Acad et Ultra 
                                If BlockId.IsValid Then
                                    ' Each step runs only if the previous one succeeded: the
                                    ' attributes are filled, then the layer and color are copied
                                    ' from the polyline, and then CsSymDependency.Add registers
                                    ' the etiquette against the polyline.
                                    If CsBlockAttribute.SetPrpAttribute(BlockId, SSPrpColl) Then
                                        If SetAcProperties(ObjIdBw, BlockId) Then
                                            Dim SSDR As New CsSymDependency
                                            SSDR.Add(ObjIdBw, BlockId)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Else
                        MessageBox.Show("l'étiquette " & EtiquetteName & " n'existe pas !." & ControlChars.CrLf & "Contrôlez le dossiers SELREVEL ou le fichier.", "Etiquette non trouvée", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            Catch ex As Runtime.Exception
                MessageBox.Show("Erreur lors de la création d'une étiquette" & vbCrLf & ex.Message, "Création d'une étiquette", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        '' SetProperties ''
        Private Sub SetSelEtiquette(ByVal EtiScale As Double)
            Try
                ' Same chain as SetNewEtiquette, but the etiquette is an existing block reference
                ' picked by the user rather than a newly inserted one; nothing happens when the
                ' polyline has no stored properties.
                Dim BwObjId As ObjectId = GetBoucle(False)
                If BwObjId.IsValid And Not BwObjId.IsNull Then
                    'activation du dialogue de sélection
                    Dim SSPC As New CsSymProperties
                    Dim SSPrpColl As PropertiesColl = SSPC.GetAtProperties(BwObjId)

                    If SSPrpColl.Count > 0 Then
                        Dim EtiObjId As ObjectId = CsGetEntity.SelectBlock("Sélectionnez une étiquette", "")
                        If EtiObjId.IsValid Then
                            If CsBlockAttribute.SetPrpAttribute(EtiObjId, SSPrpColl) Then
                                If SetAcProperties(BwObjId, EtiObjId) Then
                                    Dim SSDR As New CsSymDependency
                                    SSDR.Add(BwObjId, EtiObjId)
                                End If
                            End If
                        End If
                    End If
                End If
            Catch ex As Runtime.Exception
                MessageBox.Show("Erreur lors de la création d'une étiquette" & vbCrLf & ex.Message, "Attache une étiquette de chauffage de sol", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        '' SetAcProperties and UltraProperties ''
        Private Function SetAcProperties(ByVal ObjIdBw As ObjectId, ByVal ObjIdEti As ObjectId) As Boolean
            Dim Db As Database = HostApplicationServices.WorkingDatabase
            Dim Edt As Editor = Acad.DocumentManager.MdiActiveDocument.Editor
            ' Opens the polyline and the etiquette for write in one transaction and copies the
            ' polyline's color and layer to the etiquette. Returns True only after Commit; on an
            ' AutoCAD runtime exception it returns False, and the Finally disposes the uncommitted
            ' transaction, which discards the change.
            Dim TransAct As Transaction = Db.TransactionManager.StartTransaction
            Try
                Dim BwEnt As Polyline = TransAct.GetObject(ObjIdBw, OpenMode.ForWrite, False)
                Dim EtiEnt As BlockReference = TransAct.GetObject(ObjIdEti, OpenMode.ForWrite, False)
                ' The whole Color object is copied, so ByLayer, ByBlock or an explicit index on
                ' the polyline carries over unchanged.
                EtiEnt.Color = BwEnt.Color
                EtiEnt.Layer = BwEnt.Layer

                TransAct.Commit()
                Return True
            Catch ex As Runtime.Exception
                Return False
            Finally
                If TransAct IsNot Nothing Then TransAct.Dispose()
            End Try
        End Function

        '' BwProperties ''
        Public Sub BwProperties(ByVal EditMode As Boolean)
            Try
                ' True allows a plain polyline to be converted after confirmation, so its default
                ' properties exist before the dialog opens.
                Dim ObjId As ObjectId = GetBoucle(True)
                If ObjId.IsValid And Not ObjId.IsNull Then

                    Dim SSPC As New CsSymProperties
                    Dim PrpColl As PropertiesColl = SSPC.GetAtProperties(ObjId)

                    If PrpColl.Count > 0 Then

                        Dim ChSolProp As New CFChSolProperties  'SSAcShared.16.2
                        With ChSolProp
                            .PrpColl = PrpColl
                            ' The dialog is shown only when SetProperties returns True for the
                            ' loaded PrpColl.
                            If .SetProperties() Then
                                Acad.ShowModalDialog(ChSolProp)
                                Select Case .DialogResult
                                    Case Windows.Forms.DialogResult.OK
                                        ' On OK the data formats are refreshed from
                                        ' CsScharedChSol's dictionary before saving;
                                        ' MajAttrDependency then refreshes the dependent
                                        ' etiquettes, but only after SetAtProperties succeeds.
                                        MajDataFormat(PrpColl) 'Obligé de mettre à jour le dictionnaire et les étiquettes
                                        If SSPC.SetAtProperties(ObjId, PrpColl) Then
                                            CsBlockAttribute.MajAttrDependency(ObjId, "")
                                        End If
                                    Case Windows.Forms.DialogResult.Cancel
                                        ' Exit Try leaves the Try block directly, so Cancel writes
                                        ' nothing.
                                        Exit Try
                                End Select
                            End If
                        End With
                    End If
                End If
            Catch ex As Runtime.Exception
                MessageBox.Show("Erreur de propriété" & vbCrLf & ex.Message, "BwProperties", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        ''' <summary>
        ''' Replaces in place the DataFormat of each item whose Label is a key of the data-format
        ''' dictionary; items with other labels keep their format, and an empty collection is left
        ''' untouched. For example, an item labelled LFIN takes the dictionary's LFIN entry.
        ''' </summary>
        Private Sub MajDataFormat(ByRef PrpColl As PropertiesColl)
            If PrpColl.Count > 0 Then
                Dim PrpDataDictionary As Generic.Dictionary(Of String, String) = CsScharedChSol.GetDataFormatDictionary
                For Each Prp As PropertiesItem In PrpColl
                    If PrpDataDictionary.ContainsKey(Prp.Label) Then
                        Dim [Lib] As String = Prp.DataFormat
                        Prp.DataFormat = PrpDataDictionary(Prp.Label)
                    End If
                Next
            End If
        End Sub

#End Region

#End Region

#Region "Selection d'entité"

        '' GetBoucle ''
        Public Function GetBoucle(ByVal BwTransform As Boolean) As ObjectId

            ' Get the BwSol sur la sélection User 
            ' Vérifie si le PropID Entitypeis correct

            Dim ObjId As ObjectId = CsGetEntity.GetEntity("" _
            & vbCrLf & "Sélectionnez une boucle de sol : ")

            ' Invalid or erased picks, including a cancelled selection, skip all checks, and the
            ' id from CsGetEntity is returned as it is.
            If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
                ' A polyline already tagged with SS_PROP_APPNAME and SS_PROP_OBJTYPE is returned
                ' at once, without the Highlight call at the end.
                If CsXrecord.IsSSobjectType(ObjId, SS_PROP_APPNAME, SS_PROP_OBJTYPE, "") = True Then
                    Return ObjId
                Else
                    ' Untagged objects are considered for conversion only when BwTransform is
                    ' True, as in BwProperties; SSCHSOLFIL and the etiquette commands pass False
                    ' and get ObjectId.Null along with a message.
                    If BwTransform = True Then
                        Dim Trans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
                        Try
                            Dim Ent As Entity = Trans.GetObject(ObjId, OpenMode.ForRead, False)

                            ' If GetPlane throws, the Catch below returns ObjectId.Null.
                            Ent.GetPlane()
                            If TypeOf Ent Is Polyline Then
                                Dim Result As DialogResult = MessageBox.Show("Voulez-vous transformer cette Polyligne en Boucle de sol ?.", _
                                                                             "Boucle de sol", MessageBoxButtons.YesNo, _
                                                                             MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                                ' On Yes the polyline is tagged in place: its length becomes
                                ' Longueur (length / (1000 × scale factor), two decimals), default
                                ' properties and information are written, and the same id is
                                ' returned. On No the result is ObjectId.Null.
                                If Result = Windows.Forms.DialogResult.Yes Then
                                    Dim Ech As Double = CsAcFunctions.GetScaleFactor
                                    Dim Lg As Double = Math.Round(CsPolyline.GetLwLength(ObjId) / (1000 * Ech), 2)
                                    Dim BwPropertiesItem As New BwPropertiesItem With _
                                        {.Longueur = Lg}

                                    InitBwProperties(ObjId, BwPropertiesItem)
                                    InitBwInformations(ObjId, BwPropertiesItem)
                                Else
                                    ObjId = ObjectId.Null ' On abandonne
                                End If
                            Else
                                MessageBox.Show("Cette Objet n'est pas une boucle de sol !.", "Sélectionne une boucle de sol", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                ObjId = ObjectId.Null
                            End If
                            Trans.Commit()
                        Catch ex As Runtime.Exception
                            ObjId = ObjectId.Null
                        Finally
                            If Trans IsNot Nothing Then Trans.Dispose()
                        End Try
                    Else
                        MessageBox.Show("Cette Objet n'est pas une boucle de sol !.", "Sélectionne une boucle de sol", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        ObjId = ObjectId.Null
                    End If
                End If
            End If

            ' Called on whatever id comes out of the untagged paths, including ObjectId.Null.
            CsGetEntity.Highlight(ObjId, False)
            Return ObjId
        End Function

        '' GetBoucles ''
        Public Function GetBoucles(ByVal WriteMessage As Boolean) As ObjectIdCollection
            ' Holds the ids of tagged polylines found in model space; on error it holds whatever
            ' was found before the failure.
            Dim VObjBwLS As New ObjectIdCollection 'liste des objets
            Dim Edt As Editor = Acad.DocumentManager.MdiActiveDocument.Editor
            Dim Db As Database = HostApplicationServices.WorkingDatabase
            Dim Trans As Transaction = Db.TransactionManager.StartTransaction()

            'VétoLayersLock
            CsLayers.LockLayers(False)

            Try
                ' Only model space is scanned; polylines in layouts or in block definitions are
                ' not collected.
                Dim BlkTbl As BlockTable = Trans.GetObject(Db.BlockTableId, OpenMode.ForWrite)
                Dim BlkTblRec As BlockTableRecord = Trans.GetObject(BlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                For Each ObjId As ObjectId In BlkTblRec
                    Dim Ent As Entity = Trans.GetObject(ObjId, OpenMode.ForWrite, False)
                    If TypeOf Ent Is Polyline Then
                        ' Each Polyline is passed to IsLwBoucle together with its own id; for
                        ' example, 10 polylines of which 3 carry the tag give a collection of 3.
                        If IsLwBoucle(Ent, ObjId) = True Then VObjBwLS.Add(ObjId)
                    End If
                Next
                If WriteMessage Then Edt.WriteMessage(ControlChars.CrLf & "Nombre de bloucle(s) de sol : " & VObjBwLS.Count.ToString)
                Trans.Commit()
            Catch ex As Runtime.Exception
                Edt.WriteMessage("GetBoucles ***Error***")
                ' Abort rolls back the transaction before the Finally block disposes it.
                Trans.Abort()
            Finally
                If Trans IsNot Nothing Then Trans.Dispose()
            End Try
            Return VObjBwLS
        End Function

        '' isBwBoucle ''
        Public Function IsLwBoucle(ByVal Bws As Polyline, ByVal ObjId As ObjectId) As Boolean
            ' An entity without an extension dictionary has an ExtensionDictionary of
            ' ObjectId.Null, whose IsValid is False, so it is rejected before the Xrecord lookup.
            ' The tag check then uses ObjId, which callers pass as the id of Bws.
            If TypeOf Bws Is Polyline Then
                If Bws.ExtensionDictionary.IsValid = True Then
                    Return CsXrecord.IsSSobjectType(ObjId, SS_PROP_APPNAME, SS_PROP_OBJTYPE, "") 'SSAPPNAME-SSAPPTYPE-SSTYPE
                End If
            End If
            Return False
        End Function

#End Region

#Region "Fillet"

        Private Sub BwFillet(ByVal ObjId As ObjectId, ByVal Rayon As Double)

            Dim ObjIdHex As String = "(handent " & Chr(34) & Decimal2Hex(ObjId.Handle.Value) & Chr(34) & ")"

            Try

                ObjCsBwModify.SaveFilletRad()
                Acad.SetSystemVariable("FILLETRAD", Rayon)
                Dim SendStr As String = "(setvar " & Chr(34) & "CMDECHO" & Chr(34) & " 0)" & _
                                        "(vl-Cmdf " & Chr(34) & "_.Fillet" & Chr(34) & " " & Chr(34) & "_P" & Chr(34) & " " & ObjIdHex & ")" & "(princ)" & vbCr
                Acad.DocumentManager.MdiActiveDocument.SendStringToExecute(SendStr, False, True, False)
            Catch ex As Runtime.Exception
                Exit Sub
            End Try

        End Sub

        Private Function Decimal2Hex(ByVal Dec As Long) As String
            ' Formats the value as upper-case hexadecimal with no prefix: 255 gives "FF" and 4096
            ' gives "1000".
            Return Dec.ToString("X")
        End Function

#End Region

#Region "Initialisation des Propriétés et des Informations."

        '' Initialisation des propriétés ''
        Private Function InitBwProperties(ByVal ObjId As ObjectId, ByVal BwPropertiesItem As BwPropertiesItem) As PropertiesColl

            Dim PrpColl As New PropertiesColl
            Dim PrpItem As PropertiesItem
            ' Every label used below must be a key of this dictionary, because indexing a
            ' Generic.Dictionary with a missing key throws KeyNotFoundException.
            Dim PrpDataDictionary As Generic.Dictionary(Of String, String) = CsScharedChSol.GetDataFormatDictionary

            ' Only a valid, non-erased object gets properties; otherwise the empty collection is
            ' returned and nothing is written.
            If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
                Dim SSPCI As New CsSymProperties
                Dim SSPColl As PropertiesColl = SSPCI.GetAt(ObjId)
                Dim SSPC As New CsSymProperties
                ' The writer carries the same AppName and ObjectType pair that GetBoucle and
                ' IsLwBoucle test with CsXrecord.IsSSobjectType.
                SSPC.AppName = SS_PROP_APPNAME
                SSPC.ObjectType = SS_PROP_OBJTYPE
                SSPC.TypeName = SS_PROP_TYPENAME
                SSPC.CFC = "SS_C"

                'Lib ''
                'Data ''
                'DxfCode "DXF Group code" (1=string...)
                'Prp Value de 0 à 287 pour les types par défaut accessibles par le biais d’un controle de grille
                'Prp Value de 288 et plus pour les types définis par l’utilisateur
                'Prp Value par défaut
                ''''''''''''''''''''''''''''''''''''''''

                'Création d'une itemcollection Prp Connu (Type Acad) 
                'SSAcShared.24.3
                PrpItem = New PropertiesItem With {.Data = BwPropertiesItem.LongueurDépart, _
                                                   .DataType = DxfCode.ExtendedDataReal, .Label = "LDEPART", .DataFormat = PrpDataDictionary("LDEPART")}
                ' The labels and their order here match SetBwProperties one for one, 19 items, so
                ' a converted polyline and a newly drawn one store the same set of entries.
                PrpColl.Add(PrpItem)

                PrpItem = New PropertiesItem With {.Data = BwPropertiesItem.LongueurFin, _
                                                   .DataType = DxfCode.ExtendedDataReal, .Label = "LFIN", .DataFormat = PrpDataDictionary("LFIN")}
                PrpColl.Add(PrpItem)

                PrpItem = New PropertiesItem With {.Data = BwPropertiesItem.Longueur, _
                                                   .DataType = DxfCode.ExtendedDataReal, .Label = "LHORIZONTAL", .DataFormat = PrpDataDictionary("LHORIZONTAL")}
                PrpColl.Add(PrpItem)

                PrpItem = New PropertiesItem With {.Data = BwPropertiesItem.LongueurTotale, _
                                                   .DataType = DxfCode.ExtendedDataReal, .Label = "LTOTALE", .DataFormat = PrpDataDictionary("LTOTALE")}
                PrpColl.Add(PrpItem)

                ' UR, NB_ZI, LONG_ZI and LONG_ZE start at 0 in both property builders; no code in
                ' this class computes them.
                PrpItem = New PropertiesItem With {.Data = 0, _
                                                   .DataType = DxfCode.ExtendedDataInteger32, .Label = "UR", .DataFormat = PrpDataDictionary("UR")}
                PrpColl.Add(PrpItem)

                PrpItem = New PropertiesItem With {.Data = BwPropertiesItem.Diamètre, _
                                                   .DataType = DxfCode.ExtendedDataReal, .Label = "DIEXT", .DataFormat = PrpDataDictionary("DIEXT")}
                PrpColl.Add(PrpItem)

                ' LOCALNAME is the only entry stored as text (DxfCode.Text); lengths, spacings and
                ' rates use ExtendedDataReal, while counts and numbers use ExtendedDataInteger32.
                PrpItem = New PropertiesItem With {.Data = BwPropertiesItem.LocalName, _
                                                   .DataType = DxfCode.Text, .Label = "LOCALNAME", .DataFormat = PrpDataDictionary("LOCALNAME")}
                PrpColl.Add(PrpItem)

                PrpItem = New PropertiesItem With {.Data = BwPropertiesItem.Surface, _
                                                   .DataType = DxfCode.ExtendedDataReal, .Label = "AREA", .DataFormat = PrpDataDictionary("AREA")}
                PrpColl.Add(PrpItem)

                PrpItem = New PropertiesItem With {.Data = BwPropertiesItem.NoBoucle, _
                                                   .DataType = DxfCode.ExtendedDataInteger32, .Label = "NOBOUCLE", .DataFormat = PrpDataDictionary("NOBOUCLE")}
                PrpColl.Add(PrpItem)

                PrpItem = New PropertiesItem With {.Data = BwPropertiesItem.NoColonne, _
                                                   .DataType = DxfCode.ExtendedDataInteger32, .Label = "NOCOLON", .DataFormat = PrpDataDictionary("NOCOLON")}
                PrpColl.Add(PrpItem)

                PrpItem = New PropertiesItem With {.Data = BwPropertiesItem.NoCollecteur, _
                                                   .DataType = DxfCode.ExtendedDataInteger32, .Label = "NOCOLEC", .DataFormat = PrpDataDictionary("NOCOLEC")}
                PrpColl.Add(PrpItem)

                PrpItem = New PropertiesItem With {.Data = 0, _
                                                   .DataType = DxfCode.ExtendedDataInteger32, .Label = "NB_ZI", .DataFormat = PrpDataDictionary("NB_ZI")}
                PrpColl.Add(PrpItem)

                PrpItem = New PropertiesItem With {.Data = 0, _
                                                   .DataType = DxfCode.ExtendedDataReal, .Label = "LONG_ZI", .DataFormat = PrpDataDictionary("LONG_ZI")}
                PrpColl.Add(PrpItem)

                PrpItem = New PropertiesItem With {.Data = BwPropertiesItem.EcartZoneInt, _
                                                   .DataType = DxfCode.ExtendedDataReal, .Label = "ECART_ZI", .DataFormat = PrpDataDictionary("ECART_ZI")}
                PrpColl.Add(PrpItem)

                PrpItem = New PropertiesItem With {.Data = BwPropertiesItem.NbBoucleExt, _
                                                   .DataType = DxfCode.ExtendedDataInteger32, .Label = "NB_ZE", .DataFormat = PrpDataDictionary("NB_ZE")}
                PrpColl.Add(PrpItem)

                PrpItem = New PropertiesItem With {.Data = 0, _
                                                   .DataType = DxfCode.ExtendedDataReal, .Label = "LONG_ZE", .DataFormat = PrpDataDictionary("LONG_ZE")}
                PrpColl.Add(PrpItem)

                PrpItem = New PropertiesItem With {.Data = BwPropertiesItem.EcartZoneExt, _
                                                   .DataType = DxfCode.ExtendedDataReal, .Label = "ECART_ZE", .DataFormat = PrpDataDictionary("ECART_ZE")}
                PrpColl.Add(PrpItem)

                PrpItem = New PropertiesItem With {.Data = BwPropertiesItem.Débit, _
                                                   .DataType = DxfCode.ExtendedDataReal, .Label = "DEBIT", .DataFormat = PrpDataDictionary("DEBIT")}
                PrpColl.Add(PrpItem)

                PrpItem = New PropertiesItem With {.Data = BwPropertiesItem.Réglage, _
                                                   .DataType = DxfCode.ExtendedDataReal, .Label = "REGLAGE", .DataFormat = PrpDataDictionary("REGLAGE")}
                PrpColl.Add(PrpItem)

                'SSAcShared.24
                SSPC.SetAtProperties(ObjId, PrpColl)
            End If
            ' The collection is returned whether or not it was written; GetBoucle and SSINITINFOS
            ' ignore it.
            Return PrpColl
        End Function


        '' Initialisation des informations ''
        Private Function InitBwInformations(ByVal ObjId As ObjectId, ByVal BwPropertiesItem As BwPropertiesItem) As InformationItem

            '' Dans cette routine, USR_1 et USR_2 ne seront pas initialisé
            '' Seulement les propriétés reservée à Acad.

            Dim Information As New InformationItem

            ' Unlike SetNewBwInformations, the article fields are fixed: Tarif is
            ' SS_REGVAL_APPNAME, NoArticle is SS_PROP_TYPENAME & "16" = "PEMD16", and Qte takes
            ' LongueurTotale instead of a sum of lengths.
            With Information
                .Handle = ObjId.Handle.Value
                .AppName = SS_PROP_APPNAME
                .AppVersion = CsRegistreApp.GetRegUserApplication_Value("AppVersion", TypeRegValue.RegString, String.Empty.ToString).ToString
                .AppGroupe = ""
                .AppModule = ""
                .AppMacro = ""
                .ObjectType = SS_PROP_OBJTYPE
                .BlockName = SS_PROP_TYPENAME
                .FileName = ""
                .FilePath = ""
                .FileShortPath = ""
                .NbReference = Nothing
                .Tarif = SS_REGVAL_APPNAME
                .NoArticle = SS_PROP_TYPENAME & "16"
                .Désignation = "Tube de Chauffage de sol"
                .Qte = BwPropertiesItem.LongueurTotale
                .NoTroncon = 0
                .Longueur = 0.0
                .PrpHdépart = BwPropertiesItem.LongueurDépart     'Sans Etiquetage Acad en base Métrique (cm)
                .PrpHfin = BwPropertiesItem.LongueurFin        'Sans Etiquetage Acad en base Métrique (cm)
                .PrpLongueur = BwPropertiesItem.Longueur     'Sans Etiquetage Acad en base Métrique (cm)
                .PrpLtotal = BwPropertiesItem.LongueurTotale       'Sans Etiquetage Acad en base Métrique (cm)
                .PrpDiamètre = BwPropertiesItem.Diamètre.ToString
            End With

            'Injectés en dur aux valeurs par défaut


            'SSAcShared32
            CsSymInformations.SetInformations(ObjId, Information)

            ' Returned after it has been written; callers in this class ignore the return value.
            Return Information
        End Function

#End Region

#Region "SetBwProperties - SetBWInformations"

        Private Function SetBwProperties(ByVal ObjId As ObjectId, ByVal BwPropertiesItem As BwPropertiesItem) As PropertiesColl

            ' Writes the 19 entries for a newly drawn polyline, with the same labels, data types
            ' and order as InitBwProperties; the differences are that DIEXT is converted with CDbl
            ' and AREA is rounded to two decimals.
            Dim PrpColl As New PropertiesColl 'SSAcShared.16
            Dim PrpItem As PropertiesItem 'SSAcShared.15
            Dim PrpDataDictionary As Generic.Dictionary(Of String, String) = CsScharedChSol.GetDataFormatDictionary

            If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then

                Dim SSPC As New CsSymProperties
                SSPC.AppName = SS_PROP_APPNAME
                SSPC.ObjectType = SS_PROP_OBJTYPE
                SSPC.TypeName = SS_PROP_TYPENAME
                SSPC.CFC = "SS_C"

                'ssacshared.24.3
                With BwPropertiesItem

                    PrpItem = New PropertiesItem
                    PrpItem.Data = .LongueurDépart
                    PrpItem.DataType = DxfCode.ExtendedDataReal
                    PrpItem.Label = "LDEPART"
                    PrpItem.DataFormat = PrpDataDictionary("LDEPART")
                    PrpColl.Add(PrpItem)

                    PrpItem = New PropertiesItem
                    PrpItem.Data = .LongueurFin
                    PrpItem.DataType = DxfCode.ExtendedDataReal
                    PrpItem.Label = "LFIN"
                    PrpItem.DataFormat = PrpDataDictionary("LFIN")
                    PrpColl.Add(PrpItem)

                    PrpItem = New PropertiesItem
                    PrpItem.Data = .Longueur
                    PrpItem.DataType = DxfCode.ExtendedDataReal
                    PrpItem.Label = "LHORIZONTAL"
                    PrpItem.DataFormat = PrpDataDictionary("LHORIZONTAL")
                    PrpColl.Add(PrpItem)

                    PrpItem = New PropertiesItem
                    PrpItem.Data = .LongueurTotale
                    PrpItem.DataType = DxfCode.ExtendedDataReal
                    PrpItem.Label = "LTOTALE"
                    PrpItem.DataFormat = PrpDataDictionary("LTOTALE")
                    PrpColl.Add(PrpItem)

                    PrpItem = New PropertiesItem With {.Data = 0, _
                                                       .DataType = DxfCode.ExtendedDataInteger32, .Label = "UR", .DataFormat = PrpDataDictionary("UR")}
                    PrpColl.Add(PrpItem)

                    PrpItem = New PropertiesItem
                    ' CDbl turns Diamètre into a Double to match the ExtendedDataReal type
                    ' declared for DIEXT.
                    PrpItem.Data = CDbl(.Diamètre)
                    PrpItem.DataType = DxfCode.ExtendedDataReal
                    PrpItem.Label = "DIEXT"
                    PrpItem.DataFormat = PrpDataDictionary("DIEXT")
                    PrpColl.Add(PrpItem)

                    PrpItem = New PropertiesItem
                    PrpItem.Data = .LocalName
                    PrpItem.DataType = DxfCode.Text
                    PrpItem.Label = "LOCALNAME"
                    PrpItem.DataFormat = PrpDataDictionary("LOCALNAME")
                    PrpColl.Add(PrpItem)

                    PrpItem = New PropertiesItem
                    ' Math.Round keeps two decimals: a Surface of 12.3456 is stored as 12.35.
                    PrpItem.Data = Math.Round(.Surface, 2)
                    PrpItem.DataType = DxfCode.ExtendedDataReal
                    PrpItem.Label = "AREA"
                    PrpItem.DataFormat = PrpDataDictionary("AREA")
                    PrpColl.Add(PrpItem)

                    PrpItem = New PropertiesItem
                    PrpItem.Data = .NoBoucle
                    PrpItem.DataType = DxfCode.ExtendedDataInteger32
                    PrpItem.Label = "NOBOUCLE"
                    PrpItem.DataFormat = PrpDataDictionary("NOBOUCLE")
                    PrpColl.Add(PrpItem)

                    PrpItem = New PropertiesItem
                    PrpItem.Data = .NoColonne
                    PrpItem.DataType = DxfCode.ExtendedDataInteger32
                    PrpItem.Label = "NOCOLON"
                    PrpItem.DataFormat = PrpDataDictionary("NOCOLON")
                    PrpColl.Add(PrpItem)

                    PrpItem = New PropertiesItem
                    PrpItem.Data = .NoCollecteur
                    PrpItem.DataType = DxfCode.ExtendedDataInteger32
                    PrpItem.Label = "NOCOLEC"
                    PrpItem.DataFormat = PrpDataDictionary("NOCOLEC")
                    PrpColl.Add(PrpItem)

                    PrpItem = New PropertiesItem With {.Data = 0, _
                                                       .DataType = DxfCode.ExtendedDataInteger32, .Label = "NB_ZI", .DataFormat = PrpDataDictionary("NB_ZI")}
                    PrpColl.Add(PrpItem)

                    PrpItem = New PropertiesItem With {.Data = Math.Round(Decimal.Zero, 2), _
                                                       .DataType = DxfCode.ExtendedDataReal, .Label = "LONG_ZI", .DataFormat = PrpDataDictionary("LONG_ZI")}
                    PrpColl.Add(PrpItem)

                    PrpItem = New PropertiesItem
                    PrpItem.Data = .EcartZoneInt
                    PrpItem.DataType = DxfCode.ExtendedDataReal
                    PrpItem.Label = "ECART_ZI"
                    PrpItem.DataFormat = PrpDataDictionary("ECART_ZI")
                    PrpColl.Add(PrpItem)

                    PrpItem = New PropertiesItem
                    PrpItem.Data = .NbBoucleExt
                    PrpItem.DataType = DxfCode.ExtendedDataInteger32
                    PrpItem.Label = "NB_ZE"
                    PrpItem.DataFormat = PrpDataDictionary("NB_ZE")
                    PrpColl.Add(PrpItem)

                    PrpItem = New PropertiesItem With {.Data = Math.Round(CDbl(0), 2), _
                                                       .DataType = DxfCode.ExtendedDataReal, .Label = "LONG_ZE", .DataFormat = PrpDataDictionary("LONG_ZE")}
                    PrpColl.Add(PrpItem)

                    PrpItem = New PropertiesItem
                    PrpItem.Data = .EcartZoneExt
                    PrpItem.DataType = DxfCode.ExtendedDataReal
                    PrpItem.Label = "ECART_ZE"
                    PrpItem.DataFormat = PrpDataDictionary("ECART_ZE")
                    PrpColl.Add(PrpItem)

                    PrpItem = New PropertiesItem
                    PrpItem.Data = .Débit
                    PrpItem.DataType = DxfCode.ExtendedDataReal
                    PrpItem.Label = "DEBIT"
                    PrpItem.DataFormat = PrpDataDictionary("DEBIT")
                    PrpColl.Add(PrpItem)

                    PrpItem = New PropertiesItem
                    PrpItem.Data = .Réglage
                    PrpItem.DataType = DxfCode.ExtendedDataReal
                    PrpItem.Label = "REGLAGE"
                    PrpItem.DataFormat = PrpDataDictionary("REGLAGE")
                    PrpColl.Add(PrpItem)

                    'SSAcShared.24
                    SSPC.SetAtProperties(ObjId, PrpColl)

                End With
            End If
            ' Returned even when the object was invalid, in which case the collection is empty;
            ' ChBwsolCmd ignores the result.
            Return PrpColl
        End Function

#End Region

    End Class

End Namespace
