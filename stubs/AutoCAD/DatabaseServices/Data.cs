// Stands in for AutoCAD: typed values, result buffers, dictionaries and Xrecords of the drawing database.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using Autodesk.AutoCAD.Runtime;

namespace Autodesk.AutoCAD.DatabaseServices
{
    public enum DxfCode : short
    {
        Invalid = -9999, XDictionary = -6, PReactors = -5, Operator = -4, XDataStart = -3, HeaderId = -2, FirstEntityId = -2, End = -1,
        Start = 0, Text = 1, XRefPath = 1, ShapeName = 2, BlockName = 2, AttributeTag = 2, SymbolTableName = 2, MstyleName = 2,
        SymbolTableRecordName = 2, AttributePrompt = 3, DimStyleName = 3, LinetypeProse = 3, TextFontFile = 3, Description = 3,
        DimPostString = 3, TextBigFontFile = 4, DimensionAlternativePrefixSuffix = 4, CLShapeName = 4, SymbolTableRecordComments = 4,
        Handle = 5, DimensionBlock = 5, LinetypeName = 6, DimBlk1 = 6, DimBlk2 = 7, TextStyleName = 7, LayerName = 8, CLShapeText = 9,
        XCoordinate = 10, YCoordinate = 20, ZCoordinate = 30, Elevation = 38, Thickness = 39, Real = 40, TxtSize = 40,
        ViewportHeight = 40, TxtStyleXScale = 41, ViewWidth = 41, ViewportAspect = 41, TxtStylePSize = 42, ViewLensLength = 42,
        ViewFrontClip = 43, ViewBackClip = 44, ShapeXOffset = 44, ShapeYOffset = 45, ViewHeight = 45, ShapeScale = 46, PixelScale = 47,
        LinetypeScale = 48, DashLength = 49, MlineOffset = 49, LinetypeElement = 49, Angle = 50, ViewportSnapAngle = 50,
        ViewportTwist = 51, Visibility = 60, LayerLinetype = 61, Color = 62, HasSubentities = 66, ViewportVisibility = 67,
        ViewportActive = 68, ViewportNumber = 69, Int16 = 70, ViewMode = 71, CircleSides = 72, ViewportZoom = 73,
        ViewportIcon = 74, ViewportSnap = 75, ViewportGrid = 76, ViewportSnapStyle = 77, ViewportSnapPair = 78, RegAppFlags = 71,
        TxtStyleFlags = 71, LinetypeAlign = 72, LinetypePdc = 73, Int32 = 90, VertexIdentifier = 91, Subclass = 100,
        EmbeddedObjectStart = 101, ControlString = 102, DimVarHandle = 105, UcsOrg = 110, UcsOrientationX = 111,
        UcsOrientationY = 112, XReal = 140, ViewBrightness = 141, ViewContrast = 142, Int64 = 160, XInt16 = 170,
        NormalX = 210, NormalY = 220, NormalZ = 230, XXInt16 = 270, Int8 = 280, RenderMode = 281, Bool = 290, XTextString = 300,
        BinaryChunk = 310, ArbitraryHandle = 320, SoftPointerId = 330, HardPointerId = 340, SoftOwnershipId = 350,
        HardOwnershipId = 360, LineWeight = 370, PlotStyleNameType = 380, PlotStyleNameId = 390, ExtendedInt16 = 400,
        LayoutName = 410, ColorRgb = 420, ColorName = 430, Alpha = 440, GradientObjType = 450, GradientPatType = 451,
        GradientTintType = 452, GradientColCount = 453, GradientAngle = 460, GradientShift = 461, GradientTintVal = 462,
        GradientColVal = 463, GradientName = 470, FaceStyleId = 390, EdgeStyleId = 390, Comment = 999,
        ExtendedDataAsciiString = 1000, ExtendedDataRegAppName = 1001, ExtendedDataControlString = 1002,
        ExtendedDataLayerName = 1003, ExtendedDataBinaryChunk = 1004, ExtendedDataHandle = 1005, ExtendedDataXCoordinate = 1010,
        ExtendedDataWorldXCoordinate = 1011, ExtendedDataWorldXDisp = 1012, ExtendedDataWorldXDir = 1013,
        ExtendedDataYCoordinate = 1020, ExtendedDataWorldYCoordinate = 1021, ExtendedDataWorldYDisp = 1022,
        ExtendedDataWorldYDir = 1023, ExtendedDataZCoordinate = 1030, ExtendedDataWorldZCoordinate = 1031,
        ExtendedDataWorldZDisp = 1032, ExtendedDataWorldZDir = 1033, ExtendedDataReal = 1040, ExtendedDataDist = 1041,
        ExtendedDataScale = 1042, ExtendedDataInteger16 = 1070, ExtendedDataInteger32 = 1071
    }

