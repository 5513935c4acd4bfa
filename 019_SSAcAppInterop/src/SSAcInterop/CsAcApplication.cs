/*
 * Wraps AutoCAD's COM automation objects so .NET code can reach them through static helpers. The
 * helpers purge and zoom the active drawing, list .shx fonts, read the support path, pick a menu
 * file extension from the host version, and find, load, unload and place menu groups, popup menus
 * and toolbars. Nearly every helper fetches the active document's Editor before its try block, so
 * it needs an open document, and it reports AutoCAD runtime errors on the command line. The
 * placement and toolbar helpers look up a menu group by name, so that group must already be
 * loaded, for instance by LoadMenuGroupe. AddMenuGroup calls ExistPopup to decide whether a popup
 * must first come off the menu bar.
 */
using System;
using System.Collections;
using Autodesk.AutoCAD.Runtime;
using Autodesk.AutoCAD.EditorInput;
using Autodesk.AutoCAD.ApplicationServices;
using Autodesk.AutoCAD.Interop;
using Autodesk.AutoCAD.Interop.Common;

#region CsAcApplication
namespace SSAcAppInterop.SSAcInterop
{
    /// <summary>
    /// AutoCAD creates this class as the extension entry point when the assembly loads, and calls
    /// Initialize then and Terminate on shutdown.
    /// </summary>
    public class CsAcApplication : IExtensionApplication
    {
        #region Public Sub New
        public CsAcApplication()
        {
        }
        #endregion

        #region Public Sub Initialize
        public void Initialize()
        {
            AppDomain currentDomain;
            currentDomain = AppDomain.CurrentDomain;
            // The array of loaded assemblies is requested and then discarded, so Initialize
            // changes no state.
            currentDomain.GetAssemblies();
        }
        #endregion

        #region Public Sub Terminate
        public void Terminate()
        {
        }
        #endregion

        #region Public Shared Function SetComPurgeAll
        public static bool SetComPurgeAll(bool Zoom)
        {
            // The editor is fetched outside the try, so with no active document the exception
            // reaches the caller instead of the catch below.
            Editor acDocEd = Application.DocumentManager.MdiActiveDocument.Editor;
            bool result = false;
            try
            {
                AcadApplication AcadApp = (AcadApplication)Application.AcadApplication;
                // PurgeAll runs once on the active document; with Zoom set, the view is fitted to
                // the drawing extents and then scaled by 0.8 relative, which leaves a margin
                // around the geometry.
                AcadApp.ActiveDocument.PurgeAll();
                if (Zoom)
                {
                    AcadApp.ZoomExtents();
                    AcadApp.ZoomScaled(0.8, AcZoomScaleType.acZoomScaledRelative);
                }
            }
            catch (Autodesk.AutoCAD.Runtime.Exception)
            {
                acDocEd.WriteMessage("\r\nSetComPurgeAll *Error*");
                result = false;
            }
            return result;
        }
        #endregion // End SetComPurgeAll

        #region Public Shared Function GetShxFont
        public static ArrayList GetShxFont()
        {
            // The folder is the host application's Path passed through AddDirSep with "Fonts"
            // appended; a missing folder yields an empty list rather than an error.
            string fontsFolder = MelviBex.CsFileFolder.AddDirSep(((AcadApplication)Application.AcadApplication).Path) + "Fonts";
            ArrayList ArrList = new ArrayList();
            if (System.IO.Directory.Exists(fontsFolder))
            {
                // Only the top level is searched, and only file names are kept, so a file at
                // ...\Fonts\txt.shx is added as "txt.shx".
                string[] strFiles = System.IO.Directory.GetFiles(fontsFolder, "*.shx", System.IO.SearchOption.TopDirectoryOnly);
                if (strFiles.Length > 0)
                {
                    for (int i = 0; i <= strFiles.Length - 1; i++)
                    {
                        ArrList.Add(System.IO.Path.GetFileName(strFiles[i]));
                    }
                }
            }
            return ArrList;
        }
        #endregion // End GetShxFont

