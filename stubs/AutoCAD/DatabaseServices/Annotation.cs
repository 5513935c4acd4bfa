// Stands in for AutoCAD: texts, attributes, block references, dynamic block properties, multileaders, hatches, dimensions.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using Autodesk.AutoCAD.Colors;
using Autodesk.AutoCAD.Geometry;
using Autodesk.AutoCAD.Runtime;

namespace Autodesk.AutoCAD.DatabaseServices
{
    public enum TextHorizontalMode { TextLeft = 0, TextCenter = 1, TextRight = 2, TextAlign = 3, TextMid = 4, TextFit = 5 }
    public enum TextVerticalMode { TextBase = 0, TextBottom = 1, TextVerticalMid = 2, TextTop = 3 }
    public enum AttachmentPoint
    {
        TopLeft = 1, TopCenter = 2, TopRight = 3, MiddleLeft = 4, MiddleCenter = 5, MiddleRight = 6, BottomLeft = 7, BottomCenter = 8, BottomRight = 9,
        BaseLeft = 10, BaseCenter = 11, BaseRight = 12, BaseAlign = 13, BottomAlign = 14, MiddleAlign = 15, TopAlign = 16, BaseFit = 17, BottomFit = 18, MiddleFit = 19, TopFit = 20, BaseMid = 21, BottomMid = 22, MiddleMid = 23, TopMid = 24
    }
    public enum FlowDirection { NotSet = 0, LeftToRight = 1, RightToLeft = 2, TopToBottom = 3, BottomToTop = 4, ByStyle = 5 }
    public enum LineSpacingStyle { AtLeast = 1, Exactly = 2 }

    public class DBText : Entity
    {
        public DBText() { }
        public Point3d Position { get; set; }
        public Point3d AlignmentPoint { get; set; }
        public string TextString { get; set; } = "";
        public double Height { get; set; } = 2.5;
        public double Rotation { get; set; }
        public double WidthFactor { get; set; } = 1;
        public double Oblique { get; set; }
        public double Thickness { get; set; }
        public Vector3d Normal { get; set; } = Vector3d.ZAxis;
        public ObjectId TextStyleId { get; set; }
        public string TextStyleName => TextStyleId.Obj is TextStyleTableRecord t ? t.Name : "Standard";
        public TextHorizontalMode HorizontalMode { get; set; }
        public TextVerticalMode VerticalMode { get; set; }
        public AttachmentPoint Justify { get; set; } = AttachmentPoint.BaseLeft;
        public bool IsMirroredInX { get; set; }
        public bool IsMirroredInY { get; set; }
        public bool IsDefaultAlignment => HorizontalMode == TextHorizontalMode.TextLeft && VerticalMode == TextVerticalMode.TextBase;
        public string TextStringWithBackground => TextString;
        /// <summary>
        /// Only the default left-baseline case is handled in this stub: AlignmentPoint is copied
        /// from Position and any other justification leaves both points as they were, unlike
        /// AutoCAD, which recomputes the points from the justification and the text's size.
        /// </summary>
        public void AdjustAlignment(Database db) { if (IsDefaultAlignment) AlignmentPoint = Position; }
        /// <summary>
        /// Fields are not supported in this stub: ConvertFieldToText does nothing and HasFields is
        /// always false, unlike AutoCAD, which reports and converts the fields in the text.
        /// </summary>
        public void ConvertFieldToText() { }
        public bool HasFields => false;
        internal override void OnDefaults(Database db) { TextStyleId = db.Textstyle; Height = db.Textsize; }
        internal override IEnumerable<Point3d> KeyPoints()
        {
            double w = Height * WidthFactor * 0.8 * (TextString ?? "").Length;
            var u = new Vector3d(Math.Cos(Rotation), Math.Sin(Rotation), 0); var v = new Vector3d(-Math.Sin(Rotation), Math.Cos(Rotation), 0);
            yield return Position; yield return Position + u * w; yield return Position + u * w + v * Height; yield return Position + v * Height;
        }
        internal override Point3d PickPoint => Position;
        internal override void Transform(Matrix3d m)
        {
            var x = (Position + new Vector3d(Math.Cos(Rotation), Math.Sin(Rotation), 0)).TransformBy(m);
            var up = (Position + new Vector3d(-Math.Sin(Rotation), Math.Cos(Rotation), 0) * Height).TransformBy(m);
            Position = Position.TransformBy(m); AlignmentPoint = AlignmentPoint.TransformBy(m);
            Rotation = Math.Atan2(x.Y - Position.Y, x.X - Position.X); Height = Position.DistanceTo(up);
        }
        public override void Explode(DBObjectCollection r) => throw new Runtime.Exception(ErrorStatus.NotApplicable);
    }

    public class AttributeDefinition : DBText
    {
        public AttributeDefinition() { }
        public AttributeDefinition(Point3d position, string text, string tag, string prompt, ObjectId style)
        { Position = position; TextString = text; Tag = tag; Prompt = prompt; TextStyleId = style; }
        public string Tag { get; set; } = "";
        public string Prompt { get; set; } = "";
        public bool Invisible { get; set; }
        public bool Constant { get; set; }
        public bool Verifiable { get; set; }
        public bool Preset { get; set; }
        public bool LockPositionInBlock { get; set; }
        public bool IsMTextAttributeDefinition { get; set; }
        public int FieldLength { get; set; }
        public MText MTextAttributeDefinition { get; set; }
        public void UpdateMTextAttributeDefinition() { }
    }

    public class AttributeReference : DBText
    {
        public AttributeReference() { }
        public AttributeReference(Point3d position, string text, string tag, ObjectId style) { Position = position; TextString = text; Tag = tag; TextStyleId = style; }
        public string Tag { get; set; } = "";
        public bool Invisible { get; set; }
        public bool IsConstant { get; set; }
        public bool LockPositionInBlock { get; set; }
        public bool IsMTextAttribute { get; set; }
        public int FieldLength { get; set; }
        public MText MTextAttribute { get; set; }
        public void UpdateMTextAttribute() { }
        /// <summary>
        /// This overload does nothing in this stub, unlike AutoCAD, which places and orients the
        /// attribute by the block transform; only the overload that takes the definition copies and
        /// transforms anything here.
        /// </summary>
        public void SetAttributeFromBlock(Matrix3d blockTransform) { }
        public void SetAttributeFromBlock(AttributeDefinition def, Matrix3d blockTransform)
        {
            Tag = def.Tag; TextString = def.TextString; Height = def.Height; Rotation = def.Rotation; WidthFactor = def.WidthFactor; Oblique = def.Oblique;
            TextStyleId = def.TextStyleId; HorizontalMode = def.HorizontalMode; VerticalMode = def.VerticalMode; Invisible = def.Invisible; IsConstant = def.Constant;
            Position = def.Position; AlignmentPoint = def.AlignmentPoint; SetPropertiesFrom(def); layerId = def.layerId;
            Transform(blockTransform);
        }
    }

