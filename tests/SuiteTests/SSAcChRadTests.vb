Imports System.Windows.Forms
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry

''' <summary>
''' 015_SSAcChRad (SSAcChRad24r3.dll, C#) loaded into the host stand-in in-process, with its dialog 003 CFRadiateur
''' driven from a timer, on the data of setup.sh: the radiator block SSDYNSYMRAD in SSDYNSYM_RAD.dwg of the support
''' folder and SELREVEL.accdb (mRad_Cotes) in a SQLite file.
''' </summary>
<Collection("SSAPPLICATION")>
Public Class SSAcChRadTests
    Private Shared Data As SelrevelTestData

    Public Sub New()
        If Core.Application.DocumentManager.MdiActiveDocument Is Nothing Then AcStandIn.HostSession.NewDrawing()
        If Data Is Nothing Then
            Data = New SelrevelTestData()
            WriteRadiatorDwg(Path.Combine(Data.Root, "SSDYNSYM_RAD.dwg"))
        End If
        ' Other classes of the collection point the settings elsewhere: put them back for each test.
        Data.SetValue("SSAPPLICATION", "CkLocal", "1")
        Data.SetValue("SSAPPLICATION", "AppSupportLocal", Data.Root)
        Data.SetValue("SSAPPLICATION", "OleDbDataConnectionString", "Provider=Microsoft.ACE.OLEDB.12.0;Password=;User ID=Admin;Data Source=" & Data.DataBase)
        For Each V In {"Longueur=1200", "Hauteur=600", "Profondeur=60", "DistanceMur=40", "TypeRacc=12", "OptDimText=2", "PrefixDesign=Type :"}
            Data.SetValue("SSRADIATEUR", V.Split("="c)(0), V.Split("="c)(1))
        Next
        If Not AcStandIn.HostSession.Commands.ContainsKey("SSRADIATEUR") Then AcStandIn.HostSession.LoadExtension(GetType(SSAcChRad.SELREVEL.CsApplication).Assembly.Location)
    End Sub

    ''' <summary>SSDYNSYM_RAD.dwg as setup.sh writes it: the block SSDYNSYMRAD, its dynamic properties and attributes.</summary>
    Friend Shared Sub WriteRadiatorDwg(File As String)
        Using Db As New Database(True, True)
            Using Tr As Transaction = Db.TransactionManager.StartTransaction()
                Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForWrite)
                Dim Blk As New BlockTableRecord With {.Name = "SSDYNSYMRAD", .Units = UnitsValue.Millimeters}
                Bt.Add(Blk) : Tr.AddNewlyCreatedDBObject(Blk, True)
                Dim L As New Line(Point3d.Origin, New Point3d(500, 0, 0))
                Blk.AppendEntity(L) : Tr.AddNewlyCreatedDBObject(L, True)
                For Each P In {"LONGUEUR=500", "PROFONDEUR=47", "DMUR=30", "RACCORDEMENT=Aucun"}
                    Dim D As New BlockPropertyDefinition With {.PropertyName = P.Split("="c)(0), .DefaultValue = P.Split("="c)(1), .PropertyTypeCode = If(P.StartsWith("RACC"), 0S, 1S)}
                    Blk.AppendEntity(D) : Tr.AddNewlyCreatedDBObject(D, True)
                Next
                For Each Tag In {"DESIGNATION", "DIMENSION"}
                    Dim A As New AttributeDefinition(Point3d.Origin, "", Tag, Tag, ObjectId.Null)
                    Blk.AppendEntity(A) : Tr.AddNewlyCreatedDBObject(A, True)
                Next
                Tr.Commit()
            End Using
            Db.SaveAs(File, DwgVersion.Current)
        End Using
    End Sub

    ''' <summary>Runs SSRADIATEUR with the dialog driven by the actions (one per showing) and the prompt answers.</summary>
    Friend Shared Function RunRadiateur(Actions As Action(Of SolreLin.CFRadiateur)(), ParamArray Answers As String()) As String
        Dim Out As New StringWriter()
        Dim Queue As New Queue(Of String)(Answers)
        Dim Shown As Integer
        Dim Loaded = GetType(SolreLin.CFRadiateur).GetField("m_FormIsLoaded", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim Tm As New Timer With {.Interval = 50}
        AddHandler Tm.Tick, Sub()
                                ' A message box (an error of the dialog) is answered OK and noted in the output.
                                For Each Box In System.Windows.Forms.Application.OpenForms.Cast(Of Form)().Where(Function(F) F.Visible AndAlso F.Modal AndAlso Not TypeOf F Is SolreLin.CFRadiateur).ToList()
                                    Out.Write("[message " & Box.Text & ": " & CStr(Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(Box)) & "]")
                                    Box.DialogResult = DialogResult.OK
                                Next
                                Dim Dlg = System.Windows.Forms.Application.OpenForms.OfType(Of SolreLin.CFRadiateur)().FirstOrDefault(Function(F) F.Visible)
                                ' The dialog loads its values and sizes in its Shown handler, which lets events run
                                ' first: it is driven once that load is over.
                                If Dlg Is Nothing OrElse Dlg.Tag IsNot Nothing OrElse Not CBool(Loaded.GetValue(Dlg)) Then Return
                                Dlg.Tag = "driven"
                                ' Driven after the tick: Mono runs no tick while one is running, so a message box
                                ' that the action opens is answered by the next tick.
                                Dim Act As Action(Of SolreLin.CFRadiateur) = If(Shown < Actions.Length, Actions(Shown), Sub(D) D.Close())
                                Shown += 1
                                Dlg.BeginInvoke(Sub() Act(Dlg))
                            End Sub
        AcStandIn.HostSession.Output = Out
        AcStandIn.HostSession.LineReader = Function() If(Queue.Count > 0, Queue.Dequeue(), Nothing)
        Tm.Start()
        Try
            Assert.True(AcStandIn.HostSession.RunCommand("SSRADIATEUR"))
        Finally
            Tm.Dispose()
            AcStandIn.HostSession.Output = TextWriter.Null
        End Try
        Return Out.ToString()
    End Function

    ''' <summary>Clicks a button of the dialog (the form is shown again after a pick: Tag marks the showing done).</summary>
    Friend Shared Sub Click(Dlg As SolreLin.CFRadiateur, Name As String)
        SelrevelTestData.Pump()
        If Name <> "BtnOk" AndAlso Name <> "BtnAnnuler" Then AddHandler Dlg.VisibleChanged, Sub() Dlg.Tag = Nothing
        SelrevelTestData.Find(Of Button)(Dlg, Name).PerformClick()
    End Sub

    ''' <summary>The radiator block references of model space.</summary>
    Friend Shared Function Radiators() As List(Of ObjectId)
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForRead)
            Return Ms.Cast(Of ObjectId)().Where(Function(Id)
                                                   Dim Br = TryCast(Tr.GetObject(Id, OpenMode.ForRead), BlockReference)
                                                   Return Br IsNot Nothing AndAlso CType(Tr.GetObject(Br.DynamicBlockTableRecord, OpenMode.ForRead), BlockTableRecord).Name = "SSDYNSYMRAD"
                                               End Function).ToList()
        End Using
    End Function

    ''' <summary>SSRADIATEUR, OK on the dialog, inserts SSDYNSYMRAD with the dialog's
    ''' sizes as dynamic properties and its designation and dimension as attributes.</summary>
    <Fact>
    Public Sub Radiateur_InsertsTheDynamicBlock()
        Dim Before = Radiators()
        Dim Out = RunRadiateur({Sub(Dlg) Click(Dlg, "BtnOk")}, "100,200", "0", "")
        Dim Id = Radiators().Except(Before).Single()
        Using Tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
            Dim Br As BlockReference = Tr.GetObject(Id, OpenMode.ForRead)
            Assert.True(New Point3d(100, 200, 0) = Br.Position, Out)
            Dim Scal As Double = LorbeNia.CsAcFunctions.GetScaleFactor()
            Dim Props = Br.DynamicBlockReferencePropertyCollection.Cast(Of DynamicBlockReferenceProperty)().ToDictionary(Function(P) P.PropertyName, Function(P) P.Value)
            Assert.Equal(1200 * Scal, CDbl(Props("LONGUEUR")))
            Assert.Equal(60 * Scal, CDbl(Props("PROFONDEUR")))
            Assert.Equal(40 * Scal, CDbl(Props("DMUR")))
            Assert.Equal("12", CStr(Props("RACCORDEMENT")))
            Dim Atts = Br.AttributeCollection.Cast(Of ObjectId)().Select(Function(A) CType(Tr.GetObject(A, OpenMode.ForRead), AttributeReference)).ToDictionary(Function(A) A.Tag, Function(A) A.TextString)
            Assert.Equal("L=1200 H=600 P=60mm", Atts("DIMENSION"))
            Assert.Equal("Type : ", Atts("DESIGNATION"))
        End Using
    End Sub

    ''' <summary>Cancel inserts nothing.</summary>
    <Fact>
    Public Sub Radiateur_CancelInsertsNothing()
        Dim Before = Radiators().Count
        RunRadiateur({Sub(Dlg) Click(Dlg, "BtnAnnuler")})
        Assert.Equal(Before, Radiators().Count)
    End Sub
End Class
