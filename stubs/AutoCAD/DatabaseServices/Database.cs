// Stands in for AutoCAD: the drawing database (in memory; files in the stand-in's own text format).
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using Autodesk.AutoCAD.Colors;
using Autodesk.AutoCAD.Geometry;
using Autodesk.AutoCAD.Runtime;

namespace Autodesk.AutoCAD.DatabaseServices
{
    public enum UnitsValue
    {
        Undefined = 0, Inches = 1, Feet = 2, Miles = 3, Millimeters = 4, Centimeters = 5, Meters = 6, Kilometers = 7,
        MicroInches = 8, Mils = 9, Yards = 10, Angstroms = 11, Nanometers = 12, Microns = 13, Decimeters = 14,
        Dekameters = 15, Hectometers = 16, Gigameters = 17, Astronomical = 18, LightYears = 19, Parsecs = 20
    }
    public static class UnitsConverter
    {
        // Length of one unit in metres, indexed by UnitsValue.
        static readonly double[] metres = { 1, 0.0254, 0.3048, 1609.344, 0.001, 0.01, 1, 1000, 2.54e-8, 2.54e-5, 0.9144, 1e-10, 1e-9, 1e-6, 0.1, 10, 100, 1e9, 1.495978707e11, 9.4607304725808e15, 3.0856775814913673e16 };
        /// <summary>How many 'to' units make one 'from' unit (Millimeters to Meters gives 0.001).</summary>
        public static double GetConversionFactor(UnitsValue from, UnitsValue to)
            => from == UnitsValue.Undefined || to == UnitsValue.Undefined ? 1.0 : metres[(int)from] / metres[(int)to];
    }
    public enum DwgVersion { Current = 33, Newest = 33, AC1015 = 23, AC1018 = 25, AC1021 = 27, AC1024 = 29, AC1027 = 31, AC1032 = 33, MC0To0 = 0 }
    public enum FileOpenMode { OpenForReadAndReadShare = 1, OpenForReadAndWriteNoShare = 2, OpenForReadAndAllShare = 3, OpenTryForReadShare = 4, OpenForReadAndWriteShare = 5 }
    public enum MeasurementValue { English = 0, Metric = 1 }
    public enum FindFileHint { Default = 0, FontFile = 1, CompiledShapeFile = 2, TrueTypeFontFile = 3, EmbeddedImageFile = 4, XRefDrawing = 5, PatternFile = 6, ArxApplication = 7, FontMapFile = 8, UnderlayFile = 9 }
    public enum SaveType { Unknown = 0, R12 = 1, R13 = 2, R14 = 3, Dwg = 4, Dxf = 5 }

    public class Database : IDisposable
    {
        internal readonly Dictionary<long, DBObject> objects = new Dictionary<long, DBObject>();
        internal long nextHandle = 1;
        readonly TransactionManager tm;
        internal ObjectId blockTable, layerTable, linetypeTable, textStyleTable, dimStyleTable, regAppTable, viewportTable, viewTable, ucsTable, namedDict;
        internal Header header = new Header();

        /// <summary>Header variables saved with the drawing.</summary>
        internal class Header
        {
            public ObjectId Clayer, Celtype, Textstyle, Dimstyle, CMLeaderStyle, CurrentSpace;
            public Color Cecolor = Color.FromColorIndex(ColorMethod.ByLayer, 256);
            public UnitsValue Insunits = UnitsValue.Millimeters;
            public double Ltscale = 1, Celtscale = 1, Pdsize = 0, Textsize = 2.5, Dimscale = 1, Elevation = 0, Angbase = 0, Thickness = 0, Psltscale = 1;
            public int Pdmode = 0, Lunits = 2, Luprec = 4, Aunits = 0, Auprec = 0, Measurement = 1;
            public bool TileMode = true, Mirrtext = false, Orthomode = false, Fillmode = true, Qtextmode = false, Angdir = false, Ltgen = true;
            public Point3d Limmin3 = new Point3d(0, 0, 0), Limmax3 = new Point3d(420, 297, 0), Extmin = new Point3d(0, 0, 0), Extmax = new Point3d(0, 0, 0), Insbase = Point3d.Origin, Ucsorg = Point3d.Origin;
            public Vector3d Ucsxdir = Vector3d.XAxis, Ucsydir = Vector3d.YAxis;
            public LineWeight Celweight = LineWeight.ByLayer;
            public int Lwdisplay = 0;
            public Dictionary<string, string> Summary = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
        }

