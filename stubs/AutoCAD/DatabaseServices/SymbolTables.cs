// Stands in for AutoCAD: symbol tables and their records (blocks, layers, linetypes, styles, views...).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using Autodesk.AutoCAD.Colors;
using Autodesk.AutoCAD.Geometry;
using Autodesk.AutoCAD.Runtime;

namespace Autodesk.AutoCAD.DatabaseServices
{
    public class SymbolTableEnumerator : IEnumerator<ObjectId>
    {
        readonly List<ObjectId> ids; int i = -1;
        internal SymbolTableEnumerator(List<ObjectId> l) { ids = l; }
        public ObjectId Current => ids[i];
        object IEnumerator.Current => Current;
        public bool MoveNext() => ++i < ids.Count;
        public void Reset() { i = -1; }
        public void Dispose() { }
    }

    public abstract class SymbolTable : DBObject, IEnumerable<ObjectId>
    {
        internal List<ObjectId> records = new List<ObjectId>();
        public ObjectId this[string key]
        {
            get
            {
                var id = Find(key);
                if (id.IsNull) throw new Runtime.Exception(ErrorStatus.KeyNotFound);
                return id;
            }
        }
        internal ObjectId Find(string key, bool includeErased = false)
        {
            foreach (var id in records)
                if ((includeErased || !id.IsErased) && string.Equals(((SymbolTableRecord)id.Obj).name, key, StringComparison.OrdinalIgnoreCase)) return id;
            return ObjectId.Null;
        }
        public bool Has(string key) => !Find(key).IsNull;
        public bool Has(ObjectId id) => records.Contains(id) && !id.IsErased;
        public ObjectId Add(SymbolTableRecord r)
        {
            if (database == null) throw new Runtime.Exception(ErrorStatus.NoDatabase);
            if (string.IsNullOrEmpty(r.name)) throw new Runtime.Exception(ErrorStatus.InvalidInput);
            if (Has(r.name)) throw new Runtime.Exception(ErrorStatus.DuplicateRecordName);
            // AutoCAD throws eNotOpenForWrite when Add is called on a table opened for read, but
            // this stub upgrades the open mode itself. Code that forgets to open the table
            // ForWrite still works here.
            if (openMode != OpenMode.ForWrite) UpgradeOpen();
            database.AddObject(r, ObjectId);
            records.Add(r.ObjectId);
            return r.ObjectId;
        }
        /// <summary>
        /// Returns this same table, so enumerating it still skips erased records. In AutoCAD the
        /// IncludingErased view also yields the erased ones.
        /// </summary>
        public SymbolTable IncludingErased => this;
        public SymbolTableEnumerator GetEnumerator() => new SymbolTableEnumerator(records.Where(i => !i.IsErased).ToList());
        IEnumerator<ObjectId> IEnumerable<ObjectId>.GetEnumerator() => GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
        internal IEnumerable<T> Records<T>() where T : SymbolTableRecord => records.Where(i => !i.IsErased).Select(i => (T)i.Obj);
    }

    public abstract class SymbolTableRecord : DBObject
    {
        internal string name = "";
        public string Name
        {
            get => name;
            set
            {
                if (value == null) throw new Runtime.Exception(ErrorStatus.InvalidInput);
                if (database != null && ownerId.Obj is SymbolTable t)
                {
                    var other = t.Find(value);
                    if (!other.IsNull && other.Obj != this) throw new Runtime.Exception(ErrorStatus.DuplicateRecordName);
                }
                name = value;
            }
        }
        public bool IsDependent => name.Contains("|");
        public bool IsResolved => true;
        public bool IsRenamable => !name.StartsWith("*");
    }

    public enum BlockScaling { Any = 0, Uniform = 1 }

    public class BlockTable : SymbolTable
    {
    }

