// Stands in for AutoCAD: Autodesk.AutoCAD.ApplicationServices (application, documents, system variables, dialogs).
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Autodesk.AutoCAD.DatabaseServices;
using Autodesk.AutoCAD.EditorInput;
using Autodesk.AutoCAD.Runtime;

namespace Autodesk.AutoCAD.ApplicationServices
{
    public enum DocumentLockMode { NotLocked = 0, AutoWrite = 1, NotLockedAtAll = 2, Write = 4, ProtectedAutoWrite = 20, Read = 32, ExclusiveWrite = 64 }

    public sealed class DocumentLock : IDisposable
    {
        readonly Document doc;
        internal DocumentLock(Document d) { doc = d; d.lockCount++; }
        public void Dispose() { if (doc.lockCount > 0) doc.lockCount--; }
    }

    public class CommandEventArgs : EventArgs
    {
        public CommandEventArgs(string name) { GlobalCommandName = name; }
        public string GlobalCommandName { get; }
    }
    public delegate void CommandEventHandler(object sender, CommandEventArgs e);
    public class UnknownCommandEventArgs : EventArgs
    {
        public UnknownCommandEventArgs(string name) { GlobalCommandName = name; }
        public string GlobalCommandName { get; }
    }
    public delegate void UnknownCommandEventHandler(object sender, UnknownCommandEventArgs e);
    public class LispWillStartEventArgs : EventArgs
    {
        public LispWillStartEventArgs(string expr) { FirstLine = expr; }
        public string FirstLine { get; }
    }
    public delegate void LispWillStartEventHandler(object sender, LispWillStartEventArgs e);
    public class DocumentBeginCloseEventArgs : EventArgs { public void Veto() { Vetoed = true; } internal bool Vetoed; }
    public delegate void DocumentBeginCloseEventHandler(object sender, DocumentBeginCloseEventArgs e);
    public class SystemVariableChangedEventArgs : EventArgs { public SystemVariableChangedEventArgs(string n, bool c) { Name = n; Changed = c; } public string Name { get; } public bool Changed { get; } }
    public delegate void SystemVariableChangedEventHandler(object sender, SystemVariableChangedEventArgs e);

    public sealed class Document : IDisposable
    {
        internal int lockCount;
        internal Document(Database db, string name) { Database = db; Name = name; Editor = new Editor(this); UserData = new Hashtable(); }
        public Database Database { get; }
        public Editor Editor { get; }
        public string Name { get; internal set; }
        public bool IsReadOnly { get; internal set; }
        public bool IsActive => Core.Application.DocumentManager.MdiActiveDocument == this;
        public bool IsNamedDrawing => File.Exists(Name);
        public Hashtable UserData { get; }
        public string CommandInProgress => AcStandIn.HostSession.CurrentCommand ?? "";
        /// <summary>
        /// The includeMyLocks argument is ignored and any held lock reports Write in this stub,
        /// while AutoCAD reports the mode the lock was taken with, such as Read or
        /// ProtectedAutoWrite.
        /// </summary>
        public DocumentLockMode LockMode(bool includeMyLocks = true) => lockCount > 0 ? DocumentLockMode.Write : DocumentLockMode.NotLocked;
        public DatabaseServices.TransactionManager TransactionManager => Database.TransactionManager;
        public DocumentLock LockDocument() => new DocumentLock(this);
        /// <summary>
        /// The mode, command names and promptIfFails are ignored here and only the count goes up,
        /// while AutoCAD takes a lock of the requested mode and can refuse it when another lock
        /// conflicts.
        /// </summary>
        public DocumentLock LockDocument(DocumentLockMode mode, string globalCommandName, string localCommandName, bool promptIfFails) => new DocumentLock(this);
        public object AcadDocument => Interop.AcadDocument.For(this);
        public object GetAcadDocument() => AcadDocument;
        /// <summary>
        /// The activate, wrapUpInactiveDoc and echoCommand flags are ignored and the text goes to
        /// the session's input queue, which takes no document, while AutoCAD sends it to this
        /// document's command line and echoes it when echoCommand is true.
        /// </summary>
        public void SendStringToExecute(string command, bool activate, bool wrapUpInactiveDoc, bool echoCommand) => AcStandIn.HostSession.QueueInput(command);
        public void CloseAndDiscard() => Core.Application.DocumentManager.Close(this);
        public void CloseAndSave(string fileName) { Database.SaveAs(fileName, DwgVersion.Current); Core.Application.DocumentManager.Close(this); }
        public Window Window { get; } = new Window();
        public void Dispose() { }
        public void UpgradeDocOpen() { IsReadOnly = false; }
        /// <summary>
        /// Only the flag changes here and promptForSave is ignored, while AutoCAD can ask to save
        /// changes before the drawing becomes read-only.
        /// </summary>
        public void DowngradeDocOpen(bool promptForSave) { IsReadOnly = true; }
        /// <summary>
        /// This stub gives a blank bitmap of the requested size, while AutoCAD renders the
        /// drawing's current view into the image.
        /// </summary>
        public System.Drawing.Bitmap CapturePreviewImage(uint w, uint h) => new System.Drawing.Bitmap((int)w, (int)h);
        public StatusBar StatusBar => Application.StatusBar;
        public GraphicsManager GraphicsManager { get; } = new GraphicsManager();

