Option Compare Text

Imports MelviBex.CsRegistre
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Windows
Imports LorbeNia
Imports MelviBex
Imports MelviBex.CsFileFolder
Imports TelreNex
Imports RenteNor
Imports SSAcTools.CsAcCadNormes
Imports Autodesk.AutoCAD
Imports System.IO
Imports Application = Autodesk.AutoCAD.ApplicationServices.Application
Imports Lic = Selrevel.WPF.Licence.Manager

''' <summary>
''' Command class of the plug-in. Shared command methods run without an instance. For instance
''' command methods AutoCAD creates one AcCommands per document, so instance fields such as
''' DefSelDisplacement are kept per drawing, while Shared fields are common to all drawings.
''' </summary>
Public Class AcCommands

#Region " Definition des variables Global "

    ' Gestion des menus
    Public Shared WithEvents ObjAwCadNorm As CFCadNorm
    ''' <summary>
    ''' The dialog forms are held in Shared WithEvents fields. The Shared handlers declared with
    ''' Handles attach whenever a form is assigned and detach when the field is set back to Nothing
    ''' on FormClosed, and the next command then builds a fresh form.
    ''' </summary>
    Public Shared WithEvents ObjAcLayersConverter As CFAcLayersConverter
    Public Shared WithEvents ObjAwLayerIsol As CFLayerIsol

    ' Type de sélection par défaut pour SSDISPLACEMENT
    Private DefSelDisplacement As String = "Tous"

    ' Gestion des constantes
    Public Const REGNET_SECTION_SSLINETYPE As String = "SSLINETYPE"
    ''' <summary>
    ''' SSDEFLTAXE is the command name of SetSSAxe, the name of the linetype it loads, and the
    ''' fallback default name for SSLINETYPESET.
    ''' </summary>
    Public Const SSDEFLTAXE As String = "SSAXE"

#End Region

