#!/usr/bin/env bash
# Setup step of the README: makes the suite's databases from the SQL that ships in
# 020_TelreNex/Data (here an Access file is a SQLite file, see stubs/OleDb) and points the registry
# settings that the code reads at them (Mono's registry, HKEY_CURRENT_USER\SOFTWARE\SELRILIN\
# SELREVEL\SSAPPLICATION). A database that already exists is kept.
#   ./setup.sh [folder]      folder: where the data go (default $SELREVEL_HOME, else ~/SELREVEL)
#     folder/Data/SELREVEL.accdb               main database        (SELREVEL.sql)
#     folder/SSDBCAT.mdg                       catalogue template   (SSDBCAT.sql)
#     folder/Catalogues/2025/SSCVSE.accdb      default catalogue    (SSDBCAT.sql + SSCVSE.sql)
# Needs sqlite3 and Mono's csharp (mono-complete).
set -euo pipefail
cd "$(dirname "$0")"
ROOT="$(realpath -m "${1:-${SELREVEL_HOME:-$HOME/SELREVEL}}")"
SQL=020_TelreNex/Data

make_db() { # target sql...
  local target="$1"; shift
  [ -e "$target" ] && { echo "kept   $target"; return; }
  mkdir -p "$(dirname "$target")"
  cat "$@" | sqlite3 -bail "$target.tmp" && mv "$target.tmp" "$target"
  echo "made   $target"
}
make_db "$ROOT/Data/SELREVEL.accdb" "$SQL/SELREVEL.sql" "$SQL/Symboles.sql"
make_db "$ROOT/SSDBCAT.mdg" "$SQL/SSDBCAT.sql"
make_db "$ROOT/Catalogues/2025/SSCVSE.accdb" "$SQL/SSDBCAT.sql" "$SQL/SSCVSE.sql"

SELREVEL_ROOT="$ROOT" csharp -e '
var root = System.Environment.GetEnvironmentVariable("SELREVEL_ROOT");
var cn = "Provider=Microsoft.ACE.OLEDB.12.0;Password=;User ID=Admin;Data Source=";
var k = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(@"SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION");
k.SetValue("AppSupportLocal", root);
k.SetValue("DataDir", root + "/Data");
k.SetValue("CatalogueDir", root + "/Catalogues/2025");
k.SetValue("BiblioDir", root + "/Bibliothèque");  // the symbol library (024), rows in Symboles.sql
k.SetValue("OledbProvider", "Microsoft.ACE.OLEDB.12.0");
k.SetValue("OleDbDataConnectionString", cn + root + "/Data/SELREVEL.accdb");
k.SetValue("OleDbCatalogueConnectionString", cn + root + "/Catalogues/2025/SSCVSE.accdb");
k.SetValue("CkLocal", 1);  // the support folder is AppSupportLocal (the start reads its menu there)
k.Close();
// The licence manager looks for the holder data in its file, then under this key, then online; the key
// stands for holder data entered without keys (the keys are still checked: no key is made here).
Microsoft.Win32.Registry.LocalMachine.CreateSubKey(@"SOFTWARE\SELRILIN\Licence\SELREVEL").Close();'
# The start (029) loads the menu <support folder>/SELREVEL.cuix: a plain one in the host stand-in's
# customization format (see stubs/AutoCAD/Customization.cs), with the start's own commands.
[ -e "$ROOT/SELREVEL.cuix" ] || cat > "$ROOT/SELREVEL.cuix" <<'CUIX'
<CustomizationSection MenuGroup="SELREVEL">
  <PopMenu Name="SELREVEL">
    <MenuItem Name="Recharger le menu" Macro="^C^CSSMENU " />
    <MenuItem Name="Barres d'outils" Macro="^C^CSSTOOLBARS " />
    <MenuItem Name="A propos" Macro="^C^CSSABOUT " />
  </PopMenu>
  <Toolbar Name="SELREVEL"><Button Name="A propos" Macro="^C^CSSABOUT " /></Toolbar>
</CustomizationSection>
CUIX
# The symbol library of Symboles.sql: two drawings in the CAD stand-in's format (needs the build's
# bin/AcStandIn.dll), each a circle in model space.
LIB="$ROOT/Bibliothèque/Sanitaire/Coudes"
if [ -e bin/AcStandIn.dll ] && [ ! -e "$LIB/Coude 45 DN50.dwg" ]; then
  mkdir -p "$LIB"
  for SYM in "Coude 88.5 DN50" "Coude 45 DN50"; do
    SYM_DWG="$LIB/$SYM.dwg" csharp -r:bin/AcStandIn.dll -e '
var db = new Autodesk.AutoCAD.DatabaseServices.Database(true, true);
var tr = db.TransactionManager.StartTransaction();
var bt = (Autodesk.AutoCAD.DatabaseServices.BlockTable)tr.GetObject(db.BlockTableId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead);
var ms = (Autodesk.AutoCAD.DatabaseServices.BlockTableRecord)tr.GetObject(bt[Autodesk.AutoCAD.DatabaseServices.BlockTableRecord.ModelSpace], Autodesk.AutoCAD.DatabaseServices.OpenMode.ForWrite);
var c = new Autodesk.AutoCAD.DatabaseServices.Circle(new Autodesk.AutoCAD.Geometry.Point3d(0, 0, 0), Autodesk.AutoCAD.Geometry.Vector3d.ZAxis, 5.0);
ms.AppendEntity(c); tr.AddNewlyCreatedDBObject(c, true); tr.Commit(); tr.Dispose();
db.SaveAs(System.Environment.GetEnvironmentVariable("SYM_DWG"), Autodesk.AutoCAD.DatabaseServices.DwgVersion.Current);' >/dev/null
  done
  echo "made   $LIB (2 symbols)"
fi
echo "registry: HKCU\\SOFTWARE\\SELRILIN\\SELREVEL\\SSAPPLICATION points at $ROOT"