        public Database() : this(true, false) { }
        /// <summary>
        /// noDocument is ignored in this stub. AutoCAD uses it to decide whether the new database
        /// is tied to the current document.
        /// </summary>
        public Database(bool buildDefaultDrawing, bool noDocument)
        {
            tm = new TransactionManager(this);
            if (buildDefaultDrawing) BuildDefault();
        }

        internal void BuildDefault()
        {
            blockTable = MakeRoot(new BlockTable());
            layerTable = MakeRoot(new LayerTable());
            linetypeTable = MakeRoot(new LinetypeTable());
            textStyleTable = MakeRoot(new TextStyleTable());
            dimStyleTable = MakeRoot(new DimStyleTable());
            regAppTable = MakeRoot(new RegAppTable());
            viewportTable = MakeRoot(new ViewportTable());
            viewTable = MakeRoot(new ViewTable());
            ucsTable = MakeRoot(new UcsTable());
            namedDict = MakeRoot(new DBDictionary());
            var ms = AddRecord(blockTable, new BlockTableRecord { name = BlockTableRecord.ModelSpace });
            var ps = AddRecord(blockTable, new BlockTableRecord { name = BlockTableRecord.PaperSpace });
            var cont = AddRecord(linetypeTable, new LinetypeTableRecord { name = "Continuous", AsciiDescription = "Solid line" });
            AddRecord(linetypeTable, new LinetypeTableRecord { name = "ByBlock" });
            AddRecord(linetypeTable, new LinetypeTableRecord { name = "ByLayer" });
            var l0 = AddRecord(layerTable, new LayerTableRecord { name = "0", LinetypeObjectId = cont });
            var st = AddRecord(textStyleTable, new TextStyleTableRecord { name = "Standard", FileName = "arial.ttf" });
            var ds = AddRecord(dimStyleTable, new DimStyleTableRecord { name = "ISO-25" });
            AddRecord(regAppTable, new RegAppTableRecord { name = "ACAD" });
            AddRecord(viewportTable, new ViewportTableRecord { name = "*Active" });
            header.Clayer = l0; header.Celtype = ((SymbolTable)linetypeTable.Obj).Find("ByLayer"); header.Textstyle = st; header.Dimstyle = ds;
            header.CurrentSpace = ms;
            var nod = (DBDictionary)namedDict.Obj;
            var layouts = new DBDictionary(); AddObject(layouts, namedDict); nod.entries.Add(new DBDictionaryEntry("ACAD_LAYOUT", layouts.ObjectId));
            var groups = new DBDictionary(); AddObject(groups, namedDict); nod.entries.Add(new DBDictionaryEntry("ACAD_GROUP", groups.ObjectId));
            var mls = new DBDictionary(); AddObject(mls, namedDict); nod.entries.Add(new DBDictionaryEntry("ACAD_MLEADERSTYLE", mls.ObjectId));
            var std = new MLeaderStyle { TextStyleId = st }; AddObject(std, mls.ObjectId); mls.entries.Add(new DBDictionaryEntry("Standard", std.ObjectId));
            header.CMLeaderStyle = std.ObjectId;
            var model = new Layout { LayoutName = "Model", TabOrder = 0, blockRecord = ms }; AddObject(model, layouts.ObjectId); layouts.entries.Add(new DBDictionaryEntry("Model", model.ObjectId));
            ((BlockTableRecord)ms.Obj).LayoutId = model.ObjectId;
            var l1 = new Layout { LayoutName = "Layout1", TabOrder = 1, blockRecord = ps }; AddObject(l1, layouts.ObjectId); layouts.entries.Add(new DBDictionaryEntry("Layout1", l1.ObjectId));
            ((BlockTableRecord)ps.Obj).LayoutId = l1.ObjectId;
            nod.entries.Sort((a, b) => string.Compare(a.Key, b.Key, StringComparison.OrdinalIgnoreCase));
            foreach (var o in objects.Values) o.isNew = false;
        }
        ObjectId MakeRoot(DBObject o) { AddObject(o, ObjectId.Null); return o.ObjectId; }
        ObjectId AddRecord(ObjectId table, SymbolTableRecord r)
        {
            AddObject(r, table); ((SymbolTable)table.Obj).records.Add(r.ObjectId); return r.ObjectId;
        }

