/*
 * Loads as an AutoCAD extension that prints a banner, works out a year string for the running
 * AutoCAD release, and hooks events so that every open drawing reports database and command
 * activity back to this class. The handlers keep three static ID lists of changed objects. Those
 * lists are emptied when a document is activated, when PCTPROFIL starts, and after grip edits. The
 * SSRADIATEUR command runs a modal dialog in a loop, taking picked distances back into it, until
 * the user confirms or cancels. On confirm, it builds scaled dynamic-block properties and
 * attributes and inserts the block whose folder, file and name come from user registry settings.
 */
using System;
using System.Windows.Forms;
using Autodesk.AutoCAD.Runtime;
using Autodesk.AutoCAD.ApplicationServices;
using AC = Autodesk.AutoCAD.ApplicationServices;
using Autodesk.AutoCAD.DatabaseServices;
using Autodesk.AutoCAD.EditorInput;
using Autodesk.AutoCAD.Geometry;
using Microsoft.VisualBasic.CompilerServices;

namespace SSAcChRad.SELREVEL
{
    /// <summary>
    /// AutoCAD creates this class when the assembly loads, calls Initialize, and calls Terminate
    /// when AutoCAD shuts down; the command method below is found through its CommandMethod
    /// attribute.
    /// </summary>
    public class CsApplication : IExtensionApplication
    {
        ///////////////////////////////////////////////////////////////////////////////////
        ///                     C O N S T A N T S     E T    V A R I A B L E S              /
        ///////////////////////////////////////////////////////////////////////////////////

        public const string REGNET_SECTION_RADIATEUR = "SSRADIATEUR";
        public const string SYMRAD_FILENAME = "SSDYNSYM_RAD.dwg";
        public const string SYMRAD_BLOCNAME = "SSDYNSYMRAD";
        /// <summary>
        /// Starts as "2009" and is overwritten by GetAcVersion only for a recognised Major/Minor
        /// pair, so any other release keeps this default.
        /// </summary>
        public static string CUR_ACAD_VERSION = "2009";


