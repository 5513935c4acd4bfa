// Stands in for AutoCAD's own edit commands that the plug-ins' reactors follow (027, 030, 014: COPY, MIRROR, MOVE,
// ROTATE, SCALE and the grip stretch), in their command-line form: objects selected until Enter, then the points,
// angle or factor. As in the host, a copy is a deep clone that is then transformed (ObjectAppended, then
// ObjectModified), an edit opens its objects for write and transforms them (ObjectModified); the command events
// come around it as for any command.
using System.Collections.Generic;
using System.Linq;
using Autodesk.AutoCAD.DatabaseServices;
using Autodesk.AutoCAD.EditorInput;
using Autodesk.AutoCAD.Geometry;
using Autodesk.AutoCAD.Runtime;

namespace AcStandIn
{
    public static partial class HostCommands
    {
        static Editor Ed => Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor;

        [CommandMethod("COPY")]
        public static void Copy()
        {
            var ids = SelectObjects(); if (ids == null) return;
            var b = Ed.GetPoint(new PromptPointOptions("\nSpecify base point: ")); if (b.Status != PromptStatus.OK) return;
            for (; ; )
            {
                var t = Ed.GetPoint(new PromptPointOptions("\nSpecify second point or [Exit] <Exit>: ") { AllowNone = true, UseBasePoint = true, BasePoint = b.Value });
                if (t.Status != PromptStatus.OK) return;
                TransformObjects(Clone(ids), Matrix3d.Displacement(t.Value - b.Value));
            }
        }

        [CommandMethod("MOVE")]
        public static void Move()
        {
            var ids = SelectObjects(); if (ids == null) return;
            var b = Ed.GetPoint(new PromptPointOptions("\nSpecify base point: ")); if (b.Status != PromptStatus.OK) return;
            var t = Ed.GetPoint(new PromptPointOptions("\nSpecify second point: ") { UseBasePoint = true, BasePoint = b.Value }); if (t.Status != PromptStatus.OK) return;
            TransformObjects(ids, Matrix3d.Displacement(t.Value - b.Value));
        }

        [CommandMethod("ROTATE")]
        public static void Rotate()
        {
            var ids = SelectObjects(); if (ids == null) return;
            var b = Ed.GetPoint(new PromptPointOptions("\nSpecify base point: ")); if (b.Status != PromptStatus.OK) return;
            var a = Ed.GetAngle(new PromptAngleOptions("\nSpecify rotation angle: ") { UseBasePoint = true, BasePoint = b.Value }); if (a.Status != PromptStatus.OK) return;
            TransformObjects(ids, Matrix3d.Rotation(a.Value, Vector3d.ZAxis, b.Value));
        }

        [CommandMethod("SCALE")]
        public static void Scale()
        {
            var ids = SelectObjects(); if (ids == null) return;
            var b = Ed.GetPoint(new PromptPointOptions("\nSpecify base point: ")); if (b.Status != PromptStatus.OK) return;
            var f = Ed.GetDistance(new PromptDistanceOptions("\nSpecify scale factor: ") { UseBasePoint = true, BasePoint = b.Value, AllowZero = false, AllowNegative = false }); if (f.Status != PromptStatus.OK) return;
            TransformObjects(ids, Matrix3d.Scaling(f.Value, b.Value));
        }

        /// <summary>MIRROR: the mirror line's two points; the mirrored copies are kept, the source too unless erased (Yes).</summary>
        [CommandMethod("MIRROR")]
        public static void Mirror()
        {
            var ids = SelectObjects(); if (ids == null) return;
            var p1 = Ed.GetPoint(new PromptPointOptions("\nSpecify first point of mirror line: ")); if (p1.Status != PromptStatus.OK) return;
            var p2 = Ed.GetPoint(new PromptPointOptions("\nSpecify second point of mirror line: ") { UseBasePoint = true, BasePoint = p1.Value }); if (p2.Status != PromptStatus.OK) return;
            var o = new PromptKeywordOptions("\nErase source objects?"); o.Keywords.Add("Yes"); o.Keywords.Add("No"); o.Keywords.Default = "No";
            var k = Ed.GetKeywords(o); if (k.Status != PromptStatus.OK) return;
            // the mirror plane holds the line and is upright to the drawing's plane
            TransformObjects(k.StringResult == "Yes" ? ids : Clone(ids), Matrix3d.Mirroring(new Plane(p1.Value, (p2.Value - p1.Value).CrossProduct(Vector3d.ZAxis))));
        }

