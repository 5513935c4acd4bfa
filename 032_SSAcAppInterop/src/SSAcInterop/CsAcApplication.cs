/*
 * Wraps the AutoCAD COM application object to purge and zoom the active drawing, to list the .shx
 * fonts in the program's Fonts folder, and to inspect, load, unload and place menu groups and
 * their popup menus on the menu bar. Every method is static and fetches the COM application, its
 * menu groups or its menu bar afresh on each call, so no state is shared between calls. Group and
 * popup names are matched case-insensitively through the VB string comparer. Most methods catch
 * only AutoCAD runtime exceptions, report them, and return whatever result they had reached; other
 * exception types reach the caller.
 */
using Autodesk.AutoCAD.ApplicationServices;
using Microsoft.VisualBasic.CompilerServices;
using MelviBex;
using System;
using System.Collections;
using System.IO;
using System.Windows.Forms;

namespace SSAcAppInterop.SSAcInterop {
    /// <summary>
    /// Implementing IExtensionApplication lets AutoCAD call Initialize when it loads this assembly
    /// and Terminate when it shuts it down.
    /// </summary>
    public class CsAcApplication : Autodesk.AutoCAD.Runtime.IExtensionApplication {

        public CsAcApplication() {
        }

        public void Initialize() {
            AppDomain CurrentDomain = AppDomain.CurrentDomain;
            CurrentDomain.GetAssemblies();
        }
        public void Terminate() {
        }

        /// <summary>
        /// Returns true only when the purge and, if requested, both zoom steps finish without an
        /// AutoCAD runtime exception. COM errors are not caught here and reach the caller.
        /// </summary>
        public static bool SetComPurgeAll(bool Zoom) {
            var ed = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor;
            bool result = false;
            try {
                Autodesk.AutoCAD.Interop.AcadApplication acapplication = (Autodesk.AutoCAD.Interop.AcadApplication)Autodesk.AutoCAD.ApplicationServices.Application.AcadApplication;
                acapplication.ActiveDocument.PurgeAll();
                if (Zoom)
                {
                    acapplication.ZoomExtents();
                    // Zooming to extents and then scaling by 0.8 relative to that view leaves the
                    // drawing at 80% of the window, with a margin around it.
                    acapplication.ZoomScaled(0.8, Autodesk.AutoCAD.Interop.Common.AcZoomScaleType.acZoomScaledRelative);
                }
                result = true;
            }
            catch (Autodesk.AutoCAD.Runtime.Exception ex)
            {
                // SetProjectError records the exception in the VB Err object, and
                // ClearProjectError empties it again right after, so later Err checks don't see
                // this failure.
                ProjectData.SetProjectError(ex);
                ed.WriteMessage("\r\nSetComPurgeAll *Error*");
                result = false;
                ProjectData.ClearProjectError();
            }
            return result;
        }

        public static ArrayList GetShxFont() {
            // The folder is the application's install path with "Fonts" appended, and AddDirSep
            // joins the two parts.
            var path = CsFileFolder.AddDirSep(((Autodesk.AutoCAD.Interop.AcadApplication)Autodesk.AutoCAD.ApplicationServices.Application.AcadApplication).Path) + "Fonts";
            var result = new ArrayList();
            // A missing folder or a folder with no .shx files gives an empty list, never null.
            if (Directory.Exists(path)) {
                string[] files = Directory.GetFiles(path, "*.shx", SearchOption.TopDirectoryOnly);
                if (files.Length > 0) {
                    int num = files.Length - 1;
                    int i = 0;
                    while (i <= num) {
                        // Only the bare file name is kept; for example, a full path ending in
                        // \txt.shx adds "txt.shx". Subfolders are not searched.
                        result.Add(Path.GetFileName(files[i]));
                        checked { ++i; }
                    }
                }
            }
            return result;
        }