        // Variables pour la gestion des listes des Objets crées,modifiés, supprimés dans le document actif
        public static ObjectIdCollection AppendedObjIds = new ObjectIdCollection();
        /// <summary>
        /// Holds IDs of modified entities that are not block references; ObjModified adds each ID
        /// at most once.
        /// </summary>
        public static ObjectIdCollection ModifiedObjIds = new ObjectIdCollection();
        /// <summary>
        /// Holds IDs of modified block references only; this list is reset after grip edits and at
        /// the start of PCTPROFIL.
        /// </summary>
        public static ObjectIdCollection ModifiedBlkIds = new ObjectIdCollection();

         
        // A L'INITIALISATION DU MODULE
        public void Initialize()
        {
            // This is read before the try block, so a failure here is not handled by the catch
            // below.
            Editor ed = AC.Core.Application.DocumentManager.MdiActiveDocument.Editor;
            System.Version acadVersion = Autodesk.AutoCAD.ApplicationServices.Core.Application.Version;

            ed.WriteMessage("\r\nSSCHRADIATEUR.NET for Autocad Copyright © 2002-2024 SELRILIN SA");
            ed.WriteMessage(" (Version " + acadVersion.Major + "." + acadVersion.Minor + ")");

            // Only AutoCAD runtime exceptions are caught; any other exception type leaves
            // Initialize unhandled.
            try
            {
                
                // The DocumentCreated handler attaches the per-document events to every drawing
                // opened after loading.
                AC.Core.Application.DocumentManager.DocumentCreated += new DocumentCollectionEventHandler(DocumentCreated);
                AC.Core.Application.DocumentManager.DocumentToBeDestroyed += new DocumentCollectionEventHandler(DocumentToBeDestroyed) ;
                AC.Core.Application.DocumentManager.DocumentDestroyed += new DocumentDestroyedEventHandler(DocumentDestroyed);
                AC.Core.Application.DocumentManager.DocumentActivated += new DocumentCollectionEventHandler(DocumentActivated);
                GetAcVersion();
                // The drawing already active at load time existed before the DocumentCreated
                // subscription, so its events are attached here directly.
                AddAppEvents(AC.Core.Application.DocumentManager.MdiActiveDocument);

            }
            catch (Autodesk.AutoCAD.Runtime.Exception ex)
            {
                // Records the exception in the Visual Basic Err state; it is cleared again after
                // the message box, so the error does not linger in that state.
                ProjectData.SetProjectError(ex);
                ed.WriteMessage("\r\nSSCHRADIATEUR.NET Initialize Modul Error");
                MessageBox.Show("Erreur lors de l'initialisation du module SSCHRADIATEUR.NET\r\n" + ex.Message, "Initalise le module SSACCHRAD.NET", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                ProjectData.ClearProjectError();
            }
        }
        
        // A LA TERMINAISON DU MODULE
        public void Terminate()
        {
        
        }

        /// <summary>
        /// Maps the release number to a year string by Major and then Minor. For example, Major 18
        /// with Minor 1 sets "2011". A Major of 20, or Major 19 with Minor 3, matches no case and
        /// leaves CUR_ACAD_VERSION unchanged.
        /// </summary>
        private void GetAcVersion()
        {
            Editor ed = AC.Core.Application.DocumentManager.MdiActiveDocument.Editor;
            System.Version acadVersion = Autodesk.AutoCAD.ApplicationServices.Core.Application.Version;
            switch (acadVersion.Major)
            {
                case 17:        // 2007 2008 2009
                    switch (acadVersion.Minor)
                    {
                        case 0:
                            CUR_ACAD_VERSION = "2007";
                            break;
                        case 1:
                            CUR_ACAD_VERSION = "2008";
                            break;
                        case 2:
                            CUR_ACAD_VERSION = "2009";
                            break;
                    }
                    break;
                case 18:
                    switch (acadVersion.Minor)
                    {
                        case 0:
                            CUR_ACAD_VERSION = "2010";
                            break;
                        case 1:
                            CUR_ACAD_VERSION = "2011";
                            break;
                        case 2:
                            CUR_ACAD_VERSION = "2012";
                            break;
                    }
                    break;
                case 19:
                    switch (acadVersion.Minor)
                    {
                        case 0:
                            CUR_ACAD_VERSION = "2013";
                            break;
                        case 1:
                            CUR_ACAD_VERSION = "2014";
                            break;
                        case 2:
                            CUR_ACAD_VERSION = "2015";
                            break;
                    }
                    break;
            }
        }

        /// <summary>
        /// The database events are attached to the database of the document passed in, or of the
        /// active document when none is given.
        /// </summary>
        private void AddAppEvents(Autodesk.AutoCAD.ApplicationServices.Document doc)
        {
            // A null document falls back to the active one, so the events are never attached to a
            // null document.
            if (doc == null) doc = AC.Core.Application.DocumentManager.MdiActiveDocument;
            // Database events report object-level changes, and document events report command and
            // LISP activity. Each call adds new subscriptions, so calling it twice for one
            // document makes each handler run twice per event.
            Autodesk.AutoCAD.DatabaseServices.Database db = doc.Database;
            db.ObjectAppended += new ObjectEventHandler(ObjectAppended);
            db.ObjectOpenedForModify += new ObjectEventHandler(ObjOpenedForMod);
            db.ObjectModified += new ObjectEventHandler(ObjModified);

            doc.CommandWillStart += new CommandEventHandler(CmdWillStart);
            doc.CommandEnded += new CommandEventHandler(CmdEnded);
            doc.CommandCancelled += new CommandEventHandler(CmdCancelled);
            doc.UnknownCommand += new UnknownCommandEventHandler(CmdUnknownCommand);
            doc.LispWillStart += new LispWillStartEventHandler(CmdLispWillStart);
            doc.LispEnded += new EventHandler(CmdLispEnded);
            doc.LispCancelled += new EventHandler(CmdLispCancelled);
        }

        private void SelectionAdded(object sender, SelectionAddedEventArgs e)
        {

        }

        private void ObjectAppended(object sender, ObjectEventArgs e)
        {

        }

        private void ObjOpenedForMod(object sender, ObjectEventArgs e)
        {

        }

        /// <summary>
        /// Sorts each modified entity into the block or non-block list. Objects that are not
        /// entities, such as table records, are ignored.
        /// </summary>
        private void ObjModified(object sender, ObjectEventArgs e)
        {
            if (e.DBObject is Entity)
            { 
                if (e.DBObject is BlockReference)
                {
                    // The Contains check keeps the list free of duplicates when one object is
                    // modified several times.
                    if (!ModifiedBlkIds.Contains(e.DBObject.ObjectId))
                        ModifiedBlkIds.Add(e.DBObject.ObjectId);
                }
                else
                {
                    if (!ModifiedObjIds.Contains(e.DBObject.ObjectId))
                    {
                        ModifiedObjIds.Add(e.DBObject.ObjectId);
                    }
                }

            }
        }

        /// <summary>
        /// Object IDs belong to one drawing's database, so all three lists are emptied whenever
        /// another document becomes active.
        /// </summary>
        private void DocumentActivated(object sender, DocumentCollectionEventArgs e)
        {
            AppendedObjIds.Clear();
            ModifiedObjIds.Clear();
            ModifiedBlkIds.Clear();
        }

        private void DocumentCreated(object sender, DocumentCollectionEventArgs e)
        {
            AddAppEvents(e.Document);
        }

        private void DocumentToBeDestroyed(object sender, DocumentCollectionEventArgs e)
        {
            
        }

        private void DocumentDestroyed(object sender, DocumentDestroyedEventArgs e)
        {

        }

        private void CmdCancelled(object sender, CommandEventArgs e)
        {

        }

        private void CmdWillStart(object sender, CommandEventArgs e)
        {
            // A third argument of true makes the comparison case-insensitive, and 0 means equal.
            // Starting PCTPROFIL therefore begins with empty block and appended-object lists.
            if (Operators.CompareString(e.GlobalCommandName, "PCTPROFIL", true) == 0)
            {
                ModifiedBlkIds.Clear();
                AppendedObjIds.Clear();
            }
        }

        private void CmdEnded(object sender, CommandEventArgs e)
        {
            // The command name is upper-cased so that the grip command names match whatever their
            // casing.
            switch (e.GlobalCommandName.ToUpper())
            {
                case "GRIP_POPUP":
                case "GRIP_STRETCH":
                case "GRIP_MIRROR":
                case "GRIP_MOVE":
                    {
                        // After a grip edit finishes, the block references it touched are dropped
                        // from tracking.
                        ModifiedBlkIds.Clear();
                        break;
                    }
            }
        }

        private void CmdUnknownCommand(object sender, UnknownCommandEventArgs e)
        {

        }

        private void CmdLispWillStart(object sender, LispWillStartEventArgs e)
        {

        }

        private void CmdLispEnded(object sender, EventArgs e)
        {

        }

        private void CmdLispCancelled(object sender, EventArgs e)
        {

        }

        //////////////// S S R A D I A T E U R

        // Commande CmdRadiateur
        [CommandMethod("SSRADIATEUR")]
        public void CmdRadiateur()
        {
            Editor ed = AC.Core.Application.DocumentManager.MdiActiveDocument.Editor;

            // One dialog instance is reused on every pass of the loop, so values set by a pick
            // stay in it when it is shown again.
            SolreLin.CFRadiateur Fenetre = new SolreLin.CFRadiateur();

            do
            {
                // Each pass shows the dialog again. Retry means the user asked to pick a distance
                // in the drawing; Abort and Retry both loop back, while OK and Cancel end the
                // loop.
                AC.Application.ShowModalDialog(Fenetre);
                switch (Fenetre.DialogResult)
                {
                    case DialogResult.Retry:        // Pick Function
                        {
                            PromptDistanceOptions pDistOpts = new PromptDistanceOptions("Distance, Spécifiez le premier Point ");
                            // If the prompt is not OK, for example when the user presses Escape,
                            // no field changes and the dialog simply reopens.
                            PromptDoubleResult pDblRes = ed.GetDistance(pDistOpts);
                            if (pDblRes.Status == PromptStatus.OK)
                            {
                                // PickButton tells which dialog field the picked distance fills;
                                // any other value drops the distance.
                                switch (Fenetre.PickButton)
                                {
                                    case SolreLin.PkrButton.Picking_1:
                                        Fenetre.Longueur  = pDblRes.Value;
                                        break;
                                    case SolreLin.PkrButton.Picking_2:
                                        Fenetre.Hauteur = pDblRes.Value;
                                        break;
                                    case SolreLin.PkrButton.Picking_3:
                                        Fenetre.Profondeur = pDblRes.Value;
                                        break;
                                    case SolreLin.PkrButton.Picking_4:
                                        Fenetre.DistanceMur = pDblRes.Value;
                                        break;
                                }
                            }
                            break;
                        }

                    case DialogResult.OK:
                        {
                            break;
                        }
                    case DialogResult.Cancel:
                        {
                            break;
                        }
                    case DialogResult.Abort:
                        {
                            break;
                        }
                }
            }
            while (Fenetre.DialogResult != DialogResult.OK & Fenetre.DialogResult != DialogResult.Cancel);

            if (Fenetre.DialogResult == DialogResult.OK)
            {
                string sfRad = GetRadFileBlock();
                // The drawing scale factor multiplies each dimension property. For example,
                // Longueur 1200 with a factor of 0.001 gives a LONGUEUR of 1.2.
                double Scal = LorbeNia.CsAcFunctions.GetScaleFactor();

                var DynProCol = new LorbeNia.DynBlockPropertyColl {
                    new LorbeNia.DynBlockProperty("LONGUEUR", Fenetre.Longueur * Scal),
                    new LorbeNia.DynBlockProperty("PROFONDEUR", Fenetre.Profondeur * Scal),
                    new LorbeNia.DynBlockProperty("DMUR", Fenetre.DistanceMur * Scal)
                };
                // A Raccordement of 0 is written as "Aucun"; any other value is written as its
                // number text, so 2 gives "2".
                if (Fenetre.Raccordement == 0)
                {
                    DynProCol.Add(new LorbeNia.DynBlockProperty("RACCORDEMENT", "Aucun"));
                }
                else
                {
                    DynProCol.Add(new LorbeNia.DynBlockProperty("RACCORDEMENT", Fenetre.Raccordement.ToString()));
                }

                var DynAttrColl = new LorbeNia.DynBlockAttributeColl {
                    new LorbeNia.DynBlockAttributeItem("DESIGNATION", Fenetre.Désignation),
                    new LorbeNia.DynBlockAttributeItem("DIMENSION", Fenetre.Dimension)
                };

                // GetRadFileBlock returns an empty name when the file is missing or the block is
                // not valid; in either case, no insertion happens.
                if (Operators.CompareString(sfRad, "", true) != 0)
                {
                    LorbeNia.CsInsertOptions insertOption = new LorbeNia.CsInsertOptions("", sfRad) {
                        StartPosition = new Point3d(0.0, 0.0, 0.0),
                        PointBase = new Point3d(0.0, 0.0, 0.0),
                        InsertMessage = "",
                        LayerName = "0",
                        ScaleFactor = Scal,
                        DynBlockPropertyColl = DynProCol,
                        DynBlockAttributeColl = DynAttrColl,
                        Rotate = true,
                        Mirror = false,
                        Explode = false,
                        EnabledPosZ = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.USER_ROOT_KEY, "SSINSERT", "EnabledPositionZ", false)
                    };

                    LorbeNia.CsInsertDynBlock.InsertDynBlock(insertOption);
                }
            }
            // Drops the reference to the dialog; the dialog is not disposed here.
            Fenetre = null;
        }

