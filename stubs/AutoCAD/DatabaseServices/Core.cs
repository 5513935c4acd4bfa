// Stands in for AutoCAD: the core of Autodesk.AutoCAD.DatabaseServices (ids, handles, objects, transactions).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using Autodesk.AutoCAD.Runtime;
using Autodesk.AutoCAD.GraphicsInterface;

namespace Autodesk.AutoCAD.DatabaseServices
{
    /// <summary>
    /// Models drawing objects in memory: an ObjectId wraps a direct reference to its DBObject, and
    /// each database's TransactionManager keeps a stack of transactions. Opening an object for
    /// write inside a transaction stores a reflection snapshot of its non-transient, non-delegate
    /// fields in that transaction's journal. Abort restores those snapshots and removes the objects
    /// created in the transaction. Commit passes the journal and created list to the enclosing
    /// transaction, or at the outermost level returns the objects to read mode; in both cases it
    /// raises Modified on each of them. Opening without a transaction only sets the open mode, so
    /// nothing is recorded for undo.
    /// </summary>
    public enum OpenMode { ForRead = 0, ForWrite = 1, ForNotify = 2 }

    public struct Handle : IComparable<Handle>
    {
        public Handle(long value) { Value = value; }
        public long Value { get; }
        public bool IsNull => Value == 0;
        public int CompareTo(Handle o) => Value.CompareTo(o.Value);
        public override string ToString() => Value.ToString("X");
        public static bool operator ==(Handle a, Handle b) => a.Value == b.Value;
        public static bool operator !=(Handle a, Handle b) => a.Value != b.Value;
        public override bool Equals(object o) => o is Handle h && h.Value == Value;
        public override int GetHashCode() => Value.GetHashCode();
        public static Handle Parse(string s) => new Handle(Convert.ToInt64(s, 16));
    }

    public struct ObjectId : IComparable<ObjectId>
    {
        internal readonly DBObject Obj;
        internal ObjectId(DBObject o) { Obj = o; }
        public static ObjectId Null => default(ObjectId);
        public bool IsNull => Obj == null;
        public bool IsValid => Obj != null && Obj.database != null;
        public bool IsErased => Obj != null && Obj.erased;
        public bool IsEffectivelyErased
        {
            get
            {
                if (Obj == null) return false; if (Obj.erased) return true;
                var o = Obj.ownerId; int guard = 0;
                while (!o.IsNull && guard++ < 64) { if (o.Obj.erased) return true; o = o.Obj.ownerId; }
                return false;
            }
        }
        public bool IsResident => Obj != null;
        public bool IsWellBehaved => Obj != null;
        public Handle Handle => Obj == null ? new Handle(0) : Obj.handle;
        public Database Database => Obj?.database;
        public Database OriginalDatabase => Obj?.database;
        public RXClass ObjectClass => Obj == null ? null : RXClass.GetClass(Obj.GetType());
        /// <summary>
        /// Returns the handle value, whereas in AutoCAD this property gives the object's internal
        /// pointer.
        /// </summary>
        public long OldIdPtr => Obj == null ? 0 : Obj.handle.Value;
        public ObjectId ConvertToRedirectedId() => this;
        public DBObject GetObject(OpenMode mode) => GetObject(mode, false, false);
        public DBObject GetObject(OpenMode mode, bool openErased) => GetObject(mode, openErased, false);
        public DBObject GetObject(OpenMode mode, bool openErased, bool forceOpenOnLockedLayer)
        {
            if (Obj?.database == null) throw new Runtime.Exception(ErrorStatus.NullObjectId);
            var top = Obj.database.TransactionManager.TopTransaction;
            if (top != null) return top.GetObject(this, mode, openErased, forceOpenOnLockedLayer);
            return DBObject.OpenObject(this, mode, openErased, null);
        }
        [Obsolete] public DBObject Open(OpenMode mode) => DBObject.OpenObject(this, mode, false, null);
        [Obsolete] public DBObject Open(OpenMode mode, bool openErased) => DBObject.OpenObject(this, mode, openErased, null);
        [Obsolete] public DBObject Open(OpenMode mode, bool openErased, bool force) => DBObject.OpenObject(this, mode, openErased, null);
        public int CompareTo(ObjectId o) => Handle.Value.CompareTo(o.Handle.Value);
        public static bool operator ==(ObjectId a, ObjectId b) => ReferenceEquals(a.Obj, b.Obj);
        public static bool operator !=(ObjectId a, ObjectId b) => !ReferenceEquals(a.Obj, b.Obj);
        public static bool operator <(ObjectId a, ObjectId b) => a.CompareTo(b) < 0;
        public static bool operator >(ObjectId a, ObjectId b) => a.CompareTo(b) > 0;
        public override bool Equals(object o) => o is ObjectId i && ReferenceEquals(i.Obj, Obj);
        public override int GetHashCode() => Obj == null ? 0 : System.Runtime.CompilerServices.RuntimeHelpers.GetHashCode(Obj);
        /// <summary>
        /// Prints the handle in decimal inside parentheses, whereas AutoCAD prints the internal
        /// pointer value there.
        /// </summary>
        public override string ToString() => "(" + (Obj == null ? "0" : Obj.handle.Value.ToString()) + ")";
    }