        public event CommandEventHandler CommandWillStart;
        public event CommandEventHandler CommandEnded;
        public event CommandEventHandler CommandCancelled;
        public event CommandEventHandler CommandFailed;
        public event UnknownCommandEventHandler UnknownCommand;
        public event LispWillStartEventHandler LispWillStart;
        public event EventHandler LispEnded;
        public event EventHandler LispCancelled;
        public event DocumentBeginCloseEventHandler BeginDocumentClose;
        public event EventHandler CloseWillStart;
        /// <summary>
        /// CloseAborted and LispCancelled are never raised by this stub, not even when a
        /// BeginDocumentClose handler vetoes a close; in AutoCAD they report an aborted close and a
        /// cancelled expression.
        /// </summary>
        public event EventHandler CloseAborted;
        public event EventHandler ImpliedSelectionChanged;
        internal void RaiseCommandWillStart(string n) => CommandWillStart?.Invoke(this, new CommandEventArgs(n));
        internal void RaiseCommandEnded(string n) => CommandEnded?.Invoke(this, new CommandEventArgs(n));
        internal void RaiseCommandCancelled(string n) => CommandCancelled?.Invoke(this, new CommandEventArgs(n));
        internal void RaiseCommandFailed(string n) => CommandFailed?.Invoke(this, new CommandEventArgs(n));
        internal void RaiseUnknownCommand(string n) => UnknownCommand?.Invoke(this, new UnknownCommandEventArgs(n));
        internal void RaiseLispWillStart(string s) => LispWillStart?.Invoke(this, new LispWillStartEventArgs(s));
        internal void RaiseLispEnded() => LispEnded?.Invoke(this, EventArgs.Empty);
        internal void RaiseImpliedSelectionChanged() => ImpliedSelectionChanged?.Invoke(this, EventArgs.Empty);
        internal bool RaiseBeginClose() { CloseWillStart?.Invoke(this, EventArgs.Empty); var a = new DocumentBeginCloseEventArgs(); BeginDocumentClose?.Invoke(this, a); return !a.Vetoed; }
        public override string ToString() => Name;
    }

    public class GraphicsManager { }

    public static class DocumentExtension
    {
        public static object GetAcadDocument(this Document doc) => doc.AcadDocument;
        public static void CloseAndSave(this Document doc, string fileName) => doc.CloseAndSave(fileName);
        public static void CloseAndDiscard(this Document doc) => doc.CloseAndDiscard();
    }

    public static class DocumentCollectionExtension
    {
        public static Document Add(this DocumentCollection dc, string template) => dc.Add(template);
        public static Document Open(this DocumentCollection dc, string fileName, bool readOnly, string password = null) => dc.Open(fileName, readOnly, password);
        public static void CloseAll(this DocumentCollection dc) => dc.CloseAll();
        /// <summary>
        /// The callback runs at once on the caller's stack and its task is handed back, while
        /// AutoCAD runs it in command context.
        /// </summary>
        public static System.Threading.Tasks.Task ExecuteInCommandContextAsync(this DocumentCollection dc, Func<object, System.Threading.Tasks.Task> cb, object data) => cb(data);
    }

    public class DocumentCollectionEventArgs : EventArgs
    {
        public DocumentCollectionEventArgs(Document d) { Document = d; }
        public Document Document { get; }
    }
    public delegate void DocumentCollectionEventHandler(object sender, DocumentCollectionEventArgs e);
    public class DocumentDestroyedEventArgs : EventArgs
    {
        public DocumentDestroyedEventArgs(string fileName) { FileName = fileName; }
        public string FileName { get; }
    }
    public delegate void DocumentDestroyedEventHandler(object sender, DocumentDestroyedEventArgs e);
    /// <summary>
    /// Veto has an empty body here, while in AutoCAD it refuses the lock mode change.
    /// </summary>
    public class DocumentLockModeChangedEventArgs : EventArgs { public DocumentLockModeChangedEventArgs(Document d, string cmd) { Document = d; GlobalCommandName = cmd; } public Document Document { get; } public string GlobalCommandName { get; } public void Veto() { } }
    public delegate void DocumentLockModeChangedEventHandler(object sender, DocumentLockModeChangedEventArgs e);