    public class BlockTableRecord : SymbolTableRecord, IEnumerable<ObjectId>
    {
        public const string ModelSpace = "*Model_Space";
        public const string PaperSpace = "*Paper_Space";
        internal List<ObjectId> entities = new List<ObjectId>();
        internal Point3d origin;
        public Point3d Origin { get => origin; set => origin = value; }
        public string Comments { get; set; } = "";
        public string PathName { get; set; } = "";
        public bool Explodable { get; set; } = true;
        public BlockScaling BlockScaling { get; set; }
        public UnitsValue Units { get; set; } = UnitsValue.Undefined;
        public ObjectId LayoutId { get; set; }
        public bool IsLayout => name.StartsWith("*Model_Space", StringComparison.OrdinalIgnoreCase) || name.StartsWith("*Paper_Space", StringComparison.OrdinalIgnoreCase);
        public bool IsAnonymous => name.StartsWith("*") && !IsLayout;
        public bool IsFromExternalReference { get; set; }
        public bool IsFromOverlayReference { get; set; }
        public bool IsUnloaded { get; set; }
        public bool IsResolvedXref => IsFromExternalReference;
        public XrefStatus XrefStatus => IsFromExternalReference ? XrefStatus.Resolved : XrefStatus.NotAnXref;
        public ObjectId DynamicBlockId { get; set; }
        public bool IsDynamicBlock => ParametersCount > 0 || entities.Any(e => !e.IsErased && e.Obj is BlockParameterStandIn);
        internal int ParametersCount;
        public bool HasAttributeDefinitions => entities.Any(e => !e.IsErased && e.Obj is AttributeDefinition);
        public bool HasPreviewIcon => PreviewIcon != null;
        [Transient] System.Drawing.Bitmap preview;
        /// <summary>The icon the host keeps with a block: a drawing of its curves (bounds of other entities), null when empty.</summary>
        public System.Drawing.Bitmap PreviewIcon { get => preview ?? (preview = DrawPreview(32)); set => preview = value; }
        System.Drawing.Bitmap DrawPreview(int size)
        {
            var ents = entities.Where(i => !i.IsErased).Select(i => i.Obj as Entity).Where(e => e != null && e.Bounds.HasValue).ToList();
            if (ents.Count == 0) return null;
            var ext = ents[0].Bounds.Value; foreach (var e in ents) ext.AddExtents(e.Bounds.Value);
            double w = Math.Max(ext.MaxPoint.X - ext.MinPoint.X, ext.MaxPoint.Y - ext.MinPoint.Y), k = w > 0 ? (size - 3) / w : 1;
            System.Drawing.PointF P(Point3d p) => new System.Drawing.PointF((float)(1 + (p.X - ext.MinPoint.X) * k), (float)(size - 2 - (p.Y - ext.MinPoint.Y) * k));
            var bmp = new System.Drawing.Bitmap(size, size);
            using (var g = System.Drawing.Graphics.FromImage(bmp))
            {
                g.Clear(System.Drawing.Color.Black);
                foreach (var e in ents)
                {
                    var pts = e is Curve c ? c.Tessellate().Select(P).ToArray() : new[] { P(e.Bounds.Value.MinPoint), P(new Point3d(e.Bounds.Value.MaxPoint.X, e.Bounds.Value.MinPoint.Y, 0)), P(e.Bounds.Value.MaxPoint), P(new Point3d(e.Bounds.Value.MinPoint.X, e.Bounds.Value.MaxPoint.Y, 0)), P(e.Bounds.Value.MinPoint) };
                    if (pts.Length > 1) g.DrawLines(System.Drawing.Pens.White, pts);
                }
            }
            return bmp;
        }
        public ObjectId DrawOrderTableId => ObjectId.Null;
        public bool IsAProxy => false;
        public ObjectId AppendEntity(Entity e)
        {
            if (database == null) throw new Runtime.Exception(ErrorStatus.NoDatabase);
            if (e.database != null) throw new Runtime.Exception(ErrorStatus.AlreadyInDb);
            // The stub upgrades a record opened for read, where AutoCAD would throw
            // eNotOpenForWrite.
            if (openMode != OpenMode.ForWrite) UpgradeOpen();
            database.AddObject(e, ObjectId);
            entities.Add(e.ObjectId);
            e.OnAppended();
            return e.ObjectId;
        }
        internal void RemoveEntity(ObjectId id) => entities.Remove(id);
        public BlockTableRecordEnumerator GetEnumerator() => new BlockTableRecordEnumerator(entities.Where(i => !i.IsErased).ToList());
        IEnumerator<ObjectId> IEnumerable<ObjectId>.GetEnumerator() => GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
        /// <summary>
        /// Returns this record, so enumerating it still leaves out erased entities. AutoCAD's
        /// IncludingErased view yields them.
        /// </summary>
        public BlockTableRecord IncludingErased => this;
        /// <summary>
        /// Both flags are ignored here: only references whose block is this record are listed. In
        /// AutoCAD, directOnly set to false also takes in references reached through other blocks
        /// that nest this one.
        /// </summary>
        public ObjectIdCollection GetBlockReferenceIds(bool directOnly, bool forceValidity)
        {
            var c = new ObjectIdCollection();
            if (database == null) return c;
            foreach (var o in database.AllObjects().OfType<BlockReference>())
                if (!o.erased && o.blockId == ObjectId && !o.ownerId.IsEffectivelyErased) c.Add(o.ObjectId);
            return c;
        }
        /// <summary>
        /// This is always empty in this stub, whereas AutoCAD returns the ids of erased references
        /// to this block.
        /// </summary>
        public ObjectIdCollection GetErasedBlockReferenceIds() => new ObjectIdCollection();
        public ObjectIdCollection GetAnonymousBlockIds()
        {
            var c = new ObjectIdCollection();
            if (database == null) return c;
            foreach (var b in database.AllObjects().OfType<BlockTableRecord>())
                if (!b.erased && b.DynamicBlockId == ObjectId) c.Add(b.ObjectId);
            return c;
        }
        /// <summary>
        /// This is empty in this stub. In AutoCAD, UpdateAnonymousBlocks rebuilds the anonymous
        /// blocks used by references to a dynamic block after its definition has been edited.
        /// </summary>
        public void UpdateAnonymousBlocks() { }
        public void SynchronizeAttributes() { }
        public void AssumeOwnershipOf(ObjectIdCollection ids)
        {
            foreach (ObjectId id in ids)
            {
                if (id.Obj.ownerId.Obj is BlockTableRecord old) old.RemoveEntity(id);
                id.Obj.ownerId = ObjectId; entities.Add(id);
            }
        }
        internal IEnumerable<Entity> Entities => entities.Where(i => !i.IsErased).Select(i => (Entity)i.Obj);
    }