        internal void AddObject(DBObject o, ObjectId owner)
        {
            if (o.database != null) throw new Runtime.Exception(ErrorStatus.AlreadyInDb);
            o.database = this; o.ownerId = owner; o.erased = false;
            if (o.handle.Value == 0 || objects.ContainsKey(o.handle.Value)) o.handle = new Handle(nextHandle++);
            else if (o.handle.Value >= nextHandle) nextHandle = o.handle.Value + 1;
            objects[o.handle.Value] = o;
            o.openMode = OpenMode.ForWrite; o.isNew = true;
            tm.TopTransaction?.TrackNew(o);
            o.OnAdded();
            ObjectAppended?.Invoke(this, new ObjectEventArgs(o));
        }
        internal void RemoveObject(DBObject o)
        {
            objects.Remove(o.handle.Value);
            if (o.ownerId.Obj is BlockTableRecord b) b.RemoveEntity(o.ObjectId);
            if (o.ownerId.Obj is SymbolTable t) t.records.Remove(o.ObjectId);
            if (o.ownerId.Obj is DBDictionary d) d.RemoveEntry(o.ObjectId);
            o.database = null;
        }
        internal IEnumerable<DBObject> AllObjects() => objects.Values.ToList();
        internal void RaiseOpenedForModify(DBObject o) { ObjectOpenedForModify?.Invoke(this, new ObjectEventArgs(o)); ObjectModified?.Invoke(this, new ObjectEventArgs(o)); }
        internal void RaiseErased(DBObject o, bool e) => ObjectErased?.Invoke(this, new ObjectErasedEventArgs(o, e));
        internal bool RegAppExists(string app) => ((SymbolTable)regAppTable.Obj).Has(app);

        public event ObjectEventHandler ObjectAppended;
        public event ObjectEventHandler ObjectModified;
        public event ObjectEventHandler ObjectOpenedForModify;
        public event ObjectErasedEventHandler ObjectErased;
        public event EventHandler BeginSave;
        public event EventHandler SaveComplete;
        public event EventHandler DatabaseToBeDestroyed;

        public TransactionManager TransactionManager => tm;
        public ObjectId BlockTableId => blockTable;
        public ObjectId LayerTableId => layerTable;
        public ObjectId LinetypeTableId => linetypeTable;
        public ObjectId TextStyleTableId => textStyleTable;
        public ObjectId DimStyleTableId => dimStyleTable;
        public ObjectId RegAppTableId => regAppTable;
        public ObjectId ViewportTableId => viewportTable;
        public ObjectId ViewTableId => viewTable;
        public ObjectId UcsTableId => ucsTable;
        public ObjectId NamedObjectsDictionaryId => namedDict;
        ObjectId NodEntry(string key) { var d = (DBDictionary)namedDict.Obj; return d.Contains(key) ? d.GetAt(key) : ObjectId.Null; }
        internal ObjectId EnsureNodEntry(string key)
        {
            var d = (DBDictionary)namedDict.Obj; if (d.Contains(key)) return d.GetAt(key);
            var n = new DBDictionary(); AddObject(n, namedDict); d.entries.Add(new DBDictionaryEntry(key, n.ObjectId));
            d.entries.Sort((a, b) => string.Compare(a.Key, b.Key, StringComparison.OrdinalIgnoreCase)); return n.ObjectId;
        }
        public ObjectId LayoutDictionaryId => NodEntry("ACAD_LAYOUT");
        public ObjectId GroupDictionaryId => NodEntry("ACAD_GROUP");
        public ObjectId MLeaderStyleDictionaryId => NodEntry("ACAD_MLEADERSTYLE");
        public ObjectId MLStyleDictionaryId => EnsureNodEntry("ACAD_MLINESTYLE");
        public ObjectId TableStyleDictionaryId => EnsureNodEntry("ACAD_TABLESTYLE");
        public ObjectId PlotSettingsDictionaryId => EnsureNodEntry("ACAD_PLOTSETTINGS");
        public ObjectId ColorDictionaryId => EnsureNodEntry("ACAD_COLOR");
        public ObjectId MaterialDictionaryId => EnsureNodEntry("ACAD_MATERIAL");
        public ObjectId VisualStyleDictionaryId => EnsureNodEntry("ACAD_VISUALSTYLE");
        public ObjectId ScaleListDictionaryId => EnsureNodEntry("ACAD_SCALELIST");
        public ObjectId CurrentSpaceId => header.CurrentSpace;
        public ObjectId ModelSpaceId => ((SymbolTable)blockTable.Obj).Find(BlockTableRecord.ModelSpace);
        /// <summary>
        /// Always null in this stub. AutoCAD returns the paper-space viewport of the current
        /// layout.
        /// </summary>
        public ObjectId PaperSpaceVportId => ObjectId.Null;
        public ObjectId CurrentViewportTableRecordId => ((SymbolTable)viewportTable.Obj).Find("*Active");
        public ObjectId LayerZero => ((SymbolTable)layerTable.Obj).Find("0");
        public ObjectId ContinuousLinetype => ((SymbolTable)linetypeTable.Obj).Find("Continuous");
        public ObjectId ByLayerLinetype => ((SymbolTable)linetypeTable.Obj).Find("ByLayer");
        public ObjectId ByBlockLinetype => ((SymbolTable)linetypeTable.Obj).Find("ByBlock");

