// Stands in for AutoCAD: the host commands PLINE, POINT and REGEN and the Lisp functions that plug-ins send (setvar, princ,
// command / vl-cmdf) - the host's own command set is not rebuilt.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;
using Autodesk.AutoCAD.ApplicationServices;
using Autodesk.AutoCAD.DatabaseServices;
using Autodesk.AutoCAD.EditorInput;
using Autodesk.AutoCAD.Geometry;

namespace AcStandIn
{
    public static partial class HostCommands
    {
        /// <summary>PLINE: a start point, then next points until Enter; a polyline of straight segments in the current space.</summary>
        [Autodesk.AutoCAD.Runtime.CommandMethod("PLINE")]
        public static void Pline()
        {
            var doc = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument;
            var ed = doc.Editor;
            var r = ed.GetPoint(new PromptPointOptions("\nSpecify start point: "));
            if (r.Status != PromptStatus.OK) return;
            var pts = new List<Point3d> { r.Value };
            for (; ; )
            {
                var o = new PromptPointOptions("\nSpecify next point: ") { AllowNone = true, UseBasePoint = true, BasePoint = pts[pts.Count - 1] };
                r = ed.GetPoint(o);
                if (r.Status != PromptStatus.OK) break;
                pts.Add(r.Value);
            }
            if (pts.Count < 2) return;
            var db = doc.Database;
            using (var tr = db.TransactionManager.StartTransaction())
            {
                var space = (BlockTableRecord)tr.GetObject(db.CurrentSpaceId, OpenMode.ForWrite);
                var pl = new Polyline();
                pl.SetDatabaseDefaults(db);
                for (int i = 0; i < pts.Count; i++) pl.AddVertexAt(i, new Point2d(pts[i].X, pts[i].Y), 0, 0, 0);
                pl.Elevation = pts[0].Z;
                space.AppendEntity(pl); tr.AddNewlyCreatedDBObject(pl, true);
                tr.Commit();
            }
        }

        /// <summary>POINT: one point, a point object in the current space (as 030's SSNODAL sends it).</summary>
        [Autodesk.AutoCAD.Runtime.CommandMethod("POINT")]
        public static void Point()
        {
            var db = HostApplicationServices.WorkingDatabase;
            HostSession.Write("\nCurrent point modes:  PDMODE=" + db.Pdmode + "  PDSIZE=" + db.Pdsize.ToString(CultureInfo.InvariantCulture));
            var r = Ed.GetPoint(new PromptPointOptions("\nSpecify a point: "));
            if (r.Status != PromptStatus.OK) return;
            using (var tr = db.TransactionManager.StartTransaction())
            {
                var space = (BlockTableRecord)tr.GetObject(db.CurrentSpaceId, OpenMode.ForWrite);
                var p = new DBPoint(r.Value);
                p.SetDatabaseDefaults(db);
                space.AppendEntity(p); tr.AddNewlyCreatedDBObject(p, true);
                tr.Commit();
            }
        }

        /// <summary>REGEN: the drawing is shown again (nothing to compute here).</summary>
        [Autodesk.AutoCAD.Runtime.CommandMethod("REGEN")]
        public static void Regen() => HostSession.Write("\nRegenerating model.\n");

        // ------------------------------------------------------------ Lisp
        /// <summary>Evaluates the expressions of a Lisp line (the functions plug-ins send).</summary>
        internal static void Lisp(string text)
        {
            var doc = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument;
            doc?.RaiseLispWillStart(text);
            try
            {
                int i = 0;
                for (; ; )
                {
                    while (i < text.Length && char.IsWhiteSpace(text[i])) i++;
                    if (i >= text.Length) break;
                    Eval(Read(text, ref i));
                }
            }
            catch (LispError e) { HostSession.Write("\n; error: " + e.Message + "\n"); }
            doc?.RaiseLispEnded();
        }

        sealed class LispError : System.Exception { public LispError(string m) : base(m) { } }
        sealed class Symbol { public Symbol(string n) { Name = n; } public string Name { get; } }

        static object Read(string s, ref int i)
        {
            while (i < s.Length && char.IsWhiteSpace(s[i])) i++;
            if (i >= s.Length) throw new LispError("malformed list on input");
            if (s[i] == '(')
            {
                i++; var list = new List<object>();
                for (; ; )
                {
                    while (i < s.Length && char.IsWhiteSpace(s[i])) i++;
                    if (i >= s.Length) throw new LispError("malformed list on input");
                    if (s[i] == ')') { i++; return list; }
                    list.Add(Read(s, ref i));
                }
            }
            if (s[i] == '"')
            {
                var sb = new StringBuilder(); i++;
                while (i < s.Length && s[i] != '"') { if (s[i] == '\\' && i + 1 < s.Length) i++; sb.Append(s[i++]); }
                i++; return sb.ToString();
            }
            int start = i;
            while (i < s.Length && !char.IsWhiteSpace(s[i]) && s[i] != '(' && s[i] != ')') i++;
            var atom = s.Substring(start, i - start);
            if (int.TryParse(atom, NumberStyles.Integer, CultureInfo.InvariantCulture, out var n)) return n;
            if (double.TryParse(atom, NumberStyles.Float, CultureInfo.InvariantCulture, out var d)) return d;
            return new Symbol(atom);
        }

        static object Eval(object x)
        {
            if (!(x is List<object> list)) return x is Symbol s && s.Name.Equals("nil", StringComparison.OrdinalIgnoreCase) ? null : x;
            if (list.Count == 0) return null;
            var name = (list[0] as Symbol)?.Name.ToLowerInvariant();
            var args = list.Skip(1).Select(Eval).ToList();
            switch (name)
            {
                case "setvar":
                    Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable(Convert.ToString(args[0]), args[1]);
                    return args[1];
                case "princ":
                    if (args.Count > 0 && args[0] != null) HostSession.Write(Convert.ToString(args[0], CultureInfo.InvariantCulture));
                    return args.Count > 0 ? args[0] : null;
                case "command":
                case "vl-cmdf":
                    HostSession.RunTokens(args.Select(a => a is IList<object> p && p.Count >= 2
                        ? string.Join(",", p.Select(c => Convert.ToString(c, CultureInfo.InvariantCulture)))
                        : Convert.ToString(a, CultureInfo.InvariantCulture)).ToList());
                    return null;
                default:
                    throw new LispError("no function definition: " + (name ?? "nil").ToUpperInvariant());
            }
        }
    }
}