    public sealed class DocumentCollection : IEnumerable
    {
        readonly List<Document> docs = new List<Document>();
        Document active;
        int untitled = 1;
        public Document MdiActiveDocument
        {
            get => active;
            set
            {
                if (value == active) return;
                if (active != null) DocumentToBeDeactivated?.Invoke(this, new DocumentCollectionEventArgs(active));
                if (value != null) DocumentToBeActivated?.Invoke(this, new DocumentCollectionEventArgs(value));
                active = value;
                if (value != null) { DocumentBecameCurrent?.Invoke(this, new DocumentCollectionEventArgs(value)); DocumentActivated?.Invoke(this, new DocumentCollectionEventArgs(value)); }
            }
        }
        public Document CurrentDocument => active;
        public int Count => docs.Count;
        public bool IsApplicationContext => AcStandIn.HostSession.CurrentCommand == null;
        /// <summary>
        /// The flag is only stored: the MdiActiveDocument setter still switches documents when it
        /// is false, while AutoCAD blocks activation changes then.
        /// </summary>
        public bool DocumentActivationEnabled { get; set; } = true;
        public Document GetDocument(Database db) => docs.FirstOrDefault(d => d.Database == db);
        public IEnumerator GetEnumerator() => docs.ToList().GetEnumerator();

        internal Document AddDocument(Database db, string name)
        {
            var d = new Document(db, name);
            DocumentToBeCreated?.Invoke(this, EventArgs.Empty);
            docs.Add(d);
            // As in the host, the new drawing is the working database while DocumentCreated runs.
            var working = DatabaseServices.HostApplicationServices.WorkingDatabaseIsNull;
            DatabaseServices.HostApplicationServices.WorkingDatabase = db;
            try { DocumentCreated?.Invoke(this, new DocumentCollectionEventArgs(d)); }
            finally { DatabaseServices.HostApplicationServices.WorkingDatabase = working; }
            MdiActiveDocument = d;
            return d;
        }
        /// <summary>Opens a drawing in the stand-in's text format.</summary>
        public Document Open(string fileName) => Open(fileName, false, null);
        public Document Open(string fileName, bool forReadOnly) => Open(fileName, forReadOnly, null);
        /// <summary>
        /// The password is never passed on (ReadDwgFile gets null), while AutoCAD uses it to open
        /// password-protected drawings.
        /// </summary>
        public Document Open(string fileName, bool forReadOnly, string password)
        {
            var existing = docs.FirstOrDefault(d => string.Equals(Path.GetFullPath(d.Name), Path.GetFullPath(fileName), StringComparison.OrdinalIgnoreCase));
            if (existing != null) { MdiActiveDocument = existing; return existing; }
            var db = new Database(false, false); db.ReadDwgFile(fileName, FileOpenMode.OpenForReadAndAllShare, true, null);
            // IsReadOnly is set only after DocumentCreated has run, so its handlers see false even
            // for a read-only open, while AutoCAD reports the drawing as read-only from the start.
            var doc = AddDocument(db, Path.GetFullPath(fileName)); doc.IsReadOnly = forReadOnly; return doc;
        }
        public Document Add(string templateFileName)
        {
            Database db;
            // A template named without its folder is looked for in the support folders, as the host does.
            if (!string.IsNullOrEmpty(templateFileName) && !File.Exists(templateFileName))
                try { templateFileName = DatabaseServices.HostApplicationServices.Current.FindFile(templateFileName, null, DatabaseServices.FindFileHint.Default); } catch (Runtime.Exception) { }
            if (!string.IsNullOrEmpty(templateFileName) && File.Exists(templateFileName) && DwgText.IsDrawing(templateFileName)) { db = new Database(false, false); db.ReadDwgFile(templateFileName, FileOpenMode.OpenForReadAndAllShare, true, null); db.Filename = ""; }
            else db = new Database(true, false);
            return AddDocument(db, "Drawing" + untitled++ + ".dwg");
        }
        internal void Close(Document d)
        {
            if (!d.RaiseBeginClose()) return;
            DocumentToBeDestroyed?.Invoke(this, new DocumentCollectionEventArgs(d));
            docs.Remove(d);
            if (active == d) active = null;
            DocumentDestroyed?.Invoke(this, new DocumentDestroyedEventArgs(d.Name));
            if (active == null && docs.Count > 0) MdiActiveDocument = docs[docs.Count - 1];
        }
        public void CloseAll() { foreach (var d in docs.ToList()) Close(d); }
        public void ExecuteInApplicationContext(ExecuteInApplicationContextCallback cb, object data) => cb(data);

        public event DocumentCollectionEventHandler DocumentActivated;
        public event DocumentCollectionEventHandler DocumentBecameCurrent;
        public event DocumentCollectionEventHandler DocumentCreated;
        public event EventHandler DocumentToBeCreated;
        public event DocumentCollectionEventHandler DocumentToBeActivated;
        public event DocumentCollectionEventHandler DocumentToBeDeactivated;
        public event DocumentCollectionEventHandler DocumentToBeDestroyed;
        public event DocumentDestroyedEventHandler DocumentDestroyed;
        /// <summary>
        /// DocumentActivationChanged, DocumentLockModeChanged and DocumentCreateStarted are never
        /// raised by this sealed stub, while AutoCAD raises them when activation is toggled, a lock
        /// mode changes, and document creation starts.
        /// </summary>
        public event DocumentCollectionEventHandler DocumentActivationChanged;
        public event DocumentLockModeChangedEventHandler DocumentLockModeChanged;
        public event DocumentCollectionEventHandler DocumentCreateStarted;
    }
    public delegate void ExecuteInApplicationContextCallback(object data);

