using System.Collections;
using Autodesk.AutoCAD.Runtime;
using Autodesk.AutoCAD.Customization;

namespace SSAcAppInterop.SSAcInterop
{
    #region CsAcCommands class
    public class CsAcCommands
    {
        #region Public Sub New
        public CsAcCommands()
        {
        }
        #endregion

        #region CmdCuiMenu
        /// <summary>
        /// Opens the main customization file named by MENUNAME, then any partial file whose path
        /// contains "selrevel.cuix", and walks their toolbars.
        /// </summary>
        [CommandMethod("SSMENUCUI")]
        public void CmdCuiMenu()
        {
            object menusMenu = Autodesk.AutoCAD.ApplicationServices.Application.MenuGroups;

            string menuname = Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("MENUNAME").ToString();
            // MENUNAME holds the path without extension, so ".cuix" is appended to open the file.
            menuname = menuname + ".cuix";

            CustomizationSection cs;
            cs = new CustomizationSection(menuname);

            // Get the collection of Toolbars
            ToolbarCollection tbs = cs.MenuGroup.Toolbars;

            foreach (Toolbar tb in tbs)
            {
            }

            ICollection cuis = cs.PartialCuiFiles;

            if (cuis != null)
            {
                if (cuis.Count > 0)
                {
                    foreach (string cui in cuis)
                    {
                        // Test if cuis contain selrevel
                        if (cui.Contains("selrevel.cuix"))
                        {
                            // On recupère le fichier cui principal de l'application
                            // We recover the cui of the main application
                            menuname = cui;
                            CustomizationSection cs1;
                            cs1 = new CustomizationSection(menuname);

                            ToolbarCollection tbs1 = cs1.MenuGroup.Toolbars;
                            foreach (Toolbar tb1 in tbs1)
                            {
                            }
                        }
                    }
                }
            }
        } // End CmdCuiMenu
        #endregion
    } // End CsAcCommands
    #endregion
}