    public struct TypedValue
    {
        public TypedValue(int typeCode) { TypeCode = (short)typeCode; Value = null; }
        public TypedValue(int typeCode, object value) { TypeCode = (short)typeCode; Value = Normalize((short)typeCode, value); }
        public short TypeCode { get; }
        public object Value { get; }
        static object Normalize(short code, object v)
        {
            // numbers take the type their group code stands for
            if (v == null || v is string || v is ObjectId || v is Geometry.Point3d || v is Geometry.Point2d || v is Geometry.Vector3d || v is byte[]) return v;
            try
            {
                int c = code;
                if ((c >= 40 && c <= 59) || (c >= 110 && c <= 149) || (c >= 210 && c <= 239) || (c >= 460 && c <= 469) || (c >= 1010 && c <= 1059)) return Convert.ToDouble(v);
                if ((c >= 60 && c <= 79) || (c >= 170 && c <= 179) || (c >= 270 && c <= 289) || (c >= 370 && c <= 389) || (c >= 400 && c <= 409) || c == 1070) return Convert.ToInt16(v);
                if ((c >= 90 && c <= 99) || (c >= 420 && c <= 429) || (c >= 440 && c <= 459) || c == 1071) return Convert.ToInt32(v);
                if (c >= 160 && c <= 169) return Convert.ToInt64(v);
                if (c >= 290 && c <= 299) return Convert.ToBoolean(v);
            }
            catch (FormatException) { }
            catch (InvalidCastException) { }
            return v;
        }
        public override string ToString() => "(" + TypeCode + "," + Convert.ToString(Value, System.Globalization.CultureInfo.InvariantCulture) + ")";
        public override bool Equals(object o) => o is TypedValue t && t.TypeCode == TypeCode && Equals(t.Value, Value);
        public override int GetHashCode() => TypeCode ^ (Value?.GetHashCode() ?? 0);
        public static bool operator ==(TypedValue a, TypedValue b) => a.Equals(b);
        public static bool operator !=(TypedValue a, TypedValue b) => !a.Equals(b);
    }

    public sealed class ResultBuffer : IEnumerable<TypedValue>, IDisposable, IFormattable
    {
        readonly List<TypedValue> items = new List<TypedValue>();
        public ResultBuffer() { }
        public ResultBuffer(params TypedValue[] values) { if (values != null) items.AddRange(values); }
        public void Add(TypedValue v) => items.Add(v);
        public void Add(object v) => items.Add((TypedValue)v);
        public TypedValue[] AsArray() => items.ToArray();
        public ResultBufferEnumerator GetEnumerator() => new ResultBufferEnumerator(items);
        IEnumerator<TypedValue> IEnumerable<TypedValue>.GetEnumerator() => items.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => items.GetEnumerator();
        /// <summary>
        /// Dispose does nothing in this stub: IsDisposed stays false and UnmanagedObject is always
        /// zero. In AutoCAD, a ResultBuffer wraps a native result-buffer chain, and Dispose
        /// releases it.
        /// </summary>
        public void Dispose() { }
        public bool IsDisposed => false;
        public IntPtr UnmanagedObject => IntPtr.Zero;
        public override string ToString() => "(" + string.Join(" ", items.Select(i => i.ToString())) + ")";
        public string ToString(string f, IFormatProvider p) => ToString();
        public static bool operator ==(ResultBuffer a, ResultBuffer b) => ReferenceEquals(a, b) || (!(a is null) && !(b is null) && a.items.SequenceEqual(b.items));
        public static bool operator !=(ResultBuffer a, ResultBuffer b) => !(a == b);
        public override bool Equals(object o) => o is ResultBuffer r && r == this;
        public override int GetHashCode() => items.Count;
    }