        /// <summary>
        /// Returns the block name, not a file path. The folder, file and block name are read from
        /// the user's SSRADIATEUR registry section, with the support folder, SYMRAD_FILENAME and
        /// SYMRAD_BLOCNAME as defaults.
        /// </summary>
        private string GetRadFileBlock()
        {
            string sSection = REGNET_SECTION_RADIATEUR;

            string symRadDir = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.USER_ROOT_KEY, sSection, "SymRadDir", MelviBex.CsFileFolder.GetRacineSupportFolderPath(), false);
            string symRadFile = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.USER_ROOT_KEY, sSection, "SymRadFile", SYMRAD_FILENAME, false);
            // The extension is stripped because ".dwg" is added back for the existence check and
            // GetDynBlocExt takes the base name. For example, "SSDYNSYM_RAD.dwg" becomes
            // "SSDYNSYM_RAD", and the check looks for "<folder>\SSDYNSYM_RAD.dwg".
            string sFileName = System.IO.Path.GetFileNameWithoutExtension(symRadFile);
            string symRadBlockName = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.USER_ROOT_KEY, sSection, "SymRadBlockName", SYMRAD_BLOCNAME, false);

            string sAsse = System.IO.Path.Combine(symRadDir, sFileName);
            if (System.IO.File.Exists(sAsse + ".dwg"))
            {
                // The file exists, but the named block must also pass the IsValid check; otherwise
                // an empty name is returned.
                var DynBlockProp = LorbeNia.CsDynBlocks.GetDynBlocExt(symRadDir, sFileName, symRadBlockName, false, true);
                if (!DynBlockProp.IsValid)
                {
                    symRadBlockName = "";
                }
            }
            else
            {
                // A missing file is reported to the user before the empty name is returned, so the
                // caller shows no message of its own.
                MessageBox.Show("GetRadFileBlock Error : \r\n\r\nLe Fichier <" + sAsse + "> est introuvable !.\r\nContrôler le dossier support.", "File No Found Error", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                symRadBlockName = "";
            }
            return symRadBlockName;
        }
    }
}
