// Stands in for AutoCAD: Autodesk.AutoCAD.Customization, reading customization (.cuix) files. The stand-in's
// .cuix is a small XML file of its own:
//   <CustomizationSection MenuGroup="NAME">
//     <PopMenu Name="Menu"><MenuItem Name="Label" Macro="^C^CCMD " /></PopMenu>
//     <Toolbar Name="Bar" Visible="true"><Button Name="Label" Macro="^C^CCMD " /></Toolbar>
//     <PartialCui File="path\to\other.cuix" />
//   </CustomizationSection>
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Xml.Linq;

namespace Autodesk.AutoCAD.Customization
{
    public enum ToolbarVisibility { Hide = 0, Show = 1 }
    public enum ToolbarOrient { top = 0, bottom = 1, left = 2, right = 3, floating = 4 }

    public class CustomizationSection
    {
        public CustomizationSection() { MenuGroup = new MenuGroup(this, ""); }
        /// <summary>Reads a customization file; the host's own main file (MENUNAME) lists the loaded partial files.</summary>
        public CustomizationSection(string fileName) : this(fileName, false) { }
        public CustomizationSection(string fileName, bool readOnly)
        {
            CUIFileName = fileName;
            if (!File.Exists(fileName))
            {
                var main = Convert.ToString(ApplicationServices.Core.Application.TryGetSystemVariable("MENUNAME") ?? "");
                if (main.Length > 0 && string.Equals(Path.GetFullPath(main + ".cuix"), Path.GetFullPath(fileName), StringComparison.OrdinalIgnoreCase))
                {
                    MenuGroup = new MenuGroup(this, "ACAD");
                    partials.AddRange(Interop.AcadApplication.Instance.MenuGroups.Files);
                    return;
                }
                throw new FileNotFoundException("Customization file not found", fileName);
            }
            var root = XDocument.Load(fileName).Root;
            MenuGroup = new MenuGroup(this, (string)root.Attribute("MenuGroup") ?? Path.GetFileNameWithoutExtension(fileName));
            foreach (var p in root.Elements("PopMenu"))
            {
                var pm = new PopMenu((string)p.Attribute("Name") ?? "", MenuGroup);
                foreach (var i in p.Elements("MenuItem")) pm.PopMenuItems.Add(new PopMenuItem(pm) { Name = (string)i.Attribute("Name") ?? "", MacroId = (string)i.Attribute("Macro") ?? "" });
                MenuGroup.PopMenus.Add(pm);
            }
            foreach (var t in root.Elements("Toolbar"))
            {
                var tb = new Toolbar((string)t.Attribute("Name") ?? "", MenuGroup)
                {
                    ToolbarVisibility = string.Equals((string)t.Attribute("Visible"), "false", StringComparison.OrdinalIgnoreCase) ? ToolbarVisibility.Hide : ToolbarVisibility.Show
                };
                foreach (var b in t.Elements("Button")) tb.ToolbarItems.Add(new ToolbarButton(tb, -1) { Name = (string)b.Attribute("Name") ?? "", MacroID = (string)b.Attribute("Macro") ?? "" });
                MenuGroup.Toolbars.Add(tb);
            }
            foreach (var p in root.Elements("PartialCui")) partials.Add((string)p.Attribute("File"));
        }
        readonly List<string> partials = new List<string>();
        public string CUIFileName { get; }
        public MenuGroup MenuGroup { get; }
        public string MenuGroupName => MenuGroup.Name;
        public ICollection PartialCuiFiles => partials;
        /// <summary>
        /// IsModified is always false and Save and SaveAs write nothing and report success in this
        /// stub, unlike AutoCAD, which writes the customization file to disk.
        /// </summary>
        public bool IsModified => false;
        public bool Save() => true;
        public bool SaveAs(string file) => true;
        public bool AddPartialMenu(string file) { if (partials.Contains(file)) return false; partials.Add(file); return true; }
        public bool RemovePartialMenu(string file, string groupName) => partials.Remove(file);
    }

    public class MenuGroup
    {
        internal MenuGroup(CustomizationSection s, string name) { CustomizationSection = s; Name = name; }
        public string Name { get; set; }
        public CustomizationSection CustomizationSection { get; }
        public PopMenuCollection PopMenus { get; } = new PopMenuCollection();
        public ToolbarCollection Toolbars { get; } = new ToolbarCollection();
    }

    public class ToolbarCollection : CollectionBase
    {
        public int Add(Toolbar t) => List.Add(t);
        public Toolbar this[int i] => (Toolbar)List[i];
        public Toolbar FindToolbarWithName(string name) => List.Cast<Toolbar>().FirstOrDefault(t => string.Equals(t.Name, name, StringComparison.OrdinalIgnoreCase));
    }
    public class PopMenuCollection : CollectionBase
    {
        public int Add(PopMenu p) => List.Add(p);
        public PopMenu this[int i] => (PopMenu)List[i];
        public PopMenu FindPopWithAlias(string alias) => List.Cast<PopMenu>().FirstOrDefault(p => string.Equals(p.Name, alias, StringComparison.OrdinalIgnoreCase));
    }

    public class Toolbar
    {
        public Toolbar(string name, MenuGroup owner) { Name = name; Parent = owner; }
        public string Name { get; set; }
        public MenuGroup Parent { get; }
        public ToolbarVisibility ToolbarVisibility { get; set; } = ToolbarVisibility.Show;
        public ToolbarOrient ToolbarOrient { get; set; } = ToolbarOrient.floating;
        public ToolbarItemCollection ToolbarItems { get; } = new ToolbarItemCollection();
        public string ElementID => Name;
    }
    public class ToolbarItemCollection : CollectionBase
    {
        public int Add(ToolbarItem t) => List.Add(t);
        public ToolbarItem this[int i] => (ToolbarItem)List[i];
    }
    public abstract class ToolbarItem { public string Name { get; set; } = ""; }
    public class ToolbarButton : ToolbarItem
    {
        /// <summary>
        /// The index is ignored here and the button is not put into the owner's ToolbarItems,
        /// unlike AutoCAD, where the constructor inserts it into the toolbar (-1 appends); code
        /// built on this stub must add the button itself, as the reader above does.
        /// </summary>
        public ToolbarButton(Toolbar owner, int index) { Parent = owner; }
        public Toolbar Parent { get; }
        public string MacroID { get; set; } = "";
    }

    public class PopMenu
    {
        public PopMenu(string name, MenuGroup owner) { Name = name; Parent = owner; }
        public string Name { get; set; }
        public MenuGroup Parent { get; }
        public PopMenuItemCollection PopMenuItems { get; } = new PopMenuItemCollection();
        internal IEnumerable<PopMenuItem> Items => PopMenuItems.Cast<PopMenuItem>();
    }
    public class PopMenuItemCollection : CollectionBase
    {
        public int Add(PopMenuItem p) => List.Add(p);
        public PopMenuItem this[int i] => (PopMenuItem)List[i];
    }
    public class PopMenuItem
    {
        public PopMenuItem(PopMenu owner) { Parent = owner; }
        public PopMenu Parent { get; }
        public string Name { get; set; } = "";
        public string MacroId { get; set; } = "";
    }
}
