// Stands in for AutoCAD: deep cloning between drawings (wblock, insert), purge and curve intersections.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using Autodesk.AutoCAD.Geometry;
using Autodesk.AutoCAD.Runtime;

namespace Autodesk.AutoCAD.DatabaseServices
{
    internal sealed class Cloner
    {
        readonly Database target; readonly IdMapping map; readonly DuplicateRecordCloning cloning;
        Cloner(Database t, IdMapping m, DuplicateRecordCloning c) { target = t; map = m ?? new IdMapping(); cloning = c; map.DestinationDatabase = t; map.DuplicateRecordCloning = c; }

        internal static void CloneObjects(ObjectIdCollection ids, ObjectId owner, IdMapping mapping, DuplicateRecordCloning cloning)
        {
            var c = new Cloner(owner.Database, mapping, cloning);
            foreach (ObjectId id in ids) { if (mapping != null) mapping.OriginalDatabase = id.Database; c.ClonePrimary(id, owner); }
        }

        void ClonePrimary(ObjectId id, ObjectId owner)
        {
            var src = id.Obj; var o = owner.Obj;
            if (src is SymbolTableRecord rec && o is SymbolTable table) { CloneRecord(rec, table, true); return; }
            if (o is DBDictionary dict && src.ownerId.Obj is DBDictionary sd)
            {
                string key = sd.NameAt(id);
                if (dict.Contains(key))
                {
                    if (cloning == DuplicateRecordCloning.Ignore) { map.Add(new IdPair(id, dict.GetAt(key), false, true, true)); return; }
                    dict.GetAt(key).Obj.erased = true; dict.RemoveEntry(dict.GetAt(key));
                }
                var c = CloneOwned(src, owner, true); dict.entries.Add(new DBDictionaryEntry(key, c.ObjectId));
                dict.entries.Sort((a, b) => string.Compare(a.Key, b.Key, StringComparison.OrdinalIgnoreCase));
                return;
            }
            if (o is BlockTableRecord btr && src is Entity)
            {
                var c = CloneOwned(src, owner, true); btr.entities.Add(c.ObjectId); return;
            }
            CloneOwned(src, owner, true);
        }

        ObjectId CloneRecord(SymbolTableRecord rec, SymbolTable table, bool primary)
        {
            if (map.Contains(rec.ObjectId)) return map[rec.ObjectId].Value;
            var existing = table.Find(rec.name);
            bool sameDb = rec.database == target;
            if (!existing.IsNull && (cloning == DuplicateRecordCloning.Ignore || !primary || sameDb))
            {
                if (!sameDb || !primary) { map.Add(new IdPair(rec.ObjectId, existing, false, primary, true)); return existing; }
            }
            if (!existing.IsNull && cloning == DuplicateRecordCloning.Replace && !sameDb)
            {
                // keep the record, replace its contents
                var ex = (SymbolTableRecord)existing.Obj;
                map.Add(new IdPair(rec.ObjectId, existing, true, primary, true));
                if (ex is BlockTableRecord eb && rec is BlockTableRecord sb)
                {
                    foreach (var e in eb.entities) if (e.Obj != null) e.Obj.erased = true;
                    eb.entities.Clear(); eb.Origin = sb.Origin;
                    foreach (var e in sb.entities.Where(x => !x.IsErased)) { var c = CloneOwned(e.Obj, existing, false); eb.entities.Add(c.ObjectId); }
                }
                else CopyScalars(rec, ex);
                return existing;
            }
            var clone = (SymbolTableRecord)Shallow(rec);
            if (!existing.IsNull) clone.name = Mangle(table, rec.name);
            target.AddObject(clone, table.ObjectId); table.records.Add(clone.ObjectId);
            map.Add(new IdPair(rec.ObjectId, clone.ObjectId, true, primary, true));
            Translate(rec, clone);
            return clone.ObjectId;
        }
        static string Mangle(SymbolTable t, string name) { int n = 1; string s; do s = name + "$" + n++; while (t.Has(s)); return s; }
        void CopyScalars(DBObject from, DBObject to)
        {
            foreach (var f in Snapshot.Fields(from.GetType()))
            {
                if (f.Name == "handle" || f.Name == "ownerId" || f.Name == "extDict" || f.Name == "name" || f.Name == "records" || f.Name == "entities") continue;
                f.SetValue(to, Snapshot.CopyValue(f.GetValue(from)));
            }
            Translate(from, to);
        }

        static DBObject Shallow(DBObject src)
        {
            return (DBObject)src.Clone();
        }