    public class ObjectIdCollection : IList, IEnumerable<ObjectId>, IDisposable
    {
        readonly List<ObjectId> list = new List<ObjectId>();
        public ObjectIdCollection() { }
        public ObjectIdCollection(ObjectId[] ids) { if (ids != null) list.AddRange(ids); }
        public ObjectIdCollection(IEnumerable<ObjectId> ids) { if (ids != null) list.AddRange(ids); }
        public int Count => list.Count;
        public ObjectId this[int i] { get => list[i]; set => list[i] = value; }
        object IList.this[int i] { get => list[i]; set => list[i] = (ObjectId)value; }
        public int Add(ObjectId id) { list.Add(id); return list.Count - 1; }
        int IList.Add(object v) => Add((ObjectId)v);
        public void AddRange(ObjectId[] ids) => list.AddRange(ids);
        public void Insert(int i, ObjectId id) => list.Insert(i, id);
        void IList.Insert(int i, object v) => list.Insert(i, (ObjectId)v);
        public void Remove(ObjectId id) => list.Remove(id);
        void IList.Remove(object v) => list.Remove((ObjectId)v);
        public void RemoveAt(int i) => list.RemoveAt(i);
        public bool Contains(ObjectId id) => list.Contains(id);
        bool IList.Contains(object v) => v is ObjectId i && list.Contains(i);
        public int IndexOf(ObjectId id) => list.IndexOf(id);
        int IList.IndexOf(object v) => v is ObjectId i ? list.IndexOf(i) : -1;
        public void Clear() => list.Clear();
        public void CopyTo(ObjectId[] a, int i) => list.CopyTo(a, i);
        void ICollection.CopyTo(Array a, int i) => ((ICollection)list).CopyTo(a, i);
        public bool IsFixedSize => false;
        public bool IsReadOnly => false;
        public bool IsSynchronized => false;
        public object SyncRoot => this;
        public IEnumerator<ObjectId> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
        public void Dispose() { }
    }

    public class DBObjectCollection : IList, IEnumerable<DBObject>, IDisposable
    {
        readonly List<DBObject> list = new List<DBObject>();
        public int Count => list.Count;
        public DBObject this[int i] { get => list[i]; set => list[i] = value; }
        object IList.this[int i] { get => list[i]; set => list[i] = (DBObject)value; }
        public int Add(DBObject o) { list.Add(o); return list.Count - 1; }
        int IList.Add(object v) => Add((DBObject)v);
        public void Insert(int i, DBObject o) => list.Insert(i, o);
        void IList.Insert(int i, object v) => list.Insert(i, (DBObject)v);
        public void Remove(DBObject o) => list.Remove(o);
        void IList.Remove(object v) => list.Remove((DBObject)v);
        public void RemoveAt(int i) => list.RemoveAt(i);
        public bool Contains(DBObject o) => list.Contains(o);
        bool IList.Contains(object v) => list.Contains(v as DBObject);
        public int IndexOf(DBObject o) => list.IndexOf(o);
        int IList.IndexOf(object v) => list.IndexOf(v as DBObject);
        public void Clear() => list.Clear();
        void ICollection.CopyTo(Array a, int i) => ((ICollection)list).CopyTo(a, i);
        public bool IsFixedSize => false;
        public bool IsReadOnly => false;
        public bool IsSynchronized => false;
        public object SyncRoot => this;
        public IEnumerator<DBObject> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
        public void Dispose() { }
    }

