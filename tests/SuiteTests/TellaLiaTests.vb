Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports TellaLia

''' <summary>
''' 014_TellaLia (TellaLia24r3.dll, PE drainage pipes) loaded into the host stand-in in-process, on the data of
''' setup.sh (SELREVEL.sql with PrpEuTpe.sql in a SQLite file, the pipe block SSDYNTUPE in SSDYNTPE.dwg and the
''' label block SSEtiEuPe.dwg in the support folder, in the CAD stand-in's format). The licence manager (006)
''' shows a message box at each machine-ident read on Mono: the tests' probe closes it; the trial lets the
''' commands run. The weld-point pick of the pipe commands is turned off (SSPRFPE OptPTS, the module's own
''' option), so the weld points are given as points.
''' </summary>
<Collection("SSAPPLICATION")>
Public Class TellaLiaTests
    Implements IDisposable

    Private Shared Data As SelrevelTestData
    Private Shared Loaded As Boolean
    Private ReadOnly Probe As New SolvoZoHostProbe

    Public Sub New()
        Probe.Initialize()
        If Core.Application.DocumentManager.MdiActiveDocument Is Nothing Then AcStandIn.HostSession.NewDrawing()
        If Loaded Then Return
        Loaded = True
        Data = New SelrevelTestData()
        SelrevelTestData.MakeDb(Data.DataBase, "PrpEuTpe.sql")
        Data.SetValue("SSAPPLICATION", "CkLocal", "1")
        Data.SetValue("SSPRFPE", "OptPTS", "0")
        Data.SetValue("SSPRFPE", "OptInsertEti", "1")
        WriteDwg(Path.Combine(Data.Root, "SSDYNTPE.dwg"), "SSDYNTUPE")
        WriteDwg(Path.Combine(Data.Root, "SSEtiEuPe.dwg"), Nothing)
        WriteDwg(Path.Combine(MelviBex.CsFileFolder.GetAppPath(), "SSRefPoint.dwg"), Nothing)
        Run(Nothing)
        AcStandIn.HostSession.LoadExtension(GetType(CsAppEuPe).Assembly.Location)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Probe.Terminate()
    End Sub

    ''' <summary>A drawing as setup.sh writes it: the dynamic pipe block (a line and the properties the code
    ''' reads) when BlockName is given, else a circle in model space.</summary>
    Private Shared Sub WriteDwg(File As String, BlockName As String)
        Using Db As New Database(True, True)
            Using Tr As Transaction = Db.TransactionManager.StartTransaction()
                Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForWrite)
                Dim Owner As BlockTableRecord
                If BlockName Is Nothing Then
                    Owner = Tr.GetObject(Bt(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                    Dim C As New Circle(Point3d.Origin, Vector3d.ZAxis, 1.0)
                    Owner.AppendEntity(C) : Tr.AddNewlyCreatedDBObject(C, True)
                Else
                    Owner = New BlockTableRecord With {.Name = BlockName, .Units = UnitsValue.Millimeters}
                    Bt.Add(Owner) : Tr.AddNewlyCreatedDBObject(Owner, True)
                    Dim L As New Line(Point3d.Origin, New Point3d(1000, 0, 0))
                    Owner.AppendEntity(L) : Tr.AddNewlyCreatedDBObject(L, True)
                    For Each P In {"Diamètre=110", "Longueur=1000", "L1=1000", "D1=110", "COTE=1", "DCOTE=85"}
                        Dim D As New BlockPropertyDefinition With {.PropertyName = P.Split("="c)(0), .DefaultValue = P.Split("="c)(1)}
                        Owner.AppendEntity(D) : Tr.AddNewlyCreatedDBObject(D, True)
                    Next
                End If
                Tr.Commit()
            End Using
            Db.SaveAs(File, DwgVersion.Current)
        End Using
    End Sub

    ''' <summary>Runs a command (Nothing: none) with the given answers; returns what it wrote.</summary>
    Private Shared Function Run(Name As String, ParamArray Answers As String()) As String
        Dim Out As New StringWriter()
        Dim Queue As New Queue(Of String)(Answers)
        AcStandIn.HostSession.Output = Out
        AcStandIn.HostSession.LineReader = Function() If(Queue.Count > 0, Queue.Dequeue(), Nothing)
        Try
            If Name IsNot Nothing Then Assert.True(AcStandIn.HostSession.RunCommand(Name), Name)
        Finally
            AcStandIn.HostSession.Output = TextWriter.Null
        End Try
        Return Out.ToString()
    End Function

    Private Shared ReadOnly Property Db As Database
        Get
            Return HostApplicationServices.WorkingDatabase
        End Get
    End Property

    ''' <summary>The pipes (SSDYNTUPE references) of model space.</summary>
    Private Shared Function Pipes() As List(Of ObjectId)
        Dim Ids As New List(Of ObjectId)
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForRead)
            For Each Id As ObjectId In Ms
                Dim Br = TryCast(Tr.GetObject(Id, OpenMode.ForRead), BlockReference)
                If Br IsNot Nothing AndAlso Not Br.IsErased AndAlso Br.Name = "SSDYNTUPE" Then Ids.Add(Id)
            Next
        End Using
        Return Ids
    End Function

    Private Shared Function Hex(Id As ObjectId) As String
        Return Id.Handle.Value.ToString("X")
    End Function

    ''' <summary>Inserts a Pe pipe between two weld points with SSINSTPEP and returns it.</summary>
    Private Shared Function InsertPipe(X1 As Double, X2 As Double, Y As Double) As ObjectId
        Dim Before As List(Of ObjectId) = Pipes()
        Run("SSINSTPEP", $"{X1},{Y}", "", $"{X2},{Y}", "", "", $"{X1},{Y + 300}")
        Return Pipes().Except(Before).Single()
    End Function

    ''' <summary>J014.1: the start loads the data, registers the 41 commands; SSEUMENU reloads the menu.</summary>
    <Fact>
    Public Sub Start_RegistersTheCommands()
        For Each Name In {"SSINSTPE", "SSINSTPEP", "SSGETTPEINFOS", "SSOUDUREROT", "SSOPTPRTPE", "SSINSTPS", "SSEUMENU"}
            Assert.True(AcStandIn.HostSession.Commands.ContainsKey(Name), Name)
        Next
        Assert.Equal(41, AcStandIn.HostSession.Commands.Values.Count(Function(C) C.Method.DeclaringType.Assembly Is GetType(CsAppEuPe).Assembly))
        Assert.NotNull(CsAcDatasOleDbServerOf())
    End Sub

    Private Shared Function CsAcDatasOleDbServerOf() As TelreNex.CsAcDatasOleDbServer
        Return TelreNex.CsAcDatasOleDbServer.SharedAcDatasServer
    End Function

    ''' <summary>J014.2: SSINSTPEP inserts a pipe between the two weld points given: length, diameter and weld
    ''' points in its record, its label (MLeader) linked by handle.</summary>
    <Fact>
    Public Sub InsertPipe_WritesItsDataAndLabel()
        Dim Pipe As ObjectId = InsertPipe(0, 1000, 0)
        Dim Infos As TpeInfosItem = CsEuTpeXrecord.GetXrdTpeInfos(Pipe)
        Assert.Equal(110.0, Infos.Diamètre)
        Assert.Equal(New Point3d(0, 0, 0), Infos.PtSoudure1)
        Assert.Equal(New Point3d(1000, 0, 0), Infos.PtSoudure2)
        Assert.Equal(Pipe.Handle.Value, Infos.HandleTpe)
        Dim Eti As ObjectId = LorbeNia.CsObjectId.HandleToObjectId(Infos.HandleEti)
        Assert.True(Eti.IsValid)
        Dim EtiInfos As New LorbeNia.CsEtiInformations
        Assert.True(EtiInfos.GetAt(Eti))
        Assert.Equal(LorbeNia.SSEtiType.ETI_EUTUPE, EtiInfos.EtiType)
        Assert.Equal(Pipe.Handle.Value, EtiInfos.HandleObject)
    End Sub

    ''' <summary>J014.3: SSGETTPEINFOS prints the data of the picked pipe.</summary>
    <Fact>
    Public Sub GetTpeInfos_PrintsThePipeData()
        Dim Pipe As ObjectId = InsertPipe(0, 2000, 500)
        Dim Out As String = Run("SSGETTPEINFOS", Hex(Pipe))
        Assert.Contains("Diamètre : 110", Out)
        Assert.Contains("PtSoudure2 : (2000,500,0)", Out)
    End Sub

    ''' <summary>J014.4: SSCHANGETRONCON gives the picked pipe the section number typed.</summary>
    <Fact>
    Public Sub ChangeTroncon_SetsTheSectionNumber()
        Dim Pipe As ObjectId = InsertPipe(0, 1500, 1000)
        Run("SSCHANGETRONCON", Hex(Pipe), "77")
        Assert.Equal(77, CsEuTpeXrecord.GetXrdTpeInfos(Pipe).NoTroncon)
    End Sub

    ''' <summary>J014.3: SSCOPYTPEINFOS then SSPASTETPEINFOS copy the record of one pipe onto another.</summary>
    <Fact>
    Public Sub CopyPasteTpeInfos_CopiesTheRecord()
        Dim Source As ObjectId = InsertPipe(0, 1000, 1500)
        Dim Target As ObjectId = InsertPipe(0, 3000, 2000)
        Run("SSCHANGETRONCON", Hex(Source), "12")
        Run("SSCOPYTPEINFOS", Hex(Source))
        Run("SSPASTETPEINFOS", Hex(Target), "")
        Assert.Equal(12, CsEuTpeXrecord.GetXrdTpeInfos(Target).NoTroncon)
    End Sub

    ''' <summary>J014.9: SSINSTPS inserts the reference point block, which the end of the command puts on
    ''' layer SSYM_REFPOINTS (SetInsertPts).</summary>
    <Fact>
    Public Sub InsertPts_PutsThePointOnItsLayer()
        Dim Out As String = Run("SSINSTPS", "5000,5000", "0", "")
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForRead)
            Dim Pts = Ms.Cast(Of ObjectId)().Select(Function(Id) TryCast(Tr.GetObject(Id, OpenMode.ForRead), BlockReference)).Where(Function(B) B IsNot Nothing AndAlso B.Name = "SSRefPoint").ToList()
            Assert.True(Pts.Count > 0, Out)
            Assert.Equal("SSYM_REFPOINTS", Pts.Last().Layer)
        End Using
    End Sub
End Class