        public ObjectId Clayer { get => header.Clayer; set { if (value.Obj is LayerTableRecord l && l.frozen) throw new Runtime.Exception(ErrorStatus.InvalidLayer); header.Clayer = value; } }
        public ObjectId Celtype { get => header.Celtype; set => header.Celtype = value; }
        public ObjectId Textstyle { get => header.Textstyle; set => header.Textstyle = value; }
        public ObjectId Dimstyle { get => header.Dimstyle; set => header.Dimstyle = value; }
        public ObjectId MLeaderstyle { get => header.CMLeaderStyle; set => header.CMLeaderStyle = value; }
        public Color Cecolor { get => header.Cecolor; set => header.Cecolor = value; }
        public LineWeight Celweight { get => header.Celweight; set => header.Celweight = value; }
        public double Celtscale { get => header.Celtscale; set => header.Celtscale = value; }
        public UnitsValue Insunits { get => header.Insunits; set => header.Insunits = value; }
        public double Ltscale { get => header.Ltscale; set => header.Ltscale = value; }
        public double Psltscale { get => header.Psltscale; set => header.Psltscale = value; }
        public double Pdsize { get => header.Pdsize; set => header.Pdsize = value; }
        public int Pdmode { get => header.Pdmode; set => header.Pdmode = value; }
        public double Textsize { get => header.Textsize; set => header.Textsize = value; }
        public double Dimscale { get => header.Dimscale; set => header.Dimscale = value; }
        public double Elevation { get => header.Elevation; set => header.Elevation = value; }
        public double Thickness { get => header.Thickness; set => header.Thickness = value; }
        public double Angbase { get => header.Angbase; set => header.Angbase = value; }
        public bool Angdir { get => header.Angdir; set => header.Angdir = value; }
        public int Lunits { get => header.Lunits; set => header.Lunits = value; }
        public int Luprec { get => header.Luprec; set => header.Luprec = value; }
        public int Aunits { get => header.Aunits; set => header.Aunits = value; }
        public int Auprec { get => header.Auprec; set => header.Auprec = value; }
        public MeasurementValue Measurement { get => (MeasurementValue)header.Measurement; set => header.Measurement = (int)value; }
        public bool TileMode { get => header.TileMode; set { header.TileMode = value; header.CurrentSpace = ((SymbolTable)blockTable.Obj).Find(value ? BlockTableRecord.ModelSpace : BlockTableRecord.PaperSpace); } }
        public bool Mirrtext { get => header.Mirrtext; set => header.Mirrtext = value; }
        public bool Orthomode { get => header.Orthomode; set => header.Orthomode = value; }
        public bool Fillmode { get => header.Fillmode; set => header.Fillmode = value; }
        public bool Qtextmode { get => header.Qtextmode; set => header.Qtextmode = value; }
        public bool LineWeightDisplay { get => header.Lwdisplay != 0; set => header.Lwdisplay = value ? 1 : 0; }
        public Point2d Limmin { get => new Point2d(header.Limmin3.X, header.Limmin3.Y); set => header.Limmin3 = new Point3d(value.X, value.Y, 0); }
        public Point2d Limmax { get => new Point2d(header.Limmax3.X, header.Limmax3.Y); set => header.Limmax3 = new Point3d(value.X, value.Y, 0); }
        public Point3d Insbase { get => header.Insbase; set => header.Insbase = value; }
        public Point3d Ucsorg => header.Ucsorg;
        public Point3d Pucsorg => Point3d.Origin;
        public Vector3d Pucsxdir => Vector3d.XAxis;
        public Vector3d Pucsydir => Vector3d.YAxis;
        public System.Drawing.Bitmap ThumbnailBitmap { get; set; }
        public LayerStateManager LayerStateManager => new LayerStateManager(this);
        public Vector3d Ucsxdir => header.Ucsxdir;
        public Vector3d Ucsydir => header.Ucsydir;
        /// <summary>
        /// In this stub, every read rebuilds the extents from the bounds of model-space entities
        /// only. In AutoCAD, EXTMIN and EXTMAX are stored header values that change only when
        /// extents are updated.
        /// </summary>
        public Point3d Extmin { get { UpdateExt(); return header.Extmin; } }
        public Point3d Extmax { get { UpdateExt(); return header.Extmax; } }
        /// <summary>
        /// Paper-space extents simply return the model-space extents in this stub. AutoCAD keeps
        /// separate PEXTMIN and PEXTMAX values.
        /// </summary>
        public Point3d Pextmin => Extmin;
        public Point3d Pextmax => Extmax;
        public void UpdateExt(bool best = true)
        {
            Extents3d? e = null;
            var ms = ModelSpaceId.Obj as BlockTableRecord; if (ms == null) return;
            foreach (var ent in ms.Entities) { var g = ent.BoundsOrNull(); if (g.HasValue) { if (e.HasValue) { var x = e.Value; x.AddExtents(g.Value); e = x; } else e = g; } }
            if (e.HasValue) { header.Extmin = e.Value.MinPoint; header.Extmax = e.Value.MaxPoint; }
        }
        void UpdateExt() => UpdateExt(true);
        public DatabaseSummaryInfo SummaryInfo { get => new DatabaseSummaryInfo(header.Summary); set => header.Summary = new Dictionary<string, string>(value.Items, StringComparer.OrdinalIgnoreCase); }