        #region Public Shared GetAcadSupportPath
        public static string GetAcadSupportPath()
        {
            string supportPath = string.Empty;
            Editor acDocEd = Application.DocumentManager.MdiActiveDocument.Editor;
            try
            {
                // SupportPath is the semicolon-separated search path string from the Files
                // preferences; on an AutoCAD runtime error the method returns the empty string it
                // started with.
                supportPath = ((AcadPreferences)Application.Preferences).Files.SupportPath;
            }
            catch (Autodesk.AutoCAD.Runtime.Exception)
            {
                acDocEd.WriteMessage("*Error GetLineTypeFile*");
            }
            return supportPath;
        }
        #endregion // End GetAcadSupportPath

        #region Public Shared Function IsMenuLoaded
        public static bool IsMenuLoaded(string MenuGroupeName)
        {
            AppDomain currentDomain;
            currentDomain = AppDomain.CurrentDomain;
            currentDomain.GetAssemblies();
            bool result = false;
            try
            {
                // This version reads the groups through the managed Application.MenuGroups
                // property, and any AutoCAD runtime error is swallowed, giving false.
                AcadMenuGroups acadMnuGrp = (AcadMenuGroups)Application.MenuGroups;
                for (int i = 0; i <= acadMnuGrp.Count - 1; i++)
                {
                    // The name comparison ignores case, so "ACAD" matches "acad". The loop does
                    // not stop at the first hit, but the result is the same.
                    if (string.Compare(acadMnuGrp.Item(i).Name, MenuGroupeName, true) == 0)
                    {
                        result = true;
                    }
                }
            }
            catch (Autodesk.AutoCAD.Runtime.Exception)
            {
            }
            return result;
        }
        #endregion // End Function IsMenuLoaded

        #region Public Shared Function ExistPopup
        // Verify if the Menu <PopupName> is exist or not
        public static bool ExistPopup(string PopupName)
        {
            bool result = false;
            Editor acDocEd = Application.DocumentManager.MdiActiveDocument.Editor;
            // The menu bar lists the popups currently shown, not every popup in the loaded groups.
            AcadMenuBar acadMenuBar = ((AcadApplication)Application.AcadApplication).MenuBar;
            try
            {
                if (acadMenuBar.Count > 0)
                {
                    for (int i = 0; i <= acadMenuBar.Count - 1; i++)
                    {
                        // Names are compared case-insensitively against each popup's Name, and the
                        // whole bar is scanned even after a match.
                        if (string.Compare(acadMenuBar.Item(i).Name, PopupName, true) == 0)
                        {
                            result = true;
                        }
                    }
                }
            }
            catch (Autodesk.AutoCAD.Runtime.Exception)
            {
                acDocEd.WriteMessage("*Error ExistPopup*");
            }
            return result;
        }
        #endregion // End ExistPopup

        #region Public Shared Function ExistMenuGroupe
        /// <summary>
        /// Works like IsMenuLoaded, but it goes through the COM application's MenuGroups and writes
        /// a message when an AutoCAD runtime error occurs.
        /// </summary>
        public static bool ExistMenuGroupe(string MenuGroupeName)
        {
            bool result = false;
            Editor acDocEd = Application.DocumentManager.MdiActiveDocument.Editor;
            AcadMenuGroups AcadMenuGrp = ((AcadApplication)Application.AcadApplication).MenuGroups;
            AcadMenuGroup mnuGrp;
            try
            {
                for (int i = 0; i <= AcadMenuGrp.Count - 1; i++)
                {
                    if (string.Compare(AcadMenuGrp.Item(i).Name, MenuGroupeName, true) == 0)
                    {
                        mnuGrp = AcadMenuGrp.Item(i);
                        result = true;
                    }
                }
            }
            catch (Autodesk.AutoCAD.Runtime.Exception)
            {
                acDocEd.WriteMessage("*Error ExistMenuGroupe*");
            }
            return result;
        }
        #endregion // End ExistMenuGroupe

