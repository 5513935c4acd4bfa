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
        If Not Loaded Then
            Loaded = True
            AcStandIn.HostSession.Output = TextWriter.Null
            AcStandIn.HostSession.LoadExtension(GetType(CsApplication).Assembly.Location)
            AcStandIn.HostSession.LoadExtension(GetType(SylaVo.CsAcAppUtils).Assembly.Location)
        End If
        Using Key = Registry.ClassesRoot.CreateSubKey(TrialKey)
            Key.SetValue("ProgId", Date.Today.AddDays(-1).ToFileTime())
        End Using
        Dim Holder = Function() New PropLicenceItem With {.Ident = "ABCD 1234 EFGH", .Key_1 = "", .Key_2 = "", .Key_3 = "", .Key_4 = ""}
        SylaVo.CsAcAppUtils.AcLicence.PropLicence = Holder()
        AppLicence.PropLicence = Holder()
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
                                          Seen += 1
                                          If Seen < 3 Then Continue For
                                          Seen = 0
                                          If Answer Is Nothing Then Frm.Close() Else Answer(Frm)
                                      End If
                                  Next
                              End Sub
        Tick.Start()
        Try
            Assert.True(AcStandIn.HostSession.RunCommand(Name))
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

    ''' <summary>J027.1: SSPE110 tags the picked polylines as PE drain pipes (SS_SYM_XRECORD of type SSTBEUPE, diameter
    ''' 110), SSPESELECT finds them again; a second SSPE125 on the same pipe modifies it.</summary>
    <Fact>
    Public Sub Pe_TagsPolylines_AndSelectCountsThem()
        Dim Ids = NewPolylines(2)
        Assert.Contains("2  Pe créé(s)", Run("SSPE110", {HandleList(Ids), ""}))
        Dim Infos = CsSymInformations.GetInformations(Ids(0))
        Assert.Equal("SSTBEUPE", Infos.ObjectType)
        Assert.Equal("110", Infos.PrpDiamètre)
        Assert.Equal(1.05, Infos.PrpLongueur, 2)
        Assert.Contains("2 Pe trouvé(s)", Run("SSPESELECT", {""}))
        Assert.Contains("1  Pe modifié(s)", Run("SSPE125", {HandleList(Ids.Take(1)), ""}))
        Assert.Equal("125", CsSymInformations.GetInformations(Ids(0)).PrpDiamètre)
    End Sub

    ''' <summary>J027.2: SSPES75 tags a polyline as a PE-Silent pipe; SSPESSELECT counts it.</summary>
    <Fact>
    Public Sub PeSilent_TagsAPolyline()
        Dim Ids = NewPolylines(1)
        Assert.Contains("1  Pe Silent créé(s)", Run("SSPES75", {HandleList(Ids), ""}))
        Assert.Equal("75", CsSymInformations.GetInformations(Ids(0)).PrpDiamètre)
        Assert.Contains("1 Pe Silent trouvé(s)", Run("SSPESSELECT", {""}))
    End Sub

    ''' <summary>J027.3: SSPEXSET20 turns a PE pipe into a PEX one (type SSTBPEX, measured length in m);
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

    ''' <summary>J027.4: SSINOX22 tags a polyline as a stainless pipe; SSINOXSELECT counts it.</summary>
    <Fact>
    Public Sub Inox_TagsAPolyline()
        Dim Ids = NewPolylines(1)
        Assert.Contains("1 Tube Inox créé(s)", Run("SSINOX22", {HandleList(Ids), ""}))
        Assert.Equal("22", CsSymInformations.GetInformations(Ids(0)).PrpDiamètre)
        Assert.Contains("1 Tube(s) Inox trouvé(s)", Run("SSINOXSELECT", {""}))
    End Sub

    ''' <summary>J027.14: SSINTLISP sets a drawing variable (kept in the drawing's SELREVEL_APPLICATION
    ''' Xrecords), SSGETVAR reads it back, SSETVAR changes it; an unknown name echoes nothing.</summary>
    <Fact>
    Public Sub Variables_AreWrittenAndReadBack()
        Assert.Contains("ABC", Run("SSINTLISP", {"DWGPREFIX", "ABC"}))
        Assert.Contains("ABC", Run("SSGETVAR", {"dwgprefix"}))
        Assert.Contains("XYZ", Run("SSETVAR", {"DWGPREFIX", "XYZ"}))
        Assert.Equal("XYZ", CStr(CsXrdVariable.GetVar("DWGPREFIX").Value))
        Assert.Contains("SELREVEL", Run("SSGETVAR", {"APPNAME"}))
        Assert.Null(CsXrdVariable.SetVar("NOSUCHVAR", "1").Value)
    End Sub

    ''' <summary>J027.15: SSG counts the SELREVEL objects of a selection (tagged pipes only); LSTENT lists the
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
    ''' CsApplication.InitDatas, as its start does; the servers held before are put back afterwards.</summary>
    Friend Shared Sub OnData(Body As Action(Of SelrevelTestData), Optional Seed As Action(Of SelrevelTestData) = Nothing)
        Using Data As New SelrevelTestData()
            Seed?.Invoke(Data)
            Dim SavedFields = ServerFields.Select(Function(F) F.GetValue(Nothing)).ToArray()
            Dim SavedApp = AppServers.Select(Function(P) P.GetValue(Nothing)).ToArray()
            For Each F In ServerFields : F.SetValue(Nothing, Nothing) : Next
            For Each P In AppServers : P.SetValue(Nothing, Nothing) : Next
            Try
                Assert.True(CsApplication.InitDatas())
                Body(Data)
            Finally
                For i = 0 To ServerFields.Length - 1 : ServerFields(i).SetValue(Nothing, SavedFields(i)) : Next
                For i = 0 To AppServers.Length - 1 : AppServers(i).SetValue(Nothing, SavedApp(i)) : Next
            End Try
        End Using
    End Sub

    ''' <summary>A tube type for the PE pipes (the tube-property rows are empty in the shipped schema).</summary>
    Private Shared Sub SeedTubeType(Data As SelrevelTestData)
        SelrevelTestData.Scalar(Data.DataBase, "INSERT INTO [Prp_ObjectsTypes] ([ObjectType]) VALUES (?)", "SSTBEUPE")
        SelrevelTestData.Scalar(Data.DataBase, "INSERT INTO [Prp_ObjectType] ([TypeName], [ObjectType], [Prefix], [FirstDiamètre], [Unité], [Tarif]) VALUES (?, ?, ?, ?, ?, ?)", "TUBE PE", "SSTBEUPE", "PE", "110", "m", "SSCVSE")
        SelrevelTestData.Scalar(Data.DataBase, "INSERT INTO [Prp_Calibrage] ([TypeName], [Diamètre], [Débit], [NoArticle]) VALUES (?, ?, ?, ?)", "TUBE PE", "110", 0, "")
        Data.SetValue("SSOBJPROPERTIES", "TypeName", "TUBE PE")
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

    ''' <summary>J027.13: SSPLINTXY draws the right-angled polyline on the side picked; SSPL45XY the 45° one
    ''' (start, corner, end); SSAXPL45XY the same with the axis line type at the scale typed.</summary>
    <Fact>
    Public Sub PolylineHelpers_DrawTheComputedVertices()
        Dim Before = ModelSpace(Of Polyline)().Select(Function(P) P.ObjectId).ToList()
        Run("SSPLINTXY", {"0,0", "10,5", "8,1"})
        Run("SSPL45XY", {"0,0", "10,4", "1,3"})
        Run("SSAXPL45XY", {"0,0", "10,-4", "9,0", "2"})
        Dim Made = ModelSpace(Of Polyline)().Where(Function(P) Not Before.Contains(P.ObjectId)).ToList()
        Assert.Equal(3, Made.Count)
        Assert.Equal("0,0 10,0 10,5", Vertices(Made(0).ObjectId))
        Assert.Equal("0,0 4,4 10,4", Vertices(Made(1).ObjectId))
        Assert.Equal("0,0 6,0 10,-4", Vertices(Made(2).ObjectId))
        Assert.Equal(2.0, Made(2).LinetypeScale)
    End Sub

    ''' <summary>J027.8: SSCOPYINFOS takes the information of a tagged pipe, SSPASTEINFOS writes it on other objects.</summary>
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

    ''' <summary>J027.11: SSCLIENT opens the client window (004) on 027's data; an edit saved there goes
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

    ''' <summary>J027.12: SSCATALOGUE (no licence check) opens the catalogue (005) on 027's catalogue server.</summary>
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

    ''' <summary>J027.10: SSGETMATERIEL opens the material slips (016); its pick button (Retry) hands the
    ''' window back to the command, which collects the picked objects and shows it again.</summary>
    <Fact>
    Public Sub Materiel_RetryLoopPicksInTheDrawing()
        OnData(Sub(Data)
                   Dim Ids = NewPolylines(1)
                   Run("SSPE110", {HandleList(Ids), ""})
                   Dim Shown As Integer = 0
                   Dim Log = RunDialog("SSGETMATERIEL", {HandleList(Ids), ""}, "CFsMateriel", Sub(Frm)
                                                                                           Shown += 1
                                                                                           If Shown = 1 Then
                                                                                               Press(Frm, "BtnSelect")
                                                                                           Else
                                                                                               Frm.DialogResult = DialogResult.Cancel
                                                                                           End If
                                                                                       End Sub)
                   Assert.Equal(2, Shown)
               End Sub)
    End Sub
End Class