        public string Filename { get; internal set; } = "";
        public string OriginalFileName { get; internal set; } = "";
        /// <summary>
        /// Both version properties are fixed at Current in this stub. AutoCAD reports the version
        /// the file was read from or last saved as.
        /// </summary>
        public DwgVersion OriginalFileVersion => DwgVersion.Current;
        public DwgVersion LastSavedAsVersion => DwgVersion.Current;
        public bool IsBeingDestroyed => false;
        public bool Retain { get; set; } = true;
        public int ApproxNumObjects => objects.Count;
        public bool HasDocument => ApplicationServices.Core.Application.DocumentManager.GetDocument(this) != null;
        public object AcadDatabase => null;
        public object XrefEditEnabled => false;
        public bool IsPartiallyOpened => false;
        public DateTime Tdcreate { get; internal set; } = DateTime.Now;
        public DateTime Tdupdate { get; internal set; } = DateTime.Now;
        public bool DisableUndoRecording(bool d) => true;
        public Matrix3d BlockTransform => Matrix3d.Identity;
        public double Cannoscale => 1;

        public ObjectId GetObjectId(bool createIfNotFound, Handle h, int reserved)
        {
            if (objects.TryGetValue(h.Value, out var o)) return o.ObjectId;
            throw new Runtime.Exception(ErrorStatus.UnknownHandle);
        }
        public bool TryGetObjectId(Handle h, out ObjectId id)
        {
            id = objects.TryGetValue(h.Value, out var o) ? o.ObjectId : ObjectId.Null;
            return !id.IsNull;
        }

        public void ReadDwgFile(string fileName, FileOpenMode mode, bool allowCPConversion, string password) => ReadDwgFile(fileName);
        public void ReadDwgFile(string fileName, FileShare share, bool allowCPConversion, string password) => ReadDwgFile(fileName);
        internal void ReadDwgFile(string fileName)
        {
            if (!File.Exists(fileName)) throw new Runtime.Exception(ErrorStatus.FileNotFound, "eFileNotFound");
            objects.Clear(); nextHandle = 1;
            DwgText.Read(this, fileName);
            Filename = fileName; OriginalFileName = fileName;
        }
        /// <summary>
        /// Has an empty body in this stub. In AutoCAD, CloseInput loads all objects and releases
        /// the input file.
        /// </summary>
        public void CloseInput(bool closeInput) { }
        public void SaveAs(string fileName, DwgVersion version) => SaveAs(fileName, true, version, null);
        public void SaveAs(string fileName, bool bBakAndRename, DwgVersion version, object security)
        {
            BeginSave?.Invoke(this, EventArgs.Empty);
            header.Summary["LastSavedBy"] = Environment.UserName;
            Tdupdate = DateTime.Now;
            DwgText.Write(this, fileName);
            Filename = fileName;
            SaveComplete?.Invoke(this, EventArgs.Empty);
        }
        public void Save() { if (string.IsNullOrEmpty(Filename)) throw new Runtime.Exception(ErrorStatus.InvalidInput); SaveAs(Filename, DwgVersion.Current); }
        /// <summary>
        /// DxfOut and DxfIn use the same text format as SaveAs and ReadDwgFile, and they ignore
        /// precision and the log file. AutoCAD writes and reads DXF.
        /// </summary>
        public void DxfOut(string fileName, int precision, DwgVersion v) => SaveAs(fileName, v);
        public void DxfIn(string fileName, string log) => ReadDwgFile(fileName);

