// Stands in for AutoCAD: Autodesk.AutoCAD.GraphicsInterface (drawables, world draw, text styles for measuring).
using System;
using Autodesk.AutoCAD.DatabaseServices;
using Autodesk.AutoCAD.Geometry;
using Autodesk.AutoCAD.Runtime;

namespace Autodesk.AutoCAD.GraphicsInterface
{
    /// <summary>
    /// Imitates the graphics interface that custom drawables use: most drawing calls return true
    /// without drawing, Geometry.Draw only records the entities given to it, and
    /// TextStyle.ExtentsBox estimates the text width with System.Drawing.
    /// </summary>
    public enum FillType { FillAlways = 1, FillNever = 2 }
    public enum DrawableType { Geometry = 0, DistantLight = 1, PointLight = 2, SpotLight = 3, AmbientLight = 4, SolidBackground = 5 }

    public abstract class Drawable : RXObject
    {
        public virtual ObjectId Id => ObjectId.Null;
        public virtual bool IsPersistent => false;
        public virtual int SetAttributes(DrawableTraits traits) => 0;
        protected virtual bool SubWorldDraw(WorldDraw wd) => true;
        protected virtual void SubViewportDraw(ViewportDraw vd) { }
        internal bool CallWorldDraw(WorldDraw wd) => SubWorldDraw(wd);
    }

    public class DrawableTraits : RXObject { }

    public struct FontDescriptor
    {
        public FontDescriptor(string typeface, bool bold, bool italic, int characterSet, int pitchAndFamily)
        { TypeFace = typeface ?? ""; Bold = bold; Italic = italic; CharacterSet = characterSet; PitchAndFamily = pitchAndFamily; }
        public string TypeFace { get; }
        public bool Bold { get; }
        public bool Italic { get; }
        public int CharacterSet { get; }
        public int PitchAndFamily { get; }
    }

    public class TextStyle : IDisposable
    {
        public TextStyle() { }
        public FontDescriptor Font { get; set; }
        public string FileName { get; set; } = "";
        public string BigFontFileName { get; set; } = "";
        public double TextSize { get; set; } = 1;
        public double XScale { get; set; } = 1;
        public double ObliquingAngle { get; set; }
        public double TrackingPercent { get; set; } = 1;
        public bool Vertical { get; set; }
        public bool Backward { get; set; }
        public bool UpsideDown { get; set; }
        public bool Underlined { get; set; }
        public bool Overlined { get; set; }
        public bool IsShapeFile { get; set; }
        public string StyleName { get; set; } = "";
        public void LoadStyleRec() { }
        /// <summary>Text extents measured with the font (System.Drawing), in drawing units.</summary>
        public Extents2d ExtentsBox(string text, bool bigFontFile, bool useRawCodes, WorldDraw wd)
        {
            text = text ?? "";
            double w;
            try
            {
                // The text is measured at 100 pixels and then scaled: 250 px wide with TextSize
                // 2.5 and XScale 1 gives 6.25, and the height is always TextSize. AutoCAD measures
                // with the style's own font file instead, and that file is ignored here, as are
                // bigFontFile, useRawCodes and wd.
                using (var bmp = new System.Drawing.Bitmap(1, 1))
                using (var g = System.Drawing.Graphics.FromImage(bmp))
                using (var f = new System.Drawing.Font(string.IsNullOrEmpty(Font.TypeFace) ? "Arial" : Font.TypeFace, 100f, System.Drawing.GraphicsUnit.Pixel))
                {
                    var sz = g.MeasureString(text, f, int.MaxValue, System.Drawing.StringFormat.GenericTypographic);
                    w = sz.Width / 100.0 * TextSize * XScale;
                }
            }
            catch (System.Exception) { w = text.Length * TextSize * XScale * 0.8; }
            return new Extents2d(0, 0, w, TextSize);
        }
        public void Dispose() { }
    }