        DBObject CloneOwned(DBObject src, ObjectId owner, bool primary)
        {
            var c = Shallow(src);
            target.AddObject(c, owner);
            map.Add(new IdPair(src.ObjectId, c.ObjectId, true, primary, true));
            Translate(src, c);
            return c;
        }

        /// <summary>Rewrites the ids held by a clone: owned objects are cloned with it, references are mapped.</summary>
        void Translate(DBObject src, DBObject clone)
        {
            if (!src.extDict.IsNull && !src.extDict.IsErased) clone.extDict = CloneOwned(src.extDict.Obj, clone.ObjectId, false).ObjectId;
            foreach (var f in Snapshot.Fields(clone.GetType()))
            {
                if (f.Name == "ownerId" || f.Name == "extDict" || f.Name == "handle") continue;
                var v = f.GetValue(clone);
                var nv = TranslateValue(v, src, clone);
                if (!ReferenceEquals(v, nv)) f.SetValue(clone, nv);
            }
        }

        object TranslateValue(object v, DBObject src, DBObject clone)
        {
            switch (v)
            {
                case ObjectId id: return Ref(id, src, clone);
                case List<ObjectId> l: return l.Where(x => !x.IsErased).Select(x => Ref(x, src, clone)).Where(x => !x.IsNull).ToList();
                case List<DBDictionaryEntry> l: return l.Where(e => !e.Value.IsErased).Select(e => new DBDictionaryEntry(e.Key, Ref(e.Value, src, clone))).ToList();
                case List<TypedValue> l: return l.Select(t => t.Value is ObjectId i ? new TypedValue(t.TypeCode, Ref(i, src, clone)) : t).ToList();
                case Dictionary<ObjectId, string> d: return d.ToDictionary(kv => Ref(kv.Key, src, clone), kv => kv.Value);
                case ICopyable c:
                    foreach (var f in c.GetType().GetFields(BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic))
                    { var x = f.GetValue(c); var y = TranslateValue(x, src, clone); if (!ReferenceEquals(x, y)) f.SetValue(c, y); }
                    return c;
                case IList list when v.GetType().IsGenericType && typeof(ICopyable).IsAssignableFrom(v.GetType().GetGenericArguments()[0]):
                    foreach (var e in list) TranslateValue(e, src, clone);
                    return v;
            }
            return v;
        }

        ObjectId Ref(ObjectId id, DBObject src, DBObject clone)
        {
            if (id.IsNull) return id;
            if (map.Contains(id)) return map[id].Value;
            var o = id.Obj;
            if (o.ownerId == src.ObjectId) return CloneOwned(o, clone.ObjectId, false).ObjectId;
            if (o.database == target) return id;
            if (o.ownerId.Obj is BlockTableRecord ob)
            {
                // an entity of a block (the attribute definitions a multileader's attributes name): the block comes with it,
                // or the target's block of that name, whose attribute definition of the same tag stands for it
                var b = (BlockTableRecord)CloneRecord(ob, (SymbolTable)target.blockTable.Obj, false).Obj;
                if (map.Contains(id)) return map[id].Value;
                if (o is AttributeDefinition ad) return b.Entities.OfType<AttributeDefinition>().FirstOrDefault(x => string.Equals(x.Tag, ad.Tag, StringComparison.OrdinalIgnoreCase))?.ObjectId ?? ObjectId.Null;
            }
            if (o is SymbolTableRecord r)
            {
                var table = (SymbolTable)TargetTableFor(r).Obj;
                return CloneRecord(r, table, false);
            }
            if (o.ownerId.Obj is DBDictionary d2)
            {
                // a named object (style...) referenced by name: the target's entry of that name, else a copy
                string key = d2.NameAt(id); string dictKey = d2.ownerId.Obj is DBDictionary nod ? nod.NameAt(d2.ObjectId) : null;
                if (dictKey != null && d2.ownerId == o.database.namedDict)
                {
                    var td = (DBDictionary)target.EnsureNodEntry(dictKey).Obj;
                    if (td.Contains(key)) { var e = td.GetAt(key); map.Add(new IdPair(id, e, false, false, true)); return e; }
                    var c = CloneOwned(o, td.ObjectId, false); td.entries.Add(new DBDictionaryEntry(key, c.ObjectId));
                    td.entries.Sort((a, b) => string.Compare(a.Key, b.Key, StringComparison.OrdinalIgnoreCase)); return c.ObjectId;
                }
            }
            return ObjectId.Null;
        }