    public class AttributeCollection : IEnumerable<ObjectId>
    {
        readonly BlockReference owner;
        internal AttributeCollection(BlockReference b) { owner = b; }
        List<ObjectId> Live => owner.attributes.Where(i => !i.IsErased).ToList();
        public int Count => Live.Count;
        public ObjectId this[int i] => Live[i];
        public ObjectId AppendAttribute(AttributeReference a)
        {
            if (owner.database == null) throw new Runtime.Exception(ErrorStatus.NoDatabase);
            owner.database.AddObject(a, owner.ObjectId); owner.attributes.Add(a.ObjectId); return a.ObjectId;
        }
        public IEnumerator<ObjectId> GetEnumerator() => Live.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class BlockReference : Entity
    {
        internal ObjectId blockId;
        internal List<ObjectId> attributes = new List<ObjectId>();
        internal Dictionary<string, string> dynValues = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
        public BlockReference() { }
        public BlockReference(Point3d position, ObjectId blockTableRecord) { Position = position; blockId = blockTableRecord; }
        public Point3d Position { get; set; }
        public double Rotation { get; set; }
        public Scale3d ScaleFactors { get; set; } = new Scale3d(1);
        public Vector3d Normal { get; set; } = Vector3d.ZAxis;
        public ObjectId BlockTableRecord { get => blockId; set => blockId = value; }
        public string Name => blockId.Obj is BlockTableRecord b ? b.Name : "";
        public ObjectId DynamicBlockTableRecord => blockId.Obj is BlockTableRecord b && !b.DynamicBlockId.IsNull ? b.DynamicBlockId : blockId;
        public ObjectId AnonymousBlockTableRecord => blockId;
        public bool IsDynamicBlock => DynamicBlockTableRecord.Obj is BlockTableRecord b && (b.IsDynamicBlock || dynValues.Count > 0);
        public AttributeCollection AttributeCollection => new AttributeCollection(this);
        public Matrix3d BlockTransform
        {
            get
            {
                var b = blockId.Obj as BlockTableRecord; var o = b == null ? Point3d.Origin : b.Origin;
                return Matrix3d.Displacement(Position.GetAsVector()) * Matrix3d.Rotation(Rotation, Normal, Point3d.Origin)
                    * new Matrix3d(new double[] { ScaleFactors.X, 0, 0, 0, 0, ScaleFactors.Y, 0, 0, 0, 0, ScaleFactors.Z, 0, 0, 0, 0, 1 })
                    * Matrix3d.Displacement(-o.GetAsVector());
            }
            set { Position = value.Origin; Rotation = Math.Atan2(value.XAxis.Y, value.XAxis.X); ScaleFactors = new Scale3d(value.XAxis.Length, value.YAxis.Length, value.ZAxis.Length); }
        }
        public DynamicBlockReferencePropertyCollection DynamicBlockReferencePropertyCollection => new DynamicBlockReferencePropertyCollection(this);
        public void ResetBlock() { CheckWrite(); dynValues.Clear(); }
        /// <summary>
        /// Neither overload converts anything in this stub, so the reference keeps its block and
        /// its dynamic values, unlike AutoCAD, which turns a dynamic block reference into a static
        /// one.
        /// </summary>
        public void ConvertToStaticBlock() { }
        public void ConvertToStaticBlock(string name) { }
        /// <summary>
        /// The factor is always 1 and ScaleFactorsInBlockUnits returns ScaleFactors unchanged in
        /// this stub, unlike AutoCAD, which derives a factor from the block's units and the
        /// drawing's units.
        /// </summary>
        public double UnitFactor => 1;
        public UnitsValue BlockUnit => blockId.Obj is BlockTableRecord b ? b.Units : UnitsValue.Undefined;
        public Scale3d ScaleFactorsInBlockUnits => ScaleFactors;
        public bool TreatAsBlockRefForExplode => true;
        public ObjectIdCollection GetAttributeIds() => new ObjectIdCollection(attributes);
        public void ExplodeToOwnerSpace()
        {
            var r = new DBObjectCollection(); Explode(r);
            var owner = (BlockTableRecord)ownerId.Obj;
            foreach (Entity e in r) { owner.AppendEntity(e); database.TransactionManager.TopTransaction?.TrackNew(e); }
        }
        public override void Explode(DBObjectCollection r)
        {
            if (!(blockId.Obj is BlockTableRecord b)) return;
            var m = BlockTransform;
            foreach (var e in b.Entities)
            {
                if (e is AttributeDefinition ad && !ad.Constant) continue;
                var c = (Entity)e.Clone(); c.Transform(m);
                if (c.layerId == database?.LayerZero || c.layerId.IsNull) c.layerId = LayerOrZero;
                if (c.color.IsByBlock) c.color = color;
                r.Add(c);
            }
            foreach (var id in attributes.Where(i => !i.IsErased))
            {
                var a = (AttributeReference)id.Obj; if (a.Invisible) continue;
                var t = new DBText { Position = a.Position, TextString = a.TextString, Height = a.Height, Rotation = a.Rotation, TextStyleId = a.TextStyleId, WidthFactor = a.WidthFactor, AlignmentPoint = a.AlignmentPoint, HorizontalMode = a.HorizontalMode, VerticalMode = a.VerticalMode };
                t.SetPropertiesFrom(a); r.Add(t);
            }
        }
        internal override Extents3d? BoundsOrNull()
        {
            if (!(blockId.Obj is BlockTableRecord b)) return new Extents3d(Position, Position);
            Extents3d? e = null; var m = BlockTransform;
            foreach (var ent in b.Entities)
            {
                if (ent is AttributeDefinition) continue;
                var c = (Entity)ent.Clone(); c.Transform(m);
                var x = c.BoundsOrNull(); if (!x.HasValue) continue; var y = x.Value;
                if (e.HasValue) { var z = e.Value; z.AddExtents(y); e = z; } else e = y;
            }
            return e ?? new Extents3d(Position, Position);
        }
        internal override Point3d PickPoint => Position;
        internal override void Transform(Matrix3d m)
        {
            var xp = (Position + new Vector3d(Math.Cos(Rotation), Math.Sin(Rotation), 0) * ScaleFactors.X).TransformBy(m);
            Position = Position.TransformBy(m);
            var v = xp - Position; Rotation = Math.Atan2(v.Y, v.X); double f = ScaleFactors.X == 0 ? 1 : v.Length / Math.Abs(ScaleFactors.X);
            ScaleFactors = new Scale3d(ScaleFactors.X * f * (m.Determinant < 0 ? -1 : 1), ScaleFactors.Y * f, ScaleFactors.Z * f);
            foreach (var id in attributes) if (id.Obj is AttributeReference a) a.Transform(m);
        }
        public override void Erase(bool erasing)
        {
            base.Erase(erasing);
            foreach (var id in attributes) if (id.Obj != null) id.Obj.erased = erasing;
        }
    }

    public class MInsertBlock : BlockReference
    {
        public int Columns { get; set; } = 1;
        public int Rows { get; set; } = 1;
        public double ColumnSpacing { get; set; }
        public double RowSpacing { get; set; }
    }

    public enum DynamicBlockReferencePropertyUnitsType { NoUnits = 0, Angular = 1, Distance = 2, Area = 3 }

    /// <summary>A block definition's dynamic property, stored on the definition as an entity of its own.</summary>
    public class BlockPropertyDefinition : BlockParameterStandIn
    {
        public string PropertyName { get; set; } = "";
        public string Description { get; set; } = "";
        public short PropertyTypeCode { get; set; } = 1;
        public string DefaultValue { get; set; } = "";
        public List<string> AllowedValues { get; set; } = new List<string>();
        public DynamicBlockReferencePropertyUnitsType UnitsType { get; set; }
        public bool ReadOnly { get; set; }
        public bool Show { get; set; } = true;
        internal override void Transform(Matrix3d m) { }
    }

    public class DynamicBlockReferenceProperty
    {
        readonly BlockReference owner; readonly BlockPropertyDefinition def;
        internal DynamicBlockReferenceProperty(BlockReference o, BlockPropertyDefinition d) { owner = o; def = d; }
        public string PropertyName => def.PropertyName;
        public string Description => def.Description;
        public bool ReadOnly => def.ReadOnly;
        public bool Show => def.Show;
        /// <summary>
        /// Always true in this stub, unlike AutoCAD, where a property can be hidden in the block's
        /// current visibility state.
        /// </summary>
        public bool VisibleInCurrentVisibilityState => true;
        public short PropertyTypeCode => def.PropertyTypeCode;
        public DynamicBlockReferencePropertyUnitsType UnitsType => def.UnitsType;
        public ObjectId BlockId => owner.ObjectId;
        object Convert(string s)
        {
            if (s == null) return null;
            switch (def.PropertyTypeCode)
            {
                case 1: return double.Parse(s, System.Globalization.CultureInfo.InvariantCulture);
                case 2: return int.Parse(s);
                case 3: return short.Parse(s);
                case 12: return new Point3d(s.Split(',').Select(x => double.Parse(x, System.Globalization.CultureInfo.InvariantCulture)).ToArray());
                default: return s;
            }
        }
        static string Text(object v) => v is Point3d p ? string.Join(",", p.ToArray().Select(d => d.ToString("R", System.Globalization.CultureInfo.InvariantCulture))) : System.Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture);
        public object Value
        {
            get => Convert(owner.dynValues.TryGetValue(def.PropertyName, out var v) ? v : def.DefaultValue);
            set
            {
                if (def.ReadOnly) throw new Runtime.Exception(ErrorStatus.NotApplicable, "eNotApplicable");
                var s = Text(value);
                if (def.AllowedValues.Count > 0 && !def.AllowedValues.Any(a => string.Equals(a, s, StringComparison.OrdinalIgnoreCase) || (double.TryParse(a, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out var x) && double.TryParse(s, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out var y) && Math.Abs(x - y) < 1e-9)))
                    throw new Runtime.Exception(ErrorStatus.InvalidInput, "eInvalidInput");
                owner.dynValues[def.PropertyName] = s;
            }
        }
        public object[] GetAllowedValues() => def.AllowedValues.Select(Convert).ToArray();
        public override string ToString() => PropertyName;
    }