        /// <summary>Deep-clones objects of another (or this) database into owner here.</summary>
        public void WblockCloneObjects(ObjectIdCollection ids, ObjectId owner, IdMapping mapping, DuplicateRecordCloning cloning, bool deferTranslation)
            => Cloner.CloneObjects(ids, owner, mapping, cloning);
        public void DeepCloneObjects(ObjectIdCollection ids, ObjectId owner, IdMapping mapping, bool deferTranslation)
            => Cloner.CloneObjects(ids, owner, mapping, DuplicateRecordCloning.Ignore);
        public ObjectId Insert(string blockName, Database source, bool preserveSourceDatabase)
            => Cloner.InsertAsBlock(this, blockName, source, null);
        public ObjectId Insert(string sourceBlockName, string destinationBlockName, Database source, bool preserveSourceDatabase)
            => Cloner.InsertAsBlock(this, destinationBlockName, source, sourceBlockName);
        public void Insert(Matrix3d transform, Database source, bool preserveSourceDatabase)
            => Cloner.InsertModelSpace(this, transform, source);
        public Database Wblock() => Cloner.WblockAll(this);
        public Database Wblock(ObjectId blockId) => Cloner.WblockBlock(this, blockId);
        public Database Wblock(ObjectIdCollection ids, Point3d basePoint) => Cloner.WblockIds(this, ids, basePoint);
        public void Wblock(Database target, ObjectIdCollection ids, Point3d basePoint, DuplicateRecordCloning cloning) => Cloner.WblockInto(this, target, ids, basePoint);
        public void Purge(ObjectIdCollection ids) => Purger.Purge(this, ids);
        public void Purge(ObjectIdGraph graph) { }
        /// <summary>
        /// Audit does nothing in this stub. AutoCAD checks the database and, when fix is true,
        /// repairs the errors it finds.
        /// </summary>
        public void Audit(bool fix, bool echo) { }
        /// <summary>
        /// ResolveXrefs and ReloadXrefs have empty bodies in this stub. In AutoCAD, they resolve
        /// and reload external references from their files.
        /// </summary>
        public void ResolveXrefs(bool useThreadEngine, bool newXrefsOnly) { }
        /// <summary>
        /// This stub copies the file's contents into a block at attach time and only flags the
        /// block as an xref. In AutoCAD, an xref block is filled from the referenced file and is
        /// not stored as part of the host drawing.
        /// </summary>
        public ObjectId AttachXref(string fileName, string blockName)
        {
            var db = new Database(false, true); db.ReadDwgFile(fileName);
            var id = Cloner.InsertAsBlock(this, blockName, db, null);
            var b = (BlockTableRecord)id.Obj; b.IsFromExternalReference = true; b.PathName = fileName; return id;
        }
        public ObjectId OverlayXref(string fileName, string blockName) { var id = AttachXref(fileName, blockName); ((BlockTableRecord)id.Obj).IsFromOverlayReference = true; return id; }
        public void DetachXref(ObjectId id) { id.Obj.erased = true; }
        /// <summary>
        /// Binding only clears the xref flag in this stub. AutoCAD brings the xref's symbol table
        /// records into the host, with prefixed names or merged names depending on insertBind.
        /// </summary>
        public void BindXrefs(ObjectIdCollection ids, bool insertBind) { foreach (ObjectId id in ids) ((BlockTableRecord)id.Obj).IsFromExternalReference = false; }
        public void ReloadXrefs(ObjectIdCollection ids) { }
        public void UnloadXrefs(ObjectIdCollection ids) { foreach (ObjectId id in ids) ((BlockTableRecord)id.Obj).IsUnloaded = true; }
        /// <summary>
        /// includeGhosts is ignored in this stub.
        /// </summary>
        public XrefGraph GetHostDwgXrefGraph(bool includeGhosts) => new XrefGraph(this);