        #region UnloadMenuGroupe
        public static bool UnloadMenuGroupe(string MenuGroupeName)
        {
            bool result = false;
            Editor acDocEd = Application.DocumentManager.MdiActiveDocument.Editor;
            AcadMenuGroups acadMenuGrp = ((AcadApplication)Application.AcadApplication).MenuGroups;
            try
            {
                // Every group whose name matches case-insensitively gets a message in French on
                // the command line and is unloaded, and the result is true if at least one group
                // matched.
                foreach (AcadMenuGroup mnuGrp in acadMenuGrp)
                {
                    if (string.Compare(mnuGrp.Name, MenuGroupeName, true) == 0)
                    {
                        acDocEd.WriteMessage("\r\n" + "Décharge le groupe de menu " + MenuGroupeName);
                        mnuGrp.Unload();
                        result = true;
                    }
                }
            }
            catch (Autodesk.AutoCAD.Runtime.Exception)
            {
                acDocEd.WriteMessage("*Error UnloadMenuGroupe*");
            }
            return result;
        }
        #endregion // Fin UnloadMenuGroupe

        #region LoadMenuGroupe
        public static bool LoadMenuGroupe(string MenuGroupeName)
        {
            bool result = false;
            Editor acDocEd = Application.DocumentManager.MdiActiveDocument.Editor;
            AcadMenuGroups acadMenuGrp = ((AcadApplication)Application.AcadApplication).MenuGroups;
            try
            {
                // The French message is written before the load is tried, so it appears even when
                // loading fails.
                acDocEd.WriteMessage("\r\n" + "Charge le groupe de menu " + MenuGroupeName);
                ((IAcadMenuGroups)acadMenuGrp).Load(MenuGroupeName, System.Reflection.Missing.Value);
            }
            catch (Autodesk.AutoCAD.Runtime.Exception)
            {
                // Both AutoCAD runtime errors and COM errors from the interop Load call are caught
                // and reported the same way.
                acDocEd.WriteMessage("*Error LoadMenuGroupe*");
            }
            catch (System.Runtime.InteropServices.COMException)
            {
                acDocEd.WriteMessage("*Error LoadMenuGroupe*");
            }
            return result;
        }
        #endregion // Fin LoadMenuGroupe