    public class DynamicBlockReferencePropertyCollection : IEnumerable<DynamicBlockReferenceProperty>
    {
        readonly List<DynamicBlockReferenceProperty> items;
        internal DynamicBlockReferencePropertyCollection(BlockReference b)
        {
            var def = b.DynamicBlockTableRecord.Obj as BlockTableRecord;
            items = def == null ? new List<DynamicBlockReferenceProperty>() : def.Entities.OfType<BlockPropertyDefinition>().Select(d => new DynamicBlockReferenceProperty(b, d)).ToList();
        }
        public int Count => items.Count;
        public DynamicBlockReferenceProperty this[int i] => items[i];
        public IEnumerator<DynamicBlockReferenceProperty> GetEnumerator() => items.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class MText : Entity
    {
        public const string BlockBegin = "{", BlockEnd = "}", ParagraphBreak = "\\P", LineBreak = "\\P", NonBreakSpace = "\\~",
            AlignChange = "\\A", ColorChange = "\\C", FontChange = "\\F", HeightChange = "\\H", WidthChange = "\\W", ObliqueChange = "\\Q",
            TrackChange = "\\T", UnderlineOn = "\\L", UnderlineOff = "\\l", OverlineOn = "\\O", OverlineOff = "\\o", StackStart = "\\S", StrikethroughOn = "\\K", StrikethroughOff = "\\k";
        public MText() { }
        public Point3d Location { get; set; }
        public string Contents { get; set; } = "";
        public string Text => Strip(Contents);
        /// <summary>
        /// ContentsRTF returns the raw formatting codes of Contents in this stub, unlike AutoCAD,
        /// which returns the contents converted to RTF.
        /// </summary>
        public string ContentsRTF => Contents;
        public double TextHeight { get; set; } = 2.5;
        public double Height { get; set; }
        public double Width { get; set; }
        public double Rotation { get; set; }
        public Vector3d Direction { get => new Vector3d(Math.Cos(Rotation), Math.Sin(Rotation), 0); set => Rotation = Math.Atan2(value.Y, value.X); }
        public Vector3d Normal { get; set; } = Vector3d.ZAxis;
        public ObjectId TextStyleId { get; set; }
        public string TextStyleName => TextStyleId.Obj is TextStyleTableRecord t ? t.Name : "Standard";
        public AttachmentPoint Attachment { get; set; } = AttachmentPoint.TopLeft;
        public FlowDirection FlowDirection { get; set; } = FlowDirection.LeftToRight;
        public double LineSpacingFactor { get; set; } = 1;
        public double LineSpaceDistance { get; set; }
        public LineSpacingStyle LineSpacingStyle { get; set; } = LineSpacingStyle.AtLeast;
        public bool BackgroundFill { get; set; }
        public Color BackgroundFillColor { get; set; } = Color.FromColorIndex(ColorMethod.ByAci, 7);
        public double BackgroundScaleFactor { get; set; } = 1.5;
        public bool UseBackgroundColor { get; set; }
        public bool ShowBorders { get; set; }
        /// <summary>
        /// The size is estimated from character counts in this stub, not measured from the font as
        /// in AutoCAD: with TextHeight 2.5 and two lines the height is 2.5 * 2 * 1.666 = about
        /// 8.33, and a longest line of 10 characters gives a width of 2.5 * 0.8 * 10 = 20.
        /// </summary>
        public double ActualHeight => TextHeight * Math.Max(1, Text.Split('\n').Length) * 1.666;
        public double ActualWidth => TextHeight * 0.8 * Text.Split('\n').Select(l => l.Length).DefaultIfEmpty(0).Max();
        public MTextColumnType ColumnType { get; set; }
        public bool HasFields => false;
        /// <summary>
        /// Only Attachment changes in this stub and Location stays put, so the text moves on
        /// screen, unlike AutoCAD, which also shifts Location so the text keeps its place.
        /// </summary>
        public void SetAttachmentMovingLocation(AttachmentPoint a) => Attachment = a;
        public void ConvertFieldToText() { }
        internal static string Strip(string s)
        {
            if (s == null) return "";
            var sb = new System.Text.StringBuilder();
            for (int i = 0; i < s.Length; i++)
            {
                char c = s[i];
                if (c == '{' || c == '}') continue;
                if (c == '\\' && i + 1 < s.Length)
                {
                    char n = s[i + 1];
                    if (n == 'P') { sb.Append('\n'); i++; continue; }
                    if (n == '\\' || n == '{' || n == '}') { sb.Append(n); i++; continue; }
                    if ("LlOoKkNn".IndexOf(n) >= 0) { i++; continue; }
                    int semi = s.IndexOf(';', i); if (semi > 0 && "fFHWQTACSp".IndexOf(n) >= 0) { i = semi; continue; }
                }
                sb.Append(c);
            }
            return sb.ToString();
        }
        internal override void OnDefaults(Database db) { TextStyleId = db.Textstyle; TextHeight = db.Textsize; }
        internal override IEnumerable<Point3d> KeyPoints() { yield return Location; yield return Location + new Vector3d(Math.Max(Width, ActualWidth), -ActualHeight, 0); }
        internal override Point3d PickPoint => Location;
        internal override void Transform(Matrix3d m)
        {
            var x = (Location + Direction).TransformBy(m); var up = (Location + new Vector3d(-Math.Sin(Rotation), Math.Cos(Rotation), 0) * TextHeight).TransformBy(m);
            Location = Location.TransformBy(m); Rotation = Math.Atan2(x.Y - Location.Y, x.X - Location.X);
            double f = TextHeight == 0 ? 1 : Location.DistanceTo(up) / TextHeight; TextHeight *= f; Width *= f;
        }
        public override void Explode(DBObjectCollection r)
        {
            var lines = Text.Split('\n'); int i = 0;
            foreach (var l in lines)
            {
                var t = new DBText { TextString = l, Height = TextHeight, Rotation = Rotation, TextStyleId = TextStyleId, Position = Location + new Vector3d(0, -TextHeight * (1 + 1.666 * i++), 0) };
                t.SetPropertiesFrom(this); r.Add(t);
            }
        }
    }
    public enum MTextColumnType { NoColumns = 0, StaticColumns = 1, DynamicColumns = 2 }

    public enum ContentType { NoneContent = 0, BlockContent = 1, MTextContent = 2, ToleranceContent = 3 }
    public enum LeaderType { InVisibleLeader = 0, StraightLeader = 1, SplineLeader = 2 }
    public enum TextAttachmentType
    {
        AttachmentTopOfTop = 0, AttachmentMiddleOfTop = 1, AttachmentBottomOfTop = 2, AttachmentBottomOfTopLine = 3, AttachmentMiddle = 4,
        AttachmentMiddleOfBottom = 5, AttachmentBottomOfBottom = 6, AttachmentBottomLine = 7, AttachmentAllLine = 8, AttachmentCenter = 9, AttachmentLinedCenter = 10
    }
    public enum TextAlignmentType { LeftAlignment = 0, CenterAlignment = 1, RightAlignment = 2 }
    public enum TextAngleType { InsertAngle = 0, HorizontalAngle = 1, AlwaysRightReadingAngle = 2 }
    public enum AngleConstraint { DegreesAny = 0, None = 0, Degrees015 = 1, Degrees030 = 2, Degrees045 = 3, Degrees060 = 4, Degrees090 = 6, DegreesHorz = 12 }
    public enum BlockConnectionType { ConnectExtents = 0, ConnectBase = 1 }
    public enum LeaderDirectionType { UnknownLeader = 0, LeftLeader = 1, RightLeader = 2, TopLeader = 3, BottomLeader = 4 }
    public enum TextAttachmentDirection { AttachmentHorizontal = 0, AttachmentVertical = 1 }
    public enum DrawLeaderOrderType { DrawLeaderHeadFirst = 0, DrawLeaderTailFirst = 1 }
    public enum DrawMLeaderOrderType { DrawContentFirst = 0, DrawLeaderFirst = 1 }

