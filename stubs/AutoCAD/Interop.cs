// Stands in for AutoCAD: the COM automation types (Autodesk.AutoCAD.Interop and .Interop.Common) as the suite
// calls them: the application, its documents, preferences, menu groups, popup menus and toolbars.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using Autodesk.AutoCAD.ApplicationServices;
using Autodesk.AutoCAD.Interop.Common;

namespace Autodesk.AutoCAD.Interop.Common
{
    public enum AcZoomScaleType { acZoomScaledAbsolute = 0, acZoomScaledRelative = 1, acZoomScaledRelativePSpace = 2 }
    public enum AcRegenType { acActiveViewport = 0, acAllViewports = 1 }
    public enum AcMenuGroupType { acBaseMenuGroup = 0, acPartialMenuGroup = 1 }
    public enum AcToolbarDockStatus { acToolbarDockTop = 0, acToolbarDockBottom = 1, acToolbarDockLeft = 2, acToolbarDockRight = 3, acToolbarFloating = 100 }
    public enum AcMenuItemType { acMenuItem = 0, acMenuSeparator = 1, acMenuSubMenu = 2 }

    public class AcadPreferencesFiles
    {
        public string SupportPath { get => Convert.ToString(Autodesk.AutoCAD.ApplicationServices.Core.Application.TryGetSystemVariable("ACADPREFIX") ?? ""); set => Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("ACADPREFIX", value); }
        public string MenuFile { get => Convert.ToString(Autodesk.AutoCAD.ApplicationServices.Core.Application.TryGetSystemVariable("MENUNAME") ?? ""); set => Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("MENUNAME", value); }
        public string TemplateDwgPath { get; set; } = "";
        public string PrinterConfigPath { get; set; } = "";
        public string TempFilePath { get; set; } = Path.GetTempPath();
        public string CustomDictionary { get; set; } = "";
        public string FontFileMap { get; set; } = "";
        public string ToolPalettePath { get; set; } = "";
    }
    public class AcadPreferencesDisplay { public bool DisplayScrollBars { get; set; } public int GraphicsWinModelBackgrndColor { get; set; } }
    public class AcadPreferencesOpenSave { public bool SavePreviewThumbnail { get; set; } public int AutoSaveInterval { get; set; } }
    public class AcadPreferencesUser { public bool KeyboardAccelerator { get; set; } }
    public class AcadPreferencesSelection { public bool PickFirst { get; set; } = true; }
    public class AcadPreferencesSystem { public bool ShowWarningMessages { get; set; } = true; }
    public class AcadPreferencesDrafting { public bool AutoSnapMarker { get; set; } = true; }
    public class AcadPreferencesProfiles { public string ActiveProfile { get; set; } = "<<Unnamed Profile>>"; }
}

namespace Autodesk.AutoCAD.Interop
{
    public class AcadPreferences
    {
        public AcadPreferencesFiles Files { get; } = new AcadPreferencesFiles();
        public AcadPreferencesDisplay Display { get; } = new AcadPreferencesDisplay();
        public AcadPreferencesOpenSave OpenSave { get; } = new AcadPreferencesOpenSave();
        public AcadPreferencesUser User { get; } = new AcadPreferencesUser();
        public AcadPreferencesSelection Selection { get; } = new AcadPreferencesSelection();
        public AcadPreferencesSystem System { get; } = new AcadPreferencesSystem();
        public AcadPreferencesDrafting Drafting { get; } = new AcadPreferencesDrafting();
        public AcadPreferencesProfiles Profiles { get; } = new AcadPreferencesProfiles();
    }

