// Stands in for AutoCAD: Autodesk.AutoCAD.Runtime (commands, extension applications, errors).
using System;
using System.Reflection;

namespace Autodesk.AutoCAD.Runtime
{
    public enum ErrorStatus
    {
        OK = 0, NotImplementedYet, NotApplicable, InvalidInput, KeyNotFound, DuplicateKey, InvalidKey,
        NullObjectId, NullObjectPointer, WasErased, WasOpenForRead, WasOpenForWrite, NotOpenForWrite,
        FileNotFound, FilerError, InvalidDwgVersion, DwgNeedsRecovery, BadDwgHeader, NoDatabase,
        SelfReference, SelfReferencingBlock, AmbiguousOutput, InvalidIndex, OutOfRange, NotInDatabase,
        AlreadyInDb, IllegalReplacement, NoActiveTransactions, NotTopTransaction, InvalidContext,
        WrongObjectType, NonCoplanarGeometry, InvalidLayer, LockViolation, UserBreak, FileAccessErr,
        InvalidExtents, NullExtents, DegenerateGeometry, EmptyDynamicBlockReferenceId, WrongDatabase,
        InvalidSymbolTableName, InvalidOpenState, InvalidDxfCode, Inapplicable, DuplicateRecordName, UnknownHandle, UndefinedLineType, InvalidBlockName, NotThatKindOfClass, FileSystemErr, CopyDoesNotExist, BadUCS, NoInputFiler, InvalidFix, EndOfFile
    }

    public class Exception : System.Exception
    {
        public Exception() : base("eNotApplicable") { ErrorStatus = ErrorStatus.NotApplicable; }
        public Exception(ErrorStatus status) : base("e" + status) { ErrorStatus = status; }
        public Exception(ErrorStatus status, string message) : base(message) { ErrorStatus = status; }
        public ErrorStatus ErrorStatus { get; }
    }

    [Flags]
    public enum CommandFlags
    {
        Modal = 0, Transparent = 1, UsePickSet = 2, Redraw = 4, NoPerspective = 8, NoMultiple = 16,
        NoTileMode = 32, NoPaperSpace = 64, NoOem = 256, Undefined = 512, InProgress = 1024, Defun = 2048,
        NoNewStack = 65536, NoInternalLock = 131072, DocReadLock = 524288, DocExclusiveLock = 1048576,
        Session = 2097152, Interruptible = 4194304, NoHistory = 8388608, NoUndoMarker = 16777216,
        NoBlockEditor = 33554432, NoActionRecording = 67108864, ActionMacro = 134217728, NoInferConstraint = 1073741824
    }

    [AttributeUsage(AttributeTargets.Method, AllowMultiple = true)]
    public sealed class CommandMethodAttribute : Attribute
    {
        public CommandMethodAttribute(string globalName) : this(null, globalName, null, CommandFlags.Modal) { }
        public CommandMethodAttribute(string globalName, CommandFlags flags) : this(null, globalName, null, flags) { }
        public CommandMethodAttribute(string groupName, string globalName, CommandFlags flags) : this(groupName, globalName, null, flags) { }
        public CommandMethodAttribute(string groupName, string globalName, string localizedNameId, CommandFlags flags)
        { GroupName = groupName; GlobalName = globalName; LocalizedNameId = localizedNameId; Flags = flags; }
        public CommandMethodAttribute(string groupName, string globalName, string localizedNameId, CommandFlags flags, string helpTopic)
            : this(groupName, globalName, localizedNameId, flags) { HelpTopic = helpTopic; }
        public string GroupName { get; }
        public string GlobalName { get; }
        public string LocalizedNameId { get; }
        public CommandFlags Flags { get; }
        public string HelpTopic { get; set; }
        public string HelpFileName { get; set; }
    }

    [AttributeUsage(AttributeTargets.Assembly, AllowMultiple = true)]
    public sealed class CommandClassAttribute : Attribute
    {
        public CommandClassAttribute(Type type) { Type = type; }
        public Type Type { get; }
    }

    [AttributeUsage(AttributeTargets.Assembly)]
    public sealed class ExtensionApplicationAttribute : Attribute
    {
        public ExtensionApplicationAttribute(Type type) { Type = type; }
        public Type Type { get; }
    }

    [AttributeUsage(AttributeTargets.Method, AllowMultiple = true)]
    public sealed class LispFunctionAttribute : Attribute
    {
        public LispFunctionAttribute(string globalName) { GlobalName = globalName; }
        public string GlobalName { get; }
    }

    public interface IExtensionApplication
    {
        void Initialize();
        void Terminate();
    }