    public class ObjectEventArgs : EventArgs
    {
        public ObjectEventArgs(DBObject o) { DBObject = o; }
        public DBObject DBObject { get; }
    }
    public delegate void ObjectEventHandler(object sender, ObjectEventArgs e);
    public class ObjectErasedEventArgs : EventArgs
    {
        public ObjectErasedEventArgs(DBObject o, bool erased) { DBObject = o; Erased = erased; }
        public DBObject DBObject { get; }
        public bool Erased { get; }
    }
    public delegate void ObjectErasedEventHandler(object sender, ObjectErasedEventArgs e);

    /// <summary>Marks a field that the drawing file and the transaction journal leave alone.</summary>
    [AttributeUsage(AttributeTargets.Field)]
    internal sealed class TransientAttribute : Attribute { }

    public abstract class DBObject : Drawable
    {
        [Transient] internal Database database;
        internal Handle handle;
        internal ObjectId ownerId;
        internal bool erased;
        internal ObjectId extDict;
        internal List<TypedValue> xdata = new List<TypedValue>();
        [Transient] internal OpenMode openMode = OpenMode.ForRead;
        [Transient] internal bool isNew = true;

        public ObjectId ObjectId => database == null ? ObjectId.Null : new ObjectId(this);
        public override ObjectId Id => ObjectId;
        public Handle Handle => handle;
        public ObjectId OwnerId => ownerId;
        public Database Database => database;
        public bool IsErased => erased;
        public bool IsNewObject => isNew;
        public bool IsWriteEnabled => openMode == OpenMode.ForWrite || database == null;
        public bool IsReadEnabled => true;
        public bool IsNotifyEnabled => openMode == OpenMode.ForNotify;
        /// <summary>
        /// Fixed at true here, like IsReadEnabled, and IsUndoing and IsAProxy are fixed at false,
        /// whereas AutoCAD reports the object's actual state for each of them.
        /// </summary>
        public bool IsModified => true;
        public bool IsUndoing => false;
        public bool IsAProxy => false;
        public bool IsTransactionResident => database != null;
        public override bool IsPersistent => database != null;
        public bool HasSaveVersionOverride => false;
        public ObjectId ExtensionDictionary => extDict;
        public bool MergeStyle { get; set; }
        public virtual bool IsAnnotative { get; set; } = false;
        public AnnotativeStates Annotative { get; set; } = AnnotativeStates.False;

        public event ObjectEventHandler Modified;
        public event ObjectErasedEventHandler Erased;
        public event ObjectEventHandler ObjectClosed;
        internal void RaiseModified() => Modified?.Invoke(this, new ObjectEventArgs(this));

        internal static DBObject OpenObject(ObjectId id, OpenMode mode, bool openErased, Transaction tr)
        {
            var o = id.Obj;
            if (o == null || o.database == null) throw new Runtime.Exception(ErrorStatus.NullObjectId);
            if (o.erased && !openErased) throw new Runtime.Exception(ErrorStatus.WasErased);
            if (mode == OpenMode.ForWrite)
            {
                tr?.Journal(o);
                o.database.RaiseOpenedForModify(o);
            }
            // as the host: an object that an open transaction holds for write stays so when it is opened again for read
            if (!(mode == OpenMode.ForRead && o.openMode == OpenMode.ForWrite && tr != null && tr.TransactionManager.HoldsForWrite(o))) o.openMode = mode;
            return o;
        }