    public class Window
    {
        // The host's main window: a hidden top-level form made on first use (a window that forms can be
        // shown over, e.g. Form.Show(owner)); Zero when no display is there.
        System.Windows.Forms.Form frame;
        public IntPtr Handle { get { try { if (frame == null) frame = new System.Windows.Forms.Form { Text = Text, ShowInTaskbar = false }; return frame.Handle; } catch (System.Exception) { return IntPtr.Zero; } } }
        public string Text { get; set; } = "";
        public bool Visible { get; set; } = true;
        public System.Drawing.Point DeviceIndependentLocation { get; set; }
        public System.Drawing.Size DeviceIndependentSize { get; set; } = new System.Drawing.Size(1024, 768);
        public System.Windows.Forms.FormWindowState WindowState { get; set; }
        /// <summary>
        /// Focus has an empty body here, while AutoCAD brings the window to the front and gives it
        /// input focus.
        /// </summary>
        public void Focus() { }
        public System.Drawing.Icon Icon { get; set; }
    }

    public class StatusBar
    {
        public Windows.PaneCollection Panes { get; } = new Windows.PaneCollection();
        public Windows.TrayItemCollection TrayItems { get; } = new Windows.TrayItemCollection();
        /// <summary>
        /// Update and CloseBubbleWindows have empty bodies here, while AutoCAD redraws the status
        /// bar and closes any open balloon windows.
        /// </summary>
        public void Update() { }
        public void CloseBubbleWindows() { }
        public Window Window { get; } = new Window();
    }

    public class UserConfigurationManager
    {
        /// <summary>
        /// Each call returns a new empty section, so values written through one call are gone on
        /// the next call and after the run, while AutoCAD keeps profile settings between sessions.
        /// </summary>
        public IConfigurationSection OpenCurrentProfile() => new ConfigSection();
        public IConfigurationSection OpenGlobalSection() => new ConfigSection();
        public IConfigurationSection OpenDialogSection(object dialog) => new ConfigSection();
        class ConfigSection : IConfigurationSection
        {
            readonly Dictionary<string, object> values = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
            readonly Dictionary<string, ConfigSection> subs = new Dictionary<string, ConfigSection>(StringComparer.OrdinalIgnoreCase);
            public object ReadProperty(string name, object defaultValue) => values.TryGetValue(name, out var v) ? v : defaultValue;
            public void WriteProperty(string name, object value) => values[name] = value;
            public bool ContainsSubsection(string name) => subs.ContainsKey(name);
            public IConfigurationSection OpenSubsection(string name) => subs.TryGetValue(name, out var s) ? s : null;
            public IConfigurationSection CreateSubsection(string name) => subs[name] = new ConfigSection();
            public void DeleteProperty(string name) => values.Remove(name);
            public void Dispose() { }
        }
    }
    public interface IConfigurationSection : IDisposable
    {
        object ReadProperty(string name, object defaultValue);
        void WriteProperty(string name, object value);
        bool ContainsSubsection(string name);
        IConfigurationSection OpenSubsection(string name);
        IConfigurationSection CreateSubsection(string name);
        void DeleteProperty(string name);
    }

    /// <summary>The application object (the same members stand under Application and Core.Application).</summary>
    public class Application
    {
        protected Application() { }
        public static DocumentCollection DocumentManager => Core.Application.DocumentManager;
        public static object GetSystemVariable(string name) => Core.Application.GetSystemVariable(name);
        public static void SetSystemVariable(string name, object value) => Core.Application.SetSystemVariable(name, value);
        public static Version Version => Core.Application.Version;
        public static event EventHandler Idle { add => Core.Application.Idle += value; remove => Core.Application.Idle -= value; }
        public static event EventHandler QuitWillStart { add => Core.Application.QuitWillStart += value; remove => Core.Application.QuitWillStart -= value; }
        public static event EventHandler BeginQuit { add => Core.Application.BeginQuit += value; remove => Core.Application.BeginQuit -= value; }
        public static event SystemVariableChangedEventHandler SystemVariableChanged { add => Core.Application.SystemVariableChanged += value; remove => Core.Application.SystemVariableChanged -= value; }
        public static void ShowAlertDialog(string message) => Core.Application.ShowAlertDialog(message);
        /// <summary>
        /// UpdateScreen has an empty body in this stub, while AutoCAD redraws its screen.
        /// </summary>
        public static void UpdateScreen() { }
        public static void Quit() => AcStandIn.HostSession.Quit();
        public static bool IsQuiescent => AcStandIn.HostSession.CurrentCommand == null;
        public static Window MainWindow => Core.Application.MainWindow;
        public static StatusBar StatusBar { get; } = new StatusBar();
        public static object AcadApplication => Interop.AcadApplication.Instance;
        public static object MenuGroups => Interop.AcadApplication.Instance.MenuGroups;
        public static object MenuBar => Interop.AcadApplication.Instance.MenuBar;
        public static object Preferences => Interop.AcadApplication.Instance.Preferences;
        public static UserConfigurationManager UserConfigurationManager { get; } = new UserConfigurationManager();
        /// <summary>
        /// Both values are fixed at false here, while AutoCAD reports whether it runs in background
        /// mode and whether input is pending.
        /// </summary>
        public static bool IsInBackgroundMode => false;
        public static bool IsInputPending => false;