    public sealed class ResultBufferEnumerator : IEnumerator<TypedValue>
    {
        readonly List<TypedValue> items; int i = -1;
        internal ResultBufferEnumerator(List<TypedValue> l) { items = l; }
        public TypedValue Current => items[i];
        object IEnumerator.Current => Current;
        public bool MoveNext() => ++i < items.Count;
        public void Reset() { i = -1; }
        public void Dispose() { }
    }

    public struct DBDictionaryEntry
    {
        public DBDictionaryEntry(string key, ObjectId value) { Key = key; Value = value; }
        public string Key { get; }
        public ObjectId Value { get; }
        public string m_key => Key;
        public ObjectId m_value => Value;
        public static implicit operator DictionaryEntry(DBDictionaryEntry e) => new DictionaryEntry(e.Key, e.Value);
        public static implicit operator DBDictionaryEntry(DictionaryEntry e) => new DBDictionaryEntry((string)e.Key, (ObjectId)e.Value);
    }

    public class DbDictionaryEnumerator : IEnumerator<DBDictionaryEntry>, IDictionaryEnumerator
    {
        readonly List<DBDictionaryEntry> items; int i = -1;
        internal DbDictionaryEnumerator(List<DBDictionaryEntry> l) { items = l; }
        public DBDictionaryEntry Current => items[i];
        object IEnumerator.Current => Current;
        public DictionaryEntry Entry => new DictionaryEntry(Current.Key, Current.Value);
        public object Key => Current.Key;
        public object Value => Current.Value;
        public bool MoveNext() => ++i < items.Count;
        public void Reset() { i = -1; }
        public void Dispose() { }
    }