    public class AcadApplication
    {
        internal static readonly AcadApplication Instance = new AcadApplication();
        public AcadMenuGroups MenuGroups { get; } = new AcadMenuGroups();
        public AcadMenuBar MenuBar { get; } = new AcadMenuBar();
        public AcadPreferences Preferences { get; } = new AcadPreferences();
        public AcadDocument ActiveDocument => AcadDocument.For(Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument);
        public AcadDocuments Documents { get; } = new AcadDocuments();
        /// <summary>The folder of the host program.</summary>
        public string Path => System.IO.Path.GetDirectoryName(typeof(AcadApplication).Assembly.Location);
        public string FullName => System.Reflection.Assembly.GetEntryAssembly()?.Location ?? "";
        public string Name => "CAD host stand-in";
        public string Caption => Autodesk.AutoCAD.ApplicationServices.Core.Application.MainWindow.Text;
        public string Version => "24.3s (LMS Tech)";
        public bool Visible { get; set; } = true;
        public int WindowState { get; set; }
        /// <summary>
        /// This is always 0 here, where AutoCAD gives the handle of its main window.
        /// </summary>
        public int HWND => 0;
        public AcadApplication Application => this;
        /// <summary>
        /// The zoom methods have empty bodies in this stub and leave the view unchanged, where
        /// AutoCAD changes the view of the active viewport.
        /// </summary>
        public void ZoomExtents() { }
        public void ZoomAll() { }
        public void ZoomScaled(double scale, AcZoomScaleType type) { }
        public void ZoomWindow(object lowerLeft, object upperRight) { }
        public void ZoomCenter(object center, double magnify) { }
        public void ZoomPrevious() { }
        public void Update() { }
        public void Quit() => AcStandIn.HostSession.Quit();
        /// <summary>
        /// LoadArx and UnloadArx do nothing here, where AutoCAD loads or unloads the named
        /// ObjectARX application and raises an error when that fails.
        /// </summary>
        public void LoadArx(string name) { }
        public void UnloadArx(string name) { }
        public object GetInterfaceObject(string progId) => AcStandIn.HostSession.CreateComObject(progId);
        /// <summary>
        /// This always gives an empty array, where AutoCAD lists the ObjectARX applications that
        /// are loaded.
        /// </summary>
        public object ListArx() => new object[0];
    }

    public class AcadDocuments : IEnumerable
    {
        public int Count => Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.Count;
        public AcadDocument Item(object index)
        {
            var docs = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.Cast<Document>().ToList();
            if (index is string s) return AcadDocument.For(docs.First(d => string.Equals(System.IO.Path.GetFileName(d.Name), s, StringComparison.OrdinalIgnoreCase)));
            return AcadDocument.For(docs[Convert.ToInt32(index)]);
        }
        /// <summary>
        /// The password argument is ignored and only a boolean true in readOnly opens the drawing
        /// read-only, where AutoCAD uses the password to open an encrypted drawing.
        /// </summary>
        public AcadDocument Open(string name, object readOnly, object password) => AcadDocument.For(Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.Open(name, readOnly is bool b && b));
        public AcadDocument Add(object template) => AcadDocument.For(Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.Add(template as string));
        public void Close() => Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.CloseAll();
        public IEnumerator GetEnumerator() => Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.Cast<Document>().Select(AcadDocument.For).GetEnumerator();
    }

