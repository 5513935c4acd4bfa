// Stands in for AutoCAD: Autodesk.AutoCAD.EditorInput (the command line: prompts answered from the host's input,
// selection sets and filters, jigs).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using Autodesk.AutoCAD.ApplicationServices;
using Autodesk.AutoCAD.DatabaseServices;
using Autodesk.AutoCAD.Geometry;
using Autodesk.AutoCAD.GraphicsInterface;
using Autodesk.AutoCAD.Runtime;

namespace Autodesk.AutoCAD.EditorInput
{
    public enum PromptStatus { None = 5000, Modeless = 5027, Other = 5028, OK = 5100, Keyword = -5005, Cancel = -5002, Error = -5001 }
    public enum SamplerStatus { OK = 0, NoChange = 1, Cancel = 2 }
    public enum DragStatus { Normal = 0, NoChange = 1, Cancel = 2, Other = 3 }
    [Flags]
    public enum UserInputControls
    {
        Default = 0, NullResponseAccepted = 1, DoNotEchoCancelForCtrlC = 2, DoNotUpdateLastPoint = 4, NoDwgLimitsChecking = 8,
        NoZeroResponseAccepted = 16, NoNegativeResponseAccepted = 32, Accept3dCoordinates = 128, AcceptMouseUpAsPoint = 256,
        AnyBlankTerminatesInput = 512, InitialBlankTerminatesInput = 1024, AcceptOtherInputString = 2048, GovernedByUCSDetect = 4096,
        GovernedByOrthoMode = 8192, InterruptibleByPointMonitor = 16384, NoZDirectionOrtho = 32768, UseBasePointElevation = 65536
    }
    public enum CursorType { NotSet = 0, Crosshair = 1, RectangularCursor = 2, RubberBand = 3, NoRubberBand = 4, CrosshairNoRotate = 5, TargetBox = 6 }
    public enum SelectionMethod { PickPoint = 0, Window = 1, Crossing = 2, Fence = 3, Unavailable = 4, NonGraphical = 5, SubEntity = 6 }

    public class Keyword
    {
        internal Keyword(string g, string l, string d) { GlobalName = g; LocalName = l; DisplayName = d; }
        public string GlobalName { get; set; }
        public string LocalName { get; set; }
        public string DisplayName { get; set; }
        public bool Enabled { get; set; } = true;
        public bool Visible { get; set; } = true;
        public bool IsReadOnly => false;
    }