        public static DialogResult ShowModalDialog(Form form) => ShowModalDialog(null, form, true);
        public static DialogResult ShowModalDialog(IWin32Window owner, Form form) => ShowModalDialog(owner, form, true);
        /// <summary>
        /// The persistSizeAndPosition flag is ignored here, while AutoCAD saves the dialog's size
        /// and position and restores them the next time the dialog is shown.
        /// </summary>
        public static DialogResult ShowModalDialog(IWin32Window owner, Form form, bool persistSizeAndPosition) => AcStandIn.HostSession.ShowModal(form, owner);
        public static void ShowModelessDialog(Form form) => ShowModelessDialog(null, form, true);
        public static void ShowModelessDialog(IWin32Window owner, Form form) => ShowModelessDialog(owner, form, true);
        /// <summary>
        /// The owner and persistSizeAndPosition arguments are ignored here, while AutoCAD uses them
        /// to parent the window and to remember its size and position.
        /// </summary>
        public static void ShowModelessDialog(IWin32Window owner, Form form, bool persistSizeAndPosition) => AcStandIn.HostSession.ShowModeless(form);
        public static object Invoke(Delegate d, params object[] args) => d.DynamicInvoke(args);
        public static string GetCurrentCommand() => AcStandIn.HostSession.CurrentCommand;
        public static void LoadPartialMenu(string file) => ((Interop.AcadMenuGroups)MenuGroups).Load(file, false);
        public static bool UnloadPartialMenu(string file) { var g = ((Interop.AcadMenuGroups)MenuGroups).FindByFile(file); g?.Unload(); return g != null; }
        public static void SetSystemVariableValue(string name, object value) => SetSystemVariable(name, value);
    }
}

namespace Autodesk.AutoCAD.ApplicationServices.Core
{
    public sealed class Application
    {
        Application() { }
        public static DocumentCollection DocumentManager { get; } = new DocumentCollection();
        /// <summary>
        /// The version is fixed at 24.3 here, while AutoCAD reports the version of the running
        /// program.
        /// </summary>
        public static Version Version => new Version(24, 3, 0, 0);
        public static event EventHandler Idle;
        public static event EventHandler QuitWillStart;
        public static event EventHandler BeginQuit;
        public static event SystemVariableChangedEventHandler SystemVariableChanged;
        internal static void RaiseIdle() => Idle?.Invoke(null, EventArgs.Empty);
        internal static void RaiseQuit() { QuitWillStart?.Invoke(null, EventArgs.Empty); BeginQuit?.Invoke(null, EventArgs.Empty); }
        public static Window MainWindow { get; } = new Window { Text = "CAD stand-in" };
        public static void UpdateScreen() { }
        public static void ShowAlertDialog(string message) => AcStandIn.HostSession.Alert(message);
        public static object GetSystemVariable(string name) => SystemVariables.Get(name);
        public static void SetSystemVariable(string name, object value) { SystemVariables.Set(name, value); SystemVariableChanged?.Invoke(null, new SystemVariableChangedEventArgs(name, true)); }
        public static object TryGetSystemVariable(string name) { try { return SystemVariables.Get(name); } catch (Runtime.Exception) { return null; } }
        public static bool IsQuiescent => AcStandIn.HostSession.CurrentCommand == null;
        public static UserConfigurationManager UserConfigurationManager => ApplicationServices.Application.UserConfigurationManager;
        public static string GetCurrentCommand() => AcStandIn.HostSession.CurrentCommand;
    }

