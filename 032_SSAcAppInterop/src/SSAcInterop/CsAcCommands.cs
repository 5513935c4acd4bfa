/*
 * Defines an AutoCAD command that opens the main customization file and walks its toolbars. It
 * then opens and walks the toolbars of each partial customization file whose path contains
 * selrevel.cuix. The command only reads toolbars and writes nothing back.
 */
using Autodesk.AutoCAD.ApplicationServices;
using System;
using System.Collections;
using Autodesk.AutoCAD.Customization;
using Autodesk.AutoCAD.Interop.Common;
using Microsoft.VisualBasic.CompilerServices;

namespace SSAcAppInterop.SSAcInterop {

    public class CsAcCommands  {

        public CsAcCommands() {
        }

        /// <summary>
        /// Opens the main customization file and any partial file named selrevel.cuix, and walks their
        /// toolbars.
        /// </summary>
        [Autodesk.AutoCAD.Runtime.CommandMethodAttribute("SSMENUCUI")]
        public void CmdCuiMenu() {
            var MenuGroups = Autodesk.AutoCAD.ApplicationServices.Application.MenuGroups;
            // MENUNAME is read as a string and then gets ".cuix" appended; a value ending in
            // "acad" becomes "acad.cuix".
            var MenuName = ((object)Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("MENUNAME")).ToString();
            MenuName += ".cuix";

            // Nothing catches a failure to open this file, so it surfaces as a command error.
            var section = new CustomizationSection(MenuName);

            ToolbarCollection toolbars = section.MenuGroup.Toolbars;
            IEnumerator enumerator = ((IEnumerable)toolbars).GetEnumerator();
            try {
                while (enumerator.MoveNext()) {
                    // The cast throws InvalidCastException if an element isn't a Toolbar.
                    Toolbar toolbar = (Toolbar)enumerator.Current;
                }
            }
            finally {
                if (enumerator is IDisposable) {
                    (enumerator as IDisposable).Dispose();
                }
            }
            ICollection PartialCuiFiles = section.PartialCuiFiles;
            // A null or empty partial list skips the second scan entirely.
            if (PartialCuiFiles != null && PartialCuiFiles.Count > 0) {
                IEnumerator enumerator2 = PartialCuiFiles.GetEnumerator();
                try {
                    while (enumerator2.MoveNext()) {
                        var cui = Conversions.ToString(enumerator2.Current);
                        
                        // Substring match that is case-sensitive. Every partial path containing
                        // "selrevel.cuix" is opened, not only the first one.
                        if (cui.Contains("selrevel.cuix")) {
                            // MenuName is overwritten on each match, so after the loop it holds
                            // the last matching partial path.
                            MenuName = cui;
                            toolbars = new CustomizationSection(MenuName).MenuGroup.Toolbars;
                            IEnumerator enumerator3 = ((IEnumerable)toolbars).GetEnumerator();
                            try {
                                while (enumerator3.MoveNext()) {
                                    Toolbar toolbar = (Toolbar)enumerator3.Current;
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
        }
    }
}