        /// <summary>
        /// Reads the groups through Application.MenuGroups and keeps scanning after a hit, so it
        /// returns true if any group name matches. AutoCAD runtime errors are swallowed silently
        /// and return the result found so far.
        /// </summary>
        public static bool IsMenuLoaded(string MenuGroupeName) {
            AppDomain CurrentDomain = AppDomain.CurrentDomain;
            CurrentDomain.GetAssemblies();
            bool result = false;
            try {
                Autodesk.AutoCAD.Interop.AcadMenuGroups menuGroups = (Autodesk.AutoCAD.Interop.AcadMenuGroups)Autodesk.AutoCAD.ApplicationServices.Application.MenuGroups;
                int num = menuGroups.Count - 1;
                int i = 0;
                while (i <= num) {
                    // With the text-compare flag set to true, CompareString ignores case, and 0
                    // means equal.
                    if (Operators.CompareString(menuGroups.Item(i).Name, MenuGroupeName, true) == 0) {
                        result = true;
                    }
                    checked { ++i; }
                }
            }
            catch (Autodesk.AutoCAD.Runtime.Exception ex) {
                ProjectData.SetProjectError(ex);
                ProjectData.ClearProjectError();
            }
            return result;
        }

        /// <summary>
        /// Checks the popups currently on the menu bar, not the popups defined in groups. An empty
        /// bar gives false. The error text is written with no leading newline.
        /// </summary>
        public static bool ExistPopup(string PopupName) {
            bool result = false;
            var ed = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor;
            // The menu bar is fetched outside the try, so a failure here reaches the caller.
            Autodesk.AutoCAD.Interop.AcadMenuBar menuBar = ((Autodesk.AutoCAD.Interop.AcadApplication)Autodesk.AutoCAD.ApplicationServices.Application.AcadApplication).MenuBar;
            try {
                if (menuBar.Count > 0) {
                    int num = menuBar.Count - 1;
                    int i = 0;
                    while (i <= num) {
                        if (Operators.CompareString(menuBar.Item(i).Name, PopupName, true) == 0) {
                            result = true;
                        }
                        checked { ++i; }
                    }
                }
            }
            catch (Autodesk.AutoCAD.Runtime.Exception ex)
            {
                ProjectData.SetProjectError(ex);
                ed.WriteMessage("*Error ExistPopup*");
                ProjectData.ClearProjectError();
            }
            return result;
        }

        /// <summary>
        /// Works the same way as IsMenuLoaded but goes through the COM application's MenuGroups and
        /// reports AutoCAD runtime errors on the command line.
        /// </summary>
        public static bool ExistMenuGroupe(string MenuGroupeName) {
            bool result = false;
            var ed = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor;
            Autodesk.AutoCAD.Interop.AcadMenuGroups menuGroups = ((Autodesk.AutoCAD.Interop.AcadApplication)Autodesk.AutoCAD.ApplicationServices.Application.AcadApplication).MenuGroups;
            try {
                int num = menuGroups.Count - 1;
                int i = 0;
                while (i <= num) {
                    if (Operators.CompareString(menuGroups.Item(i).Name, MenuGroupeName, true) == 0) {
                        _ = menuGroups.Item(i);
                        result = true;
                    }
                    checked { ++i; }
                }
            }
            catch (Autodesk.AutoCAD.Runtime.Exception ex)
            {
                ProjectData.SetProjectError(ex);
                ed.WriteMessage("*Error ExistMenuGroupe*");
                ProjectData.ClearProjectError();
            }
            return result;
        }