    /// <summary>Wildcard matching as the host does it (*, ?, #, @, ., ~ negation, [] sets, comma lists, ` escape).</summary>
    public static class Wildcard
    {
        public static bool Match(string s, string pattern)
        {
            if (pattern == null) return false;
            foreach (var p in SplitList(pattern)) if (One(s ?? "", p)) return true;
            return false;
        }
        static IEnumerable<string> SplitList(string p)
        {
            var sb = new System.Text.StringBuilder();
            for (int i = 0; i < p.Length; i++)
            {
                if (p[i] == '`' && i + 1 < p.Length) { sb.Append(p[i]).Append(p[++i]); continue; }
                if (p[i] == ',') { yield return sb.ToString(); sb.Clear(); continue; }
                sb.Append(p[i]);
            }
            yield return sb.ToString();
        }
        static bool One(string s, string p)
        {
            bool neg = p.StartsWith("~"); if (neg) p = p.Substring(1);
            var re = new System.Text.StringBuilder("^");
            for (int i = 0; i < p.Length; i++)
            {
                char c = p[i];
                switch (c)
                {
                    case '`': if (i + 1 < p.Length) re.Append(System.Text.RegularExpressions.Regex.Escape(p[++i].ToString())); break;
                    case '*': re.Append(".*"); break;
                    case '?': re.Append('.'); break;
                    case '#': re.Append("[0-9]"); break;
                    case '@': re.Append("[A-Za-z]"); break;
                    case '.': re.Append("[^A-Za-z0-9]"); break;
                    case '[':
                        int j = p.IndexOf(']', i + 1); if (j < 0) { re.Append("\\["); break; }
                        var set = p.Substring(i + 1, j - i - 1); re.Append('[').Append(set.StartsWith("~") ? "^" + set.Substring(1) : set).Append(']'); i = j; break;
                    default: re.Append(System.Text.RegularExpressions.Regex.Escape(c.ToString())); break;
                }
            }
            re.Append('$');
            bool m = System.Text.RegularExpressions.Regex.IsMatch(s, re.ToString(), System.Text.RegularExpressions.RegexOptions.IgnoreCase | System.Text.RegularExpressions.RegexOptions.Singleline);
            return neg ? !m : m;
        }
    }

    /// <summary>System variables: those the drawing keeps live in its header, the rest belong to the session.</summary>
    internal static class SystemVariables
    {
        static readonly Dictionary<string, object> session = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase)
        {
            ["ACADVER"] = "24.3s (LMS Tech)", ["_VERNUM"] = "U.152.0.0", ["PROGRAM"] = "acad",
            ["OSMODE"] = (short)4133, ["AUTOSNAP"] = (short)63, ["ORTHOMODE"] = (short)0, ["SNAPMODE"] = (short)0, ["GRIDMODE"] = (short)0,
            ["POLARANG"] = Math.PI / 4, ["POLARMODE"] = (short)0, ["FILEDIA"] = (short)1, ["CMDDIA"] = (short)1, ["ATTDIA"] = (short)0, ["ATTREQ"] = (short)1,
            ["CMDECHO"] = (short)1, ["EXPERT"] = (short)0, ["PICKFIRST"] = (short)1, ["PICKADD"] = (short)2, ["PICKSTYLE"] = (short)1,
            ["HIGHLIGHT"] = (short)1, ["BLIPMODE"] = (short)0, ["NOMUTT"] = (short)0, ["SDI"] = (short)0, ["LISPINIT"] = (short)1,
            ["DIMASSOC"] = (short)2, ["SNAPUNIT"] = new Autodesk.AutoCAD.Geometry.Point2d(10, 10), ["GRIDUNIT"] = new Autodesk.AutoCAD.Geometry.Point2d(10, 10),
            ["LWDISPLAY"] = (short)0, ["XREFTYPE"] = (short)0, ["VISRETAIN"] = (short)1, ["TRAYICONS"] = (short)1, ["STATUSBAR"] = (short)1,
            ["LOCALE"] = "FRA", ["DWGCHECK"] = (short)0, ["SECURELOAD"] = (short)0, ["TRUSTEDPATHS"] = "", ["MENUNAME"] = "acad",
            ["TEXTQLTY"] = (short)50, ["TEXTFILL"] = (short)1, ["DRAGMODE"] = (short)2, ["UCSICON"] = (short)3, ["PLINEWID"] = 0.0,
            ["LASTPOINT"] = Autodesk.AutoCAD.Geometry.Point3d.Origin, ["VIEWCTR"] = Autodesk.AutoCAD.Geometry.Point3d.Origin, ["VIEWSIZE"] = 297.0, ["SCREENSIZE"] = new Autodesk.AutoCAD.Geometry.Point2d(1024, 768),
            ["CVPORT"] = (short)2, ["LAYERDLGMODE"] = (short)1, ["FILLETRAD"] = 0.0, ["DYNPROMPT"] = (short)1, ["DYNMODE"] = (short)3, ["UCSFOLLOW"] = (short)0, ["VTENABLE"] = (short)3, ["REGENMODE"] = (short)1,
            ["OSNAPCOORD"] = (short)2, ["COORDS"] = (short)1, ["LIMCHECK"] = (short)0, ["VERNUM"] = "U.152.0.0",
            ["UNDOCTL"] = (short)5, ["CLIPROMPTLINES"] = (short)3, ["QAFLAGS"] = (short)0, ["WSCURRENT"] = "Drafting & Annotation", ["PEDITACCEPT"] = (short)1,
        };
        static Database Db => HostApplicationServices.WorkingDatabase;
        static readonly System.Globalization.CultureInfo IC = System.Globalization.CultureInfo.InvariantCulture;