        /// <summary>Loads a linetype definition from a .lin file found on the support path.</summary>
        public void LoadLineTypeFile(string ltypeName, string fileName)
        {
            string path = HostApplicationServices.Current.FindFile(fileName, this, FindFileHint.Default);
            var lines = File.ReadAllLines(path);
            var table = (LinetypeTable)linetypeTable.Obj;
            bool any = false;
            for (int i = 0; i < lines.Length; i++)
            {
                var l = lines[i].Trim();
                if (!l.StartsWith("*")) continue;
                int comma = l.IndexOf(','); string name = (comma < 0 ? l.Substring(1) : l.Substring(1, comma - 1)).Trim();
                if (!Matches(name, ltypeName)) continue;
                string desc = comma < 0 ? "" : l.Substring(comma + 1).Trim();
                string pattern = i + 1 < lines.Length ? lines[i + 1].Trim() : "A";
                if (table.Has(name)) { if (ltypeName != "*") throw new Runtime.Exception(ErrorStatus.DuplicateRecordName); continue; }
                var r = new LinetypeTableRecord { name = name, AsciiDescription = desc };
                foreach (var part in pattern.Split(',').Skip(1))
                {
                    var p = part.Trim(); if (p.StartsWith("[")) continue;
                    if (double.TryParse(p, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out var d)) r.dashes.Add(d);
                }
                r.PatternLength = r.dashes.Sum(Math.Abs);
                AddObject(r, linetypeTable); table.records.Add(r.ObjectId); any = true;
            }
            if (!any) throw new Runtime.Exception(ErrorStatus.UndefinedLineType, "eUndefinedLineType");
        }
        static bool Matches(string name, string pattern) => pattern == "*" || ApplicationServices.Core.Wildcard.Match(name, pattern);

        public void Dispose() { DatabaseToBeDestroyed?.Invoke(this, EventArgs.Empty); }
        /// <summary>
        /// The record passed in is discarded in this stub. AutoCAD copies its dimension settings
        /// into the database's current dimension variables.
        /// </summary>
        public void SetDimstyleData(DimStyleTableRecord r) { }
        /// <summary>
        /// Returns the current dimension style's own record in this stub. AutoCAD returns a new
        /// record, outside the database, that is filled from the current dimension variables.
        /// </summary>
        public DimStyleTableRecord GetDimstyleData() => (DimStyleTableRecord)header.Dimstyle.Obj;
        public override string ToString() => Filename;
    }

    public class DatabaseSummaryInfo
    {
        internal readonly Dictionary<string, string> Items;
        internal DatabaseSummaryInfo(Dictionary<string, string> d) { Items = new Dictionary<string, string>(d, StringComparer.OrdinalIgnoreCase); }
        string G(string k) => Items.TryGetValue(k, out var v) ? v : "";
        public string Title => G("Title");
        public string Subject => G("Subject");
        public string Author => G("Author");
        public string Keywords => G("Keywords");
        public string Comments => G("Comments");
        public string LastSavedBy => G("LastSavedBy");
        public string RevisionNumber => G("RevisionNumber");
        public System.Collections.IDictionaryEnumerator CustomProperties => Items.Where(kv => kv.Key.StartsWith("$")).ToDictionary(kv => kv.Key.Substring(1), kv => kv.Value).GetEnumerator() as System.Collections.IDictionaryEnumerator;
    }

