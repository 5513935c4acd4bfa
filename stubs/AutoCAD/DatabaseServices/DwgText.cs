// Stands in for AutoCAD: the drawing file. The stand-in writes and reads its own small text format
// (one object per block of lines, each field on a line), so that what one command saves another can read.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using Autodesk.AutoCAD.Colors;
using Autodesk.AutoCAD.Geometry;

namespace Autodesk.AutoCAD.DatabaseServices
{
    internal static class DwgText
    {
        const string Magic = "ACSTANDIN-DWG 1";
        static readonly CultureInfo IC = CultureInfo.InvariantCulture;

        /// <summary>True when the file is in the stand-in's drawing format.</summary>
        internal static bool IsDrawing(string path)
        {
            try { using (var r = new StreamReader(path)) return r.ReadLine() == Magic; } catch { return false; }
        }

        internal static void Write(Database db, string path)
        {
            var sb = new StringBuilder();
            sb.AppendLine(Magic);
            sb.Append("NEXT ").AppendLine(db.nextHandle.ToString("X"));
            sb.Append("ROOTS");
            foreach (var id in new[] { db.blockTable, db.layerTable, db.linetypeTable, db.textStyleTable, db.dimStyleTable, db.regAppTable, db.viewportTable, db.viewTable, db.ucsTable, db.namedDict })
                sb.Append(' ').Append(id.Handle.ToString());
            sb.AppendLine();
            foreach (var f in Fields(typeof(Database.Header))) sb.Append("H ").Append(f.Name).Append(' ').AppendLine(Enc(f.GetValue(db.header), f.FieldType));
            foreach (var o in db.objects.Values.OrderBy(x => x.handle.Value))
            {
                if (o.erased) continue;
                sb.Append("OBJ ").Append(o.handle.ToString()).Append(' ').AppendLine(o.GetType().FullName);
                foreach (var f in Snapshot.Fields(o.GetType()))
                {
                    var s = Enc(f.GetValue(o), f.FieldType); if (s == null) continue;
                    sb.Append("F ").Append(Key(f)).Append(' ').AppendLine(s);
                }
            }
            sb.AppendLine("END");
            var dir = Path.GetDirectoryName(Path.GetFullPath(path)); if (!Directory.Exists(dir)) Directory.CreateDirectory(dir);
            File.WriteAllText(path, sb.ToString(), new UTF8Encoding(false));
        }

        internal static void Read(Database db, string path)
        {
            var lines = File.ReadAllLines(path, Encoding.UTF8);
            // A DWG file written by AutoCAD fails this check, so the stub can open only files it
            // wrote itself, whereas AutoCAD reads real DWG files.
            if (lines.Length == 0 || lines[0] != Magic) throw new Runtime.Exception(Runtime.ErrorStatus.InvalidDwgVersion, "eBadDwgHeader");
            var map = new Dictionary<long, DBObject>();
            // pass 1: create the objects
            foreach (var l in lines)
            {
                if (!l.StartsWith("OBJ ")) continue;
                var p = l.Split(' '); var t = typeof(Database).Assembly.GetType(p[2], true);
                var o = (DBObject)System.Runtime.Serialization.FormatterServices.GetUninitializedObject(t);
                // run field initialisers: create normally where a default constructor exists
                var ctor = t.GetConstructor(BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic, null, Type.EmptyTypes, null);
                if (ctor != null) o = (DBObject)ctor.Invoke(null);
                o.handle = Handle.Parse(p[1]); map[o.handle.Value] = o;
            }
            DBObject cur = null; Dictionary<string, FieldInfo> fields = null;
            foreach (var l in lines.Skip(1))
            {
                if (l.StartsWith("NEXT ")) db.nextHandle = Convert.ToInt64(l.Substring(5), 16);
                else if (l.StartsWith("ROOTS "))
                {
                    var h = l.Substring(6).Split(' ').Select(x => map[Convert.ToInt64(x, 16)].ObjectIdFor(db)).ToArray();
                    db.blockTable = h[0]; db.layerTable = h[1]; db.linetypeTable = h[2]; db.textStyleTable = h[3]; db.dimStyleTable = h[4];
                    db.regAppTable = h[5]; db.viewportTable = h[6]; db.viewTable = h[7]; db.ucsTable = h[8]; db.namedDict = h[9];
                }
                else if (l.StartsWith("H "))
                {
                    var (name, val) = Split(l.Substring(2));
                    var f = typeof(Database.Header).GetField(name); if (f != null) f.SetValue(db.header, new Parser(val, map, db).Value(f.FieldType));
                }
                else if (l.StartsWith("OBJ "))
                {
                    cur = map[Convert.ToInt64(l.Split(' ')[1], 16)];
                    cur.database = db; db.objects[cur.handle.Value] = cur; cur.isNew = false; cur.openMode = OpenMode.ForRead;
                    fields = Snapshot.Fields(cur.GetType()).ToDictionary(Key);
                }
                else if (l.StartsWith("F ") && cur != null)
                {
                    var (name, val) = Split(l.Substring(2));
                    if (fields.TryGetValue(name, out var f)) f.SetValue(cur, new Parser(val, map, db).Value(f.FieldType));
                }
            }
            foreach (var o in map.Values) { o.database = db; o.AfterLoad(); }
        }

