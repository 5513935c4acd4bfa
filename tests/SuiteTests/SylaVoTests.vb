Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports DorriRia
Imports SylaVo

' 030_SylaVo with 034's CFAcPercement (SylaVo24r3.dll): the openings plug-in loaded into the host stand-in
' in-process. Its commands check the licence (006, built with no holder data, whose machine ident needs
' WMI); here the licence manager holds holder data without keys in its trial days, so the check runs and
' lets the commands through. The opening dialog is answered from a timer, as a user would.
<Collection("SSAPPLICATION")>
Public Class SylaVoTests
    Implements IDisposable

    Private Const AppKey As String = "SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION"
    Private Const TrialKey As String = "CLSID\{E84E32CD-D9AC-4B11-81DD-1A9321CDE8DE}"
    Private Shared ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "SylaVoTests_" & Guid.NewGuid().ToString("N"))
    Private Shared Loaded As Boolean
    Private ReadOnly SavedValues As New List(Of Tuple(Of String, Object))
    Private ReadOnly TrialBefore As Object = Registry.GetValue("HKEY_CLASSES_ROOT\" & TrialKey, "ProgId", Nothing)

    Public Sub New()
        ' The support folder (CkLocal: the local one), with the opening library in its Bibliothèque\Percement.
        SetUserValue("CkLocal", 1)
        SetUserValue("AppSupportLocal", Dir)
        SetUserValue("PercementDir", Path.Combine(Dir, "Bibliothèque", "Percement"))
        Dim DataBase As String = Path.Combine(Dir, "Data", "SELREVEL.accdb")
        SetUserValue("OleDbDataConnectionString", "Provider=Microsoft.ACE.OLEDB.12.0;Password=;User ID=Admin;Data Source=" & DataBase)
        If Core.Application.DocumentManager.MdiActiveDocument Is Nothing Then AcStandIn.HostSession.NewDrawing()
        If Not Loaded Then
            Loaded = True
            MakeDataBase(DataBase)
            AcStandIn.HostSession.Output = TextWriter.Null
            ' This support folder holds no catalogue: the catalogue server says so in a box at the load.
            Using SelrevelTestData.AnswerBoxes(DialogResult.OK)
                AcStandIn.HostSession.LoadExtension(GetType(CsAcAppUtils).Assembly.Location)
                ' The tools module (033), which the start loads beside this one: its start's data step gives the
                ' openings their CadNorm layers.
                SSAcAppTests.LoadTools()
            End Using
            MakeOpeningLibrary(Path.Combine(Dir, "Bibliothèque", "Percement", "SSPERDYN_HV.dwg"))
        End If
        Using Key = Registry.ClassesRoot.CreateSubKey(TrialKey)
            Key.SetValue("ProgId", Date.Today.AddDays(-1).ToFileTime())
        End Using
        CsAcAppUtils.AcLicence.PropLicence = New PropLicenceItem With {.Ident = "ABCD 1234 EFGH", .Key_1 = "", .Key_2 = "", .Key_3 = "", .Key_4 = ""}
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Saved In SavedValues
            Using k = Registry.CurrentUser.CreateSubKey(AppKey)
                If Saved.Item2 Is Nothing Then k.DeleteValue(Saved.Item1, False) Else k.SetValue(Saved.Item1, Saved.Item2)
            End Using
        Next
        Registry.ClassesRoot.DeleteSubKeyTree(TrialKey, False)
        If TrialBefore IsNot Nothing Then Registry.SetValue("HKEY_CLASSES_ROOT\" & TrialKey, "ProgId", TrialBefore)
    End Sub

    Private Sub SetUserValue(Name As String, Value As Object)
        Using k = Registry.CurrentUser.CreateSubKey(AppKey)
            SavedValues.Add(Tuple.Create(Name, k.GetValue(Name)))
            k.SetValue(Name, Value)
        End Using
    End Sub

    ''' <summary>The main database from the schema in 020_TelreNex/Data, made with sqlite3 as setup.sh does.</summary>
    Private Shared Sub MakeDataBase(Target As String)
        Dim d = Path.GetDirectoryName(New Uri(GetType(SylaVoTests).Assembly.CodeBase).LocalPath)
        Do Until Directory.Exists(Path.Combine(d, "020_TelreNex", "Data"))
            d = Path.GetDirectoryName(d)
        Loop
        Directory.CreateDirectory(Path.GetDirectoryName(Target))
        Dim Info As New Diagnostics.ProcessStartInfo("sqlite3", "-bail """ & Target & """") With {.UseShellExecute = False, .RedirectStandardInput = True}
        Using p = Diagnostics.Process.Start(Info)
            p.StandardInput.Write(File.ReadAllText(Path.Combine(d, "020_TelreNex", "Data", "SELREVEL.sql")))
            p.StandardInput.Close()
            p.WaitForExit()
        End Using
    End Sub

    ''' <summary>The opening library drawing, as setup.sh makes it: each block a Solid and its dynamic properties.</summary>
    Private Shared Sub MakeOpeningLibrary(File As String)
        Using LibDb As New Database(True, True)
            Using Tr As Transaction = LibDb.TransactionManager.StartTransaction()
                Dim Bt As BlockTable = Tr.GetObject(LibDb.BlockTableId, OpenMode.ForWrite)
                For Each Name In {"SSPERDYN_H", "SSPERDYN_V"}
                    Dim B As New BlockTableRecord With {.Name = Name}
                    Bt.Add(B) : Tr.AddNewlyCreatedDBObject(B, True)
                    Dim S As New Solid(New Point3d(0, 0, 0), New Point3d(1, 0, 0), New Point3d(0, 1, 0), New Point3d(1, 1, 0))
                    B.AppendEntity(S) : Tr.AddNewlyCreatedDBObject(S, True)
                    For Each Prp In {"LONGUEUR", "LARGEUR"}
                        Dim D As New BlockPropertyDefinition With {.PropertyName = Prp, .DefaultValue = "1"}
                        B.AppendEntity(D) : Tr.AddNewlyCreatedDBObject(D, True)
                    Next
                    Dim St As New BlockPropertyDefinition With {.PropertyName = "Style", .PropertyTypeCode = 0}
                    B.AppendEntity(St) : Tr.AddNewlyCreatedDBObject(St, True)
                Next
                Tr.Commit()
            End Using
            LibDb.SaveAs(File, DwgVersion.Current)
        End Using
    End Sub

    Private Shared ReadOnly Property Db As Database
        Get
            Return HostApplicationServices.WorkingDatabase
        End Get
    End Property

    ''' <summary>Runs a command with the given answers to its prompts; Answer runs on the first open form
    ''' of type T once it has settled (then the form must be closed by Answer).</summary>
    Private Shared Function Run(Name As String, Answers As String(), Optional Answer As Action(Of Form) = Nothing, Optional FormName As String = Nothing) As String
        Dim Queue As New Queue(Of String)(Answers)
        Dim Out As New StringWriter()
        AcStandIn.HostSession.Output = Out
        AcStandIn.HostSession.LineReader = Function() If(Queue.Count > 0, Queue.Dequeue(), Nothing)
        Dim Seen As Integer = 0
        Dim Tick As New Timer With {.Interval = 200}
        AddHandler Tick.Tick, Sub()
                                  Dim Open = System.Windows.Forms.Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).ToList()
                                  ' A message box is answered (and its text kept), so that no window is left waiting.
                                  For Each Box In Open.Where(Function(x) x.GetType().Name = "MessageBoxForm")
                                      Out.Write(vbLf & "[message] " & Box.Text & ": " & String.Join(" ", Box.Controls.Cast(Of Control)().Select(Function(c) c.Text)))
                                      Dim First = Box.Controls.OfType(Of Button)().FirstOrDefault()
                                      If First IsNot Nothing Then First.PerformClick() Else Box.Close()
                                  Next
                                  Dim F = Open.FirstOrDefault(Function(x) x.GetType().Name = FormName)
                                  If F Is Nothing OrElse Answer Is Nothing Then Return
                                  ' Not counted while the dialog still loads (a box that its Load or Shown opens runs the ticks).
                                  If SelrevelTestData.Loading() Then Return
                                  Seen += 1
                                  If Seen < 3 Then Return
                                  Seen = 0
                                  Answer(F)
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

    ''' <summary>Types the text into the field, as a user replaces its content.</summary>
    Private Shared Sub SetText(F As Form, Name As String, Text As String)
        Dim C As TextBoxBase = F.Controls.Find(Name, True).Single()
        C.SelectAll()
        C.SelectedText = Text
    End Sub

    Private Shared Sub Click(F As Form, Name As String)
        CType(F.Controls.Find(Name, True).Single(), Button).PerformClick()
    End Sub

    Private Shared Function Openings() As List(Of ObjectId)
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForRead)
            Return Ms.Cast(Of ObjectId)().Where(Function(Id) TypeOf Tr.GetObject(Id, OpenMode.ForRead) Is BlockReference AndAlso
                                                    CType(Tr.GetObject(Id, OpenMode.ForRead), BlockReference).Name = CsAcPercement.PERSYM_H_BLOCNAME).ToList()
        End Using
    End Function

    Private Shared Function DynValue(Id As ObjectId, Name As String) As Object
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim B As BlockReference = Tr.GetObject(Id, OpenMode.ForRead)
            Return B.DynamicBlockReferencePropertyCollection.Cast(Of DynamicBlockReferenceProperty)().First(Function(p) p.PropertyName = Name).Value
        End Using
    End Function

    ''' <summary>The start registers the 44 commands of the 12 command classes and loads the data servers.</summary>
    <Fact>
    Public Sub Start_RegistersTheCommands()
        For Each Name In {"SSPERCEMENT", "SSEDITPERCEMENT", "SSOPTIONSPERCEMENT", "SSINSERTPERETI", "SSETIQUETTE", "SSCSYMBOLE", "SSYMLAYDLG",
                          "SSCALIBRAGE", "SSELEVATION", "SSGETDLGXRD", "SSLINETYPESET", "SSTUBESOUPLE", "LISTDIMSTYLE", "SSGETVIEWPORT", "PFT"}
            Assert.True(AcStandIn.HostSession.Commands.ContainsKey(Name), Name)
        Next
        Assert.NotNull(CsAcAppUtils.AcLicence)
    End Sub

    ''' <summary>SSPERCEMENT with the dialog's values (OD 120x80) inserts the opening block from the
    ''' library at the picked point, with its dynamic sizes and its data; SSEDITPERCEMENT changes the length,
    ''' and the data read back hold the new one.</summary>
    <Fact>
    Public Sub Percement_InsertsTheOpening_AndEditChangesItsData()
        Dim Before = Openings().Count
        Dim Log = Run("SSPERCEMENT", {"100,50", "0", "", ""},
            Sub(F)
                Dim P As CFAcPercement = F
                P.TypeSIA = "OD" : P.TypePer = TypePer.Horizontal
                P.InsertPoint = CsAcPercement.PtInsertPoint.PtBasGauche : P.OptionInsEtiquette = False
                SetText(F, "ChpLongueur", "120") : SetText(F, "ChpLargeur", "80")
                Click(F, "BtnOk")
            End Sub, "CFAcPercement")

        Dim Added = Openings()
        Assert.True(Before + 1 = Added.Count, Log)
        Assert.DoesNotContain("*Error LtName*", Log)
        Dim Id = Added.Last()
        Dim Scale As Double = LorbeNia.CsAcFunctions.GetScaleFactor()
        Assert.Equal(120 * Scale, CDbl(DynValue(Id, "LONGUEUR")), 6)
        Dim Infos = CsAcPerXrecord.GetXrdPerInfos(Id)
        Assert.Equal("OD", Infos.TypeSIA)
        Assert.Equal(TypePer.Horizontal, Infos.TypePer)
        Assert.Equal(120.0, Infos.Longueur)
        Assert.Equal(Id.Handle.Value, Infos.HandlePer)
        Assert.Equal("OD 12/8cm", Infos.GenreDimension)

        Run("SSEDITPERCEMENT", {Id.Handle.ToString(), "", ""},
            Sub(F)
                SetText(F, "ChpLongueur", "200") : SetText(F, "ChpLargeur", "80")
                Click(F, "BtnOk")
            End Sub, "CFAcPercement")

        Dim Edited = CsAcPerXrecord.GetXrdPerInfos(Id)
        Assert.Equal(200.0, Edited.Longueur)
        Assert.Equal("OD 20/8cm", Edited.GenreDimension)
        Assert.Equal(200 * Scale, CDbl(DynValue(Id, "LONGUEUR")), 6)
    End Sub

    ''' <summary>An opening inserted with the SIA colour option off keeps that option in its stored data.</summary>
    <Fact>
    Public Sub Percement_StoresTheSIAColourOption()
        Run("SSPERCEMENT", {"100,50", "0", "", ""},
            Sub(F)
                Dim P As CFAcPercement = F
                P.TypeSIA = "OD" : P.TypePer = TypePer.Horizontal
                P.InsertPoint = CsAcPercement.PtInsertPoint.PtBasGauche : P.OptionInsEtiquette = False
                CType(F.Controls.Find("OptColor", True).Single(), CheckBox).Checked = False
                Click(F, "BtnOk")
            End Sub, "CFAcPercement")
        Assert.False(CsAcPerXrecord.GetXrdPerInfos(Openings().Last()).StyleColor)
    End Sub

    ''' <summary>SSGETPERVTRANS reports the transparency of the vertical opening definition.</summary>
    <Fact>
    Public Sub GetPerVTrans_IsReported()
        LorbeNia.CsDynBlocks.GetDynBlocExt(Path.Combine(Dir, "Bibliothèque", "Percement"), "SSPERDYN_HV", CsAcPercement.PERSYM_V_BLOCNAME, False, False)
        Assert.Contains("SSPERDYN_V =", Run("SSGETPERVTRANS", {}))
    End Sub

    ''' <summary>SSSETPERHTRANS gives the opening definition transparency 70, which SSGETPERHTRANS reports.</summary>
    <Fact>
    Public Sub SetPerHTrans_IsReportedBack()
        LorbeNia.CsDynBlocks.GetDynBlocExt(Path.Combine(Dir, "Bibliothèque", "Percement"), "SSPERDYN_HV", CsAcPercement.PERSYM_H_BLOCNAME, False, False)
        Run("SSSETPERHTRANS", {})
        Assert.Contains("SSPERDYN_H =70", Run("SSGETPERHTRANS", {}))
    End Sub

    ''' <summary>SSFLIPLAYERFROZEN freezes the named layer, SSYMLAYDEF sets the symbol layers to the
    ''' defaults ticked on the Défaut tab of SSYMLAYDLG, SSYMLAYON thaws them all.</summary>
    <Fact>
    Public Sub SymbolLayers_DefaultsOnAndFlip()
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Lt As LayerTable = Tr.GetObject(Db.LayerTableId, OpenMode.ForWrite)
            For Each Name In {"SSYM_AXES", "SSYM_COTE"}
                If Not Lt.Has(Name) Then
                    Dim L As New LayerTableRecord With {.Name = Name}
                    Lt.Add(L) : Tr.AddNewlyCreatedDBObject(L, True)
                End If
            Next
            Tr.Commit()
        End Using
        Dim Key = "SOFTWARE\SELRILIN\SELREVEL\SSYMLAYERS"
        Dim Before = Registry.CurrentUser.CreateSubKey(Key).GetValue("DefLayerCotesOn")
        Try
            Run("SSYMLAYDLG", {},
                Sub(F)
                    CType(F.Controls.Find("CdkCotes", True).Single(), CheckBox).Checked = True
                    Click(F, "BtnOk")
                    If F.Visible Then F.Close()
                End Sub, "CFAcSymLayers")
            Run("SSFLIPLAYERFROZEN", {"SSYM_COTE"})
            Assert.True(Layer("SSYM_COTE").IsFrozen)
            Run("SSYMLAYDEF", {})
            Assert.False(Layer("SSYM_COTE").IsFrozen)
            Run("SSFLIPLAYERFROZEN", {"SSYM_COTE"})
            Run("SSYMLAYON", {})
            Assert.False(Layer("SSYM_COTE").IsFrozen)
        Finally
            Using k = Registry.CurrentUser.CreateSubKey(Key)
                If Before Is Nothing Then k.DeleteValue("DefLayerCotesOn", False) Else k.SetValue("DefLayerCotesOn", Before)
            End Using
        End Try
    End Sub

    Private Shared Function Layer(Name As String) As LayerTableRecord
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Return Tr.GetObject(CType(Tr.GetObject(Db.LayerTableId, OpenMode.ForRead), LayerTable)(Name), OpenMode.ForRead)
        End Using
    End Function

    ''' <summary>The label link record (CsEtiInformations) written on a label reads back; the
    ''' reactors find the labels of the opening type by it.</summary>
    <Fact>
    Public Sub LabelLink_RoundTrip()
        Dim LeaderId As ObjectId
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
            Dim M As New MLeader()
            LeaderId = Ms.AppendEntity(M) : Tr.AddNewlyCreatedDBObject(M, True)
            Tr.Commit()
        End Using
        Dim Link As New LorbeNia.CsEtiInformations With {.EtiType = LorbeNia.SSEtiType.PER, .HandleEti = LeaderId.Handle.Value, .HandleObject = 4242}
        Assert.True(Link.SetAt(LeaderId))
        Dim Back As New LorbeNia.CsEtiInformations
        Assert.True(Back.GetAt(LeaderId))
        Assert.Equal(LorbeNia.SSEtiType.ETI_PERCEMENT, Back.EtiType)
        Assert.Equal(4242L, Back.HandleObject)
    End Sub

    ''' <summary>SSRESTOREWCS and LISTDIMSTYLE run without the licence and list the drawing's dimension styles.</summary>
    <Fact>
    Public Sub ListDimStyle_ListsTheStyles()
        Run("SSRESTOREWCS", {})
        Dim Current As String
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Current = CType(Tr.GetObject(Db.Dimstyle, OpenMode.ForRead), DimStyleTableRecord).Name
        End Using
        Assert.Contains(Current, Run("LISTDIMSTYLE", {}))
    End Sub

    ''' <summary>SSLINETYPESET with nothing selected loads the axis linetype from the suite's SELREVEL.lin (found on
    ''' the host's support path, which holds the support folder), makes it current and keeps the name for the next time.</summary>
    <Fact>
    Public Sub LineTypeSet_LoadsTheLinetypeAndMakesItCurrent()
        File.WriteAllLines(Path.Combine(Dir, "SELREVEL.lin"), {"*SSAXE,Axe ____ _ ____", "A,12.7,-2.54,2.54,-2.54"})
        Run("SSLINETYPESET", {"SSAXE"})
        Assert.Equal("SSAXE", CType(Db.Celtype.GetObject(OpenMode.ForRead), LinetypeTableRecord).Name)
        Assert.Equal("SSAXE", MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKEY_LOCAL_MACHINE, "SSLINETYPE", "DefLtName", "", False))
    End Sub

    ''' <summary>SSGETDLGXRD on an object opens the Xrecord viewer (CFAcXrecord) with its records.</summary>
    <Fact>
    Public Sub GetDlgXrd_ShowsTheObjectsRecords()
        Dim LineId As ObjectId
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
            Dim L As New Line(Point3d.Origin, New Point3d(5, 0, 0))
            LineId = Ms.AppendEntity(L) : Tr.AddNewlyCreatedDBObject(L, True)
            Tr.Commit()
        End Using
        LorbeNia.CsXrecord.SetXrecord("SS_SYM_XRECORD", LineId, New ArrayList From {"SELREVEL", "1"})
        Dim Shown As Form = Nothing
        Run("SSGETDLGXRD", {LineId.Handle.ToString(), ""}, Sub(F)
                                                              Shown = F
                                                              F.Close()
                                                          End Sub, "CFAcXrecord")
        Assert.IsType(Of CFAcXrecord)(Shown)
    End Sub

    ''' <summary>SSTUBESOUPLE (no licence check) draws the flexible tube's spline through the picked
    ''' points and gives back the object snap settings it changed.</summary>
    <Fact>
    Public Sub TubeSouple_DrawsASplineAndRestoresOsnap()
        Core.Application.SetSystemVariable("OSMODE", 1)
        Dim Before = CountOf(Of Spline)()
        Run("SSTUBESOUPLE", {"0,0", "10,10", "", "30,0", "4", "", ""})
        Assert.Equal(Before + 1, CountOf(Of Spline)())
        Assert.Equal(1, CInt(Core.Application.GetSystemVariable("OSMODE")))
    End Sub

    Private Shared Function CountOf(Of T As Entity)() As Integer
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForRead)
            Return Ms.Cast(Of ObjectId)().Count(Function(Id) TypeOf Tr.GetObject(Id, OpenMode.ForRead) Is T)
        End Using
    End Function

    ''' <summary>SSLAYERSETPERH Etiquette makes the openings' label layer (CadNorm alias of SSPERCEMENT_ETI)
    ''' current.</summary>
    <Fact>
    Public Sub LayerSetPerH_MakesTheLabelLayerCurrent()
        Run("SSLAYERSETPERH", {"Etiquette"})
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Name As String = CType(Tr.GetObject(Db.Clayer, OpenMode.ForRead), LayerTableRecord).Name
            Assert.Contains("ETI", Name.ToUpperInvariant())
            Assert.False(CType(Tr.GetObject(Db.Clayer, OpenMode.ForRead), LayerTableRecord).IsOff)
        End Using
    End Sub

    ''' <summary>SSETIQUETTE with a typed text, the arrow point and the jig's landing point adds an MLeader
    ''' holding the text.</summary>
    <Fact>
    Public Sub Etiquette_AddsAnMLeaderWithTheText()
        Run("SSETIQUETTE", {"Texte d'essai 42", "100,100", "400,300"})
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForRead)
            Dim Leaders = Ms.Cast(Of ObjectId)().Select(Function(Id) TryCast(Tr.GetObject(Id, OpenMode.ForRead), MLeader)).Where(Function(M) M IsNot Nothing AndAlso M.MText IsNot Nothing)
            Assert.Contains(Leaders, Function(M) M.MText.Contents.Contains("Texte d'essai 42"))
        End Using
    End Sub

    ''' <summary>An MLeader added while the labelling process runs gets the label text when the MLEADER
    ''' command ends (the module's reactors: ObjectAppended collects it, CmdEnded sets its text).</summary>
    <Fact>
    Public Sub MLeaderEnd_InLabellingProcess_SetsTheLeaderText()
        CsAcAppUtils.CurProcess = "SSETIQUETTE"
        Dim Id As ObjectId
        Try
            Using Tr As Transaction = Db.TransactionManager.StartTransaction()
                Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                Dim Leader As New MLeader()
                Leader.SetDatabaseDefaults()
                Leader.MText = New MText With {.Contents = "Saisi", .Location = New Point3d(400, 300, 0)}
                Id = Ms.AppendEntity(Leader)
                Tr.AddNewlyCreatedDBObject(Leader, True)
                Tr.Commit()
            End Using
            AcStandIn.HostSession.Applications.OfType(Of CsAcAppUtils)().Single().CmdEnded(Nothing, New CommandEventArgs("MLEADER"))
        Finally
            CsAcAppUtils.CurProcess = ""
        End Try
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Assert.Equal("TEXTE", CType(Tr.GetObject(Id, OpenMode.ForRead), MLeader).MText.Contents)
        End Using
    End Sub

    ''' <summary>SSELEVATION: two rows typed in the elevation grid's add-row and saved with Ok are written
    ''' to Prp_Elevation; a blank text is refused (BeforeCellUpdate), and a new row left with Escape after a value its
    ''' column refuses is dropped.</summary>
    <Fact>
    Public Sub Elevation_SavesTheRowsTypedInTheGrid()
        Run("SSELEVATION", {},
            Sub(F)
                Dim Grid = SelrevelTestData.Find(Of Control)(F, "GridElevation")
                SelrevelTestData.TypeIn(Grid, -1, "DisplayTexte", "Niveau essai", "3.25")
                SelrevelTestData.TypeIn(Grid, -1, "DisplayTexte", "Rez", "0.5")
                SelrevelTestData.TypeIn(Grid, 0, "DisplayTexte", "")
                Using SelrevelTestData.AnswerBoxes()
                    SelrevelTestData.TypeIn(Grid, -1, "DisplayTexte", "Abandon", "abc", Nothing, Nothing)
                End Using
                Click(F, "BtnOk")
                If F.Visible Then F.Close()
            End Sub, "CFAcElevation")
        Assert.Equal("Niveau essai=3.25 Rez=0.5", SelrevelTestData.Scalar(Path.Combine(Dir, "Data", "SELREVEL.accdb"), "SELECT group_concat(DisplayTexte || '=' || DataValue, ' ') FROM (SELECT * FROM Prp_Elevation ORDER BY DataValue DESC)"))
    End Sub
    ''' <summary>A drawing made in the CAD stand-in's format, as setup.sh makes the opening labels (model space: the
    ''' label's attributes) and the symbol template (its symbol layers).</summary>
    Private Shared Sub MakeDrawing(File As String, Tags As String(), Layers As String())
        Directory.CreateDirectory(Path.GetDirectoryName(File))
        Using D As New Database(True, True)
            Using Tr As Transaction = D.TransactionManager.StartTransaction()
                Dim Ms As BlockTableRecord = Tr.GetObject(CType(Tr.GetObject(D.BlockTableId, OpenMode.ForRead), BlockTable)(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                For i As Integer = 0 To Tags.Length - 1
                    Dim A As New AttributeDefinition(New Point3d(0, -4 * i, 0), "", Tags(i), Tags(i), ObjectId.Null) With {.Height = 2.5}
                    Ms.AppendEntity(A) : Tr.AddNewlyCreatedDBObject(A, True)
                Next
                Dim Lt As LayerTable = Tr.GetObject(D.LayerTableId, OpenMode.ForWrite)
                For Each Name In Layers
                    Dim L As New LayerTableRecord With {.Name = Name}
                    Lt.Add(L) : Tr.AddNewlyCreatedDBObject(L, True)
                Next
                Tr.Commit()
            End Using
            D.SaveAs(File, DwgVersion.Current)
        End Using
    End Sub

    ''' <summary>SSPERCEMENT inserts a horizontal opening of 60 x 40 at X,50 (no label), then SSINSERTPERETI labels it
    ''' at LabelAt; returns the opening, and the label command's output in Log.</summary>
    Private Function LabelledOpening(X As Integer, LabelAt As String, ByRef Log As String) As ObjectId
        Run("SSPERCEMENT", {X & ",50", "0", "", ""},
            Sub(F)
                Dim P As CFAcPercement = F
                P.TypeSIA = "OD" : P.TypePer = TypePer.Horizontal
                P.InsertPoint = CsAcPercement.PtInsertPoint.PtBasGauche : P.OptionInsEtiquette = False
                SetText(F, "ChpLongueur", "60") : SetText(F, "ChpLargeur", "40")
                Click(F, "BtnOk")
            End Sub, "CFAcPercement")
        Dim Id = Openings().Last()
        Log = Run("SSINSERTPERETI", {Id.Handle.ToString(), LabelAt, "", ""})
        Return Id
    End Function

    ''' <summary>SSINSERTPERETI on an opening adds its MLeader label (style SSPERH) holding the label block
    ''' SSPERHETI loaded from the openings folder, and the opening's data keep the label's handle.</summary>
    <Fact>
    Public Sub InsertPerEti_LabelsTheOpening()
        MakeDrawing(Path.Combine(Dir, "Bibliothèque", "Percement", "SSPERHETI.dwg"), {"CVS", "GENRE", "REFERENCE"}, {})
        Dim Log As String = Nothing
        Dim Id = LabelledOpening(300, "350,120", Log)
        Dim Infos = CsAcPerXrecord.GetXrdPerInfos(Id)
        Assert.True(Infos.HandleEti <> 0, Log)
        Using Tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim Leader As MLeader = Tr.GetObject(Db.GetObjectId(False, New Handle(Infos.HandleEti), 0), OpenMode.ForRead)
            Assert.Equal("SSPERHETI", CType(Tr.GetObject(Leader.BlockContentId, OpenMode.ForRead), BlockTableRecord).Name)
            Assert.Equal("SSPERH", LorbeNia.CsMleader.GetMleaderStyleName(Leader.MLeaderStyle))
        End Using
    End Sub

    ''' <summary>SSNEWSYM opens a new drawing from the symbol template SSymbole.dwt, found in the support
    ''' folders, with its symbol layers.</summary>
    <Fact>
    Public Sub NewSym_OpensADrawingFromTheSymbolTemplate()
        MakeDrawing(Path.Combine(Dir, "SSymbole.dwt"), {}, {"SSYM_AXES", "SSYM_TEXTE"})
        Dim Before = Core.Application.DocumentManager.MdiActiveDocument
        Try
            Run("SSNEWSYM", {})
            Dim Doc = Core.Application.DocumentManager.MdiActiveDocument
            Assert.NotSame(Before, Doc)
            Using Tr As Transaction = Doc.Database.TransactionManager.StartTransaction()
                Assert.True(CType(Tr.GetObject(Doc.Database.LayerTableId, OpenMode.ForRead), LayerTable).Has("SSYM_TEXTE"))
            End Using
        Finally
            Core.Application.DocumentManager.MdiActiveDocument = Before
        End Try
    End Sub

    ''' <summary>SSPASTENEWSYM opens a new drawing from the symbol template and pastes the clipboard into it at 0,0
    ''' (the host's PASTECLIP, after a COPYCLIP in the drawing); the SSCVIEW it sends after is 033's.</summary>
    <Fact>
    Public Sub PasteNewSym_PastesTheClipboardIntoTheNewDrawing()
        MakeDrawing(Path.Combine(Dir, "SSymbole.dwt"), {}, {"SSYM_AXES", "SSYM_TEXTE"})
        Dim Before = Core.Application.DocumentManager.MdiActiveDocument
        Try
            AcStandIn.HostSession.NewDrawing()
            Dim Picked As New List(Of String)
            Using Tr As Transaction = Db.TransactionManager.StartTransaction()
                Dim Ms As BlockTableRecord = Tr.GetObject(Db.CurrentSpaceId, OpenMode.ForWrite)
                For Each E As Entity In {New Line(New Point3d(100, 50, 0), New Point3d(160, 50, 0)), New Circle(New Point3d(130, 80, 0), Vector3d.ZAxis, 10)}
                    Ms.AppendEntity(E) : Tr.AddNewlyCreatedDBObject(E, True)
                    Picked.Add(E.Handle.ToString())
                Next
                Tr.Commit()
            End Using
            Run("COPYCLIP", {String.Join(" ", Picked)})
            Run("SSPASTENEWSYM", {})
            While AcStandIn.HostSession.Step()
            End While
            Dim Doc = Core.Application.DocumentManager.MdiActiveDocument
            Assert.NotSame(Before, Doc)
            Using Tr As Transaction = Doc.Database.TransactionManager.StartTransaction()
                Assert.True(CType(Tr.GetObject(Doc.Database.LayerTableId, OpenMode.ForRead), LayerTable).Has("SSYM_TEXTE"))
                Dim Ms As BlockTableRecord = Tr.GetObject(Doc.Database.CurrentSpaceId, OpenMode.ForRead)
                Dim Pasted = Ms.Cast(Of ObjectId)().Select(Function(Id) Tr.GetObject(Id, OpenMode.ForRead)).ToList()
                ' The copied objects' lower-left corner (100,50) lands on 0,0.
                Assert.Equal(New Point3d(0, 0, 0), Pasted.OfType(Of Line)().Single().StartPoint)
                Assert.Equal(New Point3d(30, 30, 0), Pasted.OfType(Of Circle)().Single().Center)
            End Using
        Finally
            Core.Application.DocumentManager.MdiActiveDocument = Before
        End Try
    End Sub

    ''' <summary>SSCALIBRAGE opens CFAwCalibrage on the data of a material type; a calibre edited in
    ''' its grid and saved with Ok is written to Prp_Calibrage through the host's Update_Prp_Calibrage.</summary>
    <Fact>
    Public Sub Calibrage_SavesTheEditedCalibre()
        ' The data server is the process's shared one (made by the first module that started): its database gets the type.
        Dim Server = TelreNex.CsAcDatasOleDbServer.SharedAcDatasServer
        Dim Base = Server.Connection.DataSource
        SelrevelTestData.Scalar(Base, "INSERT INTO Prp_ObjectsTypes (ObjectType) VALUES (?)", "Tube")
        SelrevelTestData.Scalar(Base, "INSERT INTO Prp_ObjectType (TypeName, ObjectType, Prefix, Unité) VALUES (?, ?, ?, ?)", "PE-Essai", "Tube", "PE", "UR")
        SelrevelTestData.Scalar(Base, "INSERT INTO Prp_Calibrage (TypeName, Diamètre, Débit, NoArticle) VALUES (?, ?, ?, ?)", "PE-Essai", "110", 1.5, "")
        Server.FillPrpObjectType(True)
        Server.FillPrpCalibrage(True)
        Dim Edited As Boolean, Opened As Integer() = Nothing
        Dim Log = Run("SSCALIBRAGE", {},
            Sub(F)
                If Edited Then
                    F.Close()
                    Return
                End If
                Edited = True
                ' On opening, the calibre grid lists the calibres of the active type row.
                Dim Cal As ZalbeTra.CFAwCalibrage = F
                Dim Active = CType(F.Controls.Find("GridObjectType", True).Single(), Infragistics.Win.UltraWinGrid.UltraGrid).ActiveRow
                Opened = {If(Active Is Nothing, 0, Cal.DataSet_Datas.Prp_Calibrage.AsEnumerable().Count(Function(C) C.TypeName = CStr(Active.Cells("TypeName").Value))),
                          CType(F.Controls.Find("GridCalibre", True).Single(), Infragistics.Win.UltraWinGrid.UltraGrid).Rows.Count}
                ' The material type in the list, then its type row, then the calibre in the calibre grid.
                Dim Types As Infragistics.Win.UltraWinGrid.UltraCombo = F.Controls.Find("CbTypes", True).Single()
                Types.SelectedRow = Types.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().Single(Function(R) CStr(R.Cells("ObjectType").Value) = "Tube")
                Dim TypeGrid As Infragistics.Win.UltraWinGrid.UltraGrid = F.Controls.Find("GridObjectType", True).Single()
                TypeGrid.ActiveRow = TypeGrid.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().Single(Function(R) CStr(R.Cells("TypeName").Value) = "PE-Essai")
                Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = F.Controls.Find("GridCalibre", True).Single()
                Dim Row = Grid.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().Single(Function(R) CStr(R.Cells("Diamètre").Value) = "110")
                Row.Cells("Débit").Value = 2.75
                ' Ok is clicked after this tick returns: the save prompt that Mono's close raises first is then answered (Yes).
                F.BeginInvoke(New Action(Sub() Click(F, "BtnOk")))
            End Sub, "CFAwCalibrage")
        Assert.Equal(Opened(0), Opened(1))
        Assert.True(2.75 = CDbl(SelrevelTestData.Scalar(Base, "SELECT Débit FROM Prp_Calibrage WHERE TypeName = ? AND Diamètre = ?", "PE-Essai", "110")), Log)
    End Sub

    ''' <summary>After the host's COPY of an opening with its label, the reactor links the copied label to the
    ''' copied opening (the opening's data and the label's link record); the original pair keeps its link. A grip edit
    ''' (GRIP_STRETCH) of the copied opening's insertion point moves it, its label still linked.</summary>
    <Fact>
    Public Sub CopyAndGripEdit_KeepTheOpeningsLinkedToTheirLabels()
        MakeDrawing(Path.Combine(Dir, "Bibliothèque", "Percement", "SSPERHETI.dwg"), {"CVS", "GENRE", "REFERENCE"}, {})
        Dim Id = LabelledOpening(500, "550,120", Nothing)
        Dim LabelId = Db.GetObjectId(False, New Handle(CsAcPerXrecord.GetXrdPerInfos(Id).HandleEti), 0)

        ' The host's COPY typed: the opening and its label, base point, second point 400 up.
        Dim Space = Function() CType(Db.CurrentSpaceId.GetObject(OpenMode.ForRead), BlockTableRecord).Cast(Of ObjectId)().ToList()
        Dim Before = Space()
        Run("COPY", {Id.Handle.ToString() & " " & LabelId.Handle.ToString(), "", "0,0", "0,400", ""})

        Dim Copies = Space().Except(Before).ToList()
        Dim NewId = Copies(0), NewLabelId = Copies(1)
        Dim Copied = CsAcPerXrecord.GetXrdPerInfos(NewId)
        Assert.Equal(NewLabelId.Handle.Value, Copied.HandleEti)
        Assert.Equal(NewId.Handle.Value, Copied.HandlePer)
        Dim Link As New LorbeNia.CsEtiInformations
        Assert.True(Link.GetAt(NewLabelId))
        Assert.Equal(NewId.Handle.Value, Link.HandleObject)
        Assert.Equal(LabelId.Handle.Value, CsAcPerXrecord.GetXrdPerInfos(Id).HandleEti)

        Dim At = Function() CType(NewId.GetObject(OpenMode.ForRead), BlockReference).Position
        Dim Moved = At() + New Vector3d(300, 0, 0)
        Dim Log = Run("GRIP_STRETCH", {NewId.Handle.ToString(), "", $"{At().X},{At().Y}", $"{Moved.X},{Moved.Y}"})
        Assert.True(Moved = At(), Log)
        Assert.Equal(NewLabelId.Handle.Value, CsAcPerXrecord.GetXrdPerInfos(NewId).HandleEti)
        Assert.True(Link.GetAt(NewLabelId) AndAlso Link.HandleObject = NewId.Handle.Value)
    End Sub

    ''' <summary>SSOPTIONSPERCEMENT opens the opening dialog on its options tab; the separate horizontal/vertical
    ''' layers option ticked there and saved with Ok is shown again at the next opening.</summary>
    <Fact>
    Public Sub OptionsPercement_SavesTheOptions()
        Dim Key = "SOFTWARE\SELRILIN\SELREVEL\SSPERCEMENT"
        Dim Before = Registry.CurrentUser.CreateSubKey(Key).GetValue("OptHVLayers")
        Try
            Dim Shown As String = Nothing, Ticked As Boolean, ReadBack As Boolean
            Run("SSOPTIONSPERCEMENT", {},
                Sub(F)
                    Shown = F.Text
                    Dim Ck As CheckBox = F.Controls.Find("OptHVLayers", True).Single()
                    Ck.Checked = Not Ck.Checked
                    Ticked = Ck.Checked
                    Click(F, "BtnOk")
                    If F.Visible Then F.Close()
                End Sub, "CFAcPercement")
            Assert.Equal("Options de percements", Shown)
            ' The next opening shows the saved option.
            Run("SSOPTIONSPERCEMENT", {},
                Sub(F)
                    ReadBack = CType(F.Controls.Find("OptHVLayers", True).Single(), CheckBox).Checked
                    Click(F, "BtnAnnuler")
                    If F.Visible Then F.Close()
                End Sub, "CFAcPercement")
            Assert.Equal(Ticked, ReadBack)
        Finally
            Using k = Registry.CurrentUser.CreateSubKey(Key)
                If Before Is Nothing Then k.DeleteValue("OptHVLayers", False) Else k.SetValue("OptHVLayers", Before)
            End Using
        End Try
    End Sub

    ''' <summary>In the opening dialog, a transparency typed outside the range of a Short (default: 40000) or of its
    ''' trackbar (current: 95) is refused; the next value typed still moves the trackbar.</summary>
    <Fact>
    Public Sub OptionsPercement_TransparencyFollowsAfterAValueOutOfRange()
        Dim Def As Integer, Cur As Integer
        Run("SSOPTIONSPERCEMENT", {},
            Sub(F)
                CType(F, CFAcPercement).TypePer = TypePer.Horizontal
                Using SelrevelTestData.AnswerBoxes(DialogResult.OK)
                    SetText(F, "ChpTransparencyDefault", "40000") : SetText(F, "ChpTransparencyDefault", "30")
                    Def = CType(F.Controls.Find("TrbTransparencyDefault", True).Single(), TrackBar).Value
                    SetText(F, "ChpTransparencyCurrent", "95") : SetText(F, "ChpTransparencyCurrent", "40")
                    Cur = CType(F.Controls.Find("TrbTransparencyCurrent", True).Single(), TrackBar).Value
                End Using
                Click(F, "BtnAnnuler")
                If F.Visible Then F.Close()
            End Sub, "CFAcPercement")
        Assert.Equal(30, Def)
        Assert.Equal(40, Cur)
    End Sub

    ''' <summary>SSNEWSTYLETIPER makes the two label styles; SSECHETIPER gives the openings' labels the typed scale;
    ''' SSMAJPERETI puts the label block named in the settings into the selected label.</summary>
    <Fact>
    Public Sub LabelStyles_ScaleAndBlockUpdate()
        ' A drawing of its own: SSECHETIPER goes through every label of model space.
        Dim Before = Core.Application.DocumentManager.MdiActiveDocument
        AcStandIn.HostSession.NewDrawing()
        Try
            LabelStylesScaleAndBlockUpdate()
        Finally
            Core.Application.DocumentManager.MdiActiveDocument = Before
        End Try
    End Sub

    Private Sub LabelStylesScaleAndBlockUpdate()
        MakeDrawing(Path.Combine(Dir, "Bibliothèque", "Percement", "SSPERHETI.dwg"), {"CVS", "GENRE", "REFERENCE"}, {})
        Run("SSNEWSTYLETIPER", {})
        Assert.True(LorbeNia.CsMleader.ExistMleaderStyle("SSPERH"))
        Assert.True(LorbeNia.CsMleader.ExistMleaderStyle("SSPERV"))

        Dim Id = LabelledOpening(700, "750,120", Nothing)
        Dim LabelId = Db.GetObjectId(False, New Handle(CsAcPerXrecord.GetXrdPerInfos(Id).HandleEti), 0)

        Dim Key = "SOFTWARE\SELRILIN\SELREVEL\SSPERCEMENT"
        Dim Saved = {"LastEtiScale", "EtiName_H"}.ToDictionary(Function(n) n, Function(n) Registry.CurrentUser.CreateSubKey(Key).GetValue(n))
        Try
            Assert.Contains("étiquette(s) mis à jour", Run("SSECHETIPER", {"5"}))
            ' Another label block in the drawing, named in the settings.
            Using Tr As Transaction = Db.TransactionManager.StartTransaction()
                Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForWrite)
                If Not Bt.Has("SSPERHETI_B") Then
                    Dim B As New BlockTableRecord With {.Name = "SSPERHETI_B"}
                    Bt.Add(B) : Tr.AddNewlyCreatedDBObject(B, True)
                End If
                Tr.Commit()
            End Using
            Registry.CurrentUser.CreateSubKey(Key).SetValue("EtiName_H", "SSPERHETI_B.dwg")
            Run("SSMAJPERETI", {LabelId.Handle.ToString(), ""})
            Using Tr As Transaction = Db.TransactionManager.StartTransaction()
                Dim Leader As MLeader = Tr.GetObject(LabelId, OpenMode.ForRead)
                Assert.Equal(5.0, Leader.Scale)
                Assert.Equal("SSPERHETI_B", CType(Tr.GetObject(Leader.BlockContentId, OpenMode.ForRead), BlockTableRecord).Name)
            End Using
        Finally
            Using k = Registry.CurrentUser.CreateSubKey(Key)
                For Each Pair In Saved
                    If Pair.Value Is Nothing Then k.DeleteValue(Pair.Key, False) Else k.SetValue(Pair.Key, Pair.Value)
                Next
            End Using
        End Try
    End Sub

    ''' <summary>SSCSYMBOLE saves the whole drawing as a symbol file (a drawing file) under the name and folder given
    ''' in its dialog (CFAcSymbole).</summary>
    <Fact>
    Public Sub CSymbole_SavesTheDrawingAsASymbolFile()
        Dim Folder = Path.Combine(Dir, "Symboles") & Path.DirectorySeparatorChar
        Directory.CreateDirectory(Folder)
        Dim Log = Run("SSCSYMBOLE", {},
            Sub(F)
                F.Controls.Find("LstDossier", True).Single().Text = Folder
                F.Controls.Find("ChpSymbolName", True).Single().Text = "SYM_ESSAI"
                CType(F.Controls.Find("OptSave", True).Single(), Infragistics.Win.UltraWinEditors.UltraOptionSet).CheckedIndex = 1
                CType(F.Controls.Find("OptAlls", True).Single(), Infragistics.Win.UltraWinEditors.UltraCheckEditor).Checked = True
                Click(F, "BtnOk")
                If F.Visible Then F.Close()
            End Sub, "CFAcSymbole")
        Dim Saved = Path.Combine(Folder, "SYM_ESSAI.dwg")
        Assert.True(File.Exists(Saved), Log)
        Using Back As New Database(False, True)
            Back.ReadDwgFile(Saved, FileOpenMode.OpenForReadAndAllShare, True, "")
            Assert.NotEqual(ObjectId.Null, Back.BlockTableId)
        End Using
    End Sub

    ''' <summary>SSQSAVE saves a new drawing under the typed name, with the .dwg extension added (through the host's QSAVE).</summary>
    <Fact>
    Public Sub QSave_SavesUnderTheTypedName()
        Dim Before = Core.Application.DocumentManager.MdiActiveDocument
        Dim Target = Path.Combine(Dir, "Symboles", "QSAVE_ESSAI")
        Directory.CreateDirectory(Path.GetDirectoryName(Target))
        AcStandIn.HostSession.NewDrawing()
        Try
            Dim Log = Run("SSQSAVE", {Target})
            Assert.True(File.Exists(Target & ".dwg"), Log)
            Assert.Equal(Target & ".dwg", Db.Filename)
        Finally
            Core.Application.DocumentManager.MdiActiveDocument = Before
        End Try
    End Sub
End Class