    /// <summary>Properties shared by the multileader style and the multileader.</summary>
    public abstract class MLeaderProps : Entity
    {
        public ContentType ContentType { get; set; } = ContentType.MTextContent;
        public LeaderType LeaderLineType { get; set; } = LeaderType.StraightLeader;
        public Color LeaderLineColor { get; set; } = Color.FromColorIndex(ColorMethod.ByBlock, 0);
        public ObjectId LeaderLineTypeId { get; set; }
        public LineWeight LeaderLineWeight { get; set; } = LineWeight.ByBlock;
        public ObjectId ArrowSymbolId { get; set; }
        public double ArrowSize { get; set; } = 4;
        public bool EnableLanding { get; set; } = true;
        public bool EnableDogleg { get; set; } = true;
        public double DoglegLength { get; set; } = 8;
        public double LandingGap { get; set; } = 2;
        public ObjectId TextStyleId { get; set; }
        public Color TextColor { get; set; } = Color.FromColorIndex(ColorMethod.ByBlock, 0);
        public double TextHeight { get; set; } = 4;
        public bool EnableFrameText { get; set; }
        public TextAlignmentType TextAlignmentType { get; set; } = TextAlignmentType.LeftAlignment;
        public TextAngleType TextAngleType { get; set; } = TextAngleType.HorizontalAngle;
        public TextAttachmentDirection TextAttachmentDirection { get; set; }
        public ObjectId BlockId { get; set; }
        public Color BlockColor { get; set; } = Color.FromColorIndex(ColorMethod.ByBlock, 0);
        public Scale3d BlockScale { get; set; } = new Scale3d(1);
        public double BlockRotation { get; set; }
        public BlockConnectionType BlockConnectionType { get; set; }
        public double Scale { get; set; } = 1;
        public bool ExtendLeaderToText { get; set; }
        public bool TextAlignAlwaysLeft { get; set; }
        internal TextAttachmentType leftAttach = TextAttachmentType.AttachmentMiddleOfTop, rightAttach = TextAttachmentType.AttachmentMiddleOfTop;
        public TextAttachmentType TextAttachmentType { get => leftAttach; set { leftAttach = value; rightAttach = value; } }
        public void SetTextAttachmentType(TextAttachmentType t, LeaderDirectionType d) { if (d == LeaderDirectionType.RightLeader) rightAttach = t; else leftAttach = t; }
        public TextAttachmentType GetTextAttachmentType(LeaderDirectionType d) => d == LeaderDirectionType.RightLeader ? rightAttach : leftAttach;
    }

    public class MLeaderStyle : DBObject
    {
        public MLeaderStyle() { }
        /// <summary>A new style with the settings of another (not in a database).</summary>
        public MLeaderStyle(MLeaderStyle source)
        {
            if (source == null) throw new Autodesk.AutoCAD.Runtime.Exception(ErrorStatus.NullObjectPointer);
            foreach (var f in typeof(MLeaderStyle).GetFields(System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.Public | System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.DeclaredOnly))
                f.SetValue(this, f.GetValue(source));
        }
        public string Name => ownerId.Obj is DBDictionary d ? d.NameAt(ObjectId) : "";
        public string Description { get; set; } = "";
        public ContentType ContentType { get; set; } = ContentType.MTextContent;
        public LeaderType LeaderLineType { get; set; } = LeaderType.StraightLeader;
        public Color LeaderLineColor { get; set; } = Color.FromColorIndex(ColorMethod.ByBlock, 0);
        public ObjectId LeaderLineTypeId { get; set; }
        public LineWeight LeaderLineWeight { get; set; } = LineWeight.ByBlock;
        public ObjectId ArrowSymbolId { get; set; }
        public double ArrowSize { get; set; } = 4;
        public bool EnableLanding { get; set; } = true;
        public bool EnableDogleg { get; set; } = true;
        public double DoglegLength { get; set; } = 8;
        public double LandingGap { get; set; } = 2;
        public ObjectId TextStyleId { get; set; }
        public Color TextColor { get; set; } = Color.FromColorIndex(ColorMethod.ByBlock, 0);
        public double TextHeight { get; set; } = 4;
        public bool EnableFrameText { get; set; }
        public TextAlignmentType TextAlignmentType { get; set; }
        public TextAngleType TextAngleType { get; set; } = TextAngleType.HorizontalAngle;
        public TextAttachmentDirection TextAttachmentDirection { get; set; }
        public ObjectId BlockId { get; set; }
        public Color BlockColor { get; set; } = Color.FromColorIndex(ColorMethod.ByBlock, 0);
        public Scale3d BlockScale { get; set; } = new Scale3d(1);
        public bool EnableBlockScale { get; set; } = true;
        public bool EnableBlockRotation { get; set; } = true;
        public double BlockRotation { get; set; }
        public BlockConnectionType BlockConnectionType { get; set; }
        public double Scale { get; set; } = 1;
        public bool ExtendLeaderToText { get; set; }
        public bool TextAlignAlwaysLeft { get; set; }
        public int MaxLeaderSegmentsPoints { get; set; } = 2;
        public AngleConstraint FirstSegmentAngleConstraint { get; set; }
        public AngleConstraint SecondSegmentAngleConstraint { get; set; }
        public double BreakSize { get; set; } = 3.75;
        public double AlignSpace { get; set; } = 4;
        public MText DefaultMText { get; set; }
        public DrawLeaderOrderType DrawLeaderOrderType { get; set; }
        public DrawMLeaderOrderType DrawMLeaderOrderType { get; set; }
        public bool OverwritePropChanged => false;
        internal TextAttachmentType leftAttach = TextAttachmentType.AttachmentMiddleOfTop, rightAttach = TextAttachmentType.AttachmentMiddleOfTop;
        public TextAttachmentType TextAttachmentType { get => leftAttach; set { leftAttach = value; rightAttach = value; } }
        public void SetTextAttachmentType(TextAttachmentType t, LeaderDirectionType d) { if (d == LeaderDirectionType.RightLeader) rightAttach = t; else leftAttach = t; }
        public TextAttachmentType GetTextAttachmentType(LeaderDirectionType d) => d == LeaderDirectionType.RightLeader ? rightAttach : leftAttach;
        public ObjectId PostMLeaderStyleToDb(Database db, string styleName)
        {
            var dict = (DBDictionary)db.MLeaderStyleDictionaryId.Obj;
            if (database == null) return dict.SetAt(styleName, this);
            return ObjectId;
        }
    }