    public class AcadDocument
    {
        static readonly System.Runtime.CompilerServices.ConditionalWeakTable<Document, AcadDocument> map = new System.Runtime.CompilerServices.ConditionalWeakTable<Document, AcadDocument>();
        internal static AcadDocument For(Document d) => d == null ? null : map.GetValue(d, x => new AcadDocument(x));
        readonly Document doc;
        AcadDocument(Document d) { doc = d; }
        public string Name => System.IO.Path.GetFileName(doc.Name);
        public string FullName => File.Exists(doc.Name) ? System.IO.Path.GetFullPath(doc.Name) : "";
        public string Path => File.Exists(doc.Name) ? System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(doc.Name)) : "";
        public bool ReadOnly => doc.IsReadOnly;
        /// <summary>
        /// This always reports true, even after edits, where AutoCAD reports false while the
        /// drawing has unsaved changes.
        /// </summary>
        public bool Saved => true;
        public bool Active => doc.IsActive;
        public AcadApplication Application => AcadApplication.Instance;
        /// <summary>Sends input to the command line (run after the current command).</summary>
        public void SendCommand(string command) => AcStandIn.HostSession.QueueInput(command);
        /// <summary>Purges unreferenced blocks, layers, linetypes, text and dimension styles.</summary>
        public void PurgeAll()
        {
            var db = doc.Database;
            for (int pass = 0; pass < 4; pass++)
            {
                var ids = new DatabaseServices.ObjectIdCollection();
                foreach (var t in new[] { db.BlockTableId, db.LayerTableId, db.LinetypeTableId, db.TextStyleTableId, db.DimStyleTableId, db.RegAppTableId })
                    foreach (DatabaseServices.ObjectId id in (DatabaseServices.SymbolTable)t.Obj) ids.Add(id);
                db.Purge(ids);
                if (ids.Count == 0) break;
                foreach (DatabaseServices.ObjectId id in ids) id.Obj.erased = true;
            }
        }
        /// <summary>
        /// This does nothing here, where AutoCAD regenerates the active viewport or all viewports.
        /// </summary>
        public void Regen(AcRegenType which) { }
        public object GetVariable(string name) => Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable(name);
        public void SetVariable(string name, object value) => Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable(name, value);
        public void Save() => doc.Database.SaveAs(doc.Name, DatabaseServices.DwgVersion.Current);
        /// <summary>
        /// The file type and security arguments are ignored and the drawing is always written in
        /// the current DWG format, where AutoCAD saves in the requested format.
        /// </summary>
        public void SaveAs(string fileName, object type, object security) { doc.Database.SaveAs(fileName, DatabaseServices.DwgVersion.Current); doc.Name = fileName; }
        public void Close(object saveChanges, object fileName) { if (saveChanges is bool b && b) doc.CloseAndSave(fileName as string ?? doc.Name); else doc.CloseAndDiscard(); }
        public void Activate() { Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument = doc; }
        public object Database => doc.Database;
        public int ActiveSpace { get => doc.Database.TileMode ? 1 : 0; set => doc.Database.TileMode = value == 1; }
        public int WindowState { get; set; }
    }

    public interface IAcadMenuGroups
    {
        AcadMenuGroup Load(string menuFileName, object baseMenu);
        int Count { get; }
        AcadMenuGroup Item(object index);
    }

    public class AcadMenuGroups : IAcadMenuGroups, IEnumerable
    {
        readonly List<AcadMenuGroup> groups = new List<AcadMenuGroup>();
        public int Count => groups.Count;
        public AcadApplication Parent => AcadApplication.Instance;
        public AcadMenuGroup Item(object index)
        {
            if (index is string s)
            {
                var g = groups.FirstOrDefault(x => string.Equals(x.Name, s, StringComparison.OrdinalIgnoreCase));
                if (g == null) throw new ArgumentException("Invalid index: " + s);
                return g;
            }
            int i = Convert.ToInt32(index);
            if (i < 0 || i >= groups.Count) throw new ArgumentException("Invalid index");
            return groups[i];
        }
        /// <summary>Loads a menu group from a customization file (the stand-in's XML format, see Customization).</summary>
        public AcadMenuGroup Load(string menuFileName, object baseMenu)
        {
            // The baseMenu argument is ignored here, so every group loads as partial.
            string path;
            try { path = DatabaseServices.HostApplicationServices.Current.FindFile(menuFileName, null, DatabaseServices.FindFileHint.Default); }
            catch (Runtime.Exception) { throw new System.Runtime.InteropServices.COMException("Error loading menu file " + menuFileName); }
            var section = new Customization.CustomizationSection(path);
            var name = section.MenuGroupName;
            if (groups.Any(g => string.Equals(g.Name, name, StringComparison.OrdinalIgnoreCase))) throw new System.Runtime.InteropServices.COMException("Menu group " + name + " is already loaded");
            var grp = new AcadMenuGroup(this, name, System.IO.Path.GetFullPath(path), section);
            groups.Add(grp);
            return grp;
        }
        internal void Remove(AcadMenuGroup g) => groups.Remove(g);
        internal AcadMenuGroup FindByFile(string f) => groups.FirstOrDefault(g => string.Equals(System.IO.Path.GetFullPath(g.MenuFileName), System.IO.Path.GetFullPath(f), StringComparison.OrdinalIgnoreCase));
        internal IEnumerable<string> Files => groups.Select(g => g.MenuFileName);
        public IEnumerator GetEnumerator() => groups.ToList().GetEnumerator();
    }

    public class AcadMenuGroup
    {
        readonly AcadMenuGroups owner;
        internal AcadMenuGroup(AcadMenuGroups o, string name, string file, Customization.CustomizationSection cs)
        {
            owner = o; Name = name; MenuFileName = file;
            Menus = new AcadPopupMenus(this, cs.MenuGroup.PopMenus.Cast<Customization.PopMenu>().Select(p => new AcadPopupMenu(this, p.Name, p.Items)));
            Toolbars = new AcadToolbars(cs.MenuGroup.Toolbars.Cast<Customization.Toolbar>().Select(t => new AcadToolbar(this, t.Name, t.ToolbarVisibility == Customization.ToolbarVisibility.Show)));
        }
        public string Name { get; }
        public string MenuFileName { get; }
        /// <summary>
        /// This is fixed to partial here, where AutoCAD reports whether the group was loaded as a
        /// base or a partial menu group.
        /// </summary>
        public AcMenuGroupType Type => AcMenuGroupType.acPartialMenuGroup;
        public AcadPopupMenus Menus { get; }
        public AcadToolbars Toolbars { get; }
        public AcadMenuGroups Parent => owner;
        public void Unload()
        {
            foreach (AcadPopupMenu p in Menus) if (p.OnMenuBar) p.RemoveFromMenuBar();
            owner.Remove(this);
        }
        /// <summary>
        /// Save and SaveAs have empty bodies and write no file, where AutoCAD writes the menu group
        /// to its customization file.
        /// </summary>
        public void Save(object type) { }
        public void SaveAs(string file, object type) { }
    }

    public class AcadPopupMenus : IEnumerable
    {
        readonly List<AcadPopupMenu> items;
        internal AcadPopupMenus(AcadMenuGroup g, IEnumerable<AcadPopupMenu> m) { Parent = g; items = m.ToList(); }
        public AcadMenuGroup Parent { get; }
        public int Count => items.Count;
        public AcadPopupMenu Item(object index)
        {
            if (index is string s) return items.FirstOrDefault(x => string.Equals(x.Name, s, StringComparison.OrdinalIgnoreCase) || string.Equals(x.NameNoMnemonic, s, StringComparison.OrdinalIgnoreCase)) ?? throw new ArgumentException("Invalid index: " + s);
            return items[Convert.ToInt32(index)];
        }
        public AcadPopupMenu Add(string name) { var p = new AcadPopupMenu(Parent, name, new List<Customization.PopMenuItem>()); items.Add(p); return p; }
        public void InsertMenuInMenuBar(string name, object index) => Item(name).InsertInMenuBar(index);
        public void RemoveMenuFromMenuBar(object index) => AcadApplication.Instance.MenuBar.Item(index).RemoveFromMenuBar();
        public IEnumerator GetEnumerator() => items.ToList().GetEnumerator();
    }

    public class AcadPopupMenuItem
    {
        internal AcadPopupMenuItem(string label, string macro) { Label = label; Macro = macro; }
        public string Label { get; set; }
        public string Macro { get; set; }
        public string Caption => Label;
        public AcMenuItemType Type => string.IsNullOrEmpty(Label) ? AcMenuItemType.acMenuSeparator : AcMenuItemType.acMenuItem;
        public bool Enable { get; set; } = true;
    }

    public class AcadPopupMenu : IEnumerable
    {
        readonly List<AcadPopupMenuItem> items;
        internal AcadPopupMenu(AcadMenuGroup g, string name, IEnumerable<Customization.PopMenuItem> entries)
        { Parent = g; Name = name; items = entries.Select(e => new AcadPopupMenuItem(e.Name, e.MacroId)).ToList(); }
        public AcadMenuGroup Parent { get; }
        public string Name { get; set; }
        public string NameNoMnemonic => Name.Replace("&", "");
        public string TagString => Name.ToUpperInvariant();
        public bool OnMenuBar => AcadApplication.Instance.MenuBar.Contains(this);
        /// <summary>
        /// This is always false here, where AutoCAD reports true for a shortcut (context) menu.
        /// </summary>
        public bool ShortcutMenu => false;
        public int Count => items.Count;
        public AcadPopupMenuItem Item(object index) => items[Convert.ToInt32(index)];
        public AcadPopupMenuItem AddMenuItem(object index, string label, string macro) { var i = new AcadPopupMenuItem(label, macro); items.Insert(Math.Min(items.Count, Math.Max(0, Convert.ToInt32(index))), i); return i; }
        public void InsertInMenuBar(object index) => AcadApplication.Instance.MenuBar.Insert(this, Convert.ToInt32(index));
        public void RemoveFromMenuBar() => AcadApplication.Instance.MenuBar.Remove(this);
        public IEnumerator GetEnumerator() => items.ToList().GetEnumerator();
    }

    public class AcadMenuBar : IEnumerable
    {
        readonly List<AcadPopupMenu> bar = new List<AcadPopupMenu>();
        public int Count => bar.Count;
        public AcadPopupMenu Item(object index)
        {
            if (index is string s) return bar.First(p => string.Equals(p.Name, s, StringComparison.OrdinalIgnoreCase));
            return bar[Convert.ToInt32(index)];
        }
        internal bool Contains(AcadPopupMenu p) => bar.Contains(p);
        internal void Insert(AcadPopupMenu p, int index) { if (bar.Contains(p)) return; bar.Insert(Math.Max(0, Math.Min(bar.Count, index)), p); }
        internal void Remove(AcadPopupMenu p) => bar.Remove(p);
        public IEnumerator GetEnumerator() => bar.ToList().GetEnumerator();
    }

    public class AcadToolbars : IEnumerable
    {
        readonly List<AcadToolbar> items;
        internal AcadToolbars(IEnumerable<AcadToolbar> t) { items = t.ToList(); }
        public int Count => items.Count;
        public AcadToolbar Item(object index)
        {
            if (index is string s) return items.FirstOrDefault(x => string.Equals(x.Name, s, StringComparison.OrdinalIgnoreCase)) ?? throw new ArgumentException("Invalid index: " + s);
            return items[Convert.ToInt32(index)];
        }
        public IEnumerator GetEnumerator() => items.ToList().GetEnumerator();
    }

    public class AcadToolbar
    {
        internal AcadToolbar(AcadMenuGroup g, string name, bool visible) { Parent = g; Name = name; Visible = visible; }
        public AcadMenuGroup Parent { get; }
        public string Name { get; set; }
        public bool Visible { get; set; }
        public AcToolbarDockStatus DockStatus { get; private set; } = AcToolbarDockStatus.acToolbarFloating;
        public void Dock(AcToolbarDockStatus side) => DockStatus = side;
        /// <summary>
        /// The top, left and rows arguments are ignored and only the dock status changes, where
        /// AutoCAD places the floating toolbar at that position with that many rows.
        /// </summary>
        public void Float(int top, int left, int rows) => DockStatus = AcToolbarDockStatus.acToolbarFloating;
        /// <summary>
        /// This does nothing here, so the toolbar stays in its group, where AutoCAD removes it.
        /// </summary>
        public void Delete() { }
    }
}