        public void UpgradeOpen()
        {
            if (openMode == OpenMode.ForWrite) return;
            database?.TransactionManager.TopTransaction?.Journal(this);
            if (database != null) database.RaiseOpenedForModify(this);
            openMode = OpenMode.ForWrite;
        }
        public void DowngradeOpen() { openMode = OpenMode.ForRead; }
        public void UpgradeFromNotify() { openMode = OpenMode.ForWrite; }
        public void DowngradeToNotify(bool wasWritable) { openMode = OpenMode.ForNotify; }
        internal void CheckWrite()
        {
            if (database != null && openMode != OpenMode.ForWrite) throw new Runtime.Exception(ErrorStatus.NotOpenForWrite);
        }

        public void Erase() => Erase(true);
        public virtual void Erase(bool erasing)
        {
            if (database == null) throw new Runtime.Exception(ErrorStatus.NotInDatabase);
            if (erasing && erased) throw new Runtime.Exception(ErrorStatus.WasErased);
            if (openMode != OpenMode.ForWrite) UpgradeOpen();
            erased = erasing;
            Erased?.Invoke(this, new ObjectErasedEventArgs(this, erasing));
            database.RaiseErased(this, erasing);
        }

        public void CreateExtensionDictionary()
        {
            if (!extDict.IsNull && !extDict.IsErased) return;
            if (database == null) throw new Runtime.Exception(ErrorStatus.NotInDatabase);
            var d = new DBDictionary();
            database.AddObject(d, ObjectId);
            database.TransactionManager.TopTransaction?.TrackNew(d);
            extDict = d.ObjectId;
        }
        public void ReleaseExtensionDictionary() { if (!extDict.IsNull) { extDict.Obj.erased = true; extDict = ObjectId.Null; } }

        /// <summary>Extended data: the whole chain, each application starting with its 1001 item.</summary>
        public ResultBuffer XData
        {
            get => xdata.Count == 0 ? null : new ResultBuffer(xdata.ToArray());
            set
            {
                if (value == null) return;
                var items = value.AsArray();
                // replace the data of each application named in the new chain
                int i = 0;
                while (i < items.Length)
                {
                    if (items[i].TypeCode != (short)DxfCode.ExtendedDataRegAppName) throw new Runtime.Exception(ErrorStatus.InvalidInput);
                    string app = Convert.ToString(items[i].Value);
                    if (database != null && !database.RegAppExists(app)) throw new Runtime.Exception(ErrorStatus.InvalidInput, "eRegappIdNotFound");
                    int j = i + 1; while (j < items.Length && items[j].TypeCode != (short)DxfCode.ExtendedDataRegAppName) j++;
                    RemoveXData(app);
                    if (j - i > 1) xdata.AddRange(items.Skip(i).Take(j - i));
                    i = j;
                }
            }
        }
        void RemoveXData(string app)
        {
            int s = FindApp(app); if (s < 0) return;
            int e = s + 1; while (e < xdata.Count && xdata[e].TypeCode != (short)DxfCode.ExtendedDataRegAppName) e++;
            xdata.RemoveRange(s, e - s);
        }
        int FindApp(string app)
        {
            for (int i = 0; i < xdata.Count; i++)
                if (xdata[i].TypeCode == (short)DxfCode.ExtendedDataRegAppName && string.Equals(Convert.ToString(xdata[i].Value), app, StringComparison.OrdinalIgnoreCase)) return i;
            return -1;
        }
        public ResultBuffer GetXDataForApplication(string app)
        {
            int s = FindApp(app); if (s < 0) return null;
            int e = s + 1; while (e < xdata.Count && xdata[e].TypeCode != (short)DxfCode.ExtendedDataRegAppName) e++;
            return new ResultBuffer(xdata.Skip(s).Take(e - s).ToArray());
        }

