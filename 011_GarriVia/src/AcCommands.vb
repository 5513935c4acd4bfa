' Registers the AutoCAD commands of one add-in. The commands cover linetypes, block units,
' polyline fillets, layers checked against a CadNorm alias table, layer isolation, layouts,
' drawing scale, moving content to the origin, exploding blocks, lengths, attributes and purging.
' Almost every command first checks AcLicence.IsValidLicence and then works through the active
' document's Editor, Database and transactions, while HKEY_CURRENT_USER registry values keep the
' last-used defaults between sessions. The CadNorm, layer-converter and layer-isolation forms are
' held in Shared WithEvents fields, so the Shared handlers here answer their DataUpdated,
' Appliquer and related events while the modal dialog is open. Option Compare Text makes every =
' comparison and Select Case on strings in this class case-insensitive.
Option Compare Text

Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Windows
Imports LorbeNia
Imports SSAcShared.CsLayers
Imports SSAcTools.CsAcAppTools
Imports RenteNor
Imports MelviBex
Imports TelreNex
Imports JallaVan

Public Class AcCommands

    ''' <summary>
    ''' Registry section that holds the SSLINETYPESET defaults: the value DefLtName for the linetype
    ''' name and the value DefLtScale for the scale.
    ''' </summary>
    Public Const REGNET_SECTION_SSLINETYPE As String = "SSLINETYPE"
    ''' <summary>
    ''' Linetype that SSAXE loads. It is also the fallback default for the name prompt in
    ''' SSLINETYPESET when the registry holds no DefLtName.
    ''' </summary>
    Public Const SSDEFLTAXE As String = "SSAXE"

    ''' <summary>
    ''' Shared WithEvents fields let the Shared handlers below use Handles clauses on whichever form
    ''' instance is assigned. Setting a field to Nothing in a Closed handler unhooks those handlers,
    ''' and the next command builds a new form.
    ''' </summary>
    Public Shared WithEvents ObjAwCadNorm As CFCadNorm
    ''' <summary>
    ''' Layer-converter form used by SSLAYERSCONVERTER. It is cleared by CFAcLayersConverter_Closed,
    ''' and its DataUpdated, Appliquer and BtnTypeLine events are handled further down.
    ''' </summary>
    Public Shared WithEvents ObjAcLayersConverter As CFAcLayersConverter
    ''' <summary>
    ''' Layer-isolation form used by SSLAYERISOL. It is cleared by CFLayerIsol_Closed, and its
    ''' DataUpdated, SetFilter and SetLayerOn events are handled below.
    ''' </summary>
    Public Shared WithEvents ObjAwLayerIsol As CFLayerIsol


#Region "Méthodes de Dessin"

    ''' <summary>
    ''' Loads the default axis linetype only when ExistLineType reports that it is absent, so
    ''' running the command again does not reload a definition that already exists. With an invalid
    ''' licence the command does nothing.
    ''' </summary>
    <CommandMethod("SSAXE")>
    Public Sub SetSSAxe()
        If AcLicence.IsValidLicence = True Then
            If CsLineType.ExistLineType((SSDEFLTAXE)) = False Then
                Call CsLineType.LoadLineType((SSDEFLTAXE), ("SELREVEL"))
            End If
        End If
    End Sub
#End Region