    public class MLeader : MLeaderProps
    {
        internal class LeaderLine : ICopyable
        {
            public int Leader; public List<Point3d> Points = new List<Point3d>();
            public object Copy() => new LeaderLine { Leader = Leader, Points = Points.ToList() };
        }
        internal class LeaderData : ICopyable
        {
            public Vector3d Dogleg = Vector3d.XAxis; public double DoglegLen = 8;
            public object Copy() => MemberwiseClone();
        }
        internal List<LeaderLine> lines = new List<LeaderLine>();
        internal List<LeaderData> leaders = new List<LeaderData>();
        internal Dictionary<ObjectId, string> blockAttrs = new Dictionary<ObjectId, string>();
        internal MText mtext;
        public ObjectId MLeaderStyle { get; set; }
        public MText MText
        {
            get => mtext == null ? null : (MText)mtext.Clone();
            set { mtext = value == null ? null : (MText)value.Clone(); if (mtext != null && ContentType == ContentType.NoneContent) ContentType = ContentType.MTextContent; }
        }
        public Point3d TextLocation { get => mtext?.Location ?? Point3d.Origin; set { if (mtext == null) mtext = new MText(); mtext.Location = value; } }
        public Point3d BlockPosition { get; set; }
        public override object Clone() { var c = (MLeader)base.Clone(); c.mtext = (MText)mtext?.Clone(); return c; }
        public ObjectId BlockContentId { get => BlockId; set { BlockId = value; if (!value.IsNull) ContentType = ContentType.BlockContent; } }
        public bool EnableAnnotationScale { get; set; }
        public int LeaderCount => leaders.Count;
        public int LeaderLineCount => lines.Count;
        public int AddLeader() { leaders.Add(new LeaderData { DoglegLen = DoglegLength }); return leaders.Count - 1; }
        public int AddLeaderLine(int leaderIndex)
        {
            while (leaders.Count <= leaderIndex) AddLeader();
            lines.Add(new LeaderLine { Leader = leaderIndex }); return lines.Count - 1;
        }
        public int AddLeaderLine(Point3d point) { int l = leaders.Count == 0 ? AddLeader() : 0; int i = AddLeaderLine(l); lines[i].Points.Add(point); return i; }
        LeaderLine L(int i) { if (i < 0 || i >= lines.Count) throw new Runtime.Exception(ErrorStatus.InvalidIndex); return lines[i]; }
        public void AddFirstVertex(int line, Point3d p) => L(line).Points.Insert(0, p);
        public void AddLastVertex(int line, Point3d p) { L(line).Points.Add(p); Attach(line); }
        public void RemoveFirstVertex(int line) => L(line).Points.RemoveAt(0);
        public void RemoveLastVertex(int line) => L(line).Points.RemoveAt(L(line).Points.Count - 1);
        public Point3d GetFirstVertex(int line) => L(line).Points.First();
        public Point3d GetLastVertex(int line) => L(line).Points.Last();
        public void SetFirstVertex(int line, Point3d p) { if (L(line).Points.Count == 0) L(line).Points.Add(p); else L(line).Points[0] = p; }
        public void SetLastVertex(int line, Point3d p) { if (L(line).Points.Count == 0) L(line).Points.Add(p); else L(line).Points[L(line).Points.Count - 1] = p; Attach(line); }
        /// <summary>As in the host, the content follows the end of its leader line: the last vertex, past the dogleg when there is one.</summary>
        void Attach(int line)
        {
            var l = L(line); var p = l.Points.Last();
            if (EnableDogleg && l.Leader < leaders.Count) p += leaders[l.Leader].Dogleg * leaders[l.Leader].DoglegLen;
            BlockPosition = p; if (mtext != null) mtext.Location = p;
        }
        public int VerticesCount(int line) => L(line).Points.Count;
        public Point3d GetVertex(int line, int index) => L(line).Points[index];
        public void SetVertex(int line, int index, Point3d p) => L(line).Points[index] = p;
        public void RemoveLeader(int i) { lines.RemoveAll(l => l.Leader == i); }
        public void RemoveLeaderLine(int i) { lines.RemoveAt(i); }
        public ArrayList GetLeaderIndexes() => new ArrayList(Enumerable.Range(0, leaders.Count).Where(i => lines.Any(l => l.Leader == i)).ToList());
        public ArrayList GetLeaderLineIndexes(int leader) => new ArrayList(Enumerable.Range(0, lines.Count).Where(i => lines[i].Leader == leader).ToList());
        public int GetLeaderIndex(int line) => L(line).Leader;
        public void SetDogleg(int leader, Vector3d v) { while (leaders.Count <= leader) AddLeader(); leaders[leader].Dogleg = v; for (int i = 0; i < lines.Count; i++) if (lines[i].Leader == leader && lines[i].Points.Count > 0) Attach(i); }
        public Vector3d GetDogleg(int leader) => leaders[leader].Dogleg;
        public void SetDoglegLength(int leader, double l) { while (leaders.Count <= leader) AddLeader(); leaders[leader].DoglegLen = l; }
        public double GetDoglegLength(int leader) => leaders[leader].DoglegLen;
        public void SetBlockAttributeValue(ObjectId attDefId, AttributeReference att) => blockAttrs[attDefId] = att.TextString;
        public AttributeReference GetBlockAttributeValue(ObjectId attDefId)
        {
            var def = attDefId.Obj as AttributeDefinition;
            return new AttributeReference { Tag = def?.Tag ?? "", TextString = blockAttrs.TryGetValue(attDefId, out var v) ? v : def?.TextString ?? "" };
        }
        public AttributeReference GetBlockAttribute(ObjectId attDefId) => GetBlockAttributeValue(attDefId);
        public void SetBlockAttribute(ObjectId attDefId, AttributeReference att) => SetBlockAttributeValue(attDefId, att);
        /// <summary>Takes the properties of the multileader's style.</summary>
        public void SetFromStyle()
        {
            if (!(MLeaderStyle.Obj is MLeaderStyle s)) return;
            ContentType = s.ContentType; LeaderLineType = s.LeaderLineType; LeaderLineColor = s.LeaderLineColor; LeaderLineTypeId = s.LeaderLineTypeId; LeaderLineWeight = s.LeaderLineWeight;
            ArrowSymbolId = s.ArrowSymbolId; ArrowSize = s.ArrowSize; EnableLanding = s.EnableLanding; EnableDogleg = s.EnableDogleg; DoglegLength = s.DoglegLength; LandingGap = s.LandingGap;
            TextStyleId = s.TextStyleId; TextColor = s.TextColor; TextHeight = s.TextHeight; EnableFrameText = s.EnableFrameText; TextAlignmentType = s.TextAlignmentType; TextAngleType = s.TextAngleType;
            BlockId = s.BlockId; BlockColor = s.BlockColor; BlockScale = s.BlockScale; BlockRotation = s.BlockRotation; BlockConnectionType = s.BlockConnectionType; Scale = s.Scale;
            ExtendLeaderToText = s.ExtendLeaderToText; leftAttach = s.leftAttach; rightAttach = s.rightAttach;
            if (s.DefaultMText != null && mtext == null) mtext = (MText)s.DefaultMText.Clone();
        }
        /// <summary>
        /// The direction vector, and in the next overload the attachment direction, is ignored in
        /// this stub: the point is always BlockPosition for block content and TextLocation
        /// otherwise, unlike AutoCAD, which picks the connection point on the side of the content
        /// that faces the leader.
        /// </summary>
        public Point3d ConnectionPoint(Vector3d v) => ContentType == ContentType.BlockContent ? BlockPosition : TextLocation;
        public Point3d ConnectionPoint(Vector3d v, TextAttachmentDirection d) => ConnectionPoint(v);
        /// <summary>
        /// The MoveType and autoSwitch arguments are ignored in this stub and every point is moved
        /// by the vector, unlike AutoCAD, where a MoveType can keep arrowheads or leader points in
        /// place.
        /// </summary>
        public void MoveMLeader(Vector3d v, MoveType t) => Transform(Matrix3d.Displacement(v));
        public void MoveMLeader(Vector3d v, MoveType t, bool autoSwitch) => Transform(Matrix3d.Displacement(v));
        public void PostMLeaderToDb(Database db) { }
        public Extents3d GetContentGeomExtents() => Extents3d.Of(ContentPoints()) ?? new Extents3d(TextLocation, TextLocation);
        IEnumerable<Point3d> ContentPoints()
        {
            if (ContentType == ContentType.MTextContent && mtext != null) foreach (var p in mtext.KeyPoints()) yield return p;
            if (ContentType == ContentType.BlockContent) yield return BlockPosition;
        }
        internal override IEnumerable<Point3d> KeyPoints() => lines.SelectMany(l => l.Points).Concat(ContentPoints());
        internal override void Transform(Matrix3d m)
        {
            foreach (var l in lines) l.Points = l.Points.Select(p => p.TransformBy(m)).ToList();
            foreach (var d in leaders) d.Dogleg = d.Dogleg.TransformBy(m).GetNormal();
            mtext?.Transform(m); BlockPosition = BlockPosition.TransformBy(m);
        }
        public override void Explode(DBObjectCollection r)
        {
            foreach (var l in lines) { var pl = Polyline.FromPoints(l.Points, false); pl.SetPropertiesFrom(this); r.Add(pl); }
            if (ContentType == ContentType.MTextContent && mtext != null) { var t = (MText)mtext.Clone(); t.SetPropertiesFrom(this); r.Add(t); }
            if (ContentType == ContentType.BlockContent && !BlockId.IsNull) { var b = new BlockReference(BlockPosition, BlockId) { ScaleFactors = BlockScale }; b.SetPropertiesFrom(this); r.Add(b); }
        }
        internal override void OnDefaults(Database db)
        {
            MLeaderStyle = db.MLeaderstyle;
            if (db.MLeaderstyle.Obj is MLeaderStyle s)
            {
                ContentType = s.ContentType; LeaderLineType = s.LeaderLineType; ArrowSize = s.ArrowSize; DoglegLength = s.DoglegLength; LandingGap = s.LandingGap;
                TextStyleId = s.TextStyleId; TextHeight = s.TextHeight; EnableDogleg = s.EnableDogleg; EnableLanding = s.EnableLanding; BlockId = s.BlockId;
            }
        }
    }
    public enum MoveType { MoveAllPoints = 0, MoveAllExceptArrowHeaderPoints = 1, MoveContentAndDoglegPoints = 2 }

    public enum HatchPatternType { UserDefined = 0, PreDefined = 1, CustomDefined = 2 }
    public enum HatchStyle { Normal = 0, Outer = 1, Ignore = 2 }
    public enum HatchObjectType { HatchObject = 0, GradientObject = 1 }
    [Flags] public enum HatchLoopTypes { Default = 0, External = 1, Polyline = 2, Derived = 4, Textbox = 8, Outermost = 16, NotClosed = 32, SelfIntersecting = 64, TextIsland = 128, Duplicate = 256 }

    public class HatchLoop
    {
        public HatchLoop(HatchLoopTypes t) { LoopType = t; }
        public HatchLoopTypes LoopType { get; set; }
        public bool IsPolyline => (LoopType & HatchLoopTypes.Polyline) != 0;
        public BulgeVertexCollection Polyline { get; } = new BulgeVertexCollection();
        public Curve2dCollection Curves { get; } = new Curve2dCollection();
        public int NumberOfEdges => IsPolyline ? Polyline.Count : Curves.Count;
    }
    public class BulgeVertex { public BulgeVertex(Point2d v, double b) { Vertex = v; Bulge = b; } public Point2d Vertex { get; set; } public double Bulge { get; set; } }
    public class BulgeVertexCollection : List<BulgeVertex> { }
    public class Curve2dCollection : List<Curve2d> { }