        public virtual object Clone()
        {
            var c = (DBObject)MemberwiseClone();
            Snapshot.DeepCopyCollections(c);
            c.database = null; c.handle = new Handle(0); c.ownerId = ObjectId.Null; c.extDict = ObjectId.Null; c.isNew = true; c.erased = false;
            return c;
        }
        public DBObject DeepClone(DBObject owner, IdMapping map, bool isPrimary)
        {
            var c = (DBObject)Clone();
            owner.database.AddObject(c, owner.ObjectId);
            map?.Add(new IdPair(ObjectId, c.ObjectId, true, isPrimary, true));
            return c;
        }
        public DBObject WblockClone(RXObject owner, IdMapping map, bool isPrimary) => DeepClone((DBObject)owner, map, isPrimary);
        /// <summary>
        /// Empty body: no ids, xdata or extension dictionaries are exchanged, unlike AutoCAD, which
        /// swaps the identities of the two objects.
        /// </summary>
        public void SwapIdWith(ObjectId other, bool swapXdata, bool swapExtDict) { }
        public virtual void Close() { openMode = OpenMode.ForRead; ObjectClosed?.Invoke(this, new ObjectEventArgs(this)); }
        public void Cancel() { openMode = OpenMode.ForRead; }
        /// <summary>
        /// Empty body: recording is never switched off, and changes made under a transaction are
        /// still journaled as usual.
        /// </summary>
        public void DisableUndoRecording(bool disable) { }
        /// <summary>
        /// Empty body: xdata items are left as they are, whereas AutoCAD transforms the world-space
        /// point and distance items of the xdata by the matrix.
        /// </summary>
        public void XDataTransformBy(Geometry.Matrix3d m) { }
        public void SetPaperOrientation(bool b) { }
        public void AssertReadEnabled() { }
        public void AssertWriteEnabled() => CheckWrite();
        public IntPtr UnmanagedObject => IntPtr.Zero;
        public bool AutoDelete { get; set; }
        public bool IsDisposed { get; private set; }
        /// <summary>
        /// Only marks an object that is outside a database as disposed and frees nothing, since no
        /// native object stands behind it (UnmanagedObject is always zero).
        /// </summary>
        public override void Dispose() { IsDisposed = database == null; }
        /// <summary>
        /// Empty body, whereas AutoCAD hands this object's identity and place in the database over
        /// to newObject.
        /// </summary>
        public void HandOverTo(DBObject newObject, bool keepXData, bool keepExtDict) { }
        public ObjectId AcadObject => ObjectId;
        public virtual string ClassName => GetType().Name;

        /// <summary>Called after a drawing file is read, to rebuild derived state.</summary>
        internal virtual void AfterLoad() { }
        /// <summary>Called when the object joins a database.</summary>
        internal virtual void OnAdded() { }
    }

    public enum AnnotativeStates { NotApplicable = 0, False = 1, True = 2 }

    public class IdPair
    {
        public IdPair(ObjectId key, ObjectId value, bool isCloned, bool isPrimary, bool isOwnerXlated)
        { Key = key; Value = value; IsCloned = isCloned; IsPrimary = isPrimary; IsOwnerXlated = isOwnerXlated; }
        public ObjectId Key { get; }
        public ObjectId Value { get; set; }
        public bool IsCloned { get; }
        public bool IsPrimary { get; }
        public bool IsOwnerXlated { get; }
    }

    public class IdMapping : IEnumerable<IdPair>, IDisposable
    {
        internal readonly Dictionary<ObjectId, IdPair> map = new Dictionary<ObjectId, IdPair>();
        public void Add(IdPair p) { map[p.Key] = p; }
        public IdPair this[ObjectId key] => map[key];
        public bool Contains(ObjectId key) => map.ContainsKey(key);
        public bool Lookup(IdPair p) => map.ContainsKey(p.Key);
        public Database OriginalDatabase { get; internal set; }
        public Database DestinationDatabase { get; internal set; }
        public DuplicateRecordCloning DuplicateRecordCloning { get; internal set; }
        public DeepCloneType DeepCloneContext { get; internal set; }
        public IEnumerator<IdPair> GetEnumerator() => map.Values.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
        public void Dispose() { }
    }