        /// <summary>A field's name in the file (compiler-made names lose their angle brackets).</summary>
        static string Key(FieldInfo f) => f.DeclaringType.Name + "." + f.Name.Replace("<", "").Replace(">", "");
        static ObjectId ObjectIdFor(this DBObject o, Database db) { o.database = db; return o.ObjectId; }
        static (string, string) Split(string s) { int i = s.IndexOf(' '); return i < 0 ? (s, "") : (s.Substring(0, i), s.Substring(i + 1)); }
        static FieldInfo[] Fields(Type t) => t.GetFields(BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic).Where(f => !typeof(Delegate).IsAssignableFrom(f.FieldType)).ToArray();

        static string Num(double d) => d.ToString("R", IC);
        static string Str(string s)
        {
            var b = new StringBuilder("\"");
            foreach (var c in s) { if (c == '"' || c == '\\') b.Append('\\').Append(c); else if (c == '\n') b.Append("\\n"); else if (c == '\r') b.Append("\\r"); else b.Append(c); }
            return b.Append('"').ToString();
        }

        /// <summary>Encodes a value of the given declared type; null when the type is not kept in the file.</summary>
        internal static string Enc(object v, Type t)
        {
            if (v == null) return "~";
            var rt = v.GetType();
            if (rt == typeof(string)) return Str((string)v);
            if (rt == typeof(bool)) return (bool)v ? "T" : "F";
            if (rt == typeof(double) || rt == typeof(float)) return Num(Convert.ToDouble(v));
            if (rt.IsEnum) return Convert.ToInt64(v).ToString(IC);
            if (rt == typeof(char)) return ((int)(char)v).ToString(IC);
            if (rt == typeof(IntPtr) || rt == typeof(UIntPtr)) return null;
            if (rt.IsPrimitive) return Convert.ToString(v, IC);
            if (rt == typeof(ObjectId)) { var id = (ObjectId)v; return "#" + (id.IsNull || id.IsErased ? "0" : id.Handle.ToString()); }
            if (rt == typeof(Handle)) return ((Handle)v).ToString();
            if (rt == typeof(Point3d)) { var p = (Point3d)v; return "(" + Num(p.X) + " " + Num(p.Y) + " " + Num(p.Z) + ")"; }
            if (rt == typeof(Vector3d)) { var p = (Vector3d)v; return "(" + Num(p.X) + " " + Num(p.Y) + " " + Num(p.Z) + ")"; }
            if (rt == typeof(Scale3d)) { var p = (Scale3d)v; return "(" + Num(p.X) + " " + Num(p.Y) + " " + Num(p.Z) + ")"; }
            if (rt == typeof(Point2d)) { var p = (Point2d)v; return "(" + Num(p.X) + " " + Num(p.Y) + ")"; }
            if (rt == typeof(Vector2d)) { var p = (Vector2d)v; return "(" + Num(p.X) + " " + Num(p.Y) + ")"; }
            if (rt == typeof(Matrix3d)) return "(" + string.Join(" ", ((Matrix3d)v).ToArray().Select(Num)) + ")";
            if (rt == typeof(Color)) { var c = (Color)v; return "(" + (int)c.ColorMethod + " " + c.ColorIndex + " " + c.Red + " " + c.Green + " " + c.Blue + ")"; }
            if (rt == typeof(Transparency)) { var c = (Transparency)v; return "(" + (int)c.TransparencyMethod + " " + c.Alpha + ")"; }
            if (rt == typeof(DateTime)) return ((DateTime)v).Ticks.ToString(IC);
            if (rt == typeof(TypedValue))
            {
                var tv = (TypedValue)v; var x = tv.Value;
                return "[" + tv.TypeCode + " " + (x == null ? "~" : Tag(x.GetType()) + Enc(x, x.GetType())) + "]";
            }
            if (v is IDictionary d)
            {
                var ga = rt.GetGenericArguments(); var sb = new StringBuilder("{");
                foreach (DictionaryEntry e in d) sb.Append(' ').Append(Enc(e.Key, ga[0])).Append(' ').Append(Enc(e.Value, ga[1]));
                return sb.Append(" }").ToString();
            }
            if (v is IList list && rt.IsGenericType)
            {
                var et = rt.GetGenericArguments()[0]; var sb = new StringBuilder("[");
                // erased objects are left out (a block's entity list names only those in the drawing)
                foreach (var e in list) { if (e is ObjectId x && x.IsErased) continue; var s = Enc(e, et); sb.Append(' ').Append(s ?? "~"); }
                return sb.Append(" ]").ToString();
            }
            if (rt.IsArray)
            {
                var et = rt.GetElementType(); var sb = new StringBuilder("[");
                foreach (var e in (Array)v) sb.Append(' ').Append(Enc(e, et) ?? "~");
                return sb.Append(" ]").ToString();
            }
            if (v is ICopyable || v is DBObject || (rt.IsValueType && rt.Namespace != null && rt.Namespace.StartsWith("Autodesk")))
            {
                var fs = v is DBObject ? Snapshot.Fields(rt) : Fields(rt);
                var sb = new StringBuilder("<").Append(rt.FullName).Append(' ');
                foreach (var f in fs) { var s = Enc(f.GetValue(v), f.FieldType); if (s != null) sb.Append(Key(f)).Append(' ').Append(s).Append(' '); }
                return sb.Append('>').ToString();
            }
            return null;
        }
        static string Tag(Type t) => t.IsEnum ? Tag(Enum.GetUnderlyingType(t)) :   // an enum value is kept as its number
            t == typeof(string) ? "s" : t == typeof(double) ? "d" : t == typeof(int) ? "i" : t == typeof(short) ? "h" : t == typeof(long) ? "l" : t == typeof(bool) ? "b" :
            t == typeof(ObjectId) ? "o" : t == typeof(Point3d) ? "p" : t == typeof(Point2d) ? "q" : t == typeof(Vector3d) ? "v" : t == typeof(byte) ? "y" : "s";
        static Type FromTag(char c) =>
            c == 'd' ? typeof(double) : c == 'i' ? typeof(int) : c == 'h' ? typeof(short) : c == 'l' ? typeof(long) : c == 'b' ? typeof(bool) : c == 'o' ? typeof(ObjectId) :
            c == 'p' ? typeof(Point3d) : c == 'q' ? typeof(Point2d) : c == 'v' ? typeof(Vector3d) : c == 'y' ? typeof(byte) : typeof(string);