        ObjectId TargetTableFor(SymbolTableRecord r)
        {
            switch (r)
            {
                case BlockTableRecord _: return target.blockTable;
                case LayerTableRecord _: return target.layerTable;
                case LinetypeTableRecord _: return target.linetypeTable;
                case TextStyleTableRecord _: return target.textStyleTable;
                case DimStyleTableRecord _: return target.dimStyleTable;
                case RegAppTableRecord _: return target.regAppTable;
                case ViewportTableRecord _: return target.viewportTable;
                case ViewTableRecord _: return target.viewTable;
                default: return target.ucsTable;
            }
        }

        internal static ObjectId InsertAsBlock(Database db, string blockName, Database source, string sourceBlock)
        {
            var srcBt = (BlockTable)source.blockTable.Obj;
            var srcBlock = (BlockTableRecord)(sourceBlock == null ? source.ModelSpaceId : ((SymbolTable)srcBt)[sourceBlock]).Obj;
            var bt = (BlockTable)db.blockTable.Obj;
            var existing = bt.Find(blockName);
            BlockTableRecord b;
            if (!existing.IsNull)
            {
                b = (BlockTableRecord)existing.Obj;
                foreach (var e in b.entities) if (e.Obj != null) e.Obj.erased = true;
                b.entities.Clear();
            }
            else { b = new BlockTableRecord { name = blockName }; db.AddObject(b, bt.ObjectId); bt.records.Add(b.ObjectId); db.TransactionManager.TopTransaction?.TrackNew(b); }
            b.Origin = sourceBlock == null ? source.Insbase : srcBlock.Origin;
            b.Units = source.Insunits;
            var c = new Cloner(db, new IdMapping(), DuplicateRecordCloning.Ignore);
            c.map.Add(new IdPair(srcBlock.ObjectId, b.ObjectId, false, true, true));
            foreach (var e in srcBlock.entities.Where(x => !x.IsErased)) { var x = c.CloneOwned(e.Obj, b.ObjectId, true); b.entities.Add(x.ObjectId); db.TransactionManager.TopTransaction?.TrackNew(x); }
            return b.ObjectId;
        }

        internal static void InsertModelSpace(Database db, Matrix3d m, Database source)
        {
            var c = new Cloner(db, new IdMapping(), DuplicateRecordCloning.Ignore);
            var ms = (BlockTableRecord)db.ModelSpaceId.Obj; var sms = (BlockTableRecord)source.ModelSpaceId.Obj;
            c.map.Add(new IdPair(sms.ObjectId, ms.ObjectId, false, true, true));
            foreach (var e in sms.entities.Where(x => !x.IsErased)) { var x = (Entity)c.CloneOwned(e.Obj, ms.ObjectId, true); x.Transform(m); ms.entities.Add(x.ObjectId); }
        }

        internal static Database WblockAll(Database db)
        {
            var t = new Database(true, true);
            WblockInto(db, t, new ObjectIdCollection(((BlockTableRecord)db.ModelSpaceId.Obj).entities.Where(i => !i.IsErased)), Point3d.Origin);
            return t;
        }
        internal static Database WblockBlock(Database db, ObjectId blockId)
        {
            var t = new Database(true, true); var b = (BlockTableRecord)blockId.Obj;
            t.Insbase = b.Origin; t.Insunits = b.Units == UnitsValue.Undefined ? db.Insunits : b.Units;
            WblockInto(db, t, new ObjectIdCollection(b.entities.Where(i => !i.IsErased)), Point3d.Origin, blockId);
            return t;
        }
        internal static Database WblockIds(Database db, ObjectIdCollection ids, Point3d basePoint)
        {
            var t = new Database(true, true); t.Insbase = basePoint; t.Insunits = db.Insunits; WblockInto(db, t, ids, basePoint); return t;
        }
        internal static void WblockInto(Database db, Database t, ObjectIdCollection ids, Point3d basePoint, ObjectId? sourceOwner = null)
        {
            var c = new Cloner(t, new IdMapping(), DuplicateRecordCloning.Ignore);
            var ms = (BlockTableRecord)t.ModelSpaceId.Obj;
            c.map.Add(new IdPair(sourceOwner ?? db.ModelSpaceId, ms.ObjectId, false, true, true));
            foreach (ObjectId id in ids) { var x = c.CloneOwned(id.Obj, ms.ObjectId, true); ms.entities.Add(x.ObjectId); }
            foreach (var o in t.objects.Values) o.isNew = false;
        }
    }