    public class SubEntityTraits
    {
        public short Color { get; set; }
        public Colors.EntityColor TrueColor { get; set; }
        public FillType FillType { get; set; } = FillType.FillNever;
        public ObjectId LayerId { get; set; }
        public ObjectId LineTypeId { get; set; }
        public LineWeight LineWeight { get; set; }
        public double LineTypeScale { get; set; } = 1;
        public double Thickness { get; set; }
        public Colors.Transparency Transparency { get; set; }
        public void SetSelectionMarker(IntPtr m) { }
    }

    public class Geometry
    {
        internal readonly System.Collections.Generic.List<Entity> Drawn = new System.Collections.Generic.List<Entity>();
        /// <summary>
        /// Unlike AutoCAD, nothing is drawn: entities are only collected in Drawn, and other
        /// drawables are dropped.
        /// </summary>
        public bool Draw(Drawable d) { if (d is Entity e) Drawn.Add(e); return true; }
        public bool Polyline(Point3dCollection pts, Vector3d normal, IntPtr marker) => true;
        public bool Polyline(DatabaseServices.Polyline pl, int from, int count) => true;
        public bool Polygon(Point3dCollection pts) => true;
        public bool Circle(Point3d c, double r, Vector3d n) => true;
        public bool CircularArc(Point3d c, double r, Vector3d n, Vector3d start, double sweep, ArcType t) => true;
        public bool Text(Point3d p, Vector3d n, Vector3d dir, double h, double w, double oblique, string s) => true;
        public bool Text(Point3d p, Vector3d n, Vector3d dir, string s, bool raw, TextStyle st) => true;
        public bool WorldLine(Point3d a, Point3d b) => true;
        public void PushModelTransform(Matrix3d m) { }
        public void PopModelTransform() { }
        public Matrix3d ModelToWorldTransform => Matrix3d.Identity;
    }
    public enum ArcType { ArcSimple = 0, ArcSector = 1, ArcChord = 2 }

    public class WorldGeometry : Geometry { }
    public class ViewportGeometry : Geometry { }

    public class WorldDraw : RXObject
    {
        public WorldGeometry Geometry { get; } = new WorldGeometry();
        public SubEntityTraits SubEntityTraits { get; } = new SubEntityTraits();
        public bool RegenAbort => false;
        public RegenType RegenType => RegenType.StandardDisplay;
        public bool IsDragging { get; internal set; }
        public int NumberOfIsolines => 4;
        public double Deviation(DeviationType t, Point3d p) => 0.01;
    }
    public class ViewportDraw : WorldDraw
    {
        public new ViewportGeometry Geometry { get; } = new ViewportGeometry();
        public Viewport Viewport { get; } = new Viewport();
    }
    public class Viewport { public Matrix3d EyeToWorldTransform => Matrix3d.Identity; public Matrix3d WorldToEyeTransform => Matrix3d.Identity; }
    public enum RegenType { StandardDisplay = 2, HideOrShadeCommand = 3, RenderCommand = 4, ForExplode = 5, SaveWorldDrawForProxy = 6 }
    public enum DeviationType { MaxDevForCircle = 0, MaxDevForCurve = 1 }

    public enum TransientDrawingMode { DirectShortTerm = 0, DirectTopmost = 1, Main = 2, Sprite = 3, Contrast = 4, Highlight = 5 }
    public class TransientManager
    {
        public static TransientManager CurrentTransientManager { get; } = new TransientManager();
        /// <summary>
        /// Shows nothing and always reports success, where AutoCAD would display the drawable.
        /// </summary>
        public bool AddTransient(Drawable d, TransientDrawingMode m, int subMode, IntegerCollection vps) => true;
        public bool EraseTransient(Drawable d, IntegerCollection vps) => true;
        public void EraseTransients(TransientDrawingMode m, int subMode, IntegerCollection vps) { }
        public void UpdateTransient(Drawable d, IntegerCollection vps) { }
    }
}
