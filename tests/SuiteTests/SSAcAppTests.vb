Imports System.Reflection
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports DorriRia
Imports LorbeNia
Imports SSAcApp

' 027_SSAcApp (SSAcApp24r3.dll, with the BrateVia types of 031): the core plug-in loaded into the host
' stand-in in-process, beside 030 (SylaVo24r3.dll, whose licence manager the pipe commands of 027 read).
' Its commands check the licence (006): here the managers hold holder data without keys in their trial
' days, so the check lets them through. Message boxes are answered OK from a timer, as a user would.
<Collection("SSAPPLICATION")>
Public Class SSAcAppTests
    Implements IDisposable

    Private Const TrialKey As String = "CLSID\{E84E32CD-D9AC-4B11-81DD-1A9321CDE8DE}"
    Private Shared Loaded As Boolean
    Private ReadOnly TrialBefore As Object = Registry.GetValue("HKEY_CLASSES_ROOT\" & TrialKey, "ProgId", Nothing)

    Public Sub New()
        AcStandIn.HostSession.NewDrawing()
        LoadModules()
        Using Key = Registry.ClassesRoot.CreateSubKey(TrialKey)
            Key.SetValue("ProgId", Date.Today.AddDays(-1).ToFileTime())
        End Using
        Dim Holder = Function() New PropLicenceItem With {.Ident = "ABCD 1234 EFGH", .Key_1 = "", .Key_2 = "", .Key_3 = "", .Key_4 = ""}
        SylaVo.CsAcAppUtils.AcLicence.PropLicence = Holder()
        AppLicence.PropLicence = Holder()
    End Sub

    ''' <summary>Loads 027, 030 and 033 once in the process, in the start's order. 027's start (Initialize) loads its data
    ''' servers (InitDatas) from the SSAPPLICATION settings: it runs on the suite's databases, as on an installed machine
    ''' (without them it shows a box that the database is missing, and its commands find no servers).</summary>
    Friend Shared Sub LoadModules()
        If Loaded Then Return
        Loaded = True
        AcStandIn.HostSession.Output = TextWriter.Null
        Using Data As New SelrevelTestData(), Boxes = SelrevelTestData.AnswerBoxes()
            AcStandIn.HostSession.LoadExtension(GetType(CsApplication).Assembly.Location)
            AcStandIn.HostSession.LoadExtension(GetType(SylaVo.CsAcAppUtils).Assembly.Location)
            LoadTools()
        End Using
    End Sub

    ''' <summary>Loads 033 once, as the start loads it beside the other modules: its start makes its licence manager (038)
    ''' on holder data without keys in the trial days, then its panes and its data step on the process's data server.</summary>
    Friend Shared Sub LoadTools()
        Dim Trial As Object = Registry.GetValue("HKEY_CLASSES_ROOT\" & TrialKey, "ProgId", Nothing)
        Using Boxes = SelrevelTestData.AnswerBoxes()
            Registry.LocalMachine.CreateSubKey("SOFTWARE\SELRILIN\Licence\SELREVEL").Close()
            Registry.SetValue("HKEY_CLASSES_ROOT\" & TrialKey, "ProgId", Date.Today.AddDays(-1).ToFileTime())
            ' 030 before 033, as the start loads them: the host keeps the first SSLINETYPESET, 030's.
            AcStandIn.HostSession.LoadExtension(GetType(SylaVo.CsAcAppUtils).Assembly.Location)
            AcStandIn.HostSession.LoadExtension(GetType(GarriVia.CsAcAppTools).Assembly.Location)
        End Using
        If Trial Is Nothing Then
            Registry.ClassesRoot.DeleteSubKeyTree(TrialKey, False)
        Else
            Registry.SetValue("HKEY_CLASSES_ROOT\" & TrialKey, "ProgId", Trial)
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Registry.ClassesRoot.DeleteSubKeyTree(TrialKey, False)
        If TrialBefore IsNot Nothing Then Registry.SetValue("HKEY_CLASSES_ROOT\" & TrialKey, "ProgId", TrialBefore)
    End Sub

    ''' <summary>027's own licence manager (CsApplication.AcLicence, Friend).</summary>
    Private Shared ReadOnly Property AppLicence As CsLicenceManager
        Get
            Return CType(GetType(CsApplication).GetField("AcLicence", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), CsLicenceManager)
        End Get
    End Property

    Private Shared ReadOnly Property Db As Database
        Get
            Return HostApplicationServices.WorkingDatabase
        End Get
    End Property

    ''' <summary>Runs a command with the given answers; message boxes are answered OK (their text goes to the
    ''' output); Answer runs on the first visible form of type FormName once it has settled.</summary>
    Friend Shared Function Run(Name As String, Answers As String(), Optional FormName As String = Nothing, Optional Answer As Action(Of Form) = Nothing) As String
        Return Drive(Sub() Assert.True(AcStandIn.HostSession.RunCommand(Name)), Answers, FormName, Answer)
    End Function

    ''' <summary>Runs Work as Run runs a command: the prompts it reaches take the answers, message boxes are answered.</summary>
    Private Shared Function Drive(Work As Action, Answers As String(), Optional FormName As String = Nothing, Optional Answer As Action(Of Form) = Nothing) As String
        Dim Queue As New Queue(Of String)(Answers)
        Dim Out As New StringWriter()
        AcStandIn.HostSession.Output = Out
        AcStandIn.HostSession.LineReader = Function() If(Queue.Count > 0, Queue.Dequeue(), Nothing)
        Dim Seen As Integer = 0
        Dim Tick As New Timer With {.Interval = 150}
        AddHandler Tick.Tick, Sub()
                                  For Each Frm In System.Windows.Forms.Application.OpenForms.Cast(Of Form)().Where(Function(F) F.Visible).ToList()
                                      Dim Text = Frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(Frm)
                                      If Text IsNot Nothing Then
                                          Out.Write(vbLf & "[box " & CStr(Text) & "]" & vbLf)
                                          Frm.DialogResult = If(Frm.Controls.OfType(Of Button)().Any(Function(B) B.Text.Replace("&", "") = "Yes"), DialogResult.Yes, DialogResult.OK)
                                      ElseIf Frm.GetType().Name = FormName Then
                                          ' Not counted while the dialog still loads (a box that its Load or Shown opens runs the ticks).
                                          If SelrevelTestData.Loading() Then Continue For
                                          Seen += 1
                                          If Seen < 3 Then Continue For
                                          Seen = 0
                                          If Answer Is Nothing Then Frm.Close() Else Answer(Frm)
                                      End If
                                  Next
                              End Sub
        Tick.Start()
        Try
            Work()
        Finally
            Tick.Dispose()
            AcStandIn.HostSession.Output = TextWriter.Null
        End Try
        Return Out.ToString()
    End Function

    ''' <summary>Polylines of three vertices (a 1 m run and a 50 mm rise) in model space.</summary>
    Private Shared Function NewPolylines(Count As Integer) As List(Of ObjectId)
        Dim Ids As New List(Of ObjectId)
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
            For i = 0 To Count - 1
                Dim P As New Polyline()
                P.AddVertexAt(0, New Point2d(0, i * 100), 0, 0, 0)
                P.AddVertexAt(1, New Point2d(1000, i * 100), 0, 0, 0)
                P.AddVertexAt(2, New Point2d(1000, i * 100 + 50), 0, 0, 0)
                Ms.AppendEntity(P) : Tr.AddNewlyCreatedDBObject(P, True)
                Ids.Add(P.ObjectId)
            Next
            Tr.Commit()
        End Using
        Return Ids
    End Function

    Private Shared Function HandleList(Ids As IEnumerable(Of ObjectId)) As String
        Return String.Join(" ", Ids.Select(Function(Id) Id.Handle.ToString()))
    End Function

    Private Shared Function ModelSpace(Of T As Entity)() As List(Of T)
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForRead)
            Return Ms.Cast(Of ObjectId)().Select(Function(Id) Tr.GetObject(Id, OpenMode.ForRead)).OfType(Of T)().ToList()
        End Using
    End Function

    ''' <summary>On the data of setup.sh: SSPE110 tags the picked polylines as PE drain pipes (SS_SYM_XRECORD of
    ''' type SSTBEUPE, diameter 110, the tube type's tariff and article) without a box, SSPESELECT finds them again; a
    ''' second SSPE125 on the same pipe modifies it.</summary>
    <Fact>
    Public Sub Pe_TagsPolylines_AndSelectCountsThem()
        OnData(Sub(Data)
                   Dim Ids = NewPolylines(2)
                   Dim Log = Run("SSPE110", {HandleList(Ids), ""})
                   Assert.True(Log.Contains("2  Pe créé(s)") AndAlso Not Log.Contains("[box"), Log)
                   Dim Infos = CsSymInformations.GetInformations(Ids(0))
                   Assert.Equal("SSTBEUPE", Infos.ObjectType)
                   Assert.Equal("110", Infos.PrpDiamètre)
                   Assert.Equal(1.05, Infos.PrpLongueur, 2)
                   Assert.Equal("363.110", Infos.NoArticle)
                   Assert.Contains("2 Pe trouvé(s)", Run("SSPESELECT", {""}))
                   Assert.Contains("1  Pe modifié(s)", Run("SSPE125", {HandleList(Ids.Take(1)), ""}))
                   Assert.Equal("125", CsSymInformations.GetInformations(Ids(0)).PrpDiamètre)
               End Sub, Setup:=True)
    End Sub

    ''' <summary>SSPES75 tags a polyline as a PE-Silent pipe; SSPESSELECT counts it.</summary>
    <Fact>
    Public Sub PeSilent_TagsAPolyline()
        Dim Ids = NewPolylines(1)
        Assert.Contains("1  Pe Silent créé(s)", Run("SSPES75", {HandleList(Ids), ""}))
        Assert.Equal("75", CsSymInformations.GetInformations(Ids(0)).PrpDiamètre)
        Assert.Contains("1 Pe Silent trouvé(s)", Run("SSPESSELECT", {""}))
    End Sub

    ''' <summary>SSPEXSET20 turns a PE pipe into a PEX one (type SSTBPEX, measured length in m);
    ''' SSPEX16 draws a spline through the picked points and tags it; SSPEXSELECT counts both.</summary>
    <Fact>
    Public Sub Pex_SetsAPolyline_AndDrawsASpline()
        Dim Ids = NewPolylines(1)
        Run("SSPE110", {HandleList(Ids), ""})
        Assert.Contains("1  Pex modifié(s)", Run("SSPEXSET20", {HandleList(Ids), ""}))
        Dim Infos = CsSymInformations.GetInformations(Ids(0))
        Assert.Equal("SSTBPEX", Infos.ObjectType)
        Assert.Equal(1.05, Infos.PrpLtotal, 2)
        Dim Splines = ModelSpace(Of Spline)().Count
        Run("SSPEX16", {"0,500", "500,600", "1000,500", "", "", ""})
        Assert.Equal(Splines + 1, ModelSpace(Of Spline)().Count)
        Assert.Contains("Pex trouvé(s)", Run("SSPEXSELECT", {""}))
    End Sub

    ''' <summary>SSINOX22 tags a polyline as a stainless pipe; SSINOXSELECT counts it.</summary>
    <Fact>
    Public Sub Inox_TagsAPolyline()
        Dim Ids = NewPolylines(1)
        Assert.Contains("1 Tube Inox créé(s)", Run("SSINOX22", {HandleList(Ids), ""}))
        Assert.Equal("22", CsSymInformations.GetInformations(Ids(0)).PrpDiamètre)
        Assert.Contains("1 Tube(s) Inox trouvé(s)", Run("SSINOXSELECT", {""}))
    End Sub

    ''' <summary>A second diameter command on the same stainless pipe modifies it: its stored type name stays the
    ''' one of a new pipe and of its information (TUBE INOX SSIGE).</summary>
    <Fact>
    Public Sub Inox_ModifiedPipe_KeepsItsTypeName()
        Dim Ids = NewPolylines(1)
        Run("SSINOX22", {HandleList(Ids), ""})
        Run("SSINOX28", {HandleList(Ids), ""})
        Assert.Equal("28", CsSymInformations.GetInformations(Ids(0)).PrpDiamètre)
        Assert.Equal("TUBE INOX SSIGE", CStr(New CsSymProperties().GetAt(Ids(0)).Key("TypeName").Data))
    End Sub

    ''' <summary>SSNEWVAR makes the variables' dictionary of a new drawing (the names' Xrecord); SSINTLISP sets a drawing variable (kept in the drawing's SELREVEL_APPLICATION
    ''' Xrecords), SSGETVAR reads it back, SSETVAR changes it; an unknown name echoes nothing.</summary>
    <Fact>
    Public Sub Variables_AreWrittenAndReadBack()
        Using Tr As Transaction = Db.TransactionManager.StartTransaction() ' a drawing without them: 033's start gives a new one its own
            Dim Nod As DBDictionary = Tr.GetObject(Db.NamedObjectsDictionaryId, OpenMode.ForWrite)
            If Nod.Contains(CsXrdVariable.XRD_VAR_NOD_NAME) Then Nod.Remove(CsXrdVariable.XRD_VAR_NOD_NAME)
            Tr.Commit()
        End Using
        Assert.False(CsXrdVariable.ExistDicNod())
        Run("SSNEWVAR", {})
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Nod As DBDictionary = Tr.GetObject(Db.NamedObjectsDictionaryId, OpenMode.ForRead)
            Dim Vars As DBDictionary = Tr.GetObject(Nod.GetAt(CsXrdVariable.XRD_VAR_NOD_NAME), OpenMode.ForRead)
            Dim Names As Xrecord = Tr.GetObject(Vars.GetAt(CsXrdVariable.XRD_VAR_VARNAME), OpenMode.ForRead)
            Assert.Equal({"APPNAME", "VERSION", "DWGPREFIX"}, Names.Data.AsArray().Take(3).Select(Function(V) CStr(V.Value)).ToArray())
        End Using
        Assert.Contains("ABC", Run("SSINTLISP", {"DWGPREFIX", "ABC"}))
        Assert.Contains("ABC", Run("SSGETVAR", {"dwgprefix"}))
        Assert.Contains("XYZ", Run("SSETVAR", {"DWGPREFIX", "XYZ"}))
        Assert.Equal("XYZ", CStr(CsXrdVariable.GetVar("DWGPREFIX").Value))
        Assert.Contains("SELREVEL", Run("SSGETVAR", {"APPNAME"}))
        Assert.Null(CsXrdVariable.SetVar("NOSUCHVAR", "1").Value)
    End Sub

    ''' <summary>SSG counts the SELREVEL objects of a selection (tagged pipes only); LSTENT lists the
    ''' model space entities; LVW lists the viewports; SSXRECORDLIST opens the Xrecord list of a pipe.</summary>
    <Fact>
    Public Sub Inspection_CountsAndLists()
        Dim Ids = NewPolylines(3)
        Run("SSINOX15", {HandleList(Ids.Take(2)), ""})
        Assert.Contains("2 Objets SELREVEL sélectionnés", Run("SSG", {HandleList(Ids), ""}))
        Assert.Contains("Entity Name : Polyline", Run("LSTENT", {}))
        Assert.Contains("Viewport Name : *Active", Run("LVW", {}))
        Dim Log = Run("SSXRECORDLIST", {HandleList(Ids.Take(1))}, "CFXrecord")
        Assert.True(Log.Contains("1 Objet sélectionné") AndAlso Not Log.Contains("; error"), Log)
    End Sub

    ' ---- The other jobs. Their data (SSAPPINFOS, SSCLIENT, SSCATALOGUE, SSGETMATERIEL, the object properties
    ' and labels) are the test's own databases (SelrevelTestData), loaded by 027's own InitDatas.

    Private Shared ReadOnly ServerFields As FieldInfo() = {
        GetType(TelreNex.CsDatasOleDbServer).GetField("_SharedDatasServer", BindingFlags.NonPublic Or BindingFlags.Static),
        GetType(TelreNex.CsAcDatasOleDbServer).GetField("_SharedAcDatasServer", BindingFlags.NonPublic Or BindingFlags.Static),
        GetType(TelreNex.CsPinsertOleDbServer).GetField("_SharedPinsertServer", BindingFlags.NonPublic Or BindingFlags.Static),
        GetType(TelreNex.CsCatalogueOleDbServer).GetField("_SharedCatalogueServer", BindingFlags.NonPublic Or BindingFlags.Static)}
    Private Shared ReadOnly AppServers As PropertyInfo() = {"ObjDatasServer", "ObjAcDatasServer", "ObjPinsertServer", "ObjCatalogueServer"}.
        Select(Function(N) GetType(CsApplication).GetProperty(N, BindingFlags.NonPublic Or BindingFlags.Static)).ToArray()

    ''' <summary>Runs Body with 027's data servers made afresh on the test's databases (Seed fills them first) by
    ''' CsApplication.InitDatas, as its start does (with Setup, on the data of setup.sh), which returns Loads; the servers
    ''' held before are put back afterwards.</summary>
    Friend Shared Sub OnData(Body As Action(Of SelrevelTestData), Optional Seed As Action(Of SelrevelTestData) = Nothing, Optional Setup As Boolean = False, Optional Loads As Boolean = True)
        Using Data As New SelrevelTestData(Setup)
            Seed?.Invoke(Data)
            Dim SavedFields = ServerFields.Select(Function(F) F.GetValue(Nothing)).ToArray()
            Dim SavedApp = AppServers.Select(Function(P) P.GetValue(Nothing)).ToArray()
            For Each F In ServerFields : F.SetValue(Nothing, Nothing) : Next
            For Each P In AppServers : P.SetValue(Nothing, Nothing) : Next
            Try
                Assert.Equal(Loads, CsApplication.InitDatas())
                Body(Data)
            Finally
                For i = 0 To ServerFields.Length - 1 : ServerFields(i).SetValue(Nothing, SavedFields(i)) : Next
                For i = 0 To AppServers.Length - 1 : AppServers(i).SetValue(Nothing, SavedApp(i)) : Next
            End Try
        End Using
    End Sub

    ''' <summary>Runs a command whose dialog Answer handles; an exception in Answer closes the dialog and fails the test.</summary>
    Friend Shared Function RunDialog(Name As String, Answers As String(), FormName As String, Answer As Action(Of Form)) As String
        Dim Failure As Exception = Nothing
        Dim Log = Run(Name, Answers, FormName, Sub(Frm)
                                                   Try
                                                       Answer(Frm)
                                                   Catch ex As Exception
                                                       Failure = ex
                                                       Frm.DialogResult = DialogResult.Cancel
                                                       Frm.Close()
                                                   End Try
                                               End Sub)
        If Failure IsNot Nothing Then Throw New Exception(Name & ": " & Failure.ToString())
        Return Log
    End Function

    Private Shared Function Ctl(Of T As Class)(Frm As Control, Name As String) As T
        Return SelrevelTestData.Find(Of T)(Frm, Name)
    End Function

    Friend Shared Sub Press(Frm As Form, Name As String)
        Dim B = Ctl(Of Control)(Frm, Name)
        B.GetType().GetMethod("PerformClick", Type.EmptyTypes).Invoke(B, Nothing)
    End Sub

    ''' <summary>The vertices of a polyline.</summary>
    Private Shared Function Vertices(Id As ObjectId) As String
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim P As Polyline = Tr.GetObject(Id, OpenMode.ForRead)
            Return String.Join(" ", Enumerable.Range(0, P.NumberOfVertices).Select(Function(i) P.GetPoint2dAt(i).X & "," & P.GetPoint2dAt(i).Y))
        End Using
    End Function

    ''' <summary>027's start on a data file that is not a database: InitDatas reports the failure (its boxes) and returns
    ''' False, so that the start goes on to its object types and events.</summary>
    <Fact>
    Public Sub InitDatas_OnAFileThatIsNotADatabase_ReturnsFalse()
        Using SelrevelTestData.AnswerBoxes(DialogResult.OK)
            OnData(Sub(Data)
                   End Sub, Sub(Data) File.WriteAllText(Data.DataBase, New String("x"c, 4096)), Loads:=False)
        End Using
    End Sub

    ''' <summary>SSAPPINFOS: CFAcAppInfos shows the data sources 027 loaded and the host's version.</summary>
    <Fact>
    Public Sub AppInfos_ShowsTheDataSources()
        OnData(Sub(Data)
                   Dim Source As String = Nothing, Catalogue As String = Nothing, Version As String = Nothing
                   RunDialog("SSAPPINFOS", {}, "CFAcAppInfos", Sub(Frm)
                                                             Source = Ctl(Of TextBox)(Frm, "ChpDataSource").Text
                                                             Catalogue = Ctl(Of TextBox)(Frm, "ChpDataSourceCatalogue").Text
                                                             Version = Ctl(Of TextBox)(Frm, "ChpAcadVersion").Text
                                                             Frm.Close()
                                                         End Sub)
                   Assert.EndsWith("SELREVEL.accdb", Source)
                   Assert.EndsWith("SSCVSE.accdb", Catalogue)
                   Assert.Equal(Autodesk.AutoCAD.ApplicationServices.Core.Application.Version.ToString(), Version)
               End Sub)
    End Sub

    ''' <summary>In the support folder of setup.sh: SSPLINTXY draws the right-angled polyline on the side picked;
    ''' SSPL45XY the 45° one (start, corner, end); SSAXPL45XY the same with the axis line type SSAXE of SELREVEL.lin at
    ''' the scale typed.</summary>
    <Fact>
    Public Sub PolylineHelpers_DrawTheComputedVertices()
        Using Data As New SelrevelTestData(Setup:=True)
            Dim Before = ModelSpace(Of Polyline)().Select(Function(P) P.ObjectId).ToList()
            Run("SSPLINTXY", {"0,0", "10,5", "8,1"})
            Run("SSPL45XY", {"0,0", "10,4", "1,3"})
            Dim LogAx = Run("SSAXPL45XY", {"0,0", "10,-4", "9,0", "2"})
            Dim Made = ModelSpace(Of Polyline)().Where(Function(P) Not Before.Contains(P.ObjectId)).ToList()
            Assert.Equal(3, Made.Count)
            Assert.Equal("0,0 10,0 10,5", Vertices(Made(0).ObjectId))
            Assert.Equal("0,0 4,4 10,4", Vertices(Made(1).ObjectId))
            Assert.Equal("0,0 6,0 10,-4", Vertices(Made(2).ObjectId))
            Assert.Equal(2.0, Made(2).LinetypeScale)
            Assert.True("SSAXE" = Made(2).Linetype, LogAx)
        End Using
    End Sub

    ''' <summary>SSCOPYINFOS takes the information of a tagged pipe, SSPASTEINFOS writes it on other objects.</summary>
    <Fact>
    Public Sub CopyInfos_ArePastedOnTheTargets()
        Dim Ids = NewPolylines(3)
        Run("SSPE110", {HandleList(Ids.Take(1)), ""})
        Assert.NotEqual("SSTBEUPE", CsSymInformations.GetInformations(Ids(1)).ObjectType)
        Run("SSCOPYINFOS", {HandleList(Ids.Take(1))})
        Run("SSPASTEINFOS", {HandleList(Ids.Skip(1)), ""})
        For Each Id In Ids.Skip(1)
            Dim Infos = CsSymInformations.GetInformations(Id)
            Assert.Equal("SSTBEUPE", Infos.ObjectType)
            Assert.Equal("110", Infos.PrpDiamètre)
        Next
    End Sub

    ''' <summary>SSCLIENT opens the client window (004) on 027's data; an edit saved there goes
    ''' through 027's handler (UpdatesComDatas) to the database.</summary>
    <Fact>
    Public Sub Client_EditIsSavedThroughTheApplication()
        OnData(Sub(Data)
                   RunDialog("SSCLIENT", {}, "CFClient", Sub(Frm)
                                                       Dim Grid = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Frm, "GridClient")
                                                       Grid.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().Single(Function(r) CInt(r.Cells("NoClient").Value) = 1).Activate()
                                                       SelrevelTestData.Pump()
                                                       Ctl(Of TextBox)(Frm, "ChpNom").Text = "Dupont-Favre"
                                                       Frm.ValidateChildren()
                                                       SelrevelTestData.ItemClicked(Frm, "BdnClient", "BdnSaveItem")
                                                       Frm.DialogResult = DialogResult.Cancel
                                                   End Sub)
                   Assert.Equal("Dupont-Favre", SelrevelTestData.Scalar(Data.DataBase, "SELECT [Nom] FROM [sCom_Client] WHERE [NoClient] = ?", 1))
               End Sub,
               Sub(Data) SelrevelTestData.Scalar(Data.DataBase, "INSERT INTO [sCom_Client] ([NoClient], [EntryID], [Nom], [Catégorie]) VALUES (?, ?, ?, 'Client')", 1, Guid.NewGuid().ToString(), "Dupont"))
    End Sub

    ''' <summary>SSCATALOGUE (no licence check) opens the catalogue (005) on 027's catalogue server.</summary>
    <Fact>
    Public Sub Catalogue_OpensOnTheLoadedTariff()
        OnData(Sub(Data)
                   Dim Tarif As String = Nothing
                   Dim Article As String = Nothing
                   RunDialog("SSCATALOGUE", {}, "CFCatalogue", Sub(Frm)
                                                               Dim Cat = CType(Frm, ObnoTia.CFCatalogue)
                                                               Tarif = Cat.Tarif
                                                               Article = Cat.DataSet_Catalogue.Article_Texte.FindByTarifNoArticle("SELREVEL", "A-100")?.Désignation
                                                               Frm.DialogResult = DialogResult.Cancel
                                                           End Sub)
                   Assert.False(String.IsNullOrEmpty(Tarif))
                   Assert.Equal("Tube", Article)
               End Sub,
               Sub(Data) SelrevelTestData.Scalar(Data.Catalogue, "INSERT INTO [Article Texte] ([Tarif], [NoArticle], [Désignation]) VALUES (?, ?, ?)", "SELREVEL", "A-100", "Tube"))
    End Sub

    ''' <summary>SSGESTARTICLE opens the same catalogue window; an article edited there and saved comes
    ''' back to 027's handler, which merges it into its catalogue server and writes the tariff database.</summary>
    <Fact>
    Public Sub GestArticle_EditIsSavedThroughTheApplication()
        OnData(Sub(Data)
                   RunDialog("SSGESTARTICLE", {}, "CFCatalogue", Sub(Frm)
                                                                 CType(Frm, ObnoTia.CFCatalogue).DataSet_Catalogue.Article_Texte.FindByTarifNoArticle("SELREVEL", "A-100").Désignation = "Tube acier"
                                                                 SelrevelTestData.Click(Frm, "ToolStrip", "MnuSave")
                                                                 Frm.DialogResult = DialogResult.Cancel
                                                             End Sub)
                   Assert.Equal("Tube acier", SelrevelTestData.Scalar(Data.Catalogue, "SELECT [Désignation] FROM [Article Texte] WHERE [Tarif] = ? AND [NoArticle] = ?", "SELREVEL", "A-100"))
               End Sub,
               Sub(Data) SelrevelTestData.Scalar(Data.Catalogue, "INSERT INTO [Article Texte] ([Tarif], [NoArticle], [Désignation]) VALUES (?, ?, ?)", "SELREVEL", "A-100", "Tube"))
    End Sub

    ''' <summary>SSGETMATERIEL opens the material slips (016) on the slip saved before; the pick button
    ''' (Retry) hands the window back to the command, which collects the picked pipe's reference and writes the
    ''' drawing's name into the slip's header; saved from the window shown again, both reach the database.</summary>
    <Fact>
    Public Sub Materiel_PickHandsTheReferenceAndTheDrawingBackToTheSlip()
        OnData(Sub(Data)
                   Dim Ids = NewPolylines(1)
                   Run("SSPE110", {HandleList(Ids), ""})
                   Dim Shown As Integer = 0
                   Dim Log = RunDialog("SSGETMATERIEL", {HandleList(Ids), ""}, "CFsMateriel", Sub(Frm)
                                                                                           Shown += 1
                                                                                           If Shown = 1 Then
                                                                                               Press(Frm, "BtnSelect")
                                                                                           Else
                                                                                               Dim Strip = Ctl(Of ToolStrip)(Frm, "BdnMateriel")
                                                                                               GetType(ToolStrip).GetMethod("OnItemClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Strip, {New ToolStripItemClickedEventArgs(Strip.Items("BdnSaveItem"))})
                                                                                               SelrevelTestData.Pump()
                                                                                               Frm.DialogResult = DialogResult.Cancel
                                                                                           End If
                                                                                       End Sub)
                   Assert.True(Shown = 2, Log)
                   Assert.Equal(Core.Application.DocumentManager.MdiActiveDocument.Name, SelrevelTestData.Scalar(Data.DataBase, "SELECT [DwgName] FROM [sMat_Entete] WHERE [NoSortie] = ?", "S1"))
                   Assert.Equal(CLng(Ids(0).Handle.Value), CLng(SelrevelTestData.Scalar(Data.DataBase, "SELECT [Handle] FROM [sMat_Reference] WHERE [NoSortie] = ?", "S1")))
               End Sub,
               Sub(Data) SelrevelTestData.Scalar(Data.DataBase, "INSERT INTO [sMat_Entete] ([NoSortie], [Date], [Objet]) VALUES (?, ?, ?)", "S1", Date.Today, "Chaufferie"))
    End Sub
    ''' <summary>SSOBJECT on a polyline opens the tube properties (CFObjProperties) on the default type
    ''' that ships (PrpObjectType.sql); its OK writes the properties and the information of the tube; once the
    ''' polyline is longer, SSUPDOBJECT (Tous, answered Yes) refreshes its length.</summary>
    <Fact>
    Public Sub ObjectProperties_OkWritesTheTube_AndUpdateRefreshesTheLength()
        OnData(Sub(Data)
                   Dim Ids = NewPolylines(1)
                   RunDialog("SSOBJECT", {"", HandleList(Ids)}, "CFObjProperties", Sub(Frm)
                                                                                      Ctl(Of Control)(Frm, "ChpLongdépart").Text = "0.5"
                                                                                      Ctl(Of Infragistics.Win.UltraWinGrid.UltraCombo)(Frm, "LstDiametre").Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().Single(Function(r) CStr(r.Cells("Diamètre").Value) = "20").Selected = True
                                                                                      Press(Frm, "BtnOk")
                                                                                  End Sub)
                   Dim Infos = CsSymInformations.GetInformations(Ids(0))
                   Assert.Equal("SSTBPEX", Infos.ObjectType)
                   Assert.Equal("20", Infos.PrpDiamètre)
                   Assert.Equal(1.05, Infos.PrpLongueur, 2)
                   Assert.Equal(0.5, Infos.PrpHdépart, 2)
                   Using Tr As Transaction = Db.TransactionManager.StartTransaction()
                       CType(Tr.GetObject(Ids(0), OpenMode.ForWrite), Polyline).SetPointAt(2, New Point2d(1000, 1000))
                       Tr.Commit()
                   End Using
                   Dim Log = Run("SSUPDOBJECT", {"Tous"})
                   Assert.Contains("Object(s) sur", Log)
                   Assert.Equal(2.0, CsSymInformations.GetInformations(Ids(0)).PrpLongueur, 2)
               End Sub,
               Sub(Data) SelrevelTestData.MakeDb(Data.DataBase, "PrpObjectType.sql"))
    End Sub

    ''' <summary>In a drawing in centimetres, SSUPDOBJECT (Tous, answered Yes) keeps the length of a PEX pipe in metres,
    ''' as SSPEXSET16 wrote it: 1050 cm gives 10.5.</summary>
    <Fact>
    Public Sub UpdateObjects_LengthFollowsTheDrawingUnits()
        OnData(Sub(Data)
                   Db.Insunits = UnitsValue.Centimeters
                   Dim Ids = NewPolylines(1)
                   Run("SSPEXSET16", {HandleList(Ids), ""})
                   Run("SSUPDOBJECT", {"Tous"})
                   Assert.Equal(10.5, CsSymInformations.GetInformations(Ids(0)).PrpLongueur, 2)
               End Sub,
               Sub(Data) SelrevelTestData.MakeDb(Data.DataBase, "PrpObjectType.sql"))
    End Sub
    ''' <summary>SSUPDOBJECT (Tous, answered Yes) over a PEX pipe and a polyline that carries a PEX information record
    ''' but no properties: the pipe's length is still brought up to date once the polyline is longer.</summary>
    <Fact>
    Public Sub UpdateObjects_InformationWithoutProperties_DoesNotStopTheLengths()
        OnData(Sub(Data)
                   Dim Ids = NewPolylines(2)
                   CsSymInformations.SetInformations(Ids(0), New MelviBex.InformationItem With {.ObjectType = "SSTBPEX"})
                   Run("SSPEXSET16", {HandleList(Ids.Skip(1)), ""})
                   Using Tr As Transaction = Db.TransactionManager.StartTransaction()
                       CType(Tr.GetObject(Ids(1), OpenMode.ForWrite), Polyline).SetPointAt(2, New Point2d(1000, 1100))
                       Tr.Commit()
                   End Using
                   Dim Log = Run("SSUPDOBJECT", {"Tous"})
                   Assert.True(Log.Contains("Object(s) sur"), Log)
                   Assert.Equal(2.0, CsSymInformations.GetInformations(Ids(1)).PrpLongueur, 2)
               End Sub,
               Sub(Data) SelrevelTestData.MakeDb(Data.DataBase, "PrpObjectType.sql"))
    End Sub
    ''' <summary>SSOBJECTS takes the type from the registry without a prompt; a type that does not exist
    ''' there is put back to the default one, which the tube then gets.</summary>
    <Fact>
    Public Sub Objects_UnknownRegistryType_FallsBackToTheDefaultType()
        OnData(Sub(Data)
                   Data.SetValue("SSOBJPROPERTIES", "TypeName", "TUBE INCONNU")
                   Dim Ids = NewPolylines(1)
                   RunDialog("SSOBJECTS", {HandleList(Ids)}, "CFObjProperties", Sub(Frm) Press(Frm, "BtnOk"))
                   Assert.Equal("TUBE PEX SSIGE", Registry.CurrentUser.OpenSubKey("SOFTWARE\SELRILIN\SELREVEL\SSOBJPROPERTIES").GetValue("TypeName"))
                   Assert.Equal("SSTBPEX", CsSymInformations.GetInformations(Ids(0)).ObjectType)
               End Sub,
               Sub(Data) SelrevelTestData.MakeDb(Data.DataBase, "PrpObjectType.sql"))
    End Sub
    ''' <summary>SSOMLEADER labels a PEX pipe with an MLeader placed by the jig (the pipe's text, with the
    ''' prefix of its type, linked to the pipe); SSPMLEADER saves the label settings typed in CFObjEtiquette;
    ''' SSUMLEADER (Tous, answered Yes) applies them to the label.</summary>
    <Fact>
    Public Sub Labels_ArePlaced_AndUpdatedFromTheirSettings()
        OnData(Sub(Data)
                   Dim Ids = NewPolylines(1)
                   Run("SSPEXSET16", {HandleList(Ids), ""})
                   Run("SSOMLEADER", {HandleList(Ids), "500,500"})
                   Dim Labels = New CsSymDependency().GetIdColDependency(Ids(0))
                   Assert.Equal(1, Labels.Count)
                   Data.SetValue("SSOBJPROPERTIES\ETIQUETTE", "HauteurTexte", "50")
                   RunDialog("SSPMLEADER", {}, "CFObjEtiquette", Sub(Frm)
                                                                   Ctl(Of Infragistics.Win.UltraWinEditors.UltraNumericEditor)(Frm, "ChpTextHeight").Value = 80
                                                                   Press(Frm, "BtnOk")
                                                               End Sub)
                   Run("SSUMLEADER", {"Tous"})
                   Using Tr As Transaction = Db.TransactionManager.StartTransaction()
                       Dim Label As MLeader = Tr.GetObject(Labels(0), OpenMode.ForRead)
                       Assert.Equal("PEX 16mm", Label.MText.Contents)
                       Assert.Equal(80.0, Label.TextHeight)
                   End Using
               End Sub,
               Sub(Data) SelrevelTestData.MakeDb(Data.DataBase, "PrpObjectType.sql"))
    End Sub
    ''' <summary>The block references of model space, in the order they were made.</summary>
    Private Shared Function BlockRefs() As List(Of BlockReference)
        Return ModelSpace(Of BlockReference)()
    End Function

    ''' <summary>A symbol drawing (a circle in model space) in a folder of its own.</summary>
    Private Shared Function SymbolDrawing(Name As String) As String
        Dim File As String = Path.Combine(Path.GetTempPath(), "SSAcAppSym" & Guid.NewGuid().ToString("N"), Name & ".dwg")
        Using Sym As New Database(True, True)
            Using Tr As Transaction = Sym.TransactionManager.StartTransaction()
                Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Sym.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                Dim C As New Circle(Point3d.Origin, Vector3d.ZAxis, 5.0)
                Ms.AppendEntity(C) : Tr.AddNewlyCreatedDBObject(C, True)
                Tr.Commit()
            End Using
            Sym.SaveAs(File, DwgVersion.Current)
        End Using
        Return File
    End Function

    ''' <summary>SSINSERTEXT inserts the block of a typed drawing file at the point and angle given and
    ''' queues it; SSINSERT inserts the queued block again (rotated, the mirror prompt left empty).</summary>
    <Fact>
    Public Sub InsertSymbols_FromAFile_AndFromTheQueue()
        Dim File = SymbolDrawing("Coude 45 DN50")
        Try
            Dim Before = BlockRefs().Count
            Dim Log = Run("SSINSERTEXT", {File, "", "", "100,100", "0"})
            Dim Refs = BlockRefs()
            Assert.True(Before + 1 = Refs.Count, Log)
            Assert.Equal("Coude 45 DN50", Refs.Last().Name)
            Assert.Equal(New Point3d(100, 100, 0), Refs.Last().Position)
            Run("SSINSERT", {"300,300", "90", ""})
            Refs = BlockRefs()
            Assert.Equal(Before + 2, Refs.Count)
            Assert.Equal("Coude 45 DN50", Refs.Last().Name)
            Assert.Equal(New Point3d(300, 300, 0), Refs.Last().Position)
            Assert.Equal(Math.PI / 2, Refs.Last().Rotation, 6)
        Finally
            Directory.Delete(Path.GetDirectoryName(File), True)
        End Try
    End Sub
    ''' <summary>SSINSERTSYM (CFC Sanitaire, the material by default) opens the symbol library (024) on
    ''' 027's data, which "Fermer" hides and the next SSINSERTSYM shows again; on a fresh start (no type or symbol type
    ''' chosen before) they are clicked; a symbol inserted from its list (the floating browser then hides) comes back to
    ''' 027, which loads its block and queues SSINSERT: the symbol is placed at the point given, with its information
    ''' from the library, on the layer of its insertion options.</summary>
    <Fact>
    Public Sub InsertSym_BrowserHandsTheSymbolBackToSsInsert()
        OnData(Sub(Data)
                   Dim Library = Path.Combine(Data.Root, "Bibliothèque")
                   Directory.CreateDirectory(Path.Combine(Library, "Sanitaire", "Coudes"))
                   Using Sym As New Database(True, True)
                       Sym.SaveAs(Path.Combine(Library, "Sanitaire", "Coudes", "Coude 88.5 DN50.dwg"), DwgVersion.Current)
                   End Using
                   Data.SetValue("SSAPPLICATION", "BiblioDir", Library)
                   ' A floating browser hides after an insertion (docked, it gives the focus back to the drawing
                   ' window through user32, which Mono lacks).
                   Data.SetValue("SSINSERT", "OptFloatWindow", "1")
                   ' the size a user gives the window: Mono's larger default font scales its contents past the designer's
                   ' minimum size, where "Fermer" lies outside
                   Data.SetValue("SSINSERT", "Width", 850) : Data.SetValue("SSINSERT", "Height", 850)
                   Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\SELRILIN\SELREVEL\SSINSERT\SS_S", False)
                   Dim Before = BlockRefs().Count
                   Run("SSINSERTSYM", {"Sanitaire", ""})
                   Dim Browser = CsInsertSymbole.ObjCFInsertSym
                   Assert.True(Browser IsNot Nothing AndAlso Browser.Visible)
                   Try
                       ' "Fermer" clicked with the mouse (xdotool) hides the browser; its handler then fails on user32's
                       ' SetFocus: the host reports it and keeps the window, which the next SSINSERTSYM shows again.
                       SelrevelTestData.PointerClick(Ctl(Of Control)(Browser, "BtnClose"), 8, 8, 1)
                       Assert.False(Browser.Visible)
                       Dim Again = Run("SSINSERTSYM", {"Sanitaire", ""})
                       Assert.True(CsInsertSymbole.ObjCFInsertSym Is Browser AndAlso Not Browser.IsDisposed AndAlso Browser.Visible, Again)
                       SelrevelTestData.TypeIn(Ctl(Of Control)(Browser, "GridType"), 0, "Type")
                       SelrevelTestData.TypeIn(Ctl(Of Control)(Browser, "GridTypeSymbole"), 0, "TypeSymbole")
                       Dim Files = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Browser, "GridFiles")
                       Dim Row = Files.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().Single(Function(r) r.Cells("DwgName").Text = "Coude 88.5 DN50.dwg")
                       Row.Selected = True
                       Files.ActiveRow = Row
                       System.Windows.Forms.Application.DoEvents()
                       Dim Log = Drive(Sub()
                                           Files.ContextMenuStrip.Items("CtxLstFilesInsert").PerformClick()
                                           Assert.True(AcStandIn.HostSession.Step())
                                       End Sub, {"200,200", "0", ""})
                       Dim Refs = BlockRefs()
                       Assert.True(Before + 1 = Refs.Count, Log)
                       Assert.Equal("Coude 88.5 DN50", Refs.Last().Name)
                       Assert.Equal(New Point3d(200, 200, 0), Refs.Last().Position)
                       Assert.Equal("361.050", CsSymInformations.GetInformations(Refs.Last().ObjectId).NoArticle)
                       Assert.Equal("SAN_PE", Refs.Last().Layer) ' the layer of the symbol's insertion options
                   Finally
                       Browser.Close()
                   End Try
               End Sub,
               Sub(Data) SelrevelTestData.MakeDb(Data.DataBase, "Symboles.sql"))
    End Sub
    ''' <summary>SSINSERTSRCEENSYM inserts again the symbol picked on screen (same block, same layer)
    ''' and queues it; SSREPLACESYM moves and turns a picked symbol to the point and angle given.</summary>
    <Fact>
    Public Sub ReuseSymbols_PickedOnScreen_AndReplaced()
        Dim File = SymbolDrawing("Coude 88.5 DN50")
        Try
            Run("SSINSERTEXT", {File, "", "", "100,100", "0"})
            Dim Source = BlockRefs().Last()
            Run("SSINSERTSRCEENSYM", {Source.Handle.ToString(), "500,500", "0", ""})
            Dim Copy = BlockRefs().Last()
            Assert.NotEqual(Source.ObjectId, Copy.ObjectId)
            Assert.Equal("Coude 88.5 DN50", Copy.Name)
            Assert.Equal(Source.Layer, Copy.Layer)
            Assert.Equal(New Point3d(500, 500, 0), Copy.Position)
            Dim Log = Run("SSREPLACESYM", {Copy.Handle.ToString(), "700,700", "90", ""})
            Dim Placed = BlockRefs().Where(Function(B) B.Visible AndAlso B.Name = "Coude 88.5 DN50").ToList()
            Assert.True(Placed.Any(Function(B) B.Position = New Point3d(700, 700, 0) AndAlso Math.Abs(B.Rotation - Math.PI / 2) < 0.000001), Log)
            Assert.DoesNotContain(Placed, Function(B) B.Position = New Point3d(500, 500, 0))
        Finally
            Directory.Delete(Path.GetDirectoryName(File), True)
        End Try
    End Sub
    ''' <summary>SSGETREFERENCE lists the picked SELREVEL objects in the reference grid (CFAcReference);
    ''' a designation edited there (Enter: the next row, in the grid that the window's default height leaves showing no
    ''' full row) is written back to the object on OK. SSETSYMINFOS opens the grid on the object it writes its
    ''' information on.</summary>
    <Fact>
    Public Sub ReferenceGrid_ListsTheObjects_AndWritesTheEditsBack()
        Dim Ids = NewPolylines(2)
        Run("SSPE110", {HandleList(Ids), ""})
        Dim Listed As Integer = -1, Edited As Long
        Using Key = Registry.LocalMachine.CreateSubKey("SOFTWARE\SELRILIN\SELREVEL\SSREFERENCE")
            Key.DeleteValue("Height", False) ' the window at its default height
        End Using
        RunDialog("SSGETREFERENCE", {HandleList(Ids), ""}, "CFAcReference", Sub(Frm)
                                                                           Dim Grid = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Frm, "GridReference")
                                                                           Listed = Grid.Controls.OfType(Of DataGridView)().Single().Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow) ' the rows shown
                                                                           Edited = CLng(Grid.Rows(0).Cells("Handle").Value)
                                                                           SelrevelTestData.TypeIn(Grid, 0, "Désignation", "Tube PE cuisine")
                                                                           Press(Frm, "BtnOK")
                                                                       End Sub)
        Assert.Equal(2, Listed)
        For Each Id In Ids
            Assert.Equal(Id.Handle.Value = Edited, CsSymInformations.GetXrdInformations(Id).Désignation = "Tube PE cuisine")
        Next
        Listed = -1
        RunDialog("SSETSYMINFOS", {HandleList(Ids.Take(1))}, "CFAcReference", Sub(Frm)
                                                                             Listed = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Frm, "GridReference").Rows.Count
                                                                             Press(Frm, "BtnAnnuler")
                                                                         End Sub)
        Assert.Equal(1, Listed)
    End Sub

    ''' <summary>From a caller: on SSGETMATERIEL's reference list (016) the No Article cell's button opens
    ''' 005's article list (CFDlgArticle) on the row's tariff; the article picked there goes into the cell. The row made from
    ''' the pipe's reference takes the pipe's object type from its information.</summary>
    <Fact>
    Public Sub Materiel_ArticlePickedInTheList_IsHandedBackToTheRow()
        OnData(Sub(Data)
                   Dim Ids = NewPolylines(1)
                   Run("SSPE110", {HandleList(Ids), ""})
                   ' The tube's article reference, as an insertion leaves it on the object.
                   Dim Refs As New MelviBex.ReferenceColl
                   Refs.Add(New MelviBex.ReferenceItem With {.Tarif = "SELREVEL", .NoArticle = "A-100", .Qte = 1})
                   CsSymReference.SetXrdReference(Ids(0), Refs)
                   Dim Shown As Integer = 0
                   Dim Tarif As String = Nothing, Picked As String = Nothing, ObjectType As String = Nothing
                   RunDialog("SSGETMATERIEL", {HandleList(Ids), ""}, "CFsMateriel", Sub(Frm)
                                                                                 Shown += 1
                                                                                 If Shown = 1 Then
                                                                                     Press(Frm, "BtnSelect")
                                                                                     Return
                                                                                 End If
                                                                                 Dim Grid = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Frm, "GridAcReference")
                                                                                 ' The window adds the picked references once it is shown (its Shown handler pumps messages itself).
                                                                                 Dim Until = Date.Now.AddSeconds(5)
                                                                                 Do While Grid.Rows.Count = 0 AndAlso Date.Now < Until
                                                                                     SelrevelTestData.Pump()
                                                                                 Loop
                                                                                 Tarif = Grid.Rows(0).Cells("Tarif").Text
                                                                                 ObjectType = CStr(Grid.Rows(0).Cells("ObjectType").Value)
                                                                                 ' A click on the button at the right end of the No Article cell; the list's A-200 row picked with OK.
                                                                                 Dim View = Grid.Controls.OfType(Of DataGridView)().Single()
                                                                                 Dim Col = View.Columns("NoArticle")
                                                                                 Using SelrevelTestData.OnDialog(Of ObnoTia.CFDlgArticle)(Sub(Dlg)
                                                                                                                                             Dim List = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Dlg, "GridArticles")
                                                                                                                                             Dim R = List.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().Single(Function(x) x.Cells("NoArticle").Text = "A-200")
                                                                                                                                             R.Activate()
                                                                                                                                             R.Selected = True
                                                                                                                                             SelrevelTestData.Pump()
                                                                                                                                             Press(Dlg, "BtnOk")
                                                                                                                                         End Sub)
                                                                                     GetType(DataGridView).GetMethod("OnCellMouseClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(View, {New DataGridViewCellMouseEventArgs(Col.Index, 0, Col.Width - 3, 3, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))})
                                                                                 End Using
                                                                                 Picked = Grid.Rows(0).Cells("NoArticle").Text
                                                                                 Frm.DialogResult = DialogResult.Cancel
                                                                             End Sub)
                   Assert.Equal(2, Shown)
                   Assert.Equal("SELREVEL", Tarif)
                   Assert.Equal("SSTBEUPE", ObjectType)
                   Assert.Equal("A-200", Picked)
               End Sub,
               Sub(Data)
                   SelrevelTestData.Scalar(Data.DataBase, "INSERT INTO [sMat_Entete] ([NoSortie], [Date], [Objet]) VALUES (?, ?, ?)", "S1", Date.Today, "Chaufferie")
                   For Each No In {"A-100", "A-200"}
                       SelrevelTestData.Scalar(Data.Catalogue, "INSERT INTO [Article Texte] ([Tarif], [NoArticle], [Désignation]) VALUES (?, ?, ?)", "SELREVEL", No, "Tube " & No)
                   Next
               End Sub)
    End Sub
End Class