        /// <summary>
        /// Unloads every group whose name matches, not only the first, while still enumerating.
        /// Returns true if at least one Unload call returned.
        /// </summary>
        public static bool UnloadMenuGroupe(string MenuGroupeName) {
            bool result = false;
            var ed = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor;
            Autodesk.AutoCAD.Interop.AcadMenuGroups menuGroups = ((Autodesk.AutoCAD.Interop.AcadApplication)Autodesk.AutoCAD.ApplicationServices.Application.AcadApplication).MenuGroups;
            Autodesk.AutoCAD.Interop.AcadMenuGroup acadMenuGroup = null;
            try {
                IEnumerator enumerator = menuGroups.GetEnumerator();
                try {
                    while (enumerator.MoveNext()) {
                        acadMenuGroup = (Autodesk.AutoCAD.Interop.AcadMenuGroup)enumerator.Current;
                        if (Operators.CompareString(acadMenuGroup.Name, MenuGroupeName, true) == 0) {
                            ed.WriteMessage("\r\nDécharge le groupe de menu " + MenuGroupeName);
                            acadMenuGroup.Unload();
                            result = true;
                        }
                    }
                }
                finally {
                    // Disposing in finally releases the enumerator even when Unload throws partway
                    // through the loop.
                    if (enumerator is IDisposable) {
                        (enumerator as IDisposable).Dispose();
                    }
                }
            }
            catch (Autodesk.AutoCAD.Runtime.Exception ex)
            {
                ProjectData.SetProjectError(ex);
                ed.WriteMessage("*Error UnloadMenuGroupe*");
                ProjectData.ClearProjectError();
            }
            return result;
        }

        /// <summary>
        /// The name is passed unchanged to MenuGroups.Load. Both AutoCAD runtime and COM exceptions
        /// are caught, and result stays false unless Load returned.
        /// </summary>
        public static bool LoadMenuGroupe(string MenuGroupeName) {
            bool result = false;
            var ed = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor;
            Autodesk.AutoCAD.Interop.AcadMenuGroups menuGroups = ((Autodesk.AutoCAD.Interop.AcadApplication)Autodesk.AutoCAD.ApplicationServices.Application.AcadApplication).MenuGroups;
            try {
                ed.WriteMessage("\r\nCharge le groupe de menu " + MenuGroupeName);
                menuGroups.Load(MenuGroupeName);
                result = true;
            }
            catch (Autodesk.AutoCAD.Runtime.Exception ex)
            {
                ProjectData.SetProjectError(ex);
                ed.WriteMessage("*Error LoadMenuGroupe*");
                ProjectData.ClearProjectError();
            }
            catch (System.Runtime.InteropServices.COMException)
            {
                ed.WriteMessage("*Error LoadMenuGroupe*");
            }
            return result;
        }