#Region "SSLINETYPESET"
    ''' <summary>
    ''' Asks for a linetype name, resolves it to an ObjectId and then branches on the preselection.
    ''' With no preselection the linetype becomes current. With a preselection the command asks for
    ''' a scale and applies both linetype and scale to every selected entity. UsePickSet is what
    ''' lets SelectImplied see objects picked before the command started.
    ''' </summary>
    <CommandMethod("SSLINETYPESET", CommandFlags.UsePickSet Or CommandFlags.Redraw)>
    Public Sub LayerSetOn()
        If AcLicence.IsValidLicence = True Then
            Dim IsByLayerByBlock As Boolean
            Dim PCurDb As Database = HostApplicationServices.WorkingDatabase
            Dim PCurDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
            Dim PCurEd As Editor = PCurDoc.Editor
            Dim LinetypeId As ObjectId
            Dim LinetypeStr As String
            Dim LinetypeScale As Double
            ' Cancel collects a cancelled prompt, a prompt error and a failed linetype lookup.
            ' Each GoTo jumps to the end label, so in those cases nothing is applied and the
            ' registry is not written.
            Dim Cancel As Boolean
            Try
                LinetypeStr = ""
                LinetypeScale = 1.0
                Dim Options As New PromptStringOptions(vbCrLf & "Nom du Type de ligne : ")
                Options.AllowSpaces = True
                ' The prompt default comes from the registry value DefLtName, with SSDEFLTAXE
                ' passed as the default, so pressing Enter reuses the last linetype that was
                ' stored.
                Options.DefaultValue = CsRegistre.GetRegSZ(RegRootKey.HKeyCurrentUser, REGNET_SECTION_SSLINETYPE, "DefLtName", SSDEFLTAXE, False)
                Options.UseDefaultValue = True
                Dim Res As PromptResult
                Dim Stat As PromptStatus
                Res = PCurEd.GetString(Options)
                Stat = Res.Status
                Select Case Stat
                    Case PromptStatus.Cancel, PromptStatus.Error
                        Cancel = True
                    Case PromptStatus.OK
                        ' Double quotes are stripped and the result is trimmed, so a name typed as
                        ' "DASHED" with quotes still resolves. Input that becomes empty here
                        ' reaches the *Error LtName* branch below.
                        LinetypeStr = Res.StringResult.Replace("""", "").Trim
                        ' Because of Option Compare Text these cases match in any letter case:
                        ' "l", "ByLayer" and "_bylayer" all choose the ByLayer pseudo-linetype.
                        ' Both English and localized keywords are accepted and normalised to
                        ' DUCALQUE or DUBLOC, and that normalised name is what gets stored in the
                        ' registry. For example, typing _ByBlock stores DUBLOC and uses
                        ' PCurDb.ByBlockLinetype.
                        Select Case LinetypeStr
                            Case "L", "C", "BYLAYER", "_BYLAYER", "DUCALQUE", "_DUCALQUE"
                                LinetypeStr = "DUCALQUE"
                                IsByLayerByBlock = True
                                LinetypeId = PCurDb.ByLayerLinetype
                            Case "B", "B", "BYBLOCK", "_BYBLOCK", "DUBLOC", "_DUBLOC"
                                LinetypeStr = "DUBLOC"
                                IsByLayerByBlock = True
                                LinetypeId = PCurDb.ByBlockLinetype
                            Case Else
                                IsByLayerByBlock = False
                        End Select
                End Select
                If Cancel = True Then GoTo Fin_SetLayerOn
                If LinetypeStr <> "" Then
                    If IsByLayerByBlock = False Then
                        ' Named linetypes are first looked up in the drawing, and an invalid
                        ' ObjectId means the name is absent. The code then tries LoadLineType, and
                        ' only when that also returns an invalid id does it report the name as not
                        ' found and cancel.
                        LinetypeId = CsLineType.ExistLineType((LinetypeStr), False)
                        If LinetypeId.IsValid = False Then
                            LinetypeId = CsLineType.LoadLineType((LinetypeStr), (""))
                            If LinetypeId.IsValid = False Then
                                Cancel = True
                                PCurEd.WriteMessage("Type de ligne : <" & LinetypeStr & "> Non Trouvé")
                            End If
                        End If
                    End If
                Else
                    PCurEd.WriteMessage("*Error LtName*")
                    Cancel = True
                End If
                If Cancel = True Then GoTo Fin_SetLayerOn
                ' A SelectImplied status of Error means no objects were preselected. In that case
                ' the resolved linetype becomes the current linetype and only its name is saved;
                ' no scale is asked for or stored.
                Dim SelResult As PromptSelectionResult = PCurEd.SelectImplied()
                Select Case SelResult.Status
                    Case PromptStatus.Error
                        CsLineType.SetCurLineTypeId(LinetypeId)
                        CsRegistre.SetRegSZ(RegRootKey.HKeyCurrentUser, REGNET_SECTION_SSLINETYPE, "DefLtName", LinetypeStr, False)
                End Select
                ' This branch runs only when a preselection exists. The scale prompt rejects zero
                ' and negative input and offers the last stored DefLtScale, falling back to 1.0.
                ' Any status other than OK or Cancel/Error leaves LinetypeScale at its initial
                ' 1.0.
                Select Case SelResult.Status
                    Case PromptStatus.OK
                        Dim Optionsd As New PromptDoubleOptions(vbCrLf & "Echelle du Type de ligne: ")
                        Optionsd.DefaultValue = CsRegistre.GetRegDouble(RegRootKey.HKeyCurrentUser, REGNET_SECTION_SSLINETYPE, "DefLtScale", 1.0, False)
                        Optionsd.UseDefaultValue = True
                        Optionsd.AllowZero = False
                        Optionsd.AllowNegative = False
                        Optionsd.AllowNone = True
                        Dim Resultd As PromptDoubleResult
                        Resultd = PCurEd.GetDouble(Optionsd)
                        Select Case Resultd.Status
                            Case PromptStatus.Cancel, PromptStatus.Error
                                Cancel = True
                            Case PromptStatus.OK
                                LinetypeScale = Resultd.Value
                        End Select
                        If Cancel = True Then GoTo Fin_SetLayerOn
                        ' All selected entities are changed in one transaction. The registry
                        ' defaults are written only after Commit succeeds, and if a runtime
                        ' exception occurs midway, Abort discards every entity already changed in
                        ' the loop.
                        Dim Tr As Transaction = PCurDoc.TransactionManager.StartTransaction
                        Try
                            Dim ObjectIds() As ObjectId = SelResult.Value.GetObjectIds
                            For Each ObjId As ObjectId In ObjectIds
                                ' Each id is opened for write as an Entity so that its LinetypeId
                                ' and LinetypeScale can be set. The code relies on the implied
                                ' selection containing entities only.
                                Dim EntAcDb As Entity = Tr.GetObject(ObjId, OpenMode.ForWrite)
                                EntAcDb.LinetypeId = LinetypeId
                                EntAcDb.LinetypeScale = LinetypeScale
                            Next
                            Tr.Commit()
                            CsRegistre.SetRegSZ(RegRootKey.HKeyCurrentUser, REGNET_SECTION_SSLINETYPE, "DefLtName", LinetypeStr, False)
                            CsRegistre.SetRegDouble(RegRootKey.HKeyCurrentUser, REGNET_SECTION_SSLINETYPE, "DefLtScale", LinetypeScale, False)
                        Catch ex As Autodesk.AutoCAD.Runtime.Exception
                            PCurEd.WriteMessage(ex.Message)
                            Tr.Abort()
                        End Try
                End Select
Fin_SetLayerOn:
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                PCurEd.WriteMessage(ex.Message)
            End Try
        End If
    End Sub
#End Region

#Region "Gestion des Blocs"
    ''' <summary>
    ''' Sets the units of one block definition to millimetres. The user picks a block reference and
    ''' CsBlocks.GetEffectiveName resolves its definition name. Names starting with "*" are skipped.
    ''' The block table is then scanned for the record with that name, and its old and new units are
    ''' printed.
    ''' </summary>
    <CommandMethod("SSETBLOCKUNIT")>
    Public Shared Sub CmdSetBlockUnit()
        If AcLicence.IsValidLicence = True Then
            Dim PCurDb As Database = HostApplicationServices.WorkingDatabase
            Dim PCurEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
            Using Tr As Transaction = PCurDb.TransactionManager.StartTransaction
                Try
                    Dim EntOptions As New PromptEntityOptions("Sélectionnez un bloc : ")
                    Dim EntResult As PromptEntityResult = PCurEd.GetEntity(EntOptions)
                    ' When the pick is cancelled or the object is not a BlockReference, no branch
                    ' changes anything, and the Commit below then ends a transaction that holds no
                    ' changes.
                    Select Case EntResult.Status
                        Case PromptStatus.OK
                            Dim Ent As Entity = Tr.GetObject(EntResult.ObjectId, OpenMode.ForWrite, False)
                            If TypeOf Ent Is BlockReference Then
                                Dim RefBlock As BlockReference = Ent
                                Dim RefBlockName As String = CsBlocks.GetEffectiveName(Tr, RefBlock)
                                If RefBlockName.StartsWith("*") = False Then
                                    Dim Btr As BlockTable = Tr.GetObject(PCurDb.BlockTableId, OpenMode.ForRead)
                                    For Each Oid As ObjectId In Btr
                                        Dim BtrRecord As BlockTableRecord = Tr.GetObject(Oid, OpenMode.ForWrite, False)
                                        ' Under Option Compare Text this name match ignores letter
                                        ' case, so a reference whose effective name differs only
                                        ' in case from the record name still updates that record.
                                        If BtrRecord.Name = RefBlockName Then
                                            PCurEd.WriteMessage(vbLf & "Bloc Name : " & BtrRecord.Name & vbLf & "Bloc Unit = " & BtrRecord.Units.ToString)
                                            BtrRecord.Units = UnitsValue.Millimeters
                                            PCurEd.WriteMessage(vbLf & "New Bloc Unit = " & BtrRecord.Units.ToString & vbLf)
                                        End If
                                    Next
                                End If
                            End If
                    End Select
                    ' Commit is reached on every path that did not throw, including a cancelled
                    ' pick. A runtime exception is reported with a fixed message and the
                    ' transaction is aborted, so no unit change is kept.
                    Tr.Commit()
                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    PCurEd.WriteMessage("Error SetBlockUnit")
                    Tr.Abort()
                End Try
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Sets the units of block definitions to millimetres through CsSymCommun.SetBlockUnit with
    ''' True as its second argument. The Regen afterwards redraws the display with the new units.
    ''' </summary>
    <CommandMethod("SSETBLOCKSUNIT")>
    Public Shared Sub CmdSetBlocksUnit()
        Dim PCurEd As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument().Editor()
        CsSymCommun.SetBlockUnit((Autodesk.AutoCAD.DatabaseServices.UnitsValue.Millimeters), True)
        PCurEd.Regen()
    End Sub
#End Region

#Region "SSFILTPOLYLINE"
    ''' <summary>
    ''' Fillets polylines with a radius the user chooses. The objects come from the preselection, or
    ''' from a selection prompt when there is none. The FILLETRAD system variable is set to the
    ''' chosen radius for the run and then restored, and the radius is stored as the next default.
    ''' </summary>
    <CommandMethod("SSFILETPOLYLINE", CommandFlags.UsePickSet Or CommandFlags.Redraw)>
    Public Shared Sub CmdFiletPolyline()
        If AcLicence.IsValidLicence = True Then
            Dim PCurEd As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument().Editor()
            Try
                Dim Radius As Double
                Dim SelResult As PromptSelectionResult = PCurEd.SelectImplied()
                ' An Error status from SelectImplied means nothing was preselected, so the user is
                ' prompted. Otherwise the preselection is used as it is.
                If SelResult.Status = PromptStatus.Error Then
                    Dim PromptStrOpt As New PromptSelectionOptions()
                    PromptStrOpt.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    SelResult = PCurEd.GetSelection(PromptStrOpt)
                Else
                    ' Passing Nothing clears the pickfirst set, so the _FILLET calls below don't
                    ' receive the old preselection.
                    PCurEd.SetImpliedSelection(CType(Nothing, ObjectId()))
                End If
                Select Case SelResult.Status
                    Case PromptStatus.OK
                        ' Zero is allowed here and negatives are not. Any prompt result other than
                        ' OK ends the command before FILLETRAD is touched, so a cancel leaves the
                        ' system variable and the registry unchanged.
                        Dim OptionsD As New PromptDoubleOptions(vbCrLf & "Rayon :")
                        OptionsD.DefaultValue = CsRegistre.GetRegDouble(RegRootKey.HKeyCurrentUser, "SSPOLYLINE", "DefRacPolyline", 50.0, False)
                        OptionsD.UseDefaultValue = True
                        OptionsD.AllowZero = True
                        OptionsD.AllowNegative = False
                        OptionsD.AllowNone = True
                        Dim ResultD As PromptDoubleResult = PCurEd.GetDouble(OptionsD)
                        Select Case ResultD.Status
                            Case PromptStatus.Cancel, PromptStatus.Error
                                Exit Sub
                            Case PromptStatus.OK
                                Radius = ResultD.Value
                            Case Else
                                Exit Sub
                        End Select
                        ' The user's FILLETRAD is saved before it is overwritten, and the Finally
                        ' block restores it. That restore also runs when one of the _FILLET calls
                        ' throws.
                        Dim FilletRad As Double = CDbl(Core.Application.GetSystemVariable("FILLETRAD"))
                        Core.Application.SetSystemVariable("FILLETRAD", Radius)
                        Try
                            For Each ObjId As ObjectId In SelResult.Value.GetObjectIds
                                ' Editor.Command runs _FILLET synchronously, one selected object
                                ' at a time, with the polyline option and the object id as the
                                ' object to fillet. The selection is not filtered by type, so
                                ' FILLET decides what happens to objects that are not polylines.
                                PCurEd.Command("_FILLET", "P", ObjId)
                            Next
                        Finally
                            Core.Application.SetSystemVariable("FILLETRAD", FilletRad)
                        End Try
                        ' The radius is stored only after every fillet call has returned, so a
                        ' failure in the loop keeps the previous default.
                        CsRegistre.SetRegDouble(RegRootKey.HKeyCurrentUser, "SSPOLYLINE", "DefRacPolyline", Radius, False)
                End Select
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                PCurEd.WriteMessage(ex.Message)
            End Try
        End If

    End Sub
#End Region

#Region "Gestion des Layers"

    ''' <summary>
    ''' Prints the text and tooltip of each status bar pane whose text is not empty. The panes whose
    ''' text is LY or XREF_LY also get their Style set to the raw PaneStyles value 32.
    ''' </summary>
    <CommandMethod("SSLISTPAN")>
    Public Shared Sub CmdLstPan()
        Dim PCurEd As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument().Editor
        Try
            Dim StatusBar As PaneCollection = Autodesk.AutoCAD.ApplicationServices.Application.StatusBar.Panes
            For Each Pane As Pane In StatusBar
                If Pane.Text <> String.Empty Then
                    PCurEd.WriteMessage(vbCrLf & "Text: " & Pane.Text & "  ToolTipText: " & Pane.ToolTipText)
                End If
                If Pane.Text = "LY" Then
                    Pane.Style = CType(32, PaneStyles)
                End If
                If Pane.Text = "XREF_LY" Then
                    Pane.Style = CType(32, PaneStyles)
                End If
            Next
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            PCurEd.WriteMessage(vbCrLf & "*Error SSLISTPAN*")
        End Try
    End Sub

    ''' <summary>
    ''' Checks the drawing's layers against the CadNorm alias rows held in DwgDataSetCadNorm, and
    ''' only when that table has at least one row. When CsAcCadNormes.GetLayersNoMatch returns True,
    ''' the user is asked whether to synchronise, and only a Yes runs SyncDbLayersCadNorm.
    ''' </summary>
    <CommandMethod("SSCTRLCADNORM")>
    Public Shared Sub CmdCtrlCadNorm()
        Dim CurDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim CurEd As Editor = CurDoc.Editor
        If DwgDataSetCadNorm IsNot Nothing Then
            If DwgDataSetCadNorm.CadNorm_Alias.Count > 0 Then
                CurEd.WriteMessage(vbCrLf & "Contrôle les calques CadNorm...")
                Dim WithRefBlock As Boolean = False
                If CsAcCadNormes.GetLayersNoMatch(WithRefBlock, False) = True Then
                    If MessageBox.Show("Des calques n'ont pas les mêmes propriétés que ceux inscrit dans CadNorm !." & vbCrLf & _
                                    "Voulez-vous synchroniser les calques du dessin avec les Alias de CadNorm ?.", "Contrôle les calques CadNorm", _
                                    MessageBoxButtons.YesNo, _
                                    MessageBoxIcon.Question, _
                                    MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                        CurEd.WriteMessage(vbCrLf & "Veuillez patientez, synchronisation des calques avec CadNorm...")
                        CsAcCadNormes.SyncDbLayersCadNorm()
                    End If
                End If

                CurEd.WriteMessage(vbCrLf)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds one LayerColl from the CadNorm alias table and one from the drawing's layers, then
    ''' counts the layers that differ. When at least one differs, the user is asked to update them;
    ''' the two prompts differ only in singular or plural wording. With zero mismatches no question
    ''' is asked.
    ''' </summary>
    <CommandMethod("SSMAJLAYERSFROMCADNORM")>
    Public Shared Sub CmdMajLayersFromCadNorm()
        Dim CurDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim CurEd As Editor = CurDoc.Editor
        If DwgDataSetCadNorm IsNot Nothing Then
            If DwgDataSetCadNorm.CadNorm_Alias.Count > 0 Then
                CurEd.WriteMessage(vbCrLf & "Contrôle les propriétés des calques avec CadNorm ...")
                Dim LayerCollFromCadNorm As LayerColl = CsAcCadNormes.CreateCadNormLayerColl(DwgDataSetCadNorm.CadNorm_Alias)
                Dim LayerCollFromDb As LayerColl = LstLayers(False, False)
                ' LayersNoMatch is called first with False only to count the mismatches. The
                ' second call, with True, compares the same two collections again and applies the
                ' updates, so the count shown is the one measured before the update.
                Dim NoMatchCount As Integer = CsAcCadNormes.LayersNoMatch(LayerCollFromCadNorm, LayerCollFromDb, False).Count
                If NoMatchCount = 1 Then
                    If MessageBox.Show(NoMatchCount.ToString & " calque n'a pas les mêmes propriétés que celui inscrit dans CadNorm !." & vbCrLf & _
                                    "Voulez-vous mettre à jour le calque du dessin avec l'Alias de CadNorm ?.", "Met à jour les calques avec CadNorm", _
                                    MessageBoxButtons.YesNo, _
                                    MessageBoxIcon.Question, _
                                    MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                        CurEd.WriteMessage(vbCrLf & "Veuillez patientez, mise à jour des calques avec CadNorm...")
                        CsAcCadNormes.LayersNoMatch(LayerCollFromCadNorm, LayerCollFromDb, True)
                        CurEd.WriteMessage(vbCrLf & NoMatchCount.ToString & " calque(s) mise à jour...")
                    End If
                End If
                If NoMatchCount > 1 Then
                    If MessageBox.Show(NoMatchCount.ToString & " calques n'ont pas les mêmes propriétés que ceux inscrit dans CadNorm !." & vbCrLf & _
                                    "Voulez-vous mettre à jour les calques du dessin avec les Alias de CadNorm ?.", "Met à jour les calques avec CadNorm", _
                                    MessageBoxButtons.YesNo, _
                                    MessageBoxIcon.Question, _
                                    MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                        CurEd.WriteMessage(vbCrLf & "Veuillez patientez, mise à jour des calques avec CadNorm...")
                        CsAcCadNormes.LayersNoMatch(LayerCollFromCadNorm, LayerCollFromDb, True)
                        CurEd.WriteMessage(vbCrLf & NoMatchCount.ToString & " calque(s) mise à jour...")
                    End If
                End If
            End If
            CurEd.WriteMessage(vbCrLf)
        End If
    End Sub

    ''' <summary>
    ''' After a Yes, SyncDbLayersCadNorm runs unconditionally, and its return value is printed as
    ''' the number of aliases added. No licence check or CadNorm data check is made before it.
    ''' </summary>
    <CommandMethod("SSYNCLAYERSCADNORM")>
    Public Shared Sub CmdSyncLayersCadNorm()
        Dim PCurEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        If MessageBox.Show("Voulez-vous synchroniser les calques du dessin avec les Alias de CadNorm ?.", "Synchronisation", MessageBoxButtons.YesNo, _
                                    MessageBoxIcon.Question, _
                                    MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            PCurEd.WriteMessage(vbCrLf & "Veuillez patientez, synchronisation des calques avec CadNorm...")
            Dim AliasAdded As Integer = CsAcCadNormes.SyncDbLayersCadNorm()
            PCurEd.WriteMessage(vbCrLf & AliasAdded.ToString & " Alias additionné(s)...")
        End If
    End Sub

    ''' <summary>
    ''' Prints how many CadNorm alias rows the drawing has. When the table is empty,
    ''' LoadDwgDatasCadNorm(True) reloads it and the table is read again, so the count printed is
    ''' taken after that reload.
    ''' </summary>
    <CommandMethod("SSLSTCADNORM")>
    Public Shared Sub CmdLstCadNorm()
        Dim CurEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim LyDataTable As DsAcCadNorm.CadNorm_AliasDataTable = DwgDataSetCadNorm.CadNorm_Alias
        If LyDataTable.Rows.Count = 0 Then
            LoadDwgDatasCadNorm(True)
            LyDataTable = DwgDataSetCadNorm.CadNorm_Alias
        End If
        CurEd.WriteMessage(vbCrLf & "Liste Cadnorm : " & LyDataTable.Rows.Count.ToString)
    End Sub
#End Region

#Region "Gestion des CadNorms"
    ''' <summary>
    ''' Opens the CadNorm dialog modally. The form is created once and kept in ObjAwCadNorm until
    ''' its Closed event clears it. Its data source, the drawing's own CadNorm dataset, the layer
    ''' prefixes, the current layer list and the owner identity are set just before it is shown.
    ''' While it is open, the Shared handlers below save edits and update layers.
    ''' </summary>
    <CommandMethod("SSCADNORM")>
    Public Sub CmdCadNorm()
        If AcLicence.IsValidLicence = True Then
            If ObjAwCadNorm Is Nothing Then
                ObjAwCadNorm = New CFCadNorm
                AddHandler ObjAwCadNorm.Closed, AddressOf CFCadNorm_Closed
            End If
            Try
                With ObjAwCadNorm
                    .FormShowMode = frmShowMode.ShowModal
                    ' The licence type decides only whether DataConnection is passed. The DataType
                    ' set in either branch is replaced by the later assignment from
                    ' ObjAcDatasServer.DataType, so the server's setting is the one the form ends
                    ' up with.
                    If m_TypeLicence = TypeLicence.Selrevel Then
                        .DataType = sTypeDatas.DataXmlFile
                        .DataSetDb = ObjAcDatasServer.DataSetCadNorm
                    Else
                        .DataType = sTypeDatas.DataBase
                        .DataSetDb = ObjAcDatasServer.DataSetCadNorm
                        .DataConnection = ObjAcDatasServer.Connection
                    End If
                    .DataType = ObjAcDatasServer.DataType
                    .DataSetDwg = DwgDataSetCadNorm
                    .DataXmlFile = ObjAcDatasServer.AcCadNormDataXmlFile
                    .VersionDataBase = ObjAcDatasServer.VersionDataBase
                    ' The registry prefix is the user-wide default, and DwgPrefix is a per-drawing
                    ' variable read through CsXrdVariable with an empty-string fallback. Both are
                    ' given to the form.
                    .DefaultPreFixLayer = CsRegistre.GetRegSZ(RegRootKey.HKeyCurrentUser, "SSCADNORM", "DefaultPreFixLayer", String.Empty, False)
                    .DwgPreFixLayer = CsXrdVariable.DwgGetVar(Of String)("DwgPrefix", String.Empty)
                    .LayerColl = LstLayers(False, False)
                    .OwnerIdent = AcLicence.GetIdent(False, CsRegistre.GetXRegBOOL(RegRootKey.HKeyCurrentUser, "Licence\SELREVEL", "FormatWithSpace", True))
                End With
                ' Show the dialog
                Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(ObjAwCadNorm)
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                MessageBox.Show("Une erreur c'est produite lors de l'initialisation de CadNorm !." & vbCrLf & _
                                ex.Message, "SSCADNORM", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Clearing the Shared field drops the closed form, so the next SSCADNORM builds a fresh
    ''' instance and hooks Closed to it again.
    ''' </summary>
    Private Sub CFCadNorm_Closed(sender As Object, e As System.EventArgs)
        ObjAwCadNorm = Nothing
    End Sub


    ''' <summary>
    ''' Saves the edits the CadNorm form reports. Its change set is merged into the server's CadNorm
    ''' dataset, which is then written to the database or the XML file according to
    ''' ObjAcDatasServer.DataType. The resulting counts and error flag are copied into the event
    ''' args for the form to show.
    ''' </summary>
    Private Shared Sub ObjAwCadNorm_DataUpdated(sender As Object, e As UpdateDataEndEventArgs) Handles ObjAwCadNorm.DataUpdated
        Dim DlgResult As UpdateDataEndStatus = Nothing
        Try
            Select Case ObjAcDatasServer.DataType
                Case sTypeDatas.DataBase
                    ObjAcDatasServer.DataSetCadNorm.Merge(e.DataSetChange)
                    DlgResult = ObjAcDatasServer.UpdateDb_CadNorm
                Case sTypeDatas.DataXmlFile
                    ObjAcDatasServer.DataSetCadNorm.Merge(e.DataSetChange)
                    DlgResult = ObjAcDatasServer.UpdateXml_CadNorm
                Case sTypeDatas.Undefined
            End Select
            If DlgResult.UpdateError = True Then
                e.UpdateError = True
            Else
                e.UpdateError = False
            End If
            e.DatasAdded = DlgResult.DatasAdded
            e.DatasDeleted = DlgResult.DatasDeleted
            e.DatasModified = DlgResult.DatasModified
        Catch ex As System.Data.ConstraintException
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de CadNorm !." & vbCrLf & _
                            ex.Message, "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ObjAcDatasServer.ControlConstraints(ObjAcDatasServer.DataSetCadNorm)
            e.UpdateError = True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de CadNorm !." & vbCrLf & _
                            ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.UpdateError = True
        End Try
    End Sub
    ''' <summary>
    ''' Applies the alias edits made in the CadNorm form to the drawing. When the form's drawing
    ''' dataset has changed alias rows, the dataset is written through
    ''' ObjCadNormXrd.WriteXrdCadNorm, and the drawing layers are compared with the edited aliases.
    ''' Layers that differ are then updated. MajLayerSucess is set True on every path that does not
    ''' throw.
    ''' </summary>
    Private Shared Sub ObjAwCadNorm_Appliquer(sender As Object, ByRef MajLayerSucess As Boolean) Handles ObjAwCadNorm.Appliquer
        Dim PCurEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Try
            Dim PFrmCadNorm As CFCadNorm = CType(sender, CFCadNorm)
            If PFrmCadNorm.DataSetDwg IsNot Nothing Then
                If PFrmCadNorm.DataSetDwg.HasChanges = True Then
                    ' GetChanges returns Nothing when the table has no added, modified or deleted
                    ' rows, and in that case neither the write nor the layer update runs.
                    Dim DataChange As DataTable = PFrmCadNorm.DataSetDwg.CadNorm_Alias.GetChanges
                    If DataChange IsNot Nothing Then
                        Dim RowsAdded As DataRow() = DataChange.Select("", "", DataViewRowState.Added)
                        Dim RowsModified As DataRow() = DataChange.Select("", "", DataViewRowState.ModifiedCurrent)
                        Dim RowsDeleted As DataRow() = DataChange.Select("", "", DataViewRowState.Deleted)
                        ObjCadNormXrd.WriteXrdCadNorm(PFrmCadNorm.DataSetDwg)
                        Dim LayerCollFromCadNorm As LayerColl = CsAcCadNormes.CreateCadNormLayerColl(PFrmCadNorm.DataSetDwg.CadNorm_Alias)
                        Dim LayerCollFromDb As LayerColl = LstLayers(False, False)
                        ' As in SSMAJLAYERSFROMCADNORM, the first LayersNoMatch call only counts
                        ' the mismatches, and a second call with True performs the update when the
                        ' count is above zero.
                        Dim NoMatchCount As Integer = CsAcCadNormes.LayersNoMatch(LayerCollFromCadNorm, LayerCollFromDb, False).Count
                        If NoMatchCount > 0 Then
                            PCurEd.WriteMessage(vbCrLf & "Veuillez patientez, mise à jour des calques avec CadNorm...")
                            CsAcCadNormes.LayersNoMatch(LayerCollFromCadNorm, LayerCollFromDb, True)
                            PCurEd.WriteMessage(vbCrLf & NoMatchCount.ToString & " calque(s) mise à jour...")
                        End If
                    End If
                End If
            End If
            PFrmCadNorm = Nothing
            MajLayerSucess = True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur Mise à jour des Calques !." & vbCrLf & _
                           ex.Message, "Mise à jour des Calques", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Opens AutoCAD's linetype dialog without the ByBlock and ByLayer entries and writes the
    ''' chosen linetype's name to the form's LineTypeName property. The Nothing check covers the
    ''' form having been closed and cleared.
    ''' </summary>
    Private Shared Sub ObjAwCadNorm_BtnTypeLine(sender As Object, ByRef LineTypeName As String) Handles ObjAwCadNorm.BtnTypeLine
        Dim LineTypeDlg As New LinetypeDialog
        LineTypeDlg.IncludeByBlockByLayer = False
        LineTypeDlg.ShowDialog()
        If ObjAwCadNorm IsNot Nothing Then
            ObjAwCadNorm.LineTypeName = CsLineType.GetLineTypeName(LineTypeDlg.Linetype)
        End If
    End Sub
    ''' <summary>
    ''' CsAcCadNormes.PurgeDwgAlias returns how many aliases it removed, and that count goes back to
    ''' the form through the ByRef argument. The form's drawing data is refreshed from
    ''' DwgDataSetCadNorm only when the count is above zero.
    ''' </summary>
    Private Shared Sub ObjAwCadNorm_PurgeDwgAlias(sender As Object, ByRef AliasDeleted As Integer) Handles ObjAwCadNorm.PurgeDwgAlias
        AliasDeleted = CsAcCadNormes.PurgeDwgAlias()
        If AliasDeleted > 0 Then ObjAwCadNorm.RefreshDwgData(DwgDataSetCadNorm, False)
    End Sub
    ''' <summary>
    ''' Creates one drawing layer for each alias item the form passes in. An empty collection does
    ''' nothing.
    ''' </summary>
    Private Shared Sub ObjAwCadNorm_SetSelectedAlias(sender As Object, ByVal SelectedLayerColl As LayerColl) Handles ObjAwCadNorm.SetSelectedAlias
        If SelectedLayerColl.Count > 0 Then
            For Each LayerItem As LayerItem In SelectedLayerColl
                CreateLayer(LayerItem, False, True)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Reads the per-drawing DwgPrefix variable, using an empty string when it is not set.
    ''' </summary>
    Private Shared Sub ObjCadNorm_GetDwgVariable(sender As Object, Value As String) Handles ObjAwCadNorm.GetDwgVariable
        Value = CsXrdVariable.DwgGetVar(Of String)("DwgPrefix", String.Empty)
    End Sub
    ''' <summary>
    ''' Stores the value the form passes in as the per-drawing DwgPrefix variable through
    ''' CsXrdVariable.DwgSetVar.
    ''' </summary>
    Private Shared Sub ObjCadNorm_SetDwgVariable(sender As Object, Value As String) Handles ObjAwCadNorm.SetDwgVariable
        CsXrdVariable.DwgSetVar("DwgPrefix", Value)
    End Sub



#End Region




#Region "SSNEWDEFAUTLAYOUT"
    ''' <summary>
    ''' Opens the layer control dialog. The Session flag runs the command in the application context
    ''' rather than in one document. DoEvents processes any pending window messages before the
    ''' dialog is shown.
    ''' </summary>
    <CommandMethod("SSRENAMELAYERS", CommandFlags.Session)>
    Public Shared Sub CmdRenameSSLayers()
        Dim LyDlg As New CFAcCtrlLayers
        System.Windows.Forms.Application.DoEvents()
        LyDlg.ShowDialog()
    End Sub
#End Region

#Region "SSNEWDEFAUTLAYOUT"
    ''' <summary>
    ''' Creates the default layout through CsLayouts.NewDefautLayout, passing True.
    ''' </summary>
    <CommandMethod("SSNEWDEFAUTLAYOUT")>
    Public Shared Sub CmdNewLayout()
        CsLayouts.NewDefautLayout(True)
    End Sub
    ''' <summary>
    ''' Replaces all layouts with one new default layout after a Yes/No confirmation whose default
    ''' button is No. Model space is made current first. The new default layout is then created, and
    ''' the other layouts are erased only when that creation returned a name, so a failed creation
    ''' leaves the existing layouts in place.
    ''' </summary>
    <CommandMethod("SSERASELAYOUTS", CommandFlags.Session)>
    Public Shared Sub CmdEraseAllLayouts()
        Dim CurDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim PCurEd As Editor = CurDoc.Editor
        Dim PCurDb As Database = CurDoc.Database
        Dim LayoutMgr As LayoutManager = LayoutManager.Current
        Dim Result As DialogResult
        Dim NewDefautLayout As String = String.Empty
        Result = MessageBox.Show("Voulez-vous vraiment supprimer toutes les présentations ?.", "Supprimer les présentations", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If Result = Windows.Forms.DialogResult.Yes Then
            Try
                LayoutMgr.CurrentLayout = "Model"
                NewDefautLayout = CsLayouts.NewDefautLayout(False)
                ' EraseLayouts receives the Shared NotLayoutsNames list along with False, and the
                ' Regen afterwards refreshes the display once the layouts are gone.
                If NewDefautLayout <> String.Empty Then CsLayouts.EraseLayouts(NotLayoutsNames, False)
                PCurEd.Regen()
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                MessageBox.Show("Erreur lors de la suppression de présentations !." & vbCrLf & _
                                ex.Message, "SSERASELAYOUTS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
#End Region

#Region "SSLAYERSCONVERTER"
    ''' <summary>
    ''' Opens the layer converter modally. It is wired like SSCADNORM: the form is created once and
    ''' cleared on Closed, the server's DataType replaces the branch value, and the connection is
    ''' passed only outside the XML licence branch. The converter also receives the CadNorm dataset
    ''' and the current layer list.
    ''' </summary>
    <CommandMethod("SSLAYERSCONVERTER")>
    Public Sub CmdLayersConverter()
        If AcLicence.IsValidLicence() = True Then
            If ObjAcLayersConverter Is Nothing Then
                ObjAcLayersConverter = New CFAcLayersConverter
                AddHandler ObjAcLayersConverter.Closed, AddressOf CFAcLayersConverter_Closed
            End If
            Try
                With ObjAcLayersConverter
                    If m_TypeLicence = TypeLicence.Selrevel Then
                        .DataType = sTypeDatas.DataXmlFile
                        .DataSetDatas = ObjAcDatasServer.DataSetLyConvert
                        .DataSetCadNorm = ObjAcDatasServer.DataSetCadNorm
                    Else
                        .DataType = sTypeDatas.DataBase
                        .DataSetDatas = ObjAcDatasServer.DataSetLyConvert
                        .DataSetCadNorm = ObjAcDatasServer.DataSetCadNorm
                        .DataConnection = ObjAcDatasServer.Connection
                    End If
                    .DataType = ObjAcDatasServer.DataType
                    .DataXmlFile = ObjAcDatasServer.AcLyConvertDataXmlFile
                    .VersionDataBase = ObjAcDatasServer.VersionDataBase
                    .LayerColl = LstLayers(False, False)
                    .ShowModeAc = True
                    .OwnerIdent = AcLicence.GetIdent(False, CsRegistre.GetXRegBOOL(RegRootKey.HKeyCurrentUser, "Licence\SELREVEL", "FormatWithSpace", True))
                    ' Show the dialog
                    Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(ObjAcLayersConverter)
                    ' Every DialogResult branch is empty, so the command does nothing after the
                    ' dialog closes. The conversion itself runs in the Appliquer handler while the
                    ' dialog is open.
                    Select Case .DialogResult
                        Case Windows.Forms.DialogResult.None

                        Case Windows.Forms.DialogResult.OK

                        Case Windows.Forms.DialogResult.Cancel

                        Case Windows.Forms.DialogResult.Abort

                    End Select
                End With
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                MessageBox.Show("Erreur Convertion de Calques !." & vbCrLf & _
                                ex.Message, "Convertion de Calques", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Clears the Shared field so the next SSLAYERSCONVERTER builds a new form.
    ''' </summary>
    Private Sub CFAcLayersConverter_Closed(sender As Object, e As System.EventArgs)
        ObjAcLayersConverter = Nothing
    End Sub

    ''' <summary>
    ''' Saves the layer-converter edits the same way the CadNorm handler does. The change set is
    ''' merged into DataSetLyConvert, then written to the database or the XML file according to the
    ''' server's DataType, and the counts and error flag are reported back through the event args.
    ''' </summary>
    Private Shared Sub ObjAcLayersConverter_DataUpdated(sender As Object, e As UpdateDataEndEventArgs) Handles ObjAcLayersConverter.DataUpdated
        Dim DlgResult As UpdateDataEndStatus = Nothing
        Try
            Select Case ObjAcDatasServer.DataType
                Case sTypeDatas.DataBase
                    ObjAcDatasServer.DataSetLyConvert.Merge(e.DataSetChange)
                    DlgResult = ObjAcDatasServer.UpdateDb_LyConvert
                Case sTypeDatas.DataXmlFile
                    ObjAcDatasServer.DataSetLyConvert.Merge(e.DataSetChange)
                    DlgResult = ObjAcDatasServer.UpdateXml_LyConvert
                Case sTypeDatas.Undefined
            End Select
            If DlgResult.UpdateError = True Then
                e.UpdateError = True
            Else
                e.UpdateError = False
            End If
            e.DatasAdded = DlgResult.DatasAdded
            e.DatasDeleted = DlgResult.DatasDeleted
            e.DatasModified = DlgResult.DatasModified
        Catch ex As System.Data.ConstraintException
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de LayerConverter !." & vbCrLf & _
                            ex.Message, "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ObjAcDatasServer.ControlConstraints(ObjAcDatasServer.DataSetLyConvert)
            e.UpdateError = True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de LayerConverter !." & vbCrLf & _
                            ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.UpdateError = True
        End Try
    End Sub

#End Region

#Region "SSLAYERSET"
    ''' <summary>
    ''' Asks for a layer name and a colour number, then passes them to CsLayers.SetLayerOn with 256,
    ''' the default lineweight and the Continuous linetype. The colour prompt defaults to 7. Both
    ''' prompts are always shown, and cancelling either one skips SetLayerOn.
    ''' </summary>
    <CommandMethod("SSLAYERSET", CommandFlags.UsePickSet Or CommandFlags.Redraw)>
    Public Shared Sub CmdLayerSet()
        If AcLicence.IsValidLicence = True Then
            Dim PCurEd As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument().Editor()
            Dim LayerStr As String
            Dim LayerColor As Short
            Dim Cancel As Boolean
            Try
                LayerStr = ""
                LayerColor = 7
                Dim OptionsLy As New PromptStringOptions(vbCrLf & "Nom du Calque : ")
                OptionsLy.AllowSpaces = True
                Dim ResultLy As PromptResult = PCurEd.GetString(OptionsLy)
                Select Case ResultLy.Status
                    Case PromptStatus.Cancel, PromptStatus.Error
                        Cancel = True
                    Case PromptStatus.OK
                        ' Quotes are removed and the name is trimmed, as in the other name
                        ' prompts. An OK with empty text still reaches SetLayerOn with an empty
                        ' name.
                        LayerStr = ResultLy.StringResult.Replace("""", "").Trim
                End Select
                Dim OptionsLyColor As New PromptIntegerOptions(vbCrLf & "Couleur du Calque : ")
                OptionsLyColor.DefaultValue = 7
                OptionsLyColor.UseDefaultValue = True
                Dim ResultLyColor As PromptIntegerResult = PCurEd.GetInteger(OptionsLyColor)
                Select Case ResultLyColor.Status
                    Case PromptStatus.Cancel, PromptStatus.Error
                        Cancel = True
                    Case PromptStatus.OK
                        LayerColor = ResultLyColor.Value
                End Select
                If Cancel = False Then
                    CsLayers.SetLayerOn((LayerStr), LayerColor, 256, LineWeight.ByLineWeightDefault, "Continuous")
                End If
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                PCurEd.WriteMessage(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Resolves an alias to a layer with CsAcCadNormes.GetAliasLayer and makes that layer current
    ''' through SetLayerOn. The norm type defaults to the registry DWORD TypeCadNorm, falling back
    ''' to Standard, and can be changed through the keyword prompt. The choice made here is not
    ''' written back to the registry.
    ''' </summary>
    <CommandMethod("SSLAYERSETALIAS", CommandFlags.UsePickSet Or CommandFlags.Redraw)>
    Public Sub CmdLayerSetAlias()
        If AcLicence.IsValidLicence = True Then
            Dim PCurEd As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument().Editor()
            Dim LyStrAlias As String
            Dim TypeCadNormeInt As TypeCadNorm
            Dim TypeCadNormeStr As String
            Dim Cancel As Boolean
            Try
                LyStrAlias = ""
                TypeCadNormeInt = CsRegistre.GetRegDWORD(RegRootKey.HKeyCurrentUser, "SSCADNORM", "TypeCadNorm", TypeCadNorm.Standard, False)
                TypeCadNormeStr = TypeCadNormeInt.ToString
                Dim OptionsLIndice As New PromptStringOptions(vbLf & "Nom de l'Alias : ")
                OptionsLIndice.AllowSpaces = True
                Dim ResultLy As PromptResult = PCurEd.GetString(OptionsLIndice)
                Select Case ResultLy.Status
                    Case PromptStatus.Cancel, PromptStatus.Error
                        Cancel = True
                    Case PromptStatus.OK
                        LyStrAlias = ResultLy.StringResult.Replace("""", "").Trim
                End Select
                Dim PickPurProperty As New PromptKeywordOptions(vbLf & "Type de Norme : ")
                With PickPurProperty
                    .Keywords.Add("Standard")
                    .Keywords.Add("Cadnorm")
                    ' TypeCadNorm.ToString gives the enum member name, and that name must equal
                    ' one of the two keywords to work as the prompt default.
                    .Keywords.Default = TypeCadNormeStr
                    .AllowNone = True
                End With
                ResultLy = PCurEd.GetKeywords(PickPurProperty)
                ' A None status, when Enter is pressed without a keyword, matches no case, so the
                ' stored norm type is kept. Only Cancel or Error stops the command.
                Select Case ResultLy.Status
                    Case PromptStatus.OK
                        Select Case ResultLy.StringResult
                            Case "Standard"
                                TypeCadNormeInt = TypeCadNorm.Standard
                                TypeCadNormeStr = "Standard"
                            Case "Cadnorm"
                                TypeCadNormeInt = TypeCadNorm.Cadnorm
                                TypeCadNormeStr = "Cadnorm"
                        End Select
                    Case PromptStatus.Cancel, PromptStatus.Error
                        Cancel = True
                End Select
                If Cancel = False Then
                    ' GetAliasLayer receives "0" and 7 alongside the alias and the norm type, and
                    ' its result is passed to SetLayerOn together with 256.
                    CsLayers.SetLayerOn(CsAcCadNormes.GetAliasLayer(LyStrAlias, "0", 7, TypeCadNormeInt, False), 256)
                End If
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                PCurEd.WriteMessage(ex.Message)
            End Try
        End If
    End Sub
#End Region

#Region "SSNAMEDLAYISOL"
    ''' <summary>
    ''' Isolation dialog kept between runs of SSLAYERISOLDLG. It has no Closed handler, so the same
    ''' instance is shown again each time.
    ''' </summary>
    Public Shared WithEvents ObjCFAcLayerIsolDlg As CFAcLayerIsolDlg
    ''' <summary>
    ''' Last keyword chosen in SSDISPLACEMENT. Because it is an instance field and the command
    ''' methods using it are instance methods, AutoCAD keeps one value per document instance of this
    ''' class.
    ''' </summary>
    Private DefSelDisplacement As String = "Tous"

    ''' <summary>
    ''' Isolates layers that match a filter prefix. The prompt defaults to the stored
    ''' LayerPrefixIsol, falling back to "*". An empty answer or exactly "*" does nothing. Any other
    ''' text is passed to CsLayers.IsolLayers, saved as the new default and followed by a Regen.
    ''' </summary>
    <CommandMethod("SSNAMEDLAYERISOL")>
    Public Sub CmdNamedLayerIsol()
        If AcLicence.IsValidLicence = True Then
            Dim PCurEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
            Try
                PCurEd.WriteMessage(vbCrLf & "Isole les calques à l'aide d'un filtre")
                Dim OptionsGroupe As New PromptStringOptions(vbCrLf & "Prefix Filtre ")
                OptionsGroupe.UseDefaultValue = True
                OptionsGroupe.DefaultValue = CsRegistre.GetRegSZ(RegRootKey.HKeyCurrentUser, "SSLAYERISOL", "LayerPrefixIsol", "*", False)
                Dim ResultGroupe As PromptResult = PCurEd.GetString(OptionsGroupe)
                Select Case ResultGroupe.Status
                    Case PromptStatus.OK
                        If ResultGroupe.StringResult <> "" And ResultGroupe.StringResult <> "*" Then
                            CsLayers.IsolLayers(ResultGroupe.StringResult, False)
                            CsRegistre.SetRegSZ(RegRootKey.HKeyCurrentUser, "SSLAYERISOL", "LayerPrefixIsol", ResultGroupe.StringResult, False)
                            PCurEd.Regen()
                        End If
                End Select
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                PCurEd.WriteMessage("*Error SSNAMEDLAYERISOL*")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shows the isolation dialog with the shared isolation dataset. On OK, the form's isolate and
    ''' xref flags are copied into the Shared fields that SetListLayerIsol reads, and the status bar
    ''' panes are updated to match. When ApplyFilter is set, the layers of every listed filter are
    ''' gathered and isolated in one call.
    ''' </summary>
    <CommandMethod("SSLAYERISOLDLG", CommandFlags.Session)>
    Public Sub CmdLayerIsolDlg()
        If AcLicence.IsValidLicence = True Then
            If ObjCFAcLayerIsolDlg Is Nothing Then
                ObjCFAcLayerIsolDlg = New CFAcLayerIsolDlg
            End If
            Dim ListLayers As New ArrayList
            Try
                With ObjCFAcLayerIsolDlg
                    .DsAcLyIsol = CsAcDatasOleDbServer.SharedDsAcLyIsol
                    .DataType = ObjAcDatasServer.DataType
                    .DataXmlFile = ObjAcDatasServer.AcLyIsolDataXmlFile
                    ' Show the dialog
                    Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(ObjCFAcLayerIsolDlg)
                    Select Case .DialogResult
                        Case Windows.Forms.DialogResult.OK

                            m_LyIsolFlag = .LyIsolFlag
                            m_LyIsolXrefFlag = .LyIsolXrefFlag
                            MajLayerIsolPan((.LyIsolFlag), (.LyIsolXrefFlag))
                            If .ApplyFilter = True Then
                                If .ListLayers.Count > 0 Then
                                    ' GetFilterLayers runs once per filter string, and AddRange
                                    ' appends the results without removing duplicates, so a layer
                                    ' matched by two filters appears twice in ListLayers.
                                    For Each StrFilter As String In .ListLayers
                                        ListLayers.AddRange(CsAcLayerIsol.GetFilterLayers(StrFilter))
                                    Next
                                End If
                                If ListLayers.Count > 0 Then
                                    SetListLayerIsol(ListLayers)
                                End If
                            End If

                        Case Windows.Forms.DialogResult.None

                        Case Windows.Forms.DialogResult.Cancel

                    End Select
                End With

            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                MessageBox.Show("Erreur Dialogue des isolations de Calques !." & vbCrLf & _
                                ex.Message, "Dialogue des isolations de Calques", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the layer isolation manager modally. It is wired like SSCADNORM, with DialogOnly set
    ''' to False. The empty DialogResult cases mean all the work happens in the SetFilter,
    ''' SetLayerOn and DataUpdated handlers while the form is open.
    ''' </summary>
    <CommandMethod("SSLAYERISOL", CommandFlags.Session)>
    Public Sub CmdLayerIsol()
        If AcLicence.IsValidLicence = True Then
            If ObjAwLayerIsol Is Nothing Then
                ObjAwLayerIsol = New CFLayerIsol
                AddHandler ObjAwLayerIsol.Closed, AddressOf CFLayerIsol_Closed
            End If
            Try
                With ObjAwLayerIsol
                    .FormShowMode = frmShowMode.ShowModal
                    If m_TypeLicence = TypeLicence.Selrevel Then
                        .DataType = sTypeDatas.DataXmlFile
                        .DataSetDatas = ObjAcDatasServer.DataSetLyIsol
                        .DataSetCadNorm = ObjAcDatasServer.DataSetCadNorm
                    Else
                        .DataType = sTypeDatas.DataBase
                        .DataSetDatas = ObjAcDatasServer.DataSetLyIsol
                        .DataSetCadNorm = ObjAcDatasServer.DataSetCadNorm
                        .DataConnection = ObjAcDatasServer.Connection
                    End If
                    .DataType = ObjAcDatasServer.DataType
                    .DataXmlFile = ObjAcDatasServer.AcLyIsolDataXmlFile
                    .LayerColl = LstLayers(False, False)
                    .DialogOnly = False
                    ' Show the dialog
                    Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(ObjAwLayerIsol)
                    Select Case .DialogResult
                        Case Windows.Forms.DialogResult.None

                        Case Windows.Forms.DialogResult.OK

                        Case Windows.Forms.DialogResult.Cancel

                    End Select
                End With
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                MessageBox.Show("Erreur Gestion des isolations de Calques !." & vbCrLf & _
                                ex.Message, "Gestion des isolations de Calques", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Clears the Shared field so the next SSLAYERISOL builds a new form and hooks Closed again.
    ''' </summary>
    Private Sub CFLayerIsol_Closed(sender As Object, e As System.EventArgs)
        ObjAwLayerIsol = Nothing
    End Sub
    ''' <summary>
    ''' Saves isolation-list edits the same way as the other DataUpdated handlers. The change set is
    ''' merged into DataSetLyIsol and written to the database or the XML file according to the
    ''' server's DataType, and a constraint failure triggers ControlConstraints on that dataset.
    ''' </summary>
    Private Shared Sub ObjAwLayerIsol_DataUpdated(sender As Object, e As UpdateDataEndEventArgs) Handles ObjAwLayerIsol.DataUpdated
        Dim DlgResult As UpdateDataEndStatus = Nothing
        Try
            Select Case ObjAcDatasServer.DataType
                Case sTypeDatas.DataBase
                    ObjAcDatasServer.DataSetLyIsol.Merge(e.DataSetChange)
                    DlgResult = ObjAcDatasServer.UpdateDb_LyIsol
                Case sTypeDatas.DataXmlFile
                    ObjAcDatasServer.DataSetLyIsol.Merge(e.DataSetChange)
                    DlgResult = ObjAcDatasServer.UpdateXml_LyIsol
                Case sTypeDatas.Undefined
            End Select
            If DlgResult.UpdateError = True Then
                e.UpdateError = True
            Else
                e.UpdateError = False
            End If
            e.DatasAdded = DlgResult.DatasAdded
            e.DatasDeleted = DlgResult.DatasDeleted
            e.DatasModified = DlgResult.DatasModified
        Catch ex As System.Data.ConstraintException
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de LayerIsol !." & vbCrLf & _
                            ex.Message, "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ObjAcDatasServer.ControlConstraints(ObjAcDatasServer.DataSetLyIsol)
            e.UpdateError = True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de LayerIsol !." & vbCrLf & _
                            ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.UpdateError = True
        End Try
    End Sub

    ''' <summary>
    ''' Isolates the layers of a named group. CtrlLayerIsol is tried first for the reserved group
    ''' names. Any other name is treated as a layer filter through GetFilterLayers. SetListLayerIsol
    ''' then applies the group, and the name becomes the next prompt default only when at least one
    ''' layer was found.
    ''' </summary>
    <CommandMethod("SSETLAYERISOL", CommandFlags.Session)>
    Public Shared Sub CmdLayerIsolOn()
        If AcLicence.IsValidLicence = True Then
            Dim PCurDb As Database = HostApplicationServices.WorkingDatabase
            Dim PCurEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
            Dim GroupeNameStr As String = String.Empty
            Dim Cancel As Boolean
            Try
                Dim OptionsGroupe As New PromptStringOptions(vbCrLf & "Nom du Groupe : ")
                OptionsGroupe.AllowSpaces = True
                OptionsGroupe.DefaultValue = CsRegistre.GetRegSZ(RegRootKey.HKeyCurrentUser, "SSLAYERISOL", "DefGroupeName", "", False)
                Dim ResultGroupe As PromptResult = PCurEd.GetString(OptionsGroupe)
                Select Case ResultGroupe.Status
                    Case PromptStatus.Cancel, PromptStatus.Error
                        Cancel = True
                    Case PromptStatus.OK
                        GroupeNameStr = ResultGroupe.StringResult.Replace("""", "").Trim
                End Select
                If Cancel = True Then GoTo Fin_LayerIsolOn
                Dim ListLayer As New ArrayList
                If GroupeNameStr <> String.Empty Then
                    ' ListLayer is passed ByRef, so when CtrlLayerIsol returns True it already
                    ' holds the group's layers and the filter lookup is skipped.
                    If CtrlLayerIsol(GroupeNameStr, ListLayer) = False Then
                        ListLayer = CsAcLayerIsol.GetFilterLayers(GroupeNameStr)
                    End If
                    If ListLayer.Count > 0 Then
                        SetListLayerIsol(ListLayer)
                        CsRegistre.SetRegSZ(RegRootKey.HKeyCurrentUser, "SSLAYERISOL", "DefGroupeName", GroupeNameStr, False)
                    End If
                End If
Fin_LayerIsolOn:
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                PCurEd.WriteMessage("*Error SSETLAYERISOL*")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Fills Layers for four reserved group names and returns True; any other name returns False
    ''' and leaves Layers unchanged. A reserved name is used only when its registry key exists and
    ''' its OptTypeCadNorm DWORD is 0, and a missing value reads as 0. For example, "prfep" matches
    ''' "PRFEP" under Option Compare Text; with the SSEPPE key present and no OptTypeCadNorm value,
    ''' the EP layers are returned.
    ''' </summary>
    Private Shared Function CtrlLayerIsol(ByVal GroupeName As String, ByRef Layers As ArrayList) As Boolean
        If GroupeName <> String.Empty Then
            Select Case GroupeName
                Case "PRFEU"
                    If CsRegistre.ExistKey(RegRootKey.HKeyCurrentUser, "SSEUPE") Then
                        If CsRegistre.GetRegDWORD(RegRootKey.HKeyCurrentUser, "SSEUPE", "OptTypeCadNorm", 0, False) = 0 Then
                            Layers = CsAcAppTools.ObjCadNormEuLayers.GetLayersIsol(PrfType.EU)
                            Return True
                        End If
                    End If
                Case "PRFEP"
                    If CsRegistre.ExistKey(RegRootKey.HKeyCurrentUser, "SSEPPE") Then
                        If CsRegistre.GetRegDWORD(RegRootKey.HKeyCurrentUser, "SSEPPE", "OptTypeCadNorm", 0, False) = 0 Then
                            Layers = CsAcAppTools.ObjCadNormEuLayers.GetLayersIsol(PrfType.EP)
                            Return True
                        End If
                    End If
                Case "PRFEG"
                    If CsRegistre.ExistKey(RegRootKey.HKeyCurrentUser, "SSEGPE") Then
                        If CsRegistre.GetRegDWORD(RegRootKey.HKeyCurrentUser, "SSEGPE", "OptTypeCadNorm", 0, False) = 0 Then
                            Layers = CsAcAppTools.ObjCadNormEuLayers.GetLayersIsol(PrfType.EG)
                            Return True
                        End If
                    End If
                Case "PRFVE"
                    If CsRegistre.ExistKey(RegRootKey.HKeyCurrentUser, "SSVEPE") Then
                        If CsRegistre.GetRegDWORD(RegRootKey.HKeyCurrentUser, "SSVEPE", "OptTypeCadNorm", 0, False) = 0 Then
                            Layers = CsAcAppTools.ObjCadNormEuLayers.GetLayersIsol(PrfType.VE)
                            Return True
                        End If
                    End If
            End Select
        End If
        Return False
    End Function

    ''' <summary>
    ''' Applies a layer list according to m_LyIsolFlag. When the flag is False, the listed layers
    ''' are kept visible through LayerFilterOn; when it is True, they are hidden through
    ''' LayerFilterOff. Before either call, the current layer state is saved under SS_LAYISOL_STATE
    ''' so it can be restored later. An empty list changes nothing.
    ''' </summary>
    Public Shared Sub SetListLayerIsol(ByVal Layers As ArrayList)
        Dim PCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim PCurEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Try
            If Layers.Count > 0 Then
                Dim LyCurentName As String = CsLayers.GetCurLayerName
                If m_LyIsolFlag = False Then
                    ' ArrayList.Contains uses exact, case-sensitive equality, which Option Compare
                    ' Text does not affect. When the current layer is not in the kept list, the
                    ' first listed layer becomes current. For example, with Layers A and B and
                    ' current layer C, layer A becomes current and is passed as LyCurentName.
                    If Layers.Contains(LyCurentName) = False Then
                        CsLayers.SetCurLayerName(Layers(0).ToString)
                        LyCurentName = Layers(0).ToString
                    End If
                    CsLayerManager.SaveLayerState("SS_LAYISOL_STATE")
                    CsAcLayerIsol.LayerFilterOn(Layers, LyCurentName)
                Else
                    ' In hide mode, when the current layer is one of those to be hidden, layer 0
                    ' is made current first, so the filter call never receives a current layer
                    ' from the hidden set.
                    If Layers.Contains(LyCurentName) = True Then
                        CsLayers.SetCurLayerName("0")
                        LyCurentName = "0"
                    End If
                    CsLayerManager.SaveLayerState("SS_LAYISOL_STATE")
                    CsAcLayerIsol.LayerFilterOff(Layers, LyCurentName)
                End If
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            PCurEd.WriteMessage("*Error SetListLayerIsol*")
        End Try
    End Sub

    ''' <summary>
    ''' Hides the layers of a named filter group whatever m_LyIsolFlag says. Unlike SSETLAYERISOL,
    ''' it skips the reserved-group check and always uses GetFilterLayers. Layer 0 becomes current
    ''' when the current layer is in the group, the layer state is saved, and the name is stored as
    ''' the next default.
    ''' </summary>
    <CommandMethod("SSETLAYERISOLOFF", CommandFlags.Session)>
    Public Shared Sub CmdLayerIsolOff()
        If AcLicence.IsValidLicence = True Then
            Dim PCurDb As Database = HostApplicationServices.WorkingDatabase
            Dim PCurEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
            Dim GroupeNameStr As String = String.Empty
            Dim Cancel As Boolean
            Try
                Dim OptionsGroupe As New PromptStringOptions(vbCrLf & "Nom du Groupe : ")
                OptionsGroupe.AllowSpaces = True
                OptionsGroupe.DefaultValue = CsRegistre.GetRegSZ(RegRootKey.HKeyCurrentUser, "SSLAYERISOL", "DefGroupeName", "", False)
                Dim ResultGroupe As PromptResult = PCurEd.GetString(OptionsGroupe)
                Select Case ResultGroupe.Status
                    Case PromptStatus.Cancel, PromptStatus.Error
                        Cancel = True
                    Case PromptStatus.OK
                        GroupeNameStr = ResultGroupe.StringResult.Replace("""", "").Trim
                End Select
                If Cancel = True Then GoTo Fin_LayerIsolOn
                If GroupeNameStr <> String.Empty Then
                    Dim ListLayer As ArrayList = CsAcLayerIsol.GetFilterLayers(GroupeNameStr)
                    If ListLayer.Count > 0 Then
                        Dim LyCurentName As String = CsLayers.GetCurLayerName
                        If ListLayer.Contains(LyCurentName) = True Then
                            CsLayers.SetCurLayerName("0")
                            LyCurentName = "0"
                        End If
                        CsLayerManager.SaveLayerState("SS_LAYISOL_STATE")
                        CsAcLayerIsol.LayerFilterOff(ListLayer, LyCurentName)
                        CsRegistre.SetRegSZ(RegRootKey.HKeyCurrentUser, "SSLAYERISOL", "DefGroupeName", GroupeNameStr, False)
                    End If
                End If
Fin_LayerIsolOn:
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                PCurEd.WriteMessage("*Error SSETLAYERISOLOFF*")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Called by the isolation form to keep a layer list visible. It follows the keep branch of
    ''' SetListLayerIsol, including moving the current layer into the list, but it does not save a
    ''' layer state first.
    ''' </summary>
    Private Shared Sub ObjAwLayerIsol_SetFilter(ByVal Layers As ArrayList) Handles ObjAwLayerIsol.SetFilter
        If Layers.Count > 0 Then
            Dim LyCurentName As String = CsLayers.GetCurLayerName
            If Layers.Contains(LyCurentName) = False Then
                CsLayers.SetCurLayerName(Layers(0).ToString)
                LyCurentName = Layers(0).ToString
            End If
            CsAcLayerIsol.LayerFilterOn(Layers, LyCurentName)
        End If
    End Sub
    ''' <summary>
    ''' SendStringToExecute queues the commands to run after this handler returns, rather than
    ''' inside it. The trailing spaces act as Enter after each command name, so the layers are
    ''' turned on and the drawing regenerated.
    ''' </summary>
    Private Shared Sub ObjAwLayerIsol_SetLayerOn() Handles ObjAwLayerIsol.SetLayerOn
        Dim PCurEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Core.Application.DocumentManager.MdiActiveDocument.SendStringToExecute("_LayOn _Regen ", False, False, False)
    End Sub

    ''' <summary>
    ''' Moves entities to the layer resolved from an alias. When the implied selection status is
    ''' Error, the layer goes through SetLayerRef. Otherwise the layer is created if missing
    ''' (thawed, on and unlocked) and the preselection is cleared. Only an OK selection is moved
    ''' onto it.
    ''' </summary>
    <CommandMethod("SSLAYXREFALIAS", CommandFlags.UsePickSet Or CommandFlags.Redraw)>
    Public Shared Sub LayerRefAlias()
        If AcLicence.IsValidLicence = True Then
            Dim PCurDb As Database = HostApplicationServices.WorkingDatabase
            Dim PCurEd As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument().Editor()
            Dim LayerId As ObjectId
            Dim LayerName As String
            Dim LyStrAlias As String
            ' The norm type is fixed to Standard here. Unlike SSLAYERSETALIAS, this command has no
            ' keyword prompt.
            Dim TypeCadNormeInt As TypeCadNorm = TypeCadNorm.Standard
            Dim TypeCadNormeStr As String
            Dim Cancel As Boolean
            Try
                LyStrAlias = ""
                TypeCadNormeInt = TypeCadNorm.Standard
                TypeCadNormeStr = TypeCadNormeInt.ToString
                Dim OptionsLIndice As New PromptStringOptions(vbLf & "Nom de l'Alias : ")
                OptionsLIndice.AllowSpaces = True
                Dim ResultLy As PromptResult = PCurEd.GetString(OptionsLIndice)
                Select Case ResultLy.Status
                    Case PromptStatus.Cancel, PromptStatus.Error
                        Cancel = True
                    Case PromptStatus.OK
                        LyStrAlias = ResultLy.StringResult.Replace("""", "").Trim
                End Select
                If Cancel = False Then
                    ' The final True argument differs from SSLAYERSETALIAS. When the resolved
                    ' LayerName is empty, the command stops without changing any layer or entity.
                    Dim CurLayer As LayerItem = CsAcCadNormes.GetAliasLayer(LyStrAlias, "0", 7, TypeCadNormeInt, True)
                    LayerName = CurLayer.LayerName
                    If LayerName <> "" Then
                        Dim SelResult As PromptSelectionResult = PCurEd.SelectImplied()
                        If SelResult.Status = PromptStatus.Error Then
                            CsLayers.SetLayerRef(CurLayer, LayerName)
                        Else
                            LayerId = CsLayers.ExistLayer(LayerName, False)
                            If LayerId.IsNull = True Then
                                CurLayer.Freeze = False
                                CurLayer.LayerOn = True
                                CurLayer.Lock = False
                                CsLayers.CreateLayer(CurLayer, True, False)
                            End If
                            ' The preselection is cleared after its ids were captured in
                            ' SelResult, so the loop below still uses them.
                            PCurEd.SetImpliedSelection(CType(Nothing, ObjectId()))
                        End If
                        Select Case SelResult.Status
                            Case PromptStatus.OK
                                Dim Tr As Transaction = PCurDb.TransactionManager.StartTransaction
                                Try
                                    Dim ObjectIds() As ObjectId = SelResult.Value.GetObjectIds
                                    For Each ObjId As ObjectId In ObjectIds
                                        Dim EntAcDb As Entity = Tr.GetObject(ObjId, OpenMode.ForWrite)
                                        EntAcDb.Layer = LayerName
                                        ' Color index 256 is ByLayer, so each moved entity takes
                                        ' its colour from the target layer.
                                        EntAcDb.ColorIndex = 256
                                    Next
                                    Tr.Commit()
                                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                                    PCurEd.WriteMessage(ex.Message)
                                    ' A runtime exception while moving entities aborts the whole
                                    ' transaction, so either every selected entity moves or none
                                    ' does.
                                    Tr.Abort()
                                End Try
                        End Select
                    End If
                End If
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                PCurEd.WriteMessage(ex.Message)
            End Try
        End If
    End Sub
#End Region

#Region "SSPREFERENCE"
    ''' <summary>
    ''' Starts SSWpfPreference.exe from the folder returned by CsFileFolder.GetAppPath as a separate
    ''' process. When the file is missing, the full path is shown in an error box instead.
    ''' </summary>
    <CommandMethod("SSPREFERENCE")>
    Public Sub MainPreference()

        Dim exePath As String = IO.Path.Combine(CsFileFolder.GetAppPath(), "SSWpfPreference.exe")

        If IO.File.Exists(exePath) Then
            Diagnostics.Process.Start(exePath)
        Else
            MessageBox.Show(String.Format("Le fichier {0} n'existe pas !.", exePath), "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
#End Region

#Region "SSMSCALE"
    ''' <summary>
    ''' Shows the scale and units form in a loop. A Retry result lets the user measure a distance on
    ''' screen, passes that distance back to the form and shows the form again. OK writes INSUNITS
    ''' and, when the measured factor is not 1 and the user agrees, rescales the drawing. The loop
    ''' ends only on OK or Cancel, so any other result shows the form again.
    ''' </summary>
    <CommandMethod("SSMSCALE")>
    Public Sub ScaleOptions()
        If AcLicence.IsValidLicence = True Then
            Dim ObjFormScale As New CFAcInsScale
            Dim PCurEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
            Dim PCurDb As Database = HostApplicationServices.WorkingDatabase
            Dim Luprec As Integer = System.Convert.ToInt32(Core.Application.GetSystemVariable("LUPREC"))
            Using Tr As Transaction = PCurDb.TransactionManager.StartTransaction
                Try
                    With ObjFormScale
                        .StartPosition = FormStartPosition.CenterParent
                        .TopMost = True
                        .InsUnits = PCurDb.Insunits
                        .Digits = Luprec
                    End With
                    Do
                        ' The result is reset to None before each showing, so the result from the
                        ' previous pass, such as Retry, cannot carry into the Select Case.
                        ObjFormScale.DialogResult = Windows.Forms.DialogResult.None
                        Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(ObjFormScale)
                        Select Case ObjFormScale.DialogResult
                            Case Windows.Forms.DialogResult.OK
                                Try
                                    PCurDb.Insunits = ObjFormScale.InsUnits
                                    ' With a factor of exactly 1, only INSUNITS changes and no
                                    ' question is asked. Otherwise the drawing geometry, the
                                    ' dimension styles and the global linetype scale are all
                                    ' scaled by the same factor, and INSUNITS is then replaced by
                                    ' ConvertInsUnits when IsConvertUnits is set.
                                    If ObjFormScale.ScaleFactor <> 1 Then
                                        If MessageBox.Show("Le Facteur d'échelle mesuré est différent de 1 !." & vbCrLf & _
                                                        "Voulez-vous mettre à l'échelle le dessin ?.", "Mise à l'échelle du dessin", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                            CsAcFunctions.SetScaleFactor(ObjFormScale.ScaleFactor)
                                            CsDimStyle.ScaleDimStyles(ObjFormScale.ScaleFactor)
                                            CsLineType.ScaleLtGlobaleScale(ObjFormScale.ScaleFactor)
                                            If ObjFormScale.IsConvertUnits = True Then
                                                PCurDb.Insunits = ObjFormScale.ConvertInsUnits
                                            End If
                                            PCurEd.UpdateScreen()
                                            PCurEd.Regen()
                                            CentreVue()
                                        End If
                                    End If
                                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                                    MessageBox.Show("Une Erreur c'est produite lors de la sauvegarde des Valeurs !." & vbCrLf & _
                                                    ex.Message, "Echelle / Unités", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            ' A cancelled or failed distance pick sends 0 to the form rather than
                            ' keeping the previous distance.
                            Case Windows.Forms.DialogResult.Retry
                                Dim ResultPnt As PromptDoubleResult
                                Dim OptionsPnt As New PromptDistanceOptions("Distance, Spécifiez le premier Point")
                                ResultPnt = PCurEd.GetDistance(OptionsPnt)
                                Select Case ResultPnt.Status
                                    Case PromptStatus.Cancel, PromptStatus.Error
                                        ObjFormScale.Distance = 0
                                    Case Else
                                        ObjFormScale.Distance = ResultPnt.Value
                                End Select
                        End Select
                    Loop Until ObjFormScale.DialogResult = Windows.Forms.DialogResult.OK Or ObjFormScale.DialogResult = Windows.Forms.DialogResult.Cancel
                    ObjFormScale.Dispose()
                    ObjFormScale = Nothing
                    ' The transaction spans the whole dialog loop and commits only after the user
                    ' leaves with OK or Cancel. A runtime exception outside the inner Try aborts
                    ' it.
                    Tr.Commit()
                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    MessageBox.Show("Une Erreur c'est produite lors de la sauvegarde des Valeurs !." & vbCrLf & _
                                    ex.Message, "Echelle / Unités", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Tr.Abort()
                End Try
            End Using
        End If
    End Sub
#End Region

#Region "SSUCSFOLLOW"
    ''' <summary>
    ''' Switches UCSFOLLOW between 0 and 1. Both tests read the value captured before any change, so
    ''' only one branch runs: 0 becomes 1 and 1 becomes 0. Any other value is left as it is.
    ''' </summary>
    <CommandMethod("SSUCSFOLLOW")>
    Public Shared Sub UscFollow()
        If AcLicence.IsValidLicence = True Then
            Dim PCurEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
            Dim UcsFollowValue As Integer = CInt(Core.Application.GetSystemVariable("UCSFOLLOW"))
            Try
                If UcsFollowValue = 0 Then
                    Core.Application.SetSystemVariable("UCSFOLLOW", 1)
                    PCurEd.WriteMessage("Nouvelle valeur pour UCSFOLLOW : 1")
                End If

                If UcsFollowValue = 1 Then
                    Core.Application.SetSystemVariable("UCSFOLLOW", 0)
                    PCurEd.WriteMessage("Nouvelle valeur pour UCSFOLLOW : 0")
                End If
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                PCurEd.WriteMessage("SSUCSFOLLOW *Error*")
            End Try
        End If
    End Sub
#End Region

#Region "SSMOVEINSBASE"
    ''' <summary>
    ''' Moves every entity of the drawing so that a picked reference point lands on the origin, then
    ''' sets INSBASE to 0,0,0. For example, picking (100,50,0) moves everything by (-100,-50,0).
    ''' CsLayers.LockLayers(False) is called just before the move. A drawing with no entities gets a
    ''' warning box and no prompt.
    ''' </summary>
    <CommandMethod("SSMOVEINSBASE")>
    Public Shared Sub CmdMoveInsbase()
        If AcLicence.IsValidLicence = False Then Exit Sub
        Dim PCurEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Try
            Dim ObjectIdColl As New ObjectIdCollection
            ObjectIdColl = CsGetEntity.GetAllEntities()
            If ObjectIdColl.Count > 0 Then
                Dim ResultPnt As PromptPointResult
                Dim OptionsPnt As New PromptPointOptions("Spécifiez le point de référence")
                ResultPnt = PCurEd.GetPoint(OptionsPnt)
                Select Case ResultPnt.Status
                    Case PromptStatus.OK
                        CsLayers.LockLayers(False)
                        PointBaseDisplacement(ObjectIdColl, ResultPnt.Value)
                        Core.Application.SetSystemVariable("INSBASE", New Point3d(0, 0, 0))
                End Select
            Else
                MessageBox.Show("Aucun objet dans le dessin !.", "Déplace le point de référence insbase", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            PCurEd.WriteMessage("SSMOVEINSBASE *Error*")
        End Try
    End Sub

    ''' <summary>
    ''' Moves either every entity or a user selection so that a picked base point lands on the
    ''' origin, then sets INSBASE to 0,0,0. The keyword prompt defaults to the last choice kept in
    ''' DefSelDisplacement. Only Cancel stops the command, so a status other than OK or Cancel
    ''' leaves the all-entities mode.
    ''' </summary>
    <CommandMethod("SSDISPLACEMENT")>
    Public Sub CmdDisplacement()
        If AcLicence.IsValidLicence = True Then
            Dim PCurEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
            Dim SelAll As String = "Tous"
            Dim Sel As String = "Select"
            Dim SelTypeDisplacement As Boolean
            Dim Cancel As Boolean
            Dim PickPurProperty As New PromptKeywordOptions(vbCrLf & "Type de sélection : ")
            With PickPurProperty
                .Keywords.Add(SelAll)
                .Keywords.Add(Sel)
                .Keywords.Default = DefSelDisplacement
                .AllowNone = True
            End With
            Dim ResultStr As PromptResult = PCurEd.GetKeywords(PickPurProperty)
            Select Case ResultStr.Status
                Case PromptStatus.OK
                    Select Case ResultStr.StringResult
                        Case SelAll
                            SelTypeDisplacement = False
                            DefSelDisplacement = SelAll
                        Case Sel
                            SelTypeDisplacement = True
                            DefSelDisplacement = Sel
                    End Select
                Case PromptStatus.Cancel
                    Cancel = True
            End Select
            If Cancel = True Then GoTo Fin_CmdSetLyPurge
            Try
                Dim ObjectIdColl As New ObjectIdCollection
                If SelTypeDisplacement = True Then
                    ObjectIdColl = CsGetEntity.GetSelection("Choix des objets")
                Else
                    ObjectIdColl = CsGetEntity.GetAllEntities()
                End If
                ' An empty selection or empty drawing shows the "no object" warning and moves
                ' nothing.
                If ObjectIdColl.Count > 0 Then
                    Dim ResultPnt As PromptPointResult
                    Dim OptionsPnt As New PromptPointOptions("Spécifiez un Point de base")
                    ResultPnt = PCurEd.GetPoint(OptionsPnt)
                    Select Case ResultPnt.Status
                        Case PromptStatus.OK
                            CsLayers.LockLayers(False)
                            PointBaseDisplacement(ObjectIdColl, ResultPnt.Value)
                            Core.Application.SetSystemVariable("INSBASE", New Point3d(0, 0, 0))
                    End Select
                Else
                    MessageBox.Show("Aucun objet dans le dessin !.", "Déplace le point de référence insbase", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                PCurEd.WriteMessage("SSDISPLACEMENT *Error*")
            End Try
Fin_CmdSetLyPurge:
        End If
    End Sub

    ''' <summary>
    ''' Translates the given entities by the vector from sPointBase to the origin, in one
    ''' transaction. Ids that are invalid or erased are skipped, and objects that are not entities
    ''' are opened but left untouched. A failing TransformBy on one entity is ignored, so that
    ''' entity stays in place while the others still move and the transaction still commits.
    ''' </summary>
    Private Shared Sub PointBaseDisplacement(ByVal ObjectIdColl As ObjectIdCollection, ByVal sPointBase As Point3d)
        Dim CurEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Using MyTransaction As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
            Try
                Dim PointOrigin As New Point3d(0, 0, 0)
                ' GetVectorTo(PointOrigin) gives origin minus base, so a base of (10,20,0)
                ' produces a displacement of (-10,-20,0).
                Dim matDep As Matrix3d = Matrix3d.Displacement((sPointBase.GetVectorTo(PointOrigin)))
                Dim ObjectIdDep As ObjectId
                For Each ObjectIdDep In ObjectIdColl
                    If ObjectIdDep.IsValid And Not ObjectIdDep.IsErased And Not ObjectIdDep.IsEffectivelyErased Then
                        Dim SDbObjet As DBObject = MyTransaction.GetObject(ObjectIdDep, OpenMode.ForWrite)
                        If TypeOf SDbObjet Is Entity Then
                            Dim SEntite As Entity = CType(SDbObjet, Entity)
                            Try
                                SEntite.TransformBy(matDep)
                            Catch ' En cas d'erreur on continue
                            End Try
                        End If
                    End If
                Next
                MyTransaction.Commit()
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                CurEd.WriteMessage("PointBaseDisplacement *Error*")
                MyTransaction.Abort()
            End Try
        End Using
    End Sub
#End Region

#Region "SSCVIEW"
    ''' <summary>
    ''' Centres the view through CsZoom.ZoomCenterView. VTENABLE is read before the zoom and written
    ''' back afterwards, so whatever the zoom does to that system variable does not persist.
    ''' </summary>
    <CommandMethod("SSCVIEW")>
    Public Shared Sub CentreVue()
        If AcLicence.IsValidLicence = True Then
            Dim VueStat As Integer = CInt(Core.Application.GetSystemVariable("VTENABLE"))
            CsZoom.ZoomCenterView()
            Core.Application.SetSystemVariable("VTENABLE", VueStat)
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Shows the block redefinition form filled with CsBlocks.ListRefBlock. Every DialogResult
    ''' branch is empty or returns, so nothing happens after the form closes.
    ''' </summary>
    <CommandMethod("SSMAJREFBLOCKS")>
    Public Sub MajRefBlocks()
        If AcLicence.IsValidLicence = True Then
            Dim ObjFrm As New CFAcRedefBlock
            ObjFrm.BlocksColl = CsBlocks.ListRefBlock
            ObjFrm.ShowDialog()
            Select Case ObjFrm.DialogResult
                Case DialogResult.None : Return

                Case DialogResult.OK : Return

                Case DialogResult.Cancel : Return

                Case DialogResult.Abort

                Case DialogResult.Retry

                Case DialogResult.Ignore

                Case DialogResult.Yes

                Case DialogResult.No

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Runs the block redefinition form on its own message loop through Application.Run, which
    ''' blocks until the form closes. It has no CommandMethod attribute, so it is not an AutoCAD
    ''' command.
    ''' </summary>
    Public Sub Task_A()
        Dim FrmBlock As New CFAcRedefBlock
        FrmBlock.BlocksColl = (CsBlocks.ListRefBlock)
        System.Windows.Forms.Application.Run(FrmBlock)
    End Sub


    ''' <summary>
    ''' Lets the user choose a DWG file with AutoCAD's open dialog, reads its block definitions
    ''' through CsBlocks.GetListBlocExt, and lists them in a form. The form is shown only when at
    ''' least one definition was found.
    ''' </summary>
    <CommandMethod("SSLSTEXTREFBLOCKS")>
    Public Shared Sub ListExtRefBlock()
        If AcLicence.IsValidLicence = True Then
            Dim TmpDwgOpenDialog As New Autodesk.AutoCAD.Windows.OpenFileDialog _
        ("Sélectionnez un dessin", _
         String.Empty, _
         "dwg", _
         "SelectFile", _
         Autodesk.AutoCAD.Windows.OpenFileDialog.OpenFileDialogFlags.DoNotTransferRemoteFiles)
            Dim DwgBlockDefinitionColl As New BlockDefinitionColl

            If TmpDwgOpenDialog.ShowDialog() = DialogResult.OK Then
                DwgBlockDefinitionColl = CsBlocks.GetListBlocExt(TmpDwgOpenDialog.Filename)

                If DwgBlockDefinitionColl.Count > 0 Then
                    Dim CFAcBlockLibs As New CFAcListExtBlock
                    CFAcBlockLibs.BlockDefinitionColl = DwgBlockDefinitionColl
                    CFAcBlockLibs.ShowDialog()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Explodes one picked block reference in place. The reference is opened for write in this
    ''' transaction, and XplodeBlock then starts a nested transaction that adds the pieces and
    ''' erases the reference. The outer Commit is needed for the nested changes to persist. A
    ''' cancelled pick or a non-block entity commits nothing.
    ''' </summary>
    <CommandMethod("SSXPLODE")>
    Public Sub CmdSSXplode()
        If AcLicence.IsValidLicence = True Then
            Dim PCurDb As Database = HostApplicationServices.WorkingDatabase
            Dim PCurDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
            Dim PCurEd As Editor = PCurDoc.Editor
            Using Tr As Transaction = PCurDb.TransactionManager.StartTransaction
                Try
                    Dim EntOptions As New PromptEntityOptions("Sélectionnez un bloc : ")
                    Dim EntResult As PromptEntityResult = PCurEd.GetEntity(EntOptions)
                    Select Case EntResult.Status
                        Case PromptStatus.OK
                            Dim Ent As Entity = Tr.GetObject(EntResult.ObjectId, OpenMode.ForWrite, False)
                            If TypeOf Ent Is BlockReference Then
                                Dim RefBlock As BlockReference = Ent
                                XplodeBlock(RefBlock, RefBlock.Layer, True)
                            End If
                    End Select
                    Tr.Commit()
                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    Tr.Abort()
                End Try
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Explodes RefBlock and appends the resulting entities to model space, whatever space the
    ''' reference sits in. Pieces on layer 0 move to LayerName, ByBlock linetypes become ByLayer,
    ''' and color index 0 (ByBlock) becomes 256 (ByLayer). Raster images and dimensions are not
    ''' appended. Returns True after committing and False after an exception.
    ''' </summary>
    Private Function XplodeBlock(ByVal RefBlock As BlockReference, ByVal LayerName As String, ByVal EraseBlock As Boolean) As Boolean
        Dim PCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim PCurEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Using MyTransaction As Transaction = PCurDb.TransactionManager.StartTransaction
            Dim DbObjColl As New DBObjectCollection
            Try
                Dim BlockTable As BlockTable = MyTransaction.GetObject(PCurDb.BlockTableId, OpenMode.ForWrite)
                Dim BlockTableRecord As BlockTableRecord = MyTransaction.GetObject(BlockTable(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                RefBlock.Explode(DbObjColl)
                Dim IsOk As Boolean
                For Each DbObj As DBObject In DbObjColl
                    If TypeOf DbObj Is Entity Then
                        IsOk = True
                        Dim Entity As Entity = DbObj
                        ' These string tests ignore case under Option Compare Text. For example, a
                        ' line on layer 0 with color 0 inside a reference on WALL becomes a line
                        ' on WALL with colour ByLayer.
                        If Entity.Layer = "0" Then Entity.Layer = LayerName
                        If Entity.Linetype = "ByBlock" Then Entity.Linetype = "ByLayer"
                        If Entity.ColorIndex = 0 Then Entity.ColorIndex = 256
                        If TypeOf Entity Is RasterImage Then IsOk = False
                        If TypeOf Entity Is Dimension Then IsOk = False
                        If IsOk Then
                            BlockTableRecord.AppendEntity(Entity)
                            MyTransaction.AddNewlyCreatedDBObject(Entity, True)
                        End If
                    End If
                Next
                ' The reference is erased only after all pieces were appended, so a failure while
                ' appending aborts the transaction and leaves the original block in place.
                If EraseBlock Then RefBlock.Erase()
                MyTransaction.Commit()
                Return True
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                MessageBox.Show("Erreur lors de l'explosion d'un Bloc !." & vbCrLf & _
                                ex.Message, "Explode", MessageBoxButtons.OK, MessageBoxIcon.Error)
                MyTransaction.Abort()
            End Try
        End Using
        Return False
    End Function

#Region "SSRACPOLYLINE"
    ''' <summary>
    ''' Fillets polylines with a chosen radius. It follows SSFILETPOLYLINE step for step:
    ''' preselection or prompt, a radius defaulting to the stored DefRacPolyline value or 50, a
    ''' temporary FILLETRAD, one _FILLET per object, and the radius stored afterwards. The polyline
    ''' option is passed with an underscore prefix, which makes the option language-independent.
    ''' </summary>
    <CommandMethod("SSRACPOLYLINE", CommandFlags.UsePickSet Or CommandFlags.Redraw)>
    Public Shared Sub RacPolyline()
        If AcLicence.IsValidLicence Then
            Dim CurEd As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument().Editor()
            Dim Radius As Double
            Try
                Dim SelResult As PromptSelectionResult = CurEd.SelectImplied()
                If SelResult.Status = PromptStatus.Error Then
                    Dim PromptStrOpt As New PromptSelectionOptions()
                    PromptStrOpt.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    SelResult = CurEd.GetSelection(PromptStrOpt)
                Else
                    CurEd.SetImpliedSelection(CType(Nothing, ObjectId()))
                End If
                Select Case SelResult.Status
                    Case PromptStatus.OK
                        Dim OptionsD As New PromptDoubleOptions(vbCrLf & "Rayon :")
                        OptionsD.DefaultValue = CsRegistre.GetRegDouble(RegRootKey.HKeyCurrentUser, "SSPOLYLINE", "DefRacPolyline", 50.0, False)
                        OptionsD.UseDefaultValue = True
                        OptionsD.AllowZero = True
                        OptionsD.AllowNegative = False
                        OptionsD.AllowNone = True
                        Dim ResultD As PromptDoubleResult = CurEd.GetDouble(OptionsD)
                        Select Case ResultD.Status
                            Case PromptStatus.Cancel, PromptStatus.Error
                                Exit Sub
                            Case PromptStatus.OK
                                Radius = ResultD.Value
                            Case Else
                                Exit Sub
                        End Select
                        Dim FilletRad As Double = CDbl(Core.Application.GetSystemVariable("FILLETRAD"))
                        Core.Application.SetSystemVariable("FILLETRAD", Radius)
                        For Each ObjId As ObjectId In SelResult.Value.GetObjectIds
                            CurEd.Command("_FILLET", "_P", ObjId)
                        Next
                        Core.Application.SetSystemVariable("FILLETRAD", FilletRad)
                        CsRegistre.SetRegDouble(RegRootKey.HKeyCurrentUser, "SSPOLYLINE", "DefRacPolyline", Radius, False)
                End Select
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                CurEd.WriteMessage(ex.Message)
            End Try
        End If
    End Sub
#End Region

#Region "SSLWLE"
    ''' <summary>
    ''' Shows the length of a polyline or spline. For an SELREVEL object the four stored lengths
    ''' are shown. Otherwise the geometric length is divided by the drawing scale and by 1000
    ''' and rounded to LUPREC decimals. Example: 12500 units with scale 1 and LUPREC 2 gives
    ''' 12.5.
    ''' </summary>
    <CommandMethod("SSLWLENGTH")>
    Public Sub LwLength()
        If AcLicence.IsValidLicence = True Then
            Dim [CsTr] As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
            Dim Lp As Double
            Dim Luprec As Integer = CInt(Core.Application.GetSystemVariable("LUPREC"))
            Dim IsSsObject As Boolean
            Dim TypeProf As String = ""
            Dim Longeur0 As Double
            Dim Longeur1 As Double
            Dim LongeurHor As Double
            Dim LongeurTot As Double
            ' CsAcFunctions.GetScaleFactor supplies the drawing scale that the measured length is
            ' divided by below.
            Dim ScaleDwg As Double = CsAcFunctions.GetScaleFactor
            Using ([CsTr])
                Try
                    Dim PolyId As ObjectId = CsGetEntity.GetPolyOrSpline("" & vbCrLf & "Sélectionnez un Objet SELREVEL ,une Polyligne ou une Spline : ", True)
                    ' The length is computed and the transaction committed only for an id that is
                    ' valid and not erased. For any other id the Using block disposes the
                    ' uncommitted transaction, which aborts it.
                    If PolyId.IsValid And Not PolyId.IsErased And Not PolyId.IsEffectivelyErased Then
                        Dim PcObjDb As Entity = [CsTr].GetObject(PolyId, OpenMode.ForRead, False)
                        If TypeOf PcObjDb Is Polyline Or TypeOf PcObjDb Is Spline Then
                            Dim ObjProperties As New CsSymProperties
                            ' AsProperties reports whether the object carries stored symbol
                            ' properties. Only then are the type name and the four lengths read
                            ' from the properties, under keys 100 to 103.
                            IsSsObject = ObjProperties.AsProperties(PolyId)
                            If IsSsObject = True Then
                                Dim SymProperties = ObjProperties.GetAt(PolyId)
                                If SymProperties.Count > 0 Then
                                    Dim PcTypeObjet = ObjProperties.ObjectType
                                    TypeProf = ObjProperties.TypeName
                                    Longeur0 = SymProperties.Item(100).Data
                                    Longeur1 = SymProperties.Item(101).Data
                                    LongeurHor = SymProperties.Item(102).Data
                                    LongeurTot = SymProperties.Item(103).Data
                                End If
                            End If
                            ObjProperties = Nothing
                        End If

                        ' The geometric length Lp is computed even for property-bearing objects,
                        ' but it is shown only when the object has no stored properties. In that
                        ' case the stored lengths are shown formatted with N2.
                        If TypeOf PcObjDb Is Polyline Then
                            Lp = Math.Round((CsPolyLine.GetLwLength(PcObjDb) / (ScaleDwg) / 1000), Luprec)
                            If IsSsObject = True Then
                                MessageBox.Show("Type de l'objet : " & TypeProf & vbCrLf & vbCrLf & _
                                                "Longueur de départ : " & String.Format("{0:N2}", Longeur0) & " m" & vbCrLf & _
                                                "Longueur de Fin : " & String.Format("{0:N2}", Longeur1) & " m" & vbCrLf & _
                                                "Longueur Horizontal : " & String.Format("{0:N2}", LongeurHor) & " m" & vbCrLf & _
                                                "Longueur Totale : " & String.Format("{0:N2}", LongeurTot) & " m", "Longueur d'un objet SELREVEL", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Else
                                MessageBox.Show("Longueur de la Polyligne : " & Lp.ToString & "m", "Longueur d'une Polyligne", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            End If
                        End If
                        If TypeOf PcObjDb Is Spline Then
                            Lp = Math.Round((CsSpline.GetSplineLength(PcObjDb) / (ScaleDwg) / 1000), Luprec)
                            If IsSsObject = True Then
                                MessageBox.Show("Type de l'objet : " & TypeProf & vbCrLf & vbCrLf & _
                                            "Longueur de départ : " & String.Format("{0:N2}", Longeur0) & " m" & vbCrLf & _
                                            "Longueur de Fin : " & String.Format("{0:N2}", Longeur1) & " m" & vbCrLf & _
                                            "Longueur Horizontal : " & String.Format("{0:N2}", LongeurHor) & " m" & vbCrLf & _
                                            "Longueur Totale : " & String.Format("{0:N2}", LongeurTot) & " m", "Longueur d'un objet SELREVEL", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Else
                                MessageBox.Show("Longueur de la Spline : " & Lp.ToString & "m", "Longueur d'une Spline", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            End If
                        End If
                        ' The transaction was opened only for reading, so Commit here just ends it
                        ' without writing anything.
                        [CsTr].Commit()
                    End If
                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    [CsTr].Abort()
                End Try
            End Using
        End If
    End Sub
#End Region

#Region "Gestion des Attributs"
    ''' <summary>
    ''' Reads the attributes of a picked block through CsBlockAttribute.GetBlockAttribute into the
    ''' Shared ArrayAttribute. SSPATTR reads that same field, so SSCATTR must run before anything
    ''' can be pasted.
    ''' </summary>
    <CommandMethod("SSCATTR")>
    Public Shared Sub CopyAttribute()
        If AcLicence.IsValidLicence = True Then
            Dim PCurEd As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument().Editor()
            PCurEd.WriteMessage(vbCrLf & "Copier les Attributs d'un Bloc")
            ArrayAttribute = CsBlockAttribute.GetBlockAttribute
        End If
    End Sub

    ''' <summary>
    ''' Writes the attributes copied by SSCATTR into a block through
    ''' CsBlockAttribute.SetBlockAttribute. Nothing is written when no copy exists or the copy is
    ''' empty.
    ''' </summary>
    <CommandMethod("SSPATTR")>
    Public Shared Sub PasteAttribute()
        If AcLicence.IsValidLicence = True Then
            Dim PCurEd As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument().Editor()
            PCurEd.WriteMessage(vbCrLf & "Coller des Attributs dans un Bloc")
            If ArrayAttribute IsNot Nothing Then
                If ArrayAttribute.Count > 0 Then CsBlockAttribute.SetBlockAttribute(ArrayAttribute)
            End If
        End If
    End Sub
#End Region

#Region "Gestion des Objets"
    ''' <summary>
    ''' Purges the current database through CsAcPurge.PurgeDatabase and prints the returned count.
    ''' The last argument chooses the plural suffix, so a count of 1 prints "object" and 3 prints
    ''' "objects".
    ''' </summary>
    <CommandMethod("SSPURGEDOC")>
    Public Shared Sub CmdPurgeCurrentDocument()
        Dim CurDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim CurDb As Database = CurDoc.Database
        Dim CurEd As Editor = CurDoc.Editor
        Dim PurgedCount As Integer = CsAcPurge.PurgeDatabase(CurDb)
        CurEd.WriteMessage(vbCrLf & "Purged {0} object{1} from the current database.", PurgedCount, If(PurgedCount = 1, "", "s"))
    End Sub

    ''' <summary>
    ''' Collects every layer id, lets Database.Purge drop from the collection the ids still
    ''' referenced, and erases what remains. This is a single pass, so a layer that becomes
    ''' purgeable only after another is erased is kept. Any runtime exception is swallowed, and the
    ''' uncommitted transaction is then aborted when Using disposes it.
    ''' </summary>
    <CommandMethod("SSPURGELAYERS")>
    Public Shared Sub CmdPurgeLayers()
        Dim CurDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim CurDb As Database = CurDoc.Database
        Dim CurEd As Editor = CurDoc.Editor
        Using CurTr As Transaction = CurDb.TransactionManager.StartTransaction
            Try
                'Get a reference to the Layer table.
                Dim LyTbl As LayerTable = CurTr.GetObject(CurDb.LayerTableId, OpenMode.ForRead)
                'Create an instance of the ObjectId collection.
                Dim LoIdCol As New ObjectIdCollection
                'Loop through the layers and add the ObjectId
                'of each layer to the collection.
                For Each LyObj In LyTbl
                    LoIdCol.Add(LyObj)
                Next
                'This is where the purge happens.
                CurDb.Purge(LoIdCol)
                'Loop through the purgable layers list; They will be erased
                For Each LdObj In LoIdCol
                    Dim LytblRec As LayerTableRecord = CurTr.GetObject(LdObj, OpenMode.ForWrite)
                    LytblRec.Erase(True)
                Next
                CurTr.Commit()
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
            End Try
        End Using
    End Sub
#End Region


#Region "Config"
    ''' <summary>
    ''' Prints the name and alias of each layer returned by LstLayers(False, False). Runtime
    ''' exceptions are swallowed, so a failure ends the list silently.
    ''' </summary>
    <CommandMethod("SSLISTALIASLAYERS")>
    Public Shared Sub CmdListAliasLayers()
        Dim CurEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Try
            Dim LayerColl As LayerColl = LstLayers(False, False)
            For Each LayerItem As LayerItem In LayerColl
                CurEd.WriteMessage(vbCrLf & "Nom : " & LayerItem.LayerName & " Alias : " & LayerItem.AliasName)
            Next
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
        End Try
    End Sub
#End Region

#Region "XDATA"
    ''' <summary>
    ''' Test command that attaches SELREVEL xdata holding a layer name to the picked entity. The
    ''' application name is registered first because xdata may only use registered names. The
    ''' table is opened for write only when the name must be added.
    ''' </summary>
    <CommandMethod("XDataLayerTest")>
    Public Shared Sub XDataLayerTest_Method()
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim edAcCurDoc As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Try
            Dim EntResult As PromptEntityResult = edAcCurDoc.GetEntity("Select entity")
            If EntResult.Status = PromptStatus.OK Then
                Using actTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                    Dim acReaTbl As RegAppTable = _
                    CType(actTrans.GetObject(acCurDb.RegAppTableId, OpenMode.ForRead), _
                            RegAppTable)
                    If acReaTbl.Has("SELREVEL") = False Then
                        ' UpgradeOpen switches the table opened for read to write mode just before
                        ' Add. The new record is added to the transaction as a new object, so it
                        ' is written on Commit.
                        Using acReaTblRec As New RegAppTableRecord
                            acReaTblRec.Name = "SELREVEL"
                            acReaTbl.UpgradeOpen()
                            acReaTbl.Add(acReaTblRec)
                            actTrans.AddNewlyCreatedDBObject(acReaTblRec, True)
                        End Using
                    End If
                    ' Setting XData replaces any SELREVEL data already on the entity.
                    CType(actTrans.GetObject(EntResult.ObjectId, OpenMode.ForWrite), Entity).XData _
                        = New ResultBuffer(New TypedValue(DxfCode.ExtendedDataRegAppName, "SELREVEL"), _
                        New TypedValue(DxfCode.ExtendedDataLayerName, "LayerForXDataTest"))
                    actTrans.Commit()
                End Using
            End If
        Catch ex As System.Exception
            ' Any exception is caught here, not only AutoCAD runtime exceptions, and the full
            ' exception text is printed to the command line.
            edAcCurDoc.WriteMessage(ex.ToString)
        End Try
    End Sub
#End Region

#Region "Bornes Multivues isolation de calques"

    ''' <summary>
    ''' Sets the styles of the LY and XREF_LY status bar panes from the two flags. A True flag gives
    ''' the raw PaneStyles value 8 and a False flag gives 2. Panes with other texts are left
    ''' unchanged.
    ''' </summary>
    Private Shared Sub MajLayerIsolPan(ByVal LyIsolFlag As Boolean, ByVal LyIsolXrefFlag As Boolean)
        Dim PCurEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Try
            Dim StatusBar As PaneCollection = Autodesk.AutoCAD.ApplicationServices.Application.StatusBar.Panes
            For Each Pane As Pane In StatusBar
                If Pane.Text = "LY" Then
                    If LyIsolFlag = True Then
                        Pane.Style = CType(8, PaneStyles)
                    Else
                        Pane.Style = CType(2, PaneStyles)
                    End If
                End If

                If Pane.Text = "XREF_LY" Then
                    If LyIsolXrefFlag = True Then
                        Pane.Style = CType(8, PaneStyles)
                    Else
                        Pane.Style = CType(2, PaneStyles)
                    End If
                End If
            Next
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            PCurEd.WriteMessage(vbCrLf & "*Error MajPan*")
        End Try
    End Sub

    ''' <summary>
    ''' Loads both isolation flags from the registry into the Shared fields, with a default of True
    ''' for the xref flag and False for the layer flag, and then updates the panes to match.
    ''' </summary>
    Private Shared Sub MajLayerIsolPan()
        m_LyIsolXrefFlag = CsRegistre.GetRegBOOL(RegRootKey.HKeyCurrentUser, "SSLAYERISOL", "LyIsolXrefFlag", True)
        m_LyIsolFlag = CsRegistre.GetRegBOOL(RegRootKey.HKeyCurrentUser, "SSLAYERISOL", "LyIsolFlag", False)
        MajLayerIsolPan(m_LyIsolFlag, m_LyIsolXrefFlag)
    End Sub
#End Region

    ''' <summary>
    ''' Runs the layer conversion when the converter form applies it. Layers are renamed to their
    ''' new names, and layer properties are refreshed when the form's MajLayers flag is set or the
    ''' user agrees. Entities and block contents are then moved onto the converted names, layers are
    ''' purged when PurgeLayers is set, and the drawing is synchronised with CadNorm. Progress is
    ''' printed after each step.
    ''' </summary>
    Private Shared Sub ObjAcLayersConverter_Appliquer(sender As Object, ByRef MajLayerSucess As Boolean) Handles ObjAcLayersConverter.Appliquer
        Dim PCurEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Try
            Dim PFrmConverter As CFAcLayersConverter = CType(sender, CFAcLayersConverter)
            Dim MajLayer As Boolean
            With PFrmConverter
                If .MajLayers Then
                    MajLayer = True
                Else
                    If MessageBox.Show("Voulez-vous actualiser les couleurs, Types de lignes etc... des Calques existants ?.", "Actualise/Mise à jour des Calques", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        MajLayer = True
                    End If
                End If
                Dim LayerCollToConvert As LayerColl = .LayerCollToConvert
                For Each LayerItem As LayerItem In LayerCollToConvert
                    ' A rename happens only when no layer already has the new name, the new name
                    ' differs from the old one and is not empty, and the old name is not 0 or
                    ' ASHADE. Under Option Compare Text, a new name that differs only in case,
                    ' such as old for OLD, counts as equal and is not renamed.
                    If Not (ExistLayer(LayerItem.LayerNewName)) And LayerItem.LayerNewName <> LayerItem.LayerName Then
                        If Not (LayerItem.LayerNewName = String.Empty Or LayerItem.LayerName = "0" Or LayerItem.LayerName = "ASHADE") Then
                            CsLayers.LayerRename(LayerItem.LayerName, LayerItem.LayerNewName)
                            ' The item's LayerName is updated to the new name, so the later steps
                            ' use the renamed layer.
                            LayerItem.LayerName = LayerItem.LayerNewName
                        End If
                    End If
                Next
                If LayerCollToConvert.Count > 0 Then
                    ' Layer 0 becomes current before the entity and block-content reassignment and
                    ' the purge. The layer that was current therefore isn't kept by being current,
                    ' since a purge always keeps the current layer.
                    SetCurLayerName("0")
                    If MajLayer = True Then MajLayers(LayerCollToConvert)
                    Dim ChangeCount = CsLayers.SetAllEntLayerName(LayerCollToConvert)
                    PCurEd.WriteMessage(vbCrLf & ChangeCount.ToString & " Entité(s) Modifié(s)...")
                    PCurEd.UpdateScreen()
                    Dim ChangeCount1 = CsLayers.SetRefBlockLayerName(LayerCollToConvert)
                    PCurEd.WriteMessage(vbCrLf & ChangeCount1.ToString & " Définition de bloc(s) Modifié(s)...")
                    PCurEd.Regen()
                    If .PurgeLayers = True Then
                        PCurEd.WriteMessage(vbCrLf & "Purge les Calques...")
                        PCurEd.UpdateScreen()
                        CsAcPurge.PurgeLayers()
                    End If
                    PCurEd.WriteMessage(vbCrLf & "Synchronise les Calques de CadNorm...")
                    PCurEd.UpdateScreen()
                    Dim SyncCount = CsAcCadNormes.SyncDbLayersCadNorm()
                    PCurEd.WriteMessage(SyncCount.ToString & " Calques Synchronisé(s)")
                    PCurEd.UpdateScreen()
                End If
                PCurEd.WriteMessage(vbCrLf & "Mise à jour de " & .LayerCollToConvert.Count.ToString & " Calque(s)")
                PCurEd.UpdateScreen()
                PCurEd.Regen()
                MessageBox.Show("la conversion de Calques c'est terminé avec succès...", "Convertion de Calques", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End With
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur Mise à jour des Calques !.", "Mise à jour des Calques", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens AutoCAD's linetype dialog without the ByBlock and ByLayer entries for the converter
    ''' form. The chosen name is written to the form's property and also returned through the ByRef
    ''' LineTypeName. When the form has been cleared, neither is set.
    ''' </summary>
    Private Shared Sub ObjAcLayersConverter_BtnTypeLine(sender As Object, ByRef LineTypeName As String) Handles ObjAcLayersConverter.BtnTypeLine
        Dim LineTypeDlg As New LinetypeDialog
        LineTypeDlg.IncludeByBlockByLayer = False
        LineTypeDlg.ShowDialog()
        If ObjAcLayersConverter IsNot Nothing Then
            ObjAcLayersConverter.LineTypeName = CsLineType.GetLineTypeName(LineTypeDlg.Linetype)
            LineTypeName = ObjAcLayersConverter.LineTypeName
        End If
    End Sub
End Class
