// Stands in for AutoCAD's own STRETCH command as the underfloor-heating loops (021) send it (SSCHSOLSTRETCH:
// "_Stretch" then "C"): a crossing window, then a base point and a second point. The vertices of the polylines
// inside the window move by the displacement, other objects wholly inside move entirely; objects on locked
// layers stay.
using System;
using Autodesk.AutoCAD.DatabaseServices;
using Autodesk.AutoCAD.EditorInput;
using Autodesk.AutoCAD.Geometry;
using Autodesk.AutoCAD.Runtime;

namespace AcStandIn
{
    public static partial class HostCommands
    {
        [CommandMethod("STRETCH")]
        public static void Stretch()
        {
            var doc = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument;
            var ed = doc.Editor; var db = doc.Database;
            HostSession.Write("\nSelect objects to stretch by crossing-window or crossing-polygon...\nSelect objects: ");
            var s = Answer(); if (s == null) return;
            if (!s.TrimStart('_').Equals("C", StringComparison.OrdinalIgnoreCase)) { HostSession.Write("\n*Invalid selection* (this host stretches by a crossing window)\n"); return; }
            var c1 = ed.GetPoint(new PromptPointOptions("\nSpecify first corner: ")); if (c1.Status != PromptStatus.OK) return;
            var c2 = ed.GetCorner("\nSpecify opposite corner: ", c1.Value); if (c2.Status != PromptStatus.OK) return;
            HostSession.Write("\nSelect objects: "); Answer();
            var b = ed.GetPoint(new PromptPointOptions("\nSpecify base point: ")); if (b.Status != PromptStatus.OK) return;
            var t = ed.GetPoint(new PromptPointOptions("\nSpecify second point: ") { UseBasePoint = true, BasePoint = b.Value }); if (t.Status != PromptStatus.OK) return;
            double x0 = Math.Min(c1.Value.X, c2.Value.X), x1 = Math.Max(c1.Value.X, c2.Value.X), y0 = Math.Min(c1.Value.Y, c2.Value.Y), y1 = Math.Max(c1.Value.Y, c2.Value.Y);
            bool In(double x, double y) => x >= x0 && x <= x1 && y >= y0 && y <= y1;
            var d = t.Value - b.Value;
            int locked = 0;
            using (var tr = db.TransactionManager.StartTransaction())
            {
                var space = (BlockTableRecord)tr.GetObject(db.CurrentSpaceId, OpenMode.ForRead);
                foreach (ObjectId id in space)
                {
                    if (id.IsErased) continue;
                    var ent = (Entity)tr.GetObject(id, OpenMode.ForRead);
                    Extents3d ext; try { ext = ent.GeometricExtents; } catch (System.Exception) { continue; }
                    if (ext.MaxPoint.X < x0 || ext.MinPoint.X > x1 || ext.MaxPoint.Y < y0 || ext.MinPoint.Y > y1) continue;
                    if (((LayerTableRecord)tr.GetObject(ent.LayerId, OpenMode.ForRead)).IsLocked) { locked++; continue; }
                    if (ent is Polyline pl)
                    {
                        bool any = false;
                        for (int i = 0; i < pl.NumberOfVertices; i++) any |= In(pl.GetPoint2dAt(i).X, pl.GetPoint2dAt(i).Y);
                        if (!any) continue;
                        ent.UpgradeOpen();
                        for (int i = 0; i < pl.NumberOfVertices; i++) { var p = pl.GetPoint2dAt(i); if (In(p.X, p.Y)) pl.SetPointAt(i, new Point2d(p.X + d.X, p.Y + d.Y)); }
                    }
                    else if (In(ext.MinPoint.X, ext.MinPoint.Y) && In(ext.MaxPoint.X, ext.MaxPoint.Y)) { ent.UpgradeOpen(); ent.TransformBy(Matrix3d.Displacement(d)); }
                }
                tr.Commit();
            }
            if (locked > 0) HostSession.Write("\n" + locked + " were on a locked layer.\n");
        }
    }
}
