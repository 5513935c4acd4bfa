// Stands in for AutoCAD's own COPYCLIP and PASTECLIP, as 030's SSPASTENEWSYM sends PASTECLIP (then the insertion
// point) into a new drawing: the clipboard is held in the process (a drawing of the copied objects), not the
// system's. COPYCLIP's base point is the lower-left corner of the copied objects; PASTECLIP puts it at the point.
using System;
using System.Linq;
using Autodesk.AutoCAD.DatabaseServices;
using Autodesk.AutoCAD.EditorInput;
using Autodesk.AutoCAD.Geometry;
using Autodesk.AutoCAD.Runtime;

namespace AcStandIn
{
    public static partial class HostCommands
    {
        static Database clipboard;

        /// <summary>COPYCLIP: the objects selected go to the clipboard.</summary>
        [CommandMethod("COPYCLIP", CommandFlags.UsePickSet)]
        public static void CopyClip()
        {
            var doc = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument;
            var r = doc.Editor.GetSelection();
            if (r.Status != PromptStatus.OK) return;
            var ids = r.Value.GetObjectIds();
            var bounds = ids.Select(i => ((Entity)i.Obj).BoundsOrNull()).Where(b => b != null).Select(b => b.Value).ToList();
            var basePoint = bounds.Count == 0 ? Point3d.Origin
                : new Point3d(bounds.Min(b => b.MinPoint.X), bounds.Min(b => b.MinPoint.Y), bounds.Min(b => b.MinPoint.Z));
            clipboard = doc.Database.Wblock(new ObjectIdCollection(ids), basePoint);
            HostSession.Write("\n" + ids.Length + " found\n");
        }

        /// <summary>PASTECLIP: the insertion point, then the clipboard's objects are added to model space there.</summary>
        [CommandMethod("PASTECLIP")]
        public static void PasteClip()
        {
            if (clipboard == null) { HostSession.Write("\nThe clipboard is empty.\n"); return; }
            var doc = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument;
            var r = doc.Editor.GetPoint(new PromptPointOptions("\nSpecify insertion point: "));
            if (r.Status != PromptStatus.OK) return;
            // as the host: the objects are inserted where they were copied, then moved to the point
            var space = (BlockTableRecord)doc.Database.ModelSpaceId.Obj; var before = space.Cast<ObjectId>().ToList();
            doc.Database.Insert(Matrix3d.Identity, clipboard, true);
            TransformObjects(space.Cast<ObjectId>().Except(before).ToList(), Matrix3d.Displacement(r.Value - clipboard.Insbase));
        }
    }
}
