// Stands in for AutoCAD's own commands that the plug-ins run through Editor.Command: QSAVE and SAVEAS at the
// command line (as with FILEDIA 0), as 030's SSQSAVE calls them: the file name, then Yes/No when the file exists.
using System.IO;
using Autodesk.AutoCAD.DatabaseServices;
using Autodesk.AutoCAD.Runtime;

namespace AcStandIn
{
    public static partial class HostCommands
    {
        /// <summary>QSAVE: a drawing that has a file is saved to it; an unnamed one asks for its file name.</summary>
        [CommandMethod("QSAVE")]
        public static void QSave()
        {
            var db = HostApplicationServices.WorkingDatabase;
            if (!string.IsNullOrEmpty(db.Filename)) { db.SaveAs(db.Filename, DwgVersion.Current); return; }
            SaveTo(db);
        }

        /// <summary>SAVEAS: the file format (Enter keeps the current one), then the file name.</summary>
        [CommandMethod("SAVEAS")]
        public static void SaveAs()
        {
            HostSession.Write("\nEnter file format [2000/2004/2007/2010/2013/2018] <2018>: ");
            if (Answer() == null) return;
            SaveTo(HostApplicationServices.WorkingDatabase);
        }

        static void SaveTo(Database db)
        {
            HostSession.Write("\nSave drawing as <" + db.Filename + ">: ");
            var name = Answer(); if (name == null) return;
            if (name.Length == 0) name = db.Filename;
            if (name.Length == 0) return;
            if (File.Exists(name))
            {
                HostSession.Write("\nA drawing with this name already exists.\nDo you want to replace it? [Yes/No] <N>: ");
                var k = (Answer() ?? "").TrimStart('_').ToUpperInvariant();
                if (k != "Y" && k != "YES") return;
            }
            db.SaveAs(name, DwgVersion.Current);
        }
    }
}