    public class DBDictionary : DBObject, IEnumerable<DBDictionaryEntry>, IDictionary
    {
        internal List<DBDictionaryEntry> entries = new List<DBDictionaryEntry>();
        public bool TreatElementsAsHard { get; set; }
        public DictionaryMergeStyle DictionaryMergeStyle { get; set; }
        public int Count => entries.Count(e => !e.Value.IsErased);
        int Find(string key) => entries.FindIndex(e => string.Equals(e.Key, key, StringComparison.OrdinalIgnoreCase) && !e.Value.IsErased);
        public bool Contains(string key) => Find(key) >= 0;
        public bool Contains(ObjectId id) => entries.Any(e => e.Value == id && !id.IsErased);
        public ObjectId GetAt(string key)
        {
            int i = Find(key); if (i < 0) throw new Runtime.Exception(ErrorStatus.KeyNotFound);
            return entries[i].Value;
        }
        public ObjectId this[string key] => GetAt(key);
        public string NameAt(ObjectId id)
        {
            foreach (var e in entries) if (e.Value == id) return e.Key;
            throw new Runtime.Exception(ErrorStatus.KeyNotFound);
        }
        public ObjectId SetAt(string key, DBObject value)
        {
            if (database == null) throw new Runtime.Exception(ErrorStatus.NoDatabase);
            if (string.IsNullOrEmpty(key)) throw new Runtime.Exception(ErrorStatus.InvalidKey);
            // An object opened for read is quietly upgraded to write here and in both Remove
            // overloads. AutoCAD instead throws eNotOpenForWrite when a dictionary that is not
            // open for write is modified.
            if (openMode != OpenMode.ForWrite) UpgradeOpen();
            int i = Find(key);
            if (value.database == null) { database.AddObject(value, ObjectId); }
            else value.ownerId = ObjectId;
            if (i >= 0)
            {
                var old = entries[i].Value; entries[i] = new DBDictionaryEntry(key, value.ObjectId);
                if (old != value.ObjectId && old.Obj != null) old.Obj.erased = true;
            }
            else { entries.Add(new DBDictionaryEntry(key, value.ObjectId)); Sort(); }
            return value.ObjectId;
        }
        void Sort() => entries.Sort((a, b) => string.Compare(a.Key, b.Key, StringComparison.OrdinalIgnoreCase));
        public ObjectId Remove(string key)
        {
            int i = Find(key); if (i < 0) throw new Runtime.Exception(ErrorStatus.KeyNotFound);
            if (openMode != OpenMode.ForWrite) UpgradeOpen();
            var id = entries[i].Value; entries.RemoveAt(i); return id;
        }
        public void Remove(ObjectId id)
        {
            int i = entries.FindIndex(e => e.Value == id); if (i < 0) throw new Runtime.Exception(ErrorStatus.KeyNotFound);
            if (openMode != OpenMode.ForWrite) UpgradeOpen();
            entries.RemoveAt(i);
        }
        internal void RemoveEntry(ObjectId id) { entries.RemoveAll(e => e.Value == id); }
        public void SetName(string oldName, string newName)
        {
            int i = Find(oldName); if (i < 0) throw new Runtime.Exception(ErrorStatus.KeyNotFound);
            if (Find(newName) >= 0) throw new Runtime.Exception(ErrorStatus.DuplicateKey);
            entries[i] = new DBDictionaryEntry(newName, entries[i].Value); Sort();
        }
        List<DBDictionaryEntry> Live => entries.Where(e => !e.Value.IsErased).ToList();
        public DbDictionaryEnumerator GetEnumerator() => new DbDictionaryEnumerator(Live);
        IEnumerator<DBDictionaryEntry> IEnumerable<DBDictionaryEntry>.GetEnumerator() => GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
        IDictionaryEnumerator IDictionary.GetEnumerator() => GetEnumerator();
        object IDictionary.this[object key] { get => GetAt((string)key); set => SetAt((string)key, ((ObjectId)value).Obj); }
        ICollection IDictionary.Keys => Live.Select(e => e.Key).ToList();
        ICollection IDictionary.Values => Live.Select(e => e.Value).ToList();
        bool IDictionary.IsReadOnly => false;
        bool IDictionary.IsFixedSize => false;
        void IDictionary.Add(object key, object value) => SetAt((string)key, ((ObjectId)value).Obj);
        void IDictionary.Clear() => entries.Clear();
        bool IDictionary.Contains(object key) => key is string s ? Contains(s) : key is ObjectId id && Contains(id);
        void IDictionary.Remove(object key) => Remove((string)key);
        void ICollection.CopyTo(Array a, int i) => ((ICollection)Live).CopyTo(a, i);
        bool ICollection.IsSynchronized => false;
        object ICollection.SyncRoot => this;
    }

    public enum DictionaryMergeStyle { DoNotMerge = 0, KeepExisting = 1, UseClone = 2, MangleName = 3 }

    public class Xrecord : DBObject
    {
        internal List<TypedValue> data = new List<TypedValue>();
        public ResultBuffer Data
        {
            get => data.Count == 0 ? null : new ResultBuffer(data.ToArray());
            // a text item written without a value is stored as an empty text, as the drawing holds it
            set { data = value == null ? new List<TypedValue>() : value.AsArray().Select(t => t.Value == null && IsText(t.TypeCode) ? new TypedValue(t.TypeCode, "") : t).ToList(); }
        }
        static bool IsText(short c) => (c >= 1 && c <= 9) || (c >= 300 && c <= 309) || (c >= 1000 && c <= 1003);
        public bool XlateReferences { get; set; } = true;
        public Cloning MergeStyle { get; set; }
        public ResultBuffer GetFromRbList() => Data;
    }