        internal static object Get(string name)
        {
            name = name.Trim().ToUpperInvariant();
            var db = Db;
            if (db != null)
            {
                switch (name)
                {
                    case "CLAYER": return (db.Clayer.Obj as LayerTableRecord)?.Name ?? "0";
                    case "CELTYPE": return (db.Celtype.Obj as LinetypeTableRecord)?.Name ?? "ByLayer";
                    case "CECOLOR": return db.Cecolor.IsByAci ? db.Cecolor.ColorIndex.ToString() : db.Cecolor.ColorNameForDisplay.ToUpperInvariant();
                    case "TEXTSTYLE": return (db.Textstyle.Obj as TextStyleTableRecord)?.Name ?? "Standard";
                    case "DIMSTYLE": return (db.Dimstyle.Obj as DimStyleTableRecord)?.Name ?? "Standard";
                    case "CMLEADERSTYLE": return (db.MLeaderstyle.Obj as MLeaderStyle)?.Name ?? "Standard";
                    case "INSUNITS": return (short)db.Insunits;
                    case "LTSCALE": return db.Ltscale;
                    case "CELTSCALE": return db.Celtscale;
                    case "PSLTSCALE": return (short)db.Psltscale;
                    case "PDMODE": return (short)db.Pdmode;
                    case "PDSIZE": return db.Pdsize;
                    case "TEXTSIZE": return db.Textsize;
                    case "DIMSCALE": return db.Dimscale;
                    case "MIRRTEXT": return (short)(db.Mirrtext ? 1 : 0);
                    case "FILLMODE": return (short)(db.Fillmode ? 1 : 0);
                    case "QTEXTMODE": return (short)(db.Qtextmode ? 1 : 0);
                    case "TILEMODE": return (short)(db.TileMode ? 1 : 0);
                    case "LUNITS": return (short)db.Lunits;
                    case "LUPREC": return (short)db.Luprec;
                    case "AUNITS": return (short)db.Aunits;
                    case "AUPREC": return (short)db.Auprec;
                    case "ANGBASE": return db.Angbase;
                    case "ANGDIR": return (short)(db.Angdir ? 1 : 0);
                    case "ELEVATION": return db.Elevation;
                    case "THICKNESS": return db.Thickness;
                    case "MEASUREMENT": return (short)db.Measurement;
                    case "CELWEIGHT": return (short)db.Celweight;
                    case "LIMMIN": return db.Limmin;
                    case "LIMMAX": return db.Limmax;
                    case "LIMMINX": return db.Limmin.X;
                    case "LIMMINY": return db.Limmin.Y;
                    case "LIMMAXX": return db.Limmax.X;
                    case "LIMMAXY": return db.Limmax.Y;
                    case "EXTMIN": return db.Extmin;
                    case "EXTMAX": return db.Extmax;
                    case "INSBASE": return db.Insbase;
                    case "UCSORG": return db.Ucsorg;
                    case "UCSXDIR": return db.Ucsxdir;
                    case "UCSYDIR": return db.Ucsydir;
                    case "CTAB": return LayoutManager.Current.CurrentLayout;
                    case "DWGNAME": { var d = DocumentManager.GetDocument(db); return Path.GetFileName(d?.Name ?? db.Filename); }
                    case "DWGPREFIX": { var d = DocumentManager.GetDocument(db); var n = d?.Name ?? db.Filename; var dir = Path.GetDirectoryName(Path.GetFullPath(string.IsNullOrEmpty(n) ? "x" : n)); return dir.EndsWith(Path.DirectorySeparatorChar.ToString()) ? dir : dir + Path.DirectorySeparatorChar; }
                    case "DWGTITLED": return (short)(File.Exists(DocumentManager.GetDocument(db)?.Name ?? db.Filename) ? 1 : 0);
                    // DBMOD is always 0 here, while AutoCAD sets its bits as the drawing changes
                    // and clears them on save.
                    case "DBMOD": return (short)0;
                    case "LWDISPLAY": return (short)(db.LineWeightDisplay ? 1 : 0);
                    case "ORTHOMODE": return (short)(db.Orthomode ? 1 : 0);
                }
            }
            if (session.TryGetValue(name, out var v)) return v;
            // Here ACADPREFIX comes from a single registry value and is empty when the key or
            // value is missing, while AutoCAD returns its support search path.
            if (name == "ACADPREFIX") return SupportPath();
            throw new Runtime.Exception(ErrorStatus.InvalidInput, "eInvalidInput");
        }
        static DocumentCollection DocumentManager => Application.DocumentManager;
        /// <summary>The host's support path: it holds the suite's support folder (as the suite's setup registers it), the one
        /// its SSAPPLICATION settings name (AppSupportLocal, or AppSupportReseau when CkLocal is 0).</summary>
        static string SupportPath()
        {
            using (var k = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(@"SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION"))
                return Convert.ToString(k?.GetValue(Convert.ToString(k.GetValue("CkLocal", 1), IC) == "0" ? "AppSupportReseau" : "AppSupportLocal") ?? "", IC);
        }