    public enum LispDataType
    {
        None = 5000, Double = 5001, Point2d = 5002, Int16 = 5003, Angle = 5004, Text = 5005, ObjectId = 5006,
        SelectionSet = 5007, Orientation = 5008, Point3d = 5009, Int32 = 5010, Void = 5014, ListBegin = 5016,
        ListEnd = 5017, DottedPair = 5018, Nil = 5019, T_atom = 5021
    }

    /// <summary>Loads a further plug-in assembly the way the host does (see AcStandIn.HostSession).</summary>
    public static class ExtensionLoader
    {
        public static Assembly Load(string fileName)
        {
            // A module that is not there is refused with the host's own runtime exception.
            if (!System.IO.File.Exists(fileName)) throw new Exception(ErrorStatus.FileNotFound, "eFileNotFound: " + fileName);
            return AcStandIn.HostSession.LoadExtension(fileName);
        }
        public static bool IsLoaded(Assembly assembly) => AcStandIn.HostSession.LoadedAssemblies.Contains(assembly);
    }

    public class RXObject : IDisposable
    {
        public static RXClass GetClass(Type type) => RXClass.GetClass(type);
        public RXClass GetRXClass() => RXClass.GetClass(GetType());
        /// <summary>
        /// Dispose does nothing here, where AutoCAD releases the wrapped native object.
        /// </summary>
        public virtual void Dispose() { }
        /// <summary>
        /// This is always a zero pointer here, where AutoCAD gives the address of the native object
        /// the wrapper holds.
        /// </summary>
        public IntPtr UnmanagedObject => IntPtr.Zero;
        /// <summary>
        /// This stays false even after Dispose, where AutoCAD reports true once the wrapper has
        /// been disposed.
        /// </summary>
        public bool IsDisposed => false;
        public bool AutoDelete { get; set; }
    }

    public class DisposableWrapper : RXObject { }

    public class RXClass
    {
        static readonly System.Collections.Generic.Dictionary<Type, RXClass> map = new System.Collections.Generic.Dictionary<Type, RXClass>();
        RXClass(Type t) { ManagedType = t; }
        public Type ManagedType { get; }
        static readonly System.Collections.Generic.Dictionary<string, string> names = new System.Collections.Generic.Dictionary<string, string>
        {
            ["DBText"] = "AcDbText", ["AttributeReference"] = "AcDbAttribute", ["DBPoint"] = "AcDbPoint", ["Polyline2d"] = "AcDb2dPolyline",
            ["Polyline3d"] = "AcDb3dPolyline", ["Vertex2d"] = "AcDb2dVertex", ["PolylineVertex3d"] = "AcDb3dPolylineVertex", ["DBDictionary"] = "AcDbDictionary",
            ["DBObject"] = "AcDbObject", ["Solid3d"] = "AcDb3dSolid", ["Face"] = "AcDbFace",
        };
        static readonly System.Collections.Generic.Dictionary<string, string> dxf = new System.Collections.Generic.Dictionary<string, string>
        {
            ["LayerTableRecord"] = "LAYER", ["LinetypeTableRecord"] = "LTYPE", ["TextStyleTableRecord"] = "STYLE", ["BlockTableRecord"] = "BLOCK_RECORD",
            ["DimStyleTableRecord"] = "DIMSTYLE", ["RegAppTableRecord"] = "APPID", ["DBDictionary"] = "DICTIONARY", ["Xrecord"] = "XRECORD", ["MLeaderStyle"] = "MLEADERSTYLE",
            ["Layout"] = "LAYOUT", ["Group"] = "GROUP", ["ViewportTableRecord"] = "VPORT", ["UcsTableRecord"] = "UCS", ["ViewTableRecord"] = "VIEW",
        };
        public string Name => names.TryGetValue(ManagedType.Name, out var n) ? n : "AcDb" + ManagedType.Name;
        public string DxfName => typeof(DatabaseServices.Entity).IsAssignableFrom(ManagedType) && !ManagedType.IsAbstract
            ? EditorInput.SelectionFilter.DxfNameOf(ManagedType) : dxf.TryGetValue(ManagedType.Name, out var d) ? d : ManagedType.Name.ToUpperInvariant();
        public string AppName => "ObjectDBX Classes";
        public RXClass MyParent => ManagedType.BaseType == null || ManagedType.BaseType == typeof(object) ? null : GetClass(ManagedType.BaseType);
        public static RXClass GetClass(Type type)
        {
            lock (map) { if (!map.TryGetValue(type, out var c)) map[type] = c = new RXClass(type); return c; }
        }
        public bool IsDerivedFrom(RXClass other) => other != null && other.ManagedType.IsAssignableFrom(ManagedType);
        public override string ToString() => Name;
    }

    public static class Interop
    {
        public static object GetObject(string name) => null;
    }
}