    public enum Cloning { Ignore = 1, Replace = 2, MangleName = 3, KeepExisting = 1 }

    public class Group : DBObject
    {
        internal List<ObjectId> ids = new List<ObjectId>();
        public Group() { }
        public Group(string description, bool selectable) { Description = description; Selectable = selectable; }
        public string Description { get; set; }
        public bool Selectable { get; set; } = true;
        public string Name => ownerId.IsNull ? "" : ((DBDictionary)ownerId.Obj).NameAt(ObjectId);
        public int NumEntities => ids.Count;
        public void Append(ObjectId id) => ids.Add(id);
        public void Append(ObjectIdCollection c) { foreach (ObjectId i in c) ids.Add(i); }
        public void Remove(ObjectId id) => ids.Remove(id);
        public ObjectId[] GetAllEntityIds() => ids.Where(i => !i.IsErased).ToArray();
        public bool Has(Entity e) => ids.Contains(e.ObjectId);
        public void Clear() => ids.Clear();
    }
}

namespace Autodesk.AutoCAD.DatabaseServices
{
    [Flags]
    public enum LayerStateMasks
    {
        None = 0, On = 1, Frozen = 2, Locked = 4, Plot = 8, NewViewport = 16, Color = 32, LineType = 64, LineWeight = 128,
        PlotStyle = 256, CurrentViewport = 512, Transparency = 1024, All = 2047, Hidden = 32768, LastRestored = 65536
    }