    public enum DuplicateRecordCloning { NotApplicable = 0, Ignore = 1, Replace = 2, XrefMangleName = 3, MangleName = 4, UnmangleName = 5 }
    public enum DeepCloneType { Copy = 1, Explode = 2, Block = 3, Xref = 4, Symbol = 5, Insert = 6, Wblock = 7, Object = 8, XrefInsert = 9, InsertCopy = 10, WblockObjects = 11 }

    /// <summary>State copies used by the transaction journal and by cloning.</summary>
    internal static class Snapshot
    {
        static readonly Dictionary<Type, FieldInfo[]> cache = new Dictionary<Type, FieldInfo[]>();
        internal static FieldInfo[] Fields(Type t)
        {
            lock (cache)
            {
                if (cache.TryGetValue(t, out var f)) return f;
                var list = new List<FieldInfo>();
                for (var x = t; x != null && x != typeof(object); x = x.BaseType)
                    list.AddRange(x.GetFields(BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic | BindingFlags.DeclaredOnly)
                        .Where(fi => !fi.IsDefined(typeof(TransientAttribute)) && !typeof(Delegate).IsAssignableFrom(fi.FieldType)));
                return cache[t] = list.ToArray();
            }
        }
        internal static object CopyValue(object v)
        {
            if (v == null) return null;
            if (v is ResultBuffer rb) return new ResultBuffer(rb.AsArray());
            if (v is Array a) return a.Clone();
            var t = v.GetType();
            if (t.IsGenericType && (t.GetGenericTypeDefinition() == typeof(List<>) || t.GetGenericTypeDefinition() == typeof(Dictionary<,>)))
            {
                // element-wise copy (nested lists/holders copied too)
                if (t.GetGenericTypeDefinition() == typeof(List<>))
                {
                    var l = (IList)Activator.CreateInstance(t);
                    foreach (var e in (IList)v) l.Add(CopyValue(e));
                    return l;
                }
                return Activator.CreateInstance(t, v, t.GetProperty("Comparer").GetValue(v));
            }
            if (v is ICopyable c) return c.Copy();
            return v;
        }
        internal static void DeepCopyCollections(object o)
        {
            foreach (var f in Fields(o.GetType())) { var v = f.GetValue(o); var c = CopyValue(v); if (!ReferenceEquals(c, v)) f.SetValue(o, c); }
        }
        internal static object Take(DBObject o)
        {
            return Fields(o.GetType()).Select(f => CopyValue(f.GetValue(o))).ToArray();
        }
        internal static void Restore(DBObject o, object snap)
        {
            var vals = (object[])snap; var fs = Fields(o.GetType());
            for (int i = 0; i < fs.Length; i++) fs[i].SetValue(o, vals[i]);
        }
    }

    /// <summary>Sub-objects held by value inside an object (copied with it).</summary>
    internal interface ICopyable { object Copy(); }

    public class Transaction : RXObject
    {
        readonly TransactionManager mgr;
        internal readonly Dictionary<DBObject, object> journal = new Dictionary<DBObject, object>();
        internal readonly List<DBObject> created = new List<DBObject>();
        bool done;
        internal Transaction(TransactionManager m) { mgr = m; }
        public TransactionManager TransactionManager => mgr;
        internal void Journal(DBObject o)
        {
            if (o.isNew && created.Contains(o)) return;
            if (!journal.ContainsKey(o)) journal[o] = Snapshot.Take(o);
        }
        internal void TrackNew(DBObject o) { if (!created.Contains(o)) created.Add(o); }
        public DBObject GetObject(ObjectId id, OpenMode mode) => GetObject(id, mode, false, false);
        public DBObject GetObject(ObjectId id, OpenMode mode, bool openErased) => GetObject(id, mode, openErased, false);
        public virtual DBObject GetObject(ObjectId id, OpenMode mode, bool openErased, bool forceOpenOnLockedLayer)
            => DBObject.OpenObject(id, mode, openErased, this);
        public void AddNewlyCreatedDBObject(DBObject o, bool add)
        {
            if (o.database == null) throw new Runtime.Exception(ErrorStatus.NotInDatabase);
            if (add) TrackNew(o); else created.Remove(o);
        }
        public ObjectId[] GetAllObjects() => journal.Keys.Concat(created).Select(o => o.ObjectId).ToArray();
        public virtual void Commit()
        {
            if (done) throw new Runtime.Exception(ErrorStatus.NotTopTransaction);
            done = true;
            var parent = mgr.Pop(this);
            if (parent != null)
            {
                foreach (var kv in journal) if (!parent.journal.ContainsKey(kv.Key) && !parent.created.Contains(kv.Key)) parent.journal[kv.Key] = kv.Value;
                parent.created.AddRange(created);
            }
            // the objects of a nested transaction pass to the outer one, still open for write
            foreach (var o in journal.Keys.Concat(created)) { o.isNew = false; o.openMode = parent != null ? OpenMode.ForWrite : OpenMode.ForRead; o.RaiseModified(); }
            mgr.RaiseEnded();
        }
        public virtual void Abort()
        {
            if (done) return;
            done = true;
            mgr.Pop(this);
            foreach (var kv in journal) { Snapshot.Restore(kv.Key, kv.Value); kv.Key.openMode = mgr.HoldsForWrite(kv.Key) ? OpenMode.ForWrite : OpenMode.ForRead; }
            foreach (var o in created) { o.database?.RemoveObject(o); }
            mgr.RaiseAborted();
        }
        public override void Dispose() { if (!done) Abort(); }
        public bool IsDisposed => done;
    }