    public class KeywordCollection : IEnumerable<Keyword>
    {
        readonly List<Keyword> list = new List<Keyword>();
        public void Add(string globalAndLocal) => Add(globalAndLocal, globalAndLocal, globalAndLocal, true, true);
        public void Add(string global, string local) => Add(global, local, local, true, true);
        public void Add(string global, string local, string display) => Add(global, local, display, true, true);
        public void Add(string global, string local, string display, bool visible, bool enabled) => list.Add(new Keyword(global, local, display) { Visible = visible, Enabled = enabled });
        public void AddAll(string s) { foreach (var k in s.Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries)) Add(k); }
        public void Clear() => list.Clear();
        public int Count => list.Count;
        public Keyword this[int i] => list[i];
        public string Default { get; set; }
        public string GetDisplayString(bool showNoDefault) => list.Count == 0 ? "" : "[" + string.Join("/", list.Where(k => k.Visible).Select(k => k.DisplayName)) + "]";
        public IEnumerator<Keyword> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
        /// <summary>The keyword an answer names (whole name, then its capital letters, then a unique start; case ignored).</summary>
        internal Keyword Find(string input)
        {
            if (string.IsNullOrEmpty(input)) return null;
            string s = input.TrimStart('_');
            var exact = list.FirstOrDefault(k => k.Enabled && (string.Equals(k.GlobalName, s, StringComparison.OrdinalIgnoreCase) || string.Equals(k.LocalName, s, StringComparison.OrdinalIgnoreCase) || string.Equals(k.DisplayName, s, StringComparison.OrdinalIgnoreCase)));
            if (exact != null) return exact;
            var caps = list.FirstOrDefault(k => k.Enabled && string.Equals(new string(k.LocalName.Where(char.IsUpper).ToArray()), s, StringComparison.OrdinalIgnoreCase));
            if (caps != null) return caps;
            var pre = list.Where(k => k.Enabled && (k.LocalName.StartsWith(s, StringComparison.OrdinalIgnoreCase) || k.GlobalName.StartsWith(s, StringComparison.OrdinalIgnoreCase))).ToList();
            return pre.Count == 1 ? pre[0] : null;
        }
    }

    public abstract class PromptOptions
    {
        protected PromptOptions(string message) { Message = message ?? ""; }
        protected PromptOptions(string messageAndKeywords, string globalKeywords) { SetMessageAndKeywords(messageAndKeywords, globalKeywords); }
        public string Message { get; set; }
        public KeywordCollection Keywords { get; } = new KeywordCollection();
        public bool AppendKeywordsToMessage { get; set; } = true;
        public bool IsReadOnly => false;
        public void SetMessageAndKeywords(string messageAndKeywords, string globalKeywords)
        {
            Message = messageAndKeywords ?? "";
            int a = Message.IndexOf('['), b = Message.IndexOf(']');
            if (a < 0 || b < a) { Keywords.AddAll(globalKeywords ?? ""); return; }
            var locals = Message.Substring(a + 1, b - a - 1).Split('/');
            var globals = (globalKeywords ?? "").Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
            for (int i = 0; i < locals.Length; i++) Keywords.Add(i < globals.Length ? globals[i] : locals[i], locals[i], locals[i]);
            AppendKeywordsToMessage = false;
        }
        internal string Text => AppendKeywordsToMessage && Keywords.Count > 0 ? Message + " " + Keywords.GetDisplayString(true) + ": " : Message;
    }

    public abstract class PromptEditorOptions : PromptOptions
    {
        protected PromptEditorOptions(string m) : base(m) { }
        protected PromptEditorOptions(string m, string k) : base(m, k) { }
    }

    public abstract class PromptCornerOptionsBase : PromptEditorOptions
    {
        protected PromptCornerOptionsBase(string m) : base(m) { }
        protected PromptCornerOptionsBase(string m, string k) : base(m, k) { }
        public bool AllowNone { get; set; }
        public bool AllowArbitraryInput { get; set; }
        public bool LimitsChecked { get; set; }
        public bool UseDashedLine { get; set; }
        public Point3d BasePoint { get; set; }
        public bool UseBasePoint { get; set; }
    }
    public class PromptPointOptions : PromptCornerOptionsBase
    {
        public PromptPointOptions(string message) : base(message) { }
        public PromptPointOptions(string messageAndKeywords, string globalKeywords) : base(messageAndKeywords, globalKeywords) { }
    }
    public class PromptCornerOptions : PromptCornerOptionsBase
    {
        public PromptCornerOptions(string message, Point3d basePoint) : base(message) { BasePoint = basePoint; UseBasePoint = true; }
    }
    public abstract class PromptNumericalOptions : PromptEditorOptions
    {
        protected PromptNumericalOptions(string m) : base(m) { }
        protected PromptNumericalOptions(string m, string k) : base(m, k) { }
        public bool AllowNone { get; set; }
        public bool AllowZero { get; set; } = true;
        public bool AllowNegative { get; set; } = true;
        public bool AllowArbitraryInput { get; set; }
        public bool UseDefaultValue { get; set; }
    }
    public class PromptDoubleOptions : PromptNumericalOptions
    {
        public PromptDoubleOptions(string message) : base(message) { }
        public PromptDoubleOptions(string m, string k) : base(m, k) { }
        public double DefaultValue { get; set; }
    }
    public class PromptIntegerOptions : PromptNumericalOptions
    {
        public PromptIntegerOptions(string message) : base(message) { }
        public PromptIntegerOptions(string m, string k) : base(m, k) { }
        public PromptIntegerOptions(string m, string k, int lower, int upper) : base(m, k) { LowerLimit = lower; UpperLimit = upper; }
        public int DefaultValue { get; set; }
        public int LowerLimit { get; set; } = int.MinValue;
        public int UpperLimit { get; set; } = int.MaxValue;
    }
    public class PromptDistanceOptions : PromptNumericalOptions
    {
        public PromptDistanceOptions(string message) : base(message) { }
        public PromptDistanceOptions(string m, string k) : base(m, k) { }
        public double DefaultValue { get; set; }
        public Point3d BasePoint { get; set; }
        public bool UseBasePoint { get; set; }
        public bool UseDashedLine { get; set; }
        public bool Only2d { get; set; }
    }
    public class PromptAngleOptions : PromptEditorOptions
    {
        public PromptAngleOptions(string message) : base(message) { }
        public PromptAngleOptions(string m, string k) : base(m, k) { }
        public bool AllowNone { get; set; }
        public bool AllowZero { get; set; } = true;
        public bool AllowArbitraryInput { get; set; }
        public bool UseDefaultValue { get; set; }
        public double DefaultValue { get; set; }
        public Point3d BasePoint { get; set; }
        public bool UseBasePoint { get; set; }
        public bool UseDashedLine { get; set; }
        public bool UseAngleBase { get; set; }
    }
    public class PromptStringOptions : PromptEditorOptions
    {
        public PromptStringOptions(string message) : base(message) { }
        public PromptStringOptions(string m, string k) : base(m, k) { }
        public bool AllowSpaces { get; set; }
        public string DefaultValue { get; set; } = "";
        public bool UseDefaultValue { get; set; }
    }
    public class PromptKeywordOptions : PromptEditorOptions
    {
        public PromptKeywordOptions(string message) : base(message) { }
        public PromptKeywordOptions(string m, string k) : base(m, k) { }
        public bool AllowNone { get; set; }
        public bool AllowArbitraryInput { get; set; }
    }
    public class PromptEntityOptions : PromptEditorOptions
    {
        internal readonly List<Type> allowed = new List<Type>(); internal readonly List<bool> exact = new List<bool>();
        internal string reject = "";
        public PromptEntityOptions(string message) : base(message) { }
        public PromptEntityOptions(string m, string k) : base(m, k) { }
        public bool AllowNone { get; set; }
        public bool AllowObjectOnLockedLayer { get; set; }
        public void SetRejectMessage(string m) => reject = m ?? "";
        public void AddAllowedClass(Type t, bool exactMatch) { allowed.Add(t); exact.Add(exactMatch); }
        public void RemoveAllowedClass(Type t) { int i = allowed.IndexOf(t); if (i >= 0) { allowed.RemoveAt(i); exact.RemoveAt(i); } }
        internal bool Accepts(DBObject o)
        {
            if (allowed.Count == 0) return true;
            for (int i = 0; i < allowed.Count; i++) if (exact[i] ? o.GetType() == allowed[i] : allowed[i].IsInstanceOfType(o)) return true;
            return false;
        }
    }
    public class PromptNestedEntityOptions : PromptEntityOptions
    {
        public PromptNestedEntityOptions(string message) : base(message) { }
        public Point3d NonInteractivePickPoint { get; set; }
        public bool UseNonInteractivePickPoint { get; set; }
    }
    public class PromptSelectionOptions
    {
        public string MessageForAdding { get; set; } = "";
        public string MessageForRemoval { get; set; } = "";
        public bool SingleOnly { get; set; }
        public bool SinglePickInSpace { get; set; }
        public bool AllowDuplicates { get; set; }
        public bool RejectObjectsOnLockedLayers { get; set; }
        public bool RejectObjectsFromNonCurrentSpace { get; set; }
        public bool RejectPaperspaceViewport { get; set; }
        public bool AllowSubSelections { get; set; }
        public bool ForceSubSelections { get; set; }
        public bool SelectEverythingInAperture { get; set; }
        public bool PrepareOptionalDetails { get; set; }
        public bool AllowInvisibleEntities { get; set; }
        public KeywordCollection Keywords { get; } = new KeywordCollection();
        /// <summary>
        /// The first argument, the local keyword list, is ignored, so each global keyword is added
        /// with the same local and display name. AutoCAD pairs the local names with the global
        /// ones.
        /// </summary>
        public void SetKeywords(string k, string g) { foreach (var x in (g ?? "").Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries)) Keywords.Add(x); }
        public event SelectionTextInputEventHandler KeywordInput;
        /// <summary>
        /// This stub never raises UnknownInput: an answer that is neither a keyword nor a handle is
        /// reported as an invalid selection. AutoCAD hands unrecognised input at a selection prompt
        /// to UnknownInput handlers.
        /// </summary>
        public event SelectionTextInputEventHandler UnknownInput;
        internal bool RaiseKeyword(string k) { if (KeywordInput == null) return false; KeywordInput(this, new SelectionTextInputEventArgs(k)); return true; }
    }
    public class SelectionTextInputEventArgs : EventArgs
    {
        public SelectionTextInputEventArgs(string input) { Input = input; }
        public string Input { get; }
        /// <summary>
        /// This does nothing in this stub. In AutoCAD a KeywordInput or UnknownInput handler calls
        /// it to add objects to the selection being built.
        /// </summary>
        public void AddObjects(ObjectId[] ids) { }
    }
    public delegate void SelectionTextInputEventHandler(object sender, SelectionTextInputEventArgs e);

    public class PromptResult
    {
        internal PromptResult(PromptStatus s, string str) { Status = s; StringResult = str ?? ""; }
        public PromptStatus Status { get; }
        public string StringResult { get; }
        public override string ToString() => "(" + Status + "," + StringResult + ")";
    }
    public class PromptPointResult : PromptResult { internal PromptPointResult(PromptStatus s, string str, Point3d v) : base(s, str) { Value = v; } public Point3d Value { get; } }
    public class PromptDoubleResult : PromptResult { internal PromptDoubleResult(PromptStatus s, string str, double v) : base(s, str) { Value = v; } public double Value { get; } }
    public class PromptIntegerResult : PromptResult { internal PromptIntegerResult(PromptStatus s, string str, int v) : base(s, str) { Value = v; } public int Value { get; } }
    public class PromptEntityResult : PromptResult
    {
        internal PromptEntityResult(PromptStatus s, string str, ObjectId id, Point3d p) : base(s, str) { ObjectId = id; PickedPoint = p; }
        public ObjectId ObjectId { get; }
        public Point3d PickedPoint { get; }
    }
    public class PromptNestedEntityResult : PromptEntityResult
    {
        internal PromptNestedEntityResult(PromptStatus s, string str, ObjectId id, Point3d p, ObjectId[] containers, Matrix3d xf) : base(s, str, id, p) { this.containers = containers; Transform = xf; }
        readonly ObjectId[] containers;
        public ObjectId[] GetContainers() => containers;
        public Matrix3d Transform { get; }
    }
    public class PromptSelectionResult : PromptResult
    {
        internal PromptSelectionResult(PromptStatus s, SelectionSet ss) : base(s, "") { Value = ss; }
        public SelectionSet Value { get; }
    }

    public abstract class SelectedObject
    {
        public ObjectId ObjectId { get; protected set; }
        /// <summary>
        /// These are fixed values: every selected object reports NonGraphical, with no graphics
        /// marker and no subentities. AutoCAD reports how each object was actually picked.
        /// </summary>
        public SelectionMethod SelectionMethod => SelectionMethod.NonGraphical;
        public IntPtr GraphicsSystemMarker => IntPtr.Zero;
        public SelectedSubObject[] GetSubentities() => new SelectedSubObject[0];
    }
    public class SelectedSubObject { }
    internal class SelectedId : SelectedObject { public SelectedId(ObjectId id) { ObjectId = id; } }

    public abstract class SelectionSet : IEnumerable
    {
        public abstract int Count { get; }
        public abstract ObjectId[] GetObjectIds();
        public abstract SelectedObject this[int i] { get; }
        public abstract IEnumerator GetEnumerator();
        public static SelectionSet FromObjectIds(ObjectId[] ids) => new IdSelectionSet(ids);
        public void Dispose() { }
    }
    internal class IdSelectionSet : SelectionSet
    {
        readonly ObjectId[] ids;
        public IdSelectionSet(IEnumerable<ObjectId> i) { ids = i.ToArray(); }
        public override int Count => ids.Length;
        public override ObjectId[] GetObjectIds() => (ObjectId[])ids.Clone();
        public override SelectedObject this[int i] => new SelectedId(ids[i]);
        public override IEnumerator GetEnumerator() => ids.Select(i => (SelectedObject)new SelectedId(i)).GetEnumerator();
    }

    /// <summary>Selection filter: DXF group codes with the host's wildcards and the -4 logical groupings.</summary>
    public class SelectionFilter
    {
        readonly TypedValue[] list;
        public SelectionFilter(TypedValue[] value) { list = value ?? new TypedValue[0]; }
        public TypedValue[] GetFilter() => list;
        internal bool Matches(Entity e) { int i = 0; return Group(e, ref i, "and", list.Length); }
        bool Group(Entity e, ref int i, string op, int end)
        {
            var results = new List<bool>();
            while (i < end)
            {
                var tv = list[i];
                if (tv.TypeCode == -4)
                {
                    string s = Convert.ToString(tv.Value).Trim().ToLowerInvariant();
                    if (s.StartsWith("<")) { i++; results.Add(Group(e, ref i, s.Substring(1), end)); continue; }
                    if (s.EndsWith(">")) { i++; break; }
                    // relational test on the next item
                    i++; if (i < end) results.Add(Relational(e, s, list[i])); i++; continue;
                }
                results.Add(Test(e, tv)); i++;
            }
            switch (op)
            {
                case "or": return results.Any(x => x);
                case "not": return !results.All(x => x);
                case "xor": return results.Count(x => x) == 1;
                default: return results.All(x => x);
            }
        }
        static bool Relational(Entity e, string op, TypedValue tv)
        {
            var v = Value(e, tv.TypeCode); if (v == null) return false;
            try
            {
                double a = Convert.ToDouble(v, CultureInfo.InvariantCulture), b = Convert.ToDouble(tv.Value, CultureInfo.InvariantCulture);
                switch (op) { case "*": return true; case "=": return a == b; case "!=": case "/=": case "<>": return a != b; case "<": return a < b; case "<=": return a <= b; case ">": return a > b; case ">=": return a >= b; case "&": return ((long)a & (long)b) != 0; case "&=": return ((long)a & (long)b) == (long)b; }
            }
            catch (FormatException) { }
            return false;
        }
        internal static string DxfNameOf(Type t) => DxfName((Entity)System.Runtime.Serialization.FormatterServices.GetUninitializedObject(t));
        internal static string DxfName(Entity e)
        {
            switch (e)
            {
                case AttributeDefinition _: return "ATTDEF";
                case AttributeReference _: return "ATTRIB";
                case DBText _: return "TEXT";
                case DatabaseServices.Polyline _: return "LWPOLYLINE";
                case Polyline2d _: case Polyline3d _: return "POLYLINE";
                case BlockReference _: return "INSERT";
                case MText _: return "MTEXT";
                case MLeader _: return "MULTILEADER";
                case DBPoint _: return "POINT";
                case Dimension _: return "DIMENSION";
                case DatabaseServices.Viewport _: return "VIEWPORT";
                case Solid _: return "SOLID";
                case Solid3d _: return "3DSOLID";
                case Face _: return "3DFACE";
                case RasterImage r when !(r is Wipeout): return "IMAGE";
                case Vertex2d _: case PolylineVertex3d _: return "VERTEX";
                default: return e.GetType().Name.ToUpperInvariant();
            }
        }
        static object Value(Entity e, int code)
        {
            switch (code)
            {
                case 0: return DxfName(e);
                case 8: return e.Layer;
                case 6: return e.Linetype;
                case 62: return e.Color.IsByLayer ? 256 : e.Color.IsByBlock ? 0 : (int)e.ColorIndex;
                case 2: return e is BlockReference b ? b.Name : e is AttributeReference a ? a.Tag : e is AttributeDefinition d ? d.Tag : null;
                case 1: return e is DBText t ? t.TextString : e is MText m ? m.Contents : null;
                case 7: return e is DBText t2 ? t2.TextStyleName : e is MText m2 ? m2.TextStyleName : null;
                case 410: { var o = e.OwnerId.Obj as BlockTableRecord; return o?.LayoutId.Obj is Layout l ? l.LayoutName : "Model"; }
                case 67: { var o = e.OwnerId.Obj as BlockTableRecord; return o != null && o.Name.StartsWith("*Paper", StringComparison.OrdinalIgnoreCase) ? 1 : 0; }
                case 70: return e is DatabaseServices.Polyline p ? (p.Closed ? 1 : 0) : e is PolylineVertexOwner q ? (q.Closed ? 1 : 0) : 0;
                case 40: return e is Circle c ? c.Radius : e is Arc r ? r.Radius : e is DBText t3 ? t3.Height : (object)null;
                case 100: return e.GetType().Name;
                case 370: return (int)e.LineWeight;
                default: return null;
            }
        }
        static bool Test(Entity e, TypedValue tv)
        {
            int code = tv.TypeCode;
            if (code == 1001) return e.GetXDataForApplication(Convert.ToString(tv.Value)) != null;
            if (code == 100) return string.Equals(Convert.ToString(tv.Value), "AcDb" + e.GetType().Name, StringComparison.OrdinalIgnoreCase) || e.GetType().Name.Equals(Convert.ToString(tv.Value).Replace("AcDb", ""), StringComparison.OrdinalIgnoreCase) || RXClass.GetClass(e.GetType()).Name.Equals(Convert.ToString(tv.Value), StringComparison.OrdinalIgnoreCase);
            var v = Value(e, code);
            if (v == null) return false;
            if (tv.Value is string pat && v is string s)
            {
                if (code == 2 && e is BlockReference br && ApplicationServices.Core.Wildcard.Match(((BlockTableRecord)br.DynamicBlockTableRecord.Obj)?.Name ?? "", pat)) return true;
                return ApplicationServices.Core.Wildcard.Match(s, pat);
            }
            try { return Convert.ToDouble(v, CultureInfo.InvariantCulture) == Convert.ToDouble(tv.Value, CultureInfo.InvariantCulture); }
            catch (FormatException) { return string.Equals(Convert.ToString(v), Convert.ToString(tv.Value), StringComparison.OrdinalIgnoreCase); }
        }
    }

    public class PromptDoubleResultEventArgs : EventArgs { internal PromptDoubleResultEventArgs(PromptDoubleResult r) { Result = r; } public PromptDoubleResult Result { get; } }
    public delegate void PromptDoubleResultEventHandler(object sender, PromptDoubleResultEventArgs e);
    public class PromptAngleOptionsEventArgs : EventArgs { internal PromptAngleOptionsEventArgs(PromptAngleOptions o) { Options = o; } public PromptAngleOptions Options { get; } }
    public delegate void PromptAngleOptionsEventHandler(object sender, PromptAngleOptionsEventArgs e);
    public class PromptPointResultEventArgs : EventArgs { internal PromptPointResultEventArgs(PromptPointResult r) { Result = r; } public PromptPointResult Result { get; } }
    public delegate void PromptPointResultEventHandler(object sender, PromptPointResultEventArgs e);
    public class PromptSelectionResultEventArgs : EventArgs { internal PromptSelectionResultEventArgs(PromptSelectionResult r) { Result = r; } public PromptSelectionResult Result { get; } }
    public delegate void PromptSelectionResultEventHandler(object sender, PromptSelectionResultEventArgs e);
    public class PromptStringResultEventArgs : EventArgs { internal PromptStringResultEventArgs(PromptResult r) { Result = r; } public PromptResult Result { get; } }
    public delegate void PromptStringResultEventHandler(object sender, PromptStringResultEventArgs e);
    public class SelectionAddedEventArgs : EventArgs
    {
        internal SelectionAddedEventArgs(SelectionSet added) { AddedObjects = added; }
        public SelectionSet AddedObjects { get; }
        public SelectionSet Selection => AddedObjects;
        internal readonly List<int> removed = new List<int>();
        public void Remove(int index) => removed.Add(index);
        /// <summary>
        /// This is ignored in this stub, while Remove is honoured by the editor's Result method. In
        /// AutoCAD a SelectionAdded handler can add objects this way.
        /// </summary>
        public void Add(SelectedObject o) { }
    }
    public delegate void SelectionAddedEventHandler(object sender, SelectionAddedEventArgs e);
    public class SelectionRemovedEventArgs : EventArgs { public SelectionSet RemovedObjects { get; internal set; } public SelectionSet Selection { get; internal set; } public void Add(int i) { } }
    public delegate void SelectionRemovedEventHandler(object sender, SelectionRemovedEventArgs e);
    public class PointMonitorEventArgs : EventArgs { public InputPointContext Context { get; internal set; } public void AppendToolTipText(string s) { } }
    public delegate void PointMonitorEventHandler(object sender, PointMonitorEventArgs e);
    public class InputPointContext { public Point3d ComputedPoint { get; internal set; } public Point3d RawPoint { get; internal set; } }

    public class ViewTableRecordView : ViewTableRecord { }

    public sealed class Editor
    {
        readonly Document doc;
        ObjectId[] implied = new ObjectId[0];
        ObjectId[] previous = new ObjectId[0];
        Point3d last = Point3d.Origin;
        internal Editor(Document d) { doc = d; }
        public Document Document => doc;
        public bool IsQuiescent => AcStandIn.HostSession.CurrentCommand == null;
        public bool IsDragging { get; private set; }
        public bool IsQuiescentForTransparentCommand => true;
        public Matrix3d CurrentUserCoordinateSystem { get; set; } = Matrix3d.Identity;
        public ObjectId CurrentViewportObjectId => doc.Database.CurrentViewportTableRecordId;
        public ObjectId ActiveViewportId => CurrentViewportObjectId;
        public bool UseCommandLineInterface => true;
        ViewTableRecord view = new ViewTableRecord { CenterPoint = new Point2d(210, 148.5), Height = 297, Width = 420 };

        public event SelectionAddedEventHandler SelectionAdded;
        public event SelectionRemovedEventHandler SelectionRemoved;
        public event PromptDoubleResultEventHandler PromptedForDouble;
        public event PromptDoubleResultEventHandler PromptedForDistance;
        public event PromptDoubleResultEventHandler PromptedForAngle;
        public event PromptPointResultEventHandler PromptedForPoint;
        public event PromptSelectionResultEventHandler PromptedForSelection;
        public event PromptStringResultEventHandler PromptedForString;
        public event PromptStringResultEventHandler PromptedForKeyword;
        public event PromptAngleOptionsEventHandler PromptingForAngle;
        /// <summary>
        /// This event is declared but never raised, since GetDistance does not call it. AutoCAD
        /// raises it before it shows a distance prompt.
        /// </summary>
        public event PromptAngleOptionsEventHandler PromptingForDistance;
        public event PointMonitorEventHandler PointMonitor;
        public event EventHandler EnteringQuiescentState;
        public event DraggingEventHandler Dragging;
        public event DraggingEndedEventHandler DraggingEnded;
        public event EventHandler LeavingQuiescentState;

        public void WriteMessage(string message) => AcStandIn.HostSession.Write(message ?? "");
        public void WriteMessage(string format, params object[] args) => AcStandIn.HostSession.Write(args == null || args.Length == 0 ? format : string.Format(format, args));
        public void PostCommandPrompt() => AcStandIn.HostSession.Write("\nCommand: ");
        /// <summary>
        /// These display and space calls do nothing here. No regeneration happens, and
        /// SwitchToModelSpace and SwitchToPaperSpace leave the current space as it is, whereas
        /// AutoCAD moves between a layout's model and paper space.
        /// </summary>
        public void Regen() { }
        public void UpdateScreen() { }
        public void UpdateTiledViewportsFromDatabase() { }
        public void UpdateTiledViewportsInDatabase() { }
        public void ApplyCurDwgLayerTableChanges() { }
        public void SwitchToModelSpace() { }
        public void SwitchToPaperSpace() { }
        public void TurnForcedPickOn() { }
        public void TurnForcedPickOff() { }
        public ViewTableRecord GetCurrentView() => (ViewTableRecord)view.Clone();
        public void SetCurrentView(ViewTableRecord v) { view = (ViewTableRecord)v.Clone(); }
        /// <summary>
        /// Screen pixels are copied straight into drawing coordinates and back, and
        /// GetViewportNumber always gives 2. AutoCAD converts these through the current view and
        /// viewport.
        /// </summary>
        public Point3d PointToWorld(System.Drawing.Point p) => new Point3d(p.X, p.Y, 0);
        public Point3d PointToWorld(System.Drawing.Point p, int vp) => new Point3d(p.X, p.Y, 0);
        public System.Drawing.Point PointToScreen(Point3d p, int vp) => new System.Drawing.Point((int)p.X, (int)p.Y);
        public EditorUserInteraction StartUserInteraction(IntPtr hwnd) => new EditorUserInteraction();
        public EditorUserInteraction StartUserInteraction(System.Windows.Forms.Control c) => new EditorUserInteraction();
        public int GetViewportNumber(System.Drawing.Point p) => 2;
        public Matrix3d WCS2DCS() => Matrix3d.Identity;

        /// <summary>Runs host commands given as tokens (the stand-in host knows only the plug-ins' commands).</summary>
        public PromptStatus Command(params object[] parameters)
        {
            AcStandIn.HostSession.RunTokens(parameters.Select(p => p is Point3d q ? Pt(q) : p is ObjectId id ? id.Handle.ToString() : Convert.ToString(p, CultureInfo.InvariantCulture)).ToArray());
            return PromptStatus.OK;
        }
        public System.Threading.Tasks.Task CommandAsync(params object[] parameters) { Command(parameters); return System.Threading.Tasks.Task.FromResult(0); }
        static string Pt(Point3d p) => p.X.ToString(CultureInfo.InvariantCulture) + "," + p.Y.ToString(CultureInfo.InvariantCulture) + "," + p.Z.ToString(CultureInfo.InvariantCulture);

        // ------------------------------------------------------------ prompts
        /// <summary>Reads the next answer; null when the input is over (the prompt is then cancelled).</summary>
        string Ask(string prompt)
        {
            AcStandIn.HostSession.Write(prompt);
            var s = AcStandIn.HostSession.ReadAnswer();
            if (s != null) AcStandIn.HostSession.Echo(s);
            if (s != null && (s == "^C" || s.Equals("*Cancel*", StringComparison.OrdinalIgnoreCase) || s == "\u001b")) return null;
            // 'NAME at a prompt runs a transparent command; what it sends answers this prompt
            if (s != null && s.StartsWith("'") && AcStandIn.HostSession.Commands.TryGetValue(s.Substring(1).Trim(), out var tc)
                && (tc.Flags & CommandFlags.Transparent) != 0 && AcStandIn.HostSession.RunCommand(s)) { AcStandIn.HostSession.SentAnswersPrompt(); return Ask(prompt); }
            return s;
        }

        internal bool TryParsePoint(string s, out Point3d p)
        {
            p = Point3d.Origin; s = s.Trim();
            bool rel = s.StartsWith("@"); if (rel) s = s.Substring(1);
            int lt = s.IndexOf('<');
            if (lt > 0)
            {
                if (!double.TryParse(s.Substring(0, lt), NumberStyles.Float, CultureInfo.InvariantCulture, out var d) || !double.TryParse(s.Substring(lt + 1), NumberStyles.Float, CultureInfo.InvariantCulture, out var a)) return false;
                // Polar answers are read as degrees counted from the world X axis, and with @ the
                // offset is added to the last point. Neither gets the UCS transform that absolute
                // x,y,z answers get below, while AutoCAD reads typed coordinates in the current
                // UCS and angle settings. For example, "@10<90" after a last point of (5,5,0)
                // gives (5,15,0).
                a *= Math.PI / 180; var v = new Vector3d(d * Math.Cos(a), d * Math.Sin(a), 0); p = rel ? last + v : Point3d.Origin + v; return true;
            }
            var parts = s.Split(',');
            if (parts.Length < 2 || parts.Length > 3) return false;
            var n = new double[3];
            for (int i = 0; i < parts.Length; i++) if (!double.TryParse(parts[i].Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, out n[i])) return false;
            // A relative x,y,z offset is added in world axes, because only absolute answers pass
            // through CurrentUserCoordinateSystem on the next line. AutoCAD applies the UCS to
            // relative input as well.
            p = rel ? last + new Vector3d(n) : new Point3d(n);
            if (!rel) p = p.TransformBy(CurrentUserCoordinateSystem);
            return true;
        }

        public PromptPointResult GetPoint(string message) => GetPoint(new PromptPointOptions(message));
        public PromptPointResult GetPoint(PromptPointOptions o)
        {
            var r = ReadPoint(o.Text, o.Keywords, o.AllowNone, o.AllowArbitraryInput, o.UseBasePoint ? o.BasePoint : (Point3d?)null);
            PromptedForPoint?.Invoke(this, new PromptPointResultEventArgs(r));
            return r;
        }
        public PromptPointResult GetCorner(string message, Point3d basePoint) => GetCorner(new PromptCornerOptions(message, basePoint));
        public PromptPointResult GetCorner(PromptCornerOptions o) => ReadPoint(o.Text, o.Keywords, o.AllowNone, o.AllowArbitraryInput, o.BasePoint);

        PromptPointResult ReadPoint(string prompt, KeywordCollection kw, bool allowNone, bool arbitrary, Point3d? basePoint)
        {
            for (; ; )
            {
                var s = Ask(prompt);
                if (s == null) return new PromptPointResult(PromptStatus.Cancel, "", Point3d.Origin);
                if (s.Trim().Length == 0) { if (allowNone || kw.Default != null) return kw.Default != null ? new PromptPointResult(PromptStatus.Keyword, kw.Default, Point3d.Origin) : new PromptPointResult(PromptStatus.None, "", Point3d.Origin); continue; }
                var k = kw.Find(s.Trim()); if (k != null) return new PromptPointResult(PromptStatus.Keyword, k.GlobalName, Point3d.Origin);
                var snap = s.Trim().TrimStart('_').ToUpperInvariant();
                // Only these object snaps are understood, and each one takes the nearest such
                // point anywhere in the current space rather than within a pick aperture. AutoCAD
                // offers many more snap modes, such as MID and PER, and here those fall through as
                // ordinary answers.
                if (snap == "CEN" || snap == "END" || snap == "ENDP" || snap == "INT")
                {
                    // an object snap typed at the prompt: the point asked next is taken to the nearest such point of the drawing
                    var of = Ask("\nof ");
                    if (of == null) return new PromptPointResult(PromptStatus.Cancel, "", Point3d.Origin);
                    if (TryParsePoint(of, out var pick) && SnapPoint(snap, pick) is Point3d sp) { last = sp; AcStandIn.HostSession.LastPoint = sp; return new PromptPointResult(PromptStatus.OK, "", sp); }
                    WriteMessage("\nNo " + snap + " point found.");
                    continue;
                }
                if (TryParsePoint(s, out var p)) { last = p; AcStandIn.HostSession.LastPoint = p; return new PromptPointResult(PromptStatus.OK, "", p); }
                // A bare number with a base point is taken as a distance along +X, so base (1,2,0)
                // and the answer "5" give (6,2,0). AutoCAD's direct distance entry goes toward the
                // cursor instead.
                if (basePoint.HasValue && double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, out var dist))
                { p = basePoint.Value + Vector3d.XAxis * dist; last = p; return new PromptPointResult(PromptStatus.OK, "", p); }
                if (arbitrary) return new PromptPointResult(PromptStatus.Keyword, s, Point3d.Origin);
                WriteMessage("\nPoint or option keyword required.");
            }
        }

        /// <summary>CEN: the center of the circle or arc whose curve passes nearest; END(P): the nearest curve end;
        /// INT: the nearest crossing of two entities.</summary>
        Point3d? SnapPoint(string mode, Point3d pick)
        {
            var ents = SpaceEntities().Where(e => !e.IsErased).ToList();
            if (mode == "CEN")
                return ents.OfType<Circle>().Select(c => (c.Center, c.Radius)).Concat(ents.OfType<Arc>().Select(a => (a.Center, a.Radius)))
                    .OrderBy(c => Math.Abs(c.Center.DistanceTo(pick) - c.Radius)).Select(c => (Point3d?)c.Center).FirstOrDefault();
            var pts = new Point3dCollection();
            if (mode == "INT") { for (int i = 0; i < ents.Count; i++) for (int j = i + 1; j < ents.Count; j++) ents[i].IntersectWith(ents[j], Intersect.OnBothOperands, pts, IntPtr.Zero, IntPtr.Zero); }
            else foreach (var c in ents.OfType<Curve>()) { pts.Add(c.StartPoint); pts.Add(c.EndPoint); }
            return pts.OrderBy(q => q.DistanceTo(pick)).Select(q => (Point3d?)q).FirstOrDefault();
        }

        public PromptDoubleResult GetDouble(string message) => GetDouble(new PromptDoubleOptions(message));
        public PromptDoubleResult GetDouble(PromptDoubleOptions o)
        {
            var r = ReadNumber(o, o.Text + (o.UseDefaultValue ? " <" + o.DefaultValue.ToString(CultureInfo.InvariantCulture) + ">: " : ""), o.UseDefaultValue ? o.DefaultValue : (double?)null, false, null);
            PromptedForDouble?.Invoke(this, new PromptDoubleResultEventArgs(r));
            return r;
        }
        public PromptDoubleResult GetDistance(string message) => GetDistance(new PromptDistanceOptions(message));
        public PromptDoubleResult GetDistance(PromptDistanceOptions o)
        {
            var r = ReadNumber(o, o.Text + (o.UseDefaultValue ? " <" + o.DefaultValue.ToString(CultureInfo.InvariantCulture) + ">: " : ""), o.UseDefaultValue ? o.DefaultValue : (double?)null, false, o.UseBasePoint ? o.BasePoint : (Point3d?)null);
            PromptedForDistance?.Invoke(this, new PromptDoubleResultEventArgs(r));
            return r;
        }
        public PromptDoubleResult GetAngle(string message) => GetAngle(new PromptAngleOptions(message));
        public PromptDoubleResult GetAngle(PromptAngleOptions o)
        {
            PromptingForAngle?.Invoke(this, new PromptAngleOptionsEventArgs(o));
            for (; ; )
            {
                var s = Ask(o.Text);
                if (s == null) return new PromptDoubleResult(PromptStatus.Cancel, "", 0);
                if (s.Trim().Length == 0) { if (o.UseDefaultValue) return new PromptDoubleResult(PromptStatus.OK, "", o.DefaultValue); if (o.AllowNone) return new PromptDoubleResult(PromptStatus.None, "", 0); continue; }
                var k = o.Keywords.Find(s.Trim()); if (k != null) return new PromptDoubleResult(PromptStatus.Keyword, k.GlobalName, 0);
                // AllowZero and UseAngleBase are not checked, and a number is always read as
                // degrees from +X, so "90" gives about 1.5708. AutoCAD rejects zero when AllowZero
                // is false and follows the drawing's angle units and base.
                if (double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, out var deg)) { var r = new PromptDoubleResult(PromptStatus.OK, "", deg * Math.PI / 180); PromptedForAngle?.Invoke(this, new PromptDoubleResultEventArgs(r)); return r; }
                if (TryParsePoint(s, out var p)) { var b = o.UseBasePoint ? o.BasePoint : last; return new PromptDoubleResult(PromptStatus.OK, "", Math.Atan2(p.Y - b.Y, p.X - b.X)); }
                if (o.AllowArbitraryInput) return new PromptDoubleResult(PromptStatus.Keyword, s, 0);
                WriteMessage("\nRequires valid numeric angle or second point.");
            }
        }
        PromptDoubleResult ReadNumber(PromptNumericalOptions o, string prompt, double? def, bool integer, Point3d? basePoint)
        {
            for (; ; )
            {
                var s = Ask(prompt);
                if (s == null) return new PromptDoubleResult(PromptStatus.Cancel, "", 0);
                if (s.Trim().Length == 0) { if (def.HasValue) return new PromptDoubleResult(PromptStatus.OK, "", def.Value); if (o.AllowNone) return new PromptDoubleResult(PromptStatus.None, "", 0); continue; }
                var k = o.Keywords.Find(s.Trim()); if (k != null) return new PromptDoubleResult(PromptStatus.Keyword, k.GlobalName, 0);
                double v;
                if (!double.TryParse(s.Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, out v))
                {
                    if (basePoint.HasValue && TryParsePoint(s, out var p)) v = basePoint.Value.DistanceTo(p);
                    else if (o is PromptDistanceOptions && TryParsePoint(s, out p))
                    {
                        // a distance without a base point: the point given is the first, the host asks for the second
                        var q = ReadPoint("\nSpecify second point: ", new KeywordCollection(), false, false, p);
                        if (q.Status != PromptStatus.OK) return new PromptDoubleResult(q.Status, "", 0);
                        v = p.DistanceTo(q.Value);
                    }
                    else if (o.AllowArbitraryInput) return new PromptDoubleResult(PromptStatus.Keyword, s, 0);
                    else { WriteMessage("\nRequires numeric value."); continue; }
                }
                if (!o.AllowZero && v == 0) { WriteMessage("\nValue must be nonzero."); continue; }
                if (!o.AllowNegative && v < 0) { WriteMessage("\nValue must be positive."); continue; }
                return new PromptDoubleResult(PromptStatus.OK, "", v);
            }
        }
        public PromptIntegerResult GetInteger(string message) => GetInteger(new PromptIntegerOptions(message));
        public PromptIntegerResult GetInteger(PromptIntegerOptions o)
        {
            for (; ; )
            {
                var r = ReadNumber(o, o.Text + (o.UseDefaultValue ? " <" + o.DefaultValue + ">: " : ""), o.UseDefaultValue ? o.DefaultValue : (double?)null, true, null);
                if (r.Status != PromptStatus.OK) return new PromptIntegerResult(r.Status, r.StringResult, 0);
                if (r.Value != Math.Floor(r.Value)) { WriteMessage("\nRequires an integer value."); continue; }
                if (r.Value < o.LowerLimit || r.Value > o.UpperLimit) { WriteMessage("\nValue out of range."); continue; }
                return new PromptIntegerResult(PromptStatus.OK, "", (int)r.Value);
            }
        }
        public PromptResult GetString(string message) => GetString(new PromptStringOptions(message));
        public PromptResult GetString(PromptStringOptions o)
        {
            var s = Ask(o.Text + (o.UseDefaultValue && !string.IsNullOrEmpty(o.DefaultValue) ? " <" + o.DefaultValue + ">: " : ""));
            PromptResult r;
            if (s == null) r = new PromptResult(PromptStatus.Cancel, "");
            else if (s.Length == 0 && o.UseDefaultValue) r = new PromptResult(PromptStatus.OK, o.DefaultValue);
            else
            {
                var k = o.Keywords.Count > 0 ? o.Keywords.Find(s.Trim()) : null;
                if (k != null) r = new PromptResult(PromptStatus.Keyword, k.GlobalName);
                else r = new PromptResult(PromptStatus.OK, o.AllowSpaces ? s : s.Split(' ')[0]);
            }
            PromptedForString?.Invoke(this, new PromptStringResultEventArgs(r));
            return r;
        }
        public PromptResult GetKeywords(string message, params string[] globalKeywords)
        {
            var o = new PromptKeywordOptions(message); foreach (var k in globalKeywords) o.Keywords.Add(k); return GetKeywords(o);
        }
        public PromptResult GetKeywords(PromptKeywordOptions o)
        {
            string def = o.Keywords.Default;
            for (; ; )
            {
                var s = Ask(o.Text + (def != null ? " <" + def + ">: " : ""));
                if (s == null) return new PromptResult(PromptStatus.Cancel, "");
                if (s.Trim().Length == 0)
                {
                    if (def != null) return new PromptResult(PromptStatus.OK, def);
                    if (o.AllowNone) return new PromptResult(PromptStatus.None, "");
                    continue;
                }
                var k = o.Keywords.Find(s.Trim());
                if (k != null) { var r = new PromptResult(PromptStatus.OK, k.GlobalName); PromptedForKeyword?.Invoke(this, new PromptStringResultEventArgs(r)); return r; }
                if (o.AllowArbitraryInput) return new PromptResult(PromptStatus.OK, s);
                WriteMessage("\nInvalid option keyword.");
            }
        }

        /// <summary>An entity answer: its handle, optionally followed by the picked point.</summary>
        bool TryEntity(string s, out ObjectId id, out Point3d pick)
        {
            id = ObjectId.Null; pick = Point3d.Origin;
            var parts = s.Trim().Split(new[] { ' ' }, 2, StringSplitOptions.RemoveEmptyEntries);
            if (parts.Length == 0) return false;
            long h; if (!long.TryParse(parts[0], NumberStyles.HexNumber, CultureInfo.InvariantCulture, out h)) return false;
            if (!doc.Database.TryGetObjectId(new Handle(h), out id) || id.IsErased || !(id.Obj is Entity e)) return false;
            pick = parts.Length > 1 && TryParsePoint(parts[1], out var p) ? p : e.PickPoint;
            return true;
        }
        public PromptEntityResult GetEntity(string message) => GetEntity(new PromptEntityOptions(message));
        public PromptEntityResult GetEntity(PromptEntityOptions o)
        {
            for (; ; )
            {
                var s = Ask(o.Text);
                if (s == null) return new PromptEntityResult(PromptStatus.Cancel, "", ObjectId.Null, Point3d.Origin);
                if (s.Trim().Length == 0) return new PromptEntityResult(o.AllowNone ? PromptStatus.None : PromptStatus.Error, "", ObjectId.Null, Point3d.Origin);
                var k = o.Keywords.Find(s.Trim()); if (k != null) return new PromptEntityResult(PromptStatus.Keyword, k.GlobalName, ObjectId.Null, Point3d.Origin);
                if (TryEntity(s, out var id, out var p))
                {
                    if (!o.Accepts(id.Obj)) { WriteMessage(o.reject.Length > 0 ? o.reject : "\nInvalid selection."); continue; }
                    if (!o.AllowObjectOnLockedLayer && id.Obj is Entity e && e.LayerId.Obj is LayerTableRecord l && l.IsLocked) { WriteMessage("\nThe object is on a locked layer."); continue; }
                    return new PromptEntityResult(PromptStatus.OK, "", id, p);
                }
                if (TryParsePoint(s, out var pt)) { WriteMessage("\nNothing selected."); continue; }
                WriteMessage("\nInvalid selection.");
            }
        }
        public PromptNestedEntityResult GetNestedEntity(string message) => GetNestedEntity(new PromptNestedEntityOptions(message));
        public PromptNestedEntityResult GetNestedEntity(PromptNestedEntityOptions o)
        {
            // answers: "<handle of the reference> <handle inside its block>" or a plain handle
            for (; ; )
            {
                var s = Ask(o.Text);
                if (s == null) return new PromptNestedEntityResult(PromptStatus.Cancel, "", ObjectId.Null, Point3d.Origin, new ObjectId[0], Matrix3d.Identity);
                if (s.Trim().Length == 0) return new PromptNestedEntityResult(o.AllowNone ? PromptStatus.None : PromptStatus.Error, "", ObjectId.Null, Point3d.Origin, new ObjectId[0], Matrix3d.Identity);
                var k = o.Keywords.Find(s.Trim()); if (k != null) return new PromptNestedEntityResult(PromptStatus.Keyword, k.GlobalName, ObjectId.Null, Point3d.Origin, new ObjectId[0], Matrix3d.Identity);
                var parts = s.Trim().Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
                // Only one level of nesting is modelled: the containers hold just the outer
                // reference, and Transform is its BlockTransform. AutoCAD lists every reference on
                // the path and composes their transforms.
                if (parts.Length == 2 && TryEntity(parts[0], out var outer, out var p) && outer.Obj is BlockReference br
                    && long.TryParse(parts[1], NumberStyles.HexNumber, CultureInfo.InvariantCulture, out var h) && doc.Database.TryGetObjectId(new Handle(h), out var inner))
                    return new PromptNestedEntityResult(PromptStatus.OK, "", inner, p, new[] { outer }, br.BlockTransform);
                if (TryEntity(s, out var id, out var q)) return new PromptNestedEntityResult(PromptStatus.OK, "", id, q, new ObjectId[0], Matrix3d.Identity);
                WriteMessage("\nInvalid selection.");
            }
        }

        // ------------------------------------------------------------ selection
        IEnumerable<Entity> SpaceEntities() => ((BlockTableRecord)doc.Database.CurrentSpaceId.Obj).Entities;
        PromptSelectionResult Result(IEnumerable<ObjectId> ids, SelectionFilter f)
        {
            var list = ids.Where(i => !i.IsNull && !i.IsErased && i.Obj is Entity e && (f == null || f.Matches(e))).Distinct().ToList();
            if (list.Count == 0) return new PromptSelectionResult(PromptStatus.Error, null);
            var ss = new IdSelectionSet(list);
            if (SelectionAdded != null)
            {
                var a = new SelectionAddedEventArgs(ss); SelectionAdded(this, a);
                if (a.removed.Count > 0) { list = list.Where((x, n) => !a.removed.Contains(n)).ToList(); if (list.Count == 0) return new PromptSelectionResult(PromptStatus.Error, null); ss = new IdSelectionSet(list); }
            }
            previous = list.ToArray();
            return new PromptSelectionResult(PromptStatus.OK, ss);
        }
        public PromptSelectionResult GetSelection() => GetSelection(new PromptSelectionOptions(), null);
        public PromptSelectionResult GetSelection(SelectionFilter filter) => GetSelection(new PromptSelectionOptions(), filter);
        public PromptSelectionResult GetSelection(PromptSelectionOptions o) => GetSelection(o, null);
        /// <summary>A selection answer: handles separated by spaces, or ALL, or P (previous), or W x1,y1 x2,y2 (window).</summary>
        public PromptSelectionResult GetSelection(PromptSelectionOptions o, SelectionFilter filter)
        {
            if (AcStandIn.HostSession.CommandUsesPickSet && implied.Length > 0)
            {
                var r0 = Result(implied, filter); implied = new ObjectId[0];
                if (r0.Status == PromptStatus.OK) return r0;
            }
            for (; ; )
            {
                // Options such as RejectObjectsOnLockedLayers, AllowDuplicates, SinglePickInSpace
                // and RejectPaperspaceViewport are not read anywhere in this selection path,
                // though AutoCAD applies them.
                var s = Ask(string.IsNullOrEmpty(o.MessageForAdding) ? "\nSelect objects: " : o.MessageForAdding);
                if (s == null) return new PromptSelectionResult(PromptStatus.Cancel, null);
                var t = s.Trim();
                if (t.Length == 0) return new PromptSelectionResult(PromptStatus.Error, null);
                var k = o.Keywords.Find(t);
                if (k != null) { if (o.RaiseKeyword(k.GlobalName)) continue; return new PromptSelectionResult(PromptStatus.Keyword, null); }
                var words = t.Split(new[] { ' ', ';' }, StringSplitOptions.RemoveEmptyEntries);
                if (words[0].Equals("ALL", StringComparison.OrdinalIgnoreCase)) { var r = Result(SpaceEntities().Select(e => e.ObjectId), filter); r = SingleOnly(o, r); return r; }
                if (words[0].Equals("P", StringComparison.OrdinalIgnoreCase)) return SingleOnly(o, Result(previous, filter));
                if ((words[0].Equals("W", StringComparison.OrdinalIgnoreCase) || words[0].Equals("C", StringComparison.OrdinalIgnoreCase)) && words.Length == 3 && TryParsePoint(words[1], out var a) && TryParsePoint(words[2], out var b))
                    return SingleOnly(o, words[0].Equals("W", StringComparison.OrdinalIgnoreCase) ? SelectWindow(a, b, filter) : SelectCrossingWindow(a, b, filter));
                var ids = new List<ObjectId>(); bool bad = false;
                foreach (var w in words)
                {
                    if (long.TryParse(w, NumberStyles.HexNumber, CultureInfo.InvariantCulture, out var h) && doc.Database.TryGetObjectId(new Handle(h), out var id) && id.Obj is Entity) ids.Add(id);
                    else bad = true;
                }
                if (bad && ids.Count == 0) { WriteMessage("\n*Invalid selection*"); continue; }
                if (o.SingleOnly && ids.Count > 1) ids = ids.Take(1).ToList();
                return Result(ids, filter);
            }
        }
        static PromptSelectionResult SingleOnly(PromptSelectionOptions o, PromptSelectionResult r) => r;
        public PromptSelectionResult SelectAll() => SelectAll(null);
        public PromptSelectionResult SelectAll(SelectionFilter filter)
        {
            var ids = doc.Database.AllObjects().OfType<Entity>().Where(e => !e.IsErased && e.OwnerId.Obj is BlockTableRecord b && b.IsLayout && !e.OwnerId.IsErased).Select(e => e.ObjectId);
            var list = ids.Where(i => filter == null || filter.Matches((Entity)i.Obj)).ToList();
            return list.Count == 0 ? new PromptSelectionResult(PromptStatus.Error, null) : new PromptSelectionResult(PromptStatus.OK, new IdSelectionSet(list));
        }
        public PromptSelectionResult SelectImplied() => implied.Length == 0 ? new PromptSelectionResult(PromptStatus.Error, null) : new PromptSelectionResult(PromptStatus.OK, new IdSelectionSet(implied.Where(i => !i.IsErased)));
        public void SetImpliedSelection(ObjectId[] ids) { implied = ids ?? new ObjectId[0]; doc.RaiseImpliedSelectionChanged(); }
        public void SetImpliedSelection(SelectionSet ss) => SetImpliedSelection(ss?.GetObjectIds());
        public PromptSelectionResult SelectPrevious() => previous.Length == 0 ? new PromptSelectionResult(PromptStatus.Error, null) : new PromptSelectionResult(PromptStatus.OK, new IdSelectionSet(previous.Where(i => !i.IsErased)));
        public PromptSelectionResult SelectLast()
        {
            var e = SpaceEntities().LastOrDefault(); return e == null ? new PromptSelectionResult(PromptStatus.Error, null) : new PromptSelectionResult(PromptStatus.OK, new IdSelectionSet(new[] { e.ObjectId }));
        }
        static bool Inside(Extents3d e, Point3d a, Point3d b)
        {
            double x0 = Math.Min(a.X, b.X), x1 = Math.Max(a.X, b.X), y0 = Math.Min(a.Y, b.Y), y1 = Math.Max(a.Y, b.Y);
            return e.MinPoint.X >= x0 && e.MaxPoint.X <= x1 && e.MinPoint.Y >= y0 && e.MaxPoint.Y <= y1;
        }
        /// <summary>
        /// Window tests compare bounding boxes only, so a crossing window can catch an entity whose
        /// box overlaps even when its curve misses the window. For example, a line from (0,0) to
        /// (10,10) is selected by the window (8,0)-(10,2) here, whereas AutoCAD tests the geometry
        /// itself.
        /// </summary>
        static bool Crosses(Extents3d e, Point3d a, Point3d b)
        {
            double x0 = Math.Min(a.X, b.X), x1 = Math.Max(a.X, b.X), y0 = Math.Min(a.Y, b.Y), y1 = Math.Max(a.Y, b.Y);
            return e.MaxPoint.X >= x0 && e.MinPoint.X <= x1 && e.MaxPoint.Y >= y0 && e.MinPoint.Y <= y1;
        }
        public PromptSelectionResult SelectWindow(Point3d a, Point3d b) => SelectWindow(a, b, null);
        public PromptSelectionResult SelectWindow(Point3d a, Point3d b, SelectionFilter f) => Result(SpaceEntities().Where(e => e.BoundsOrNull() is Extents3d x && Inside(x, a, b)).Select(e => e.ObjectId), f);
        public PromptSelectionResult SelectCrossingWindow(Point3d a, Point3d b) => SelectCrossingWindow(a, b, null);
        public PromptSelectionResult SelectCrossingWindow(Point3d a, Point3d b, SelectionFilter f) => Result(SpaceEntities().Where(e => e.BoundsOrNull() is Extents3d x && Crosses(x, a, b)).Select(e => e.ObjectId), f);
        public PromptSelectionResult SelectCrossingWindow(Point3d a, Point3d b, SelectionFilter f, bool forceSubEntitySelection) => SelectCrossingWindow(a, b, f);
        static Extents3d Box(Point3dCollection pts) { var e = new Extents3d(pts[0], pts[0]); foreach (var p in pts) e.AddPoint(p); return e; }
        public PromptSelectionResult SelectWindowPolygon(Point3dCollection pts) => SelectWindowPolygon(pts, null);
        /// <summary>
        /// Polygon selections are reduced to the polygon's bounding box, so a concave or slanted
        /// polygon selects like a rectangle. AutoCAD uses the polygon itself.
        /// </summary>
        public PromptSelectionResult SelectWindowPolygon(Point3dCollection pts, SelectionFilter f) { var b = Box(pts); return SelectWindow(b.MinPoint, b.MaxPoint, f); }
        public PromptSelectionResult SelectCrossingPolygon(Point3dCollection pts) => SelectCrossingPolygon(pts, null);
        public PromptSelectionResult SelectCrossingPolygon(Point3dCollection pts, SelectionFilter f) { var b = Box(pts); return SelectCrossingWindow(b.MinPoint, b.MaxPoint, f); }
        public PromptSelectionResult SelectFence(Point3dCollection pts) => SelectFence(pts, null);
        public PromptSelectionResult SelectFence(Point3dCollection pts, SelectionFilter f)
        {
            var fence = new DatabaseServices.Polyline(); for (int i = 0; i < pts.Count; i++) fence.AddVertexAt(i, new Point2d(pts[i].X, pts[i].Y), 0, 0, 0);
            return Result(SpaceEntities().Where(e => { var c = new Point3dCollection(); Intersections.Compute(fence, e, DatabaseServices.Intersect.OnBothOperands, c); return c.Count > 0; }).Select(e => e.ObjectId), f);
        }
        public PromptSelectionResult SelectAtPoint(Point3d p) => SelectAtPoint(p, null);
        /// <summary>
        /// The stub uses a fixed square of 1 by 1 drawing units around the point, whereas AutoCAD's
        /// pick aperture is sized in screen pixels.
        /// </summary>
        public PromptSelectionResult SelectAtPoint(Point3d p, SelectionFilter f) => SelectCrossingWindow(p - new Vector3d(0.5, 0.5, 0), p + new Vector3d(0.5, 0.5, 0), f);

        // ------------------------------------------------------------ jigs
        public PromptResult Drag(Jig jig)
        {
            IsDragging = true;
            try
            {
                // Sampler runs once, and Update or WorldDraw runs once after it on the single
                // answer read. AutoCAD calls them again and again as the cursor moves. A Cancel
                // from Sampler turns an OK answer into Cancel.
                jig.editor = this;
                var status = jig.RunSampler(new JigPrompts(this));
                var r = jig.lastResult ?? new PromptResult(PromptStatus.Cancel, "");
                if (r.Status == PromptStatus.OK && status != SamplerStatus.Cancel) jig.RunUpdate();
                if (status == SamplerStatus.Cancel && r.Status == PromptStatus.OK) return new PromptResult(PromptStatus.Cancel, "");
                return r;
            }
            finally { IsDragging = false; }
        }
        public PromptPointResult Drag(SelectionSet ss, string message, DragCallback callback)
        {
            Dragging?.Invoke(this, new DraggingEventArgs());
            var r = GetPoint(new PromptPointOptions(message));
            Matrix3d m = Matrix3d.Identity;
            // The callback runs once, with the final point, and the status it returns is ignored.
            // AutoCAD calls it on each cursor move while dragging.
            if (r.Status == PromptStatus.OK) callback(r.Value, ref m);
            DraggingEnded?.Invoke(this, new DraggingEndedEventArgs(r.Status, m));
            return r;
        }
        /// <summary>
        /// The PromptDragOptions constructor drops the selection set and callback it is given, so
        /// this is a plain point prompt with no drag callback.
        /// </summary>
        public PromptPointResult Drag(PromptDragOptions o) => GetPoint(new PromptPointOptions(o.Message));

        internal PromptResult AcquirePoint(JigPromptPointOptions o)
        {
            return ReadPoint(o.Text, o.Keywords, (o.UserInputControls & UserInputControls.NullResponseAccepted) != 0, (o.UserInputControls & UserInputControls.AcceptOtherInputString) != 0, o.UseBasePoint ? o.BasePoint : (Point3d?)null);
        }
        internal PromptDoubleResult AcquireNumber(JigPromptOptions o, bool angle, Point3d? basePoint, bool useBase)
        {
            for (; ; )
            {
                var s = Ask(o.Text);
                if (s == null) return new PromptDoubleResult(PromptStatus.Cancel, "", 0);
                if (s.Trim().Length == 0) { if ((o.UserInputControls & UserInputControls.NullResponseAccepted) != 0) return new PromptDoubleResult(PromptStatus.None, "", 0); continue; }
                var k = o.Keywords.Find(s.Trim()); if (k != null) return new PromptDoubleResult(PromptStatus.Keyword, k.GlobalName, 0);
                if (double.TryParse(s.Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, out var v)) return new PromptDoubleResult(PromptStatus.OK, "", angle ? v * Math.PI / 180 : v);
                if (TryParsePoint(s, out var p))
                {
                    var b = useBase && basePoint.HasValue ? basePoint.Value : last;
                    return new PromptDoubleResult(PromptStatus.OK, "", angle ? Math.Atan2(p.Y - b.Y, p.X - b.X) : b.DistanceTo(p));
                }
                WriteMessage("\nRequires numeric value.");
            }
        }
        internal PromptResult AcquireString(JigPromptStringOptions o)
        {
            var s = Ask(o.Text);
            if (s == null) return new PromptResult(PromptStatus.Cancel, "");
            var k = o.Keywords.Find(s.Trim()); if (k != null) return new PromptResult(PromptStatus.Keyword, k.GlobalName);
            return new PromptResult(PromptStatus.OK, s);
        }
    }

    public delegate SamplerStatus DragCallback(Point3d current, ref Matrix3d transformation);
    public class PromptDragOptions : PromptEditorOptions { public PromptDragOptions(SelectionSet ss, string message, DragCallback cb) : base(message) { } }
    public sealed class EditorUserInteraction : IDisposable { public void End() { } public void Dispose() { } }

    // ---------------------------------------------------------------- jigs
    public abstract class JigPromptOptions : PromptOptions
    {
        protected JigPromptOptions() : base("") { }
        protected JigPromptOptions(string message) : base(message) { }
        protected JigPromptOptions(string m, string k) : base(m, k) { }
        public UserInputControls UserInputControls { get; set; }
        public CursorType Cursor { get; set; }
    }
    public abstract class JigPromptGeometryOptions : JigPromptOptions
    {
        protected JigPromptGeometryOptions() { }
        protected JigPromptGeometryOptions(string m) : base(m) { }
        protected JigPromptGeometryOptions(string m, string k) : base(m, k) { }
        public Point3d BasePoint { get; set; }
        public bool UseBasePoint { get; set; }
    }
    public class JigPromptPointOptions : JigPromptGeometryOptions
    {
        public JigPromptPointOptions() { }
        public JigPromptPointOptions(string message) : base(message) { }
        public JigPromptPointOptions(string m, string k) : base(m, k) { }
    }
    public class JigPromptDistanceOptions : JigPromptGeometryOptions
    {
        public JigPromptDistanceOptions() { }
        public JigPromptDistanceOptions(string message) : base(message) { }
        public double DefaultValue { get; set; }
    }
    public class JigPromptAngleOptions : JigPromptGeometryOptions
    {
        public JigPromptAngleOptions() { }
        public JigPromptAngleOptions(string message) : base(message) { }
        public double DefaultValue { get; set; }
    }
    public class JigPromptStringOptions : JigPromptOptions
    {
        public JigPromptStringOptions() { }
        public JigPromptStringOptions(string message) : base(message) { }
        public string DefaultValue { get; set; }
    }

    public class JigPrompts
    {
        readonly Editor ed; internal Jig jig;
        internal JigPrompts(Editor e) { ed = e; }
        public PromptPointResult AcquirePoint(JigPromptPointOptions o) { var r = (PromptPointResult)ed.AcquirePoint(o); jig.lastResult = r; return r; }
        public PromptPointResult AcquirePoint(string message) => AcquirePoint(new JigPromptPointOptions(message));
        public PromptDoubleResult AcquireDistance(JigPromptDistanceOptions o) { var r = ed.AcquireNumber(o, false, o.BasePoint, o.UseBasePoint); jig.lastResult = r; return r; }
        public PromptDoubleResult AcquireDistance(string message) => AcquireDistance(new JigPromptDistanceOptions(message));
        public PromptDoubleResult AcquireAngle(JigPromptAngleOptions o) { var r = ed.AcquireNumber(o, true, o.BasePoint, o.UseBasePoint); jig.lastResult = r; return r; }
        public PromptDoubleResult AcquireAngle(string message) => AcquireAngle(new JigPromptAngleOptions(message));
        public PromptResult AcquireString(JigPromptStringOptions o) { var r = ed.AcquireString(o); jig.lastResult = r; return r; }
        public PromptResult AcquireString(string message) => AcquireString(new JigPromptStringOptions(message));
    }

    public abstract class Jig
    {
        internal Editor editor; internal PromptResult lastResult;
        protected abstract SamplerStatus Sampler(JigPrompts prompts);
        internal SamplerStatus RunSampler(JigPrompts p) { p.jig = this; lastResult = null; return Sampler(p); }
        internal abstract void RunUpdate();
    }

    public abstract class EntityJig : Jig
    {
        protected EntityJig(Entity entity) { Entity = entity; }
        public Entity Entity { get; }
        public Entity GetEntity() => Entity;
        protected abstract bool Update();
        internal override void RunUpdate() => Update();
    }

    public abstract class DrawJig : Jig
    {
        protected abstract bool WorldDraw(WorldDraw draw);
        protected virtual void ViewportDraw(ViewportDraw draw) { }
        /// <summary>
        /// This draws once into a new WorldDraw that is then thrown away, and ViewportDraw is never
        /// called. AutoCAD calls WorldDraw for each sample to show the jig on screen.
        /// </summary>
        internal override void RunUpdate() { var wd = new WorldDraw(); wd.IsDragging = true; WorldDraw(wd); }
    }
}

namespace Autodesk.AutoCAD.EditorInput
{
    public class DraggingEndedEventArgs : EventArgs
    {
        internal DraggingEndedEventArgs(PromptStatus s, Autodesk.AutoCAD.Geometry.Matrix3d m) { Status = s; Transform = m; }
        public PromptStatus Status { get; }
        public Autodesk.AutoCAD.Geometry.Matrix3d Transform { get; }
        public Autodesk.AutoCAD.Geometry.Point3d Offset => Transform.Origin;
    }
    public delegate void DraggingEndedEventHandler(object sender, DraggingEndedEventArgs e);
    public class DraggingEventArgs : EventArgs { }
    public delegate void DraggingEventHandler(object sender, DraggingEventArgs e);
}