        internal static void Set(string name, object value)
        {
            name = name.Trim().ToUpperInvariant();
            var db = Db;
            double D() => Convert.ToDouble(value, IC);
            short S() => Convert.ToInt16(value, IC);
            if (db != null)
            {
                switch (name)
                {
                    case "CLAYER": { var id = ((SymbolTable)db.LayerTableId.Obj).Find(Convert.ToString(value)); if (id.IsNull) throw new Runtime.Exception(ErrorStatus.InvalidInput, "eInvalidInput"); db.Clayer = id; return; }
                    case "CELTYPE": { var id = ((SymbolTable)db.LinetypeTableId.Obj).Find(Convert.ToString(value)); if (id.IsNull) throw new Runtime.Exception(ErrorStatus.InvalidInput, "eInvalidInput"); db.Celtype = id; return; }
                    case "TEXTSTYLE": { var id = ((SymbolTable)db.TextStyleTableId.Obj).Find(Convert.ToString(value)); if (id.IsNull) throw new Runtime.Exception(ErrorStatus.InvalidInput, "eInvalidInput"); db.Textstyle = id; return; }
                    case "DIMSTYLE": { var id = ((SymbolTable)db.DimStyleTableId.Obj).Find(Convert.ToString(value)); if (id.IsNull) throw new Runtime.Exception(ErrorStatus.InvalidInput, "eInvalidInput"); db.Dimstyle = id; return; }
                    case "CMLEADERSTYLE": { var d = (DBDictionary)db.MLeaderStyleDictionaryId.Obj; if (!d.Contains(Convert.ToString(value))) throw new Runtime.Exception(ErrorStatus.InvalidInput, "eInvalidInput"); db.MLeaderstyle = d.GetAt(Convert.ToString(value)); return; }
                    case "CECOLOR":
                        {
                            var s = Convert.ToString(value).Trim().ToUpperInvariant();
                            // Only BYLAYER, BYBLOCK or a color number are accepted, and any other
                            // text makes short.Parse throw a FormatException, while AutoCAD also
                            // accepts true-color and color-book values.
                            db.Cecolor = s == "BYLAYER" ? Colors.Color.FromColorIndex(Colors.ColorMethod.ByLayer, 256) : s == "BYBLOCK" ? Colors.Color.FromColorIndex(Colors.ColorMethod.ByBlock, 0) : Colors.Color.FromColorIndex(Colors.ColorMethod.ByAci, short.Parse(s, IC));
                            return;
                        }
                    case "INSUNITS": db.Insunits = (UnitsValue)S(); return;
                    case "LTSCALE": db.Ltscale = D(); return;
                    case "CELTSCALE": db.Celtscale = D(); return;
                    case "PSLTSCALE": db.Psltscale = D(); return;
                    case "PDMODE": db.Pdmode = S(); return;
                    case "PDSIZE": db.Pdsize = D(); return;
                    case "TEXTSIZE": db.Textsize = D(); return;
                    case "DIMSCALE": db.Dimscale = D(); return;
                    case "MIRRTEXT": db.Mirrtext = S() != 0; return;
                    case "FILLMODE": db.Fillmode = S() != 0; return;
                    case "QTEXTMODE": db.Qtextmode = S() != 0; return;
                    case "TILEMODE": db.TileMode = S() != 0; return;
                    case "LUNITS": db.Lunits = S(); return;
                    case "LUPREC": db.Luprec = S(); return;
                    case "AUNITS": db.Aunits = S(); return;
                    case "AUPREC": db.Auprec = S(); return;
                    case "ANGBASE": db.Angbase = D(); return;
                    case "ANGDIR": db.Angdir = S() != 0; return;
                    case "ELEVATION": db.Elevation = D(); return;
                    case "THICKNESS": db.Thickness = D(); return;
                    case "MEASUREMENT": db.Measurement = (MeasurementValue)S(); return;
                    case "CELWEIGHT": db.Celweight = (LineWeight)S(); return;
                    case "LIMMIN": db.Limmin = (Autodesk.AutoCAD.Geometry.Point2d)value; return;
                    case "LIMMAX": db.Limmax = (Autodesk.AutoCAD.Geometry.Point2d)value; return;
                    case "INSBASE": db.Insbase = (Autodesk.AutoCAD.Geometry.Point3d)value; return;
                    case "CTAB": LayoutManager.Current.CurrentLayout = Convert.ToString(value); return;
                    case "LWDISPLAY": db.LineWeightDisplay = S() != 0; return;
                    case "ORTHOMODE": db.Orthomode = S() != 0; session[name] = S(); return;
                    case "DWGNAME": case "DWGPREFIX": case "DWGTITLED": case "ACADVER": case "_VERNUM": case "EXTMIN": case "EXTMAX": case "DBMOD": case "PROGRAM":
                        throw new Runtime.Exception(ErrorStatus.InvalidInput, "eInvalidInput");
                }
            }
            if (!session.TryGetValue(name, out var old)) throw new Runtime.Exception(ErrorStatus.InvalidInput, "eInvalidInput");
            session[name] = old is short ? (object)S() : old is double ? (object)D() : old is int ? (object)Convert.ToInt32(value, IC) : value;
        }
    }
}