    public class Hatch : Entity
    {
        internal class Loop : ICopyable
        {
            public HatchLoopTypes Type; public List<Point3d> Pts = new List<Point3d>(); public List<double> Bulges = new List<double>(); public List<ObjectId> Ids = new List<ObjectId>();
            public object Copy() => new Loop { Type = Type, Pts = Pts.ToList(), Bulges = Bulges.ToList(), Ids = Ids.ToList() };
        }
        internal List<Loop> loops = new List<Loop>();
        public string PatternName { get; private set; } = "SOLID";
        public HatchPatternType PatternType { get; private set; } = HatchPatternType.PreDefined;
        public void SetHatchPattern(HatchPatternType t, string name) { PatternType = t; PatternName = name; }
        public double PatternScale { get; set; } = 1;
        public double PatternAngle { get; set; }
        public double PatternSpace { get; set; } = 1;
        public bool PatternDouble { get; set; }
        public HatchStyle HatchStyle { get; set; }
        public HatchObjectType HatchObjectType { get; set; }
        public bool IsSolidFill => string.Equals(PatternName, "SOLID", StringComparison.OrdinalIgnoreCase);
        public bool IsGradient => HatchObjectType == HatchObjectType.GradientObject;
        public bool Associative { get; set; }
        public double Elevation { get; set; }
        public Vector3d Normal { get; set; } = Vector3d.ZAxis;
        public Point2d Origin { get; set; }
        public Color BackgroundColor { get; set; } = Color.FromColorIndex(ColorMethod.None, 257);
        public int NumberOfLoops => loops.Count;
        /// <summary>
        /// No hatch lines are computed in this stub: NumberOfHatchLines is always 0 and
        /// EvaluateHatch does nothing, unlike AutoCAD, which evaluates the pattern over the
        /// boundary.
        /// </summary>
        public int NumberOfHatchLines => 0;
        public string GradientName { get; private set; } = "";
        /// <summary>
        /// The gradient type is ignored and SetGradientColors keeps no colours in this stub, unlike
        /// AutoCAD, which stores both on the hatch.
        /// </summary>
        public void SetGradient(GradientPatternType t, string name) { GradientName = name; HatchObjectType = HatchObjectType.GradientObject; }
        public void SetGradientColors(GradientColor[] colors) { }
        public double GradientAngle { get; set; }
        public bool GradientOneColorMode { get; set; }
        public double ShadeTintValue { get; set; }
        public void AppendLoop(HatchLoopTypes t, ObjectIdCollection ids)
        {
            var l = new Loop { Type = t };
            foreach (ObjectId id in ids) { l.Ids.Add(id); if (id.Obj is Curve c) l.Pts.AddRange(c.Tessellate()); }
            loops.Add(l);
        }
        public void AppendLoop(HatchLoopTypes t, Point2dCollection vertices, DoubleCollection bulges)
        {
            var l = new Loop { Type = t | HatchLoopTypes.Polyline }; l.Pts.AddRange(vertices.Select(p => new Point3d(p.X, p.Y, Elevation)));
            if (bulges != null) l.Bulges.AddRange(bulges); loops.Add(l);
        }
        public void AppendLoop(HatchLoop loop)
        {
            var l = new Loop { Type = loop.LoopType };
            foreach (var v in loop.Polyline) { l.Pts.Add(new Point3d(v.Vertex.X, v.Vertex.Y, Elevation)); l.Bulges.Add(v.Bulge); }
            loops.Add(l);
        }
        public void InsertLoopAt(int i, HatchLoopTypes t, ObjectIdCollection ids) { AppendLoop(t, ids); var l = loops.Last(); loops.RemoveAt(loops.Count - 1); loops.Insert(i, l); }
        public void RemoveLoopAt(int i) => loops.RemoveAt(i);
        /// <summary>
        /// Every loop comes back as a polyline loop in this stub, including loops built from
        /// boundary objects, whose curves are returned as their tessellated points with zero
        /// bulges, unlike AutoCAD, which returns an edge loop's curves.
        /// </summary>
        public HatchLoop GetLoopAt(int i)
        {
            var h = new HatchLoop(loops[i].Type | HatchLoopTypes.Polyline);
            for (int k = 0; k < loops[i].Pts.Count; k++) h.Polyline.Add(new BulgeVertex(new Point2d(loops[i].Pts[k].X, loops[i].Pts[k].Y), k < loops[i].Bulges.Count ? loops[i].Bulges[k] : 0));
            return h;
        }
        public HatchLoopTypes LoopTypeAt(int i) => loops[i].Type;
        public ObjectIdCollection GetAssociatedObjectIdsAt(int i) => new ObjectIdCollection(loops[i].Ids);
        public ObjectIdCollection GetAssociatedObjectIds() => new ObjectIdCollection(loops.SelectMany(l => l.Ids));
        public void RemoveAssociatedObjectIds() { foreach (var l in loops) l.Ids.Clear(); }
        public void EvaluateHatch(bool underEstimateNumLines) { }
        /// <summary>
        /// The area comes from the shoelace formula over the stored vertices, so bulges are
        /// ignored, unlike AutoCAD, which includes arc segments; the first loop and any Outermost
        /// loop add and every other loop subtracts, so a 10 by 10 outer loop with a 2 by 2 island
        /// gives 100 - 4 = 96.
        /// </summary>
        public double Area
        {
            get
            {
                double total = 0;
                foreach (var l in loops) { double a = 0; var p = l.Pts; for (int i = 0; i < p.Count; i++) { var q = p[(i + 1) % p.Count]; a += p[i].X * q.Y - q.X * p[i].Y; } total += Math.Abs(a / 2) * ((l.Type & HatchLoopTypes.Outermost) != 0 || loops.IndexOf(l) == 0 ? 1 : -1); }
                return Math.Abs(total);
            }
        }
        internal override IEnumerable<Point3d> KeyPoints() => loops.SelectMany(l => l.Pts);
        internal override void Transform(Matrix3d m) { foreach (var l in loops) l.Pts = l.Pts.Select(p => p.TransformBy(m)).ToList(); }
        public override void Explode(DBObjectCollection r) { foreach (var l in loops) { var pl = Polyline.FromPoints(l.Pts, true); pl.SetPropertiesFrom(this); r.Add(pl); } }
    }
    public enum GradientPatternType { PreDefinedGradient = 0, UserDefinedGradient = 1 }
    public struct GradientColor { public GradientColor(Color c, float v) { Color = c; Value = v; } public Color Color { get; } public float Value { get; } }