#Region " Gestion du Type de ligne "

    ' Commande - SSAXE
    ' Charge le Type de ligne pour les axes
    <CommandMethod(SSDEFLTAXE)> _
    Public Sub SetSSAxe()
        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' Charge le Type de ligne pour les axes au chainage
        If CsLineType.ExistLineType(AcCommands.SSDEFLTAXE) = False Then CsLineType.LoadLineType(AcCommands.SSDEFLTAXE, "SELREVEL")

    End Sub

    ' Commande - SSLINETYPESET
    ' Details: Applique un type de ligne et son échelle aux objets sélectionnés
    <CommandMethod("SSLINETYPESET", CommandFlags.UsePickSet Or CommandFlags.Redraw)> _
    Public Sub LayerSetOn()

        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' Get the current database
        Dim acCurDb As Database
        ' SSLINETYPESET: with a pickfirst selection it asks for a linetype and a scale and applies
        ' both to every selected entity. Without one it only makes the linetype current and stores
        ' its name. Name and scale are kept under HKCU section SSLINETYPE as the next defaults.
        acCurDb = HostApplicationServices.WorkingDatabase

        ' Reference the Document object
        Dim objDoc As Document = Application.DocumentManager.MdiActiveDocument

        ' Reference the Editor object
        Dim ed As Editor
        ed = objDoc.Editor

        Try
            Dim LtName As String = ""       ' Nom du typeLigne
            Dim LtScale As Double = 1.0     ' Echelle du typeLingne
            Dim LtVariable As Boolean       ' Variable "True" si Nom du type de ligne est variable
            Dim LtID As ObjectId            ' Reference le nom du type de ligne
            Dim bCancel As Boolean          ' Variable "True" si la commande est annulée

            ' Saisie le Type de Ligne
            Dim oPrStr As PromptStringOptions = New PromptStringOptions(vbCrLf & "Nom du Type de ligne : ")
            oPrStr.AllowSpaces = True
            ' The default name is the last one stored, or SSAXE on first use.
            oPrStr.DefaultValue = GetRegSZ(RegRootKey.CurrentUser, REGNET_SECTION_SSLINETYPE, "DefLtName", SSDEFLTAXE, False)
            oPrStr.UseDefaultValue = True
            Dim oPrsR As PromptResult = ed.GetString(oPrStr)

            Select Case oPrsR.Status
                Case PromptStatus.Cancel, PromptStatus.Error
                    bCancel = True
                Case PromptStatus.OK
                    ' Controle si la réponse est conforme
                    LtName = oPrsR.StringResult.Replace("""", "").Trim
                    ' Under Option Compare Text this Select Case ignores case, so "l", "bylayer"
                    ' or "DuCalque" all map to ByLayer.
                    Select Case LtName
                        Case "L", "C", "BYLAYER", "_BYLAYER", "DUCALQUE", "_DUCALQUE"
                            ' The ByLayer and ByBlock pseudo-linetypes come straight from the
                            ' database ids and are never looked up or loaded. The name is
                            ' normalised, so for these inputs the registry stores DUCALQUE or
                            ' DUBLOC.
                            LtName = "DUCALQUE" : LtVariable = True : LtID = acCurDb.ByLayerLinetype
                        Case "B", "B", "BYBLOCK", "_BYBLOCK", "DUBLOC", "_DUBLOC"
                            LtName = "DUBLOC" : LtVariable = True : LtID = acCurDb.ByBlockLinetype
                        Case Else : LtVariable = False
                    End Select
            End Select

            ' Test si la commande a été annulée
            If bCancel = True Then Exit Sub

            ' Controle la validité du nom du type de ligne
            If LtName <> "" Then
                If LtVariable = False Then
                    ' Controle si le TL existe dans le dessin et charge si nécessaire
                    LtID = CsLineType.ExistLineType(LtName, False)
                    If LtID.IsValid = False Then
                        LtID = CsLineType.LoadLineType(LtName, "")
                        If LtID.IsValid = False Then
                            ' Le nom du type de ligne n'est pas trouvé,annule la commande
                            bCancel = True
                            ed.WriteMessage("Type de ligne : <" & LtName & "> Non Trouvé")
                        End If
                    End If
                End If
            Else
                ' Nom du type de ligne indefini,annule la commande
                ed.WriteMessage("*Error LtName*")
                bCancel = True
            End If

            ' Test si la commande a été annulée
            If bCancel = True Then Exit Sub

            ' Saisie La Selection
            Dim Res As PromptSelectionResult = ed.SelectImplied()
            ' SelectImplied returns Error when nothing was preselected. That is the no-selection
            ' path, and the scale prompt is not shown then.
            If Res.Status = PromptStatus.Error Then
                CsLineType.SetCurLineTypeId(LtID)
                SetRegSZ(RegRootKey.CurrentUser, REGNET_SECTION_SSLINETYPE, "DefLtName", LtName, False)
            End If

            If Res.Status = PromptStatus.OK Then
                ' Saisie l'echelle du Type de ligne
                Dim oPrDbe As PromptDoubleOptions = New PromptDoubleOptions(vbCrLf & "Echelle du Type de ligne: ")
                oPrDbe.DefaultValue = GetRegDouble(RegRootKey.CurrentUser, REGNET_SECTION_SSLINETYPE, "DefLtScale", 1.0, False)
                oPrDbe.UseDefaultValue = True
                ' Zero and negative scales are refused by the prompt, so the stored DefLtScale is
                ' always positive.
                oPrDbe.AllowZero = False
                oPrDbe.AllowNegative = False
                oPrDbe.AllowNone = True
                Dim oPrDbr As PromptDoubleResult = ed.GetDouble(oPrDbe)

                ' Any status other than OK, Cancel or Error leaves LtScale at 1.0.
                Select Case oPrDbr.Status
                    Case PromptStatus.Cancel, PromptStatus.Error
                        bCancel = True
                    Case PromptStatus.OK
                        LtScale = oPrDbr.Value
                End Select

                ' Test si la commande a été annulée
                If bCancel = True Then Exit Sub

                ' Methode "Start-end an new transection"
                Dim myTr As Transaction = objDoc.TransactionManager.StartTransaction()
                Try
                    ' All entities change in one transaction. An exception on any of them aborts
                    ' it, so either every selected entity gets the linetype and scale or none
                    ' does.
                    For Each SSetObjId As ObjectId In Res.Value.GetObjectIds()
                        Dim oEnt As Entity = myTr.GetObject(SSetObjId, OpenMode.ForWrite)
                        oEnt.LinetypeId = LtID
                        oEnt.LinetypeScale = LtScale
                    Next
                    myTr.Commit()

                    ' Sauvegarde les settings
                    SetRegSZ(RegRootKey.CurrentUser, REGNET_SECTION_SSLINETYPE, "DefLtName", LtName, False)
                    ' The defaults are stored only after a successful commit.
                    SetRegDouble(RegRootKey.CurrentUser, REGNET_SECTION_SSLINETYPE, "DefLtScale", LtScale, False)
                Catch ex As Runtime.Exception
                    ed.WriteMessage(ex.Message)
                    myTr.Abort()
                End Try

            End If

        ' Gestion des erreurs
        Catch ex As Runtime.Exception
            ed.WriteMessage(ex.Message)
        End Try

    End Sub

#End Region

#Region " Gestion UniteBlock "

    ' Commande - SSETBLOCKUNIT
    ' Details: Seléctionne la Définition de block qui référence le block préselectionné
    '          Set the block definition linked to the pre-selected block, to units to meter
    <CommandMethod("SSETBLOCKUNIT")> _
    Public Shared Sub CmdSetBlockUnit()

        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' Get the current document and database,and start a transaction
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        ' SSETBLOCKUNIT: sets the units of the block definition behind one picked reference to
        ' meters. Cancelling, or picking something that is not a block reference, still commits
        ' the empty transaction.
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = acDoc.Editor
        Dim Trans As Transaction = acCurDb.TransactionManager.StartTransaction()
        Using Trans
            Try
                ' 1 - Pick Block
                Dim PromptOptions = New PromptEntityOptions("Sélectionnez un bloc : ")
                Dim Res As PromptEntityResult = ed.GetEntity(PromptOptions)

                If Res.Status = PromptStatus.OK Then
                    Dim Entit As Entity = Trans.GetObject(Res.ObjectId, OpenMode.ForWrite, False)
                    If TypeOf Entit Is BlockReference Then
                        Dim Block As BlockReference = Entit
                        ' A name that still starts with "*" here belongs to an anonymous
                        ' definition, and the test below leaves it unchanged.
                        Dim BlockName As String = CsBlocks.GetEffectiveName(Trans, Block)

                        ' Get the block table record

                        If BlockName.StartsWith("*") = False Then
                            Dim BlckTbl = CType(Trans.GetObject(acCurDb.BlockTableId, OpenMode.ForRead), BlockTable)

                            ' Step through the block table to get the block name
                            For Each objID As ObjectId In BlckTbl
                                ' The whole table is scanned and matched by name. Under Option
                                ' Compare Text the match ignores case.
                                Dim objBlcTblRcd As BlockTableRecord = Trans.GetObject(objID, OpenMode.ForWrite, False)
                                If objBlcTblRcd.Name = BlockName Then
                                    ' Set the block units value to meters
                                    ed.WriteMessage(vbCrLf & "Bloc Name : " & objBlcTblRcd.Name & vbCrLf & "Bloc Unit = " & objBlcTblRcd.Units.ToString())
                                    ' Only the Units property changes here. No geometry is
                                    ' rescaled.
                                    objBlcTblRcd.Units = UnitsValue.Meters
                                    ed.WriteMessage(vbCrLf & "New Bloc Unit = " & objBlcTblRcd.Units.ToString() & vbCrLf)
                                End If
                            Next

                        End If

                    End If
                End If

                Trans.Commit()

            Catch ex As Runtime.Exception
                ed.WriteMessage("Error SetBlockUnit")
                Trans.Abort()
            End Try
        End Using

    End Sub

    ' Commande - SSETBLOCKSUNIT
    ' Details: Set all block definitions to units to millimeters
    <CommandMethod("SSETBLOCKSUNIT")> _
    Public Shared Sub CmdSetBlocksUnit()

        ' SSETBLOCKSUNIT: sets every block definition to millimetres through
        ' CsSymCommun.SetBlockUnit, then regenerates the display.
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        ' Set all block definitions to units to millimeters
        Call CsSymCommun.SetBlockUnit(UnitsValue.Millimeters, True)
        Ed.Regen()

    End Sub

#End Region

#Region " Gestion SSFILLET "

    ' Commande - SSFILETPOLYLINE
    ' Details: Raccorde les sommets des polylignes sélectionnées
    <CommandMethod("SSFILETPOLYLINE", CommandFlags.UsePickSet Or CommandFlags.Redraw)> _
    Public Shared Sub CmdFiletPolyline()

        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' Reference the Editor object
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' SSFILETPOLYLINE: fillets each selected polyline with one radius by running FILLET's
        ' polyline option per entity. It takes the pickfirst set when there is one, otherwise it
        ' asks for a selection.
        Try
            ' Reference la valeur du rayon de la Polyline
            Dim Rayon As Double

            ' Saisie La Selection
            Dim SelSet As PromptSelectionResult = ed.SelectImplied()
            If SelSet.Status = PromptStatus.Error Then
                Dim oPrSo As PromptSelectionOptions = New PromptSelectionOptions()
                oPrSo.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                SelSet = ed.GetSelection(oPrSo)
            Else
                ' Supprime la selection Implicite
                Dim gIds As ObjectId() = Nothing
                ' Once SelSet holds the pickfirst ids, the implied selection is cleared so it is
                ' not left active while FILLET runs.
                ed.SetImpliedSelection(gIds)
            End If

            If SelSet.Status = PromptStatus.OK Then
                ' Saisie l'echnelle du Filet
                Dim oPrDr As PromptDoubleOptions = New PromptDoubleOptions(vbCrLf & "Rayon :")
                ' The radius default is stored under SSPOLYLINE\DefRacPolyline, shared with
                ' SSRACPOLYLINE. 50 is used when nothing is stored.
                oPrDr.DefaultValue = GetRegDouble(RegRootKey.CurrentUser, "SSPOLYLINE", "DefRacPolyline", 50, False)
                oPrDr.UseDefaultValue = True
                ' Zero is accepted and passed to FILLETRAD as is. Negative radii are refused by
                ' the prompt.
                oPrDr.AllowZero = True
                oPrDr.AllowNegative = False
                oPrDr.AllowNone = True
                Dim oRdbr As PromptDoubleResult = ed.GetDouble(oPrDr)

                Select Case oRdbr.Status
                    Case PromptStatus.OK
                        ' Recupère la valeur du Rayon de filet
                        Rayon = oRdbr.Value

                        ' Lance le Filet de la ou des polylignes
                        Dim DefaultRayonSv As Double = CDbl(Application.GetSystemVariable("FILLETRAD"))
                        Application.SetSystemVariable("FILLETRAD", Rayon)
                        Dim CurrentSSet As SelectionSet = SelSet.Value

                        ' Execute la commande Filet
                        Try
                            For Each EntId As ObjectId In CurrentSSet.GetObjectIds
                                ' Editor.Command runs synchronously, so each FILLET finishes before
                                ' the next id is passed.
                                Try
                                    ed.Command("_FILLET", "P", EntId)
                                Catch exF As System.Exception
                                    ed.WriteMessage(vbCrLf & exF.Message)
                                End Try
                            Next
                        Finally
                            ' Set la valeur par default avant tout modif.
                            Application.SetSystemVariable("FILLETRAD", DefaultRayonSv)
                        End Try

                        ' Sauvegarde les settings
                        SetRegDouble(RegRootKey.CurrentUser, "SSPOLYLINE", "DefRacPolyline", Rayon, False)

                End Select

            End If

        ' Gestion des erreurs
        Catch ex As Runtime.Exception
            ed.WriteMessage(ex.Message)
        End Try

    End Sub

#End Region

#Region " Gestion SSPAN "

    ' Commande - SSLISTPAN
    ' Details: List tous les panneaux d'informations se trouvant dans la barre d'état.
    <CommandMethod("SSLISTPAN")> _
    Public Shared Sub CmdLstPan()

        ' Reference the Editor object
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' SSLISTPAN lists every status bar pane that has text. Panes are found by their Text, the
        ' same "LY" and "XREF_LY" texts MajLayerIsolPan uses.
        Try
            ' Recupère tout les panneaux de la barre d'état
            Dim PaneCol As PaneCollection = Application.StatusBar.Panes

            For Each Pane As Pane In PaneCol
                ' Panes with empty text are not listed but still go through the style checks
                ' below.
                If Pane.Text <> String.Empty Then ed.WriteMessage(vbCrLf & "Text: " & Pane.Text & "  ToolTipText: " & Pane.ToolTipText)
                ' Modifie le Style de la Pane du Panneau
                If Pane.Text = "LY" Then Pane.Style = PaneStyles.ShowInApplicationStatusBar
                If Pane.Text = "XREF_LY" Then Pane.Style = PaneStyles.ShowInApplicationStatusBar
            Next

        Catch ex As Runtime.Exception
            ed.WriteMessage(vbCrLf & "*Error SSLISTPAN*")
        End Try

    End Sub

#End Region

#Region " Gestion CadNorme "

    ' Commande - SSCTRLCADNORM
    ' Details: Contrôle les calques du dessin avec les alias trouvés dans CadNorm
    <CommandMethod("SSCTRLCADNORM")> _
    Public Shared Sub CmdCtrlCadNorm()

        ' Reference the Editor object
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        ' Nothing happens when DwgDataSetCadNorm is Nothing or holds no alias rows.
        If Not DwgDataSetCadNorm Is Nothing Then
            If DwgDataSetCadNorm.CadNorm_Alias.Count <= 0 Then Exit Sub

            ' Controle les calques CadNorm
            ed.WriteMessage(vbCrLf & "Contrôle les calques CadNorm...")
            Dim NoMatch As Boolean = False
            ' The synchronisation question is asked only when GetLayersNoMatch reports layers that
            ' differ from CadNorm.
            If CsAcCadNormes.GetLayersNoMatch(NoMatch, False) = True Then
                Select Case MessageBox.Show("Des calques n'ont pas les mêmes propriétés que ceux inscrit dans CadNorm !." & vbCrLf & "Voulez-vous synchroniser les calques du dessin avec les Alias de CadNorm ?.", "Contrôle les calques CadNorm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    Case System.Windows.Forms.DialogResult.Yes
                        ' Lance la synchronisation des calques
                        ed.WriteMessage(vbCrLf & "Veuillez patientez, synchronisation des calques avec CadNorm...")
                        CsAcCadNormes.SyncDbLayersCadNorm()
                    Case System.Windows.Forms.DialogResult.No
                End Select
            End If
            ed.WriteMessage(vbCrLf)
        End If
    End Sub

    ' Commande - SSMAJLAYERSFROMCADNORM
    ' Details: Mise à jour des couleurs ,types de lignes etc... pour les Calques ayant un ALIAS connu par CadNorm
    <CommandMethod("SSMAJLAYERSFROMCADNORM")> _
    Public Shared Sub CmdMajLayersFromCadNorm()

        ' Reference the Editor object
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        If Not DwgDataSetCadNorm Is Nothing Then
            If DwgDataSetCadNorm.CadNorm_Alias.Count > 0 Then
                ' Controle les calques CadNorm
                ed.WriteMessage(vbCrLf & "Contrôle les propriétés des calques avec CadNorm ...")
                Dim LcCadNorm As LayerColl = CreateCadNormLayerColl(DwgDataSetCadNorm.CadNorm_Alias)            ' Liste des alias inscrit dans CadNorm
                Dim LcDwg As LayerColl = CsLayers.LstLayers(False, False)                                       ' Liste des calques dans le dessin
                ' LayersNoMatch runs first with False only to count the differing layers, and the
                ' same call with True applies the changes. The count reported afterwards is this
                ' first count, and zero differences skip both questions.
                Dim NbCalques As Integer = LayersNoMatch(LcCadNorm, LcDwg, False).Count                         ' Des calques n'ont pas les memes propriétés

                ' Demande de mettre à jour les calques
                If NbCalques = 1 Then
                    Select Case MessageBox.Show(NbCalques.ToString & " calque n'a pas les mêmes propriétés que celui inscrit dans CadNorm !." & vbCrLf & "Voulez-vous mettre à jour le calque du dessin avec l'Alias de CadNorm ?.", "Met à jour les calques avec CadNorm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                        Case System.Windows.Forms.DialogResult.Yes
                            ' Met à jour d'un calque
                            ed.WriteMessage(vbCrLf & "Veuillez patientez, mise à jour des calques avec CadNorm...")
                            LayersNoMatch(LcCadNorm, LcDwg, True)
                            ed.WriteMessage(vbCrLf & NbCalques.ToString & " calque(s) mise à jour...")
                        Case System.Windows.Forms.DialogResult.No
                    End Select
                End If

                ' Demande de mettre à jour les calques
                If NbCalques > 1 Then
                    Select Case MessageBox.Show(NbCalques.ToString & " calques n'ont pas les mêmes propriétés que ceux inscrit dans CadNorm !." & vbCrLf & "Voulez-vous mettre à jour les calques du dessin avec les Alias de CadNorm ?.", "Met à jour les calques avec CadNorm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                        Case System.Windows.Forms.DialogResult.Yes
                            ' Met à jour des calques
                            ed.WriteMessage(vbCrLf & "Veuillez patientez, mise à jour des calques avec CadNorm...")
                            LayersNoMatch(LcCadNorm, LcDwg, True)
                            ed.WriteMessage(vbCrLf & NbCalques.ToString & " calque(s) mise à jour...")
                        Case System.Windows.Forms.DialogResult.No
                    End Select
                End If

            End If
            ed.WriteMessage(vbCrLf)
        End If
    End Sub

    ' Commande - SSYNCLAYERSCADNORM
    ' Details: Synchronise les alias des calques du dessin avec CadNorm
    <CommandMethod("SSYNCLAYERSCADNORM")> _
    Public Shared Sub CmdSyncLayersCadNorm()

        ' Reference the Editor object
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' Synchronisationn des alias des calques du dessin avec CadNorm
        Select Case MessageBox.Show("Voulez-vous synchroniser les calques du dessin avec les Alias de CadNorm ?.", "Synchronisation", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Case System.Windows.Forms.DialogResult.Yes
                ' Lance la synchronisation des calques
                ed.WriteMessage(vbCrLf & "Veuillez patientez, synchronisation des calques avec CadNorm...")
                ' SyncDbLayersCadNorm returns the number of aliases added, and it is shown as is,
                ' including 0.
                Dim AliasAdd As Integer = SyncDbLayersCadNorm()
                ed.WriteMessage(vbCrLf & AliasAdd.ToString & " Alias additionné(s)...")

            Case System.Windows.Forms.DialogResult.No
        End Select
    End Sub

    ' Commande - SSLSTCADNORM
    ' Details: Liste les calques CadNorm
    <CommandMethod("SSLSTCADNORM")> _
    Public Shared Sub CmdLstCadNorm()

        ' Reference the Editor object
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        If DwgDataSetCadNorm Is Nothing Then Exit Sub
        Dim DtCadNorm As DsAcCadNorm.CadNorm_AliasDataTable = DwgDataSetCadNorm.CadNorm_Alias
        ' An empty alias table triggers LoadDwgDatasCadNorm. The table is then read again from
        ' DwgDataSetCadNorm, so the count reflects what the load put there.
        If DtCadNorm.Rows.Count = 0 Then
            LoadDwgDatasCadNorm(True)
            DtCadNorm = DwgDataSetCadNorm.CadNorm_Alias
        End If
        ed.WriteMessage(vbCrLf & "Liste Cadnorm : " & DtCadNorm.Rows.Count.ToString)


    End Sub

    ' Commande - SSCADNORM
    ' Details: Affiche la fenêtre CadNorm pour gérer les calques et alias
    <CommandMethod("SSCADNORM")> _
    Public Sub CmdCadNorm()
        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' SSCADNORM: the CadNorm form is created once and reused until it is closed. The
        ' FormClosed handler clears ObjAwCadNorm so the next call builds a new one.
        If ObjAwCadNorm Is Nothing Then
            ObjAwCadNorm = New CFCadNorm
            AddHandler ObjAwCadNorm.FormClosed, AddressOf Me.CFCadNorm_Closed
        End If
        Try
            With ObjAwCadNorm
                ' Declaration des variables de la classe CFCadNorm
                .FormShowMode = frmShowMode.Dialog
                ' The licence type decides only whether DataConnection is assigned. DataType is
                ' overwritten just below with ObjAcDatasServer.DataType, so the server's value
                ' always wins.
                If m_TypeLicence = TypeLicence.sDotNetRuntime Then
                    .DataType = sTypeDatas.Xml
                    .DataSetDb = ObjAcDatasServer.DataSetCadNorm
                Else
                    .DataType = sTypeDatas.OleDb
                    .DataSetDb = ObjAcDatasServer.DataSetCadNorm : .DataConnection = ObjAcDatasServer.Connection
                End If
                .DataType = ObjAcDatasServer.DataType
                .DataSetDwg = DwgDataSetCadNorm
                .DataXmlFile = ObjAcDatasServer.AcCadNormDataXmlFile
                .VersionDataBase = ObjAcDatasServer.VersionDataBase
                .DefaultPreFixLayer = GetRegSZ(RegRootKey.CurrentUser, "SSCADNORM", "DefaultPreFixLayer", String.Empty, False)
                ' The drawing prefix comes from the drawing variable DwgPrefix, the same key
                ' SetDwgVariable writes.
                .DwgPreFixLayer = CsXrdVariable.DwgGetVar(Of String)("DwgPrefix", String.Empty)
                ' Remplie la collection
                .LayerColl = CsLayers.LstLayers(False, False)
                ' The owner ident format follows the HKCU Licence\SELREVEL FormatWithSpace flag,
                ' which is True when absent.
                .OwnerIdent = AcLicenceManager.GetIdent(GetXRegBOOL(RegRootKey.CurrentUser, "Licence\SELREVEL", "FormatWithSpace", True))
            End With

            ' ShowModalDialog shows the form modally under AutoCAD's main window. DataUpdated,
            ' Appliquer and the other events are raised while it is open.
            Application.ShowModalDialog(ObjAwCadNorm)

        Catch ex As Runtime.Exception
            MessageBox.Show("Une erreur c'est produite lors de l'initialisation de CadNorm !." & vbCrLf & ex.Message, "SSCADNORM", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Clears the Shared reference, so the Handles links are dropped together with the closed form.
    ''' </summary>
    Private Sub CFCadNorm_Closed(sender As Object, e As EventArgs)
        ObjAwCadNorm = Nothing
    End Sub

    ' Gestion de l'evenement DataUpdated pour la table changé
    Private Shared Sub ObjAwCadNorm_DataUpdated(sender As Object, e As UpdateDataEndEventArgs) Handles ObjAwCadNorm.DataUpdated
        ' Merges the form's changes into the server dataset and writes them to the OleDb database
        ' or the XML file. The added, deleted and modified counts are then copied back into e so
        ' the form can report them.
        Dim ErrSys As UpdateDataEndStatus = Nothing
        Try
            Select Case ObjAcDatasServer.DataType
                Case sTypeDatas.OleDb
                    ' Mise à jour de la Base de donnée via OleDB
                    ObjAcDatasServer.DataSetCadNorm.Merge(e.DataSetChange)
                    ErrSys = ObjAcDatasServer.UpdateDb_CadNorm()
                Case sTypeDatas.Xml
                    ' Mise à jour du fichier Xml via StreamWrite
                    ObjAcDatasServer.DataSetCadNorm.Merge(e.DataSetChange)
                    ErrSys = ObjAcDatasServer.UpdateXml_CadNorm()
                ' With sNone nothing is merged or written, and ErrSys keeps its initial value.
                Case sTypeDatas.None
                    ' Aucune Action
            End Select

            If ErrSys.UpdateError = True Then e.UpdateError = True Else e.UpdateError = False
            e.DatasAdded = ErrSys.DatasAdded
            e.DatasDeleted = ErrSys.DatasDeleted
            e.DatasModified = ErrSys.DatasModified

        Catch EcException As ConstraintException
            ' A ConstraintException is reported, then ObjAcDatasServer.ControlConstraints runs on
            ' the CadNorm dataset.
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de CadNorm !." & vbCrLf & EcException.Message, "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.UpdateError = True
            ObjAcDatasServer.ControlConstraints(ObjAcDatasServer.DataSetCadNorm)
        Catch ex As Runtime.Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de CadNorm !." & vbCrLf & ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.UpdateError = True
        End Try

    End Sub

    ' Gestion de l'evenement Appliquer les données
    Private Shared Sub ObjAwCadNorm_Appliquer(ByVal sender As Object, ByRef MajLayerSucess As Boolean) Handles ObjAwCadNorm.Appliquer
        ' Reference the Editor object
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        ' Runs when the form applies its edits. The drawing's alias changes are stored first, then
        ' the drawing layers are brought in line with them.
        Try
            Dim ObjCadNorm As CFCadNorm = sender
            If Not ObjCadNorm.DataSetDwg Is Nothing Then
                If ObjCadNorm.DataSetDwg.HasChanges Then
                    ' Mise à jour des données alias du dessin
                    Dim DtDwg As DataTable = ObjCadNorm.DataSetDwg.CadNorm_Alias.GetChanges
                    If Not DtDwg Is Nothing Then
                        DtDwg.Select("", "", DataViewRowState.Added)
                        DtDwg.Select("", "", DataViewRowState.ModifiedCurrent)
                        DtDwg.Select("", "", DataViewRowState.Deleted)
                        ' Sauvegarde les Modifications
                        ObjCadNormXrd.WriteXrdCadNorm(ObjCadNorm.DataSetDwg)

                        ' Controle des calques inscrits dans CadNorm
                        Dim LcCadNorm As LayerColl = CreateCadNormLayerColl(ObjCadNorm.DataSetDwg.CadNorm_Alias)    ' Liste des alias inscrit dans CadNorm
                        ' The reference list comes from the form's just-edited dataset, not from
                        ' DwgDataSetCadNorm.
                        Dim LcDwg As LayerColl = CsLayers.LstLayers(False, False)                                   ' Liste des calques dans le dessin
                        ' Counting pass first. The apply pass runs only when at least one layer
                        ' differs.
                        Dim NbCalques As Integer = LayersNoMatch(LcCadNorm, LcDwg, False).Count                     ' Des calques n'ont pas les memes propriétés

                        If NbCalques > 0 Then
                            ' Met à jour les calques
                            ed.WriteMessage(vbCrLf & "Veuillez patientez, mise à jour des calques avec CadNorm...")
                            LayersNoMatch(LcCadNorm, LcDwg, True)
                            ed.WriteMessage(vbCrLf & NbCalques.ToString & " calque(s) mise à jour...")
                        End If
                    End If
                End If
            End If

            ObjCadNorm = Nothing
            MajLayerSucess = True

        Catch ex As Runtime.Exception
            MessageBox.Show("Erreur Mise à jour des Calques !." & vbCrLf & ex.Message, "Mise à jour des Calques", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Gestion de l'evenement BtnTypeLine - Nom du type de ligne
    Private Shared Sub ObjAwCadNorm_BtnTypeLine(ByVal sender As Object, ByRef LineTypeName As String) Handles ObjAwCadNorm.BtnTypeLine
        ' Opens AutoCAD's linetype dialog without ByBlock and ByLayer and pushes the chosen name
        ' into the form, if the form is still open.
        Dim LinetypeDia As New LinetypeDialog
        LinetypeDia.IncludeByBlockByLayer = False
        LinetypeDia.ShowDialog()
        If ObjAwCadNorm IsNot Nothing Then ObjAwCadNorm.LineTypeName = CsLineType.GetLineTypeName(LinetypeDia.Linetype)
    End Sub

    ' Gestion de l'evenement PurgeDwgAlias - Purge le Dwg des Alias non utilisés par CadNorm
    Private Shared Sub ObjAwCadNorm_PurgeDwgAlias(ByVal sender As Object, ByRef AliasDeleted As Integer) Handles ObjAwCadNorm.PurgeDwgAlias
        ' The form's drawing data is refreshed only when at least one alias was removed.
        AliasDeleted = PurgeDwgAlias()
        If AliasDeleted > 0 Then ObjAwCadNorm.RefreshDwgData(DwgDataSetCadNorm, False)
    End Sub

    ' Gestion de l'evenement SetSelectedAlias - Additionne les alias selectionnés dans le dessin
    Private Shared Sub ObjAwCadNorm_SetSelectedAlias(ByVal sender As Object, ByVal SelectedLayerColl As LayerColl) Handles ObjAwCadNorm.SetSelectedAlias
        ' Additionne les alias selectionnés dans le dessin
        If SelectedLayerColl.Count > 0 Then
            For Each ObjLayer As LayerItem In SelectedLayerColl
                CsLayers.CreateLayer(ObjLayer, False, True)
            Next
        End If
    End Sub

    ' Gestion de l'evenement GetDwgVariable - Preselection du prefix pour les calques,on utilise la variable DWG:DwgPreFix (Valeur du prefix des alias dans le Dwg)
    Private Shared Sub ObjCadNorm_GetDwgVariable(ByVal sender As Object, ByVal Value As String) Handles ObjAwCadNorm.GetDwgVariable
        Value = CsXrdVariable.DwgGetVar(Of String)("DwgPrefix", String.Empty)
    End Sub

    ' Gestion de l'evenement SetDwgVariable - Enregistre la variable DWG:DwgPreFix (Valeur du prefix des alias dans le Dwg)
    Private Shared Sub ObjCadNorm_SetDwgVariable(ByVal sender As Object, ByVal Value As String) Handles ObjAwCadNorm.SetDwgVariable
        ' Stored in the drawing variable DwgPrefix, the same key CmdCadNorm reads for
        ' DwgPreFixLayer.
        CsXrdVariable.DwgSetVar("DwgPrefix", Value)
    End Sub

#End Region

#Region " Gestion SSLayers "

    ' Commande - SSRENAMELAYERS
    ' Details: Affiche le dialogue de contrôle des calques
    <CommandMethod("SSRENAMELAYERS", CommandFlags.Redraw)> _
    Public Shared Sub CmdRenameSSLayers()

        Dim ObjAcCtrlLayers As New CFAcCtrlLayers

        ' DoEvents lets pending Windows messages run before the modal form opens.
        System.Windows.Forms.Application.DoEvents()
        ObjAcCtrlLayers.ShowDialog()
        ObjAcCtrlLayers.Dispose()

    End Sub

#End Region

#Region " Gestion Layout "

    ' Commande - SSNEWDEFAUTLAYOUT
    ' Details: Recrée la présentation par défaut
    <CommandMethod("SSNEWDEFAUTLAYOUT")> _
    Public Shared Sub CmdNewLayout()
        ' Recree la presentation par default
        CsLayouts.NewDefautLayout(True)
    End Sub

    ' Commande - SSERASELAYOUTS
    ' Details: Efface toutes les Layouts du dessin sauf Model
    <CommandMethod("SSERASELAYOUTS", CommandFlags.Redraw)> _
    Public Shared Sub CmdEraseAllLayouts()

        ' Efface raz le nom des layouts existants dans le dessin sauf model
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        ' SSERASELAYOUTS: after confirmation, recreates the default layout and erases the others.
        Dim ed As Editor = acDoc.Editor
        Dim acCurDb As Database = acDoc.Database
        Dim acLyMgr = LayoutManager.Current

        ' Mis a jour de la nouvelle layout par default
        Dim LayOutName As String = String.Empty

        ' No is the default button, so Enter keeps the layouts.
        Select Case MessageBox.Show("Voulez-vous vraiment supprimer toutes les présentations ?.", "Supprimer les présentations", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            Case System.Windows.Forms.DialogResult.Yes

                Try
                    ' Model space is made current before any layout is created or erased, so none
                    ' of the layouts about to go is current. EraseLayouts runs only when
                    ' NewDefautLayout returned a name, so the layouts are kept if no default
                    ' layout was made.
                    acLyMgr.CurrentLayout = "Model"

                    ' Recree la presentation par default
                    LayOutName = CsLayouts.NewDefautLayout(False)

                    ' Efface toutes les Layouts sauf Model
                    If LayOutName <> String.Empty Then Call CsLayouts.EraseLayouts(NotLayoutsNames, False)

                    ' Regene
                    ed.Regen()

                Catch ex As Runtime.Exception
                    MessageBox.Show("Erreur lors de la suppression de présentations !." & vbCrLf & ex.Message, "SSERASELAYOUTS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case System.Windows.Forms.DialogResult.No

        End Select

    End Sub

#End Region

#Region " Gestion Converter Layers "

    ' Commande - SSLAYERSCONVERTER
    <CommandMethod("SSLAYERSCONVERTER")> _
    Public Sub CmdLayersConverter()
        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' SSLAYERSCONVERTER: same create-once and clear-on-close pattern as SSCADNORM.
        If ObjAcLayersConverter Is Nothing Then
            ObjAcLayersConverter = New CFAcLayersConverter
            AddHandler ObjAcLayersConverter.FormClosed, AddressOf Me.CFAcLayersConverter_Closed
        End If
        Try
            ' As in SSCADNORM, the licence branch only decides whether DataConnection is set.
            ' DataType is then taken from ObjAcDatasServer.
            With ObjAcLayersConverter
                ' Declaration des variables de la classe CFAcLayersConverter
                If m_TypeLicence = TypeLicence.sDotNetRuntime Then
                    .DataType = sTypeDatas.Xml
                    .DataSetDatas = ObjAcDatasServer.DataSetLyConvert
                    .DataSetCadNorm = ObjAcDatasServer.DataSetCadNorm
                Else
                    .DataType = sTypeDatas.OleDb
                    .DataSetDatas = ObjAcDatasServer.DataSetLyConvert
                    .DataSetCadNorm = ObjAcDatasServer.DataSetCadNorm : .DataConnection = ObjAcDatasServer.Connection
                End If
                .DataType = ObjAcDatasServer.DataType
                .DataXmlFile = ObjAcDatasServer.AcLyConvertDataXmlFile
                .VersionDataBase = ObjAcDatasServer.VersionDataBase

                ' Remplie la collection
                .LayerColl = CsLayers.LstLayers(False, False)
                .ShowModeAc = True
                .OwnerIdent = AcLicenceManager.GetIdent(GetXRegBOOL(RegRootKey.CurrentUser, "Licence\SELREVEL", "FormatWithSpace", True))
            End With

            Select Case Application.ShowModalDialog(ObjAcLayersConverter)
                Case System.Windows.Forms.DialogResult.None
                Case System.Windows.Forms.DialogResult.OK
                Case System.Windows.Forms.DialogResult.Cancel
                Case System.Windows.Forms.DialogResult.Abort
            End Select
        Catch ex As Runtime.Exception
            MessageBox.Show("Erreur Convertion de Calques !." & vbCrLf & ex.Message, "Convertion de Calques", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub CFAcLayersConverter_Closed(sender As Object, e As EventArgs)
        ObjAcLayersConverter = Nothing
    End Sub

    ' Gestion de l'evenement DataUpdated pour la table changé
    Private Shared Sub ObjAcLayersConverter_DataUpdated(sender As Object, e As UpdateDataEndEventArgs) Handles ObjAcLayersConverter.DataUpdated
        ' Same merge-then-write sequence as the CadNorm handler, for the layer conversion lists.
        Dim ErrSys As UpdateDataEndStatus = Nothing
        Try
            Select Case ObjAcDatasServer.DataType
                Case sTypeDatas.OleDb
                    ' Mise à jour de la Base de donnée via OleDB
                    ObjAcDatasServer.DataSetLyConvert.Merge(e.DataSetChange)
                    ErrSys = ObjAcDatasServer.UpdateDb_LyConvert()
                Case sTypeDatas.Xml
                    ' Mise à jour du fichier Xml via StreamWrite
                    ObjAcDatasServer.DataSetLyConvert.Merge(e.DataSetChange)
                    ErrSys = ObjAcDatasServer.UpdateXml_LyConvert()
                Case sTypeDatas.None
                    ' Aucune Action
            End Select

            If ErrSys.UpdateError = True Then e.UpdateError = True Else e.UpdateError = False
            e.DatasAdded = ErrSys.DatasAdded
            e.DatasDeleted = ErrSys.DatasDeleted
            e.DatasModified = ErrSys.DatasModified

        Catch EcException As ConstraintException
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de LayerConverter !." & vbCrLf & EcException.Message, "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ObjAcDatasServer.ControlConstraints(ObjAcDatasServer.DataSetLyConvert)
            e.UpdateError = True
        Catch ex As Runtime.Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de LayerConverter !." & vbCrLf & ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.UpdateError = True
        End Try

    End Sub

    ' Gestion de l'evenement Appliquer les données
    Private Shared Sub ObjAcLayersConverter_Appliquer(ByVal sender As Object, ByRef MajLayerSucess As Boolean) Handles ObjAcLayersConverter.Appliquer
        ' Reference the Editor object
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' Applies the conversion list. It renames layers, may update their properties, moves
        ' entities and block contents onto the new layers, may purge, then resyncs the CadNorm
        ' aliases.
        Try
            Dim ObjCF As CFAcLayersConverter = sender
            ' IsMajLayer is True without a question when the form's MajLayers is set. Otherwise
            ' the user decides.
            Dim IsMajLayer As Boolean       ' .net reference ,Active la modification des Calques deja existants
            With ObjCF
                ' Test si il y a des modifications
                If ObjCF.MajLayers = True Then
                    IsMajLayer = True
                Else
                    Select Case MessageBox.Show("Voulez-vous actualiser les couleurs, Types de lignes etc... des Calques existants ?.", "Actualise/Mise à jour des Calques", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        Case System.Windows.Forms.DialogResult.Yes
                            IsMajLayer = True
                        Case System.Windows.Forms.DialogResult.No
                    End Select
                End If

                Dim AcadColl As LayerColl = .LayerCollToConvert
                ' Rename les calques
                For Each LyItem As LayerItem In AcadColl
                    ' Option Compare Text makes these comparisons ignore case, so a rename that
                    ' only changes letter case (for example "Murs" to "MURS") fails the <> test
                    ' and is skipped. A rename also needs a target name that does not exist yet.
                    If Not CsLayers.ExistLayer(LyItem.LayerNewName) And LyItem.LayerNewName <> LyItem.LayerName Then
                        ' Layer "0" cannot be renamed in AutoCAD, and "0" and "ASHADE" are never
                        ' renamed here. An empty new name is skipped too.
                        If LyItem.LayerNewName <> String.Empty And LyItem.LayerName <> "0" And LyItem.LayerName <> "ASHADE" Then
                            CsLayers.LayerRename(LyItem.LayerName, LyItem.LayerNewName)
                            ' LayerName takes the new name, so the property, entity and block
                            ' steps below work on the renamed layer.
                            LyItem.LayerName = LyItem.LayerNewName
                        End If
                    End If
                Next

                ' Nothing below runs for an empty list. Layer 0 is made current first, so no layer
                ' in the list is current while it is changed or purged.
                If AcadColl.Count > 0 Then
                    ' Met à jour les calques du dessin ayant des propriétés CadNorm
                    CsLayers.SetCurLayerName("0")
                    If IsMajLayer = True Then CsLayers.MajLayers(AcadColl)

                    ' Entities are moved before block definitions are updated. Purging comes after
                    ' both, so layers emptied by the conversion can be removed.
                    Dim LyChange As Integer = CsLayers.SetAllEntLayerName(AcadColl)
                    ed.WriteMessage(vbCrLf & LyChange.ToString & " Entité(s) Modifié(s)...")
                    ed.UpdateScreen()

                    ' Remplace les calques dans les definitions d'objets
                    Dim BkChange As Integer = CsLayers.SetRefBlockLayerName(AcadColl)
                    ed.WriteMessage(vbCrLf & BkChange.ToString & " Définition de bloc(s) Modifié(s)...")
                    ed.Regen()

                    If ObjCF.PurgeLayers = True Then
                        ' Purge les calques
                        ed.WriteMessage(vbCrLf & "Purge les Calques...")
                        ed.UpdateScreen()
                        CsAcPurge.PurgeLayers()
                    End If
                    ed.WriteMessage(vbCrLf & "Synchronise les Calques de CadNorm...")
                    ed.UpdateScreen()
                    ' Aliases are synced after renaming and purging, so they follow the final
                    ' layer list.
                    Dim AliasAdd As Integer = CsAcCadNormes.SyncDbLayersCadNorm()
                    ed.WriteMessage(AliasAdd.ToString & " Calques Synchronisé(s)")
                    ed.UpdateScreen()

                End If

            End With

            ' LayerCollToConvert is read again for the count, which includes entries that were not
            ' renamed.
            ed.WriteMessage(vbCrLf & "Mise à jour de " & ObjCF.LayerCollToConvert.Count.ToString & " Calque(s)")
            ed.UpdateScreen()
            ed.Regen()

            ' Affiche la réussite de la mise à jour
            MessageBox.Show("la conversion de Calques c'est terminé avec succès...", "Convertion de Calques", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Runtime.Exception
            MessageBox.Show("Erreur Mise à jour des Calques !.", "Mise à jour des Calques", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ' Gestion de l'evenement BtnTypeLine - Nom du type de ligne
    Private Shared Sub ObjAcLayersConverter_BtnTypeLine(ByVal sender As Object, ByRef LineTypeName As String) Handles ObjAcLayersConverter.BtnTypeLine
        ' Unlike the CadNorm handler, this one also returns the name through the ByRef
        ' LineTypeName.
        Dim LinetypeDia As New LinetypeDialog
        LinetypeDia.IncludeByBlockByLayer = False
        LinetypeDia.ShowDialog()
        If ObjAcLayersConverter IsNot Nothing Then
            ObjAcLayersConverter.LineTypeName = CsLineType.GetLineTypeName(LinetypeDia.Linetype)
            LineTypeName = ObjAcLayersConverter.LineTypeName
        End If
    End Sub

    ' Commande - SSLAYERSET
    <CommandMethod("SSLAYERSET", CommandFlags.UsePickSet Or CommandFlags.Redraw)> _
    Public Shared Sub CmdLayerSet()

        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' Reference the Editor object
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' SSLAYERSET: sets a layer with the given name and colour index through
        ' CsLayers.SetLayerOn.
        Try
            Dim LyName As String = ""                   ' Nom du calque
            Dim LyColor As Short = 7                    ' Couleur du calque
            Dim bCancel As Boolean                      ' Variable "True" si la commande est annulée

            ' Saisie le nom du calque
            Dim OprsStr As PromptStringOptions = New PromptStringOptions(vbCrLf & "Nom du Calque : ")
            OprsStr.AllowSpaces = True
            Dim OprStr As PromptResult = ed.GetString(OprsStr)
            ' Cancelling the name prompt does not stop the command at once. The colour prompt is
            ' still shown, and bCancel is tested only after both.
            Select Case OprStr.Status
                Case PromptStatus.Cancel, PromptStatus.Error
                    bCancel = True
                Case PromptStatus.OK
                    ' An empty answer leaves LyName empty, and it is passed on as is.
                    LyName = OprStr.StringResult.Replace("""", "").Trim
            End Select

            ' Saisie de la couleur du calque
            Dim OPrsI As New PromptIntegerOptions(vbCrLf & "Couleur du Calque : ")
            OPrsI.DefaultValue = LyColor
            OPrsI.UseDefaultValue = True
            OPrsI.LowerLimit = 1
            OPrsI.UpperLimit = 255
            Dim SIRes As PromptIntegerResult = ed.GetInteger(OPrsI)
            Select Case SIRes.Status
                Case PromptStatus.Cancel, PromptStatus.Error
                    bCancel = True
                Case PromptStatus.OK
                    ' CShort throws an OverflowException for values outside -32768 to 32767. The
                    ' prompt limits the value to the layer colour range 1 to 255.
                    LyColor = CShort(SIRes.Value)
            End Select

            ' Test si la commande a été annulée
            If bCancel = True Then Exit Sub

            ' Application des propriétés du Calque
            CsLayers.SetLayerOn(LyName, LyColor, 256, LineWeight.ByLineWeightDefault, "Continuous")

        Catch ex As Runtime.Exception
            ed.WriteMessage(ex.Message)
        End Try

    End Sub

    ' Commande - SSLAYERSETALIAS
    <CommandMethod("SSLAYERSETALIAS", CommandFlags.UsePickSet Or CommandFlags.Redraw)> _
    Public Sub CmdLayerSetAlias()
        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' Reference the Editor object
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' SSLAYERSETALIAS: resolves an alias to a layer through GetAliasLayer and moves the
        ' preselected entities onto it with colour ByLayer. Without a preselection the layer is
        ' handed to SetLayerRef.
        Try
            Dim LyName As String = ""                       ' Nom du calque
            Dim bCancel As Boolean                          ' Variable "True" si la commande est annulée

            ' Type de Norme
            Dim TypeDefCN As TypeCadNorm = GetRegDWORD(RegRootKey.CurrentUser, "SSCADNORM", "TypeCadNorm", TypeCadNorm.Standard, False)
            Dim TypeKw As String = TypeDefCN.ToString

            ' Saisie le nom du calque
            Dim OprsStr As PromptStringOptions = New PromptStringOptions(vbCrLf & "Nom de l'Alias : ")
            OprsStr.AllowSpaces = True
            Dim OprStr As PromptResult = ed.GetString(OprsStr)
            Select Case OprStr.Status
                Case PromptStatus.Cancel, PromptStatus.Error
                    bCancel = True
                Case PromptStatus.OK
                    LyName = OprStr.StringResult.Replace("""", "").Trim
            End Select

            ' Saisie le type de Norme
            Dim OprKw = New PromptKeywordOptions(vbCrLf & "Type de Norme : ")
            With OprKw
                .Keywords.Add("Standard")
                .Keywords.Add("Cadnorm")
                .Keywords.Default = TypeKw
                .AllowNone = True
            End With
            OprStr = ed.GetKeywords(OprKw)
            Select Case OprStr.Status
                Case PromptStatus.Cancel, PromptStatus.Error
                    bCancel = True
                Case PromptStatus.OK
                    ' Keyword matching ignores case under Option Compare Text.
                    Select Case OprStr.StringResult
                        Case "Standard" : TypeDefCN = TypeCadNorm.Standard : TypeKw = "Standard"
                        Case "Cadnorm" : TypeDefCN = TypeCadNorm.CadNorm : TypeKw = "Cadnorm"
                    End Select
            End Select

            ' Test si la commande a été annulée
            If bCancel = True Then Exit Sub

            ' Controle si le nom du calque existe en tant qu'Alias dans CadNorm
            Dim LyColl As LayerItem = GetAliasLayer(LyName, "0", 7, TypeDefCN, False)
            Dim AcLyName As String = LyColl.LayerName

            ' An empty LayerName means the alias was not resolved, and nothing is changed.
            If AcLyName <> String.Empty Then
                ' Lance la saisie des objets
                Dim Res As PromptSelectionResult = ed.SelectImplied()
                If Res.Status = PromptStatus.Error Then
                    ' Application des propriétés du Calque
                    CsLayers.SetLayerRef(LyColl, AcLyName)
                Else
                    ' Créer le Calque s'il n'existe pas
                    Dim ExistCurLayer As ObjectId = CsLayers.ExistLayer(AcLyName, False)
                    ' A missing layer is created thawed, on and unlocked, so entities moved onto
                    ' it stay visible and editable. An existing layer keeps its state.
                    If ExistCurLayer.IsNull Then
                        LyColl.Freeze = False : LyColl.LayerOn = True : LyColl.Lock = False
                        CsLayers.CreateLayer(LyColl, True, False)
                    End If
                    ' Supprime la selection Implicite
                    Dim gIds As ObjectId() = Nothing
                    ed.SetImpliedSelection(gIds)
                End If

                If Res.Status = PromptStatus.OK Then
                    ' Methode "Start-end an new transection"
                    Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
                    Dim Trans As Transaction = acCurDb.TransactionManager.StartTransaction()
                    Try
                        ' One transaction covers the whole selection, so one failing entity leaves
                        ' all of them unchanged.
                        For Each SSetObjId As ObjectId In Res.Value.GetObjectIds()
                            Dim oEnt As Entity = Trans.GetObject(SSetObjId, OpenMode.ForWrite)
                            oEnt.Layer = AcLyName
                            ' ColorIndex 256 is ByLayer, so the entities take the alias layer's
                            ' colour.
                            oEnt.ColorIndex = 256
                        Next
                        Trans.Commit()
                    Catch ex As Runtime.Exception
                        ed.WriteMessage(ex.Message)
                        Trans.Abort()
                    End Try

                End If

            End If

        Catch ex As Runtime.Exception
            ed.WriteMessage(ex.Message)
        End Try

    End Sub

#End Region

#Region " Isolation des calques double cliks "

    ' Reference au Dialogue des alias de calques
    Public Shared WithEvents ObjCFAcLayerIsolDlg As CFAcLayerIsolDlg

    ' Commande - SSNAMEDLAYERISOL
    <CommandMethod("SSNAMEDLAYERISOL")> _
    Public Sub CmdNamedLayerIsol()

        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' Reference the Editor object
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Try
            ' Saisie le Prefix des calques a isoler
            ed.WriteMessage(vbCrLf & "Isole les calques à l'aide d'un filtre")

            Dim oPrstr As PromptStringOptions = New PromptStringOptions(vbCrLf & "Prefix Filtre ")
            oPrstr.UseDefaultValue = True
            oPrstr.DefaultValue = GetRegSZ(RegRootKey.CurrentUser, "SSLAYERISOL", "LayerPrefixIsol", "*", False)
            Dim oPrsR As PromptResult = ed.GetString(oPrstr)
            Select Case oPrsR.Status
                Case PromptStatus.OK
                    ' An empty answer or "*" does nothing, so pressing Enter on the first-use
                    ' default "*" leaves the layers as they are. The filter is stored only when an
                    ' isolation runs.
                    If oPrsR.StringResult <> "" And oPrsR.StringResult <> "*" Then
                        CsLayers.IsolLayers(oPrsR.StringResult, False)
                        SetRegSZ(RegRootKey.CurrentUser, "SSLAYERISOL", "LayerPrefixIsol", oPrsR.StringResult, False)
                        ed.Regen()
                    End If
            End Select

        Catch ex As Runtime.Exception
            ed.WriteMessage("*Error SSNAMEDLAYERISOL*")
        End Try

    End Sub

    ' Commande - SSLAYERISOLDLG
    <CommandMethod("SSLAYERISOLDLG", CommandFlags.Redraw)> _
    Public Sub CmdLayerIsolDlg()
        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' The dialog is created once and kept in ObjCFAcLayerIsolDlg. Nothing here sets it back to
        ' Nothing, so it keeps its last state between runs.
        If ObjCFAcLayerIsolDlg Is Nothing Then ObjCFAcLayerIsolDlg = New CFAcLayerIsolDlg

        ' Declaration de la listes des calques à isoler
        Dim AcFltLayers As New ArrayList
        Try
            With ObjCFAcLayerIsolDlg
                ' Declaration des variables de la classe CFAcLayerIsolDlg
                .DsAcLyIsol = CsAcDatasOleDbServer.SharedDsAcLyIsol
                .DataType = ObjAcDatasServer.DataType
                .DataXmlFile = ObjAcDatasServer.AcLyIsolDataXmlFile
            End With

            Application.ShowModalDialog(ObjCFAcLayerIsolDlg)
            Select Case ObjCFAcLayerIsolDlg.DialogResult
                Case System.Windows.Forms.DialogResult.OK
                    ' The dialog's flags are copied to m_LyIsolFlag and m_LyIsolXrefFlag.
                    ' SetListLayerIsol reads them to choose between isolating layers and switching
                    ' them off.
                    m_LyIsolFlag = ObjCFAcLayerIsolDlg.LyIsolFlag
                    m_LyIsolXrefFlag = ObjCFAcLayerIsolDlg.LyIsolXrefFlag
                    ' Met à jour la statusBar
                    MajLayerIsolPan(ObjCFAcLayerIsolDlg.LyIsolFlag, ObjCFAcLayerIsolDlg.LyIsolXrefFlag)
                    If ObjCFAcLayerIsolDlg.ApplyFilter = True Then
                        If ObjCFAcLayerIsolDlg.ListLayers.Count > 0 Then
                            ' Agrege les filtres des calques par regroupement
                            For Each LyName As String In ObjCFAcLayerIsolDlg.ListLayers
                                ' AddRange keeps duplicates when several groups contain the same
                                ' layer.
                                Dim LyColl As ArrayList = CsAcLayerIsol.GetFilterLayers(LyName)
                                AcFltLayers.AddRange(LyColl)
                            Next
                            ' Isole des calques dans AutoCad
                            If AcFltLayers.Count > 0 Then SetListLayerIsol(AcFltLayers)
                        End If
                    End If

                Case System.Windows.Forms.DialogResult.None
                Case System.Windows.Forms.DialogResult.Cancel

            End Select

        Catch ex As Runtime.Exception
            MessageBox.Show("Erreur Dialogue des isolations de Calques !." & vbCrLf & ex.Message, "Dialogue des isolations de Calques", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region

#Region " Gestion LayerIsol "

    ' Commande - SSLAYERISOL
    <CommandMethod("SSLAYERISOL", CommandFlags.Redraw)> _
    Public Sub CmdLayerIsol()
        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub


        ' SSLAYERISOL: same create-once and clear-on-close pattern as SSCADNORM. The layer list is
        ' read from the drawing on every call.
        If ObjAwLayerIsol Is Nothing Then
            ObjAwLayerIsol = New CFLayerIsol
            AddHandler ObjAwLayerIsol.FormClosed, AddressOf Me.CFLayerIsol_Closed
        End If
        Try
            With ObjAwLayerIsol
                ' Declaration des variables de la classe CFLayerIsol
                .FormShowMode = frmShowMode.Dialog
                If m_TypeLicence = TypeLicence.sDotNetRuntime Then
                    .DataType = sTypeDatas.Xml
                    .DataSetDatas = ObjAcDatasServer.DataSetLyIsol
                    .DataSetCadNorm = ObjAcDatasServer.DataSetCadNorm
                Else
                    .DataType = sTypeDatas.OleDb
                    .DataSetDatas = ObjAcDatasServer.DataSetLyIsol : .DataSetCadNorm = ObjAcDatasServer.DataSetCadNorm : .DataConnection = ObjAcDatasServer.Connection
                End If
                .DataType = ObjAcDatasServer.DataType
                .DataXmlFile = ObjAcDatasServer.AcLyIsolDataXmlFile

                ' Remplie la collection
                .LayerColl = CsLayers.LstLayers(False, False)
                .DialogOnly = False
            End With

            Select Case Application.ShowModalDialog(ObjAwLayerIsol)
                Case System.Windows.Forms.DialogResult.None
                Case System.Windows.Forms.DialogResult.OK
                Case System.Windows.Forms.DialogResult.Cancel
            End Select

        Catch ex As Runtime.Exception
            MessageBox.Show("Erreur Gestion des isolations de Calques !." & vbCrLf & ex.Message, "Gestion des isolations de Calques", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub CFLayerIsol_Closed(sender As Object, e As EventArgs)
        ObjAwLayerIsol = Nothing
    End Sub

    ' Gestion de l'evenement DataUpdated pour la table changé
    Private Shared Sub ObjAwLayerIsol_DataUpdated(sender As Object, e As UpdateDataEndEventArgs) Handles ObjAwLayerIsol.DataUpdated
        ' Same merge-then-write sequence as the CadNorm handler, for the layer isolation lists.
        Dim ErrSys As UpdateDataEndStatus = Nothing
        Try
            Select Case ObjAcDatasServer.DataType
                Case sTypeDatas.OleDb
                    ' Mise à jour de la Base de donnée via OleDB
                    ObjAcDatasServer.DataSetLyIsol.Merge(e.DataSetChange)
                    ErrSys = ObjAcDatasServer.UpdateDb_LyIsol()
                Case sTypeDatas.Xml
                    ' Mise à jour du fichier Xml via StreamWrite
                    ObjAcDatasServer.DataSetLyIsol.Merge(e.DataSetChange)
                    ErrSys = ObjAcDatasServer.UpdateXml_LyIsol()
                Case sTypeDatas.None
                    ' Aucune Action
            End Select

            If ErrSys.UpdateError = True Then e.UpdateError = True Else e.UpdateError = False
            e.DatasAdded = ErrSys.DatasAdded
            e.DatasDeleted = ErrSys.DatasDeleted
            e.DatasModified = ErrSys.DatasModified

        Catch EcException As ConstraintException
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de LayerIsol !." & vbCrLf & EcException.Message, "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ObjAcDatasServer.ControlConstraints(ObjAcDatasServer.DataSetLyIsol)
            e.UpdateError = True
        Catch ex As Runtime.Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de LayerIsol !." & vbCrLf & ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.UpdateError = True
        End Try

    End Sub

    ' Commande - SSETLAYERISOL
    <CommandMethod("SSETLAYERISOL", CommandFlags.Redraw)> _
    Public Shared Sub CmdLayerIsolOn()

        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' Get the current database and editor
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Dim GroupeName As String = String.Empty
        Try
            Dim bCancel As Boolean

            ' Saisie le nom du groupe
            Dim OprsStr As PromptStringOptions = New PromptStringOptions(vbCrLf & "Nom du Groupe : ")
            OprsStr.AllowSpaces = True
            OprsStr.DefaultValue = GetRegSZ(RegRootKey.CurrentUser, "SSLAYERISOL", "DefGroupeName", "", False)
            Dim OprStr As PromptResult = Ed.GetString(OprsStr)
            Select Case OprStr.Status
                Case PromptStatus.Cancel, PromptStatus.Error
                    bCancel = True
                Case PromptStatus.OK
                    GroupeName = OprStr.StringResult.Replace("""", "").Trim
            End Select
            If bCancel = True Then Exit Sub

            ' Controle si le Prefix existe,sinon on filtre sur des calques standards
            Dim AcFltLayer As New ArrayList
            If GroupeName <> String.Empty Then
                ' Controle des calques CadNorm
                Dim IsCtCadNorme As Boolean = CtrlLayerIsol(GroupeName, AcFltLayer)
                If IsCtCadNorme = False Then
                    ' Isole par rapport en fonction d'un filtre
                    AcFltLayer = CsAcLayerIsol.GetFilterLayers(GroupeName)
                End If
                ' The group name is stored as the default only when it produced at least one
                ' layer.
                If AcFltLayer.Count > 0 Then
                    ' Isole des calques dans AutoCad
                    SetListLayerIsol(AcFltLayer)
                    ' Enregistre le prefix
                    SetRegSZ(RegRootKey.CurrentUser, "SSLAYERISOL", "DefGroupeName", GroupeName, False)
                End If
            End If

        Catch ex As Runtime.Exception
            Ed.WriteMessage("*Error SSETLAYERISOL*")
        End Try

    End Sub

    ' Procedure CtrlLayerIsol - Controle les calques à isoler par des groupes de calques predefinits
    Private Shared Function CtrlLayerIsol(ByVal GroupeName As String, ByRef Layers As ArrayList) As Boolean
        ' Returns True and fills Layers only for PRFEU, PRFEP, PRFEG or PRFVE, and only when the
        ' matching HKCU key exists and its OptTypeCadNorm is 0. In every other case the function
        ' ends without Return, which gives False, and Layers is left as passed. Matching of the
        ' group name ignores case.
        If GroupeName <> String.Empty Then
            Select Case GroupeName
                Case "PRFEU"
                    If ExistKey(RegRootKey.CurrentUser, "SSEUPE") = True Then
                        If GetRegDWORD(RegRootKey.CurrentUser, "SSEUPE", "OptTypeCadNorm", 0, False) = 0 Then
                            ' Eau usée
                            Layers = ObjCadNormEuLayers.GetLayersIsol(PrfType.EU)
                            Return True
                        End If
                    End If
                Case "PRFEP"
                    If ExistKey(RegRootKey.CurrentUser, "SSEPPE") = True Then
                        If GetRegDWORD(RegRootKey.CurrentUser, "SSEPPE", "OptTypeCadNorm", 0, False) = 0 Then
                            ' Eau pluvial
                            Layers = ObjCadNormEuLayers.GetLayersIsol(PrfType.EP)
                            Return True
                        End If
                    End If

                Case "PRFEG"
                    If ExistKey(RegRootKey.CurrentUser, "SSEGPE") = True Then
                        If GetRegDWORD(RegRootKey.CurrentUser, "SSEGPE", "OptTypeCadNorm", 0, False) = 0 Then
                            ' Gaz
                            Layers = ObjCadNormEuLayers.GetLayersIsol(PrfType.EG)
                            Return True
                        End If
                    End If

                Case "PRFVE"
                    If ExistKey(RegRootKey.CurrentUser, "SSVEPE") = True Then
                        If GetRegDWORD(RegRootKey.CurrentUser, "SSVEPE", "OptTypeCadNorm", 0, False) = 0 Then
                            Layers = ObjCadNormEuLayers.GetLayersIsol(PrfType.VE)
                            Return True
                        End If
                    End If

            End Select

        End If

    End Function

    ' Procedure SetListLayerIsol - Isole une liste de Calques
    Public Shared Sub SetListLayerIsol(ByVal Layers As ArrayList)
        ' Get the current database and editor
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        ' Isolates or switches off a list of layers, depending on m_LyIsolFlag. The layer state is
        ' saved first as SS_LAYISOL_STATE, and each call overwrites it.
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Try
            ' Test object collection
            If Layers.Count > 0 Then
                ' Controle si le calque courant n'est pas dans la liste
                Dim CurLayerName As String = CsLayers.GetCurLayerName()
                ' In isolation mode the current layer must stay in the visible set. When the
                ' current layer is not listed, the first listed layer becomes current. Example:
                ' list {"A", "B"} with current layer "C" makes "A" current.
                If m_LyIsolFlag = False Then
                    ' LyToggleIsol = 0 ,Isole les calques AutoCad
                    If Layers.Contains(CurLayerName) = False Then
                        CsLayers.SetCurLayerName(Layers(0).ToString)            ' Set current layer to first layer
                        CurLayerName = Layers(0).ToString
                    End If
                    ' Sauvegarde l'etat des calques
                    CsLayerManager.SaveLayerState("SS_LAYISOL_STATE")
                    ' Lance l'isolation
                    CsAcLayerIsol.LayerFilterOn(Layers, CurLayerName)
                Else
                    ' LyToggleIsol = 1 ,Degele les calques AutoCad
                    ' Controle si le Calque est le Bon
                    If Layers.Contains(CurLayerName) = True Then
                        ' In the other mode a listed current layer is replaced by "0", so no layer
                        ' being switched off stays current.
                        CsLayers.SetCurLayerName("0")            ' Set current layer to 0
                        CurLayerName = "0"
                    End If
                    ' Sauvegarde l'etat des calques
                    CsLayerManager.SaveLayerState("SS_LAYISOL_STATE")
                    ' Lance l'isolation
                    CsAcLayerIsol.LayerFilterOff(Layers, CurLayerName)
                End If

            End If

        Catch ex As Runtime.Exception
            Ed.WriteMessage("*Error SetListLayerIsol*")
        End Try

    End Sub

    ' Commande - SSETLAYERISOLOFF
    <CommandMethod("SSETLAYERISOLOFF", CommandFlags.Redraw)> _
    Public Shared Sub CmdLayerIsolOff()

        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' Get the current database and editor
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Dim GroupeName As String = String.Empty
        Try
            Dim bCancel As Boolean

            ' Saisie le nom du groupe
            Dim OprsStr As PromptStringOptions = New PromptStringOptions(vbCrLf & "Nom du Groupe : ")
            OprsStr.AllowSpaces = True
            OprsStr.DefaultValue = GetRegSZ(RegRootKey.CurrentUser, "SSLAYERISOL", "DefGroupeName", "", False)
            Dim OprStr As PromptResult = Ed.GetString(OprsStr)
            Select Case OprStr.Status
                Case PromptStatus.Cancel, PromptStatus.Error
                    bCancel = True
                Case PromptStatus.OK
                    GroupeName = OprStr.StringResult.Replace("""", "").Trim
            End Select
            If bCancel = True Then Exit Sub

            ' Controle si le Prefix existe,sinon on filtre sur des calques standards
            If GroupeName <> String.Empty Then
                ' Selection du filtre
                Dim AcFltLayers As ArrayList = CsAcLayerIsol.GetFilterLayers(GroupeName)
                ' Isole des calques dans AutoCad
                If AcFltLayers.Count > 0 Then
                    ' Test si la couche courante est dans la liste
                    Dim CurLayerName As String = CsLayers.GetCurLayerName()
                    ' The current layer is moved to "0" when it is in the list, as in
                    ' SetListLayerIsol. This command uses only GetFilterLayers, never the
                    ' predefined groups.
                    If AcFltLayers.Contains(CurLayerName) = True Then
                        CsLayers.SetCurLayerName("0")            ' Set current layer to 0
                        CurLayerName = "0"
                    End If

                    ' Sauvegarde l'etat des calques
                    CsLayerManager.SaveLayerState("SS_LAYISOL_STATE")
                    ' Lance la fonction
                    CsAcLayerIsol.LayerFilterOff(AcFltLayers, CurLayerName)

                    ' Enregistre le prefix
                    SetRegSZ(RegRootKey.CurrentUser, "SSLAYERISOL", "DefGroupeName", GroupeName, False)
                End If
            End If

        Catch ex As Runtime.Exception
            Ed.WriteMessage("*Error SSETLAYERISOLOFF*")
        End Try

    End Sub

    ' Gestion de l'evenement Set Filter de la LayerCollection
    Private Shared Sub ObjAwLayerIsol_SetFilter(ByVal Layers As ArrayList) Handles ObjAwLayerIsol.SetFilter
        ' Test object collection
        If Layers.Count > 0 Then
            ' Controle si le calque courant n'est pas dans la liste
            Dim CurLayerName As String = CsLayers.GetCurLayerName()
            ' Same current-layer rule as the isolation branch of SetListLayerIsol.
            If Not Layers.Contains(CurLayerName) Then
                CsLayers.SetCurLayerName(Layers(0).ToString)            ' Set current layer to first layer
                CurLayerName = Layers(0).ToString
            End If
            CsAcLayerIsol.LayerFilterOn(Layers, CurLayerName)
        End If
    End Sub

    ' Gestion de l'evenement Set LayerOn de la LayerCollection
    Private Shared Sub ObjAwLayerIsol_SetLayerOn() Handles ObjAwLayerIsol.SetLayerOn
        ' Get the current document and editor
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' SendStringToExecute queues LAYON and REGEN to run after this handler returns. The
        ' trailing space acts as Enter, and the document is neither activated nor the command
        ' echoed.
        Application.DocumentManager.MdiActiveDocument.SendStringToExecute("_LayOn _Regen ", False, False, False)
    End Sub

#End Region

#Region " Gestion LayerRef "

    ' Commande - SSLAYXREFALIAS
    <CommandMethod("SSLAYXREFALIAS", CommandFlags.UsePickSet Or CommandFlags.Redraw)> _
    Public Shared Sub LayerRefAlias()

        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' Get the current document and database
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        ' Reference the Editor object
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' SSLAYXREFALIAS: same flow as SSLAYERSETALIAS, but always with the Standard norm type and
        ' True as the last GetAliasLayer argument.
        Dim AliasName As String = ""                   ' Nom du calque Alias

        Dim TypeDefCN As TypeCadNorm = TypeCadNorm.Standard
        Dim TypeKw As String = TypeDefCN.ToString

        Dim bCancel As Boolean          ' Variable "True" si la commande est annulée

        ' Saisie le nom du calque
        Dim OprsStr As PromptStringOptions = New PromptStringOptions(vbCrLf & "Nom de l'Alias : ")
        OprsStr.AllowSpaces = True
        Dim OprStr As PromptResult = ed.GetString(OprsStr)
        Select Case OprStr.Status
            Case PromptStatus.Cancel, PromptStatus.Error
                bCancel = True
            Case PromptStatus.OK
                AliasName = OprStr.StringResult.Replace("""", "").Trim
        End Select

        ' Test si la commande a été annulée
        If bCancel = True Then Exit Sub

        ' Controle si le nom du calque existe en tant qu'Alias dans CadNorm
        Dim LyColl As LayerItem = GetAliasLayer(AliasName, "0", 7, TypeDefCN, True)
        Dim AcLyName As String = LyColl.LayerName
        ' Nothing is done when the alias does not resolve.
        If AcLyName = String.Empty Then Exit Sub

        ' Lance la saisie des objets
        Dim Res As PromptSelectionResult = ed.SelectImplied()
        If Res.Status = PromptStatus.Error Then
            ' Application des propriétés du Calque
            CsLayers.SetLayerRef(LyColl, AcLyName)

        Else
            ' Créer le Calque s'il n'existe pas
            Dim ExistCurLayer As ObjectId = CsLayers.ExistLayer(AcLyName, False)
            If ExistCurLayer.IsNull Then
                LyColl.Freeze = False : LyColl.LayerOn = True : LyColl.Lock = False
                CsLayers.CreateLayer(LyColl, True, False)
            End If

            ' Supprime la selection Implicite
            Dim gIds As ObjectId() = Nothing
            ed.SetImpliedSelection(gIds)

        End If

        If Res.Status = PromptStatus.OK Then
            ' Start a transaction
            Dim Trans As Transaction = acCurDb.TransactionManager.StartTransaction()
            Try
                For Each SSetObjId As ObjectId In Res.Value.GetObjectIds()
                    Dim oEnt As Entity = Trans.GetObject(SSetObjId, OpenMode.ForWrite)
                    oEnt.Layer = AcLyName
                    ' 256 is ByLayer, as in SSLAYERSETALIAS.
                    oEnt.ColorIndex = 256
                Next
                Trans.Commit()
            Catch ex As Runtime.Exception
                ed.WriteMessage(ex.Message)
                Trans.Abort()
            End Try

        End If

    End Sub

#End Region

#Region " Gestion Preferences "

    ' Commande - SSPREFERENCE
    <CommandMethod("SSPREFERENCE")> _
    Public Sub MainPreference()
        Dim TheFile As String = Path.Combine(GetAppPath(), "SSWpfPreference.exe")
        ' The file is checked first, so a missing executable gives a message instead of an
        ' exception from Process.Start.
        If File.Exists(TheFile) Then
            Process.Start(TheFile)
        Else
            System.Windows.Forms.MessageBox.Show(String.Format("Le fichier {0} n'existe pas !.", TheFile), "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ' Commande - SSMSCALE ( Facteur d'échelle et Unité de dessin )
    <CommandMethod("SSMSCALE")> _
    Public Sub ScaleOptions()
        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' SSMSCALE: edits INSUNITS and can rescale the drawing. The form is shown in a loop until
        ' OK or Cancel.
        Dim FrmScl As New CFAcInsScale
        ' Get the current document and editor
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        ' Get the current database
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        ' LUPREC sets how many digits the form displays.
        Dim Digits As Integer = CInt(Application.GetSystemVariable("LUPREC"))
        ' Start a transaction
        Dim Trans As Transaction = acCurDb.TransactionManager.StartTransaction()
        Try
            With FrmScl
                .StartPosition = FormStartPosition.CenterScreen
                .TopMost = True
                .InsUnits = acCurDb.Insunits
                .Digits = Digits

                Do
                    ' DialogResult is reset before each display, so a result left from the
                    ' previous pass cannot end the loop.
                    .DialogResult = System.Windows.Forms.DialogResult.None
                    Application.ShowModalDialog(FrmScl)
                    Select Case .DialogResult
                        Case System.Windows.Forms.DialogResult.OK
                            ' Essaye de modifier le Setup
                            Try
                                ' INSUNITS is written before the scale question, so it is kept
                                ' even when the rescale is declined.
                                acCurDb.Insunits = .InsUnits

                                If .ScaleFactor <> 1 Then
                                    Dim User As String = "Voulez-vous mettre à l'échelle le dessin ?."
                                    Select Case MessageBox.Show("Le Facteur d'échelle mesuré est différent de 1 !." & vbCrLf & User, "Mise à l'échelle du dessin", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                        Case System.Windows.Forms.DialogResult.Yes
                                            ' The drawing takes the scale factor; the dimension
                                            ' styles and the global linetype scale take the
                                            ' dialog's fields, the same factor unless the user
                                            ' typed another. When IsConvertUnits is set,
                                            ' ConvertInsUnits then replaces the INSUNITS written
                                            ' above.
                                            LorbeNia.CsAcFunctions.SetScaleFactor(.ScaleFactor)
                                            CsDimStyle.ScaleDimStyles(.DimStyleScale)
                                            CsLineType.ScaleLtGlobaleScale(.LtGlobaleScale)
                                            If .IsConvertUnits Then acCurDb.Insunits = .ConvertInsUnits
                                            Ed.UpdateScreen()
                                            ' Regenaire la vue
                                            Ed.Regen()
                                            ' This calls the SSCVIEW command method directly,
                                            ' which checks the licence again.
                                            CentreVue()
                                        Case System.Windows.Forms.DialogResult.No

                                    End Select
                                End If

                            Catch ex As Runtime.Exception
                                MessageBox.Show("Une Erreur c'est produite lors de la sauvegarde des Valeurs !." & vbCrLf & ex.Message, "Echelle / Unités", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        ' No and Ignore only show the form again. The loop ends on OK or Cancel
                        ' alone.
                        Case System.Windows.Forms.DialogResult.No

                        Case System.Windows.Forms.DialogResult.Ignore

                        Case System.Windows.Forms.DialogResult.Retry
                            ' Demande la distance
                            Dim PtDist As New PromptDistanceOptions("Distance, Spécifiez le premier Point")
                            ' Retry measures a distance in the drawing and hands it back to the
                            ' form, or 0 when the pick is cancelled. The form is then shown again.
                            Dim DiscR As PromptDoubleResult = Ed.GetDistance(PtDist)
                            Select Case DiscR.Status
                                Case PromptStatus.OK
                                    .Distance = DiscR.Value
                                Case Else
                                    .Distance = 0
                            End Select

                    End Select
                Loop Until .DialogResult = System.Windows.Forms.DialogResult.OK Or .DialogResult = System.Windows.Forms.DialogResult.Cancel
                ' The form is disposed only after the loop has ended.
                .Dispose()
            End With

            Trans.Commit()

        Catch ex As Runtime.Exception
            MessageBox.Show("Une Erreur c'est produite lors de la sauvegarde des Valeurs !." & vbCrLf & ex.Message, "Echelle / Unités", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Trans.Abort()
        Finally
            Trans.Dispose()
        End Try


    End Sub

#End Region

#Region " Gestion de L'UCS "

    ' Commande - SSUCSFOLLOW
    <CommandMethod("SSUCSFOLLOW")> _
    Public Shared Sub UscFollow()

        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' Reference the Editor object
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' Recupère la valeur de la variable UCSFOLLOW
        Dim UCSFOLLOW_Value As Integer = CInt(Application.GetSystemVariable("UCSFOLLOW"))
        Try
            ' Both tests use the value read before either change, so the second If cannot undo the
            ' first. Values other than 0 and 1 are left alone.
            If UCSFOLLOW_Value = 0 Then
                Application.SetSystemVariable("UCSFOLLOW", 1)
                ed.WriteMessage("Nouvelle valeur pour UCSFOLLOW : 1")
            End If
            If UCSFOLLOW_Value = 1 Then
                Application.SetSystemVariable("UCSFOLLOW", 0)
                ed.WriteMessage("Nouvelle valeur pour UCSFOLLOW : 0")
            End If
        Catch ex As Runtime.Exception
            ed.WriteMessage("SSUCSFOLLOW *Error*")
        End Try

    End Sub

#End Region

#Region " Gestion de Displacement "

    ' Commande - SSMOVEINSBASE
    <CommandMethod("SSMOVEINSBASE")> _
    Public Shared Sub CmdMoveInsbase()

        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' Reference the Editor object
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' SSMOVEINSBASE: moves every entity so the picked point lands on the origin, then sets
        ' INSBASE to 0,0,0.
        Try
            ' Selection des objets
            Dim Listent As New ObjectIdCollection
            Listent = CsGetEntity.GetAllEntities()
            ' An empty drawing only shows a warning.
            If Listent.Count > 0 Then
                Dim PtOpt = New PromptPointOptions("Spécifiez le point de référence")
                Dim RprObj As PromptPointResult

                RprObj = ed.GetPoint(PtOpt)

                ' Layers are unlocked before the move, because entities on locked layers cannot be
                ' opened for write.
                If RprObj.Status = PromptStatus.OK Then
                    ' Supprime le verrou sur les calques
                    CsLayers.LockLayers(False)
                    ' Appel la focntion pour deplacer la base de chaque objet
                    PointBaseDisplacement(Listent, RprObj.Value)
                    ' Remet a 0 la Variable INSBASE en recuperant les offset effectué
                    Application.SetSystemVariable("INSBASE", New Point3d(0, 0, 0))
                End If
            Else
                MessageBox.Show("Aucun objet dans le dessin !.", "Déplace le point de référence insbase", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If


        Catch ex As Runtime.Exception
            ed.WriteMessage("SSMOVEINSBASE *Error*")
        End Try

    End Sub

    ' Commande - SSDISPLACEMENT
    <CommandMethod("SSDISPLACEMENT")> _
    Public Sub CmdDisplacement()

        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' Reference the Editor object
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' Saisie du type de sélection
        Dim SelAll As Boolean
        Dim LstAll As String = "Tous"
        Dim LstSelect As String = "Select"

        Dim KeyLayOpts As New PromptKeywordOptions(vbCrLf & "Type de sélection : ")
        With KeyLayOpts
            .Keywords.Add(LstAll)
            .Keywords.Add(LstSelect)

            ' The last choice is kept in the instance field DefSelDisplacement. AutoCAD keeps one
            ' AcCommands per document for instance commands, so the default is remembered per
            ' drawing.
            .Keywords.Default = DefSelDisplacement
            .AllowNone = True
        End With
        Dim Keyresult As PromptResult = ed.GetKeywords(KeyLayOpts)

        Dim Cancel As Boolean
        Select Case Keyresult.Status
            Case PromptStatus.OK
                Select Case Keyresult.StringResult
                    ' SelAll ends up True for "Select", which asks for a selection, and False for
                    ' "Tous", which takes every entity. Any prompt status other than OK or Cancel
                    ' also leaves it False, so every entity is moved.
                    Case LstAll : SelAll = False : DefSelDisplacement = LstAll
                    Case LstSelect : SelAll = True : DefSelDisplacement = LstSelect
                End Select
            Case PromptStatus.Cancel
                Cancel = True
        End Select

        ' Arrete en cas de cancel
        If Cancel = True Then Exit Sub


        Try
            ' Selection des objets
            Dim Listent As New ObjectIdCollection
            If SelAll Then
                Listent = CsGetEntity.GetSelection("Choix des objets")
            Else
                Listent = CsGetEntity.GetAllEntities()
            End If

            If Listent.Count > 0 Then
                Dim PtOpt = New PromptPointOptions("Spécifiez un Point de base")
                Dim RprObj As PromptPointResult

                RprObj = ed.GetPoint(PtOpt)

                If RprObj.Status = PromptStatus.OK Then
                    ' Supprime le verrou sur les calques
                    CsLayers.LockLayers(False)
                    ' Appel la focntion pour deplacer la base de chaque objet
                    PointBaseDisplacement(Listent, RprObj.Value)
                    ' Remet a 0 la Variable INSBASE en recuperant les offset effectué
                    Application.SetSystemVariable("INSBASE", New Point3d(0, 0, 0))
                End If
            Else
                MessageBox.Show("Aucun objet dans le dessin !.", "Déplace le point de référence insbase", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If


        Catch ex As Runtime.Exception
            ed.WriteMessage("SSDISPLACEMENT *Error*")
        End Try

    End Sub

    ' Procedure PointBaseDisplacement - Deplace les objets de la base vers le Cosys Général
    ' Parametres:
    '               Objets: Collection d'objet sélectionnés pour le deplacement
    '               DefPt : Definie le Point de base
    Private Shared Sub PointBaseDisplacement(ByVal ObjectIdColl As ObjectIdCollection, ByVal sPointBase As Point3d)
        ' Reference the Editor object
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' Start a transaction in the current database
        Dim acTrans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()

        Using acTrans
            Try
                Dim ZeroPt As Point3d = New Point3d(0.0, 0.0, 0.0)
                ' One displacement matrix moves every entity by the vector from the picked point
                ' to the origin. Example: base point (2500, 1200, 0) gives the vector (-2500,
                ' -1200, 0), so an entity at (2600, 1300, 0) ends at (100, 100, 0).
                Dim bTMatrix As Matrix3d = Matrix3d.Displacement(sPointBase.GetVectorTo(ZeroPt))
                Dim EntId As ObjectId
                For Each EntId In ObjectIdColl
                    ' Invalid or erased ids are skipped rather than opened.
                    If EntId.IsValid And EntId.IsErased = False And EntId.IsEffectivelyErased = False Then
                        Dim Objet As DBObject = acTrans.GetObject(EntId, OpenMode.ForWrite)
                        ' Objects that are not entities are opened but not moved.
                        If TypeOf Objet Is Entity Then
                            Dim oEnt As Entity = Objet
                            ' A failing TransformBy is ignored for that entity only, so the others
                            ' still move. A failure while opening an object still aborts the whole
                            ' transaction.
                            Try
                                oEnt.TransformBy(bTMatrix)
                            Catch ex2 As System.Exception
                            End Try
                        End If
                    End If
                Next

                acTrans.Commit()
            Catch ex As Runtime.Exception
                ed.WriteMessage("PointBaseDisplacement *Error*")
                acTrans.Abort()
            End Try
        End Using
    End Sub

#End Region

#Region " Gestion Cview "

    ' Commande - SSCVIEW
    <CommandMethod("SSCVIEW")> _
    Public Shared Sub CentreVue()
        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' VTENABLE is saved before the zoom and restored afterwards, so whatever
        ' CsZoom.ZoomCenterView does to it does not persist.
        Dim vtenable As Integer = CInt(Application.GetSystemVariable("VTENABLE"))
        Call CsZoom.ZoomCenterView()
        Application.SetSystemVariable("VTENABLE", vtenable)
    End Sub

#End Region

#Region " Gestion RefBlock "
    ' Commande - SSMAJREFBLOCKS
    <CommandMethod("SSMAJREFBLOCKS")> _
    Public Sub MajRefBlocks()
        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' Remplie la collection
        Dim ObjFrmRefBlock As New CFAcRedefBlock With {.BlocksColl = CsBlocks.ListRefBlock()}

        ObjFrmRefBlock.ShowDialog()
        Select Case ObjFrmRefBlock.DialogResult
            Case System.Windows.Forms.DialogResult.Abort
            Case System.Windows.Forms.DialogResult.Cancel
            Case System.Windows.Forms.DialogResult.Ignore
        End Select
    End Sub

    Public Sub Task_A()
        System.Windows.Forms.Application.Run(New CFAcRedefBlock With {.BlocksColl = CsBlocks.ListRefBlock()})
    End Sub

    ' Commande - SSLSTEXTREFBLOCKS
    <CommandMethod("SSLSTEXTREFBLOCKS")> _
    Public Shared Sub ListExtRefBlock()
        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' Sélectionne un fichier
        Dim AcFileDia As New Autodesk.AutoCAD.Windows.OpenFileDialog("Sélectionnez un dessin", String.Empty, "dwg", "SelectFile", Autodesk.AutoCAD.Windows.OpenFileDialog.OpenFileDialogFlags.DoNotTransferRemoteFiles)
        Dim BlkDefColl As New BlockDefinitionColl


        If AcFileDia.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Recupère la liste des Blocs
            BlkDefColl = CsBlocks.GetListBlocExt(AcFileDia.Filename)

            ' The list form opens only when the chosen drawing has at least one block definition.
            If BlkDefColl.Count > 0 Then
                ' Affiche la liste
                Dim ObjFrmLstXrefBlock As New CFAcListExtBlock With {.BlockDefinitionColl = BlkDefColl}

                ObjFrmLstXrefBlock.ShowDialog()

            End If

        End If
    End Sub

#End Region

#Region " Gestion Xplode "

    ' Commande - SSXPLODE
    <CommandMethod("SSXPLODE")> _
    Public Sub CmdSSXplode()

        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' Get the current document and database
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        ' Reference the Editor object
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' XplodeBlock starts its own transaction nested in this one. Its changes become permanent
        ' only when this outer transaction commits.
        Dim Trans As Transaction = acCurDb.TransactionManager.StartTransaction()
        Try
            ' Démarre la sélection
            Dim PromptOptions = New PromptEntityOptions("Sélectionnez un bloc : ")
            Dim Res As PromptEntityResult = ed.GetEntity(PromptOptions)

            If Res.Status = PromptStatus.OK Then
                Dim Ent As Entity = Trans.GetObject(Res.ObjectId, OpenMode.ForWrite, False)
                If TypeOf Ent Is BlockReference Then
                    Dim RefBlock As BlockReference = Ent
                    XplodeBlock(RefBlock, RefBlock.Layer, True)
                End If
            End If

            Trans.Commit()

        Catch ex As Runtime.Exception
            ' Aborting here also undoes a nested transaction that has already committed.
            Trans.Abort()
        Finally
            If Trans IsNot Nothing Then Trans.Dispose()
        End Try

    End Sub

    ' Procedure XplodeBlock - Explose un block
    Private Function XplodeBlock(ByVal RefBlock As BlockReference, ByVal LayerName As String, ByVal EraseBlock As Boolean) As Boolean
        ' Get the current document and database
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        ' Reference the Editor object
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' Explodes a reference into copies, adds the copies to model space, and can erase the
        ' reference. Returns True on success, or False after showing the error.
        Dim myTr As Transaction = acCurDb.TransactionManager.StartTransaction()
        Dim EntColl As DBObjectCollection = New DBObjectCollection
        Try
            Dim TrncsEnt As Boolean

            Dim Blocks As BlockTable = myTr.GetObject(acCurDb.BlockTableId, OpenMode.ForWrite)
            ' The copies always go to model space, whichever space held the reference.
            Dim TargetBlock As BlockTableRecord = myTr.GetObject(Blocks(BlockTableRecord.ModelSpace), OpenMode.ForWrite)

            ' Explose le Bloc Cible dans une collection
            RefBlock.Explode(EntColl)

            ' Ajoute les entités dans l'espace objet
            For Each oBj As DBObject In EntColl
                If TypeOf oBj Is Entity Then
                    ' TrncsEnt is set again for each entity, so an excluded type affects only
                    ' itself.
                    TrncsEnt = True
                    ' Properties inherited from the block are made explicit: layer "0" becomes
                    ' LayerName, a ByBlock linetype becomes ByLayer, and colour 0 (ByBlock)
                    ' becomes 256 (ByLayer). These comparisons ignore case.
                    Dim oEnt As Entity = oBj
                    ' Affecte les propriétés corrects aux objets de la collection
                    If oEnt.Layer = "0" Then oEnt.Layer = LayerName
                    If oEnt.Linetype = "ByBlock" Then oEnt.Linetype = "ByLayer"
                    If oEnt.ColorIndex = 0 Then oEnt.ColorIndex = 256
                    ' Exclut les images raster
                    If TypeOf oEnt Is RasterImage Then
                        ' Raster images, like the dimensions below, are never appended, so the
                        ' explosion drops them.
                        TrncsEnt = False
                    End If
                    If TypeOf oEnt Is Dimension Then
                        TrncsEnt = False
                    End If

                    ' Ajoute dans le block les entités créées
                    If TrncsEnt Then
                        TargetBlock.AppendEntity(oEnt)
                        myTr.AddNewlyCreatedDBObject(oEnt, True)
                    End If
                End If
            Next

            ' The reference is erased after the copies are added and in the same transaction, so
            ' an error leaves both the reference and the drawing unchanged.
            If EraseBlock = True Then
                ' Supprime le bloc de reference
                RefBlock.Erase()
            End If

            myTr.Commit()

            Return True

        Catch ex As Runtime.Exception
            MessageBox.Show("Erreur lors de l'explosion d'un Bloc !." & vbCrLf & ex.Message, "Explode", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myTr.Abort()
            Return False
        Finally
            If myTr IsNot Nothing Then myTr.Dispose()
        End Try


    End Function

#End Region

#Region " Gestion Polyline "

    ' Commande - SSRACPOLYLINE
    <CommandMethod("SSRACPOLYLINE", CommandFlags.UsePickSet Or CommandFlags.Redraw)> _
    Public Shared Sub RacPolyline()

        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' Reference the Editor object
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' SSRACPOLYLINE: same steps as SSFILETPOLYLINE, sharing its stored radius.
        Try
            ' Reference la valeur du rayon de la Polyline
            Dim Rayon As Double

            ' Saisie La Selection
            Dim SelSet As PromptSelectionResult = ed.SelectImplied()
            If SelSet.Status = PromptStatus.Error Then
                Dim oPrSo As PromptSelectionOptions = New PromptSelectionOptions()
                oPrSo.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                SelSet = ed.GetSelection(oPrSo)
            Else
                ' Supprime la selection Implicite
                Dim gIds As ObjectId() = Nothing
                ed.SetImpliedSelection(gIds)
            End If

            If SelSet.Status = PromptStatus.OK Then
                ' Saisie l'echnelle du Filet
                Dim oPrDr As PromptDoubleOptions = New PromptDoubleOptions(vbCrLf & "Rayon :")
                oPrDr.DefaultValue = GetRegDouble(RegRootKey.CurrentUser, "SSPOLYLINE", "DefRacPolyline", 50, False)
                oPrDr.UseDefaultValue = True
                oPrDr.AllowZero = True
                oPrDr.AllowNegative = False
                oPrDr.AllowNone = True
                Dim oRdbr As PromptDoubleResult = ed.GetDouble(oPrDr)

                Select Case oRdbr.Status
                    Case PromptStatus.OK
                        ' Recupère la valeur du Rayon de filet
                        Rayon = oRdbr.Value

                        ' Lance le Filet de la ou des polylignes
                        Dim DefaultRayonSv As Double = CDbl(Application.GetSystemVariable("FILLETRAD"))
                        Application.SetSystemVariable("FILLETRAD", Rayon)
                        Dim CurrentSSet As SelectionSet = SelSet.Value

                        ' Execute la commande Filet
                        Try
                            For Each EntId As ObjectId In CurrentSSet.GetObjectIds
                                ' The underscore makes "_P" the global option keyword, independent of
                                ' the language AutoCAD runs in.
                                ed.Command("_FILLET", "_P", EntId)
                            Next
                        Finally
                            ' Set la valeur par default avant tout modif.
                            Application.SetSystemVariable("FILLETRAD", DefaultRayonSv)
                        End Try

                        ' Sauvegarde les settings
                        SetRegDouble(RegRootKey.CurrentUser, "SSPOLYLINE", "DefRacPolyline", Rayon, False)
                End Select
            End If

            ' Gestion des erreurs
        Catch ex As Runtime.Exception
            ed.WriteMessage(ex.Message)
        End Try

    End Sub

#End Region

#Region " Mesure la longueur d'une Polyligne ou d'une Spline "

    ' Commande - SSLWLENGTH
    <CommandMethod("SSLWLENGTH")> _
    Public Sub LwLength()

        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' Get the current database and start a transaction
        Dim acTrans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction

        ' SSLWLENGTH: shows the length of a picked polyline or spline in metres. For an object
        ' with SELREVEL properties it shows the stored lengths instead of the measured one.
        Dim Longueur As Double
        Dim LuPrec As Integer = CInt(Application.GetSystemVariable("LUPREC"))
        Dim Value1 As String = ""                   ' Value1  = Texte d'informations
        Dim PropGrp As Boolean
        Dim TypeName As String = ""
        Dim LngStart, LngEnd, LngTotal, LngHorz As Double
        ' Echelle du Dessin    
        Dim Scale As Double = LorbeNia.CsAcFunctions.GetScaleFactor()

        Try
            ' Démarre la sélection
            Dim EntId As ObjectId = CsGetEntity.GetPolyOrSpline(vbCrLf & "Sélectionnez un Objet SELREVEL ,une Polyligne ou une Spline : ", True)
            ' When the pick gives no usable id, the transaction is not committed, and Finally
            ' disposes it without changes.
            If EntId.IsValid And EntId.IsErased = False And EntId.IsEffectivelyErased = False Then
                ' Ouvre le polyLine
                Dim pEntity As Entity = acTrans.GetObject(EntId, OpenMode.ForRead, False)
                ' Controle si c'est une Polyligne ou une spline
                If TypeOf pEntity Is Polyline Or TypeOf pEntity Is Spline Then
                    ' Test si la Polyligne a des propriétés SELREVEL
                    Dim ObjProps As New CsSymProperties
                    PropGrp = ObjProps.AsProperties(EntId)
                    If PropGrp = True Then
                        ' Lecture des valeurs des Attributs SELREVEL de la Polyligne
                        Dim PrpsColl As PropertiesColl = ObjProps.GetAt(EntId)
                        ' CDbl throws when a stored value is not numeric, and the Catch then
                        ' aborts the transaction. With properties present but an empty collection,
                        ' every stored length stays 0 and shows as 0.00 m.
                        If PrpsColl.Count > 0 Then
                            Dim ObjType As String = ObjProps.ObjectType     ' Le type d'Objet SELREVEL
                            TypeName = ObjProps.TypeName                        ' Le libelle du type d'objet SELREVEL
                            ' Longueur de départ
                            LngStart = CDbl(PrpsColl(100).Data)
                            ' Longueur de Fin
                            LngEnd = CDbl(PrpsColl(101).Data)
                            ' Longueur Horizontal
                            LngHorz = CDbl(PrpsColl(102).Data)
                            ' Longueur Totale
                            LngTotal = CDbl(PrpsColl(103).Data)

                        End If

                    End If
                    ObjProps = Nothing

                    ' Test si c'est une Polyligne
                    If TypeOf pEntity Is Polyline Then
                        ' Recupère la longueur de la Polyligne
                        Longueur = Math.Round(CsPolyline.GetLwLength(pEntity) / Scale / 1000, LuPrec)
                        ' Longueur is the length divided by the scale and by 1000, rounded to
                        ' LUPREC digits. Example: 12345.678 units at scale 1 with LUPREC 2 gives
                        ' 12.35 m, and at scale 2 gives 6.17 m. Math.Round rounds exact midpoints
                        ' to even.
                        If PropGrp = True Then
                            Value1 = "Type de l'objet : " & TypeName
                            Value1 &= vbCrLf & vbCrLf
                            ' N2 always shows two decimals for the stored lengths, whatever LUPREC
                            ' is.
                            Value1 &= "Longueur de départ : " & String.Format("{0:N2}", LngStart) & " m"
                            Value1 &= vbCrLf & "Longueur de Fin : " & String.Format("{0:N2}", LngEnd) & " m"
                            Value1 &= vbCrLf & "Longueur Horizontal : " & String.Format("{0:N2}", LngHorz) & " m"
                            Value1 &= vbCrLf & "Longueur Totale : " & String.Format("{0:N2}", LngTotal) & " m"

                            MessageBox.Show(Value1, "Longueur d'un objet SELREVEL", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Else
                            MessageBox.Show("Longueur de la Polyligne : " & Longueur.ToString() & "m", "Longueur d'une Polyligne", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    ' Test si la spline
                    If TypeOf pEntity Is Spline Then
                        ' Recupère la longueur de la Spline
                        Longueur = Math.Round(CsSpline.GetSplineLength(pEntity) / Scale / 1000, LuPrec)
                        If PropGrp = True Then
                            Value1 = "Type de l'objet : " & TypeName
                            Value1 &= vbCrLf & vbCrLf
                            Value1 &= "Longueur de départ : " & String.Format("{0:N2}", LngStart) & " m"
                            Value1 &= vbCrLf & "Longueur de Fin : " & String.Format("{0:N2}", LngEnd) & " m"
                            Value1 &= vbCrLf & "Longueur Horizontal : " & String.Format("{0:N2}", LngHorz) & " m"
                            Value1 &= vbCrLf & "Longueur Totale : " & String.Format("{0:N2}", LngTotal) & " m"

                            MessageBox.Show(Value1, "Longueur d'un objet SELREVEL", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Else
                            MessageBox.Show("Longueur de la Spline : " & Longueur.ToString() & "m", "Longueur d'une Spline", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                End If
                ' Ferme la transaction cad fait appliquer les changements effectué sur les objets
                acTrans.Commit()

            End If

        Catch ex As Runtime.Exception
            ' Annule tout les changements effectué
            acTrans.Abort()
        Finally
            If acTrans IsNot Nothing Then acTrans.Dispose()
        End Try

    End Sub

#End Region

#Region " Gestion de CopyPaste d'Attributs "

    ' Procedure CopyAttribute - Copie les valeurs des Attributs d'un block
    <CommandMethod("SSCATTR")> _
    Public Shared Sub CopyAttribute()
        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' Récupère le Document en cours et l'éditeur
        Dim Doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim Ed As Editor = Doc.Editor

        ' SSCATTR keeps the attribute values in ArrayAttribute for a later SSPATTR.
        Ed.WriteMessage(vbCrLf & "Copier les Attributs d'un Bloc")

        ' Place dans la variable de configuration la collection d'attributs
        ArrayAttribute = CsBlockAttribute.GetBlockAttribute()

    End Sub

    ' Procedure PasteAttribute - Colle les valeurs copiés des Attributs dans un autre block
    <CommandMethod("SSPATTR")> _
    Public Shared Sub PasteAttribute()

        ' Test si la license ne permet pas l'utilisation de la fonction
        If AcLicenceManager.LicenceStatus = Lic.LicStatus.NotValid Then Exit Sub

        ' Récupère le Document en cours et l'éditeur
        Dim Doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim Ed As Editor = Doc.Editor

        Ed.WriteMessage(vbCrLf & "Coller des Attributs dans un Bloc")

        ' Paste does nothing until SSCATTR has filled ArrayAttribute with at least one value.
        ' Nothing here resets it after pasting.
        If ArrayAttribute Is Nothing Then Exit Sub
        If ArrayAttribute.Count = 0 Then Exit Sub
        ' Appel la fonction copy
        CsBlockAttribute.SetBlockAttribute(ArrayAttribute)

    End Sub

#End Region

#Region " Purge All Dossin "

    ' Commande - SSPURGEDOC
    <CommandMethod("SSPURGEDOC")> _
    Public Shared Sub CmdPurgeCurrentDocument()
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Database = acDoc.Database
        Dim ed As Editor = acDoc.Editor

        ' Purge la base de données du dessin
        Dim n As Integer = CsAcPurge.PurgeDatabase(acCurDb)

        ' Plural suffix: 1 gives "1 object", while 0 or 5 give "0 objects" and "5 objects".
        ed.WriteMessage(vbCrLf & "Purged {0} object{1} from the current database.", n, If((n = 1), "", "s"))

    End Sub

    ' Commande - SSPURGELAYERS
    ' Purge tous les calques inutilisés
    <CommandMethod("SSPURGELAYERS")> _
    Public Shared Sub CmdPurgeLayers()
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Database = acDoc.Database
        Dim ed As Editor = acDoc.Editor

        Dim acTrans As Transaction
        acTrans = acCurDb.TransactionManager.StartTransaction()

        Using acTrans
            Try

                ' Get the table of objects in this particular drawing
                Dim actblLayers As LayerTable
                actblLayers = acTrans.GetObject(acCurDb.LayerTableId, OpenMode.ForRead)

                ' Find all unused objects
                Dim purgedObjects As ObjectIdCollection
                purgedObjects = New ObjectIdCollection

                Dim oID As ObjectId

                ' Purge Layers
                For Each oID In actblLayers
                    ' Every layer is offered here. Database.Purge then removes from the collection
                    ' each id that is still referenced, so only unreferenced layers are left to
                    ' erase. Layers used only by entities inside unused block definitions stay
                    ' referenced, since no block definitions are purged here.
                    purgedObjects.Add(oID)
                Next

                ' Purge all unused objects
                acCurDb.Purge(purgedObjects)

                ' Erase all found unused objects
                For Each oID In purgedObjects
                    Dim lTblRecord As LayerTableRecord
                    lTblRecord = acTrans.GetObject(oID, OpenMode.ForWrite)
                    ' Only the records left after Purge filtered the collection reach this point.
                    lTblRecord.Erase(True)
                Next

                ' An error skips the commit, and the Using block disposes the uncommitted
                ' transaction, which leaves the layers unchanged.
                acTrans.Commit()
            Catch ex As Runtime.Exception
                ed.WriteMessage(vbCrLf & ex.Message)
            End Try
        End Using

    End Sub

#End Region

#Region " Liste les alias sur les calques "

    ' Commande - SSLISTALIASLAYERS
    ' Details: Affiche les Alias Attacher aux calques
    <CommandMethod("SSLISTALIASLAYERS")> _
    Public Shared Sub CmdListAliasLayers()

        ' Recuperer l'éditeur
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Try
            ' Controle la liste des Alias
            Dim LyColl As LayerColl = CsLayers.LstLayers(False, False)
            For Each layObj As LayerItem In LyColl
                ed.WriteMessage(vbCrLf & "Nom : " & layObj.LayerName & " Alias : " & layObj.AliasName)
            Next


        Catch ex As Runtime.Exception
        End Try

    End Sub

#End Region

#Region " Test ajout XDataLayerTest Xdata "

    <CommandMethod("XDataLayerTest")> _
    Public Shared Sub XDataLayerTest_Method()

        ' Get the current document and database
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Dim XDBLayerName As String = "LayerForXDataTest"


        Try
            ' Sélection de l'entité
            Dim entResult As PromptEntityResult = ed.GetEntity("Select entity")

            If PromptStatus.OK <> entResult.Status Then
                Return
            End If

            ' Start the transaction
            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction

                ' Open the Registered Applications table for read
                Dim regAppTab As RegAppTable = acTrans.GetObject(acCurDb.RegAppTableId, OpenMode.ForRead)

                ' An XData application name must be registered in the RegAppTable before it is
                ' used, so SELREVEL is added once when absent. The table is upgraded to write only in
                ' that case.
                If Not regAppTab.Has("SELREVEL") Then
                    Using RegAppTabRec As New RegAppTableRecord
                        RegAppTabRec.Name = "SELREVEL"
                        regAppTab.UpgradeOpen()
                        ' Add the registred SELREVEL
                        regAppTab.Add(RegAppTabRec)
                        acTrans.AddNewlyCreatedDBObject(RegAppTabRec, True)
                    End Using
                End If

                ' Open the selected object for write
                Dim acEnt As Entity = acTrans.GetObject(entResult.ObjectId, OpenMode.ForWrite)

                ' Group code 1001 names the application and 1003 holds a layer name. Assigning
                ' XData replaces the SELREVEL data on the entity and leaves other applications' data
                ' in place.
                acEnt.XData = New ResultBuffer(New TypedValue(1001, "SELREVEL"), _
                          New TypedValue(1003, XDBLayerName))

                acTrans.Commit()
            End Using

        Catch ex As System.Exception
            ed.WriteMessage(ex.ToString)
        End Try

    End Sub

#End Region

#Region " Gestion de l'isolation via le panneau "

    ' Procedure MajLayerIsolPan - Met à jour le texte de layerIsol
    Private Shared Sub MajLayerIsolPan(ByVal LyIsolFlag As Boolean, ByVal LyIsolXrefFlag As Boolean)
        ' Gives the LY and XREF_LY panes the Command style when their isolation flag is on, and
        ' NoBorders when it is off. Panes are found by their text.
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Try
            Dim panes As PaneCollection = Application.StatusBar.Panes
            For Each pane As Pane In panes
                If pane.Text = "LY" Then
                    If LyIsolFlag = True Then
                        pane.Style = PaneStyles.Command
                    Else
                        pane.Style = PaneStyles.NoBorders
                    End If
                End If
                If pane.Text = "XREF_LY" Then
                    If LyIsolXrefFlag = True Then
                        pane.Style = PaneStyles.Command
                    Else
                        pane.Style = PaneStyles.NoBorders
                    End If
                End If
            Next

        Catch ex As Runtime.Exception
            ed.WriteMessage(vbCrLf & "*Error MajPan*")
        End Try


    End Sub
    ''' <summary>
    ''' Reads the stored flags from HKCU SSLAYERISOL, defaulting to XREF isolation on and layer
    ''' isolation off. It keeps them in m_LyIsolFlag and m_LyIsolXrefFlag, then refreshes the panes.
    ''' </summary>
    Private Shared Sub MajLayerIsolPan()
        ' Lit le dernier etat de l'isolation des calques
        m_LyIsolXrefFlag = GetRegBOOL(RegRootKey.CurrentUser, "SSLAYERISOL", "LyIsolXrefFlag", True)
        m_LyIsolFlag = GetRegBOOL(RegRootKey.CurrentUser, "SSLAYERISOL", "LyIsolFlag", False)
        ' Met à jour la statusBar de l'isolation
        MajLayerIsolPan(m_LyIsolFlag, m_LyIsolXrefFlag)
    End Sub

#End Region

End Class