    /// <summary>Named layer states, kept as Xrecords in the drawing's ACAD_LAYERSTATES dictionary.</summary>
    public class LayerStateManager
    {
        readonly Database db;
        internal LayerStateManager(Database d) { db = d; }
        public ObjectId LayerStatesDictionaryId(bool createIfNonExistent)
        {
            var nod = (DBDictionary)db.NamedObjectsDictionaryId.Obj;
            if (!nod.Contains("ACAD_LAYERSTATES") && !createIfNonExistent) return ObjectId.Null;
            return db.EnsureNodEntry("ACAD_LAYERSTATES");
        }
        DBDictionary Dict => (DBDictionary)LayerStatesDictionaryId(true).Obj;
        public bool HasLayerState(string name) => !LayerStatesDictionaryId(false).IsNull && Dict.Contains(name);
        /// <summary>
        /// viewportId is ignored in this stub, and each layer's on, frozen, locked, plot, colour,
        /// linetype and lineweight are stored whatever the mask says. AutoCAD uses viewportId to
        /// save viewport-specific layer settings.
        /// </summary>
        public void SaveLayerState(string name, LayerStateMasks mask, ObjectId viewportId)
        {
            var x = new Xrecord(); var data = new List<TypedValue> { new TypedValue(90, (int)mask) };
            foreach (var l in ((SymbolTable)db.LayerTableId.Obj).Records<LayerTableRecord>())
            {
                int flags = (l.IsOff ? 1 : 0) | (l.frozen ? 2 : 0) | (l.IsLocked ? 4 : 0) | (l.IsPlottable ? 8 : 0);
                data.Add(new TypedValue(8, l.Name)); data.Add(new TypedValue(90, flags)); data.Add(new TypedValue(62, l.Color.ColorIndex));
                data.Add(new TypedValue(6, (l.LinetypeObjectId.Obj as LinetypeTableRecord)?.Name ?? "Continuous")); data.Add(new TypedValue(370, (int)l.LineWeight));
            }
            x.data = data; var d = Dict; d.openMode = OpenMode.ForWrite;
            if (d.Contains(name)) { d.GetAt(name).Obj.erased = true; d.RemoveEntry(d.GetAt(name)); }
            d.SetAt(name, x);
        }
        public LayerStateMasks GetLayerStateMask(string name) => (LayerStateMasks)Convert.ToInt32(((Xrecord)Dict.GetAt(name).Obj).data[0].Value);
        public void SetLayerStateMask(string name, LayerStateMasks mask) { var x = (Xrecord)Dict.GetAt(name).Obj; x.data[0] = new TypedValue(90, (int)mask); }
        /// <summary>
        /// restoreFlags and viewportId are ignored in this stub. AutoCAD uses them to choose how
        /// the state is applied and which viewport's overrides to restore.
        /// </summary>
        public void RestoreLayerState(string name, ObjectId viewportId, int restoreFlags, LayerStateMasks mask)
        {
            var x = (Xrecord)Dict.GetAt(name).Obj; var t = (SymbolTable)db.LayerTableId.Obj; var lt = (SymbolTable)db.LinetypeTableId.Obj;
            for (int i = 1; i + 4 < x.data.Count; i += 5)
            {
                var id = t.Find(Convert.ToString(x.data[i].Value)); if (id.IsNull) continue; var l = (LayerTableRecord)id.Obj;
                int f = Convert.ToInt32(x.data[i + 1].Value);
                if ((mask & LayerStateMasks.On) != 0) l.IsOff = (f & 1) != 0;
                if ((mask & LayerStateMasks.Frozen) != 0 && db.Clayer != id) l.frozen = (f & 2) != 0;
                if ((mask & LayerStateMasks.Locked) != 0) l.IsLocked = (f & 4) != 0;
                if ((mask & LayerStateMasks.Plot) != 0) l.IsPlottable = (f & 8) != 0;
                if ((mask & LayerStateMasks.Color) != 0) l.Color = Colors.Color.FromColorIndex(Colors.ColorMethod.ByAci, Convert.ToInt16(x.data[i + 2].Value));
                if ((mask & LayerStateMasks.LineType) != 0) { var ltid = lt.Find(Convert.ToString(x.data[i + 3].Value)); if (!ltid.IsNull) l.LinetypeObjectId = ltid; }
                if ((mask & LayerStateMasks.LineWeight) != 0) l.LineWeight = (LineWeight)Convert.ToInt32(x.data[i + 4].Value);
            }
        }
        public void DeleteLayerState(string name) { var d = Dict; var id = d.GetAt(name); d.RemoveEntry(id); id.Obj.erased = true; }
        public void RenameLayerState(string oldName, string newName) => Dict.SetName(oldName, newName);
        /// <summary>
        /// The description is always empty in this stub, and the setter discards its argument.
        /// AutoCAD keeps a description with each layer state.
        /// </summary>
        public string GetLayerStateDescription(string name) => "";
        public void SetLayerStateDescription(string name, string d) { }
        /// <summary>
        /// Import and export have empty bodies here. AutoCAD reads and writes layer states from and
        /// to layer-state files.
        /// </summary>
        public void ImportLayerState(string file) { }
        public void ExportLayerState(string name, string file) { }
    }
}

namespace Autodesk.AutoCAD.Runtime
{
    /// <summary>The command-line progress meter (writes its steps to the host's output).</summary>
    public class ProgressMeter : IDisposable
    {
        int limit, pos;
        public void Start() => Start("");
        /// <summary>
        /// This stub writes the message to the host's output, and SetLimit and MeterProgress only
        /// change counters that nothing displays. AutoCAD draws the meter on the status bar.
        /// </summary>
        public void Start(string message) { pos = 0; AcStandIn.HostSession.Write("\n" + message); }
        public void SetLimit(int max) { limit = max; }
        public void MeterProgress() { pos++; }
        public void Stop() { AcStandIn.HostSession.Write(""); }
        public void Dispose() { }
    }
}