        /// <summary>The grip edit (GRIP_STRETCH): the objects whose grips show, the grip picked (the nearest: a vertex of a
        /// polyline, an end of a line, a block's insertion point, else the object's base point: these two carry the whole
        /// object), then where it goes.</summary>
        [CommandMethod("GRIP_STRETCH")]
        public static void GripStretch()
        {
            var ids = SelectObjects(); if (ids == null) return;
            var g = Ed.GetPoint(new PromptPointOptions("\nSpecify grip: ")); if (g.Status != PromptStatus.OK) return;
            var grip = ids.Select(i => (Entity)i.Obj).SelectMany(e => Grips(e).Select((p, n) => (e, n, p))).OrderBy(x => x.p.DistanceTo(g.Value)).FirstOrDefault();
            if (grip.e == null) return;
            var t = Ed.GetPoint(new PromptPointOptions("\n** STRETCH **\nSpecify stretch point: ") { UseBasePoint = true, BasePoint = grip.p }); if (t.Status != PromptStatus.OK) return;
            var db = HostApplicationServices.WorkingDatabase;
            using (var tr = db.TransactionManager.StartTransaction())
            {
                var e = (Entity)tr.GetObject(grip.e.ObjectId, OpenMode.ForWrite);
                if (e is Polyline pl) pl.SetPointAt(grip.n, new Point2d(t.Value.X, t.Value.Y));
                else if (e is Line l && grip.n == 0) l.StartPoint = t.Value;
                else if (e is Line l1) l1.EndPoint = t.Value;
                else e.TransformBy(Matrix3d.Displacement(t.Value - grip.p));
                tr.Commit();
            }
        }
        static IEnumerable<Point3d> Grips(Entity e) =>
            e is Polyline pl ? Enumerable.Range(0, pl.NumberOfVertices).Select(i => pl.GetPoint3dAt(i))
            : e is Line l ? new[] { l.StartPoint, l.EndPoint } : e is BlockReference b ? new[] { b.Position } : e.KeyPoints().Take(1);

        /// <summary>"Select objects:" until Enter; null when cancelled.</summary>
        static ObjectId[] SelectObjects()
        {
            var ids = new List<ObjectId>();
            for (; ; )
            {
                var r = Ed.GetSelection();
                if (r.Status == PromptStatus.Cancel) return null;
                if (r.Status != PromptStatus.OK) return ids.Count == 0 ? null : ids.Distinct().ToArray();
                ids.AddRange(r.Value.GetObjectIds());
            }
        }

        /// <summary>Deep clones of the objects in the current space (their ids in the same order).</summary>
        static ObjectId[] Clone(ObjectId[] ids)
        {
            var db = HostApplicationServices.WorkingDatabase; var map = new IdMapping();
            db.DeepCloneObjects(new ObjectIdCollection(ids), db.CurrentSpaceId, map, false);
            return ids.Select(i => map[i].Value).ToArray();
        }

        static void TransformObjects(IEnumerable<ObjectId> ids, Matrix3d m)
        {
            var db = HostApplicationServices.WorkingDatabase;
            using (var tr = db.TransactionManager.StartTransaction())
            {
                foreach (var id in ids) ((Entity)tr.GetObject(id, OpenMode.ForWrite)).TransformBy(m);
                tr.Commit();
            }
        }
    }
}