    public abstract partial class Dimension : Entity
    {
        public ObjectId DimensionStyle { get; set; }
        public string DimensionStyleName { get => DimensionStyle.Obj is DimStyleTableRecord d ? d.Name : ""; set { var db = database ?? HostApplicationServices.WorkingDatabase; DimensionStyle = ((SymbolTable)db.DimStyleTableId.Obj).Find(value); } }
        public string DimensionText { get; set; } = "";
        public Point3d TextPosition { get; set; }
        public double TextRotation { get; set; }
        public bool UsingDefaultTextPosition { get; set; } = true;
        public Vector3d Normal { get; set; } = Vector3d.ZAxis;
        public double Elevation { get; set; }
        public ObjectId DimBlockId { get; set; }
        public Point3d DimBlockPosition { get; set; }
        public AttachmentPoint TextAttachment { get; set; } = AttachmentPoint.MiddleCenter;
        public LineSpacingStyle TextLineSpacingStyle { get; set; }
        public double TextLineSpacingFactor { get; set; } = 1;
        public double HorizontalRotation { get; set; }
        public abstract double Measurement { get; }
        /// <summary>
        /// Formatting ignores the dimension style and the second argument in this stub and always
        /// uses "0.##" with the invariant culture, so 12.5 gives "12.5" and 3 gives "3", unlike
        /// AutoCAD, which formats by the style's units, precision and affixes.
        /// </summary>
        public string FormatMeasurement(double m, string s) => m.ToString("0.##", System.Globalization.CultureInfo.InvariantCulture);
        /// <summary>
        /// SetDimstyleData, RecomputeDimensionBlock and GenerateLayout do nothing in this stub,
        /// unlike AutoCAD, which applies the style's values to the dimension and rebuilds the
        /// dimension block.
        /// </summary>
        public void SetDimstyleData(DimStyleTableRecord r) { }
        public DimStyleTableRecord GetDimstyleData() => DimensionStyle.Obj as DimStyleTableRecord;
        public void RecomputeDimensionBlock(bool forceUpdate) { }
        public void GenerateLayout() { }
        internal override void OnDefaults(Database db) { DimensionStyle = db.Dimstyle; if (db.Dimstyle.Obj is DimStyleTableRecord d) CopyDimVars(d); }
        internal void CopyDimVars(DimStyleTableRecord d) { foreach (var p in typeof(Dimension).GetProperties()) { if (!p.CanWrite || !p.Name.StartsWith("Dim") || p.Name.StartsWith("Dimension") || p.Name == "DimBlockId" || p.Name == "DimBlockPosition") continue; var q = typeof(DimStyleTableRecord).GetProperty(p.Name); if (q != null && q.PropertyType == p.PropertyType) p.SetValue(this, q.GetValue(d)); } }
        /// <summary>
        /// The parts are built from the key points instead of a dimension block as in AutoCAD: each
        /// pair of key points becomes a Line and one MText holds the formatted measurement, or the
        /// override text with "&lt;&gt;" replaced by it.
        /// </summary>
        public override void Explode(DBObjectCollection r)
        {
            var pts = KeyPoints().ToList(); for (int i = 0; i + 1 < pts.Count; i += 2) { var l = new Line(pts[i], pts[i + 1]); l.SetPropertiesFrom(this); r.Add(l); }
            var t = new MText { Contents = string.IsNullOrEmpty(DimensionText) ? FormatMeasurement(Measurement, "") : DimensionText.Replace("<>", FormatMeasurement(Measurement, "")), Location = TextPosition, TextHeight = Dimtxt * Dimscale, Attachment = AttachmentPoint.MiddleCenter };
            t.SetPropertiesFrom(this); r.Add(t);
        }
    }

    public class RotatedDimension : Dimension
    {
        public RotatedDimension() { }
        public RotatedDimension(double rotation, Point3d x1, Point3d x2, Point3d dimLine, string text, ObjectId style)
        { Rotation = rotation; XLine1Point = x1; XLine2Point = x2; DimLinePoint = dimLine; DimensionText = text; DimensionStyle = style; TextPosition = dimLine; }
        public double Rotation { get; set; }
        public double Oblique { get; set; }
        public Point3d XLine1Point { get; set; }
        public Point3d XLine2Point { get; set; }
        public Point3d DimLinePoint { get; set; }
        public override double Measurement { get { var d = new Vector3d(Math.Cos(Rotation), Math.Sin(Rotation), 0); return Math.Abs((XLine2Point - XLine1Point).DotProduct(d)); } }
        internal override IEnumerable<Point3d> KeyPoints() { yield return XLine1Point; yield return XLine2Point; yield return DimLinePoint; }
        internal override void Transform(Matrix3d m) { XLine1Point = XLine1Point.TransformBy(m); XLine2Point = XLine2Point.TransformBy(m); DimLinePoint = DimLinePoint.TransformBy(m); TextPosition = TextPosition.TransformBy(m); }
    }

    public class AlignedDimension : Dimension
    {
        public AlignedDimension() { }
        public AlignedDimension(Point3d x1, Point3d x2, Point3d dimLine, string text, ObjectId style) { XLine1Point = x1; XLine2Point = x2; DimLinePoint = dimLine; DimensionText = text; DimensionStyle = style; TextPosition = dimLine; }
        public double Oblique { get; set; }
        public Point3d XLine1Point { get; set; }
        public Point3d XLine2Point { get; set; }
        public Point3d DimLinePoint { get; set; }
        public override double Measurement => XLine1Point.DistanceTo(XLine2Point);
        internal override IEnumerable<Point3d> KeyPoints() { yield return XLine1Point; yield return XLine2Point; yield return DimLinePoint; }
        internal override void Transform(Matrix3d m) { XLine1Point = XLine1Point.TransformBy(m); XLine2Point = XLine2Point.TransformBy(m); DimLinePoint = DimLinePoint.TransformBy(m); TextPosition = TextPosition.TransformBy(m); }
    }

    public class RadialDimension : Dimension
    {
        public RadialDimension() { }
        public RadialDimension(Point3d center, Point3d chordPoint, double leaderLength, string text, ObjectId style) { Center = center; ChordPoint = chordPoint; LeaderLength = leaderLength; DimensionText = text; DimensionStyle = style; TextPosition = chordPoint; }
        public Point3d Center { get; set; }
        public Point3d ChordPoint { get; set; }
        public double LeaderLength { get; set; }
        public override double Measurement => Center.DistanceTo(ChordPoint);
        internal override IEnumerable<Point3d> KeyPoints() { yield return Center; yield return ChordPoint; }
        internal override void Transform(Matrix3d m) { Center = Center.TransformBy(m); ChordPoint = ChordPoint.TransformBy(m); TextPosition = TextPosition.TransformBy(m); }
    }

    public class RadialDimensionLarge : Dimension
    {
        public RadialDimensionLarge() { }
        public RadialDimensionLarge(Point3d center, Point3d chordPoint, Point3d overrideCenter, Point3d jogPoint, double jogAngle, string text, ObjectId style)
        { Center = center; ChordPoint = chordPoint; OverrideCenter = overrideCenter; JogPoint = jogPoint; JogAngle = jogAngle; DimensionText = text; DimensionStyle = style; TextPosition = chordPoint; }
        public Point3d Center { get; set; }
        public Point3d ChordPoint { get; set; }
        public Point3d OverrideCenter { get; set; }
        public Point3d JogPoint { get; set; }
        public double JogAngle { get; set; }
        public override double Measurement => Center.DistanceTo(ChordPoint);
        internal override IEnumerable<Point3d> KeyPoints() { yield return OverrideCenter; yield return JogPoint; yield return JogPoint; yield return ChordPoint; }
        internal override void Transform(Matrix3d m) { Center = Center.TransformBy(m); ChordPoint = ChordPoint.TransformBy(m); OverrideCenter = OverrideCenter.TransformBy(m); JogPoint = JogPoint.TransformBy(m); TextPosition = TextPosition.TransformBy(m); }
    }

    public class DiametricDimension : Dimension
    {
        public DiametricDimension() { }
        public DiametricDimension(Point3d chordPoint, Point3d farChordPoint, double leaderLength, string text, ObjectId style) { ChordPoint = chordPoint; FarChordPoint = farChordPoint; LeaderLength = leaderLength; DimensionText = text; DimensionStyle = style; TextPosition = chordPoint; }
        public Point3d ChordPoint { get; set; }
        public Point3d FarChordPoint { get; set; }
        public double LeaderLength { get; set; }
        public override double Measurement => ChordPoint.DistanceTo(FarChordPoint);
        internal override IEnumerable<Point3d> KeyPoints() { yield return ChordPoint; yield return FarChordPoint; }
        internal override void Transform(Matrix3d m) { ChordPoint = ChordPoint.TransformBy(m); FarChordPoint = FarChordPoint.TransformBy(m); TextPosition = TextPosition.TransformBy(m); }
    }

    public class LineAngularDimension2 : Dimension
    {
        public LineAngularDimension2() { }
        public LineAngularDimension2(Point3d s1, Point3d e1, Point3d s2, Point3d e2, Point3d arc, string text, ObjectId style) { XLine1Start = s1; XLine1End = e1; XLine2Start = s2; XLine2End = e2; ArcPoint = arc; DimensionText = text; DimensionStyle = style; TextPosition = arc; }
        public Point3d XLine1Start { get; set; }
        public Point3d XLine1End { get; set; }
        public Point3d XLine2Start { get; set; }
        public Point3d XLine2End { get; set; }
        public Point3d ArcPoint { get; set; }
        public override double Measurement => (XLine1End - XLine1Start).GetAngleTo(XLine2End - XLine2Start);
        internal override IEnumerable<Point3d> KeyPoints() { yield return XLine1Start; yield return XLine1End; yield return XLine2Start; yield return XLine2End; }
        internal override void Transform(Matrix3d m) { XLine1Start = XLine1Start.TransformBy(m); XLine1End = XLine1End.TransformBy(m); XLine2Start = XLine2Start.TransformBy(m); XLine2End = XLine2End.TransformBy(m); ArcPoint = ArcPoint.TransformBy(m); TextPosition = TextPosition.TransformBy(m); }
    }

