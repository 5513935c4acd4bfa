Imports System.Windows.Forms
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
    Private Const TrialKey As String = "HKEY_CLASSES_ROOT\CLSID\{E84E32CD-D9AC-4B11-81DD-1A9321CDE8DE}"
    Private ReadOnly TrialBefore As Object = Microsoft.Win32.Registry.GetValue(TrialKey, "ProgId", Nothing)

    Public Sub New()
        Probe.Initialize()
        ' The trial as the product starts it (its first-run date set to today), whatever another test class
        ' (SylaVoTests removes the key at its end) left; the first-run date is given back at the end.
        Call New DorriRia.CsLicenceManager(False, False).ClearFirstDate()
        If Core.Application.DocumentManager.MdiActiveDocument Is Nothing Then AcStandIn.HostSession.NewDrawing()
        If Loaded Then Return
        Loaded = True
        Data = New SelrevelTestData()
        SelrevelTestData.MakeDb(Data.DataBase, "PrpEuTpe.sql")
        Data.SetValue("SSAPPLICATION", "CkLocal", "1")
        Data.SetValue("SSPRFPE", "OptPTS", "0")
        Data.SetValue("SSPRFPE", "OptInsertEti", "1")
        WriteDwg(Path.Combine(Data.Root, "SSDYNTPE.dwg"), "SSDYNTUPE")
        WriteDwg(Path.Combine(Data.Root, "SSEtiEuPe.dwg"), Nothing, "TRONC", "LONG", "DIAM")
        WriteDwg(Path.Combine(MelviBex.CsFileFolder.GetAppPath(), "SSRefPoint.dwg"), Nothing)
        ' also where the ".." name that SSOPTPRTPE's Ok stores resolves, as setup.sh ships it
        WriteDwg(Path.Combine(MelviBex.CsFileFolder.GetAppPath(), "SSEtiEuPe.dwg"), Nothing, "TRONC", "LONG", "DIAM")
        Run(Nothing)
        ' The start makes its data server on this class's databases, as in a new session (another class may
        ' hold the shared one on its own); the one held before is put back for the others.
        Dim SharedServer = GetType(TelreNex.CsAcDatasOleDbServer).GetField("_SharedAcDatasServer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        Dim Before As Object = SharedServer.GetValue(Nothing)
        SharedServer.SetValue(Nothing, Nothing)
        AcStandIn.HostSession.LoadExtension(GetType(CsAppEuPe).Assembly.Location)
        If Before IsNot Nothing Then SharedServer.SetValue(Nothing, Before)
        ' The tools module (033, CadNorm layers), which the start loads beside this one.
        SSAcAppTests.LoadTools()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Probe.Terminate()
        If TrialBefore IsNot Nothing Then
            Microsoft.Win32.Registry.SetValue(TrialKey, "ProgId", TrialBefore)
        Else
            Using Key = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("CLSID\{E84E32CD-D9AC-4B11-81DD-1A9321CDE8DE}", True)
                If Key IsNot Nothing Then Key.DeleteValue("ProgId", False)
            End Using
        End If
    End Sub

    ''' <summary>A drawing as setup.sh writes it: the dynamic pipe block (a line and the properties the code
    ''' reads) when BlockName is given, else a circle in model space; the attribute definitions Tags in either.</summary>
    Private Shared Sub WriteDwg(File As String, BlockName As String, ParamArray Tags As String())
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
                For i As Integer = 0 To Tags.Length - 1
                    Dim A As New AttributeDefinition(New Point3d(0, -4 * i, 0), "", Tags(i), Tags(i), ObjectId.Null) With {.Height = 2.5}
                    Owner.AppendEntity(A) : Tr.AddNewlyCreatedDBObject(A, True)
                Next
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
        Dim Out As String = Run("SSINSTPEP", $"{X1},{Y}", "", $"{X2},{Y}", "", "", $"{X1},{Y + 300}")
        Dim Added = Pipes().Except(Before).ToList()
        Assert.True(Added.Count = 1, Out)
        Return Added(0)
    End Function

    ''' <summary>The start loads the data, registers the 41 commands; SSEUMENU reloads the menu.</summary>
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

    ''' <summary>SSINSTPEP inserts a pipe between the two weld points given: length, diameter and weld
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

    ''' <summary>SSECHETITPE keeps its scale under SSPRFPE, where the label option was never saved: the option
    ''' reads as its default (on), and SSINSTPEP labels the pipe.</summary>
    <Fact>
    Public Sub InsertPipe_AfterEchEti_LabelsByDefault()
        Using Key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("SOFTWARE\SELRILIN\SELREVEL\SSPRFPE") : Key.DeleteValue("OptInsertEti", False) : End Using
        Run("SSECHETITPE", "2")
        Dim Pipe As ObjectId = InsertPipe(0, 1000, 7000)
        Assert.True(LorbeNia.CsObjectId.HandleToObjectId(CsEuTpeXrecord.GetXrdTpeInfos(Pipe).HandleEti).IsValid)
    End Sub

    ''' <summary>SSINSTPEP with the two weld points the same shows "Points identiques" and inserts no pipe.</summary>
    <Fact>
    Public Sub InsertPipe_IdenticalPoints_InsertsNothing()
        Dim Before As Integer = Pipes().Count
        Dim Out As String = Run("SSINSTPEP", "3000,7000", "", "3000,7000", "", "", "3000,7300")
        Assert.Contains("Points identiques", Out)
        Assert.True(Before = Pipes().Count, Out)
    End Sub

    ''' <summary>SSGETTPEINFOS prints the data of the picked pipe.</summary>
    <Fact>
    Public Sub GetTpeInfos_PrintsThePipeData()
        Dim Pipe As ObjectId = InsertPipe(0, 2000, 500)
        Dim Out As String = Run("SSGETTPEINFOS", Hex(Pipe))
        Assert.Contains("Diamètre : 110", Out)
        Assert.Contains("PtSoudure2 : (2000,500,0)", Out)
    End Sub

    ''' <summary>SSCHANGETRONCON gives the picked pipe the section number typed.</summary>
    <Fact>
    Public Sub ChangeTroncon_SetsTheSectionNumber()
        Dim Pipe As ObjectId = InsertPipe(0, 1500, 1000)
        Run("SSCHANGETRONCON", Hex(Pipe), "77")
        Assert.Equal(77, CsEuTpeXrecord.GetXrdTpeInfos(Pipe).NoTroncon)
    End Sub

    ''' <summary>SSCOPYTPEINFOS then SSPASTETPEINFOS copy the record of one pipe onto another.</summary>
    <Fact>
    Public Sub CopyPasteTpeInfos_CopiesTheRecord()
        Dim Source As ObjectId = InsertPipe(0, 1000, 1500)
        Dim Target As ObjectId = InsertPipe(0, 3000, 2000)
        Run("SSCHANGETRONCON", Hex(Source), "12")
        Run("SSCOPYTPEINFOS", Hex(Source))
        Run("SSPASTETPEINFOS", Hex(Target), "")
        Assert.Equal(12, CsEuTpeXrecord.GetXrdTpeInfos(Target).NoTroncon)
    End Sub

    ''' <summary>SSCOPYTPEINFOS on a block holding no pipe data copies nothing: a paste then leaves the
    ''' target pipe's data as it was.</summary>
    <Fact>
    Public Sub CopyTpeInfos_FromAnObjectWithoutData_PastesNothing()
        Dim Target As ObjectId = InsertPipe(0, 1000, 14500)
        Run("SSCHANGETRONCON", Hex(Target), "34")
        Dim Out As String = Run("SSCOPYTPEINFOS", Hex(InsertPiece(New Point3d(3000, 14500, 0))))
        Out &= Run("SSPASTETPEINFOS", Hex(Target), "")
        Assert.True(34 = CsEuTpeXrecord.GetXrdTpeInfos(Target).NoTroncon, Out)
    End Sub

    ''' <summary>SSINSTPS inserts the reference point block, which the end of the command puts on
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

    ''' <summary>Runs a command whose dialog (FormName) is answered once by Answer at each showing, when it has settled; a
    ''' message box, the dialog's own included, is answered Yes (else OK) from the timer, so that no window
    ''' is left waiting.</summary>
    Private Shared Function RunDialog(Name As String, FormName As String, Answer As Action(Of Form), ParamArray Answers As String()) As String
        Dim Seen As Integer = 0
        Dim Tick As New Timer With {.Interval = 200}
        AddHandler Tick.Tick, Sub()
                                  Dim Open = System.Windows.Forms.Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).ToList()
                                  For Each Box In Open.Where(Function(x) x.GetType().Name = "MessageBoxForm")
                                      AcStandIn.HostSession.Write(vbLf & "[answered " & Box.Text & ": " & CStr(Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(Box)) & "]" & vbLf)
                                      Box.DialogResult = If(Box.Controls.OfType(Of Button)().Any(Function(B) B.Text.Replace("&", "") = "Yes"), DialogResult.Yes, DialogResult.OK)
                                  Next
                                  Dim F = Open.FirstOrDefault(Function(x) x.GetType().Name = FormName)
                                  If F Is Nothing Then Seen = 0 : Return
                                  If Seen < 0 Then Return
                                  ' Not counted while the dialog still loads (a box that its Load or Shown opens runs the ticks).
                                  If SelrevelTestData.Loading() Then Return
                                  Seen += 1
                                  If Seen < 3 Then Return
                                  Seen = -1
                                  AddHandler F.VisibleChanged, Sub() If Not F.Visible Then Seen = 0
                                  ' Answered once, after this tick: a message box that the answer opens is answered by the next ticks.
                                  F.BeginInvoke(Sub()
                                                    If SelrevelTestData.Loading() Then Seen = 0 : Return
                                                    Try
                                                        Answer(F)
                                                    Catch Ex As Exception
                                                        AcStandIn.HostSession.Write(vbLf & "[answer failed: " & Ex.ToString() & "]" & vbLf)
                                                        F.Close()
                                                    End Try
                                                End Sub)
                              End Sub
        Tick.Start()
        Try
            Return Run(Name, Answers)
        Finally
            Tick.Dispose()
        End Try
    End Function

    ''' <summary>A member of a form that the designer keeps Friend (a component or a control).</summary>
    Private Shared Function Member(F As Form, Name As String) As Object
        Return F.GetType().GetProperty(Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(F)
    End Function

    ''' <summary>A piece as the library's parts are: a block holding two reference points (SSRefPoint, nested at
    ''' 50,0 then -50,0), inserted at Position.</summary>
    Private Shared Function InsertPiece(Position As Point3d, Optional Name As String = "SSTESTPCE") As ObjectId
        Dim RefPt As ObjectId = LorbeNia.CsBlocks.GetBlockFile(MelviBex.CsFileFolder.GetAppPath(), "SSRefPoint")
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForWrite)
            If Not Bt.Has(Name) Then
                Dim Def As New BlockTableRecord With {.Name = Name}
                Bt.Add(Def) : Tr.AddNewlyCreatedDBObject(Def, True)
                For Each X In {50, -50}
                    Dim Pt As New BlockReference(New Point3d(X, 0, 0), RefPt)
                    Def.AppendEntity(Pt) : Tr.AddNewlyCreatedDBObject(Pt, True)
                Next
            End If
            Dim Ms As BlockTableRecord = Tr.GetObject(Bt(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
            Dim Br As New BlockReference(Position, Bt(Name))
            Dim Id As ObjectId = Ms.AppendEntity(Br) : Tr.AddNewlyCreatedDBObject(Br, True)
            Tr.Commit()
            Return Id
        End Using
    End Function

    ''' <summary>SSTPETRONCON sets the number of the picked pipe; SSEUTPESORT (all, by number, from 1)
    ''' renumbers the numbered pipes from 1 in the order of their numbers (the two highest stay last, one apart).</summary>
    <Fact>
    Public Sub TpeTroncon_ThenSort_Renumbers()
        Dim A As ObjectId = InsertPipe(0, 1000, 3000)
        Dim B As ObjectId = InsertPipe(0, 1000, 3500)
        Run("SSTPETRONCON", Hex(A), "940")
        Run("SSTPETRONCON", Hex(B), "930")
        Assert.Equal(940, CsEuTpeXrecord.GetXrdTpeInfos(A).NoTroncon)
        Run("SSEUTPESORT", "Tous", "Troncon", "1")
        Dim Numbered As Integer = Pipes().Where(Function(Id) CsEuTpeXrecord.GetXrdTpeInfos(Id).NoTroncon > 0).Count()
        Assert.InRange(CsEuTpeXrecord.GetXrdTpeInfos(A).NoTroncon, 2, Numbered)
        Assert.Equal(CsEuTpeXrecord.GetXrdTpeInfos(A).NoTroncon - 1, CsEuTpeXrecord.GetXrdTpeInfos(B).NoTroncon)
    End Sub

    ''' <summary>SSINSTPEP after a pipe of the session was erased: the new pipe takes the number after the
    ''' highest in use, not 1.</summary>
    <Fact>
    Public Sub InsertPipe_AfterAnErasedPipe_TakesTheNextNumber()
        Run("SSCHANGETRONCON", Hex(InsertPipe(0, 1000, 16000)), "990")
        Dim Erased As ObjectId = InsertPipe(0, 1000, 16500)
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Tr.GetObject(Erased, OpenMode.ForWrite).Erase() : Tr.Commit()
        End Using
        Assert.InRange(CsEuTpeXrecord.GetXrdTpeInfos(InsertPipe(0, 1000, 17000)).NoTroncon, 991, Integer.MaxValue)
    End Sub

    ''' <summary>SSEUTPEREFRESH rewrites the record of every numbered pipe from the current settings
    ''' (here the tariff of the catalogue key) and counts them; SSMAJEUTPE keeps the label link.</summary>
    <Fact>
    Public Sub EuTpeRefresh_RewritesTheRecords()
        Dim Pipe As ObjectId = InsertPipe(0, 1000, 4000)
        Run("SSCHANGETRONCON", Hex(Pipe), "501")
        Data.SetValue("SSTBEUPE\CATALOGUE", "Tarif", "TARIF TEST")
        Try
            Dim Out As String = Run("SSEUTPEREFRESH")
            Dim Numbered As Integer = Pipes().Where(Function(Id) CsEuTpeXrecord.GetXrdTpeInfos(Id).NoTroncon > 0).Count()
            Assert.Contains(Numbered & " Objet(s) mis à jour", Out)
            Assert.Equal("TARIF TEST", CsEuTpeXrecord.GetXrdTpeInfos(Pipe).Tarif)
        Finally
            Data.SetValue("SSTBEUPE\CATALOGUE", "Tarif", "GEBERIT PE")
        End Try
        Run("SSMAJEUTPE")
        Assert.True(LorbeNia.CsObjectId.HandleToObjectId(CsEuTpeXrecord.GetXrdTpeInfos(Pipe).HandleEti).IsValid)
    End Sub

    ''' <summary>SSNEWSTYLETITPE makes the label style SSPRTPE; SSINSERTEUETI replaces the picked pipe's
    ''' label by a new MLeader linked to it, which shows the pipe's section, length and diameter, still after
    ''' SSMAJSTYLETITPE (the label block already in the drawing is kept, not loaded again).</summary>
    <Fact>
    Public Sub NewStyle_AndInsertEti_RelinksTheLabel()
        Run("SSNEWSTYLETITPE")
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Assert.True(CType(Tr.GetObject(Db.MLeaderStyleDictionaryId, OpenMode.ForRead), DBDictionary).Contains("SSPRTPE"))
        End Using
        Dim Pipe As ObjectId = InsertPipe(0, 1000, 4500)
        Dim Old As Long = CsEuTpeXrecord.GetXrdTpeInfos(Pipe).HandleEti
        Run("SSINSERTEUETI", Hex(Pipe), "500,4900", "", "")
        Dim NewEti As Long = CsEuTpeXrecord.GetXrdTpeInfos(Pipe).HandleEti
        Assert.NotEqual(Old, NewEti)
        Dim Link As New LorbeNia.CsEtiInformations
        Assert.True(Link.GetAt(LorbeNia.CsObjectId.HandleToObjectId(NewEti)))
        Assert.Equal(Pipe.Handle.Value, Link.HandleObject)
        Run("SSMAJSTYLETITPE")
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Leader As MLeader = Tr.GetObject(LorbeNia.CsObjectId.HandleToObjectId(NewEti), OpenMode.ForRead)
            Dim Texts = CType(Tr.GetObject(Leader.BlockContentId, OpenMode.ForRead), BlockTableRecord).Cast(Of ObjectId)().
                Where(Function(Id) TypeOf Tr.GetObject(Id, OpenMode.ForRead) Is AttributeDefinition).Select(Function(Id) Leader.GetBlockAttribute(Id).TextString)
            Assert.Equal({CsEuTpeXrecord.GetXrdTpeInfos(Pipe).NoTroncon.ToString(), "L=101.0", "PE 110"}, Texts)
        End Using
    End Sub

    ''' <summary>SSINSERTEUETI on a labelled pipe, its placement cancelled: the pipe keeps its label.</summary>
    <Fact>
    Public Sub InsertEti_Cancelled_KeepsTheOldLabel()
        Dim Pipe As ObjectId = InsertPipe(0, 1000, 14000)
        Dim Old As Long = CsEuTpeXrecord.GetXrdTpeInfos(Pipe).HandleEti
        Dim Out As String = Run("SSINSERTEUETI", Hex(Pipe))
        Dim Eti As ObjectId = LorbeNia.CsObjectId.HandleToObjectId(Old)
        Assert.True(Eti.IsValid AndAlso Not Eti.IsErased, Out)
        Assert.Equal(Old, CsEuTpeXrecord.GetXrdTpeInfos(Pipe).HandleEti)
    End Sub

    ''' <summary>SSOUDUREROT turns the picked pipe about the weld point given by the angle typed
    ''' (CsAcCmd.AcRotate).</summary>
    <Fact>
    Public Sub SoudureRot_TurnsThePipeAboutTheWeldPoint()
        Dim Pipe As ObjectId = InsertPipe(0, 1000, 5000)
        Dim Before As Point3d
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Before = CType(Tr.GetObject(Pipe, OpenMode.ForRead), BlockReference).Position
        End Using
        Run("SSOUDUREROT", Hex(Pipe) & " 500,5000", "0,5000", "90")
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Br As BlockReference = Tr.GetObject(Pipe, OpenMode.ForRead)
            Assert.Equal(Math.PI / 2, Br.Rotation, 6)
            Assert.Equal(0.0, Br.Position.DistanceTo(New Point3d(5000 - Before.Y, 5000 + Before.X, 0)), 6)
        End Using
    End Sub

    ''' <summary>SSGETPTS prints the reference point of the picked piece nearest the pick (the nested SSRefPoint in
    ''' drawing coordinates) and that point's data.</summary>
    <Fact>
    Public Sub GetPts_PrintsThePiecesReferencePoint()
        Dim A As ObjectId = InsertPiece(New Point3d(7000, 0, 0), "SSTESTPCEPTS", New PtsItem With {.Diamètre = 125, .PtsTypePe = EuPeTypePe.PeSilent})
        Dim Out As String = Run("SSGETPTS", Hex(A) & " 7050,0")
        Assert.Contains("USCPoint : 7050,0,0", Out)
        Assert.Contains("TypePe : PeSilent" & vbLf & "Diamètre : 125", Out.Replace(vbCr, ""))
    End Sub

    ''' <summary>The union that InsertUnion records on a piece's reference point (AsUnion, UnionId, then Update)
    ''' is read back with the point.</summary>
    <Fact>
    Public Sub PtsUpdate_KeepsTheUnion()
        Dim Piece As ObjectId = InsertPiece(New Point3d(23000, 0, 0), "SSTESTPCEUNION", New PtsItem With {.Diamètre = 110, .Klabel = "K1"})
        Dim Union As ObjectId = InsertPiece(New Point3d(23500, 0, 0))
        Dim Pts As New CsPts(Piece, "")
        Pts.AsUnion = True : Pts.UnionId = Union
        Pts.Update()
        Dim Back As New CsPts(Piece, "")
        Assert.True(Back.AsUnion)
        Assert.Equal(Union, Back.UnionId)
    End Sub

    ''' <summary>A PtsItem built from a UCS position and a diameter holds that position as its UCS position.</summary>
    <Fact>
    Public Sub PtsItem_New_KeepsTheUcsPosition()
        Assert.Equal(New Point3d(1, 2, 3), New PtsItem(New Point3d(1, 2, 3), 110).UcsPosition)
    End Sub

    ''' <summary>SSMOVE moves the first picked piece so that its reference point lands on the second
    ''' piece's (the first stays open for write in the command's transaction while the second pick reads).</summary>
    <Fact>
    Public Sub Move_PutsThePointOnTheOther()
        Dim A As ObjectId = InsertPiece(New Point3d(7000, 1000, 0))
        Dim B As ObjectId = InsertPiece(New Point3d(8000, 1300, 0))
        Dim Out As String = Run("SSMOVE", Hex(A) & " 7050,1000", Hex(B) & " 8050,1300")
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Assert.True(New Point3d(8000, 1300, 0) = CType(Tr.GetObject(A, OpenMode.ForRead), BlockReference).Position, Out)
        End Using
    End Sub

    ''' <summary>SSOPTPRTPE: a Prp_EuTpe row edited in the dialog and saved with Ok is written back to
    ''' the database (DataUpdated -> Update_Prp_EUTpe); the slope typed is the one the pipe commands then offer.</summary>
    <Fact>
    Public Sub OptPrTpe_WritesTheEditedRow()
        ' The dialog and its boxes are answered here alone: the probe would close the dialog before its answer.
        Probe.Terminate()
        Dim Out As String = Nothing
        ' Ok saves the options too (SSPRFPE, the label block's name among them): they are put back for the other tests.
        KeepSection("SSPRFPE", Sub() Out = RunDialog("SSOPTPRTPE", "CFOptPrTpe",
                  Sub(F)
                      Dim Ds As DataSet = Member(F, "Ds_AcDatas")
                      Ds.Tables("Prp_EuTpe").Select("Diamètre = 125")(0)("NoArticle") = "363.999"
                      CType(Member(F, "ChpPente"), Control).Text = "2.5"
                      Member(F, "BtnOk").PerformClick()
                      If F.Visible Then F.Close()
                  End Sub))
        Dim Slope As Double = CsAppEuPe.DefTpePente
        CsAppEuPe.DefTpePente = 2.0 ' its default again, for the other tests
        Assert.True("363.999" = SelrevelTestData.Scalar(Data.DataBase, "SELECT NoArticle FROM Prp_EuTpe WHERE Diamètre = 125"), Out)
        Assert.True(2.5 = Slope, Slope & Out)
    End Sub

    ''' <summary>SSOPTPRTPE with a slope typed that is no number, then Ok: the edited row is still written, and
    ''' the slope that the pipe commands offer stays as it was.</summary>
    <Fact>
    Public Sub OptPrTpe_SlopeNoNumber_StillWritesTheRow()
        Probe.Terminate()
        Dim Out As String = Nothing
        KeepSection("SSPRFPE", Sub() Out = RunDialog("SSOPTPRTPE", "CFOptPrTpe",
                  Sub(F)
                      CType(Member(F, "Ds_AcDatas"), DataSet).Tables("Prp_EuTpe").Select("Diamètre = 110")(0)("NoArticle") = "363.998"
                      Dim Slope As TextBox = Member(F, "ChpPente")
                      Slope.SelectAll() : Slope.SelectedText = "abc" ' as typed, not yet validated
                      Try
                          Member(F, "BtnOk").PerformClick()
                      Finally
                          If F.Visible Then F.DialogResult = DialogResult.Cancel ' (Close would check the typed text again)
                      End Try
                  End Sub))
        Assert.True("363.998" = SelrevelTestData.Scalar(Data.DataBase, "SELECT NoArticle FROM Prp_EuTpe WHERE Diamètre = 110"), Out)
        Assert.Equal(2.0, CsAppEuPe.DefTpePente)
    End Sub

    ''' <summary>SSLAYERSETPRFEU Etiquette makes the network's label layer (CadNorm) and sets it
    ''' current, the colour ByLayer.</summary>
    <Fact>
    Public Sub LayerSetPrfEu_SetsTheLabelLayerCurrent()
        Dim Out As String = Run("SSLAYERSETPRFEU", "Etiquette")
        Dim Name As String = GarriVia.CsAcAppTools.CadNormEU.LayerItemEti.LayerName
        Assert.False(String.IsNullOrEmpty(Name))
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Assert.True(Name = CType(Tr.GetObject(Db.Clayer, OpenMode.ForRead), LayerTableRecord).Name, Out)
        End Using
        Assert.True(Db.Cecolor.IsByLayer)
    End Sub

    ''' <summary>The reference points (SSRefPoint) of model space, in drawing order.</summary>
    Private Shared Function RefPoints() As List(Of ObjectId)
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForRead)
            Return Ms.Cast(Of ObjectId)().Where(Function(Id) Not Id.IsErased AndAlso TypeOf Tr.GetObject(Id, OpenMode.ForRead) Is BlockReference AndAlso CType(Tr.GetObject(Id, OpenMode.ForRead), BlockReference).Name = "SSRefPoint").ToList()
        End Using
    End Function

    ''' <summary>SSETPTS writes the data typed in CFPts (diameter, K label upper-cased, K value, PE type) into the
    ''' record of the picked reference point; a number typed as the PE type, no item of its list, keeps the focus there.</summary>
    <Fact>
    Public Sub SetPts_WritesTheDialogsDataToThePoint()
        Run("SSINSTPS", "9000,9000", "0", "")
        Dim Pt As ObjectId = RefPoints().Last()
        Probe.Terminate()
        Dim Out As String = RunDialog("SSETPTS", "CFPts",
                  Sub(F)
                      Dim TypePe As ComboBox = Member(F, "CbTypePe")
                      For Each Typed In {"110", "Pe Silent"}
                          TypePe.Select()
                          TypePe.SelectedIndex = -1 ' (a key typed in the field leaves no item chosen)
                          TypePe.Text = Typed
                          Member(F, "ChpDiamètre").Select()
                      Next
                      Assert.Equal("Pe Silent", TypePe.Text)
                      Member(F, "ChpDiamètre").Text = "125"
                      Member(F, "ChpKlabel").Text = "k1"
                      Member(F, "ChpKvalue").Text = "40"
                      Member(F, "BtnOk").PerformClick()
                  End Sub, Hex(Pt) & " 9000,9000")
        Dim Item As PtsItem = New CsPts().GetXrdPts(Pt)
        Assert.True(125.0 = Item.Diamètre, Out)
        Assert.Equal("K1", Item.Klabel)
        Assert.Equal(40.0, Item.Kvalue)
        Assert.Equal(EuPeTypePe.PeSilent, Item.PtsTypePe)
    End Sub

    ''' <summary>SSPROPPTS shows the picked piece's reference point in CFPropPts and puts a marker point
    ''' in the drawing while it is open (KChange); the marker is erased when the dialog closes.</summary>
    <Fact>
    Public Sub PropPts_ShowsThePointWithAMarker()
        Dim Piece As ObjectId = InsertPiece(New Point3d(9500, 2000, 0))
        Dim Before As Integer = RefPoints().Count
        Dim Shown As Double = 0, Markers As Integer = 0
        Probe.Terminate()
        Dim Out As String = RunDialog("SSPROPPTS", "CFPropPts",
                  Sub(F)
                      Shown = CDbl(CType(Member(F, "ChpUcsPositionX"), Control).Text)
                      Markers = RefPoints().Count
                      Member(F, "BtnOk").PerformClick()
                  End Sub, Hex(Piece) & " 9550,2000")
        Assert.True(9550.0 = Shown, Out)
        Assert.Equal(Before + 1, Markers)
        Assert.Equal(Before, RefPoints().Count)
    End Sub

    ''' <summary>SSCOUPEETI labels the cut side of a piece whose point has data: an MLeader linked to the
    ''' piece (ETI_PCECOUPE), the piece's object type set to SSPCEUPE.</summary>
    <Fact>
    Public Sub CoupeEti_LabelsTheCutPiece()
        Dim Piece As ObjectId = InsertPiece(New Point3d(11000, 2000, 0))
        Dim Nested As ObjectId = FirstPoint(Piece)
        Assert.True(New CsPts().SetXrdPts(Nested, New PtsItem With {.Diamètre = 110, .Klabel = "K1", .Kvalue = 30}))
        Dim Out As String = Run("SSCOUPEETI", Hex(Piece) & " 11050,2000", "11300,2300")
        Assert.True(LorbeNia.CsSymInformations.GetInformations(Piece).ObjectType = "SSPCEUPE", Out)
        Dim Eti As ObjectId = CsAppEuPe.MleaderObjId
        Dim Link As New LorbeNia.CsEtiInformations
        Assert.True(Link.GetAt(Eti))
        Assert.Equal(LorbeNia.SSEtiType.ETI_PCECOUPE, Link.EtiType)
        Assert.Equal(Piece.Handle.Value, Link.HandleObject)
    End Sub

    ''' <summary>MOVE of a piece labelled by SSCOUPEETI at its point K1, that point since renamed K2: the
    ''' reactors find no point K1 and leave the label's entry as it was, not filled from another point.</summary>
    <Fact>
    Public Sub CoupeEti_Move_LeavesTheEntryOfALabelThatNoPointCarries()
        Dim Piece As ObjectId = InsertPiece(New Point3d(15000, 2000, 0), "SSTESTPCECPE")
        Dim Nested As ObjectId = FirstPoint(Piece)
        Assert.True(New CsPts().SetXrdPts(Nested, New PtsItem With {.Diamètre = 110, .Klabel = "K1", .Kvalue = 30}))
        Run("SSCOUPEETI", Hex(Piece) & " 15050,2000", "15300,2300")
        Assert.Equal(110.0, CsEuCpeEti.GetCoupeInfos(Piece).GetAtItem("K1").Diamètre)
        Assert.True(New CsPts().SetXrdPts(Nested, New PtsItem With {.Diamètre = 125, .Klabel = "K2", .Kvalue = 30}))
        Dim Out As String = Run("MOVE", Hex(Piece), "", "0,0", "0,500")
        Assert.True(110.0 = CsEuCpeEti.GetCoupeInfos(Piece).GetAtItem("K1").Diamètre, Out)
    End Sub

    ''' <summary>SSGETLSTPRTPE: the select button hides CFAcEtiEu for a selection (ALL); shown again, it lists
    ''' every pipe of the drawing in its grid, from the pipe's record (section number, length rounded, pipe and label handles).</summary>
    <Fact>
    Public Sub GetLstPrTpe_ListsThePipes()
        Dim Pipe As ObjectId = InsertPipe(0, 1250, 12000)
        Dim Infos As TpeInfosItem = CsEuTpeXrecord.GetXrdTpeInfos(Pipe)
        Dim Rows As New List(Of Object()), Selected As Boolean = False
        Probe.Terminate()
        Dim Out As String = RunDialog("SSGETLSTPRTPE", "CFAcEtiEu",
                  Sub(F)
                      Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = Member(F, "LstXrecord")
                      If Not Selected Then
                          Selected = True
                          Member(F, "BtnSelect").PerformClick()
                      Else
                          Rows.AddRange(Grid.Rows.Select(Function(R) CType(R.ListObject, DataRowView).Row.ItemArray))
                          Member(F, "BtnOk").PerformClick()
                      End If
                  End Sub, "ALL", "")
        Assert.True(Rows.Count = Pipes().Count, Out)
        Assert.Equal({CObj(Infos.NoTroncon), 126.0, Pipe.Handle.Value, Infos.HandleEti}, Rows.Single(Function(R) Pipe.Handle.Value.Equals(R(2))))
    End Sub

    ''' <summary>The command reactors: at the end of the host's GRIP_STRETCH typed on a pipe (its insertion
    ''' point moved; CommandEnded) the moved pipe is refreshed from the current settings (here the tariff), its number
    ''' kept.</summary>
    <Fact>
    Public Sub GripStretch_End_RefreshesTheMovedPipe()
        Dim Pipe As ObjectId = InsertPipe(0, 1000, 6000)
        Run("SSCHANGETRONCON", Hex(Pipe), "612")
        Data.SetValue("SSTBEUPE\CATALOGUE", "Tarif", "TARIF REACTEUR")
        Try
            Dim Out As String = Run("GRIP_STRETCH", Hex(Pipe), "", "0,6000", "5000,6000")
            Dim Infos As TpeInfosItem = CsEuTpeXrecord.GetXrdTpeInfos(Pipe)
            Assert.True(Infos.Tarif = "TARIF REACTEUR", Out)
            Assert.Equal(New Point3d(5000, 6000, 0), CType(Pipe.GetObject(OpenMode.ForRead), BlockReference).Position)
            Assert.Equal(612, Infos.NoTroncon)
        Finally
            Data.SetValue("SSTBEUPE\CATALOGUE", "Tarif", "GEBERIT PE")
        End Try
    End Sub

    ''' <summary>After the host's COPY typed on a pipe with its label, the reactors (CmdEnded
    ''' COPY -> SetObjAppended) link the copied label to the copied pipe, give the copy the next free section
    ''' number, and leave the original pair as it was.</summary>
    <Fact>
    Public Sub Copy_RelinksTheCopiedLabelToTheCopiedPipe()
        Dim Pipe As ObjectId = InsertPipe(0, 1000, 6500)
        Run("SSCHANGETRONCON", Hex(Pipe), "950")
        Dim Eti As ObjectId = LorbeNia.CsObjectId.HandleToObjectId(CsEuTpeXrecord.GetXrdTpeInfos(Pipe).HandleEti)
        Dim Space = Function() CType(Db.CurrentSpaceId.GetObject(OpenMode.ForRead), BlockTableRecord).Cast(Of ObjectId)().ToList()
        Dim Before = Space()
        Dim Out As String = Run("COPY", Hex(Pipe) & " " & Hex(Eti), "", "0,0", "0,400", "")
        Dim Copies = Space().Except(Before).ToList()
        Dim NewPipe As ObjectId = Copies(0), NewEti As ObjectId = Copies(1)
        Dim Infos As TpeInfosItem = CsEuTpeXrecord.GetXrdTpeInfos(NewPipe)
        Assert.True(NewEti.Handle.Value = Infos.HandleEti, Out)
        Assert.Equal(NewPipe.Handle.Value, Infos.HandleTpe)
        Assert.True(Infos.NoTroncon > 950)
        Dim Link As New LorbeNia.CsEtiInformations
        Assert.True(Link.GetAt(NewEti))
        Assert.Equal(NewPipe.Handle.Value, Link.HandleObject)
        Assert.Equal(NewEti.Handle.Value, Link.HandleEti)
        Assert.Equal(Eti.Handle.Value, CsEuTpeXrecord.GetXrdTpeInfos(Pipe).HandleEti)
        Assert.Equal(950, CsEuTpeXrecord.GetXrdTpeInfos(Pipe).NoTroncon)
        Assert.True(Link.GetAt(Eti))
        Assert.Equal(Pipe.Handle.Value, Link.HandleObject)
    End Sub

    ''' <summary>COPYCLIP of a pipe with its label, then PASTECLIP at a point: the copy's lower-left corner (the
    ''' pipe's start, the label standing above it) lands there, and the pasted pipe is linked to the pasted label.</summary>
    <Fact>
    Public Sub PasteClip_PutsThePipeAtThePointLinkedToThePastedLabel()
        Dim Pipe As ObjectId = InsertPipe(0, 1000, 13000)
        Dim Eti As ObjectId = LorbeNia.CsObjectId.HandleToObjectId(CsEuTpeXrecord.GetXrdTpeInfos(Pipe).HandleEti)
        Dim Space = Function() CType(Db.CurrentSpaceId.GetObject(OpenMode.ForRead), BlockTableRecord).Cast(Of ObjectId)().ToList()
        Dim Before = Space()
        Run("COPYCLIP", Hex(Pipe) & " " & Hex(Eti), "")
        Dim Out As String = Run("PASTECLIP", "0,20000")
        Dim Copies = Space().Except(Before).ToList()
        Dim NewPipe As ObjectId = Copies.Single(Function(Id) TypeOf Id.GetObject(OpenMode.ForRead) Is BlockReference)
        Assert.True(New Point3d(0, 20000, 0) = CType(NewPipe.GetObject(OpenMode.ForRead), BlockReference).Position, Out)
        Assert.Equal(Copies.Single(Function(Id) TypeOf Id.GetObject(OpenMode.ForRead) Is MLeader).Handle.Value, CsEuTpeXrecord.GetXrdTpeInfos(NewPipe).HandleEti)
    End Sub

    ''' <summary>Runs Work and then puts HKCU\SOFTWARE\SELRILIN\SELREVEL\Section back as it was.</summary>
    Private Shared Sub KeepSection(Section As String, Work As Action)
        Dim Path As String = "SOFTWARE\SELRILIN\SELREVEL\" & Section
        Dim Before As New Dictionary(Of String, Object)
        Using Key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(Path)
            For Each Name In Key.GetValueNames() : Before(Name) = Key.GetValue(Name) : Next
        End Using
        Try
            Work()
        Finally
            Using Key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(Path)
                For Each Name In Key.GetValueNames().Where(Function(N) Not Before.ContainsKey(N)) : Key.DeleteValue(Name) : Next
                For Each Item In Before : Key.SetValue(Item.Key, Item.Value) : Next
            End Using
        End Try
    End Sub

    ''' <summary>Runs a network's options command: in its dialog, layer names instead of CadNorm aliases, the
    ''' pipe layer name typed, Ok. Returns what it wrote.</summary>
    Private Function RunOptNetwork(Command As String, FormName As String, Layer As String) As String
        Probe.Terminate()
        Return RunDialog(Command, FormName,
                      Sub(F)
                          CType(Member(F, "OptUseCadNorm"), CheckBox).Checked = False
                          CType(Member(F, "LstLayerTpe"), Control).Text = Layer
                          Member(F, "BtnOk").PerformClick()
                          If F.Visible Then F.Close()
                      End Sub)
    End Function

    ''' <summary>SSOPTEUTPE (CFOptEuPe): the layer mode and the pipe layer name typed are saved in the
    ''' network's section (SSEUPE).</summary>
    <Fact>
    Public Sub OptEuTpe_SavesTheTypedLayer()
        KeepSection("SSEUPE",
            Sub()
                Dim Out As String = RunOptNetwork("SSOPTEUTPE", "CFOptEuPe", "PRF_EU_TEST")
                Using Key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\SELRILIN\SELREVEL\SSEUPE")
                    Assert.True("PRF_EU_TEST" = CStr(Key?.GetValue("LayerNameTpe_Eu")), Out)
                    Assert.Equal(CInt(MelviBex.TypeCadNorm.CsAtNorm), CInt(Key.GetValue("OptTypeCadNorm")))
                End Using
            End Sub)
    End Sub

    ''' <summary>SSOPTVETPE (CFOptVePe) saves in the ventilation section (SSVEPE), where the network's
    ''' layers are read from (CsAcCadNormEu VE), and leaves the grease-water section (SSEGPE) alone.</summary>
    <Fact>
    Public Sub OptVeTpe_SavesInTheVentilationSection()
        KeepSection("SSVEPE", Sub() KeepSection("SSEGPE",
            Sub()
                Dim Out As String = RunOptNetwork("SSOPTVETPE", "CFOptVePe", "PRF_VE_TEST")
                Assert.True("PRF_VE_TEST" = New GarriVia.CsAcCadNormEu(GarriVia.PrfType.VE).LayerNameTpe, Out)
                Assert.NotEqual("PRF_VE_TEST", New GarriVia.CsAcCadNormEu(GarriVia.PrfType.EG).LayerNameTpe)
            End Sub))
    End Sub

    ''' <summary>SSOPTEGTPE (CFOptEgPe): the pipe layer name typed, not picked from the list, is the layer
    ''' that Ok creates in the drawing.</summary>
    <Fact>
    Public Sub OptEgTpe_CreatesTheTypedLayer()
        KeepSection("SSEGPE",
            Sub()
                Dim Out As String = RunOptNetwork("SSOPTEGTPE", "CFOptEgPe", "PRF_EG_TYPED")
                Assert.True(LorbeNia.CsLayers.ExistLayer("PRF_EG_TYPED"), Out)
            End Sub)
    End Sub

    ''' <summary>A piece (its own block Name) whose reference point has the data given, inserted at Position.</summary>
    Private Shared Function InsertPiece(Position As Point3d, Name As String, Item As PtsItem) As ObjectId
        Dim Piece As ObjectId = InsertPiece(Position, Name)
        Assert.True(New CsPts().SetXrdPts(FirstPoint(Piece), Item))
        Return Piece
    End Function

    ''' <summary>The first reference point (50,0) of a piece's block.</summary>
    Private Shared Function FirstPoint(Piece As ObjectId) As ObjectId
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Def As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Piece, OpenMode.ForRead), BlockReference).BlockTableRecord, OpenMode.ForRead)
            Return Def.Cast(Of ObjectId)().First()
        End Using
    End Function

    ''' <summary>SSINSTPEAUTO between a Pe piece and a Pe Silent piece (weld points picked on the pieces)
    ''' asks the pipe type in CFOptTypePe; the type chosen there (Silent) is the inserted pipe's.</summary>
    <Fact>
    Public Sub InsertPeAuto_TakesTheTypeChosenInTheDialog()
        Dim A As ObjectId = InsertPiece(New Point3d(20000, 0, 0), "SSTESTPCEPE", New PtsItem With {.Diamètre = 110, .PtsTypePe = EuPeTypePe.Pe})
        Dim B As ObjectId = InsertPiece(New Point3d(21000, 0, 0), "SSTESTPCESILENT", New PtsItem With {.Diamètre = 110, .PtsTypePe = EuPeTypePe.PeSilent})
        Dim Before As List(Of ObjectId) = Pipes()
        Probe.Terminate()
        Data.SetValue("SSPRFPE", "OptPTS", "1")
        Dim Out As String
        Try
            Out = RunDialog("SSINSTPEAUTO", "CFOptTypePe",
                  Sub(F)
                      Member(F, "OptTypePe").CheckedIndex = 1
                      Member(F, "BtnOk").PerformClick()
                  End Sub, Hex(A) & " 20050,0", Hex(B) & " 21050,0", "", "", "20500,300")
        Finally
            Data.SetValue("SSPRFPE", "OptPTS", "0")
        End Try
        Dim Added = Pipes().Except(Before).ToList()
        Assert.True(Added.Count = 1, Out)
        Assert.True(EuPeTypePe.PeSilent = CType(CsEuTpeXrecord.GetXrdTpeInfos(Added(0)).TypePe, EuPeTypePe), Out)
    End Sub
End Class