        #region AddMenuGroup
        public static void AddMenuGroup(string GroupeName)
        {
            AcadApplication acadApp = (AcadApplication)Application.AcadApplication;
            AcadMenuBar acadMenuBar = acadApp.MenuBar;
            AcadPopupMenu acadPopMenu;
            // The group lookup happens before the try, so an unknown group name throws to the
            // caller instead of showing the message box.
            AcadPopupMenus acadPopMenus = acadApp.MenuGroups.Item(GroupeName).Menus;
            try
            {
                for (int i = 0; i <= acadPopMenus.Count - 1; i++)
                {
                    acadPopMenu = acadPopMenus.Item(i);
                    // Existe-t-il un menu contextuel portant le meme nom ?
                    if (ExistPopup(acadPopMenu.Name))
                    {
                        // A popup with the same name already on the bar is taken off before it is
                        // inserted, so the group's popups are not placed twice.
                        acadPopMenu.RemoveFromMenuBar();
                    }
                    // Count + 1 puts each popup after the current last entry, so the group's
                    // popups are appended in the order of its Menus collection.
                    acadPopMenu.InsertInMenuBar(acadMenuBar.Count + 1);
                }
            }
            catch (Autodesk.AutoCAD.Runtime.Exception Ex)
            {
                System.Windows.Forms.MessageBox.Show("Une Erreur de Menu !." + "\r\n" + Ex.Message, "AddMenuGroup",
                    System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
            }
        }
        #endregion // End AddMenuGroup

        #region Public Shared Sub PopupMenu
        public static void PopupMenu(string MnuGroupeName)
        {
            Editor acDocEd = Application.DocumentManager.MdiActiveDocument.Editor;
            AcadApplication acadApp = (AcadApplication)Application.AcadApplication;
            AcadMenuGroups acadMenuGrps = acadApp.MenuGroups;
            AcadMenuBar oMenuBar = acadApp.MenuBar;
            // The names are collected once before any insert, so they describe the bar only as it
            // was when the method started.
            ArrayList MnuGrpExist = new ArrayList();
            // Verifie si les popups de l'application AutoCAD sont existants
            foreach (AcadPopupMenu pMnu in oMenuBar)
            {
                // Ajoute le nom de la popup dans un tableau
                MnuGrpExist.Add(pMnu.Name);
            }
            // Sinon creation du menu
            foreach (AcadMenuGroup aMnuGrp in acadMenuGrps)
            {
                if (string.Compare(aMnuGrp.Name, MnuGroupeName, true) == 0)
                {
                    AcadPopupMenus aPrMnu = aMnuGrp.Menus;
                    foreach (AcadPopupMenu pMnu in aPrMnu)
                    {
                        if (!MnuGrpExist.Contains(pMnu.Name))
                        {
                            // Each missing popup goes in two places before the end of the bar.
                            // With 10 entries it goes in at position 8, and Count is read again on
                            // the next pass.
                            pMnu.InsertInMenuBar(oMenuBar.Count - 2);
                        }
                    }
                }
            }
        }
        #endregion // End PopupMenu

        #region Public Shared Function GetCuiMenuName
        /// <summary>
        /// Picks the menu file extension from the host's major version. Major 17 keeps ".cui" for
        /// any minor version, because the inner switch only restates the starting value. Major 18,
        /// major 19 and every other major, higher or lower, give ".cuix"; for example 18.1 gives
        /// ".cuix" and 17.3 gives ".cui".
        /// </summary>
        public static string GetCuiMenuName()
        {
            Editor acDocEd = Application.DocumentManager.MdiActiveDocument.Editor;
            Version Ver = Application.Version;
            string UsersMenu = ".cui";
            switch (Ver.Major)
            {
                case 17:
                    switch (Ver.Minor)
                    {
                        case 0:
                            UsersMenu = ".cui";
                            break;
                        case 1:
                            UsersMenu = ".cui";
                            break;
                        case 2:
                            UsersMenu = ".cui";
                            break;
                    }
                    break;
                case 18:
                    switch (Ver.Minor)
                    {
                        case 0:
                            UsersMenu = ".cuix";
                            break;
                        case 1:
                            UsersMenu = ".cuix";
                            break;
                        case 2:
                            UsersMenu = ".cuix";
                            break;
                    }
                    break;
                case 19:
                    switch (Ver.Minor)
                    {
                        case 0:
                            UsersMenu = ".cuix";
                            break;
                        case 1:
                            UsersMenu = ".cuix";
                            break;
                        case 2:
                            UsersMenu = ".cuix";
                            break;
                    }
                    break;
                default:
                    UsersMenu = ".cuix";
                    break;
            }
            return UsersMenu;
        }
        #endregion // Fin GetCuiMenuName

        #region Public Shared Function SetToolBars
        public static bool SetToolBars(string MenuGroupeName, bool Visible)
        {
            bool result = false;
            Editor acDocEd = Application.DocumentManager.MdiActiveDocument.Editor;
            AcadMenuGroups acadMenuGroups = ((AcadApplication)Application.AcadApplication).MenuGroups;
            object acadDocWin = Application.DocumentManager.MdiActiveDocument.Window;
            AcadMenuGroup mnuGrp;
            AcadToolbars Toolbars;
            try
            {
                // The group is fetched by name. An unknown name goes into the catch, and a null
                // result skips the toolbar loop.
                mnuGrp = acadMenuGroups.Item(MenuGroupeName);
                if (mnuGrp != null)
                {
                    Toolbars = mnuGrp.Toolbars;
                    foreach (AcadToolbar tb in Toolbars)
                    {
                        // Every toolbar of the group gets the same Visible value, so this both
                        // shows and hides the whole set.
                        tb.Visible = Visible;
                    }
                }
                // The result turns true once the lookup and the toolbar loop finish without an
                // AutoCAD runtime exception.
                result = true;
            }
            catch (Autodesk.AutoCAD.Runtime.Exception)
            {
                acDocEd.WriteMessage("\r\n" + "SetToolBars ***Error***");
            }
            return result;
        } // Fin SetToolBars
        #endregion // End Function SetToolBars
    }
}
#endregion // End Class CsAcApplication