    internal static class Purger
    {
        /// <summary>Keeps in ids only the objects nothing else in the drawing refers to.</summary>
        internal static void Purge(Database db, ObjectIdCollection ids)
        {
            var used = new HashSet<ObjectId>();
            foreach (var o in db.objects.Values)
            {
                // References held by the objects in ids themselves are skipped, so a layer used
                // only by a block that is also being purged counts as unused in one pass;
                // AutoCAD's Purge counts those references too, which is why it usually has to be
                // called repeatedly for nested items.
                if (o.erased || ids.Contains(o.ObjectId)) continue;
                if (o.ObjectId.IsEffectivelyErased) continue;
                foreach (var f in Snapshot.Fields(o.GetType()))
                {
                    if (f.Name == "ownerId" || f.Name == "records" || f.Name == "entries") continue;
                    Collect(f.GetValue(o), used);
                }
            }
            // the current layer, linetype, styles and layer 0 stay
            foreach (var keep in new[] { db.Clayer, db.Celtype, db.Textstyle, db.Dimstyle, db.LayerZero, db.ContinuousLinetype, db.ByLayerLinetype, db.ByBlockLinetype, db.MLeaderstyle }) used.Add(keep);
            foreach (var o in db.objects.Values.OfType<BlockTableRecord>()) if (o.IsLayout) used.Add(o.ObjectId);
            foreach (var o in db.objects.Values.OfType<TextStyleTableRecord>()) if (string.Equals(o.name, "Standard", StringComparison.OrdinalIgnoreCase)) used.Add(o.ObjectId);
            foreach (var o in db.objects.Values.OfType<RegAppTableRecord>()) if (string.Equals(o.name, "ACAD", StringComparison.OrdinalIgnoreCase)) used.Add(o.ObjectId);
            // xdata names its applications
            foreach (var o in db.objects.Values) foreach (var tv in o.xdata) if (tv.TypeCode == 1001) { var r = ((SymbolTable)db.regAppTable.Obj).Find(Convert.ToString(tv.Value)); if (!r.IsNull) used.Add(r); }
            for (int i = ids.Count - 1; i >= 0; i--) if (used.Contains(ids[i])) ids.RemoveAt(i);
        }
        static void Collect(object v, HashSet<ObjectId> used)
        {
            switch (v)
            {
                case ObjectId id: if (!id.IsNull) used.Add(id); break;
                case IEnumerable<ObjectId> l: foreach (var x in l) used.Add(x); break;
                case Dictionary<ObjectId, string> d: foreach (var x in d.Keys) used.Add(x); break;
                case ICopyable c: foreach (var f in c.GetType().GetFields(BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic)) Collect(f.GetValue(c), used); break;
                case IList list: foreach (var e in list) if (e is ICopyable) Collect(e, used); break;
            }
        }
    }

    internal static class Intersections
    {
        /// <summary>
        /// Curves are cut into short straight pieces by Tessellate and only those segments are
        /// intersected, so points found on arcs, circles, ellipses and splines are approximate,
        /// whereas AutoCAD's IntersectWith solves the real curve geometry.
        /// </summary>
        internal static void Compute(Entity a, Entity b, Intersect type, Point3dCollection result)
        {
            var pa = Path(a); var pb = Path(b); if (pa == null || pb == null) return;
            bool extA = type == Intersect.ExtendThis || type == Intersect.ExtendBoth;
            bool extB = type == Intersect.ExtendArgument || type == Intersect.ExtendBoth;
            for (int i = 0; i < pa.Count - 1; i++)
                for (int j = 0; j < pb.Count - 1; j++)
                {
                    // Extension is applied only when a path is a single segment, so an arc or
                    // polyline is never lengthened here, while AutoCAD extends the curve itself
                    // under ExtendThis or ExtendArgument (an arc, for example, is treated as its
                    // whole circle).
                    var p = Line3d.LineIntersect(pa[i], pa[i + 1], pb[j], pb[j + 1], extA && pa.Count == 2, extB && pb.Count == 2);
                    if (p.HasValue && !result.Any(q => q.IsEqualTo(p.Value, new Tolerance(1e-6, 1e-6)))) result.Add(p.Value);
                }
        }
        static List<Point3d> Path(Entity e)
        {
            if (e is Curve c) return c.Tessellate();
            var pts = e.KeyPoints().ToList(); if (pts.Count < 2) return null;
            // A block reference is replaced by the rectangle of its bounding box at Z = 0, and any
            // other non-curve entity by the closed outline of its key points. AutoCAD intersects
            // the actual geometry of the entity instead.
            if (!(e is BlockReference)) pts.Add(pts[0]);
            else { var x = e.BoundsOrNull().Value; pts = new List<Point3d> { x.MinPoint, new Point3d(x.MaxPoint.X, x.MinPoint.Y, 0), x.MaxPoint, new Point3d(x.MinPoint.X, x.MaxPoint.Y, 0), x.MinPoint }; }
            return pts;
        }
    }
}