    /// <summary>Marker base for the parameters that make a block dynamic.</summary>
    public abstract class BlockParameterStandIn : Entity { }

    public enum XrefStatus { NotAnXref = 0, Resolved = 1, Unloaded = 2, Unreferenced = 3, FileNotFound = 4, Unresolved = 5 }

    public class BlockTableRecordEnumerator : IEnumerator<ObjectId>
    {
        readonly List<ObjectId> ids; int i = -1;
        internal BlockTableRecordEnumerator(List<ObjectId> l) { ids = l; }
        public ObjectId Current => ids[i];
        object IEnumerator.Current => Current;
        public bool MoveNext() => ++i < ids.Count;
        public void Reset() { i = -1; }
        public void Dispose() { }
    }

    public class LayerTable : SymbolTable
    {
        /// <summary>
        /// This is empty here, and IsUsed below is worked out from the drawing on every read.
        /// AutoCAD fills IsUsed only after GenerateUsageData has been called.
        /// </summary>
        public void GenerateUsageData() { }
    }

    public class LayerTableRecord : SymbolTableRecord
    {
        internal Color color = Color.FromColorIndex(ColorMethod.ByAci, 7);
        public Color Color { get => color; set => color = value; }
        public bool IsOff { get; set; }
        public bool IsFrozen
        {
            get => frozen;
            set
            {
                if (value && database != null && string.Equals(database.Clayer.Obj is LayerTableRecord l ? l.name : "", name, StringComparison.OrdinalIgnoreCase))
                    throw new Runtime.Exception(ErrorStatus.InvalidLayer, "eInvalidLayer");
                frozen = value;
            }
        }
        internal bool frozen;
        public bool IsLocked { get; set; }
        public bool IsPlottable { get; set; } = true;
        public bool IsHidden { get; set; }
        public bool IsReconciled { get; set; } = true;
        public bool ViewportVisibilityDefault { get; set; }
        public ObjectId LinetypeObjectId { get; set; }
        public LineWeight LineWeight { get; set; } = LineWeight.ByLineWeightDefault;
        public Transparency Transparency { get; set; }
        public string Description { get; set; } = "";
        public ObjectId MaterialId { get; set; }
        public string PlotStyleName { get; set; } = "Normal";
        public bool IsUsed
        {
            get
            {
                if (database == null) return false;
                return database.AllObjects().OfType<Entity>().Any(e => !e.erased && e.layerId == ObjectId);
            }
        }
        public bool IsErasedLayer => erased;
        public static Color CreateFromColor(Color c) => c;
    }

    public class LinetypeTable : SymbolTable { }