        /// <summary>
        /// The group lookup runs outside the try, so an unknown GroupeName throws to the caller.
        /// Each popup of the group is then moved to the end of the menu bar.
        /// </summary>
        public static void AddMenuGroup(string GroupeName) {
            Autodesk.AutoCAD.Interop.AcadApplication acapplication = (Autodesk.AutoCAD.Interop.AcadApplication)Autodesk.AutoCAD.ApplicationServices.Application.AcadApplication;
            Autodesk.AutoCAD.Interop.AcadMenuBar menuBar = acapplication.MenuBar;
            Autodesk.AutoCAD.Interop.AcadPopupMenus acadPopupMenus = ((Autodesk.AutoCAD.Interop.AcadMenuGroup)acapplication.MenuGroups.Item(GroupeName)).Menus;
            try {
                int num = acadPopupMenus.Count - 1;
                int i = 0;
                while (i <= num) {
                    Autodesk.AutoCAD.Interop.AcadPopupMenu acadPopupMenu = acadPopupMenus.Item(i);
                    // When a popup with this name is already on the bar, this popup is first taken
                    // off, so reinserting it doesn't leave two copies.
                    if (ExistPopup(acadPopupMenu.Name)) {
                        acadPopupMenu.RemoveFromMenuBar();
                    }
                    // Count is read again for each popup. With 5 menus on the bar, the request is
                    // index 6, past the current last entry, so each popup follows the one placed
                    // before it.
                    acadPopupMenu.InsertInMenuBar(checked(menuBar.Count + 1));
                    checked { ++i; }
                }
            }
            catch (Autodesk.AutoCAD.Runtime.Exception ex) {
                ProjectData.SetProjectError(ex);
                MessageBox.Show("Une Erreur de Menu !." + "\r\n" + ex2.Message, "AddMenuGroup", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Takes a snapshot of the bar's popup names first, so popups inserted later in this call
        /// aren't counted as present. It then inserts each popup of the matching group that isn't
        /// in the snapshot. There is no catch, so errors reach the caller.
        /// </summary>
        public static void PopupMenu(string MnuGroupeName) {
            var ed = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor;
            Autodesk.AutoCAD.Interop.AcadApplication acapplication = (Autodesk.AutoCAD.Interop.AcadApplication)Autodesk.AutoCAD.ApplicationServices.Application.AcadApplication;
            Autodesk.AutoCAD.Interop.AcadMenuGroups menuGroups = acapplication.MenuGroups;
            Autodesk.AutoCAD.Interop.AcadMenuBar menuBar = acapplication.MenuBar;
            var arrayList = new ArrayList();
            IEnumerator enumerator = menuBar.GetEnumerator();
            try {
                while (enumerator.MoveNext()) {
                    Autodesk.AutoCAD.Interop.AcadPopupMenu acadPopupMenu = (Autodesk.AutoCAD.Interop.AcadPopupMenu)enumerator.Current;
                    arrayList.Add(acadPopupMenu.Name);
                }
            }
            finally {
                if (enumerator is IDisposable) {
                    (enumerator as IDisposable).Dispose();
                }
            }
            IEnumerator enumerator2 = menuGroups.GetEnumerator();
            try {
                while (enumerator2.MoveNext()) {
                    Autodesk.AutoCAD.Interop.AcadMenuGroup acadMenuGroup = (Autodesk.AutoCAD.Interop.AcadMenuGroup)enumerator2.Current;
                    if (Operators.CompareString(acadMenuGroup.Name, MnuGroupeName, true) == 0) {
                        Autodesk.AutoCAD.Interop.AcadPopupMenus menus = acadMenuGroup.Menus;
                        IEnumerator enumerator3 = menus.GetEnumerator();
                        try {
                            while (enumerator3.MoveNext()) {
                                Autodesk.AutoCAD.Interop.AcadPopupMenu acadPopupMenu2 = (Autodesk.AutoCAD.Interop.AcadPopupMenu)enumerator3.Current;
                                // ArrayList.Contains compares names exactly, so unlike the
                                // case-insensitive group match, a popup whose name differs only in
                                // case is inserted again.
                                if (!arrayList.Contains(acadPopupMenu2.Name)) {
                                    // With 10 menus on the bar the index is 8, which places the
                                    // popup ahead of the last entries. Count grows after each
                                    // insert, so the next popup asks for 9.
                                    acadPopupMenu2.InsertInMenuBar(checked(menuBar.Count - 2));
                                }
                            }
                        }
                        finally {
                            if (enumerator3 is IDisposable) {
                                (enumerator3 as IDisposable).Dispose();
                            }
                        }
                    }
                }
            }
            finally {
                if (enumerator2 is IDisposable) {
                    (enumerator2 as IDisposable).Dispose();
                }
            }
        }

        /// <summary>
        /// Chooses the customization file extension from the host's version: major 17 gives ".cui",
        /// majors 18 and 19 with minor 0 to 2 give ".cuix", and any other major gives ".cuix".
        /// Major 18 or 19 with a minor above 2 keeps the starting ".cui".
        /// </summary>
        public static string GetCuiMenuName() {
            var ed = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor;
            Version version = Autodesk.AutoCAD.ApplicationServices.Core.Application.Version;
            string result = ".cui";
            switch (version.Major) {
                case 17:
                    int minor = version.Minor;
                    // The uint cast turns a negative minor into a large value, so only minors 0, 1
                    // and 2 pass this test.
                    if ((uint)minor <= 2u) {
                        result = ".cui";
                    }
                    break;
                case 18:
                    int minor2 = version.Minor;
                    if ((uint)minor2 <= 2u) {
                        result = ".cuix";
                    }
                    break;
                case 19:
                    int minor3 = version.Minor;
                    if ((uint)minor3 <= 2u) {
                        result = ".cuix";
                    }
                    break;
                default:
                    // For example, version 24.1 falls here and returns ".cuix".
                    result = ".cuix";
                    break;
            }
            return result;
        }
    }
}
