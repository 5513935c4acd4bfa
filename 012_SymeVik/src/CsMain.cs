/*
 * Builds a fixed list of ten import entries and shows a modal import dialog fed with that list.
 * Each entry gets the same text for its key and name, a French description, an import flag set to
 * true, and dialog message texts. The command line is read twice: once through Environment for a
 * console echo, and once as a space-split string that picks the mode. If "/Old" is one of the
 * tokens, the old-data form is used, and it is shown only when its InitImport reports true.
 * Otherwise the resizable current-data form is shown with the same list.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;

using MelviBex;

using TelreNex;


namespace SymeVik
{
    public class CsMain
    {


        /// <summary>
        /// Windows Forms dialogs are meant to run on a single-threaded apartment thread, so the
        /// entry point is marked for it.
        /// </summary>
        [STAThread]
        public static void Main()
        {

            Console.WriteLine();
            // This array starts with the executable path, so it differs from CmdArgs below. It is
            // only echoed to the console and drives no decision.
            var args = Environment.GetCommandLineArgs();
            Console.WriteLine("GetCommandLineArgs: {0}", string.Join(", ", args));

            // Interaction.Command returns the arguments without the program name. These tokens are
            // used only for the "/Old" test.
            var CmdArgs =  GetCommandLineArgs();
                

            // One variable is reused for every entry. A new instance is created before each block
            // of assignments, so each Add receives its own object.
            ImportItem ImportItem ;
            ImportColl ImportColl = new ImportColl() ;
            
            ImportItem = new ImportItem() ;
            ImportItem.Key = "Client" ;

            ImportItem.ImportName = "Client" ;
            ImportItem.ImportDésignation = "Importation des Clients" ;
            ImportItem.ImportFlag = true ;


            ImportItem.MsgTitle = "Importe les données SELREVEL" ;
            ImportItem.MsgItem = "Importation des Clients" ;
            // The sub-item message starts empty for every entry.
            ImportItem.MsgSubItem = "" ;


            ImportColl.Add( ImportItem ) ;




            ImportItem = new ImportItem() ;
            ImportItem.Key = "Materiel" ;

            ImportItem.ImportName = "Materiel" ;
            ImportItem.ImportDésignation = "Importation des Sorties Materiel" ;
            ImportItem.ImportFlag = true ;


            ImportItem.MsgTitle = "Importe les données SELREVEL" ;
            ImportItem.MsgItem = "Importation de la Sortie de Materiel" ;
            ImportItem.MsgSubItem = "" ;
            ImportColl.Add( ImportItem ) ;


            ImportItem = new ImportItem() ;
            ImportItem.Key = "Gestion Symbole" ;

            ImportItem.ImportName = "Gestion Symbole" ;
            ImportItem.ImportDésignation = "Importation des listes de la gestion de Symboles" ;
            ImportItem.ImportFlag = true ;


            ImportItem.MsgTitle = "Importe les données SELREVEL" ;
            ImportItem.MsgItem = "Importation des liste de la gestion de symbole" ;
            ImportItem.MsgSubItem = "" ;
            ImportColl.Add( ImportItem ) ;



            ImportItem = new ImportItem() ;
            ImportItem.Key = "InsReference" ;

            ImportItem.ImportName = "InsReference" ;
            ImportItem.ImportDésignation = "Importation des Références de Symboles" ;
            ImportItem.ImportFlag = true ;


            ImportItem.MsgTitle = "Importe les données SELREVEL" ;
            ImportItem.MsgItem = "Importation des Références de Symbole" ;
            ImportItem.MsgSubItem = "" ;
            ImportColl.Add( ImportItem ) ;


            ImportItem = new ImportItem() ;
            ImportItem.Key = "Cotes" ;

            ImportItem.ImportName = "Cotes" ;
            ImportItem.ImportDésignation = "Importation des listes de Cotes" ;
            ImportItem.ImportFlag = true ;


            ImportItem.MsgTitle = "Importe les données SELREVEL" ;
            ImportItem.MsgItem = "Importation des liste de Cotes" ;
            ImportItem.MsgSubItem = "" ;
            ImportColl.Add( ImportItem ) ;



            ImportItem = new ImportItem() ;
            ImportItem.Key = "LayersIsol" ;

            ImportItem.ImportName = "LayersIsol" ;
            ImportItem.ImportDésignation = "Importation des groupes d'isolements de Calques" ;
            ImportItem.ImportFlag = true ;

            ImportItem.MsgTitle = "Importe les données SELREVEL" ;
            ImportItem.MsgItem = "Importation des groupes d'isolements de Calques" ;
            ImportItem.MsgSubItem = "" ;
            ImportColl.Add( ImportItem ) ;



            ImportItem = new ImportItem() ;
            ImportItem.Key = "LayersConvert" ;

            ImportItem.ImportName = "LayersConvert" ;
            ImportItem.ImportDésignation = "Importation des listes du convertisseur de Calques" ;
            ImportItem.ImportFlag = true ;

            ImportItem.MsgTitle = "Importe les données SELREVEL" ;
            ImportItem.MsgItem = "Importation des listes du convertisseur de Calques" ;
            ImportItem.MsgSubItem = "" ;
            ImportColl.Add( ImportItem ) ;



            ImportItem = new ImportItem() ;
            ImportItem.Key = "CadNorm" ;

            ImportItem.ImportName = "CadNorm" ;
            ImportItem.ImportDésignation = "Importation des listes de CadNorm" ;
            ImportItem.ImportFlag = true ;

            ImportItem.MsgTitle = "Importe les données SELREVEL" ;
            ImportItem.MsgItem = "Importation des listes de CadNorm" ;
            ImportItem.MsgSubItem = "" ;
            ImportColl.Add( ImportItem ) ;



            ImportItem = new ImportItem() ;
            ImportItem.Key = "PrpObjets" ;

            ImportItem.ImportName = "PrpObjets" ;
            ImportItem.ImportDésignation = "Importation des Propriétés d'Objets" ;
            ImportItem.ImportFlag = true ;

            ImportItem.MsgTitle = "Importe les données SELREVEL" ;
            ImportItem.MsgItem = "Importation des Propriétés d'Objets" ;
            ImportItem.MsgSubItem = "" ;
            ImportColl.Add( ImportItem ) ;



            ImportItem = new ImportItem() ;
            ImportItem.Key = "PrpObjetsEU" ;

            ImportItem.ImportName = "PrpObjetsEU" ;
            ImportItem.ImportDésignation = "Importation des Propriétés d'Objets EU" ;
            ImportItem.ImportFlag = true ;

            ImportItem.MsgTitle = "Importe les données SELREVEL" ;
            ImportItem.MsgItem = "Importation des Propriétés d'Objets EU" ;
            ImportItem.MsgSubItem = "" ;
            ImportColl.Add( ImportItem ) ;





            // Contains here is the LINQ exact, case-sensitive match on whole tokens. For example,
            // "/Old C:\x" splits into "/Old" and "C:\x" and matches, while "/old" or "/Old:1" does
            // not.
            if ( CmdArgs.Contains("/Old") )
            {
                Console.WriteLine( "Import Old Datas" );

                var F = new CFImportOldDatas() ;

                // InitImport is checked before any property is set. When it is false, the form is
                // disposed without ever being shown.
                if ( F.InitImport )
                {
                    F.Text = "Importe les anciennes Datas SELREVEL" ;

                    F.ImportColl = ImportColl ;
                    F.ImportAlls = false ;
                    // Only the old-data path sets SaveDatas and Message. The message flag is read
                    // from the local-machine registry key named here.
                    F.SaveDatas = true ;
                    F.Message = CsRegistre.GetRegBOOL(RegRootKey.LocalMachine, "SSIMPORTDATAS", "ImportDatasMessage", false) ;

                    // ShowDialog blocks until the user closes the form. Main then returns.
                    F.ShowDialog();
                }
                else
                {
                    F.Dispose() ;
                    F = null ;
                }
                // Returning here keeps the current-data form from also opening after the old-data
                // run.
                return ;
            }




            var F1 = new CFImportDatas()  ;
            // The current-data form is made resizable explicitly, while the old-data form keeps
            // whatever border style it already has.
            F1.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable ;

            F1.Text = "Importe les Datas SELREVEL" ;
            F1.ImportColl = ImportColl ;
            F1.ImportAlls = false ;

            F1.ShowDialog();
            
        }
        

        /// <summary>
        /// Splits the raw argument string on each single space character. Consecutive spaces yield
        /// empty tokens, so "/Old  x" gives "/Old", "", "x". An empty command line gives an array
        /// holding one empty string, so the "/Old" test fails and the current-data form opens.
        /// </summary>
        public static string[] GetCommandLineArgs() {

            var Sep = @" "; // ce qui sépare les chemins ( si path avec espace ca marche pas non plus )!
            return Microsoft.VisualBasic.Interaction.Command().Split(Sep.ToCharArray());
        }



    }
    
}
