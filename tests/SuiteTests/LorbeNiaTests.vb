Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports LorbeNia
Imports MelviBex

' 010_LorbeNia: the drawing library the plug-ins use (blocks, layers, Xrecords, selection) and its own
' commands. The library calls run on the stand-in's active drawing; the jobs run in the host program
' (stubs/AcHost) on a drawing written here, or are invoked directly.
<Collection("SSAPPLICATION")>
Public Class LorbeNiaTests
    Implements IDisposable

    ''' <summary>
    ''' CreateSubKey opens this key or makes it, so the constructor and Dispose both work on a hive
    ''' that never had it; only its AppVersion value is ever changed or deleted.
    ''' </summary>
    Private Const AppKey As String = "SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION"
    ''' <summary>
    ''' Holds the AppVersion value found before the test, or Nothing when there was none; Dispose
    ''' uses Nothing to delete the value rather than write it back.
    ''' </summary>
    Private ReadOnly _savedVersion As Object

    ''' <summary>The application version that the setup step writes in the user settings (it goes
    ''' into the symbol records); put back afterwards.</summary>
    Public Sub New()
        ' The library calls read the active document and its editor, so a drawing is opened only
        ' when none is active; an existing one is kept, which is why tests name their blocks and
        ' layers with Unique.
        If Core.Application.DocumentManager.MdiActiveDocument Is Nothing Then AcStandIn.HostSession.NewDrawing()
        ' Discards command-line output; only the tests that swap in their own writer see what the
        ' host prints.
        AcStandIn.HostSession.Output = TextWriter.Null
        Using key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(AppKey)
            _savedVersion = key.GetValue("AppVersion")
            key.SetValue("AppVersion", "2025.13.00")
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Using key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(AppKey)
            ' DeleteValue is called with False, so it does not throw when the value is already
            ' gone; otherwise the exact saved object is written back.
            If _savedVersion Is Nothing Then key.DeleteValue("AppVersion", False) Else key.SetValue("AppVersion", _savedVersion)
        End Using
    End Sub

    Private Shared ReadOnly Property Db As Database
        Get
            ' Read on every access, so after NewDrawing or a document switch it follows the
            ' current working database.
            Return HostApplicationServices.WorkingDatabase
        End Get
    End Property

    ''' <summary>Answers the next editor prompts with these lines.</summary>
    Private Shared Sub Answer(ParamArray lines() As String)
        ' The queue hands out the answers in the given order; once it is empty, the reader returns
        ' Nothing for every later prompt instead of repeating the last answer.
        Dim q As New Queue(Of String)(lines)
        AcStandIn.HostSession.LineReader = Function() If(q.Count > 0, q.Dequeue(), Nothing)
    End Sub

    Private Shared Function Unique(prefix As String) As String
        ' Appends the first 8 hex digits of a new GUID in upper case, so LN_L_ becomes LN_L_ plus
        ' 8 characters and names never meet those of earlier tests in the same drawing.
        Return prefix & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
    End Function

    ''' <summary>Adds a block definition holding the given entities; returns its id.</summary>
    Private Shared Function AddBlock(target As Database, name As String, ParamArray ents() As Entity) As ObjectId
        ' One transaction per call; committing it makes the returned id usable by the transactions
        ' that tests open afterwards.
        Using tr As Transaction = target.TransactionManager.StartTransaction()
            Dim bt As BlockTable = tr.GetObject(target.BlockTableId, OpenMode.ForWrite)
            Dim btr As New BlockTableRecord()
            btr.Name = name
            ' The name is set before Add because the block table keys its records by name.
            Dim id As ObjectId = bt.Add(btr)
            ' Registers the new record with the transaction so that it is committed and closed
            ' with it.
            tr.AddNewlyCreatedDBObject(btr, True)
            ' Entities are appended in the given order, and attribute and property definitions
            ' passed here become part of the definition too.
            For Each e As Entity In ents
                btr.AppendEntity(e)
                tr.AddNewlyCreatedDBObject(e, True)
            Next
            ' Without Commit, disposing the transaction would abort it and the block would not be
            ' kept.
            tr.Commit()
            Return id
        End Using
    End Function

    Private Shared Function AddToModel(target As Database, ent As Entity) As ObjectId
        Using tr As Transaction = target.TransactionManager.StartTransaction()
            Dim bt As BlockTable = tr.GetObject(target.BlockTableId, OpenMode.ForRead)
            ' Only model space is opened for write; the block table itself is only read to find
            ' it.
            Dim ms As BlockTableRecord = tr.GetObject(bt(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
            Dim id As ObjectId = ms.AppendEntity(ent)
            tr.AddNewlyCreatedDBObject(ent, True)
            tr.Commit()
            Return id
        End Using
    End Function

    ''' <summary>A drawing with block PIPE (line, attribute DIAM, nested SSRefPoint) placed at 100,50,
    ''' block GBT_M771C110 and a multileader whose content is PIPE; returns the handles.</summary>
    Private Shared Function WriteDrawing(ByRef pipeRef As String, ByRef leader As String) As String
        ' Each call gets its own file in the temp folder, so repeated runs never overwrite each
        ' other; RunJob deletes it afterwards.
        Dim file As String = Path.Combine(Path.GetTempPath(), Unique("lorbenia_") & ".dwg")
        ' A new database built with default contents and no document, kept apart from the working
        ' drawing so these blocks never reach the shared drawing.
        Using d As New Database(True, True)
            ' SSRefPoint is defined first because PIPE nests a reference to it and needs its id.
            Dim rp As ObjectId = AddBlock(d, "SSRefPoint", New Circle(Point3d.Origin, Vector3d.ZAxis, 1))
            Dim pipe As ObjectId = AddBlock(d, "PIPE", New Line(New Point3d(0, 0, 0), New Point3d(10, 0, 0)),
                                            New AttributeDefinition(New Point3d(0, 1, 0), "50", "DIAM", "Diametre", ObjectId.Null),
                                            New BlockReference(New Point3d(5, 0, 0), rp))
            ' Defined but never inserted.
            AddBlock(d, "GBT_M771C110", New Line(Point3d.Origin, New Point3d(0, 5, 0)))
            ' The handle is returned rather than the id, since an id only holds for this in-memory
            ' database while the handle is stored in the saved file and is typed into the job
            ' input.
            pipeRef = AddToModel(d, New BlockReference(New Point3d(100, 50, 0), pipe)).Handle.ToString()
            Dim ml As New MLeader()
            ' The leader is not in any database yet, so its defaults are taken from d before it is
            ' filled.
            ml.SetDatabaseDefaults(d)
            ml.MLeaderStyle = d.MLeaderstyle
            ' The leader's content is the same PIPE definition as the placed reference.
            ml.BlockContentId = pipe
            ml.AddLeaderLine(New Point3d(250, 250, 0))
            leader = AddToModel(d, ml).Handle.ToString()
            ' Saved while d is still open; after the Using only the file remains for the host job.
            d.SaveAs(file, DwgVersion.Current)
        End Using
        Return file
    End Function

    Private Shared Function RunJob(input As String) As String
        Dim pipeRef As String = Nothing, leader As String = Nothing
        ' Each job works on a fresh drawing; the two ByRef arguments come back holding the handles
        ' of the PIPE reference and the leader.
        Dim dwg As String = WriteDrawing(pipeRef, leader)
        Try
            ' The placeholders in the scripted input become the real handles, so a prompt for an
            ' object is answered with the PIPE reference or the leader.
            input = input.Replace("{PIPE}", pipeRef).Replace("{LEADER}", leader)
            ' Two arguments, the library path and the drawing path, each wrapped in double quotes
            ' so paths with spaces stay whole; input is fed as command lines and the host output
            ' is returned as text.
            Return AcHostTests.RunHost("""" & Path.Combine(AcHostTests.BinFolder, "LorbeNia.dll") & """ """ & dwg & """", input)
        Finally
            ' Runs even when the host call throws, so no temp drawing is left behind.
            File.Delete(dwg)
        End Try
    End Function

    ''' <summary>A symbol record as the insert commands fill it.</summary>
    Private Shared Function Symbol(objectType As String) As InformationItem
        Dim item As New InformationItem()
        item.AppName = "SELREVEL"
        item.AppGroupe = "SSAPP" : item.AppModule = "PINSERT" : item.AppMacro = "SSINSERT"
        ' Only ObjectType changes between callers, which lets a test give a record its own type
        ' and filter on it.
        item.ObjectType = objectType
        item.FilePath = "/lib/sym/pipe.dwg" : item.FileShortPath = "sym/pipe.dwg" : item.FileName = "pipe.dwg" : item.BlockName = "PIPE"
        Return item
    End Function

    ' ---------------------------------------------------------------- library calls

    <Fact>
    Public Sub InsertDynBlock_PlacesTheBlockWithItsPropertiesAttributesAndLayer()
        ' A unique name keeps this definition apart from those of other tests in the shared
        ' drawing.
        Dim name As String = Unique("LN_DYN_")
        Dim prop As New BlockPropertyDefinition()
        ' Default 100, while the options below ask for 250, so the later check on 250 shows the
        ' value came from the options and not from the definition.
        prop.PropertyName = "Longueur" : prop.PropertyTypeCode = 1 : prop.DefaultValue = "100"
        AddBlock(Db, name, New Line(Point3d.Origin, New Point3d(100, 0, 0)), prop,
                 New AttributeDefinition(New Point3d(0, 5, 0), "?", "REF", "Référence", ObjectId.Null))
        Dim opts As New CsInsertOptions("", name)
        ' Rotation is turned off, so the single queued answer only has to supply the insertion
        ' point.
        opts.Rotate = False
        opts.LayerName = Unique("LN_LAY_")
        ' Checked at the end with GetLayerIndexColor, where 7 is only the fallback.
        opts.LayerIndexColor = 3
        opts.DynBlockPropertyColl = New DynBlockPropertyColl()
        opts.DynBlockPropertyColl.Add(New DynBlockProperty("Longueur", 250.0))
        opts.DynBlockAttributeColl = New DynBlockAttributeColl()
        opts.DynBlockAttributeColl.Add(New DynBlockAttributeItem("REF", "A12"))
        ' This answer to the placement prompt becomes br.Position, 30,40,0.
        Answer("30,40,0")

        Dim blk As BlockReference = CsInsertDynBlock.InsertDynBlock(opts)

        Using tr As Transaction = Db.TransactionManager.StartTransaction()
            ' Reopened in a new transaction, so the checks read what was committed and not the
            ' returned object as held in memory.
            Dim br As BlockReference = tr.GetObject(blk.ObjectId, OpenMode.ForRead)
            Assert.Equal(New Point3d(30, 40, 0), br.Position)
            Assert.Equal(opts.LayerName, br.Layer)
            ' Index 0 is the block's only dynamic property, Longueur.
            Assert.Equal(250.0, CDbl(br.DynamicBlockReferencePropertyCollection(0).Value))
            Dim att As AttributeReference = Nothing
            ' The loop leaves att on the last attribute; the block defines one, REF.
            For Each id As ObjectId In br.AttributeCollection
                att = tr.GetObject(id, OpenMode.ForRead)
            Next
            Assert.Equal("A12", att.TextString)
            tr.Commit()
        End Using
        ' A result of 3 rather than the fallback 7 shows the layer was created with the option's
        ' colour.
        Assert.Equal(CShort(3), CsLayers.GetLayerIndexColor(opts.LayerName, 7))
    End Sub

    ''' <summary>A reference whose dynamic properties were never changed points straight at the named definition,
    ''' and is dynamic.</summary>
    <Fact>
    Public Sub IsDynamicBlock_ReferenceToTheNamedDefinitionIsDynamic()
        Dim name As String = Unique("LN_DN_")
        Dim prop As New BlockPropertyDefinition()
        prop.PropertyName = "Longueur"
        Dim br As New BlockReference(Point3d.Origin, AddBlock(Db, name, New Line(Point3d.Origin, New Point3d(1, 0, 0)), prop))
        AddToModel(Db, br)
        Dim blocName As String = Nothing
        ' blocName is ByRef and comes back holding the definition's name.
        Assert.True(CsDynBlocks.IsDynamicBlock(br, blocName))
        Assert.Equal(name, blocName)
    End Sub

    <Fact>
    Public Sub InsertDynBlock_CancelledPlacementLeavesNoBlock()
        Dim name As String = Unique("LN_CAN_")
        AddBlock(Db, name, New Line(Point3d.Origin, New Point3d(1, 0, 0)))
        Dim opts As New CsInsertOptions("", name)
        ' The placement prompt is answered with *Cancel*; the call still returns a reference,
        ' erased instead of Nothing, so the test checks IsErased.
        Answer("*Cancel*")
        Dim blk As BlockReference = CsInsertDynBlock.InsertDynBlock(opts)
        Assert.True(blk.IsErased)
    End Sub

    ''' <summary>An attribute of the list is found by its tag, whatever its case.</summary>
    <Fact>
    Public Sub DynBlockAttributes_KeyFindsTheItemByItsTag()
        Dim atts As New DynBlockAttributeColl()
        atts.Add(New DynBlockAttributeItem("REF", "A12"))
        Dim diam As New DynBlockAttributeItem("DIAM", "63")
        atts.Add(diam)
        ' The lower-case tag diam finds the DIAM item and returns that same instance.
        Assert.Same(diam, atts.Key("diam"))
        ' An unknown tag gives Nothing instead of an exception.
        Assert.Null(atts.Key("LONG"))
    End Sub

    <Fact>
    Public Sub Xrecord_WrittenOnAnEntityReadsBackAndClears()
        Dim id As ObjectId = AddToModel(Db, New Line(Point3d.Origin, New Point3d(1, 1, 0)))
        Dim data As New ArrayList From {"SELREVEL", "PIPE", "63"}
        ' Three strings on a plain line entity, expected back in the same order.
        Assert.True(CsXrecord.SetXrecord("SS_TEST_XRECORD", id, data))
        Assert.Equal(New Object() {"SELREVEL", "PIPE", "63"}, CsXrecord.GetXrecord("SS_TEST_XRECORD", id).ToArray())
        Assert.True(CsXrecord.AsDictionary("SS_TEST_XRECORD", id))
        CsXrecord.ClearXrecord("SS_TEST_XRECORD", id)
        ' After ClearXrecord the read gives an empty list rather than Nothing, since Assert.Empty
        ' needs a collection.
        Assert.Empty(CsXrecord.GetXrecord("SS_TEST_XRECORD", id))
    End Sub

    ''' <summary>Properties written by a CsSymProperties made for another application keep its name in their
    ''' header.</summary>
    <Fact>
    Public Sub SymProperties_MadeForAnApplicationStoreItsNameInTheHeader()
        Dim id As ObjectId = AddToModel(Db, New Line(Point3d.Origin, New Point3d(5, 0, 0)))
        Dim prps As New PropertiesColl
        prps.Add(New PropertiesItem("Diamètre", "63", DxfCode.Text, ""))
        ' The first constructor argument comes back as AppName and the fourth as TypeName, both
        ' read below through a parameterless instance.
        Assert.True(New CsSymProperties("SSCHSOL", "SS_OBJET", "SS_C", "BOUCLE").SetAtProperties(id, prps))
        ' GetAt returns the header items, while GetAtProperties returns the user properties such
        ' as Diamètre.
        Dim back As PropertiesColl = New CsSymProperties().GetAt(id)
        Assert.Equal("SSCHSOL", back.Key("AppName").Data)
        Assert.Equal("BOUCLE", back.Key("TypeName").Data)
        Assert.Equal("63", New CsSymProperties().GetAtProperties(id).Key("Diamètre").Data)
    End Sub

    ''' <summary>One CsSymProperties writing the properties of two new objects gives each only its own.</summary>
    <Fact>
    Public Sub SymProperties_SameInstanceWritesEachObjectOnlyItsOwnProperties()
        Dim csp As New CsSymProperties()
        ' Two passes, 63 and then 75, each on a new line; Single fails if the second object also
        ' received the item of the first pass.
        For Each d As String In {"63", "75"}
            Dim id As ObjectId = AddToModel(Db, New Line(Point3d.Origin, New Point3d(5, 0, 0)))
            Dim prps As New PropertiesColl
            prps.Add(New PropertiesItem("Diamètre", d, DxfCode.Text, ""))
            Assert.True(csp.SetAtProperties(id, prps))
            ' Read through a fresh instance, so nothing held in csp can hide what was stored on
            ' the object.
            Assert.Equal(d, New CsSymProperties().GetAtProperties(id).Cast(Of PropertiesItem)().Single().Data)
        Next
    End Sub

    ''' <summary>An object's list of references, read and written back after an edit (as SSGETREFERENCE does on
    ''' OK), keeps the base name that each reference carries.</summary>
    <Fact>
    Public Sub SymReference_EditedListKeepsTheBaseNameOfEachReference()
        Dim id As ObjectId = AddToModel(Db, New Circle(Point3d.Origin, Vector3d.ZAxis, 3))
        ' The symbol record is written first, because the edit below also changes the Désignation
        ' held there.
        Assert.True(CsSymInformations.SetInformations(id, Symbol("SSTBEUPE")))
        Dim refs As New ReferenceColl
        ' BaseName is the field under test: it must survive the read, edit and write-back.
        refs.Add(New ReferenceItem With {.Tarif = "SELREVEL", .NoArticle = "A-100", .Désignation = "Tube", .Qte = 1, .NoPrincipal = True, .BaseName = "SSCVSE.accdb"})
        CsSymReference.SetXrdReference(id, refs)
        Dim ids As New ObjectIdCollection()
        ids.Add(id)
        ' Reads the references of the listed ids into a data set; row 0 is the single reference of
        ' id.
        Dim ds As TelreNex.DsReference = CsSymReference.GetIdsReference(ids)
        ds.TblEntity(0).Désignation = "Tube PE cuisine"
        ' DataChanged marks the row, so SetDataChanged writes it back to the object.
        ds.TblEntity(0).DataChanged = True
        CsSymReference.SetDataChanged(ds)
        Dim back As ReferenceColl = CsSymReference.GetCollReference(id)
        Assert.Equal("A-100", back(0).NoArticle)
        Assert.Equal("SSCVSE.accdb", back(0).BaseName)
        ' The edited Désignation also lands in the symbol record, not only in the reference list.
        Assert.Equal("Tube PE cuisine", CsSymInformations.GetXrdInformations(id).Désignation)
    End Sub

    <Fact>
    Public Sub SymInformations_RoundTripThroughTheSymbolXrecord()
        Dim id As ObjectId = AddToModel(Db, New Circle(Point3d.Origin, Vector3d.ZAxis, 2))
        Dim item As InformationItem = Symbol("SSTBCUIVRE")
        ' Dessus is stored and read back as it is; Tous below takes a different path.
        item.Vue = TypeView.Dessus
        Assert.True(CsSymInformations.SetInformations(id, item))
        Dim back As InformationItem = CsSymInformations.GetInformations(id)
        Assert.Equal("SELREVEL", back.AppName)
        Assert.Equal("SSTBCUIVRE", CsSymInformations.GetObjectType(id, False))
        Assert.Equal(TypeView.Dessus, back.Vue)
        ' "all views" is stored as the text Indéterminée and read back as Tous
        item.Vue = TypeView.Tous
        CsSymInformations.SetInformations(id, item)
        ' Index 90 of the symbol Xrecord holds the view text.
        Assert.Equal("Indéterminée", CsXrecord.GetXrecord("SS_SYM_XRECORD", id)(90))
        Assert.Equal(TypeView.Tous, CsSymInformations.GetInformations(id).Vue)
    End Sub

    <Fact>
    Public Sub DrawingVariables_AreStoredInTheApplicationDictionary()
        ' A name that was never set gives back the default passed in, 17.
        Assert.Equal(17, CsXrdVariable.DwgGetVar(Of Integer)(Unique("LNVAR"), 17))
        Dim prefix As String = Unique("P")
        CsXrdVariable.DwgSetVar(CsXrdVariable.XRD_VAR_CADNORM_DWGPREFIX, prefix)
        ' Set through the constant and read through the text name dwgprefix, so both refer to the
        ' same stored entry.
        Assert.Equal(prefix, CsXrdVariable.DwgGetVar(Of String)("dwgprefix", ""))
        ' only the names of the fixed list can be set
        Assert.Null(CsXrdVariable.DwgSetVar(Unique("LNVAR"), "x"))
        ' The application-name variable has a value without being set in this test.
        Assert.Equal("SELREVEL", CsXrdVariable.GetVar(CsXrdVariable.XRD_VAR_APPNAME).Value)
    End Sub

    <Fact>
    Public Sub CreateLayer_MakesTheLayerAndRenameMovesIt()
        Dim item As New LayerItem()
        item.LayerName = Unique("LN_L_")
        item.ColorIndex = 5
        item.LineType = "Continuous"
        Assert.False(CsLayers.ExistLayer(item.LayerName))
        ' A non-null id means the layer was made.
        Assert.False(CsLayers.CreateLayer(item, False, False).IsNull)
        Assert.True(CsLayers.ExistLayer(item.LayerName))
        ' 7 is only the fallback; 5 shows ColorIndex was applied.
        Assert.Equal(CShort(5), CsLayers.GetLayerIndexColor(item.LayerName, 7))
        Dim renamed As String = item.LayerName & "_R"
        ' Rename returns a non-null id on success, after which the old name no longer exists.
        Assert.False(CsLayers.LayerRename(item.LayerName, renamed).IsNull)
        Assert.False(CsLayers.ExistLayer(item.LayerName))
        Assert.True(CsLayers.LstLayers(False, False).Cast(Of LayerItem)().Any(Function(l) l.LayerName = renamed))
        ' renaming onto a name that exists is refused
        Assert.True(CsLayers.LayerRename(renamed, "0").IsNull)
    End Sub

    <Fact>
    Public Sub CreateLayer_WritesTheAliasAndLeavesTheDrawingDatabaseOpen()
        ' CreateLayer writes the alias tag through LayerDescription, on the drawing's working database.
        Dim item As New LayerItem()
        item.LayerName = Unique("LN_D_")
        item.AliasName = "MUR"
        item.ColorIndex = 3
        item.LineType = "Continuous"
        ' The handler records whether the working database is destroyed while CreateLayer runs; it
        ' must stay False.
        Dim destroyed As Boolean = False
        Dim onDestroy As EventHandler = Sub(s, e) destroyed = True
        AddHandler Db.DatabaseToBeDestroyed, onDestroy
        Try
            Assert.False(CsLayers.CreateLayer(item, False, False).IsNull)
        Finally
            ' Removed in Finally, so a failing call does not leave the handler on the shared
            ' database.
            RemoveHandler Db.DatabaseToBeDestroyed, onDestroy
        End Try
        Assert.False(destroyed)
        ' The alias comes back through the layer list, read from the description that CreateLayer
        ' wrote.
        Assert.Equal("MUR", CsLayers.LstLayers(False, False).Cast(Of LayerItem)().Single(Function(l) l.LayerName = item.LayerName).AliasName)
    End Sub

    ''' <summary>The alias ends at the "]" that closes its tag, after any "]" earlier in the description.</summary>
    <Fact>
    Public Sub ExtractAliasName_SkipsABracketBeforeTheTag()
        Assert.Equal("MUR", CsLayers.ExtractAliasName("Murs (ext] [ALIAS!MUR]"))
    End Sub

    <Fact>
    Public Sub EraseLayer_ErasesAnUnusedLayerAndKeepsAUsedOne()
        Dim unused As String = Unique("LN_E_"), used As String = Unique("LN_U_")
        CsLayers.CreateLayer(unused, 1, False)
        CsLayers.CreateLayer(used, 1, False)
        ' A single line on the used layer is enough for EraseLayer to refuse it.
        AddToModel(Db, New Line(Point3d.Origin, New Point3d(1, 0, 0)) With {.Layer = used})
        Assert.True(CsLayers.EraseLayer(unused))
        Assert.False(CsLayers.ExistLayer(unused))
        Assert.False(CsLayers.EraseLayer(used))
    End Sub

    <Fact>
    Public Sub GetFilterSelAll_KeepsOnlySelrevelObjectsOfTheAskedTypes()
        Dim tagged As ObjectId = AddToModel(Db, New Circle(New Point3d(7, 7, 0), Vector3d.ZAxis, 1))
        Dim plain As ObjectId = AddToModel(Db, New Circle(New Point3d(8, 8, 0), Vector3d.ZAxis, 1))
        ' A unique object type, so only this circle in the shared drawing can match.
        Dim item As InformationItem = Symbol(Unique("SSTB"))
        CsSymInformations.SetInformations(tagged, item)
        ' Only circles carrying a symbol record of a listed type are kept; the plain circle at 8,8
        ' has none and is left out.
        Dim found As ObjectIdCollection = CsGetEntity.GetFilterSelAll(True, "CIRCLE", New ArrayList From {item.ObjectType}, False, False)
        Assert.Equal(1, found.Count)
        Assert.Equal(tagged, found(0))
        ' The same type with LINE finds nothing, since the tagged object is a circle.
        Assert.Empty(CsGetEntity.GetFilterSelAll(True, "LINE", New ArrayList From {item.ObjectType}, False, False).Cast(Of ObjectId)())
    End Sub

    <Fact>
    Public Sub GetFileLinesTypes_ReadsTheHeadersOfALinFile()
        Dim lin As String = Path.Combine(Path.GetTempPath(), Unique("ln_") & ".lin")
        ' Two headers, *AXE and *CACHE, each followed by its pattern line, plus a ;; line; a count
        ' of 2 shows pattern and comment lines are not taken as types.
        File.WriteAllText(lin, ";; test" & vbLf & "*AXE,Axe ____ _ ____" & vbLf & "A,12.7,-5.08,2.54,-5.08" & vbLf & "*CACHE,Caché __ __" & vbLf & "A,6.35,-3.175" & vbLf)
        Try
            Dim coll As LineTypeColl = Nothing
            CsLineType.GetFileLinesTypes(coll, lin)
            Assert.Equal(2, coll.Count)
            ' The lookup ignores case, so cache finds CACHE, and Definition is the header text
            ' after the comma.
            Assert.Equal("Caché __ __", coll.Key("cache").Definition)
            ' Each entry keeps the path of the file it came from.
            Assert.Equal(lin, coll.Key("AXE").FileName)
            Assert.Null(coll.Key("DASHED"))
        Finally
            File.Delete(lin)
        End Try
    End Sub

    <Fact>
    Public Sub FeetConvertToFeetAndInchesByTheirOwnFactor()
        Assert.Equal(1.0, CsAcUnits.GetConvertScale(LorbeNia.SSInsUnits.Feet, LorbeNia.SSInsUnits.Feet))
        ' The same unit gives factor 1, and feet to inches gives 12.
        Assert.Equal(12.0, CsAcUnits.GetConvertScale(LorbeNia.SSInsUnits.Feet, LorbeNia.SSInsUnits.Inches))
    End Sub

    <Fact>
    Public Sub ClosedPolylineLengthCountsTheClosingSegment()
        Dim rect As New Polyline()
        rect.AddVertexAt(0, New Point2d(0, 0), 0, 0, 0)
        rect.AddVertexAt(1, New Point2d(10, 0), 0, 0, 0)
        rect.AddVertexAt(2, New Point2d(10, 5), 0, 0, 0)
        rect.AddVertexAt(3, New Point2d(0, 5), 0, 0, 0)
        rect.Closed = True
        ' Sides 10, 5, 10 and 5 give 30; without the closing segment from 0,5 back to 0,0 the
        ' length would be 25.
        Assert.Equal(30.0, CsPolyline.GetLwLength(AddToModel(Db, rect)), 6)
        ' Two half circles of diameter 10.
        Dim round As New Polyline()
        ' Bulge 1 makes each segment a half circle of diameter 10, length 5π each, so the total is
        ' 10π, about 31.416, where the straight chords would give only 20.
        round.AddVertexAt(0, New Point2d(0, 0), 1, 0, 0)
        round.AddVertexAt(1, New Point2d(10, 0), 1, 0, 0)
        round.Closed = True
        Assert.Equal(10 * Math.PI, CsPolyline.GetLwLength(AddToModel(Db, round)), 6)
    End Sub

    <Fact>
    Public Sub WcsToUcsGivesThePickedPointInTheCurrentUcs()
        ' UCS origin at world 10,20: the point typed 5,5 at the pick is world 15,25, and WcsToUcs
        ' gives it back in the UCS.
        Dim ed = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim circle As ObjectId = AddToModel(Db, New Circle(New Point3d(15, 25, 0), Vector3d.ZAxis, 1))
        ' The UCS is shifted by 10,20 and reset to identity in Finally, so later tests see world
        ' coordinates.
        ed.CurrentUserCoordinateSystem = Matrix3d.Displacement(New Vector3d(10, 20, 0))
        Try
            ' One line answers both the object selection, by handle, and the pick point 5,5.
            Answer(circle.Handle.ToString() & " 5,5")
            Assert.Equal(circle, CsGetEntity.GetEntity("Objet : "))
            ' PikedPoint is held in world coordinates: 5,5 in the UCS becomes 15,25.
            Assert.Equal(New Point3d(15, 25, 0), CsGetEntity.PikedPoint)
            Assert.Equal(New Point3d(5, 5, 0), CsCoords.WcsToUcs(CsGetEntity.PikedPoint))
        Finally
            ed.CurrentUserCoordinateSystem = Matrix3d.Identity
        End Try
    End Sub

    ' ---------------------------------------------------------------- jobs

    <Fact>
    Public Sub ListingCommandsPrintTheDrawingTablesAndBlocks()
        ' Each command takes one input line; the line after SSGETHANDLE is the PIPE reference
        ' handle.
        Dim output As String = RunJob("SSLSTBLOCKS" & vbLf & "SSLSTREFBLOCKS" & vbLf & "SSGETMLEADERSTYLE" & vbLf & "SSLISTTEXTSTYLE" & vbLf & "SSGETHANDLE" & vbLf & "{PIPE}" & vbLf)
        ' Any "; error" in the host output fails the test before the content checks.
        Assert.DoesNotContain("; error", output)
        ' Name and position must sit on consecutive lines; the opening bracket is left unclosed,
        ' so any further coordinate text still matches 100,50,0, where WriteDrawing placed PIPE.
        Assert.Contains("Bloc Name : PIPE" & vbLf & "Bloc Position : (100,50,0", output)
        ' The nested SSRefPoint definition is listed together with its circle.
        Assert.Contains("Bloc Name : SSRefPoint" & vbLf & "Entity Name : CIRCLE", output)
        Assert.Contains("Name = ACAD_MLEADERSTYLE", output)
        Assert.Contains("Standard", output)
    End Sub

    <Fact>
    Public Sub TransparentMidpointAnswersThePendingPrompt()
        ' SSXYPOINT takes X and Z from its first point, Y from its second; the first point is the
        ' midpoint of (0,0,0)-(10,4,2) given by 'SSMIDPOINT_3D; the result is sent as typed text.
        Dim output As String = RunJob("SSXYPOINT" & vbLf & "'SSMIDPOINT_3D" & vbLf & "0,0,0" & vbLf & "10,4,2" & vbLf & "7,9,0" & vbLf)
        ' The midpoint of 0,0,0 and 10,4,2 is 5,2,1; X and Z from it with Y 9 from 7,9,0 give
        ' 5,9,1, which reaches the host as a command and is reported as unknown.
        Assert.Contains("Unknown command ""5,9,1""", output)
    End Sub

    <Fact>
    Public Sub TransparentMidpointSendsDecimalPointsUnderAFrenchCulture()
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Dim sent As New StringWriter()
        Try
            ' fr-FR writes decimals with a comma, which would clash with the comma between
            ' coordinates; the check below requires points.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fr-FR")
            Answer("0,0,0", "3,1,0")
            ' Runs the command directly; the answers 0,0,0 and 3,1,0 give the midpoint 1.5,0.5,0.
            Call New CsCmdTranparent().CmdMidPoint3D()
            ' The writer is swapped in just before Step, so only what Step prints is captured.
            AcStandIn.HostSession.Output = sent
            AcStandIn.HostSession.Step()
        Finally
            ' Culture and output are restored even if the command throws, as later tests share
            ' this thread and session.
            Threading.Thread.CurrentThread.CurrentCulture = culture
            AcStandIn.HostSession.Output = TextWriter.Null
        End Try
        Assert.Contains("Unknown command ""1.5,0.5,0""", sent.ToString())
    End Sub

    <Fact>
    Public Sub CreateMLeaderStyleNamesItFromPrefixAndScale()
        Dim prefix As String = Unique("EU")
        ' The prefix and the scale 50 answer SSCREATEMLEADERSTYLE, and the leader handle answers
        ' SSNEWMLSTYLE.
        Dim output As String = RunJob("SSCREATEMLEADERSTYLE" & vbLf & prefix & vbLf & "50" & vbLf & "SSNEWMLSTYLE" & vbLf & "{LEADER}" & vbLf & "SSGETMLEADERSTYLE" & vbLf)
        Assert.DoesNotContain("; error", output)
        ' The style name is the prefix followed directly by the scale, e.g. the unique EU name
        ' with 50 appended.
        Assert.Contains("Name = " & prefix & "50", output)
        Assert.Contains("Name = NewStyle", output)
    End Sub

    <Fact>
    Public Sub MLeaderStyleSizesFollowTheScale()
        Dim name As String = Unique("LN_ML_")
        Assert.True(CsMleaderStyle.CreateMlTextStyle(name, Db.Textstyle, 0.5))
        Using tr As Transaction = Db.TransactionManager.StartTransaction()
            ' The style is found by name in the drawing's multileader style dictionary, opened
            ' read-only.
            Dim dict As DBDictionary = tr.GetObject(Db.MLeaderStyleDictionaryId, OpenMode.ForRead)
            Dim st As MLeaderStyle = tr.GetObject(dict.GetAt(name), OpenMode.ForRead)
            Assert.Equal(25.0, st.ArrowSize)
            Assert.Equal(50.0, st.TextHeight)
            Assert.Equal(50.0, st.DoglegLength)
            tr.Commit()
        End Using
    End Sub

    <Fact>
    Public Sub LayerStateSavedAsIsolationStateAndRestoredOnlyOutsideModelSpace()
        ' Save, list and restore run in a host job; the listing must show the state saved under
        ' the isolation name.
        Dim output As String = RunJob("SSAVELAYISO" & vbLf & "SSLISTLSM" & vbLf & "SSRESTORELAYISO" & vbLf)
        Assert.DoesNotContain("; error", output)
        Assert.Contains("LayerState Name : " & CsLayerManager.LAYISO_STATE_NAME, output)

        ' Restore: the state saved under SS_LAYISOL_STATE comes back when a layout is current.
        Dim layer As String = Unique("LN_ISO_")
        CsLayers.CreateLayer(layer, 1, False)
        ' Saved while the layer is on, which is then turned off so the restore has something to
        ' change.
        CsLayerManager.SaveLayerState(CsLayerManager.LAYISO_STATE_NAME)
        CsLayers.LayerOnOff(layer, False, False)
        ' TILEMODE 0 makes a layout current; the previous value is put back in Finally.
        Dim tile As Object = Core.Application.GetSystemVariable("TILEMODE")
        Try
            Core.Application.SetSystemVariable("TILEMODE", 0)
            Call New CsLayerManager().CmdRestoreLSM()
        Finally
            Core.Application.SetSystemVariable("TILEMODE", tile)
        End Try
        Assert.True(CsLayers.LstLayers(False, False).Cast(Of LayerItem)().Single(Function(l) l.LayerName = layer).LayerOn)
    End Sub

    <Fact>
    Public Sub LayerStateSavedAgainTakesTheCurrentSettings()
        Dim layer As String = Unique("LN_LS_")
        Dim state As String = Unique("LN_STATE_")
        CsLayers.CreateLayer(layer, 1, False)
        CsLayers.LayerOnOff(layer, False, False)
        ' Saved with the layer off, then saved again under the same name with it on; the second
        ' save replaces the first, so the restore turns the layer back on.
        CsLayerManager.SaveLayerState(state)
        CsLayers.LayerOnOff(layer, True, False)
        CsLayerManager.SaveLayerState(state)
        CsLayers.LayerOnOff(layer, False, False)
        CsLayerManager.RestoreLayerState(state, ObjectId.Null)
        Assert.True(CsLayers.LstLayers(False, False).Cast(Of LayerItem)().Single(Function(l) l.LayerName = layer).LayerOn)
        ' The overload with a mask, as the drawing cleaner saves its last state.
        CsLayers.LayerOnOff(layer, False, False)
        ' Saved with the On mask while the layer is off; after it is turned on, the restore turns
        ' it off again.
        CsLayerManager.SaveLayerState(state, LayerStateMasks.On)
        CsLayers.LayerOnOff(layer, True, False)
        CsLayerManager.RestoreLayerState(state, ObjectId.Null)
        Assert.False(CsLayers.LstLayers(False, False).Cast(Of LayerItem)().Single(Function(l) l.LayerName = layer).LayerOn)
    End Sub

    <Fact>
    Public Sub SubBlkMovesTheDefinitionToLayerZeroByBlock()
        Dim refPoint As String = "SSRefPoint"
        Using tr As Transaction = Db.TransactionManager.StartTransaction()
            Dim bt As BlockTable = tr.GetObject(Db.BlockTableId, OpenMode.ForRead)
            ' SSRefPoint and SSYM_REFPOINTS may already exist from other tests in the shared
            ' drawing, so each is created only when missing.
            If Not bt.Has(refPoint) Then AddBlock(Db, refPoint, New Circle(Point3d.Origin, Vector3d.ZAxis, 1))
            tr.Commit()
        End Using
        If Not CsLayers.ExistLayer("SSYM_REFPOINTS") Then CsLayers.CreateLayer("SSYM_REFPOINTS", 7, False)
        Dim name As String = Unique("LN_SUB_")
        Dim line As New Line(Point3d.Origin, New Point3d(5, 0, 0))
        ' Colour 1 on the line makes the change to ByBlock, index 0, visible.
        line.ColorIndex = 1
        Dim nested As BlockReference
        Using tr As Transaction = Db.TransactionManager.StartTransaction()
            ' The nested reference uses SSRefPoint, whose references go to SSYM_REFPOINTS rather
            ' than to layer 0.
            nested = New BlockReference(New Point3d(2, 0, 0), CType(tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)(refPoint))
            tr.Commit()
        End Using
        Dim def As ObjectId = AddBlock(Db, name, line, nested)
        Dim ref As ObjectId = AddToModel(Db, New BlockReference(New Point3d(40, 40, 0), def))
        ' The placed reference's handle answers the selection prompt.
        Answer(ref.Handle.ToString())

        Call New CsBlocks().GetBlkSubEnt()

        Using tr As Transaction = Db.TransactionManager.StartTransaction()
            ' line and nested keep the ObjectIds they got when AddBlock appended them, so they can
            ' be reopened here.
            Dim l As Line = tr.GetObject(line.ObjectId, OpenMode.ForRead)
            Assert.Equal("0", l.Layer)
            Assert.Equal(0, CInt(l.ColorIndex))
            Dim n As BlockReference = tr.GetObject(nested.ObjectId, OpenMode.ForRead)
            Assert.Equal("SSYM_REFPOINTS", n.Layer)
            tr.Commit()
        End Using
    End Sub

    <Fact>
    Public Sub ZoomCenterCentresTheViewAndNamedViewIsCreated()
        Call CsZoom.ZoomCenter()
        Dim v As ViewTableRecord = Core.Application.DocumentManager.MdiActiveDocument.Editor.GetCurrentView()
        ' After ZoomCenter, the view centre is expected at 5,5.
        Assert.Equal(5.0, v.CenterPoint.X, 6)
        Assert.Equal(5.0, v.CenterPoint.Y, 6)
        ' SSBLKJIG takes 50,60,0 as its point, and the listing that follows must show a block
        ' placed there.
        Dim output As String = RunJob("SSZoomExtents" & vbLf & "SSZoomWindow" & vbLf & "SSCreateNamedView" & vbLf & "SSBLKJIG" & vbLf & "50,60,0" & vbLf & "SSLSTBLOCKS" & vbLf)
        Assert.DoesNotContain("; error", output)
        Assert.Contains("Bloc Position : (50,60,0", output)
    End Sub
End Class
