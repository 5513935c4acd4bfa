// Stands in for AutoCAD's own commands that the plug-ins run through Editor.Command: FILLET with its Polyline
// option (every corner of a lightweight polyline rounded with FILLETRAD; with radius 0 the rounded corners become
// sharp again), as the underfloor-heating loops (021) call it.
using System;
using System.Globalization;
using Autodesk.AutoCAD.DatabaseServices;
using Autodesk.AutoCAD.Geometry;
using Autodesk.AutoCAD.Runtime;

namespace AcStandIn
{
    public static partial class HostCommands
    {
        [CommandMethod("FILLET")]
        public static void Fillet()
        {
            for (; ; )
            {
                var db = HostApplicationServices.WorkingDatabase;
                double r = Convert.ToDouble(Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("FILLETRAD"), CultureInfo.InvariantCulture);
                HostSession.Write("\nCurrent settings: Radius = " + r.ToString(CultureInfo.InvariantCulture) + "\nSelect first object or [Polyline/Radius]: ");
                var s = Answer(); if (s == null) return;
                var k = s.TrimStart('_').ToUpperInvariant();
                if (k == "R" || k == "RADIUS")
                {
                    HostSession.Write("\nSpecify fillet radius: "); var v = Answer(); if (v == null) return;
                    Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("FILLETRAD", double.Parse(v, CultureInfo.InvariantCulture));
                    continue;
                }
                if (k != "P" && k != "POLYLINE") { HostSession.Write("\n*Invalid selection* (this host fillets polylines only)\n"); return; }
                HostSession.Write("\nSelect 2D polyline: "); var h = Answer(); if (h == null) return;
                if (!long.TryParse(h, NumberStyles.HexNumber, CultureInfo.InvariantCulture, out var hv) || !db.TryGetObjectId(new Handle(hv), out var id)) { HostSession.Write("\n*Invalid selection*\n"); return; }
                using (var tr = db.TransactionManager.StartTransaction())
                {
                    if (!(tr.GetObject(id, OpenMode.ForWrite) is Polyline pl)) { HostSession.Write("\nObject is not a polyline.\n"); return; }
                    int n = FilletPolyline(pl, r);
                    tr.Commit();
                    HostSession.Write("\n" + n + " lines were filleted\n");
                }
                return;
            }
        }

        static string Answer() { var s = HostSession.ReadAnswer(); if (s != null) HostSession.Echo(s); return s; }

        /// <summary>Takes the arcs between two straight segments out (their lines meet again), then with a radius
        /// above 0 rounds each corner between two straight segments that are long enough. Returns the corners rounded.</summary>
        internal static int FilletPolyline(Polyline pl, double r)
        {
            // sharp corners again: an arc whose neighbours are lines becomes the intersection of those lines
            for (int i = 0; i < pl.NumberOfVertices && pl.NumberOfVertices > 2; i++)
            {
                int segs = pl.Closed ? pl.NumberOfVertices : pl.NumberOfVertices - 1;
                if (i >= segs || pl.GetBulgeAt(i) == 0) continue;
                int prev = i - 1, next = i + 1;
                if (prev < 0) { if (!pl.Closed) continue; prev = pl.NumberOfVertices - 1; }
                if (next >= pl.NumberOfVertices) { if (!pl.Closed) continue; next = 0; }
                if (pl.GetBulgeAt(prev) != 0 || pl.GetBulgeAt(next) != 0) continue;
                Point2d a = pl.GetPoint2dAt(prev), b = pl.GetPoint2dAt(i), c = pl.GetPoint2dAt(next), d = pl.GetPoint2dAt((next + 1) % pl.NumberOfVertices);
                if (!Intersect(a, b, c, d, out var x)) continue;
                pl.SetPointAt(i, x); pl.SetBulgeAt(i, 0); pl.RemoveVertexAt(next);
                if (next < i) i--;
            }
            if (r <= 0) return 0;
            int count = 0;
            for (int i = 0; i < pl.NumberOfVertices; i++)
            {
                int n = pl.NumberOfVertices;
                int prev = i - 1, next = i + 1;
                if (prev < 0) { if (!pl.Closed) continue; prev = n - 1; }
                if (next >= n) { if (!pl.Closed) continue; next = 0; }
                if (pl.GetBulgeAt(prev) != 0 || pl.GetBulgeAt(i) != 0) continue;
                Point2d a = pl.GetPoint2dAt(prev), v = pl.GetPoint2dAt(i), c = pl.GetPoint2dAt(next);
                Vector2d u1 = a - v, u2 = c - v;
                double l1 = u1.Length, l2 = u2.Length; if (l1 == 0 || l2 == 0) continue;
                double theta = u1.GetAngleTo(u2); // the corner's angle
                if (theta < 1e-9 || Math.PI - theta < 1e-9) continue;
                double t = r / Math.Tan(theta / 2);
                // the segment ahead shares its length with the corner at its other end (when that one is rounded later)
                bool nextCorner = pl.Closed ? next != 0 : next != n - 1;
                if (t > l1 + 1e-9 || t > (nextCorner ? l2 / 2 : l2) + 1e-9) continue;
                Point2d p1 = v + u1 / l1 * t, p2 = v + u2 / l2 * t;
                double turn = (v.X - a.X) * (c.Y - v.Y) - (v.Y - a.Y) * (c.X - v.X);
                double bulge = Math.Tan((Math.PI - theta) / 4) * Math.Sign(turn);
                pl.SetPointAt(i, p1); pl.SetBulgeAt(i, bulge);
                pl.AddVertexAt(i + 1, p2, 0, 0, 0);
                i++; count++;
            }
            return count;
        }

        static bool Intersect(Point2d a, Point2d b, Point2d c, Point2d d, out Point2d x)
        {
            x = b;
            double den = (b.X - a.X) * (d.Y - c.Y) - (b.Y - a.Y) * (d.X - c.X);
            if (Math.Abs(den) < 1e-12) return false;
            double t = ((c.X - a.X) * (d.Y - c.Y) - (c.Y - a.Y) * (d.X - c.X)) / den;
            x = new Point2d(a.X + t * (b.X - a.X), a.Y + t * (b.Y - a.Y));
            return true;
        }
    }
}