    public class Point3AngularDimension : Dimension
    {
        public Point3AngularDimension() { }
        public Point3AngularDimension(Point3d center, Point3d x1, Point3d x2, Point3d arc, string text, ObjectId style) { CenterPoint = center; XLine1Point = x1; XLine2Point = x2; ArcPoint = arc; DimensionText = text; DimensionStyle = style; TextPosition = arc; }
        public Point3d CenterPoint { get; set; }
        public Point3d XLine1Point { get; set; }
        public Point3d XLine2Point { get; set; }
        public Point3d ArcPoint { get; set; }
        public override double Measurement => (XLine1Point - CenterPoint).GetAngleTo(XLine2Point - CenterPoint);
        internal override IEnumerable<Point3d> KeyPoints() { yield return CenterPoint; yield return XLine1Point; yield return CenterPoint; yield return XLine2Point; }
        internal override void Transform(Matrix3d m) { CenterPoint = CenterPoint.TransformBy(m); XLine1Point = XLine1Point.TransformBy(m); XLine2Point = XLine2Point.TransformBy(m); ArcPoint = ArcPoint.TransformBy(m); TextPosition = TextPosition.TransformBy(m); }
    }

    public class ArcDimension : Dimension
    {
        public ArcDimension() { }
        public ArcDimension(Point3d center, Point3d x1, Point3d x2, Point3d arc, string text, ObjectId style) { Center = center; XLine1Point = x1; XLine2Point = x2; ArcPoint = arc; DimensionText = text; DimensionStyle = style; TextPosition = arc; }
        public Point3d Center { get; set; }
        public Point3d XLine1Point { get; set; }
        public Point3d XLine2Point { get; set; }
        public Point3d ArcPoint { get; set; }
        public override double Measurement => Center.DistanceTo(XLine1Point) * (XLine1Point - Center).GetAngleTo(XLine2Point - Center);
        internal override IEnumerable<Point3d> KeyPoints() { yield return XLine1Point; yield return XLine2Point; }
        internal override void Transform(Matrix3d m) { Center = Center.TransformBy(m); XLine1Point = XLine1Point.TransformBy(m); XLine2Point = XLine2Point.TransformBy(m); ArcPoint = ArcPoint.TransformBy(m); TextPosition = TextPosition.TransformBy(m); }
    }

    public class OrdinateDimension : Dimension
    {
        public bool UsingXAxis { get; set; }
        public Point3d DefiningPoint { get; set; }
        public Point3d LeaderEndPoint { get; set; }
        public Point3d Origin { get; set; }
        public override double Measurement => UsingXAxis ? DefiningPoint.X - Origin.X : DefiningPoint.Y - Origin.Y;
        internal override IEnumerable<Point3d> KeyPoints() { yield return DefiningPoint; yield return LeaderEndPoint; }
        internal override void Transform(Matrix3d m) { DefiningPoint = DefiningPoint.TransformBy(m); LeaderEndPoint = LeaderEndPoint.TransformBy(m); Origin = Origin.TransformBy(m); TextPosition = TextPosition.TransformBy(m); }
    }

    public class Layout : DBObject
    {
        internal ObjectId blockRecord;
        public string LayoutName { get; set; } = "";
        public int TabOrder { get; set; }
        public bool TabSelected { get; set; }
        public ObjectId BlockTableRecordId { get => blockRecord; set => blockRecord = value; }
        public bool ModelType => string.Equals(LayoutName, "Model", StringComparison.OrdinalIgnoreCase);
        /// <summary>
        /// The paper size, plot configuration, media name and Extents are fixed A4 landscape values
        /// in this stub, and Initialize and CopyFrom do nothing, unlike AutoCAD, which takes these
        /// from the layout's plot settings.
        /// </summary>
        public Point2d PlotPaperSize => new Point2d(297, 210);
        public string PlotConfigurationName => "None";
        public string CanonicalMediaName => "ISO_A4_(297.00_x_210.00_MM)";
        public ObjectIdCollection GetViewports()
        {
            var c = new ObjectIdCollection(); if (blockRecord.Obj is BlockTableRecord b) foreach (var e in b.Entities.OfType<Viewport>()) c.Add(e.ObjectId); return c;
        }
        public void Initialize() { }
        public Extents2d Extents => new Extents2d(0, 0, 297, 210);
        public void CopyFrom(Layout other) { }
    }
    public struct Extents2d
    {
        public Extents2d(double x0, double y0, double x1, double y1) { MinPoint = new Point2d(x0, y0); MaxPoint = new Point2d(x1, y1); }
        public Extents2d(Point2d min, Point2d max) { MinPoint = min; MaxPoint = max; }
        public Point2d MinPoint { get; }
        public Point2d MaxPoint { get; }
    }

    public class LayoutManager
    {
        public static LayoutManager Current { get; } = new LayoutManager();
        Database Db => HostApplicationServices.WorkingDatabase;
        DBDictionary Dict => (DBDictionary)Db.LayoutDictionaryId.Obj;
        public string CurrentLayout
        {
            get { var cs = Db.CurrentSpaceId.Obj as BlockTableRecord; return cs?.LayoutId.Obj is Layout l ? l.LayoutName : "Model"; }
            set
            {
                if (!LayoutExists(value)) throw new Runtime.Exception(ErrorStatus.KeyNotFound, "eKeyNotFound");
                var l = (Layout)GetLayoutId(value).Obj; Db.header.TileMode = l.ModelType; Db.header.CurrentSpace = l.BlockTableRecordId;
                LayoutSwitched?.Invoke(this, new LayoutEventArgs(l.ObjectId, value));
            }
        }
        public ObjectId CurrentLayoutId => GetLayoutId(CurrentLayout);
        public int LayoutCount => Dict.Count;
        public bool LayoutExists(string name) => Dict.Contains(name);
        public ObjectId GetLayoutId(string name) => Dict.Contains(name) ? Dict.GetAt(name) : ObjectId.Null;
        public ObjectId CreateLayout(string name)
        {
            if (LayoutExists(name)) throw new Runtime.Exception(ErrorStatus.DuplicateRecordName);
            var db = Db; var bt = (BlockTable)db.BlockTableId.Obj; int n = 0; string bn; do bn = "*Paper_Space" + (n++ == 0 ? "" : (n - 2).ToString()); while (bt.Has(bn));
            var b = new BlockTableRecord { name = bn }; db.AddObject(b, bt.ObjectId); bt.records.Add(b.ObjectId);
            var l = new Layout { LayoutName = name, TabOrder = Dict.Count, blockRecord = b.ObjectId }; Dict.openMode = OpenMode.ForWrite; Dict.SetAt(name, l); b.LayoutId = l.ObjectId;
            return l.ObjectId;
        }
        public void DeleteLayout(string name) { if (string.Equals(name, "Model", StringComparison.OrdinalIgnoreCase)) throw new Runtime.Exception(ErrorStatus.NotApplicable); var id = GetLayoutId(name); if (id.IsNull) throw new Runtime.Exception(ErrorStatus.KeyNotFound); var l = (Layout)id.Obj; Dict.RemoveEntry(id); id.Obj.erased = true; if (l.BlockTableRecordId.Obj != null) l.BlockTableRecordId.Obj.erased = true; }
        public void RenameLayout(string oldName, string newName) { var id = GetLayoutId(oldName); Dict.SetName(oldName, newName); ((Layout)id.Obj).LayoutName = newName; }
        /// <summary>
        /// Both CopyLayout and CloneLayout only create an empty layout with the new name in this
        /// stub, ignoring the source and the tab order, unlike AutoCAD, which copies the source
        /// layout's settings and contents.
        /// </summary>
        public void CopyLayout(string name, string newName) => CreateLayout(newName);
        public void CloneLayout(Layout l, string newName, int tabOrder) => CreateLayout(newName);
        /// <summary>
        /// Always ObjectId.Null in this stub, unlike AutoCAD, which returns the viewport clipped by
        /// the given entity.
        /// </summary>
        public ObjectId GetNonRectangularViewportIdFromClipId(ObjectId clip) => ObjectId.Null;
        public event LayoutEventHandler LayoutSwitched;
        /// <summary>
        /// LayoutCreated and LayoutRemoved are never raised in this stub, and only the
        /// CurrentLayout setter raises LayoutSwitched, unlike AutoCAD, which raises each event on
        /// the matching change.
        /// </summary>
        public event LayoutEventHandler LayoutCreated;
        public event LayoutEventHandler LayoutRemoved;
    }
    public class LayoutEventArgs : EventArgs { public LayoutEventArgs(ObjectId id, string name) { Id = id; Name = name; } public ObjectId Id { get; } public string Name { get; } }
    public delegate void LayoutEventHandler(object sender, LayoutEventArgs e);
}