    public class LinetypeTableRecord : SymbolTableRecord
    {
        internal List<double> dashes = new List<double>();
        public string AsciiDescription { get; set; } = "";
        public string Comments { get; set; } = "";
        public double PatternLength { get; set; }
        public bool IsScaledToFit { get; set; }
        public int NumDashes { get => dashes.Count; set { while (dashes.Count < value) dashes.Add(0); while (dashes.Count > value) dashes.RemoveAt(dashes.Count - 1); } }
        public double DashLengthAt(int i) => dashes[i];
        public void SetDashLengthAt(int i, double v) => dashes[i] = v;
        /// <summary>
        /// The shape and text getters return fixed values and their setters discard the argument,
        /// so only dash lengths are kept. AutoCAD keeps a shape style, shape number, text, scale,
        /// offset and rotation for each dash.
        /// </summary>
        public ObjectId ShapeStyleAt(int i) => ObjectId.Null;
        public int ShapeNumberAt(int i) => 0;
        public string TextAt(int i) => "";
        public void SetShapeStyleAt(int i, ObjectId id) { }
        public void SetShapeNumberAt(int i, int n) { }
        public void SetTextAt(int i, string t) { }
        public void SetShapeScaleAt(int i, double s) { }
        public void SetShapeOffsetAt(int i, Vector2d v) { }
        public void SetShapeRotationAt(int i, double r) { }
    }

    public class TextStyleTable : SymbolTable { }

    public class TextStyleTableRecord : SymbolTableRecord
    {
        public string FileName { get; set; } = "txt";
        public string BigFontFileName { get; set; } = "";
        public double TextSize { get; set; }
        public double XScale { get; set; } = 1;
        public double ObliquingAngle { get; set; }
        public double PriorSize { get; set; } = 2.5;
        public bool IsShapeFile { get; set; }
        public bool IsVertical { get; set; }
        public byte FlagBits { get; set; }
        internal string fontTypeface = ""; internal bool fontBold, fontItalic; internal int fontCharset, fontPitch;
        public GraphicsInterface.FontDescriptor Font
        {
            get => new GraphicsInterface.FontDescriptor(fontTypeface, fontBold, fontItalic, fontCharset, fontPitch);
            set { fontTypeface = value.TypeFace; fontBold = value.Bold; fontItalic = value.Italic; fontCharset = value.CharacterSet; fontPitch = value.PitchAndFamily; }
        }
    }

    public class RegAppTable : SymbolTable { }
    public class RegAppTableRecord : SymbolTableRecord { }

    public abstract class AbstractViewTable : SymbolTable { }
    public abstract class AbstractViewTableRecord : SymbolTableRecord
    {
        public Point2d CenterPoint { get; set; }
        public double Height { get; set; } = 10;
        public double Width { get; set; } = 10;
        public Point3d Target { get; set; }
        public Vector3d ViewDirection { get; set; } = Vector3d.ZAxis;
        public double ViewTwist { get; set; }
        public double LensLength { get; set; } = 50;
        public bool PerspectiveEnabled { get; set; }
        public double FrontClipDistance { get; set; }
        public double BackClipDistance { get; set; }
    }
    public class ViewportTable : AbstractViewTable { }
    public class ViewportTableRecord : AbstractViewTableRecord
    {
        public Point2d LowerLeftCorner { get; set; } = new Point2d(0, 0);
        public Point2d UpperRightCorner { get; set; } = new Point2d(1, 1);
        public bool GridEnabled { get; set; }
        public bool SnapEnabled { get; set; }
        public Vector2d GridIncrements { get; set; } = new Vector2d(10, 10);
        public Vector2d SnapIncrements { get; set; } = new Vector2d(10, 10);
        public Point2d SnapBase { get; set; }
        public double SnapAngle { get; set; }
        public int CircleSides { get; set; } = 1000;
        public bool UcsFollowMode { get; set; }
        public bool IconEnabled { get; set; } = true;
        public bool IconAtOrigin { get; set; } = true;
        public void SetUcs(Point3d origin, Vector3d x, Vector3d y) { UcsOrigin = origin; UcsXAxis = x; UcsYAxis = y; }
        public void SetUcs(ObjectId ucsId) { if (ucsId.Obj is UcsTableRecord u) SetUcs(u.Origin, u.XAxis, u.YAxis); }
        public void SetUcsToWorld() => SetUcs(Point3d.Origin, Vector3d.XAxis, Vector3d.YAxis);
        public ObjectId UcsName { get; set; }
        public Point3d UcsOrigin { get; set; }
        public Vector3d UcsXAxis { get; set; } = Vector3d.XAxis;
        public Vector3d UcsYAxis { get; set; } = Vector3d.YAxis;
    }
    public class ViewTable : AbstractViewTable { }
    public class ViewTableRecord : AbstractViewTableRecord
    {
        public bool IsPaperspaceView { get; set; }
        public string CategoryName { get; set; } = "";
        public ObjectId LayerState { get; set; }
    }
    public class UcsTable : SymbolTable { }
    public class UcsTableRecord : SymbolTableRecord
    {
        public Point3d Origin { get; set; }
        public Vector3d XAxis { get; set; } = Vector3d.XAxis;
        public Vector3d YAxis { get; set; } = Vector3d.YAxis;
    }
}