        sealed class Parser
        {
            readonly string s; int i; readonly Dictionary<long, DBObject> map; readonly Database db;
            public Parser(string text, Dictionary<long, DBObject> m, Database d) { s = text; map = m; db = d; }
            void Ws() { while (i < s.Length && s[i] == ' ') i++; }
            string Atom() { Ws(); int st = i; while (i < s.Length && s[i] != ' ' && s[i] != ')' && s[i] != ']' && s[i] != '}' && s[i] != '>') i++; return s.Substring(st, i - st); }
            double[] Nums() { Ws(); i++; var r = new List<double>(); for (; ; ) { Ws(); if (s[i] == ')') { i++; break; } r.Add(double.Parse(Atom(), IC)); } return r.ToArray(); }
            string StrVal()
            {
                Ws(); i++; var b = new StringBuilder();
                while (s[i] != '"') { if (s[i] == '\\') { i++; b.Append(s[i] == 'n' ? '\n' : s[i] == 'r' ? '\r' : s[i]); } else b.Append(s[i]); i++; }
                i++; return b.ToString();
            }
            public object Value(Type t)
            {
                Ws();
                if (s.Length > i && s[i] == '~') { i++; return t.IsValueType ? Activator.CreateInstance(t) : null; }
                if (t == typeof(string)) return StrVal();
                if (t == typeof(bool)) return Atom() == "T";
                if (t == typeof(object)) return StrVal();
                if (t.IsEnum) return Enum.ToObject(t, long.Parse(Atom(), IC));
                if (t == typeof(char)) return (char)int.Parse(Atom(), IC);
                if (t.IsPrimitive) return Convert.ChangeType(double.Parse(Atom(), IC), t, IC);
                if (t == typeof(ObjectId)) { var a = Atom().Substring(1); long h = Convert.ToInt64(a, 16); return h != 0 && map.TryGetValue(h, out var o) ? new ObjectId(o) : ObjectId.Null; }
                if (t == typeof(Handle)) return Handle.Parse(Atom());
                if (t == typeof(Point3d)) return new Point3d(Nums());
                if (t == typeof(Vector3d)) return new Vector3d(Nums());
                if (t == typeof(Scale3d)) return new Scale3d(Nums());
                if (t == typeof(Point2d)) return new Point2d(Nums());
                if (t == typeof(Vector2d)) return new Vector2d(Nums());
                if (t == typeof(Matrix3d)) return new Matrix3d(Nums());
                if (t == typeof(DateTime)) return new DateTime(long.Parse(Atom(), IC));
                if (t == typeof(Color))
                {
                    var n = Nums(); var m = (ColorMethod)(int)n[0];
                    return m == ColorMethod.ByColor ? Color.FromRgb((byte)n[2], (byte)n[3], (byte)n[4]) : Color.FromColorIndex(m, (short)n[1]);
                }
                if (t == typeof(Transparency)) { var n = Nums(); var m = (TransparencyMethod)(int)n[0]; return new Transparency(m, (byte)n[1]); }
                if (t == typeof(TypedValue))
                {
                    i++; int code = int.Parse(Atom(), IC); Ws(); object v = null;
                    if (s[i] == '~') i++; else { char tag = s[i++]; v = Value(FromTag(tag)); }
                    Ws(); i++; return new TypedValue(code, v);
                }
                if (t.IsGenericType && t.GetGenericTypeDefinition() == typeof(Dictionary<,>))
                {
                    var ga = t.GetGenericArguments(); var d = (IDictionary)(ga[0] == typeof(string) ? Activator.CreateInstance(t, new object[] { StringComparer.OrdinalIgnoreCase }) : Activator.CreateInstance(t));
                    Ws(); i++; for (; ; ) { Ws(); if (s[i] == '}') { i++; break; } var k = Value(ga[0]); var v = Value(ga[1]); if (k != null) d[k] = v; }
                    return d;
                }
                if (t.IsGenericType && t.GetGenericTypeDefinition() == typeof(List<>))
                {
                    var et = t.GetGenericArguments()[0]; var l = (IList)Activator.CreateInstance(t);
                    Ws(); i++; for (; ; ) { Ws(); if (s[i] == ']') { i++; break; } l.Add(Value(et)); }
                    return l;
                }
                if (t.IsArray)
                {
                    var et = t.GetElementType(); var l = new ArrayList();
                    Ws(); i++; for (; ; ) { Ws(); if (s[i] == ']') { i++; break; } l.Add(Value(et)); }
                    var a = Array.CreateInstance(et, l.Count); l.CopyTo(a); return a;
                }
                if (s[i] == '<')
                {
                    i++; var tn = Atom(); var rt = typeof(Database).Assembly.GetType(tn, true);
                    object o;
                    var ctor = rt.GetConstructor(BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic, null, Type.EmptyTypes, null);
                    o = ctor != null ? ctor.Invoke(null) : rt.IsValueType ? Activator.CreateInstance(rt) : System.Runtime.Serialization.FormatterServices.GetUninitializedObject(rt);
                    var fs = (typeof(DBObject).IsAssignableFrom(rt) ? Snapshot.Fields(rt) : Fields(rt)).ToDictionary(Key);
                    for (; ; )
                    {
                        Ws(); if (s[i] == '>') { i++; break; }
                        var name = Atom(); var f = fs[name]; f.SetValue(o, Value(f.FieldType));
                    }
                    return o;
                }
                Atom(); return t.IsValueType ? Activator.CreateInstance(t) : null;
            }
        }
    }
}