    public class DatabaseSummaryInfoBuilder
    {
        readonly Dictionary<string, string> items;
        public DatabaseSummaryInfoBuilder() { items = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase); }
        public DatabaseSummaryInfoBuilder(DatabaseSummaryInfo i) { items = new Dictionary<string, string>(i.Items, StringComparer.OrdinalIgnoreCase); }
        public string Title { get => G("Title"); set => items["Title"] = value; }
        public string Subject { get => G("Subject"); set => items["Subject"] = value; }
        public string Author { get => G("Author"); set => items["Author"] = value; }
        public string Keywords { get => G("Keywords"); set => items["Keywords"] = value; }
        public string Comments { get => G("Comments"); set => items["Comments"] = value; }
        public System.Collections.IDictionary CustomPropertyTable => new CustomTable(items);
        string G(string k) => items.TryGetValue(k, out var v) ? v : "";
        public DatabaseSummaryInfo ToDatabaseSummaryInfo() => new DatabaseSummaryInfo(items);
        class CustomTable : System.Collections.Hashtable
        {
            readonly Dictionary<string, string> items;
            public CustomTable(Dictionary<string, string> i) { items = i; foreach (var kv in i) if (kv.Key.StartsWith("$")) base[kv.Key.Substring(1)] = kv.Value; }
            public override void Add(object key, object value) { base.Add(key, value); items["$" + key] = Convert.ToString(value); }
            public override object this[object key] { get => base[key]; set { base[key] = value; items["$" + key] = Convert.ToString(value); } }
        }
    }

    public class XrefGraph
    {
        readonly List<XrefGraphNode> nodes = new List<XrefGraphNode>();
        internal XrefGraph(Database db)
        {
            nodes.Add(new XrefGraphNode(Path.GetFileNameWithoutExtension(db.Filename), ObjectId.Null, db, XrefStatus.NotAnXref));
            foreach (var b in db.AllObjects().OfType<BlockTableRecord>())
                if (!b.erased && b.IsFromExternalReference) nodes.Add(new XrefGraphNode(b.Name, b.ObjectId, db, b.IsUnloaded ? XrefStatus.Unloaded : XrefStatus.Resolved));
        }
        public int NumNodes => nodes.Count;
        public XrefGraphNode GetXrefNode(int i) => nodes[i];
        public XrefGraphNode RootNode => nodes[0];
        public XrefGraphNode HostDrawing => nodes[0];
        public bool IsEmpty => nodes.Count <= 1;
    }

    public class XrefGraphNode
    {
        internal XrefGraphNode(string name, ObjectId id, Database db, XrefStatus st) { Name = name; BlockTableRecordId = id; Database = db; XrefStatus = st; }
        public string Name { get; }
        public ObjectId BlockTableRecordId { get; }
        public Database Database { get; }
        public XrefStatus XrefStatus { get; }
        /// <summary>
        /// This stub records no links between nodes, so IsNested is false and NumIn and NumOut are
        /// zero. In AutoCAD's graph, the host node is linked to its xrefs.
        /// </summary>
        public bool IsNested => false;
        public int NumIn => 0;
        public int NumOut => 0;
    }

    public class ObjectIdGraph { }

    public abstract class HostApplicationServices
    {
        static Database working;
        public static Database WorkingDatabase
        {
            get => working ?? ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument?.Database;
            set => working = value;
        }
        public static HostApplicationServices Current { get; } = new StandInHostServices();
        public virtual string FindFile(string fileName, Database db, FindFileHint hint)
        {
            if (File.Exists(fileName)) return Path.GetFullPath(fileName);
            foreach (var dir in SupportFolders())
            {
                var p = Path.Combine(dir, Path.GetFileName(fileName.Replace('\\', Path.DirectorySeparatorChar)));
                if (File.Exists(p)) return p;
            }
            throw new Runtime.Exception(ErrorStatus.FileNotFound, "eFileNotFound");
        }
        internal static IEnumerable<string> SupportFolders()
        {
            var acad = Convert.ToString(ApplicationServices.Core.Application.TryGetSystemVariable("ACADPREFIX") ?? "");
            foreach (var d in acad.Split(';')) if (d.Length > 0 && Directory.Exists(d)) yield return d;
            var dwg = WorkingDatabase?.Filename; if (!string.IsNullOrEmpty(dwg)) { var d = Path.GetDirectoryName(Path.GetFullPath(dwg)); if (Directory.Exists(d)) yield return d; }
            yield return Path.GetDirectoryName(typeof(Database).Assembly.Location);
            yield return Directory.GetCurrentDirectory();
        }
        /// <summary>
        /// GetRemoteFile always returns null and UserBreak always returns false in this stub.
        /// AutoCAD fetches the remote file and reports whether the user asked to cancel.
        /// </summary>
        public string GetRemoteFile(Uri url, bool ignoreCache) => null;
        public bool UserBreak() => false;
        public bool IsURL(string s) => s.StartsWith("http", StringComparison.OrdinalIgnoreCase);
        public virtual string CompanyName => "";
        public virtual string Product => "";
        public virtual string Program => "acad";
        public virtual string MachineRegistryProductRootKey => @"Software\StandIn\R24.3";
        public virtual string UserRegistryProductRootKey => @"Software\StandIn\R24.3";
        public string LocalRootFolder => Path.GetTempPath();
        public string RoamableRootFolder => Path.GetTempPath();
        public string AllUsersRootFolder => Path.GetTempPath();
        public LayoutManager LayoutManager => LayoutManager.Current;
        public static Database WorkingDatabaseIsNull => working;
        public int ReleaseMajorVersion => 24;
        public int ReleaseMinorVersion => 3;
    }

    internal class StandInHostServices : HostApplicationServices { }
}