    public class OpenCloseTransaction : Transaction
    {
        internal OpenCloseTransaction(TransactionManager m) : base(m) { }
    }

    public class TransactionManager : RXObject
    {
        readonly Database db;
        readonly List<Transaction> stack = new List<Transaction>();
        internal TransactionManager(Database d) { db = d; }
        public Transaction StartTransaction() { var t = new Transaction(this); stack.Add(t); return t; }
        public OpenCloseTransaction StartOpenCloseTransaction() { var t = new OpenCloseTransaction(this); stack.Add(t); return t; }
        public Transaction TopTransaction => stack.Count == 0 ? null : stack[stack.Count - 1];
        internal bool HoldsForWrite(DBObject o) => stack.Any(t => t.journal.ContainsKey(o) || t.created.Contains(o));
        public int NumberOfActiveTransactions => stack.Count;
        /// <summary>
        /// Removes the given transaction together with every transaction started after it, so
        /// ending one that is not on top silently ends the inner ones too, whereas AutoCAD rejects
        /// ending a transaction that is not on top.
        /// </summary>
        internal Transaction Pop(Transaction t)
        {
            int i = stack.LastIndexOf(t);
            if (i >= 0) stack.RemoveRange(i, stack.Count - i);
            return stack.Count == 0 ? null : stack[stack.Count - 1];
        }
        public DBObject GetObject(ObjectId id, OpenMode mode) => GetObject(id, mode, false, false);
        public DBObject GetObject(ObjectId id, OpenMode mode, bool openErased) => GetObject(id, mode, openErased, false);
        public DBObject GetObject(ObjectId id, OpenMode mode, bool openErased, bool force)
        {
            var t = TopTransaction; if (t == null) throw new Runtime.Exception(ErrorStatus.NoActiveTransactions);
            return t.GetObject(id, mode, openErased, force);
        }
        public void AddNewlyCreatedDBObject(DBObject o, bool add)
        {
            var t = TopTransaction; if (t == null) throw new Runtime.Exception(ErrorStatus.NoActiveTransactions);
            t.AddNewlyCreatedDBObject(o, add);
        }
        /// <summary>
        /// These three do nothing because the stub keeps no graphics, whereas AutoCAD queues and
        /// refreshes the display of the changed objects.
        /// </summary>
        public void QueueForGraphicsFlush() { }
        public void FlushGraphics() { }
        public void EnableGraphicsFlush(bool b) { }
        public event EventHandler TransactionEnded;
        public event EventHandler TransactionAborted;
        internal void RaiseEnded() => TransactionEnded?.Invoke(this, EventArgs.Empty);
        internal void RaiseAborted() => TransactionAborted?.Invoke(this, EventArgs.Empty);
    }
}
