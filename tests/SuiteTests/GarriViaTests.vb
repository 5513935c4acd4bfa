Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports MelviBex
Imports GarriVia
Imports System.Reflection
Imports WinForms = System.Windows.Forms

' 033_GarriVia (SSAcTools24r3.dll, with what only 011 held): the tools plug-in loaded into the host stand-in
' in-process, after 027 and 030 as the start loads them (SSAcAppTests.LoadModules); its start runs in the trial days.
' Its start through the host, with SSLWLENGTH, is SolvoZoTests' (Start_InTheTrial_...); the tests here run the commands,
' or the code they call where a command's own screen or pick stands in the way, on the stand-in's drawing.
<Collection("SSAPPLICATION")>
Public Class GarriViaTests

    ''' <summary>A drawing, and the modules loaded once as the host's start loads them.</summary>
    Private Shared Sub EnsureLoaded()
        If Core.Application.DocumentManager.MdiActiveDocument Is Nothing Then AcStandIn.HostSession.NewDrawing()
        SSAcAppTests.LoadModules()
    End Sub

    Private Shared ReadOnly Property Db As Database
        Get
            Return HostApplicationServices.WorkingDatabase
        End Get
    End Property

    Private Shared Function Run(Name As String) As String
        Dim Out As New StringWriter()
        AcStandIn.HostSession.Output = Out
        AcStandIn.HostSession.LineReader = Function() Nothing
        Try
            Assert.True(AcStandIn.HostSession.RunCommand(Name))
        Finally
            AcStandIn.HostSession.Output = TextWriter.Null
        End Try
        Return Out.ToString()
    End Function

    Private Shared Function AddLayer(Name As String, Color As Short) As ObjectId
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Lt As LayerTable = Tr.GetObject(Db.LayerTableId, OpenMode.ForWrite)
            If Lt.Has(Name) Then Return Lt(Name)
            Dim Ly As New LayerTableRecord With {.Name = Name}
            Ly.Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(Autodesk.AutoCAD.Colors.ColorMethod.ByAci, Color)
            Dim Id As ObjectId = Lt.Add(Ly)
            Tr.AddNewlyCreatedDBObject(Ly, True)
            Tr.Commit()
            Return Id
        End Using
    End Function

    ''' <summary>The axis linetype SSAXE, which the commands otherwise load from SELREVEL.lin (a message box when the file is missing).</summary>
    Private Shared Sub AddAxeLinetype()
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Lt As LinetypeTable = Tr.GetObject(Db.LinetypeTableId, OpenMode.ForWrite)
            If Not Lt.Has("SSAXE") Then
                Dim Axe As New LinetypeTableRecord With {.Name = "SSAXE"}
                Lt.Add(Axe) : Tr.AddNewlyCreatedDBObject(Axe, True)
            End If
            Tr.Commit()
        End Using
    End Sub

    Private Shared Function LayerOf(Name As String) As LayerTableRecord
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Lt As LayerTable = Tr.GetObject(Db.LayerTableId, OpenMode.ForRead)
            Return Tr.GetObject(Lt(Name), OpenMode.ForRead)
        End Using
    End Function

    ''' <summary>SSETBLOCKSUNIT puts every named block whose units are undefined in millimetres and
    ''' keeps the units a block already has.</summary>
    <Fact>
    Public Sub SetBlocksUnit_GivesMillimetresOnlyToBlocksWithoutUnits()
        EnsureLoaded()
        Dim Bare, Metric As ObjectId
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForWrite)
            Dim B1 As New BlockTableRecord With {.Name = "GV_" & Guid.NewGuid().ToString("N").Substring(0, 6)}
            Dim B2 As New BlockTableRecord With {.Name = "GV_" & Guid.NewGuid().ToString("N").Substring(0, 6), .Units = UnitsValue.Meters}
            Bare = Bt.Add(B1) : Tr.AddNewlyCreatedDBObject(B1, True)
            Metric = Bt.Add(B2) : Tr.AddNewlyCreatedDBObject(B2, True)
            Tr.Commit()
        End Using

        Dim Out As String = Run("SSETBLOCKSUNIT")

        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Assert.Equal(UnitsValue.Millimeters, CType(Tr.GetObject(Bare, OpenMode.ForRead), BlockTableRecord).Units)
            Assert.Equal(UnitsValue.Meters, CType(Tr.GetObject(Metric, OpenMode.ForRead), BlockTableRecord).Units)
        End Using
        Assert.Contains("New Bloc Unit = Millimeters", Out)
    End Sub

    ''' <summary>SSPURGEDOC purges the registered applications that nothing uses and reports the count;
    ''' one still used by an object's extended data stays.</summary>
    <Fact>
    Public Sub PurgeDoc_RemovesUnusedRegisteredApplications()
        EnsureLoaded()
        Dim Suffix As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim Unused As String = "GV_UNUSED_" & Suffix, Used As String = "GV_USED_" & Suffix
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Ra As RegAppTable = Tr.GetObject(Db.RegAppTableId, OpenMode.ForWrite)
            For Each Name In {Unused, Used}
                Dim R As New RegAppTableRecord With {.Name = Name}
                Ra.Add(R) : Tr.AddNewlyCreatedDBObject(R, True)
            Next
            Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
            Dim Ln As New Line(Point3d.Origin, New Point3d(10, 0, 0))
            Ms.AppendEntity(Ln) : Tr.AddNewlyCreatedDBObject(Ln, True)
            Ln.XData = New ResultBuffer(New TypedValue(DxfCode.ExtendedDataRegAppName, Used), New TypedValue(DxfCode.ExtendedDataAsciiString, "x"))
            Tr.Commit()
        End Using

        Dim Out As String = Run("SSPURGEDOC")

        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Ra As RegAppTable = Tr.GetObject(Db.RegAppTableId, OpenMode.ForRead)
            Assert.False(Ra.Has(Unused))
            Assert.True(Ra.Has(Used))
        End Using
        Assert.Contains("""" & Unused & """", Out)
        Assert.Matches("Purged [1-9][0-9]* objects? from the current database", Out)
    End Sub

    ''' <summary>Behind the licence check of SSETLAYERISOL / SSETLAYERISOLOFF: isolating a group turns
    ''' every other layer off and keeps the current layer on; switching a group off turns only its layers off.</summary>
    <Fact>
    Public Sub LayerFilter_IsolatesAGroupAndSwitchesItOff()
        EnsureLoaded()
        Dim Suffix As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim Kept As String = "GV_WALL_" & Suffix, Other As String = "GV_PIPE_" & Suffix
        AddLayer(Kept, 1) : AddLayer(Other, 2)

        CsAcLayerIsol.LayerFilterOn(New ArrayList From {Kept}, "0")
        Assert.False(LayerOf(Kept).IsOff)
        Assert.True(LayerOf(Other).IsOff)
        Assert.False(LayerOf("0").IsOff)

        CsAcLayerIsol.LayerFilterOn(New ArrayList From {Kept, Other}, "0")
        CsAcLayerIsol.LayerFilterOff(New ArrayList From {Kept}, "0")
        Assert.True(LayerOf(Kept).IsOff)
        Assert.False(LayerOf(Other).IsOff)
    End Sub

    ''' <summary>What SSCTRLCADNORM and SSMAJLAYERSFROMCADNORM rest on: a standard layer is reported
    ''' when its drawing layer (found by name or by alias) differs in colour, lineweight or linetype, and with
    ''' MajLayers the drawing layer takes the standard's colour; a layer that matches is not reported.</summary>
    <Fact>
    Public Sub LayersNoMatch_ReportsAndUpdatesLayersThatDifferFromTheStandard()
        EnsureLoaded()
        Dim Suffix As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim Wall As String = "GV_MUR_" & Suffix, Door As String = "GV_PORTE_" & Suffix
        AddLayer(Wall, 1) : AddLayer(Door, 4)
        Dim Standard As New LayerColl
        Standard.add(New LayerItem With {.LayerName = Wall, .AliasName = "MUR", .ColorIndex = 5, .LineType = "Continuous", .LineWeight = -3})
        Standard.add(New LayerItem With {.LayerName = Door, .AliasName = "PORTE", .ColorIndex = 4, .LineType = "Continuous", .LineWeight = -3})
        Dim Drawing As New LayerColl
        Drawing.add(New LayerItem With {.LayerName = Wall, .ColorIndex = 1, .LineType = "Continuous", .LineWeight = -3})
        Drawing.add(New LayerItem With {.LayerName = Door, .ColorIndex = 4, .LineType = "Continuous", .LineWeight = -3})

        Dim NoMatch As LayerColl = CsAcCadNormes.LayersNoMatch(Standard, Drawing, True)

        Assert.Equal(1, NoMatch.Count)
        Assert.True(NoMatch.ExistLayerName(Wall))
        Assert.Equal(5, LayerOf(Wall).Color.ColorIndex)
        Assert.Equal(4, LayerOf(Door).Color.ColorIndex)
    End Sub

    ''' <summary>How SSLAYERSETALIAS names a layer: a standard name starting with "%" takes the drawing's
    ''' prefix, else the default prefix of the settings, or the category prefix when that option is on; other names
    ''' stay as they are.</summary>
    <Fact>
    Public Sub AddCadnormPrefix_ReplacesThePercentByThePrefix()
        EnsureLoaded()
        Dim Saved As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefaultPreFixLayer", String.Empty, False)
        Dim SavedCat As Boolean = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "UseCatPreFixLayer", False)
        Dim SavedUse As Boolean = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "UsePreFixLayer", True)
        Dim SavedDwg As String = LorbeNia.CsXrdVariable.DwgGetVar(Of String)("DwgPrefix", String.Empty)
        Try
            LorbeNia.CsXrdVariable.DwgSetVar("DwgPrefix", String.Empty)
            CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "UsePreFixLayer", True)
            CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefaultPreFixLayer", "ABC_")
            CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "UseCatPreFixLayer", False)
            Assert.Equal("ABC_MUR", CsAcCadNormes.AddCadnormPrefix("%MUR", "XREF"))
            Assert.Equal("MUR", CsAcCadNormes.AddCadnormPrefix("MUR", "XREF"))
            LorbeNia.CsXrdVariable.DwgSetVar("DwgPrefix", "LEP_")
            Assert.Equal("LEP_MUR", CsAcCadNormes.AddCadnormPrefix("%MUR", "XREF"))
            CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "UseCatPreFixLayer", True)
            Assert.Equal("XREF_MUR", CsAcCadNormes.AddCadnormPrefix("%MUR", "XREF"))
        Finally
            CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefaultPreFixLayer", Saved)
            CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "UseCatPreFixLayer", SavedCat)
            CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "UsePreFixLayer", SavedUse)
            LorbeNia.CsXrdVariable.DwgSetVar("DwgPrefix", SavedDwg)
        End Try
    End Sub

    ''' <summary>SSUPGRADERDLG opens the upgrade dialog (008); with the drawings of a folder and its sub-folders
    ''' listed and the upgrade confirmed, the upgrade (the part 011 held) copies each drawing into the same sub-folder
    ''' of the target folder, gives its blocks without units the chosen unit and saves it again.</summary>
    <Fact>
    Public Sub UpgraderDlg_UpgradesTheDrawingsOfTheFolder()
        EnsureLoaded()
        Dim Root As String = Path.Combine(Path.GetTempPath(), "GarriViaUpg_" & Guid.NewGuid().ToString("N"))
        Dim Cible As String = Root & "_cible"
        Directory.CreateDirectory(Path.Combine(Root, "sous")) : Directory.CreateDirectory(Cible)
        Dim Dwg As String = Path.Combine(Root, "sous", "sym.dwg")
        Using Side As New Database(True, True)
            Using Tr As Transaction = Side.TransactionManager.StartTransaction()
                Dim Bt As BlockTable = Tr.GetObject(Side.BlockTableId, OpenMode.ForWrite)
                Dim B As New BlockTableRecord With {.Name = "VANNE"}
                Bt.Add(B) : Tr.AddNewlyCreatedDBObject(B, True)
                Tr.Commit()
            End Using
            Side.SaveAs(Dwg, DwgVersion.Current)
        End Using
        Dim Settings As New Dictionary(Of String, Boolean) From {{"IncludeSubFolder", True}, {"BackupFile", False}, {"PurgeAll", False},
            {"PurgeLayers", False}, {"PurgeBlocks", False}, {"DeleteLayouts", False}, {"ModBlockUnit", True}, {"CibleEqualSource", False}}
        Dim Saved As New Dictionary(Of String, Boolean)
        For Each S In Settings
            Saved(S.Key) = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", S.Key, False)
            CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", S.Key, S.Value, False)
        Next
        Dim SavedPath As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "PathSourceFiles", "", False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "PathSourceFiles", Root, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "PathCibleFiles", Cible, False)
        Dim Active As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim Clicked As Boolean, Out As String = ""
        Try
            ' One timer answers the confirmation box while the other, which pressed the buttons, waits in it.
            Using Driver As New System.Windows.Forms.Timer With {.Interval = 100}, Closer As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler Closer.Tick, Sub()
                                            For Each F As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToList()
                                                If F.Modal AndAlso Not F.InvokeRequired AndAlso Not TypeOf F Is BelnoTia.CFUpgrader Then F.DialogResult = System.Windows.Forms.DialogResult.Yes
                                            Next
                                        End Sub
                AddHandler Driver.Tick, Sub()
                                            Dim Frm = System.Windows.Forms.Application.OpenForms.OfType(Of BelnoTia.CFUpgrader)().FirstOrDefault(Function(F) F.Modal AndAlso Not F.InvokeRequired)
                                            If Frm Is Nothing OrElse Clicked Then Return
                                            Clicked = True
                                            Dim Find = Function(N As String) CType(Frm.Controls.Find(N, True)(0), System.Windows.Forms.Button)
                                            Find("BtnRechercheFiles").PerformClick()
                                            Find("BtnUpgradeFiles").PerformClick()
                                        End Sub
                Driver.Start() : Closer.Start()
                Out = Run("SSUPGRADERDLG")
                Driver.Stop() : Closer.Stop()
            End Using
            Assert.True(Clicked)
            Assert.Contains("Nombre de blocs (Unité de bloc) changé  = : 1", Out)
            Using Back As New Database(False, True)
                Back.ReadDwgFile(Path.Combine(Cible, "sous", "sym.dwg"), FileOpenMode.OpenForReadAndAllShare, True, "")
                Using Tr As Transaction = Back.TransactionManager.StartTransaction()
                    Dim Bt As BlockTable = Tr.GetObject(Back.BlockTableId, OpenMode.ForRead)
                    Assert.Equal(UnitsValue.Millimeters, CType(Tr.GetObject(Bt("VANNE"), OpenMode.ForRead), BlockTableRecord).Units)
                End Using
            End Using
        Finally
            For Each S In Saved
                CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", S.Key, S.Value, False)
            Next
            CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "PathSourceFiles", SavedPath, False)
            If Active IsNot Nothing AndAlso Core.Application.DocumentManager.MdiActiveDocument IsNot Active Then Core.Application.DocumentManager.MdiActiveDocument = Active
            Directory.Delete(Root, True) : Directory.Delete(Cible, True)
        End Try
    End Sub

    ''' <summary>SSREPLACETUYAUK replaces each SSTuyauK reference (X scale = length, Y scale = width) by
    ''' a closed outline around its axis and the axis line itself, and erases the reference.</summary>
    <Fact>
    Public Sub ReplaceTuyauK_DrawsTheOutlineAndTheAxis()
        EnsureLoaded()
        AddAxeLinetype()
        Dim RefId As ObjectId
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForWrite)
            Dim Def As ObjectId
            If Bt.Has("SSTuyauK") Then
                Def = Bt("SSTuyauK")
            Else
                Dim B As New BlockTableRecord With {.Name = "SSTuyauK"}
                Def = Bt.Add(B) : Tr.AddNewlyCreatedDBObject(B, True)
            End If
            Dim Ms As BlockTableRecord = Tr.GetObject(Bt(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
            Dim R As New BlockReference(New Point3d(1000, 500, 0), Def) With {.ScaleFactors = New Scale3d(100, 20, 1)}
            RefId = Ms.AppendEntity(R) : Tr.AddNewlyCreatedDBObject(R, True)
            Tr.Commit()
        End Using

        Run("SSREPLACETUYAUK")

        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Assert.True(RefId.IsErased)
            Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForRead)
            Dim Ents = Ms.Cast(Of ObjectId)().Select(Function(Id) Tr.GetObject(Id, OpenMode.ForRead)).ToList()
            Dim Outline As Polyline = Ents.OfType(Of Polyline)().Single(Function(P) P.Closed AndAlso P.NumberOfVertices = 4 AndAlso P.GetPoint2dAt(3).IsEqualTo(New Point2d(1000, 510)))
            Assert.Equal({New Point2d(1000, 490), New Point2d(1100, 490), New Point2d(1100, 510), New Point2d(1000, 510)},
                         Enumerable.Range(0, 4).Select(Function(I) Outline.GetPoint2dAt(I)).ToArray())
            Assert.Contains(Ents.OfType(Of Line)(), Function(L) L.StartPoint.IsEqualTo(New Point3d(1000, 500, 0)) AndAlso L.EndPoint.IsEqualTo(New Point3d(1100, 500, 0)) AndAlso L.Linetype = "SSAXE")
        End Using
    End Sub

    ''' <summary>Behind the licence check of SSCTRLZPOS: the model-space pass brings lines, texts and
    ''' block references onto Z=0 and counts what it changed; an entity already at 0 is left as it is.</summary>
    <Fact>
    Public Sub CtrlZEntities_BringsModelSpaceOntoZero()
        EnsureLoaded()
        Dim LineId, TextId, FlatId As ObjectId
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
            Dim Ln As New Line(New Point3d(0, 0, 12), New Point3d(10, 0, 7))
            Dim Tx As New DBText With {.TextString = "Z", .Position = New Point3d(5, 5, 3), .Height = 2.5}
            Dim Flat As New Line(New Point3d(0, 20, 0), New Point3d(10, 20, 0))
            LineId = Ms.AppendEntity(Ln) : Tr.AddNewlyCreatedDBObject(Ln, True)
            TextId = Ms.AppendEntity(Tx) : Tr.AddNewlyCreatedDBObject(Tx, True)
            FlatId = Ms.AppendEntity(Flat) : Tr.AddNewlyCreatedDBObject(Flat, True)
            Tr.Commit()
        End Using

        Dim Changed As Integer = New CsCtrlPosition().CtrlZEntities()

        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Ln As Line = Tr.GetObject(LineId, OpenMode.ForRead)
            Assert.Equal(New Point3d(0, 0, 0), Ln.StartPoint)
            Assert.Equal(New Point3d(10, 0, 0), Ln.EndPoint)
            Assert.Equal(0.0, CType(Tr.GetObject(TextId, OpenMode.ForRead), DBText).Position.Z)
        End Using
        Assert.True(Changed >= 2, Changed.ToString())
    End Sub

    ''' <summary>SSCTRLZPOS's block pass on a closed 3D polyline of a block definition: it is replaced, in that block,
    ''' by a closed polyline through its corners at Z=0; model space gets nothing.</summary>
    <Fact>
    Public Sub CtrlZRefBlock_ReplacesA3dPolylineInItsOwnBlock()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        AcStandIn.HostSession.Output = TextWriter.Null
        Dim Block As String = "GV_Z3D_" & Suffix()
        Dim Corners As New Point3dCollection({New Point3d(0, 0, 5), New Point3d(10, 0, 5), New Point3d(10, 10, 8)})
        Dim Poly As ObjectId = AddEntity(New Polyline3d(Poly3dType.SimplePoly, Corners, True), Block)

        Call New CsCtrlPosition().CtrlZRefBlock()

        Assert.True(Poly.IsErased)
        Dim Flat As Polyline = BlockContent(Block).OfType(Of Polyline)().Single()
        Assert.True(Flat.Closed)
        Assert.Equal({New Point2d(0, 0), New Point2d(10, 0), New Point2d(10, 10)}, Vertices(Flat))
        Assert.Empty(BlockContent(BlockTableRecord.ModelSpace))
    End Sub

    ''' <summary>Behind the licence check of SSDDIAMETRE: the diameter symbol is an arc of the given
    ''' percentage of the circle, centred on the left side, and two axis lines through the picked centre, each
    ''' AxeFactor times the radius out from it, drawn in the SSAXE linetype; the diameter is kept for the next time.</summary>
    <Fact>
    Public Sub DDiametre_DrawsTheArcAndTheAxes()
        EnsureLoaded()
        Dim Saved As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSELEMENTS", "DDiamètre", "100", False)
        AddAxeLinetype()
        Dim Answers As New Queue(Of String)({"200", "50,60"})
        AcStandIn.HostSession.LineReader = Function() If(Answers.Count > 0, Answers.Dequeue(), Nothing)
        AcStandIn.HostSession.Output = TextWriter.Null
        Try
            Dim Ids As ObjectIdCollection = New CsAcSymBlocks().SetDDiametre(25, 1.2, 0.1)

            Assert.Equal(3, Ids.Count)
            Using Tr As Transaction = Db.TransactionManager.StartTransaction()
                Dim A As Arc = Tr.GetObject(Ids(0), OpenMode.ForRead)
                Assert.Equal(New Point3d(50, 60, 0), A.Center)
                Assert.Equal(100.0, A.Radius, 6)
                Assert.Equal(0.75 * Math.PI, A.StartAngle, 6)
                Assert.Equal(1.25 * Math.PI, A.EndAngle, 6)
                Dim Vertical As Line = Tr.GetObject(Ids(1), OpenMode.ForRead)
                Assert.Equal(New Point3d(50, 180, 0), Vertical.StartPoint)
                Assert.Equal(New Point3d(50, -60, 0), Vertical.EndPoint)
                Dim Horizontal As Line = Tr.GetObject(Ids(2), OpenMode.ForRead)
                Assert.Equal(New Point3d(170, 60, 0), Horizontal.StartPoint)
                Assert.Equal(New Point3d(-70, 60, 0), Horizontal.EndPoint)
                Assert.Equal("SSAXE", Horizontal.Linetype)
                Assert.Equal(0.1, Horizontal.LinetypeScale, 6)
            End Using
            Assert.Equal("200", CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSELEMENTS", "DDiamètre", "", False))
        Finally
            CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSELEMENTS", "DDiamètre", Saved, False)
        End Try
    End Sub

    Private Shared Function Suffix() As String
        Return Guid.NewGuid().ToString("N").Substring(0, 6).ToUpperInvariant()
    End Function

    ''' <summary>A layer (made if missing) with a line on it, so that a purge keeps it.</summary>
    Private Shared Function AddLine(Layer As String) As ObjectId
        AddLayer(Layer, 7)
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
            Dim Ln As New Line(Point3d.Origin, New Point3d(10, 10, 0)) With {.Layer = Layer}
            Dim Id As ObjectId = Ms.AppendEntity(Ln) : Tr.AddNewlyCreatedDBObject(Ln, True)
            Tr.Commit()
            Return Id
        End Using
    End Function

    Private Shared Function AddAlias(Table As TelreNex.DsAcCadNorm.CadNorm_AliasDataTable, AliasName As String, LayerName As String, Color As Short) As TelreNex.DsAcCadNorm.CadNorm_AliasRow
        Dim R = Table.NewCadNorm_AliasRow()
        R.AliasName = AliasName : R.LayerName = LayerName : R.ColorIndex = Color : R.Categorie = "" : R.CadNorm = "" : R.Description = ""
        R.LineType = "Continuous" : R.LineWeight = -3 : R.Freeze = False : R.Lock = False : R.LayerOn = True : R.Id = Guid.NewGuid().ToString()
        Table.AddCadNorm_AliasRow(R)
        Return R
    End Function

    ''' <summary>Answers every message box with Answer and keeps its text.</summary>
    Private Shared Function Answering(Answer As WinForms.DialogResult, Texts As List(Of String)) As WinForms.Timer
        Dim Tm As New WinForms.Timer With {.Interval = 50}
        AddHandler Tm.Tick, Sub()
                                For Each F In WinForms.Application.OpenForms.Cast(Of WinForms.Form)().Where(Function(X) X.Modal AndAlso X.GetType().Name = "MessageBoxForm").ToList()
                                    Texts.Add(CStr(F.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(F)))
                                    F.DialogResult = Answer
                                Next
                            End Sub
        Tm.Start()
        Return Tm
    End Function

    ''' <summary>Body on the tests' data (WithData) in the product's trial as its installer starts it (the first-run date
    ''' today); the first-run date is given back after.</summary>
    Private Shared Sub InTrial(Body As Action(Of SelrevelTestData))
        Const TrialKey As String = "HKEY_CLASSES_ROOT\CLSID\{E84E32CD-D9AC-4B11-81DD-1A9321CDE8DE}"
        Dim TrialBefore As Object = Microsoft.Win32.Registry.GetValue(TrialKey, "ProgId", Nothing)
        Microsoft.Win32.Registry.SetValue(TrialKey, "ProgId", Date.Today.ToFileTime(), Microsoft.Win32.RegistryValueKind.QWord)
        Try
            WithData(Body)
        Finally
            If TrialBefore Is Nothing Then Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("CLSID\{E84E32CD-D9AC-4B11-81DD-1A9321CDE8DE}", True).DeleteValue("ProgId", False) Else Microsoft.Win32.Registry.SetValue(TrialKey, "ProgId", TrialBefore)
        End Try
    End Sub

    ''' <summary>The suite's data base, with the data step of the start (InitDbDatas) run on it: the shared data
    ''' server is made anew for Body and put back afterwards.</summary>
    Private Shared Sub WithData(Body As Action(Of SelrevelTestData))
        Dim SharedField = GetType(TelreNex.CsAcDatasOleDbServer).GetField("_SharedAcDatasServer", BindingFlags.NonPublic Or BindingFlags.Static)
        Dim Own = GetType(CsAcAppTools).GetProperty("ObjAcDatasServer", BindingFlags.NonPublic Or BindingFlags.Static)
        Dim SavedShared = SharedField.GetValue(Nothing), SavedOwn = Own.GetValue(Nothing)
        Using Data As New SelrevelTestData()
            Try
                SharedField.SetValue(Nothing, Nothing) : Own.SetValue(Nothing, Nothing)
                Assert.True(CsAcAppTools.InitDbDatas())
                Body(Data)
            Finally
                SharedField.SetValue(Nothing, SavedShared) : Own.SetValue(Nothing, SavedOwn)
            End Try
        End Using
    End Sub

    Private Shared Function Handler(Name As String) As MethodInfo
        Return GetType(AcCommands).GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Static)
    End Function

    ''' <summary>SSCTRLCADNORM and SSMAJLAYERSFROMCADNORM check no licence: with the drawing's CadNorm list
    ''' read from its Xrecord, a layer whose colour differs from its alias makes SSCTRLCADNORM ask to synchronise, and
    ''' SSMAJLAYERSFROMCADNORM, answered Yes, gives the layer the standard's colour.</summary>
    <Fact>
    Public Sub CtrlCadNorm_ReportsAndUpdatesTheLayerThatDiffers()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        Dim Wall As String = "GV_CTRL_" & Suffix()
        AddLayer(Wall, 1)
        Dim Ds As New TelreNex.DsAcCadNorm
        AddAlias(Ds.CadNorm_Alias, "CTRL_" & Wall, Wall, 5)
        Assert.True(New CsAcCadNormXrd().WriteXrdCadNorm(Ds))
        Assert.True(CsAcAppTools.LoadDwgDatasCadNorm(False))

        Dim Boxes As New List(Of String)
        Using Answering(WinForms.DialogResult.No, Boxes)
            Run("SSCTRLCADNORM")
        End Using
        Assert.Contains(Boxes, Function(B) B.Contains("Voulez-vous synchroniser"))
        Assert.Equal(1, LayerOf(Wall).Color.ColorIndex)

        Dim Out As String
        Using Answering(WinForms.DialogResult.Yes, Boxes)
            Out = Run("SSMAJLAYERSFROMCADNORM")
        End Using
        Assert.Equal(5, LayerOf(Wall).Color.ColorIndex)
        Assert.Contains("1 calque(s) mise à jour", Out)
    End Sub

    ''' <summary>SSYNCLAYERSCADNORM, SSLSTCADNORM: answered Yes, the sync adds to the drawing's list the
    ''' standard's alias of each layer the drawing has and its list lacks (the new layer: layer 0's default XREF alias
    ''' came in when the drawing opened), writes them into the drawing and marks the layer's description; the listing
    ''' then counts them.</summary>
    <Fact>
    Public Sub SyncLayersCadNorm_AddsTheAliasOfADrawingLayer()
        EnsureLoaded()
        WithData(Sub(Data)
                     AcStandIn.HostSession.NewDrawing()
                     Dim Name As String = "GV_SYNC_" & Suffix()
                     AddLayer(Name, 3)
                     AddAlias(TelreNex.CsAcDatasOleDbServer.SharedAcDatasServer.DataSetCadNorm.CadNorm_Alias, "S_" & Name, Name, 3)
                     Dim Out As String
                     Using Answering(WinForms.DialogResult.Yes, New List(Of String))
                         Out = Run("SSYNCLAYERSCADNORM")
                     End Using
                     Assert.Contains("1 Alias additionné(s)", Out)
                     Assert.Equal("[ALIAS!S_" & Name & "]", LayerOf(Name).Description)
                     Assert.NotNull(New CsAcCadNormXrd().ReadXrdCadNorm().CadNorm_Alias.FindByAliasName("S_" & Name))
                     Assert.Contains("Liste Cadnorm : 2", Run("SSLSTCADNORM"))
                 End Sub)
    End Sub

    ''' <summary>A drawing opened without CadNorm data gets from the start's DocumentActivated handler the Xrecord
    ''' SS_CADNORM_XRECORD, stamped with the data base's version and holding the standard's aliases of its layers (layer 0:
    ''' the data base's default XREF alias).</summary>
    <Fact>
    Public Sub OpenedDrawing_GetsTheCadNormXrecordFromTheDataBase()
        EnsureLoaded()
        WithData(Sub(Data)
                     AcStandIn.HostSession.NewDrawing()

                     Dim Xrd As New CsAcCadNormXrd()
                     Assert.True(Xrd.AsXrdCadNorm())
                     Assert.Equal("0", Xrd.ReadXrdCadNorm().CadNorm_Alias.FindByAliasName("XREF_ARCHITECTE").LayerName)
                     Assert.Equal(TelreNex.CsAcDatasOleDbServer.SharedAcDatasServer.VersionDataBase, Xrd.VersionDataBase)
                 End Sub)
    End Sub

    ''' <summary>Behind SSCADNORM's check, the form set up as the command sets it: the form's Appliquer
    ''' hands the new alias to the module's DataUpdated handler, which writes it to the data base; the module's
    ''' Appliquer handler writes the drawing's list to its Xrecord, gives the drawing's layer the alias's colour and
    ''' hands the form back its success flag.</summary>
    <Fact>
    Public Sub CadNorm_DataUpdatedAndAppliquer_WriteTheDataBaseAndTheLayers()
        EnsureLoaded()
        WithData(Sub(Data)
                     AcStandIn.HostSession.NewDrawing()
                     Dim Name As String = "GV_CN_" & Suffix()
                     AddLayer(Name, 1)
                     Using Frm As New RenteNor.CFCadNorm With {.FormShowMode = frmShowMode.Dialog}
                         Frm.DataSetDb = TelreNex.CsAcDatasOleDbServer.SharedAcDatasServer.DataSetCadNorm
                         Frm.DataSetDwg = New TelreNex.DsAcCadNorm
                         AcCommands.ObjAwCadNorm = Frm
                         Try
                             AddAlias(Frm.DataSetDb.CadNorm_Alias, "CN_" & Name, Name, 4)
                             AddAlias(Frm.DataSetDwg.CadNorm_Alias, "CN_" & Name, Name, 4)
                             Frm.Show()
                             WinForms.Application.DoEvents()
                             Using Answering(WinForms.DialogResult.Yes, New List(Of String))
                                 RenteNorTests.Click(Frm.Controls.Find("BtnAppliquer", True)(0))
                             End Using
                             Assert.Equal(1L, CLng(SelrevelTestData.Scalar(Data.DataBase, "SELECT COUNT(*) FROM CadNorm_Alias WHERE AliasName = ?", "CN_" & Name)))

                             Dim Args() As Object = {Frm, False}
                             Handler("ObjAwCadNorm_Appliquer").Invoke(Nothing, Args)
                             Assert.True(CBool(Args(1)))
                         Finally
                             AcCommands.ObjAwCadNorm = Nothing
                         End Try
                     End Using
                     Assert.Equal(4, LayerOf(Name).Color.ColorIndex)
                     Assert.NotNull(New CsAcCadNormXrd().ReadXrdCadNorm().CadNorm_Alias.FindByAliasName("CN_" & Name))
                 End Sub)
    End Sub

    ''' <summary>The module's BtnTypeLine handler, the linetype dialog cancelled: the form gets an empty name,
    ''' which it reads as "no change", not the name of an earlier pick.</summary>
    <Fact>
    Public Sub CadNorm_BtnTypeLine_Cancelled_GivesAnEmptyName()
        EnsureLoaded()
        DrivingErrors.Clear()
        Using Frm As New RenteNor.CFCadNorm With {.FormShowMode = frmShowMode.Dialog, .LineTypeName = "DASHED"}
            AcCommands.ObjAwCadNorm = Frm
            Try
                Using Driver = Driving(Sub(F As WinForms.Form) F.DialogResult = WinForms.DialogResult.Cancel)
                    Handler("ObjAwCadNorm_BtnTypeLine").Invoke(Nothing, {Frm, "DASHED"})
                End Using
                Assert.True(DrivingErrors.Count = 0, String.Join(vbLf, DrivingErrors))
                Assert.Equal("", Frm.LineTypeName)
            Finally
                AcCommands.ObjAwCadNorm = Nothing
            End Try
        End Using
    End Sub

    ''' <summary>Behind SSCADNORM's check: the database list's "new alias" button adds an alias with the next
    ''' free name and the default layer prefix; its layer typed and saved (Enregistrer) reaches the data base.</summary>
    <Fact>
    Public Sub CadNorm_NewAlias_IsWrittenToTheDataBase()
        EnsureLoaded()
        WithData(Sub(Data)
                     Using Frm As New RenteNor.CFCadNorm With {.FormShowMode = frmShowMode.Dialog}
                         Frm.DataSetDb = TelreNex.CsAcDatasOleDbServer.SharedAcDatasServer.DataSetCadNorm
                         Frm.DataSetDwg = New TelreNex.DsAcCadNorm
                         AcCommands.ObjAwCadNorm = Frm
                         Try
                             Frm.Show()
                             WinForms.Application.DoEvents()
                             Dim Boxes As New List(Of String)
                             Using Answering(WinForms.DialogResult.Yes, Boxes)
                                 RenteNorTests.Click(Frm.Controls.Find("BtnDbAddNewAlias", True)(0))
                                 Dim Row = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Frm, "GridDbAlias").ActiveRow
                                 Row.Cells("LayerName").Value = "GV_NEW"
                                 RenteNorTests.Click(Frm.Controls.Find("BtnDbUpdateAlias", True)(0))
                                 Assert.True(Boxes.Count = 0, String.Join(" | ", Boxes))
                                 Assert.Equal("GV_NEW", SelrevelTestData.Scalar(Data.DataBase, "SELECT LayerName FROM CadNorm_Alias WHERE AliasName = ?", Row.Cells("AliasName").Text))
                             End Using
                         Finally
                             AcCommands.ObjAwCadNorm = Nothing
                         End Try
                     End Using
                 End Sub)
    End Sub

    ''' <summary>Adds Ent to model space, or to the block definition Block (made if missing).</summary>
    Private Shared Function AddEntity(Ent As Entity, Optional Block As String = Nothing) As ObjectId
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForWrite)
            If Block IsNot Nothing AndAlso Not Bt.Has(Block) Then
                Dim B As New BlockTableRecord With {.Name = Block}
                Bt.Add(B) : Tr.AddNewlyCreatedDBObject(B, True)
            End If
            Dim Owner As BlockTableRecord = Tr.GetObject(Bt(If(Block, BlockTableRecord.ModelSpace)), OpenMode.ForWrite)
            Dim Id As ObjectId = Owner.AppendEntity(Ent) : Tr.AddNewlyCreatedDBObject(Ent, True)
            Tr.Commit()
            Return Id
        End Using
    End Function

    Private Shared Function Read(Of T As DBObject)(Id As ObjectId) As T
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Return CType(Tr.GetObject(Id, OpenMode.ForRead), T)
        End Using
    End Function

    ''' <summary>Shows Frm as the command does (a modal dialog of the host) and presses its OK button.</summary>
    Private Shared Sub ShowAndOk(Of T As WinForms.Form)(Frm As T)
        DrivingErrors.Clear()
        Using Driver = Driving(Of T)(Sub(F) Ctl(Of WinForms.Button)(F, "BtnOk").PerformClick())
            Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(Frm)
        End Using
        Assert.True(DrivingErrors.Count = 0, String.Join(vbLf, DrivingErrors))
        Assert.Equal(WinForms.DialogResult.OK, Frm.DialogResult)
    End Sub

    Private Shared Function Step_(Of T)(Name As String) As MethodInfo
        Return GetType(T).GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
    End Function

    ''' <summary>SSCOLORCLEANER (behind its check, its OK branch): the black entities of model space and of the
    ''' block definitions, and the black colour codes of MTexts, take the chosen colour; other colours stay.</summary>
    <Fact>
    Public Sub ColorCleaner_GivesTheBlackEntitiesTheNewColour()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        AcStandIn.HostSession.Output = TextWriter.Null
        Dim Black = Autodesk.AutoCAD.Colors.Color.FromRgb(0, 0, 0)
        Dim Outer As ObjectId = AddEntity(New Line(Point3d.Origin, New Point3d(5, 0, 0)) With {.Color = Black})
        Dim Red As ObjectId = AddEntity(New Line(Point3d.Origin, New Point3d(0, 5, 0)) With {.ColorIndex = 1})
        Dim Txt As ObjectId = AddEntity(New MText With {.Contents = "\C0;Note", .ColorIndex = 3})
        Dim Inner As ObjectId = AddEntity(New Line(Point3d.Origin, New Point3d(1, 1, 0)) With {.Color = Black}, "GV_CC_" & Suffix())

        Dim Frm As New CFAcColorCleaner With {.NewColorIndex = 252}
        ShowAndOk(Frm)
        Dim Cmd As New CsAcColorCleaner
        If Frm.ModEntity Then Step_(Of CsAcColorCleaner)("ModEntity").Invoke(Cmd, {Step_(Of CsAcColorCleaner)("GetAllsEntitiesIds").Invoke(Cmd, Nothing), Frm.NewColorIndex})
        If Frm.ModRefBlocks Then Cmd.ModRefBlock(Frm.NewColorIndex)
        Frm.Dispose()

        Assert.Equal(252, Read(Of Entity)(Outer).ColorIndex)
        Assert.Equal(252, Read(Of Entity)(Inner).ColorIndex)
        Assert.Equal(1, Read(Of Entity)(Red).ColorIndex)
        Assert.Equal("\C252;Note", Read(Of MText)(Txt).Contents)
    End Sub

    ''' <summary>SSCOLORCLEANER's steps, then SSTEXTCLEANER's, on a drawing with a locked layer: the black entity on it
    ''' takes the new colour, the MText on it loses its formatting, and each layer keeps its lock (the locked one is
    ''' locked again, the other stays unlocked).</summary>
    <Fact>
    Public Sub ColorAndTextCleaners_KeepTheLockedLayersLocked()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        AcStandIn.HostSession.Output = TextWriter.Null
        Dim Locked As String = "GV_CCL_" & Suffix(), Free As String = "GV_CCF_" & Suffix()
        Dim LockedId As ObjectId = AddLayer(Locked, 1)
        AddLayer(Free, 2)
        Dim Ln As ObjectId = AddEntity(New Line(Point3d.Origin, New Point3d(5, 0, 0)) With {.Layer = Locked, .Color = Autodesk.AutoCAD.Colors.Color.FromRgb(0, 0, 0)})
        Dim Txt As ObjectId = AddEntity(New MText With {.Contents = "{\C1;Note}", .Layer = Locked})
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            CType(Tr.GetObject(LockedId, OpenMode.ForWrite), LayerTableRecord).IsLocked = True
            Tr.Commit()
        End Using

        Dim Cmd As New CsAcColorCleaner
        Step_(Of CsAcColorCleaner)("ModEntity").Invoke(Cmd, {Step_(Of CsAcColorCleaner)("GetAllsEntitiesIds").Invoke(Cmd, Nothing), 252S})
        Cmd.ModRefBlock(252S)
        Dim TextCmd As New CsAcTextCleaner
        Step_(Of CsAcTextCleaner)("ModEntity").Invoke(TextCmd, {Step_(Of CsAcTextCleaner)("GetAllsEntitiesIds").Invoke(TextCmd, Nothing)})
        TextCmd.ModRefBlock()

        Assert.Equal(252, Read(Of Entity)(Ln).ColorIndex)
        Assert.Equal("Note", Read(Of MText)(Txt).Contents)
        Assert.True(LayerOf(Locked).IsLocked)
        Assert.False(LayerOf(Free).IsLocked)
    End Sub

    ''' <summary>SSTEXTCLEANER (behind its check, its OK branch): the MTexts of model space and of the block
    ''' definitions lose their formatting codes.</summary>
    <Fact>
    Public Sub TextCleaner_StripsTheFormattingOfTheMTexts()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        AcStandIn.HostSession.Output = TextWriter.Null
        Dim Outer As ObjectId = AddEntity(New MText With {.Contents = "{\fArial|b0;\C1;Note}"})
        Dim Inner As ObjectId = AddEntity(New MText With {.Contents = "{\H2.5;Cote}"}, "GV_TC_" & Suffix())

        Dim Frm As New CFAcTextCleaner
        ShowAndOk(Frm)
        Dim Cmd As New CsAcTextCleaner
        If Frm.ModEntity Then Step_(Of CsAcTextCleaner)("ModEntity").Invoke(Cmd, {Step_(Of CsAcTextCleaner)("GetAllsEntitiesIds").Invoke(Cmd, Nothing)})
        If Frm.ModRefBlocks Then Cmd.ModRefBlock()
        Frm.Dispose()

        Assert.Equal("Note", Read(Of MText)(Outer).Contents)
        Assert.Equal("Cote", Read(Of MText)(Inner).Contents)
    End Sub

    ''' <summary>SSYMCLEANER: a layer excluded at OK is in the excluded list when the dialog opens again.</summary>
    <Fact>
    Public Sub SymCleaner_ExcludedLayerIsListedAtTheNextOpening()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        Using Frm As New CFAcSymCleaner
            Frm.Show()
            WinForms.Application.DoEvents()
            Ctl(Of WinForms.TabControl)(Frm, "Tab").SelectedIndex = 1
            Ctl(Of WinForms.ListBox)(Frm, "LstLayers").SelectedItem = "0"
            Ctl(Of WinForms.Button)(Frm, "BtnAdd").PerformClick()
            Ctl(Of WinForms.Button)(Frm, "BtnOk").PerformClick()
        End Using
        Using Frm As New CFAcSymCleaner
            Frm.Show()
            WinForms.Application.DoEvents()
            Assert.Equal(New Object() {"0"}, Ctl(Of WinForms.ListBox)(Frm, "LstLayersExcl").Items.Cast(Of Object).ToArray())
        End Using
    End Sub

    ''' <summary>SSDWGCLEANER (behind its check, its OK branch on the whole drawing with the dialog's default
    ''' options): the entities go ByLayer and the layers take the grey of the options.</summary>
    <Fact>
    Public Sub DwgCleaner_PutsTheEntitiesByLayerAndGreysTheLayers()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        AcStandIn.HostSession.Output = TextWriter.Null
        Dim Layer As String = "GV_DC_" & Suffix()
        AddLayer(Layer, 1)
        Dim Red As ObjectId = AddEntity(New Line(Point3d.Origin, New Point3d(5, 0, 0)) With {.Layer = Layer, .ColorIndex = 1})

        Dim Frm As New CFAcDwgCleaner With {.AllDrawing = True, .SelResult = LorbeNia.AcSelResult.None, .LayerColl = LorbeNia.CsLayers.LstLayers(False, False)}
        ShowAndOk(Frm)
        Dim Cmd As New CsAcDwgCleaner
        Dim Ids = Step_(Of CsAcDwgCleaner)("GetAllsEntitiesIds").Invoke(Cmd, Nothing)
        If Frm.ModEntity Then Step_(Of CsAcDwgCleaner)("ModEntity").Invoke(Cmd, {Ids, Frm.DwgCleanerItem})
        If Frm.ModLayersColor Then GetType(CsAcDwgCleaner).GetMethod("ModLayerColor", BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(Short)}, Nothing).Invoke(Cmd, {Frm.LayerColorIndex})
        Frm.Dispose()

        Assert.Equal(256, Read(Of Entity)(Red).ColorIndex)
        Assert.Equal(252, LayerOf(Layer).Color.ColorIndex)
    End Sub

    ''' <summary>SSDWGCLEANER's steps with ByLayer colours, the hatch options and the SOLID-hatch option all set: a
    ''' SOLID hatch of model space and one of a block definition are erased (once: the shared step erases them
    ''' first) and the rest of each pass is kept: each colour code of the MTexts becomes \C256; alone.</summary>
    <Fact>
    Public Sub DwgCleaner_ErasesTheSolidHatchesOnceAndRewritesEachColourCode()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        AcStandIn.HostSession.Output = TextWriter.Null
        Dim Block As String = "GV_DH_" & Suffix()
        Dim Hat As ObjectId = AddEntity(New Hatch())
        Dim Txt As ObjectId = AddEntity(New MText With {.Contents = "{\C25;A}\C2;B"})
        Dim InnerHat As ObjectId = AddEntity(New Hatch(), Block)
        Dim InnerTxt As ObjectId = AddEntity(New MText With {.Contents = "{\C12;C}\C2;D"}, Block)

        Dim Item As New AcDwgCleanerItem With {.ModColorByLayer = True, .ModHatch = True, .ModHatchBlocks = True, .EraseHatch = True, .ModHatchSolid = True, .ModHatchSolidInDoc = True, .ModTextStyle = False}
        Dim Cmd As New CsAcDwgCleaner
        Step_(Of CsAcDwgCleaner)("ModEntity").Invoke(Cmd, {Step_(Of CsAcDwgCleaner)("GetAllsEntitiesIds").Invoke(Cmd, Nothing), Item})
        Cmd.ModRefBlock(Item)

        Assert.True(Hat.IsErased)
        Assert.Equal("{\C256;A}\C256;B", Read(Of MText)(Txt).Contents)
        Assert.True(InnerHat.IsErased)
        Assert.Equal("{\C256;C}\C256;D", Read(Of MText)(InnerTxt).Contents)
    End Sub

    ''' <summary>Behind SSMOVEINSBASE's check, its step: every entity of the drawing is moved by the vector
    ''' from the picked point to the origin.</summary>
    <Fact>
    Public Sub MoveInsBase_MovesThePickedPointToTheOrigin()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        AcStandIn.HostSession.Output = TextWriter.Null
        Dim LineId As ObjectId = AddEntity(New Line(New Point3d(2600, 1300, 0), New Point3d(2700, 1300, 0)))
        Dim TextId As ObjectId = AddEntity(New DBText With {.Position = New Point3d(2500, 1250, 0), .TextString = "A"})

        Handler("PointBaseDisplacement").Invoke(Nothing, {LorbeNia.CsGetEntity.GetAllEntities(), New Point3d(2500, 1200, 0)})

        Assert.Equal(New Point3d(100, 100, 0), Read(Of Line)(LineId).StartPoint)
        Assert.Equal(New Point3d(0, 50, 0), Read(Of DBText)(TextId).Position)
    End Sub

    ''' <summary>Behind SSLAYXREFALIAS's check, in its alias look-up (standard type, xref aliases): an alias of the
    ''' XREF category in the drawing's CadNorm list gives its layer (the standard type is the drawing's) and colour; an
    ''' alias of another category gives the default layer 0.</summary>
    <Fact>
    Public Sub LayXrefAlias_ResolvesOnlyTheXrefAliases()
        EnsureLoaded()
        WithData(Sub(Data)
                     AcStandIn.HostSession.NewDrawing()
                     Dim S As String = Suffix()
                     Dim Ds As New TelreNex.DsAcCadNorm
                     AddAlias(Ds.CadNorm_Alias, "XR_" & S, "GV_XR_" & S, 3).Categorie = "XREF"
                     AddAlias(Ds.CadNorm_Alias, "PL_" & S, "GV_PL_" & S, 4)
                     Assert.True(New CsAcCadNormXrd().WriteXrdCadNorm(Ds))
                     Assert.True(CsAcAppTools.LoadDwgDatasCadNorm(False))

                     Dim Xref As LayerItem = CsAcCadNormes.GetAliasLayer("XR_" & S, "0", 7, TypeCadNorm.Standard, True)
                     Assert.Equal("GV_XR_" & S, Xref.LayerName)
                     Assert.Equal(3S, Xref.ColorIndex)
                     Assert.Equal("0", CsAcCadNormes.GetAliasLayer("PL_" & S, "0", 7, TypeCadNorm.Standard, True).LayerName)
                 End Sub)
    End Sub

    ''' <summary>The alias look-ups of the drawing's CadNorm list on an alias whose name holds an apostrophe, as French
    ''' names do: the alias gives its layer and is found in the drawing's list.</summary>
    <Fact>
    Public Sub AliasLookUp_FindsAnAliasWithAnApostrophe()
        EnsureLoaded()
        WithData(Sub(Data)
                     AcStandIn.HostSession.NewDrawing()
                     Dim S As String = Suffix()
                     Dim Name As String = "CONDUITE D'EAU " & S
                     Dim Ds As New TelreNex.DsAcCadNorm
                     AddAlias(Ds.CadNorm_Alias, Name, "GV_EAU_" & S, 5)
                     Assert.True(New CsAcCadNormXrd().WriteXrdCadNorm(Ds))
                     Assert.True(CsAcAppTools.LoadDwgDatasCadNorm(False))

                     Dim Found As LayerItem = CsAcCadNormes.GetAliasLayer(Name, "0", 7, TypeCadNorm.Standard, False)
                     Assert.Equal("GV_EAU_" & S, Found.LayerName)
                     Assert.Equal(5S, Found.ColorIndex)
                     Assert.True(CsAcCadNormes.ExistDwgAliasName(Name))
                 End Sub)
    End Sub

    ''' <summary>Behind SSLAYERISOLDLG's check, its OK branch: the group picked in the dialog and applied gives
    ''' its layers, which are isolated: the group's layer stays on, the others are switched off.</summary>
    <Fact>
    Public Sub LayerIsolDlg_IsolatesTheLayersOfThePickedGroup()
        EnsureLoaded()
        WithData(Sub(Data)
                     AcStandIn.HostSession.NewDrawing()
                     AcStandIn.HostSession.Output = TextWriter.Null
                     Dim S As String = Suffix()
                     Dim Group As String = "GV_ISO_" & S, Kept As String = "GV_KEEP_" & S, Other As String = "GV_OTHER_" & S
                     AddLayer(Kept, 1) : AddLayer(Other, 2)
                     Dim Ly = TelreNex.CsAcDatasOleDbServer.SharedDsAcLyIsol
                     Ly.LyIsol_GroupeName.AddLyIsol_GroupeNameRow(Group, "USER", "", "", False, False, Date.Today, S)
                     Dim Row = Ly.LyIsol_LayersName.NewLyIsol_LayersNameRow()
                     Row.GroupeName = Group : Row.Id = S : Row.LayerName = Kept : Row.ItemUse = 0
                     Ly.LyIsol_LayersName.AddLyIsol_LayersNameRow(Row)
                     CsRegistre.SetRegBOOL(RegRootKey.HKEY_LOCAL_MACHINE, "SSLAYERISOL", "LyIsolFlag", False, False)

                     Dim Frm As New CFAcLayerIsolDlg With {.DsAcLyIsol = Ly}
                     DrivingErrors.Clear()
                     ' the groups are listed once the dialog's Shown has run: the pick waits for it
                     Using Driver = Driving(Of CFAcLayerIsolDlg)(Sub(F) F.BeginInvoke(New Action(Sub()
                                                                                                  Try
                                                                                                      Dim Lw = Ctl(Of Infragistics.Win.UltraWinListView.UltraListView)(F, "LwGroupe")
                                                                                                      Lw.Items.Cast(Of Infragistics.Win.UltraWinListView.UltraListViewItem)().First(Function(I) CStr(I.Key) = Group).CheckState = WinForms.CheckState.Checked
                                                                                                      Dim Apply = Ctl(Of WinForms.Button)(F, "BtnAppliquerFiltre")
                                                                                                      If Not Apply.Enabled Then Throw New InvalidOperationException("no group selected")
                                                                                                      Apply.PerformClick()
                                                                                                  Catch Ex As Exception
                                                                                                      DrivingErrors.Add(Ex)
                                                                                                      F.DialogResult = WinForms.DialogResult.Cancel
                                                                                                  End Try
                                                                                              End Sub)))
                         Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(Frm)
                     End Using
                     Assert.True(DrivingErrors.Count = 0, String.Join(vbLf, DrivingErrors))
                     Assert.Equal(WinForms.DialogResult.OK, Frm.DialogResult)
                     Assert.True(Frm.ApplyFilter)
                     CsAcAppTools.m_LyIsolFlag = Frm.LyIsolFlag
                     Dim Layers As New ArrayList
                     For Each Name As String In Frm.ListLayers
                         Layers.AddRange(CsAcLayerIsol.GetFilterLayers(Name))
                     Next
                     Frm.Dispose()
                     AcCommands.SetListLayerIsol(Layers)

                     Assert.False(LayerOf(Kept).IsOff)
                     Assert.True(LayerOf(Other).IsOff)
                 End Sub)
    End Sub

    ''' <summary>Behind SSNAMEDLAYERISOL's check, the isolation it runs on the typed prefix: the layers whose
    ''' name begins with the prefix, whatever the case, stay on; every other layer is switched off.</summary>
    <Fact>
    Public Sub NamedLayerIsol_KeepsOnlyTheLayersOfThePrefix()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        Dim S As String = Suffix()
        AddLayer("GV_NI_" & S & "_A", 1) : AddLayer("gv_ni_" & S & "_b", 2) : AddLayer("GV_OTHER_" & S, 3)

        LorbeNia.CsLayers.IsolLayers("gv_ni_" & S, False)

        Assert.False(LayerOf("GV_NI_" & S & "_A").IsOff)
        Assert.False(LayerOf("gv_ni_" & S & "_b").IsOff)
        Assert.True(LayerOf("GV_OTHER_" & S).IsOff)
    End Sub

    ''' <summary>SSRENAMELAYERS, the CadNorm option "use the prefix" on, renames SSCHASSIS… to BRIROREN_CHASSIS… and SS… to the drawing's prefix (the
    ''' entities follow their layer), then purges the layers nothing uses.</summary>
    <Fact>
    Public Sub RenameLayers_RenamesTheSSLayersAndPurges()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        LorbeNia.CsXrdVariable.DwgSetVar("DwgPrefix", "LEP_")
        Dim S As String = Suffix()
        Dim Chassis As ObjectId = AddLine("SSCHASSIS_" & S), Pipe As ObjectId = AddLine("SSGV_" & S)
        ' an SS further in the name stays: only the leading one is replaced
        Dim Basse As ObjectId = AddLine("SSGV_BASSE_" & S)
        AddLayer("GV_EMPTY_" & S, 4)
        Dim SavedUse As Boolean = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "UsePreFixLayer", True)
        Try
            CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "UsePreFixLayer", True)
            Run("SSRENAMELAYERS")
        Finally
            CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "UsePreFixLayer", SavedUse)
        End Try

        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Lt As LayerTable = Tr.GetObject(Db.LayerTableId, OpenMode.ForRead)
            Assert.False(Lt.Has("SSCHASSIS_" & S) OrElse Lt.Has("SSGV_" & S) OrElse Lt.Has("GV_EMPTY_" & S))
            Assert.Equal("BRIROREN_CHASSIS_" & S, CType(Tr.GetObject(Chassis, OpenMode.ForRead), Entity).Layer)
            Assert.Equal("LEP_GV_" & S, CType(Tr.GetObject(Pipe, OpenMode.ForRead), Entity).Layer)
            Assert.Equal("LEP_GV_BASSE_" & S, CType(Tr.GetObject(Basse, OpenMode.ForRead), Entity).Layer)
            Assert.True(Lt.Has("BRIROREN_CHASSIS_" & S) AndAlso Lt.Has("LEP_GV_" & S))
        End Using
    End Sub

    ''' <summary>SSRENAMELAYERS with the CadNorm option "use the prefix" off: SSCHASSIS… is still renamed, the
    ''' other SS… layers keep their name.</summary>
    <Fact>
    Public Sub RenameLayers_WithoutThePrefixOption_KeepsTheSSLayers()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        LorbeNia.CsXrdVariable.DwgSetVar("DwgPrefix", "LEP_")
        Dim SavedUse As Boolean = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "UsePreFixLayer", True)
        Dim S As String = Suffix()
        Dim Chassis As ObjectId = AddLine("SSCHASSIS_" & S), Pipe As ObjectId = AddLine("SSGV_" & S)
        Try
            CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "UsePreFixLayer", False)
            Run("SSRENAMELAYERS")
        Finally
            CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "UsePreFixLayer", SavedUse)
        End Try

        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Assert.Equal("BRIROREN_CHASSIS_" & S, CType(Tr.GetObject(Chassis, OpenMode.ForRead), Entity).Layer)
            Assert.Equal("SSGV_" & S, CType(Tr.GetObject(Pipe, OpenMode.ForRead), Entity).Layer)
        End Using
    End Sub

    ''' <summary>What the converter's Appliquer runs: the layers of the model are renamed, take the model's
    ''' colour, keep their entities, and the success is shown.</summary>
    <Fact>
    Public Sub LayersConverter_Appliquer_RenamesAndRecoloursTheLayers()
        EnsureLoaded()
        WithData(Sub(Data)
                     AcStandIn.HostSession.NewDrawing()
                     Dim S As String = Suffix()
                     Dim OldName As String = "GV_OLD_" & S, NewName As String = "GV_NEW_" & S
                     Dim LineId As ObjectId = AddLine(OldName)
                     Dim Form As New CFAcLayersConverter With {.MajLayers = True, .PurgeLayers = True}
                     Form.LayerCollToConvert.add(New LayerItem With {.LayerName = OldName, .LayerNewName = NewName, .ColorIndex = 6, .LineType = "Continuous", .LineWeight = -3, .LayerOn = True})
                     Dim Boxes As New List(Of String)
                     Using Answering(WinForms.DialogResult.OK, Boxes)
                         Handler("ObjAcLayersConverter_Appliquer").Invoke(Nothing, {Form, False})
                     End Using
                     Assert.Contains(Boxes, Function(B) B.Contains("succès"))
                     Using Tr As Transaction = Db.TransactionManager.StartTransaction()
                         Dim Lt As LayerTable = Tr.GetObject(Db.LayerTableId, OpenMode.ForRead)
                         Assert.False(Lt.Has(OldName))
                         Assert.Equal(NewName, CType(Tr.GetObject(LineId, OpenMode.ForRead), Entity).Layer)
                     End Using
                     Assert.Equal(6, LayerOf(NewName).Color.ColorIndex)
                 End Sub)
    End Sub

    ''' <summary>SSLAYERSCONVERTER in the trial; a model made with "Nouveau Modèle", a layer added with the
    ''' navigator's "Nouveau", saved with Ok: reopened, the window shows that model with its layer.</summary>
    <Fact>
    Public Sub LayersConverter_Reopened_ShowsTheLayersOfTheSavedModel()
        EnsureLoaded()
        InTrial(Sub(Data)
                     AcStandIn.HostSession.NewDrawing()
                     Dim Model As String = Nothing, Layers As New List(Of String)
                     DrivingErrors.Clear()
                     Try
                         Using Boxer = Answering(WinForms.DialogResult.No, New List(Of String)),
                               Dlg = Driving(Sub(D As CFAcLayersConverterDlg) Ctl(Of WinForms.Button)(D, "BtnOk").PerformClick()),
                               Driver = Driving(Sub(F As CFAcLayersConverter)
                                                    Ctl(Of WinForms.Button)(F, "BtnAddModel").PerformClick()
                                                    SelrevelTestData.ItemClicked(F, "BdnLayers", "BdnAddNewItem")
                                                    Ctl(Of WinForms.Button)(F, "BtnOk").PerformClick()
                                                End Sub)
                             Run("SSLAYERSCONVERTER")
                         End Using
                         Using Driver = Driving(Sub(F As CFAcLayersConverter)
                                                    Model = Ctl(Of Infragistics.Win.UltraWinGrid.UltraCombo)(F, "CbModel").Text
                                                    For Each R In Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(F, "GridLayers").Rows
                                                        Layers.Add(R.Cells("cLayerName").Text)
                                                    Next
                                                    Ctl(Of WinForms.Button)(F, "BtnAnnuler").PerformClick()
                                                End Sub)
                             Run("SSLAYERSCONVERTER")
                         End Using
                         Assert.True(DrivingErrors.Count = 0, String.Join(vbLf, DrivingErrors))
                         Assert.Equal("Model_0", Model)
                         Assert.Equal({"Calque_0"}, Layers)
                     Finally
                         AcCommands.ObjAcLayersConverter?.Dispose() : AcCommands.ObjAcLayersConverter = Nothing
                     End Try
                 End Sub)
    End Sub

    ''' <summary>The handler of 017 CFLayerIsol's DataUpdated: the groups the dialog added are merged into the
    ''' data server and written to the LyIsol_ tables.</summary>
    <Fact>
    Public Sub LayerIsol_DataUpdated_WritesTheGroupToTheDataBase()
        EnsureLoaded()
        WithData(Sub(Data)
                     Dim Group As String = "GV_GRP_" & Suffix()
                     Dim Changes As New TelreNex.DsAcLyIsol
                     Dim R = Changes.LyIsol_GroupeName.NewLyIsol_GroupeNameRow()
                     R.GroupeName = Group : R.Description = "Essai" : R.Id = Guid.NewGuid().ToString()
                     Changes.LyIsol_GroupeName.AddLyIsol_GroupeNameRow(R)
                     Dim E As New TelreNex.UpdateDataEndEventArgs(Changes, Changes, 0, 0, 0, False)

                     Handler("ObjAwLayerIsol_DataUpdated").Invoke(Nothing, {Nothing, E})

                     Assert.False(E.UpdateError)
                     Assert.Equal(1, E.DatasAdded)
                     Assert.Equal(1L, CLng(SelrevelTestData.Scalar(Data.DataBase, "SELECT COUNT(*) FROM LyIsol_GroupeName WHERE GroupeName = ?", Group)))
                 End Sub)
    End Sub

    ''' <summary>The same handler given a layer of a group the data server lacks: the merge breaks a constraint,
    ''' the error is shown and the dialog is told that the save failed.</summary>
    <Fact>
    Public Sub LayerIsol_DataUpdated_ReportsAMergeThatBreaksAConstraint()
        EnsureLoaded()
        WithData(Sub(Data)
                     Dim Changes As New TelreNex.DsAcLyIsol With {.EnforceConstraints = False}
                     Dim L = Changes.LyIsol_LayersName.NewLyIsol_LayersNameRow()
                     L.GroupeName = "GV_NOGRP_" & Suffix() : L.LayerName = "GV_L" : L.Id = Guid.NewGuid().ToString()
                     Changes.LyIsol_LayersName.AddLyIsol_LayersNameRow(L)
                     Dim E As New TelreNex.UpdateDataEndEventArgs(Changes, Changes, 0, 0, 0, False)
                     Dim Boxes As New List(Of String)
                     Using Answering(WinForms.DialogResult.OK, Boxes)
                         Handler("ObjAwLayerIsol_DataUpdated").Invoke(Nothing, {Nothing, E})
                     End Using
                     Assert.Contains(Boxes, Function(B) B.Contains("LayerIsol"))
                     Assert.True(E.UpdateError)
                 End Sub)
    End Sub

    ''' <summary>SSLAYERISOL in the product's trial (the first-run date today) shows the isolation-group window;
    ''' closed with Ok, then with Annuler, the command takes the window's result and ends without an error.</summary>
    <Fact>
    Public Sub LayerIsol_ClosesWithOkAndAnnuler()
        EnsureLoaded()
        InTrial(Sub(Data)
                     AcStandIn.HostSession.NewDrawing()
                     For Each Btn In {"BtnOk", "BtnAnnuler"}
                         Dim Shown As Boolean, Out As String
                         Using Boxer = Answering(WinForms.DialogResult.No, New List(Of String)),
                               Driver = Driving(Sub(F As RenteNor.CFLayerIsol)
                                           Shown = True
                                           Ctl(Of WinForms.Button)(F, Btn).PerformClick()
                                       End Sub)
                             Out = Run("SSLAYERISOL")
                         End Using
                         Assert.True(Shown, Btn)
                         Assert.True(Not Out.Contains("Exception"), Out)
                     Next
                 End Sub)
    End Sub

    ''' <summary>Behind SSLAYERISOL's check, the form set up as the command sets it: "Nouveau Groupe" adds a
    ''' group with the next free name; saved (Enregistrer), the module's DataUpdated handler writes it to the data base.</summary>
    <Fact>
    Public Sub LayerIsol_NewGroupe_IsWrittenToTheDataBase()
        EnsureLoaded()
        WithData(Sub(Data)
                     Dim Server = TelreNex.CsAcDatasOleDbServer.SharedAcDatasServer
                     Using Frm As New RenteNor.CFLayerIsol With {.FormShowMode = frmShowMode.Dialog, .DataType = Server.DataType, .DataSetDatas = Server.DataSetLyIsol, .DataSetCadNorm = Server.DataSetCadNorm, .LayerColl = LorbeNia.CsLayers.LstLayers(False, False)}
                         AcCommands.ObjAwLayerIsol = Frm
                         Try
                             Frm.Show()
                             WinForms.Application.DoEvents()
                             Dim Boxes As New List(Of String)
                             Using Answering(WinForms.DialogResult.OK, Boxes)
                                 SelrevelTestData.ItemClicked(Frm, "BdnGroupe", "BdnAddNewItem")
                                 Dim Name As String = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Frm, "GridGroupe").ActiveRow.Cells("GroupeName").Text
                                 SelrevelTestData.ItemClicked(Frm, "BdnGroupe", "BdnUpdateItem")
                                 Assert.True(Boxes.Count = 0, String.Join(" | ", Boxes))
                                 Assert.StartsWith("Groupe_", Name)
                                 Assert.Equal(1L, CLng(SelrevelTestData.Scalar(Data.DataBase, "SELECT COUNT(*) FROM LyIsol_GroupeName WHERE GroupeName = ?", Name)))
                             End Using
                         Finally
                             AcCommands.ObjAwLayerIsol = Nothing
                         End Try
                     End Using
                 End Sub)
    End Sub

    ''' <summary>SSLAYERISOL in the trial, "Nouveau Groupe", its name and description typed and Tab out
    ''' of its row, then another group typed in the add-row and Tab; Ok (saved: Yes) writes both, from the empty list,
    ''' then again with those groups there.</summary>
    <Fact>
    Public Sub LayerIsol_NewGroupeThenAddRow_SavesBoth()
        EnsureLoaded()
        InTrial(Sub(Data)
                     AcStandIn.HostSession.NewDrawing()
                     For Each Names In {({"ISOL_A", "ISOL_B"}), ({"ISOL_C", "ISOL_D"})}
                         Dim Out As String
                         Using Boxer = Answering(WinForms.DialogResult.Yes, New List(Of String)),
                               Driver = Driving(Sub(F As RenteNor.CFLayerIsol)
                                           Dim Grid = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(F, "GridGroupe")
                                           SelrevelTestData.ItemClicked(F, "BdnGroupe", "BdnAddNewItem")
                                           SelrevelTestData.TypeIn(Grid, Grid.ActiveRow.Index, "GroupeName", WinForms.Keys.Tab, Names(0), "quatre")
                                           SelrevelTestData.TypeIn(Grid, -1, "GroupeName", WinForms.Keys.Tab, Names(1))
                                           Ctl(Of WinForms.Button)(F, "BtnOk").PerformClick()
                                       End Sub)
                             Out = Run("SSLAYERISOL")
                         End Using
                         For Each Name In Names
                             Assert.True(1L = CLng(SelrevelTestData.Scalar(Data.DataBase, "SELECT COUNT(*) FROM LyIsol_GroupeName WHERE GroupeName = ?", Name)), Name & ": " & Out & String.Join(vbLf, DrivingErrors))
                         Next
                     Next
                 End Sub)
    End Sub

    ''' <summary>SSNEWDEFAUTLAYOUT makes the default layout Présentation1; SSERASELAYOUTS, answered Yes, makes
    ''' a new default layout and deletes the others but the kept names.</summary>
    <Fact>
    Public Sub EraseLayouts_KeepsOnlyTheDefaultLayouts()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        LayoutManager.Current.CreateLayout("GV_PLAN")
        Run("SSNEWDEFAUTLAYOUT")
        Assert.Equal("Présentation1", LayoutManager.Current.CurrentLayout)

        Using Answering(WinForms.DialogResult.Yes, New List(Of String))
            Run("SSERASELAYOUTS")
        End Using

        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Dict As DBDictionary = Tr.GetObject(Db.LayoutDictionaryId, OpenMode.ForRead)
            Assert.Equal({"Model", "Présentation1", "Présentation2"}, Dict.Cast(Of DBDictionaryEntry)().Select(Function(E) E.Key).OrderBy(Function(K) K).ToArray())
        End Using
    End Sub

    ''' <summary>SSPREFERENCE, run in the host, starts SSWpfPreference.exe from the modules' folder (GetAppPath),
    ''' where the program lies (the test runner copies the modules apart: the program is put beside them as in bin/).
    ''' The started runtime is told (MONO_LOG_DEST, inherited by the child process) to write the assemblies it loads to
    ''' a file: the program it runs is the one beside the modules. WPF itself cannot run here.</summary>
    <Fact>
    Public Sub Preference_StartsTheWpfPreferenceBesideTheModules()
        EnsureLoaded()
        Dim Program As String = Path.Combine(MelviBex.CsFileFolder.GetAppPath(), "SSWpfPreference.exe")
        Dim Built As String = Path.Combine(Path.GetDirectoryName(New Uri(GetType(CsAcAppTools).Assembly.CodeBase).LocalPath), "SSWpfPreference.exe")
        If Not File.Exists(Program) Then File.Copy(Built, Program)
        Dim Log As String = Path.Combine(Path.GetTempPath(), "GV_PREF_" & Suffix() & ".log")
        Dim Vars As New Dictionary(Of String, String) From {{"MONO_LOG_LEVEL", "info"}, {"MONO_LOG_MASK", "asm"}, {"MONO_LOG_DEST", Log}}
        Dim Saved = Vars.Keys.ToDictionary(Function(K) K, Function(K) Environment.GetEnvironmentVariable(K))
        Dim Boxes As New List(Of String)
        Using Answering(WinForms.DialogResult.OK, Boxes)
            Try
                For Each V In Vars : Environment.SetEnvironmentVariable(V.Key, V.Value) : Next
                Run("SSPREFERENCE")
            Finally
                For Each V In Saved : Environment.SetEnvironmentVariable(V.Key, V.Value) : Next
            End Try
        End Using
        Assert.Empty(Boxes)
        Dim Text As String = ""
        Dim Until As Date = Date.Now.AddSeconds(30)
        Do While Not Text.Contains("SSWpfPreference.exe") AndAlso Date.Now < Until
            Threading.Thread.Sleep(100)
            If File.Exists(Log) Then
                Using R As New StreamReader(New FileStream(Log, FileMode.Open, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete))
                    Text = R.ReadToEnd()
                End Using
            End If
        Loop
        Assert.Contains("-> " & Path.GetFullPath(Program), Text)
        File.Delete(Log)
    End Sub

    ''' <summary>SSLISTALIASLAYERS, run in the host, prints each layer of the drawing with the alias its
    ''' description holds ([ALIAS!name]), and an empty alias for a layer without one.</summary>
    <Fact>
    Public Sub ListAliasLayers_PrintsEachLayerWithItsAlias()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        Dim Wall As String = "GV_ALIAS_" & Suffix()
        Dim Id As ObjectId = AddLayer(Wall, 3), Bare As String = "GV_BARE_" & Suffix()
        AddLayer(Bare, 1)
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            CType(Tr.GetObject(Id, OpenMode.ForWrite), LayerTableRecord).Description = "[ALIAS!MUR_EXT] murs"
            Tr.Commit()
        End Using

        Dim Out As String = Run("SSLISTALIASLAYERS")

        Assert.Contains("Nom : " & Wall & " Alias : MUR_EXT", Out)
        Assert.Contains("Nom : " & Bare & " Alias : ", Out.Split({vbCr, vbLf}, StringSplitOptions.None))
    End Sub

    ''' <summary>SSLISTPAN, run in the host, lists the status-bar panes that the start adds with their tool tips;
    ''' their texts are " LY " and " XREF_LY ", not the "LY" and "XREF_LY" it looks for, so it leaves their style as it is.</summary>
    <Fact>
    Public Sub ListPan_ListsTheIsolationPanesOfTheStart()
        EnsureLoaded()
        Dim Added = Autodesk.AutoCAD.ApplicationServices.Application.StatusBar.Panes.Cast(Of Autodesk.AutoCAD.Windows.Pane)().Where(Function(P) P.Text.Contains("LY ")).ToList()
        Assert.Equal(2, Added.Count)
        Dim Styles = Added.Select(Function(P) P.Style).ToList()

        Dim Out As String = Run("SSLISTPAN")

        For Each P In Added
            Assert.Contains("Text: " & P.Text & "  ToolTipText: " & P.ToolTipText, Out)
        Next
        Assert.Contains("ToolTipText: Isole le groupe de calque(s)", Out)
        Assert.Equal(Styles, Added.Select(Function(P) P.Style).ToList())
    End Sub

    ''' <summary>SSPURGELAYERS, run in the host, erases the layers that nothing uses and keeps a layer that
    ''' an entity is on, and layer 0.</summary>
    <Fact>
    Public Sub PurgeLayers_ErasesOnlyTheUnusedLayers()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        Dim Unused As String = "GV_PURGE_" & Suffix(), Used As String = "GV_KEEP_" & Suffix()
        Dim UnusedId As ObjectId = AddLayer(Unused, 2)
        AddLine(Used)

        Run("SSPURGELAYERS")

        Assert.True(UnusedId.IsErased)
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Lt As LayerTable = Tr.GetObject(Db.LayerTableId, OpenMode.ForRead)
            Assert.False(Lt.Has(Unused))
            Assert.True(Lt.Has(Used))
            Assert.True(Lt.Has("0"))
        End Using
    End Sub

    ''' <summary>What SSCOUDE runs once its dialog, 007 CFCoude, says OK: the elbow's inner, outer and axis
    ''' arcs (radius ∓ half the diameter) over the given angle become the block SSCOUDE__0.</summary>
    <Fact>
    Public Sub SetCoude_MakesTheElbowBlockFromItsDimensions()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        AddAxeLinetype()
        Dim Coude As New JallaVan.CFCoude(True) With {.Diamètre = 100, .Rayon = 200, .Angle = 90, .EchTlAxe = 1, .OptBloc = True}
        Dim Answers As New Queue(Of String)({"500,500"})
        AcStandIn.HostSession.LineReader = Function() If(Answers.Count > 0, Answers.Dequeue(), Nothing)
        AcStandIn.HostSession.Output = TextWriter.Null

        GetType(CsAcSymParametric).GetMethod("SetCoude", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(New CsAcSymParametric(), {Coude})

        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForRead)
            Assert.True(Bt.Has("SSCOUDE__0"))
            Dim Arcs = CType(Tr.GetObject(Bt("SSCOUDE__0"), OpenMode.ForRead), BlockTableRecord).Cast(Of ObjectId)().Select(Function(Id) Tr.GetObject(Id, OpenMode.ForRead)).OfType(Of Arc)().ToList()
            Assert.Equal({150.0, 250.0, 200.0}, Arcs.Select(Function(A) Math.Round(A.Radius, 6)).ToArray())
            Assert.All(Arcs, Sub(A)
                                 Assert.Equal(Math.PI, A.StartAngle, 6)
                                 Assert.Equal(1.5 * Math.PI, A.EndAngle, 6)
                             End Sub)
        End Using
    End Sub

    ''' <summary>SSCOUDE's angle pick: in 007's CFCoude the angle's pick button closes the dialog with Retry; the angle
    ''' then picked on screen (base 0,0, points 100,0 and 0,100: a right angle) comes back in the dialog as 90 degrees,
    ''' the unit of its field, and OK draws the elbow's arcs over a quarter turn.</summary>
    <Fact>
    Public Sub Coude_TakesTheAnglePickedOnScreenInDegrees()
        Const Section As String = JallaVan.CFCoude.REGNET_SECTION_V_COUDE
        For Each V In {("Diamètre", 100.0), ("Rayon", 200.0), ("Angle", 45.0), ("EchTlAxe", 1.0)}
            CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, Section, V.Item1, V.Item2)
        Next
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, Section, "OptBloc", True)
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        AddAxeLinetype()
        DrivingErrors.Clear()
        Dim Answers As New Queue(Of String)({"0,0", "100,0", "0,100", "500,500"})
        Dim Out As New StringWriter()
        AcStandIn.HostSession.LineReader = Function() If(Answers.Count > 0, Answers.Dequeue(), Nothing)
        AcStandIn.HostSession.Output = Out
        Dim Shown As Integer, AngleShown As String = Nothing
        Try
            Using Boxer = Answering(WinForms.DialogResult.OK, New List(Of String)), Driver = Driving(Of JallaVan.CFCoude)(Sub(F)
                                                                                                                           Shown += 1
                                                                                                                           If Shown = 2 Then AngleShown = Ctl(Of WinForms.TextBox)(F, "ChpAngle").Text
                                                                                                                           Ctl(Of WinForms.Button)(F, If(Shown = 1, "BtnPickAngle", If(Shown = 2, "BtnOk", "BtnAnnuler"))).PerformClick()
                                                                                                                       End Sub)
                Assert.True(AcStandIn.HostSession.RunCommand("SSCOUDE"))
            End Using
        Finally
            AcStandIn.HostSession.Output = TextWriter.Null
        End Try
        Assert.True(DrivingErrors.Count = 0, String.Join(vbLf, DrivingErrors))
        Assert.DoesNotContain("; error", Out.ToString())
        Assert.Equal(2, Shown)
        Assert.Equal(90.0, CDbl(AngleShown), 6)

        Dim Arcs = BlockContent("SSCOUDE__0").OfType(Of Arc)().ToList()
        Assert.Equal(3, Arcs.Count)
        Assert.All(Arcs, Sub(A)
                             Assert.Equal(Math.PI, A.StartAngle, 6)
                             Assert.Equal(1.5 * Math.PI, A.EndAngle, 6)
                         End Sub)
    End Sub

    ''' <summary>Types each value into its field as a user would: the field takes the focus, its text is replaced, and
    ''' the focus moves on, which validates it; the last one is validated by focusing Leave.</summary>
    Private Shared Sub TypeIn(Frm As WinForms.Form, Leave As String, ParamArray NameValue() As String)
        For I As Integer = 0 To NameValue.Length - 1 Step 2
            Dim Fld = Ctl(Of WinForms.TextBox)(Frm, NameValue(I))
            Fld.Focus() : Fld.SelectAll() : Fld.SelectedText = NameValue(I + 1)
            Ctl(Of WinForms.Control)(Frm, If(I + 2 < NameValue.Length, NameValue(I + 2), Leave)).Focus()
        Next
    End Sub

    ''' <summary>Shows Frm as the command does, drives it with Body (then OK), and when it closes with OK runs the
    ''' fitting's drawing routine of CsAcSymParametric on it, inserting the block at 500,500.</summary>
    Private Shared Sub DrawFitting(Of T As WinForms.Form)(Frm As T, Routine As String, Body As Action(Of T))
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        AddAxeLinetype()
        DrivingErrors.Clear()
        Dim Boxes As New List(Of String)
        Using Boxer = Answering(WinForms.DialogResult.OK, Boxes), Driver = Driving(Of T)(Sub(F)
                                                                                              Body(F)
                                                                                              Ctl(Of WinForms.Button)(F, "BtnOk").PerformClick()
                                                                                          End Sub)
            Frm.ShowDialog()
        End Using
        Assert.True(DrivingErrors.Count = 0, String.Join(vbLf, DrivingErrors) & String.Join("|", Boxes))
        Assert.Equal(WinForms.DialogResult.OK, Frm.DialogResult)
        Dim Answers As New Queue(Of String)({"500,500"})
        AcStandIn.HostSession.LineReader = Function() If(Answers.Count > 0, Answers.Dequeue(), Nothing)
        AcStandIn.HostSession.Output = TextWriter.Null
        GetType(CsAcSymParametric).GetMethod(Routine, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(New CsAcSymParametric(), {Frm})
        Frm.Dispose()
    End Sub

    ''' <summary>The entities of a block definition, read in a transaction of their own.</summary>
    Private Shared Function BlockContent(Name As String) As List(Of Entity)
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForRead)
            Assert.True(Bt.Has(Name), Name)
            Return CType(Tr.GetObject(Bt(Name), OpenMode.ForRead), BlockTableRecord).Cast(Of ObjectId)().Select(Function(Id) CType(Tr.GetObject(Id, OpenMode.ForRead), Entity)).ToList()
        End Using
    End Function

    Private Shared Function Vertices(Pl As Polyline) As Point2d()
        Return Enumerable.Range(0, Pl.NumberOfVertices).Select(Function(I) New Point2d(Math.Round(Pl.GetPoint2dAt(I).X, 3) + 0.0, Math.Round(Pl.GetPoint2dAt(I).Y, 3) + 0.0)).ToArray()
    End Function

    ''' <summary>SSEMBRANCHEMENT behind its licence read: 007's CFEmbranchement is shown, an angle of 0
    ''' and a branch length X2 of 100 are typed, OK; the tee drawn from the dialog's outline and axes, turned a quarter
    ''' turn, becomes the block SSEMB__0: the closed outline of the run (D 110, X1 90 above and X3 180 below the branch
    ''' axis) and the branch axis ending X2 out.</summary>
    <Fact>
    Public Sub SetEmbranchement_MakesTheTeeBlockFromTheTypedDimensions()
        Const Section As String = JallaVan.CFEmbranchement.REGNET_SECTION_V_COUDE
        For Each V In {("Diamètre", 110.0), ("Diamètre1", 56.0), ("Angle", 45.0), ("X1", 90.0), ("X2", 180.0), ("X3", 180.0), ("Hauteur", 270.0)}
            CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, Section, V.Item1, V.Item2)
        Next
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, Section, "OptFermé", True)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, Section, "OptBloc", True)

        DrawFitting(New JallaVan.CFEmbranchement(True), "SetEmbranchement", Sub(F) TypeIn(F, "ChpDiamètre", "ChpAngle", "0", "ChpX2", "100"))

        Dim Lines = BlockContent("SSEMB__0").OfType(Of Polyline)().ToList()
        Dim Outline = Lines.Single(Function(P) P.Closed)
        Assert.Equal({New Point2d(-90, 55), New Point2d(-90, -55), New Point2d(180, -55), New Point2d(180, 55), New Point2d(28, 55), New Point2d(28, 100), New Point2d(-28, 100), New Point2d(-28, 55)}, Vertices(Outline))
        Assert.Contains(Lines, Function(P) P.Linetype = "SSAXE" AndAlso Vertices(P).SequenceEqual({New Point2d(0, 0), New Point2d(0, 100)}))
        Assert.Contains(Lines, Function(P) P.Linetype = "SSAXE" AndAlso Vertices(P).SequenceEqual({New Point2d(-90, 0), New Point2d(180, 0)}))
    End Sub

    ''' <summary>SSDEMBRANCHEMENT behind its licence read: 007's CFDEmbranchement is shown, d1 60 and
    ''' X2 200 are typed, OK; the block SSDEMB__0 holds the circle of the run (D 100) and the branch outline from where
    ''' d1 meets the circle (x = 40) out to X2.</summary>
    <Fact>
    Public Sub SetDEmbranchement_MakesTheBranchBlockFromTheTypedDimensions()
        Const Section As String = JallaVan.CFDEmbranchement.REGNET_SECTION_V_COUDE
        For Each V In {("Diamètre", 100.0), ("Diamètre1", 56.0), ("Angle", 0.0), ("X2", 90.0)}
            CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, Section, V.Item1, V.Item2)
        Next
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, Section, "OptX2Angle", 0)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, Section, "OptFermé", True)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, Section, "OptBloc", True)

        DrawFitting(New JallaVan.CFDEmbranchement(True), "SetDEmbranchement", Sub(F) TypeIn(F, "ChpDiamètre", "ChpDiamètre1", "60", "ChpX2", "200"))

        Dim Content = BlockContent("SSDEMB__0")
        Assert.Equal(50.0, Content.OfType(Of Circle)().Single().Radius, 6)
        Assert.Contains(Content.OfType(Of Polyline)(), Function(P) Vertices(P).SequenceEqual({New Point2d(40, -30), New Point2d(200, -30), New Point2d(200, 30), New Point2d(40, 30)}))
    End Sub

    ''' <summary>SSREDUCTION behind its licence read: 007's CFReduction is shown, h (the first
    ''' straight length) 20 and d1 60 are typed, OK; the block SSRED__0 holds the closed outline (D 100 to d1 60 over
    ''' H0 100, h1 30) centred on its axis, and the cross line where the cone starts, h along.</summary>
    <Fact>
    Public Sub SetReduction_MakesTheReducerBlockFromTheTypedDimensions()
        Const Section As String = JallaVan.CFReduction.REGNET_SECTION_V_COUDE
        For Each V In {("Diamètre", 100.0), ("Diamètre1", 56.0), ("H0", 100.0), ("h", 37.0), ("h1", 30.0), ("A", 0.0)}
            CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, Section, V.Item1, V.Item2)
        Next
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, Section, "OptFermé", True)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, Section, "OptBloc", True)

        DrawFitting(New JallaVan.CFReduction(True), "SetReduction", Sub(F) TypeIn(F, "ChpDiamètre", "Chph", "20", "ChpDiamètre1", "60"))

        Dim Lines = BlockContent("SSRED__0").OfType(Of Polyline)().ToList()
        Dim Outline = Lines.Single(Function(P) P.Closed)
        Assert.Equal({New Point2d(0, 50), New Point2d(0, -50), New Point2d(20, -50), New Point2d(70, -30), New Point2d(100, -30), New Point2d(100, 30), New Point2d(70, 30), New Point2d(20, 50)}, Vertices(Outline))
        Assert.Contains(Lines, Function(P) Vertices(P).SequenceEqual({New Point2d(20, -50), New Point2d(20, 50)}))
        Assert.Contains(Lines, Function(P) P.Linetype = "SSAXE" AndAlso Vertices(P).SequenceEqual({New Point2d(0, 0), New Point2d(20, 0), New Point2d(70, 0), New Point2d(100, 0)}))
    End Sub

    ''' <summary>SSRECTANGLE behind its licence check: 033's CFAcRectangle is shown as the command shows it, a
    ''' length of 40 and a width of 20 are typed, the bottom-left anchor and the polyline are chosen, OK; the base point
    ''' is then asked for (100,50) and the rectangle drawn from that corner is a closed polyline.</summary>
    <Fact>
    Public Sub Rectangle_DrawsThePolylineFromTheTypedSizeAndAnchor()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        Const Section As String = CFAcRectangle.REGNET_SECTION_RECTANGLE
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, Section, "OptTypeLine", rTypeLine.Ligne)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, Section, "InsertPoint", rInsertPoint.PtCentre)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, Section, "OptInsBase", True)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, Section, "OptFenêtre", False)
        DrivingErrors.Clear()
        Dim Frm As New CFAcRectangle
        Using Driver = Driving(Of CFAcRectangle)(Sub(F)
                                                      TypeIn(F, "ChpLongueur", "ChpLongueur", "40", "ChpLargeur", "20")
                                                      Ctl(Of WinForms.RadioButton)(F, "OptBG").Checked = True
                                                      Ctl(Of WinForms.RadioButton)(F, "OptPolyLine").Checked = True
                                                      Ctl(Of WinForms.Button)(F, "BtnOk").PerformClick()
                                                  End Sub)
            Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(Frm)
        End Using
        Assert.True(DrivingErrors.Count = 0, String.Join(vbLf, DrivingErrors))
        Assert.Equal(WinForms.DialogResult.OK, Frm.DialogResult)
        Assert.True(Frm.OptionInsBase)
        Dim Answers As New Queue(Of String)({"100,50"})
        AcStandIn.HostSession.LineReader = Function() If(Answers.Count > 0, Answers.Dequeue(), Nothing)
        AcStandIn.HostSession.Output = TextWriter.Null
        Dim Cmd As New CsAcRectangle()
        Dim Pt = CType(GetType(CsAcRectangle).GetMethod("GetPointBase", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Cmd, {Frm.InsertPoint}), Autodesk.AutoCAD.EditorInput.PromptPointResult).Value
        Dim Ids As ObjectIdCollection = GetType(CsAcRectangle).GetMethod("SetRectangle", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Cmd, {Frm.Longueur, Frm.Largeur, Pt, Frm.InsertPoint, Frm.OptionLigne})
        Frm.Dispose()

        Assert.Equal(1, Ids.Count)
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Pl As Polyline = Tr.GetObject(Ids(0), OpenMode.ForRead)
            Assert.True(Pl.Closed)
            Assert.Equal({New Point2d(100, 70), New Point2d(140, 70), New Point2d(140, 50), New Point2d(100, 50)}, Vertices(Pl))
        End Using
    End Sub

    ''' <summary>SSDOPTION behind its licence check: 033's CFAcOptElements is shown as the command shows it, the
    ''' arc percentage and axis factor of the diameter symbol and the linetype scales of the single and of the double
    ''' diameter symbol are typed, OK: they are kept in HKCU SSELEMENTS, where SSDDIAMETRE reads them, each linetype
    ''' scale under its own key, DLtScale (which SSDIAMETRE reads) and DDLtScale (SSDDIAMETRE).</summary>
    <Fact>
    Public Sub OptElements_KeepsTheTypedDiameterSymbolOptions()
        EnsureLoaded()
        Const Section As String = "SSELEMENTS"
        Dim Keys = {"DDPercentArc", "DDAxeFactor", "DLtScale", "DDLtScale"}
        Dim Saved = Keys.Select(Function(K) CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, Section, K, "", False)).ToArray()
        DrivingErrors.Clear()
        Try
            CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, Section, "DDPercentArc", 50)
            CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, Section, "DDAxeFactor", 1.2)
            CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, Section, "DLtScale", 0.1)
            CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, Section, "DDLtScale", 0.1)
            Using Frm As New CFAcOptElements, Driver = Driving(Of CFAcOptElements)(Sub(F)
                                                                                        TypeIn(F, "ChpPercentArc", "ChpPercentArc", "30", "ChpDDAxeFactor", "1.5", "ChpDLtScale", "0.3", "ChpDDLtScale", "0.2")
                                                                                        Ctl(Of WinForms.Button)(F, "BtnOk").PerformClick()
                                                                                    End Sub)
                Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(Frm)
                Assert.True(DrivingErrors.Count = 0, String.Join(vbLf, DrivingErrors))
                Assert.Equal(WinForms.DialogResult.OK, Frm.DialogResult)
            End Using
            Assert.Equal(30.0, CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, Section, "DDPercentArc", 0, False))
            Assert.Equal(1.5, CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, Section, "DDAxeFactor", 0, False))
            Assert.Equal(0.3, CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, Section, "DLtScale", 0, False))
            Assert.Equal(0.2, CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, Section, "DDLtScale", 0, False))
        Finally
            For I As Integer = 0 To Keys.Length - 1
                If Saved(I) <> "" Then CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, Section, Keys(I), Saved(I), False)
            Next
        End Try
    End Sub

    ''' <summary>SSXPLODE behind its licence check, its steps on the reference it picks: the reference is
    ''' exploded into model space: what the block holds on layer 0 goes to the reference's layer, ByBlock colour becomes
    ''' ByLayer, a dimension is left out, and the reference is erased.</summary>
    <Fact>
    Public Sub Xplode_ExplodesTheReferenceOntoItsLayer()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        Dim RefLayer As String = "GV_XPL_" & Suffix()
        AddLayer(RefLayer, 5)
        Dim RefId As ObjectId
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Def As New Line(Point3d.Origin, New Point3d(10, 0, 0)) With {.Layer = "0", .ColorIndex = 0}
            Dim Dimension As New AlignedDimension(Point3d.Origin, New Point3d(10, 0, 0), New Point3d(5, 5, 0), "", ObjectId.Null)
            Dim BlockId As ObjectId = AddBlock(Db, Tr, "GV_XPL_" & Suffix(), Def)
            CType(Tr.GetObject(BlockId, OpenMode.ForWrite), BlockTableRecord).AppendEntity(Dimension)
            Tr.AddNewlyCreatedDBObject(Dimension, True)
            Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
            Dim R As New BlockReference(New Point3d(100, 100, 0), BlockId) With {.Layer = RefLayer}
            RefId = Ms.AppendEntity(R) : Tr.AddNewlyCreatedDBObject(R, True)
            Tr.Commit()
        End Using

        Using Trans As Transaction = Db.TransactionManager.StartTransaction()
            Dim RefBlock As BlockReference = Trans.GetObject(RefId, OpenMode.ForWrite, False)
            Assert.True(CBool(GetType(AcCommands).GetMethod("XplodeBlock", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(New AcCommands(), {RefBlock, RefBlock.Layer, True})))
            Trans.Commit()
        End Using

        Assert.True(RefId.IsErased)
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForRead)
            Dim Ents = Ms.Cast(Of ObjectId)().Select(Function(Id) Tr.GetObject(Id, OpenMode.ForRead)).ToList()
            Dim Ln As Line = Ents.OfType(Of Line)().Single()
            Assert.Equal(New Point3d(100, 100, 0), Ln.StartPoint)
            Assert.Equal(New Point3d(110, 100, 0), Ln.EndPoint)
            Assert.Equal(RefLayer, Ln.Layer)
            Assert.Equal(256S, Ln.ColorIndex)
            Assert.Empty(Ents.OfType(Of Dimension)())
        End Using
    End Sub

    ''' <summary>SSCATTR then SSPATTR behind their licence checks: the attribute values of the picked block are
    ''' kept, then given by tag to the attributes of the second block picked.</summary>
    <Fact>
    Public Sub CopyPasteAttributes_GivesTheValuesByTag()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        Dim Refs As New List(Of ObjectId)
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim BlockId As ObjectId = AddBlock(Db, Tr, "GV_ATT_" & Suffix(), New Line(Point3d.Origin, New Point3d(10, 0, 0)))
            Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
            For Each Values In {({"DN110", "PE"}), ({"DN50", "PP"})}
                Dim R As New BlockReference(New Point3d(Refs.Count * 50, 0, 0), BlockId)
                Refs.Add(Ms.AppendEntity(R)) : Tr.AddNewlyCreatedDBObject(R, True)
                For Each Att In {("DIAMETRE", Values(0)), ("MATIERE", Values(1))}
                    Dim A As New AttributeReference With {.Tag = Att.Item1, .TextString = Att.Item2}
                    R.AttributeCollection.AppendAttribute(A) : Tr.AddNewlyCreatedDBObject(A, True)
                Next
            Next
            Tr.Commit()
        End Using
        Dim Answers As New Queue(Of String)({Refs(0).Handle.ToString(), Refs(1).Handle.ToString()})
        AcStandIn.HostSession.LineReader = Function() If(Answers.Count > 0, Answers.Dequeue(), Nothing)
        AcStandIn.HostSession.Output = TextWriter.Null

        CsAcAppTools.ArrayAttribute = LorbeNia.CsBlockAttribute.GetBlockAttribute()
        LorbeNia.CsBlockAttribute.SetBlockAttribute(CsAcAppTools.ArrayAttribute)

        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Target As BlockReference = Tr.GetObject(Refs(1), OpenMode.ForRead)
            Dim Got = Target.AttributeCollection.Cast(Of ObjectId)().Select(Function(Id) CType(Tr.GetObject(Id, OpenMode.ForRead), AttributeReference)).ToDictionary(Function(A) A.Tag, Function(A) A.TextString)
            Assert.Equal("DN110", Got("DIAMETRE"))
            Assert.Equal("PE", Got("MATIERE"))
        End Using
    End Sub

    ''' <summary>SSPURGESYM behind its licence check, its steps in order: a manufacturer's symbol drawing is
    ''' cleaned: layer 0 is made current, the symbol settings are written (PDMODE 34), unused layers are purged, the old
    ''' SSPC_COTE layer becomes SSYM_COTE, and each entity of model space goes to layer 0 in ByBlock colour, a
    ''' dimension to SSYM_COTE in ByLayer colour.</summary>
    <Fact>
    Public Sub PurgeSym_CleansTheSymbolDrawing()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        AddAxeLinetype()
        Dim Unused As String = "GV_UNUSED_" & Suffix()
        Dim UnusedId As ObjectId = AddLayer(Unused, 4)
        Dim LineId As ObjectId = AddLine("GV_MANUF_" & Suffix())
        AddLayer("SSPC_COTE", 3)
        Dim DimId As ObjectId
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
            CType(Tr.GetObject(LineId, OpenMode.ForWrite), Entity).ColorIndex = 1
            Dim Dm As New AlignedDimension(Point3d.Origin, New Point3d(10, 0, 0), New Point3d(5, 5, 0), "", ObjectId.Null) With {.Layer = "SSPC_COTE", .ColorIndex = 2}
            DimId = Ms.AppendEntity(Dm) : Tr.AddNewlyCreatedDBObject(Dm, True)
            Tr.Commit()
        End Using
        AcStandIn.HostSession.Output = TextWriter.Null

        Using Answering(WinForms.DialogResult.OK, New List(Of String))
            LorbeNia.CsLayers.SetCurLayerName("0", 7)
            LorbeNia.CsSymCommun.SetComVariables()
            SSAcAppInterop.SSAcInterop.CsAcApplication.SetComPurgeAll(True)
            LorbeNia.CsSymCommun.SetComLayers()
            LorbeNia.CsSymCommun.SetComLineType()
            LorbeNia.CsSymCommun.SetComBlocks()
            LorbeNia.CsSymCommun.SetComAllEntity(True, True, True, True)
        End Using

        Assert.Equal(34, CInt(Core.Application.GetSystemVariable("PDMODE")))
        Assert.Equal("0", Core.Application.GetSystemVariable("CLAYER"))
        Assert.True(UnusedId.IsErased)
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Lt As LayerTable = Tr.GetObject(Db.LayerTableId, OpenMode.ForRead)
            Assert.False(Lt.Has("SSPC_COTE"))
            Dim Ln As Line = Tr.GetObject(LineId, OpenMode.ForRead)
            Assert.Equal("0", Ln.Layer)
            Assert.Equal(0S, Ln.ColorIndex)
            Dim Dm As Dimension = Tr.GetObject(DimId, OpenMode.ForRead)
            Assert.Equal("SSYM_COTE", Dm.Layer)
            Assert.Equal(256S, Dm.ColorIndex)
        End Using
    End Sub

    ''' <summary>SSPURGESYMGEBERIT's Geberit step: a block reference on GEB-TEXT is erased with the other entities of
    ''' that layer, and the step is kept: the axis on GEB-AXE goes to SSYM_AXES in the SSAXE linetype.</summary>
    <Fact>
    Public Sub PurgeSymGeberit_ErasesTheTextLayerAndKeepsTheAxes()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        AcStandIn.HostSession.Output = TextWriter.Null
        AddAxeLinetype()
        AddLayer("SSYM_AXES", 1)
        AddLayer("GEB-TEXT", 7)
        Dim Axe As ObjectId = AddLine("GEB-AXE")
        Dim Mark As String = "GV_GEB_" & Suffix()
        AddEntity(New Circle(Point3d.Origin, Vector3d.ZAxis, 1), Mark)
        Dim BlockId As ObjectId
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            BlockId = CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(Mark)
        End Using
        Dim Ref As ObjectId = AddEntity(New BlockReference(New Point3d(5, 5, 0), BlockId) With {.Layer = "GEB-TEXT"})

        GetType(CsAcSymCleaner).GetMethod("SetComGeberit", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, Nothing)

        Assert.True(Ref.IsErased)
        Assert.Equal("SSYM_AXES", Read(Of Line)(Axe).Layer)
        Assert.Equal("SSAXE", Read(Of Line)(Axe).Linetype)
    End Sub

    ''' <summary>SSREDUCTION's pick loop behind its licence read: in 007's CFReduction the pick button of
    ''' h closes the dialog with Retry and names h; the length then picked on screen (two points 20 apart) becomes h, the
    ''' dialog comes back and OK draws the reducer with its cone starting 20 along.</summary>
    <Fact>
    Public Sub SetReduction_TakesTheLengthPickedOnScreen()
        Const Section As String = JallaVan.CFReduction.REGNET_SECTION_V_COUDE
        For Each V In {("Diamètre", 100.0), ("Diamètre1", 60.0), ("H0", 100.0), ("h", 37.0), ("h1", 30.0), ("A", 0.0)}
            CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, Section, V.Item1, V.Item2)
        Next
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, Section, "OptFermé", True)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, Section, "OptBloc", True)
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        AddAxeLinetype()
        DrivingErrors.Clear()
        Dim Answers As New Queue(Of String)({"0,0", "20,0", "500,500"})
        AcStandIn.HostSession.LineReader = Function() If(Answers.Count > 0, Answers.Dequeue(), Nothing)
        AcStandIn.HostSession.Output = TextWriter.Null
        Dim Cmd As New CsAcSymParametric()
        Dim Frm As New JallaVan.CFReduction(True)
        Dim Shown As Integer, Picked As New List(Of JallaVan.PkrButton)
        Using Boxer = Answering(WinForms.DialogResult.OK, New List(Of String)), Driver = Driving(Of JallaVan.CFReduction)(Sub(F)
                                                                                                                               Shown += 1
                                                                                                                               Ctl(Of WinForms.Button)(F, If(Shown = 1, "BtnPickh", "BtnOk")).PerformClick()
                                                                                                                           End Sub)
            Do
                Frm.ShowDialog()
                If Frm.DialogResult = WinForms.DialogResult.Retry Then
                    Picked.Add(Frm.PickButton)
                    Dim Args() As Object = {0.0}
                    If Frm.PickButton = JallaVan.PkrButton.h AndAlso CBool(GetType(CsAcSymParametric).GetMethod("GetPickPoint", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Cmd, Args)) Then Frm.h = CDbl(Args(0))
                End If
            Loop Until Frm.DialogResult = WinForms.DialogResult.OK Or Frm.DialogResult = WinForms.DialogResult.Cancel Or Shown > 2
        End Using
        Assert.True(DrivingErrors.Count = 0, String.Join(vbLf, DrivingErrors))
        Assert.Equal({JallaVan.PkrButton.h}, Picked.ToArray())
        Assert.Equal(WinForms.DialogResult.OK, Frm.DialogResult)
        GetType(CsAcSymParametric).GetMethod("SetReduction", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Cmd, {Frm})
        Frm.Dispose()

        Dim Lines = BlockContent("SSRED__0").OfType(Of Polyline)().ToList()
        Assert.Contains(Lines, Function(P) Vertices(P).SequenceEqual({New Point2d(20, -50), New Point2d(20, 50)}))
    End Sub

    Private Shared ReadOnly DrivingErrors As New List(Of Exception)

    ''' <summary>Drives each modal form of type T once it shows (on the UI thread, as a click would).</summary>
    Private Shared Function Driving(Of T As WinForms.Form)(Body As Action(Of T)) As WinForms.Timer
        Dim Tm As New WinForms.Timer With {.Interval = 100}
        Dim Done As New List(Of WinForms.Form)
        AddHandler Tm.Tick, Sub()
                                If SelrevelTestData.Loading() Then Return
                                Dim Frm = WinForms.Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(F) F.Modal AndAlso F.Visible AndAlso Not Done.Contains(F))
                                If Frm Is Nothing Then Return
                                Done.Add(Frm)
                                ' a form shown again (a loop of ShowDialog) is driven again
                                AddHandler Frm.VisibleChanged, Sub() If Not Frm.Visible Then Done.Remove(Frm)
                                Tm.Stop()
                                Try
                                    Body(Frm)
                                Catch Ex As Exception
                                    ' an error in a tick would wait in Mono's exception dialog: the form is cancelled and the error kept
                                    DrivingErrors.Add(Ex)
                                    Frm.DialogResult = WinForms.DialogResult.Cancel
                                Finally
                                    Tm.Start()
                                End Try
                            End Sub
        Tm.Start()
        Return Tm
    End Function

    Private Shared Function Ctl(Of T As WinForms.Control)(Frm As WinForms.Form, Name As String) As T
        Return CType(Frm.Controls.Find(Name, True)(0), T)
    End Function

    ''' <summary>Behind the licence checks of SSAXE and SSLINETYPESET, their steps in order: SSAXE loads the
    ''' axis linetype from SELREVEL.lin of the support folder (as setup.sh makes it); SSLINETYPESET, in a new drawing,
    ''' finds the linetype the drawing lacks in the .lin files of the support path and loads it, then gives it and the
    ''' scale to the picked entities; with no pick set it makes the linetype current.</summary>
    <Fact>
    Public Sub LineTypeSet_LoadsTheLinetypeAndGivesItToThePickSet()
        EnsureLoaded()
        Dim Boxes As New List(Of String)
        Using Data As New SelrevelTestData(Setup:=True), Boxer = Answering(WinForms.DialogResult.OK, Boxes)
            AcStandIn.HostSession.NewDrawing()
            Data.SetValue("SSAPPLICATION", "CkLocal", "1")
            Dim Ed = Core.Application.DocumentManager.MdiActiveDocument.Editor

            ' SSAXE
            If LorbeNia.CsLineType.ExistLineType(AcCommands.SSDEFLTAXE) = False Then LorbeNia.CsLineType.LoadLineType(AcCommands.SSDEFLTAXE, "SELREVEL")
            Assert.True(LorbeNia.CsLineType.ExistLineType("SSAXE"), String.Join("|", Boxes))

            ' SSLINETYPESET with a line picked first
            AcStandIn.HostSession.NewDrawing()
            Ed = Core.Application.DocumentManager.MdiActiveDocument.Editor
            Dim LineId As ObjectId = AddLine("0")
            Ed.SetImpliedSelection({LineId})
            Dim LtId As ObjectId = LorbeNia.CsLineType.ExistLineType("SSAXE", False)
            Assert.False(LtId.IsValid)
            LtId = LorbeNia.CsLineType.LoadLineType("SSAXE", "")
            Assert.True(LtId.IsValid)
            Dim Res = Ed.SelectImplied()
            Assert.Equal(Autodesk.AutoCAD.EditorInput.PromptStatus.OK, Res.Status)
            Using Tr As Transaction = Db.TransactionManager.StartTransaction()
                For Each Id As ObjectId In Res.Value.GetObjectIds()
                    Dim Ent As Entity = Tr.GetObject(Id, OpenMode.ForWrite)
                    Ent.LinetypeId = LtId
                    Ent.LinetypeScale = 2.5
                Next
                Tr.Commit()
            End Using
            Using Tr As Transaction = Db.TransactionManager.StartTransaction()
                Dim Ln As Line = Tr.GetObject(LineId, OpenMode.ForRead)
                Assert.Equal("SSAXE", Ln.Linetype)
                Assert.Equal(2.5, Ln.LinetypeScale)
            End Using

            ' without a pick set
            Ed.SetImpliedSelection(New ObjectId() {})
            Assert.Equal(Autodesk.AutoCAD.EditorInput.PromptStatus.Error, Ed.SelectImplied().Status)
            LorbeNia.CsLineType.SetCurLineTypeId(LtId)
            Assert.Equal(LtId, Db.Celtype)
        End Using
    End Sub

    ''' <summary>Behind the licence checks of SSFILETPOLYLINE and SSRACPOLYLINE, their steps in order: each
    ''' selected polyline goes through the host's FILLET with the Polyline option ("P", "_P") and the radius typed, or
    ''' the stored one on Enter; FILLETRAD is put back and the radius stored as the next default.</summary>
    <Fact>
    Public Sub FiletPolyline_FilletsThePolylinesThroughTheHostFillet()
        EnsureLoaded()
        Dim Ed = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim NewPl = Function(Y As Double) As ObjectId
                        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
                            Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                            Dim Pl As New Polyline()
                            Pl.AddVertexAt(0, New Point2d(0, Y), 0, 0, 0)
                            Pl.AddVertexAt(1, New Point2d(1000, Y), 0, 0, 0)
                            Pl.AddVertexAt(2, New Point2d(1000, Y + 1000), 0, 0, 0)
                            Dim Id As ObjectId = Ms.AppendEntity(Pl) : Tr.AddNewlyCreatedDBObject(Pl, True)
                            Tr.Commit()
                            Return Id
                        End Using
                    End Function
        Dim Fillet = Sub(PlId As ObjectId, PolyOption As String, Typed As String)
                         Dim Answers As New Queue(Of String)({PlId.Handle.ToString(), Typed})
                         AcStandIn.HostSession.LineReader = Function() If(Answers.Count > 0, Answers.Dequeue(), Nothing)
                         Dim SelSet = Ed.SelectImplied()
                         If SelSet.Status = Autodesk.AutoCAD.EditorInput.PromptStatus.Error Then
                             SelSet = Ed.GetSelection(New Autodesk.AutoCAD.EditorInput.PromptSelectionOptions With {.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "})
                         End If
                         Assert.Equal(Autodesk.AutoCAD.EditorInput.PromptStatus.OK, SelSet.Status)
                         Dim oPrDr As New Autodesk.AutoCAD.EditorInput.PromptDoubleOptions(vbCrLf & "Rayon :") With {
                             .DefaultValue = CsRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPOLYLINE", "DefRacPolyline", 50, False),
                             .UseDefaultValue = True, .AllowZero = True, .AllowNegative = False, .AllowNone = True}
                         Dim oRdbr = Ed.GetDouble(oPrDr)
                         Assert.Equal(Autodesk.AutoCAD.EditorInput.PromptStatus.OK, oRdbr.Status)
                         Dim DefaultRayonSv As Double = CDbl(Core.Application.GetSystemVariable("FILLETRAD"))
                         Core.Application.SetSystemVariable("FILLETRAD", oRdbr.Value)
                         For Each EntId As ObjectId In SelSet.Value.GetObjectIds()
                             Ed.Command("_FILLET", PolyOption, EntId)
                         Next
                         Core.Application.SetSystemVariable("FILLETRAD", DefaultRayonSv)
                         CsRegistre.SetRegDouble(RegRootKey.CurrentUser, "SSPOLYLINE", "DefRacPolyline", oRdbr.Value, False)
                     End Sub
        Dim SavedDefault = CsRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPOLYLINE", "DefRacPolyline", 50, False)
        Dim SavedRadius = Core.Application.GetSystemVariable("FILLETRAD")
        Dim Out As New StringWriter()
        AcStandIn.HostSession.Output = Out
        Try
            Core.Application.SetSystemVariable("FILLETRAD", 5.0)
            Dim PlA As ObjectId = NewPl(0), PlB As ObjectId = NewPl(2000)
            Fillet(PlA, "P", "100")         ' SSFILETPOLYLINE, radius typed
            Fillet(PlB, "_P", "")           ' SSRACPOLYLINE, the stored radius
            Assert.Equal(5.0, CDbl(Core.Application.GetSystemVariable("FILLETRAD")))
            Assert.Equal(100.0, CsRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPOLYLINE", "DefRacPolyline", 50, False))
            Assert.Equal(2, System.Text.RegularExpressions.Regex.Matches(Out.ToString(), "1 lines were filleted").Count)
            Using Tr As Transaction = Db.TransactionManager.StartTransaction()
                For Each Id In {PlA, PlB}
                    Dim Pl As Polyline = Tr.GetObject(Id, OpenMode.ForRead)
                    Dim Y As Double = Pl.GetPoint2dAt(0).Y
                    Dim Expected = {New Point2d(0, Y), New Point2d(900, Y), New Point2d(1000, Y + 100), New Point2d(1000, Y + 1000)}
                    Assert.Equal(Expected.Length, Pl.NumberOfVertices)
                    For I As Integer = 0 To Expected.Length - 1
                        Assert.True(Pl.GetPoint2dAt(I).IsEqualTo(Expected(I)), Pl.GetPoint2dAt(I).ToString())
                    Next
                    Assert.Equal(Math.Tan(Math.PI / 8), Pl.GetBulgeAt(1), 9)
                Next
            End Using
        Finally
            AcStandIn.HostSession.Output = TextWriter.Null
            Core.Application.SetSystemVariable("FILLETRAD", SavedRadius)
            CsRegistre.SetRegDouble(RegRootKey.CurrentUser, "SSPOLYLINE", "DefRacPolyline", SavedDefault, False)
        End Try
    End Sub

    ''' <summary>Behind the licence check of SSMSCALE, its loop in order: Retry measures a distance in the
    ''' drawing, shown again as the measure; with the real distance typed, the unit chosen and OK, INSUNITS takes the
    ''' unit and, answered Yes, the drawing, the dimension styles and LTSCALE are scaled by real / measured.</summary>
    <Fact>
    Public Sub InsScale_MeasuresThenScalesTheDrawing()
        EnsureLoaded()
        DrivingErrors.Clear()
        Dim SavedUnits = Db.Insunits, SavedLtScale = Db.Ltscale
        Dim LineId As ObjectId = AddLine("0")
        Db.Ltscale = 2
        Try
        Dim Answers As New Queue(Of String)({"2"})
        AcStandIn.HostSession.LineReader = Function() If(Answers.Count > 0, Answers.Dequeue(), Nothing)
        AcStandIn.HostSession.Output = TextWriter.Null
        Dim Shown As Integer, Measure As String = ""
        Dim Boxes As New List(Of String)

        Dim FrmScl As New CFAcInsScale
        Dim Ed = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Drive = Sub(F As CFAcInsScale)
                        Shown += 1
                        If Shown = 1 Then
                            Ctl(Of WinForms.Button)(F, "BtnAddUR").PerformClick()
                        Else
                            Measure = Ctl(Of WinForms.Control)(F, "ChpMesure").Text
                            CallByName(Ctl(Of WinForms.Control)(F, "LstInsUnits"), "SelectedIndex", CallType.Let, CInt(LorbeNia.SSInsUnits.Centimeter))
                            Ctl(Of WinForms.Control)(F, "ChpDistance").Text = "100"
                            Ctl(Of WinForms.Button)(F, "BtnOk").PerformClick()
                        End If
                    End Sub
        Using Boxer = Answering(WinForms.DialogResult.Yes, Boxes), Driver = Driving(Drive)
            Dim Trans As Transaction = Db.TransactionManager.StartTransaction()
            Try
                With FrmScl
                    .InsUnits = Db.Insunits
                    .Digits = CInt(Core.Application.GetSystemVariable("LUPREC"))
                    Do
                        .DialogResult = WinForms.DialogResult.None
                        Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(FrmScl)
                        Select Case .DialogResult
                            Case WinForms.DialogResult.OK
                                Db.Insunits = .InsUnits
                                If .ScaleFactor <> 1 Then
                                    If WinForms.MessageBox.Show("Le Facteur d'échelle mesuré est différent de 1 !.", "Mise à l'échelle du dessin", WinForms.MessageBoxButtons.YesNo) = WinForms.DialogResult.Yes Then
                                        LorbeNia.CsAcFunctions.SetScaleFactor(.ScaleFactor)
                                        LorbeNia.CsDimStyle.ScaleDimStyles(.DimStyleScale)
                                        LorbeNia.CsLineType.ScaleLtGlobaleScale(.LtGlobaleScale)
                                    End If
                                End If
                            Case WinForms.DialogResult.Retry
                                Dim DiscR = Ed.GetDistance(New Autodesk.AutoCAD.EditorInput.PromptDistanceOptions("Distance, Spécifiez le premier Point"))
                                .Distance = If(DiscR.Status = Autodesk.AutoCAD.EditorInput.PromptStatus.OK, DiscR.Value, 0)
                        End Select
                    Loop Until .DialogResult = WinForms.DialogResult.OK Or .DialogResult = WinForms.DialogResult.Cancel
                    .Dispose()
                End With
                Trans.Commit()
            Finally
                Trans.Dispose()
            End Try
        End Using

        Assert.True(DrivingErrors.Count = 0, String.Join(vbLf, DrivingErrors))
        Assert.Equal(2, Shown)
        Assert.Equal("2", Measure)
        Assert.Equal(50.0, FrmScl.ScaleFactor)
        Assert.Equal(UnitsValue.Centimeters, Db.Insunits)
        Assert.Equal(100.0, Db.Ltscale, 6)
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Assert.Equal(New Point3d(500, 500, 0), CType(Tr.GetObject(LineId, OpenMode.ForRead), Line).EndPoint)
        End Using
        Finally
            Db.Insunits = SavedUnits : Db.Ltscale = SavedLtScale
        End Try
    End Sub

    ''' <summary>A drawing file saved by the stand-in: Fill adds to its model space and block table.</summary>
    Private Shared Sub SaveDwg(FileName As String, Fill As Action(Of Database, Transaction))
        Using Side As New Database(True, True)
            Using Tr As Transaction = Side.TransactionManager.StartTransaction()
                Fill(Side, Tr)
                Tr.Commit()
            End Using
            Side.SaveAs(FileName, DwgVersion.Current)
        End Using
    End Sub

    ''' <summary>A block definition holding one entity.</summary>
    Private Shared Function AddBlock(Target As Database, Tr As Transaction, Name As String, Content As Entity) As ObjectId
        Dim Bt As BlockTable = Tr.GetObject(Target.BlockTableId, OpenMode.ForWrite)
        Dim B As New BlockTableRecord With {.Name = Name}
        Dim Id As ObjectId = Bt.Add(B) : Tr.AddNewlyCreatedDBObject(B, True)
        B.AppendEntity(Content) : Tr.AddNewlyCreatedDBObject(Content, True)
        Return Id
    End Function

    ''' <summary>Behind the licence checks of SSMAJREFBLOCKS and SSLSTEXTREFBLOCKS, their steps: the
    ''' redefinition dialog, given the drawing's blocks, finds in the library folder the drawing named as a block
    ''' (search), maps it to the block and redefines the block from it (the presses of its search button); a block
    ''' without a library drawing, or put on the exclusion list from its row, is left as it is. The block list of a DWG
    ''' shows the blocks it defines.</summary>
    <Fact>
    Public Sub RedefBlock_RedefinesTheBlockFromTheLibraryDrawing()
        EnsureLoaded()
        DrivingErrors.Clear()
        Using Data As New SelrevelTestData()
            AcStandIn.HostSession.NewDrawing()
            AcStandIn.HostSession.Output = TextWriter.Null
            Dim S As String = Suffix()
            Dim A As String = "GVA_" & S, B As String = "GVB_" & S, C As String = "GVC_" & S
            Data.SetValue("SSAPPLICATION", "CkLocal", "1")
            Dim LibDir As String = Path.Combine(Data.Root, "Blocs")
            Directory.CreateDirectory(LibDir)
            Using Tr As Transaction = Db.TransactionManager.StartTransaction()
                AddBlock(Db, Tr, A, New Line(Point3d.Origin, New Point3d(1, 0, 0)))
                AddBlock(Db, Tr, B, New Line(Point3d.Origin, New Point3d(2, 0, 0)))
                AddBlock(Db, Tr, C, New Line(Point3d.Origin, New Point3d(3, 0, 0)))
                Tr.Commit()
            End Using
            For Each Name In {A, C}
                SaveDwg(Path.Combine(LibDir, Name & ".dwg"), Sub(Side, Tr)
                                                                 Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Side.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                                                                 Dim Ci As New Circle(Point3d.Origin, Vector3d.ZAxis, 7)
                                                                 Ms.AppendEntity(Ci) : Tr.AddNewlyCreatedDBObject(Ci, True)
                                                             End Sub)
            Next
            Data.SetValue("SSREDEFBLOCKS", "PathBlockFiles", LibDir)
            Dim SavedOpts = {"OptFolderPath", "OptIncludeSearchList", "OptIncludeBlockInFile"}.ToDictionary(Function(N) N, Function(N) CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSREDEFBLOCKS", N, True))
            For Each N In SavedOpts.Keys
                CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSREDEFBLOCKS", N, N = "OptIncludeBlockInFile", False)
            Next

            ' SSMAJREFBLOCKS
            Dim Clicked As Boolean, Rows As New List(Of String)
            Using Boxer = Answering(WinForms.DialogResult.OK, New List(Of String)),
                  Driver = Driving(Sub(F As CFAcRedefBlock)
                              ' the search button lies on a tab page not shown: clicked as a click raises it
                              Dim Click = Sub(N As String) GetType(WinForms.Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ctl(Of WinForms.Button)(F, N), {EventArgs.Empty})
                              Click("BtnFindExtBlocks")
                              Click("BtnRechercher")
                              Dim Main As Object = Ctl(Of WinForms.Control)(F, "LwMain")
                              Main.SelectedItems.Add(CType(Main.Items, IEnumerable(Of Infragistics.Win.UltraWinListView.UltraListViewItem)).Single(Function(I) I.Text = C))
                              CType(Main.ContextMenuStrip.Items("TsExcludeBloc"), WinForms.ToolStripItem).PerformClick()
                              Click("BtnRechercher")
                              Clicked = True
                              For Each Itm In CObj(Ctl(Of WinForms.Control)(F, "LwMain")).Items
                                  Rows.Add(CStr(Itm.Text) & ":" & CStr(Itm.SubItems("FoundFileBlock").Text) & ":" & CStr(Itm.SubItems("BlockType").Text) & ":" & CStr(Itm.SubItems("Status").Text))
                              Next
                              F.DialogResult = WinForms.DialogResult.Cancel
                          End Sub)
                Dim ObjFrmRefBlock As New CFAcRedefBlock With {.BlocksColl = LorbeNia.CsBlocks.ListRefBlock()}
                ObjFrmRefBlock.ShowDialog()
            End Using
            Assert.True(DrivingErrors.Count = 0, String.Join(vbLf, DrivingErrors.Select(Function(E) E.ToString())))
            Assert.True(Clicked)
            ' search, map and redefine: the library drawing named as the block is found for it and redefines it, none for the other
            Assert.Equal(3, Rows.Count)
            Assert.Contains(A & ":" & Path.Combine(LibDir, A & ".dwg") & ":File:Redéfini", Rows)
            Assert.Contains(B & ":::", Rows)
            Using Tr As Transaction = Db.TransactionManager.StartTransaction()
                Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForRead)
                Dim Content = Function(Name As String) CType(Tr.GetObject(Bt(Name), OpenMode.ForRead), BlockTableRecord).Cast(Of ObjectId)().Select(Function(Id) Tr.GetObject(Id, OpenMode.ForRead)).ToList()
                Assert.Equal(7.0, Content(A).OfType(Of Circle)().Single().Radius)
                Assert.Empty(Content(A).OfType(Of Line)())
                Assert.Equal(2.0, Content(B).OfType(Of Line)().Single().Length)
                Assert.Equal(3.0, Content(C).OfType(Of Line)().Single().Length)
            End Using

            ' SSLSTEXTREFBLOCKS on a drawing defining two blocks
            Dim Lot As String = Path.Combine(Data.Root, "Lot.dwg")
            SaveDwg(Lot, Sub(Side, Tr)
                             AddBlock(Side, Tr, "VANNE", New Line(Point3d.Origin, New Point3d(1, 1, 0)))
                             AddBlock(Side, Tr, "PURGE", New Line(Point3d.Origin, New Point3d(1, 2, 0)))
                         End Sub)
            Dim Listed As New List(Of String)
            Dim BlkDefColl As LorbeNia.BlockDefinitionColl = LorbeNia.CsBlocks.GetListBlocExt(Lot)
            Assert.True(BlkDefColl.Count > 0)
            Using Driving(Sub(F As CFAcListExtBlock)
                              For Each Itm In CObj(Ctl(Of WinForms.Control)(F, "Lw")).Items
                                  Listed.Add(CStr(Itm.Text))
                              Next
                              Ctl(Of WinForms.Button)(F, "BtnOk").PerformClick()
                          End Sub)
                Dim ObjFrmLstXrefBlock As New CFAcListExtBlock With {.BlockDefinitionColl = BlkDefColl}
                ObjFrmLstXrefBlock.ShowDialog()
            End Using
            Assert.True(DrivingErrors.Count = 0, String.Join(vbLf, DrivingErrors))
            Assert.Equal({"PURGE", "VANNE"}, Listed.OrderBy(Function(N) N).ToArray())
            For Each N In SavedOpts
                CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSREDEFBLOCKS", N.Key, N.Value, False)
            Next
        End Using
    End Sub

    ''' <summary>Behind the licence check of SSCONFIGURE, its steps in order: the drawing's system variables
    ''' are shown in the configuration dialog; the values edited there are written back to the drawing on OK, with the
    ''' text style of the dialog made in the drawing.</summary>
    <Fact>
    Public Sub Configure_WritesTheEditedSystemVariables()
        EnsureLoaded()
        DrivingErrors.Clear()
        AcStandIn.HostSession.NewDrawing()
        AcStandIn.HostSession.Output = TextWriter.Null
        Dim Get_ = Function(N As String) Core.Application.GetSystemVariable(N)
        Dim Shown As String = ""

        LorbeNia.CsAcFunctions.GetScaleFactor()
        Dim W As New CFAcDwgConfigure
        With W
            .CMDDIA = Get_("CMDDIA") : .FILEDIA = Get_("FILEDIA") : .COORDS = Get_("COORDS") : .LUNITS = Get_("LUNITS")
            .AUNITS = Get_("AUNITS") : .LUPREC = Get_("LUPREC") : .AUPREC = Get_("AUPREC")
            Dim P2 As Point2d = Get_("GRIDUNIT") : .GRIDUNITX = P2.X : .GRIDUNITY = P2.Y
            P2 = Get_("SNAPUNIT") : .SNAPUNITX = P2.X : .SNAPUNITY = P2.Y
            P2 = Get_("LIMMIN") : .LIMMINX = P2.X : .LIMMINY = P2.Y
            P2 = Get_("LIMMAX") : .LIMMAXX = P2.X : .LIMMAXY = P2.Y
            Dim P3 As Point3d = Get_("INSBASE") : .INSBASEX = P3.X : .INSBASEY = P3.Y : .INSBASEZ = P3.Z
            .LTSCALE = Get_("LTSCALE") : .PDMODE = Get_("PDMODE") : .PDSIZE = Get_("PDSIZE") : .TEXTFILL = Get_("TEXTFILL")
            .QTEXTMODE = Get_("QTEXTMODE") : .MIRRTEXT = Get_("MIRRTEXT") : .TEXTQLTY = Get_("TEXTQLTY") : .CurTextStyle = Get_("TEXTSTYLE")

            Using Boxer = Answering(WinForms.DialogResult.OK, New List(Of String)),
                  Driver = Driving(Sub(F As CFAcDwgConfigure)
                              Shown = Ctl(Of WinForms.Control)(F, "ChpLTSCALE").Text
                              Ctl(Of WinForms.Control)(F, "ChpLTSCALE").Text = "2.5"
                              Ctl(Of WinForms.Control)(F, "ChpLIMMAXX").Text = "840"
                              Ctl(Of WinForms.Button)(F, "BtnOk").PerformClick()
                          End Sub)
                Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(W)
            End Using
            Assert.True(DrivingErrors.Count = 0, String.Join(vbLf, DrivingErrors))
            Assert.Equal(WinForms.DialogResult.OK, .DialogResult)
            Assert.True(LorbeNia.CsAcFunctions.IsModelSpace())
            Core.Application.SetSystemVariable("ATTDIA", .ATTDIA) : Core.Application.SetSystemVariable("FILEDIA", .FILEDIA)
            Core.Application.SetSystemVariable("COORDS", .COORDS) : Core.Application.SetSystemVariable("LUNITS", .LUNITS)
            Core.Application.SetSystemVariable("AUNITS", .AUNITS) : Core.Application.SetSystemVariable("LUPREC", .LUPREC)
            Core.Application.SetSystemVariable("AUPREC", .AUPREC)
            Core.Application.SetSystemVariable("GRIDUNIT", New Point2d(.GRIDUNITX, .GRIDUNITY))
            Core.Application.SetSystemVariable("SNAPUNIT", New Point2d(.SNAPUNITX, .SNAPUNITY))
            Core.Application.SetSystemVariable("LIMMIN", New Point2d(.LIMMINX, .LIMMINY))
            Core.Application.SetSystemVariable("LIMMAX", New Point2d(.LIMMAXX, .LIMMAXY))
            Core.Application.SetSystemVariable("INSBASE", New Point3d(.INSBASEX, .INSBASEY, .INSBASEZ))
            Core.Application.SetSystemVariable("PDMODE", .PDMODE) : Core.Application.SetSystemVariable("PDSIZE", .PDSIZE)
            Core.Application.SetSystemVariable("LTSCALE", .LTSCALE) : Core.Application.SetSystemVariable("TEXTFILL", .TEXTFILL)
            Core.Application.SetSystemVariable("QTEXTMODE", .QTEXTMODE) : Core.Application.SetSystemVariable("MIRRTEXT", .MIRRTEXT)
            Core.Application.SetSystemVariable("TEXTQLTY", .TEXTQLTY) : Core.Application.SetSystemVariable("TEXTSTYLE", .CurTextStyle)
            If LorbeNia.CsTextStyle.ExistTextStyle(.TextStyle.Name) Then
                LorbeNia.CsTextStyle.SetTextStyle(.TextStyle, True)
            Else
                LorbeNia.CsTextStyle.CreateTextStyle(.TextStyle, True)
            End If
            Assert.True(LorbeNia.CsTextStyle.ExistTextStyle(.TextStyle.Name))
        End With

        Assert.Equal(1.0, CDbl(Shown))
        Assert.Equal(2.5, CDbl(Get_("LTSCALE")))
        Assert.Equal(840.0, CType(Get_("LIMMAX"), Point2d).X)
    End Sub

    ''' <summary>The configuration dialog shows the text style's oblique angle in degrees; confirmed with OK, the
    ''' style made in the drawing keeps the same angle (15°).</summary>
    <Fact>
    Public Sub Configure_KeepsTheObliqueAngleOfTheTextStyle()
        EnsureLoaded()
        DrivingErrors.Clear()
        AcStandIn.HostSession.NewDrawing()
        AcStandIn.HostSession.Output = TextWriter.Null
        Dim StyleName As String = CStr(Core.Application.GetSystemVariable("TEXTSTYLE"))
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Ts As TextStyleTable = Tr.GetObject(Db.TextStyleTableId, OpenMode.ForRead)
            CType(Tr.GetObject(Ts(StyleName), OpenMode.ForWrite), TextStyleTableRecord).ObliquingAngle = 15 * Math.PI / 180
            Tr.Commit()
        End Using
        Dim Shown As String = ""

        LorbeNia.CsAcFunctions.GetScaleFactor()
        Dim W As New CFAcDwgConfigure With {.CurTextStyle = StyleName}
        Using Boxer = Answering(WinForms.DialogResult.OK, New List(Of String)),
              Driver = Driving(Sub(F As CFAcDwgConfigure)
                          Shown = Ctl(Of WinForms.Control)(F, "ChpTextAngleOblique").Text
                          Ctl(Of WinForms.Button)(F, "BtnOk").PerformClick()
                      End Sub)
            Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(W)
        End Using
        Assert.True(DrivingErrors.Count = 0, String.Join(vbLf, DrivingErrors))
        LorbeNia.CsTextStyle.SetTextStyle(W.TextStyle, True)

        Assert.Equal(15.0, CDbl(Shown), 2)
        Assert.Equal(15 * Math.PI / 180, LorbeNia.CsTextStyle.GetTextStyle(StyleName).ObliquingAngle, 6)
    End Sub

    ''' <summary>SSDetachXref detaches the xref named XrefTest from the active drawing (SSAttachXref works
    ''' on fixed D:\XrefTest paths and is not run).</summary>
    <Fact>
    Public Sub DetachXref_DetachesXrefTest()
        EnsureLoaded()
        AcStandIn.HostSession.NewDrawing()
        Dim Xref As String = Path.Combine(Path.GetTempPath(), "XrefTest_" & Suffix() & ".dwg")
        Using Side As New Database(True, True)
            Side.SaveAs(Xref, DwgVersion.Current)
        End Using
        Try
            Dim Id As ObjectId = Db.AttachXref(Xref, "XrefTest")
            Assert.False(Id.IsErased)
            Run("SSDetachXref")
            Assert.True(Id.IsErased)
        Finally
            File.Delete(Xref)
        End Try
    End Sub
End Class
