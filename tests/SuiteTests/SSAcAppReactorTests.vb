Imports System.Reflection
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports DorriRia
Imports LorbeNia
Imports SSAcApp

' 027_SSAcApp (SSAcApp24r3.dll) in the host stand-in, in-process: the reactors its start attaches to each
' drawing (labels and lengths kept in step after the host's COPY, STRETCH... typed) and the polyline helpers
' that hand the drawing over to the host's PLINE (SSPOLYOBJET, and through Lisp SSPLCEN, SSPLENDP, SSPLINT).
' The licence commands run in their trial days, as in SSAcAppTests.
<Collection("SSAPPLICATION")>
Public Class SSAcAppReactorTests
    Implements IDisposable

    Private Const TrialKey As String = "CLSID\{E84E32CD-D9AC-4B11-81DD-1A9321CDE8DE}"
    Private ReadOnly TrialBefore As Object = Registry.GetValue("HKEY_CLASSES_ROOT\" & TrialKey, "ProgId", Nothing)

    Public Sub New()
        AcStandIn.HostSession.Output = TextWriter.Null
        ' a new drawing; the modules are loaded once in the process, as SSAcAppTests loads them
        AcStandIn.HostSession.NewDrawing()
        SSAcAppTests.LoadModules()
        Using Key = Registry.ClassesRoot.CreateSubKey(TrialKey)
            Key.SetValue("ProgId", Date.Today.AddDays(-1).ToFileTime())
        End Using
        Dim Holder = Function() New PropLicenceItem With {.Ident = "ABCD 1234 EFGH", .Key_1 = "", .Key_2 = "", .Key_3 = "", .Key_4 = ""}
        SylaVo.CsAcAppUtils.AcLicence.PropLicence = Holder()
        CType(GetType(CsApplication).GetField("AcLicence", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), CsLicenceManager).PropLicence = Holder()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Registry.ClassesRoot.DeleteSubKeyTree(TrialKey, False)
        If TrialBefore IsNot Nothing Then Registry.SetValue("HKEY_CLASSES_ROOT\" & TrialKey, "ProgId", TrialBefore)
    End Sub

    Private Shared ReadOnly Property Db As Database
        Get
            Return HostApplicationServices.WorkingDatabase
        End Get
    End Property

    ''' <summary>Runs a command typed with its answers, then what it sent to the host (SendStringToExecute);
    ''' message boxes are answered OK. Returns the command line's output.</summary>
    Private Shared Function Run(Name As String, ParamArray Answers As String()) As String
        Dim Queue As New Queue(Of String)(Answers)
        Dim Out As New StringWriter()
        AcStandIn.HostSession.Output = Out
        AcStandIn.HostSession.LineReader = Function() If(Queue.Count > 0, Queue.Dequeue(), Nothing)
        Dim Tick As New Timer With {.Interval = 150}
        AddHandler Tick.Tick, Sub()
                                  For Each Frm In System.Windows.Forms.Application.OpenForms.Cast(Of Form)().Where(Function(F) F.Visible AndAlso F.GetType().Name = "MessageBoxForm").ToList()
                                      Frm.DialogResult = DialogResult.OK
                                  Next
                              End Sub
        Tick.Start()
        Try
            Assert.True(AcStandIn.HostSession.RunCommand(Name))
            ' what the command sent runs next, its answers read from the same input
            If Queue.Count > 0 Then AcStandIn.HostSession.Step()
        Finally
            Tick.Dispose()
            AcStandIn.HostSession.Output = TextWriter.Null
        End Try
        Return Out.ToString()
    End Function

    Private Shared Function Space() As ObjectId
        Return CType(Db.BlockTableId.GetObject(OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace)
    End Function

    Private Shared Function ModelSpace(Of T As Entity)() As List(Of T)
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Ms As BlockTableRecord = Tr.GetObject(Space(), OpenMode.ForRead)
            Return Ms.Cast(Of ObjectId)().Select(Function(Id) Tr.GetObject(Id, OpenMode.ForRead)).OfType(Of T)().ToList()
        End Using
    End Function

    Private Shared Function Append(E As Entity) As ObjectId
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Ms As BlockTableRecord = Tr.GetObject(Space(), OpenMode.ForWrite)
            Ms.AppendEntity(E) : Tr.AddNewlyCreatedDBObject(E, True)
            Tr.Commit()
        End Using
        Return E.ObjectId
    End Function

    ''' <summary>A PE pipe as SSPE110 tags it: a 1 m run and a 50 mm rise.</summary>
    Private Shared Function NewPipe() As ObjectId
        Dim P As New Polyline()
        P.AddVertexAt(0, New Point2d(0, 0), 0, 0, 0)
        P.AddVertexAt(1, New Point2d(1000, 0), 0, 0, 0)
        P.AddVertexAt(2, New Point2d(1000, 50), 0, 0, 0)
        Dim Id As ObjectId = Append(P)
        Assert.Contains("1  Pe créé(s)", Run("SSPE110", Id.Handle.ToString(), ""))
        Return Id
    End Function

    ''' <summary>A label of the pipe, as the object labels are linked to it (label data and dependency).</summary>
    Private Shared Function NewLabel(Pipe As ObjectId) As ObjectId
        Dim Id As ObjectId = Append(New MLeader())
        Dim Eti As New CsEtiInformations With {.EtiType = SSEtiType.ETI_OBJECT, .HandleEti = Id.Handle.Value, .HandleObject = Pipe.Handle.Value}
        Assert.True(Eti.SetAt(Id))
        Dim Dependency As New CsSymDependency
        Dependency.Add(Pipe, Id)
        Return Id
    End Function

    ''' <summary>COPY typed in the host: the objects, then the base point and the second point (500 up). Returns
    ''' the copies in the objects' order.</summary>
    Private Shared Function Copy(ParamArray Ids As ObjectId()) As ObjectId()
        Dim Before = ModelSpace(Of Entity)().Select(Function(E) E.ObjectId).ToList()
        Run("COPY", String.Join(" ", Ids.Select(Function(Id) Id.Handle.ToString())), "", "0,0", "0,500", "")
        Return ModelSpace(Of Entity)().Select(Function(E) E.ObjectId).Except(Before).ToArray()
    End Function

    Private Shared Function Dependencies(Id As ObjectId) As List(Of ObjectId)
        Return (New CsSymDependency).GetDependency(Id).Cast(Of ObjectId)().ToList()
    End Function

    ''' <summary>After COPY of a pipe with its label, the copied label is linked to the copied pipe
    ''' (label data, pipe information and dependency); the original pair is left as it was.</summary>
    <Fact>
    Public Sub Copy_RelinksTheCopiedLabelToTheCopiedPipe()
        Dim Pipe = NewPipe()
        Dim Label = NewLabel(Pipe)

        Dim Copies = Copy(Pipe, Label)

        Dim NewPipe_ = Copies(0), NewLabel_ = Copies(1)
        Dim Eti As New CsEtiInformations
        Assert.True(Eti.GetAt(NewLabel_))
        Assert.Equal(NewPipe_.Handle.Value, Eti.HandleObject)
        Assert.Equal(NewLabel_.Handle.Value, Eti.HandleEti)
        Assert.Equal(NewPipe_.Handle.Value, CsSymInformations.GetInformations(NewPipe_).Handle)
        Assert.Equal({NewLabel_}, Dependencies(NewPipe_))
        Assert.True(Eti.GetAt(Label))
        Assert.Equal(Pipe.Handle.Value, Eti.HandleObject)
        Assert.Equal({Label}, Dependencies(Pipe))
    End Sub

    ''' <summary>A pipe copied without its label loses the label's dependency (the label stays with the original).</summary>
    <Fact>
    Public Sub Copy_WithoutTheLabel_DropsTheCopysDependencies()
        Dim Pipe = NewPipe()
        Dim Label = NewLabel(Pipe)

        Dim Copies = Copy(Pipe)

        Assert.Empty(Dependencies(Copies(0)))
        Assert.Equal({Label}, Dependencies(Pipe))
    End Sub

    ''' <summary>A STRETCH of a pipe updates its lengths (1.05 m to 2 m: its end moved in a crossing window);
    ''' an edit in another command (SCALE) leaves them.</summary>
    <Fact>
    Public Sub Stretch_UpdatesThePipeLength_OtherCommandsDoNot()
        Dim Pipe = NewPipe()
        Dim Out = Run("STRETCH", "C", "990,40", "1010,60", "", "1000,50", "1000,1000")
        Run("SCALE", Pipe.Handle.ToString(), "", "0,0", "2")

        Assert.Contains("Nouvelle Longueur Totale = 2", Out)
        Dim Infos = CsSymInformations.GetInformations(Pipe)
        Assert.Equal(2.0, Infos.PrpLongueur, 2)
        Assert.Equal(2.0, Infos.PrpLtotal, 2)
    End Sub

    Private Shared Function Vertices(Id As ObjectId) As String
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim P As Polyline = Tr.GetObject(Id, OpenMode.ForRead)
            Return String.Join(" ", Enumerable.Range(0, P.NumberOfVertices).Select(Function(i) P.GetPoint2dAt(i).X & "," & P.GetPoint2dAt(i).Y))
        End Using
    End Function

    Private Shared Function NewPolylines(Before As List(Of ObjectId)) As List(Of Polyline)
        Return ModelSpace(Of Polyline)().Where(Function(P) Not Before.Contains(P.ObjectId)).ToList()
    End Function

    ''' <summary>SSPOLYOBJET hands over to the host's PLINE and, once it ends, names the polyline drawn.</summary>
    <Fact>
    Public Sub PolyObjet_DrawsWithThePline_AndNamesIt()
        Dim Out = Run("SSPOLYOBJET", "0,0", "10,10", "")

        Dim Made = Assert.Single(NewPolylines(New List(Of ObjectId)))
        Assert.Equal("0,0 10,10", Vertices(Made.ObjectId))
        Assert.Contains("Polyline entity is: " & Made.ObjectId.ToString(), Out)
    End Sub

    ''' <summary>SSPLCEN, SSPLENDP and SSPLINT start the PLINE from the center, the end or the crossing
    ''' nearest the point given (the snap they send through Lisp).</summary>
    <Fact>
    Public Sub PlineFromSnap_StartsAtTheSnappedPoint()
        Append(New Circle(New Point3d(30, 40, 0), Vector3d.ZAxis, 5))
        Dim L As New Line(New Point3d(100, 0, 0), New Point3d(100, 50, 0))
        Append(L)
        Append(New Line(New Point3d(90, 20, 0), New Point3d(120, 20, 0)))
        Dim Before = ModelSpace(Of Polyline)().Select(Function(P) P.ObjectId).ToList()

        Assert.Contains("Polyline depuis centre", Run("SSPLCEN", "35,40", "60,40", ""))
        Run("SSPLENDP", "101,49", "100,80", "")
        Run("SSPLINT", "99,21", "100,90", "")

        Dim Made = NewPolylines(Before)
        Assert.Equal({"30,40 60,40", "100,50 100,80", "100,20 100,90"}, Made.Select(Function(P) Vertices(P.ObjectId)).ToArray())
    End Sub

    ''' <summary>SSPLINTOFF shifts the second point by the offsets typed and keeps them; SSAXSPL45OFF
    ''' takes the kept offsets on Enter and draws the 45° axis up to its corner only, at the scale typed.</summary>
    <Fact>
    Public Sub OffsetHelpers_ShiftTheSecondPoint_AndKeepTheOffsets()
        Dim Before = ModelSpace(Of Polyline)().Select(Function(P) P.ObjectId).ToList()

        Run("SSPLINTOFF", "0,0", "10,5", "2", "1", "8,1")
        Run("SSAXSPL45OFF", "0,0", "10,4", "", "", "1,3", "3")

        Dim Made = NewPolylines(Before)
        Assert.Equal("0,0 12,0 12,6", Vertices(Made(0).ObjectId))
        Assert.Equal("0,0 5,5", Vertices(Made(1).ObjectId))
        Assert.Equal(3.0, Made(1).LinetypeScale)
    End Sub

End Class
