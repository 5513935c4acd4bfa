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
make_db "$ROOT/Data/SELREVEL.accdb" "$SQL/SELREVEL.sql" "$SQL/Symboles.sql" "$SQL/PrpEuTpe.sql" "$SQL/PrpObjectType.sql" "$SQL/CadNormAlias.sql"
make_db "$ROOT/SSDBCAT.mdg" "$SQL/SSDBCAT.sql"
make_db "$PWD/bin/SSDBCAT.mdg" "$SQL/SSDBCAT.sql"   # 005 CFNewCatalogue copies it from the application folder
make_db "$ROOT/Catalogues/2025/SSCVSE.accdb" "$SQL/SSDBCAT.sql" "$SQL/SSCVSE.sql"

SELREVEL_ROOT="$ROOT" csharp -e '
var root = System.Environment.GetEnvironmentVariable("SELREVEL_ROOT");
var cn = "Provider=Microsoft.ACE.OLEDB.12.0;Password=;User ID=Admin;Data Source=";
var k = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(@"SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION");
k.SetValue("AppSupportLocal", root);
// the network support folder beside the local one: the code reads SSAPPLICATION from HKCU only when both name
// existing folders (028 CsRegistre.ExistRegAppPaths, 009 CFPreferences)
k.SetValue("AppSupportReseau", root);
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
Microsoft.Win32.Registry.LocalMachine.CreateSubKey(@"SOFTWARE\SELRILIN\Licence\SELREVEL").Close();
// The SSAPPLICATION key of the machine, under which the code looks for every value HKCU lacks.
Microsoft.Win32.Registry.LocalMachine.CreateSubKey(@"SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION").Close();
// The licence code checks the connection by pinging this address: this machine.
Microsoft.Win32.Registry.LocalMachine.CreateSubKey(@"SOFTWARE\SELRILIN\Network").SetValue("InternetCheckHost", "127.0.0.1");'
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
# The linetype file of the support folder (on the host's support path), SELREVEL.lin, with the axis linetype SSAXE that
# 010 (CsPolyline.SetPolyAxe, CsSymCommun) and 033 (SSAXE, SSLINETYPESET, CsAcSymBlocks) load from it.
[ -e "$ROOT/SELREVEL.lin" ] || printf '*SSAXE,Axe ____ _ ____ _ ____\nA,12.7,-2.54,2.54,-2.54\n' > "$ROOT/SELREVEL.lin"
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
# The PE pipe module (014) loads its blocks from drawings, here in their plainest form in the CAD stand-in's
# format: the dynamic pipe block SSDYNTUPE (a line with the dynamic properties the code reads and sets) in
# SSDYNTPE.dwg and the label block SSEtiEuPe.dwg (the attributes TRONC, LONG and DIAM that the pipe label fills)
# in the support folder and bin/ (where a label name "..\" points), the reference point SSRefPoint.dwg in
# the application folder (bin/) and the support folder, the sleeves and unions of PrpEuTpe.sql in the library.
PE="$ROOT/Bibliothèque/Sanitaire/Geberit Pe"
if [ -e bin/AcStandIn.dll ] && [ ! -e "$ROOT/SSDYNTPE.dwg" ]; then
  mkdir -p "$PE"
  PE_SCRIPT="$(mktemp --suffix=.cs)"
  cat > "$PE_SCRIPT" <<'CS'
using Autodesk.AutoCAD.DatabaseServices; using Autodesk.AutoCAD.Geometry;
var env = System.Environment.GetEnvironmentVariable("PE_DWGS").Split('|');
foreach (var item in env) {
  var f = item.Split('>'); var db = new Database(true, true); var tr = db.TransactionManager.StartTransaction();
  var bt = (BlockTable)tr.GetObject(db.BlockTableId, OpenMode.ForWrite);
  BlockTableRecord owner;
  if (f.Length > 1) { owner = new BlockTableRecord { Name = f[1], Units = UnitsValue.Millimeters }; bt.Add(owner); tr.AddNewlyCreatedDBObject(owner, true); }
  else owner = (BlockTableRecord)tr.GetObject(bt[BlockTableRecord.ModelSpace], OpenMode.ForWrite);
  Entity shape = f.Length > 1 ? (Entity)new Line(Point3d.Origin, new Point3d(1000, 0, 0)) : new Circle(Point3d.Origin, Vector3d.ZAxis, 1.0);
  owner.AppendEntity(shape); tr.AddNewlyCreatedDBObject(shape, true);
  var tags = f[0].EndsWith("SSEtiEuPe.dwg") ? new[] { "TRONC", "LONG", "DIAM" } : new string[0];
  for (int i = 0; i < tags.Length; i++) {
    var a = new AttributeDefinition(new Point3d(0, -4 * i, 0), "", tags[i], tags[i], ObjectId.Null) { Height = 2.5 };
    owner.AppendEntity(a); tr.AddNewlyCreatedDBObject(a, true);
  }
  if (f.Length > 1) foreach (var p in new[] { "Diamètre=110", "Longueur=1000", "L1=1000", "D1=110", "COTE=1", "DCOTE=85" }) {
    var d = new BlockPropertyDefinition { PropertyName = p.Split('=')[0], DefaultValue = p.Split('=')[1], UnitsType = DynamicBlockReferencePropertyUnitsType.Distance };
    owner.AppendEntity(d); tr.AddNewlyCreatedDBObject(d, true);
  }
  tr.Commit(); tr.Dispose(); db.SaveAs(f[0], DwgVersion.Current);
}
CS
  PE_DWGS="$ROOT/SSDYNTPE.dwg>SSDYNTUPE|$ROOT/SSEtiEuPe.dwg|bin/SSEtiEuPe.dwg|$ROOT/SSRefPoint.dwg|bin/SSRefPoint.dwg|$PE/SSMPE110.dwg|$PE/SSMPE125.dwg|$PE/SSUPE110.dwg|$PE/SSUPE125.dwg" \
    csharp -r:bin/AcStandIn.dll "$PE_SCRIPT" >/dev/null
  rm -f "$PE_SCRIPT"
  echo "made   $ROOT/SSDYNTPE.dwg, SSEtiEuPe.dwg, SSRefPoint.dwg (these two also in bin/), $PE (4 blocks)"
fi
# The opening library of the openings plug-in (030): <support>/Bibliothèque/Percement/SSPERDYN_HV.dwg,
# SSPERDYN_TM.dwg and SSPERDYN_PBOX.dwg in their plainest form, in the CAD stand-in's format: each opening
# block a unit square Solid (its transparency is the opening's) and the dynamic properties the commands set.
PER="$ROOT/Bibliothèque/Percement"
if [ -e bin/AcStandIn.dll ] && [ ! -e "$PER/SSPERDYN_HV.dwg" ]; then
  mkdir -p "$PER"
  PER_SCRIPT="$(mktemp --suffix=.cs)"
  cat > "$PER_SCRIPT" <<'PERCS'
using Autodesk.AutoCAD.DatabaseServices; using Autodesk.AutoCAD.Geometry;
var lib = new System.Collections.Generic.Dictionary<string, string[]> {
  { "SSPERDYN_HV", new[] { "SSPERDYN_H", "SSPERDYN_V", "SSPERDYN_CH", "SSPERDYN_CV" } },
  { "SSPERDYN_TM", new[] { "PERDYNTM_H", "PERDYNTM_V" } }, { "SSPERDYN_PBOX", new[] { "PERDYNPBOX_H", "PERDYNPBOX_V" } } };
var props = new[] { "LONGUEUR", "LARGEUR", "Rayon", "Angle", "DIAMETRE", "Diamètre", "HDIAMETRE", "VDIAMETRE", "K1", "K2", "K3", "K4" };
foreach (var f in lib) {
  var db = new Database(true, true); var tr = db.TransactionManager.StartTransaction();
  var bt = (BlockTable)tr.GetObject(db.BlockTableId, OpenMode.ForWrite);
  foreach (var name in f.Value) {
    var b = new BlockTableRecord { Name = name }; bt.Add(b); tr.AddNewlyCreatedDBObject(b, true);
    var s = new Solid(new Point3d(0, 0, 0), new Point3d(1, 0, 0), new Point3d(0, 1, 0), new Point3d(1, 1, 0));
    b.AppendEntity(s); tr.AddNewlyCreatedDBObject(s, true);
    foreach (var p in props) { var d = new BlockPropertyDefinition { PropertyName = p, DefaultValue = "1" }; b.AppendEntity(d); tr.AddNewlyCreatedDBObject(d, true); }
    var st = new BlockPropertyDefinition { PropertyName = "Style", PropertyTypeCode = 0, DefaultValue = "" }; b.AppendEntity(st); tr.AddNewlyCreatedDBObject(st, true);
  }
  tr.Commit(); tr.Dispose();
  db.SaveAs(System.IO.Path.Combine(System.Environment.GetEnvironmentVariable("PER_DIR"), f.Key + ".dwg"), DwgVersion.Current);
}
PERCS
  PER_DIR="$PER" csharp -r:bin/AcStandIn.dll "$PER_SCRIPT" >/dev/null
  rm -f "$PER_SCRIPT"
  echo "made   $PER (opening library)"
fi
# The opening labels (030) in the openings folder, SSPERHETI.dwg and SSPERVETI.dwg (each the block of an opening's
# MLeader label: the attributes CVS, GENRE and REFERENCE that the label fills), and the symbol drawing template
# SSymbole.dwt (SSNEWSYM) in the support folder and the application folder (bin/): a drawing with the SSYM_* symbol
# layers. Plainest form, in the CAD stand-in's format.
if [ -e bin/AcStandIn.dll ] && [ ! -e "$PER/SSPERHETI.dwg" ]; then
  ETI_SCRIPT="$(mktemp --suffix=.cs)"
  cat > "$ETI_SCRIPT" <<'ETICS'
using Autodesk.AutoCAD.DatabaseServices; using Autodesk.AutoCAD.Geometry;
foreach (var f in System.Environment.GetEnvironmentVariable("ETI_DWGS").Split('|')) {
  var db = new Database(true, true); var tr = db.TransactionManager.StartTransaction();
  var bt = (BlockTable)tr.GetObject(db.BlockTableId, OpenMode.ForRead);
  if (f.EndsWith(".dwt")) {
    var lt = (LayerTable)tr.GetObject(db.LayerTableId, OpenMode.ForWrite);
    foreach (var n in new[] { "SSYM_AXES", "SSYM_COTE", "SSYM_MARQUES", "SSYM_REFPOINTS", "SSYM_TEXTE" }) { var l = new LayerTableRecord { Name = n }; lt.Add(l); tr.AddNewlyCreatedDBObject(l, true); }
  } else {
    var ms = (BlockTableRecord)tr.GetObject(bt[BlockTableRecord.ModelSpace], OpenMode.ForWrite);
    var tags = new[] { "CVS", "GENRE", "REFERENCE" };
    for (int i = 0; i < tags.Length; i++) {
      var a = new AttributeDefinition(new Point3d(0, -4 * i, 0), "", tags[i], tags[i], ObjectId.Null) { Height = 2.5 };
      ms.AppendEntity(a); tr.AddNewlyCreatedDBObject(a, true);
    }
  }
  tr.Commit(); tr.Dispose(); db.SaveAs(f, DwgVersion.Current);
}
ETICS
  ETI_DWGS="$PER/SSPERHETI.dwg|$PER/SSPERVETI.dwg|$ROOT/SSymbole.dwt|bin/SSymbole.dwt" csharp -r:bin/AcStandIn.dll "$ETI_SCRIPT" >/dev/null
  rm -f "$ETI_SCRIPT"
  echo "made   $PER/SSPERHETI.dwg, SSPERVETI.dwg, $ROOT/SSymbole.dwt (also bin/)"
fi
# The radiator (015) and underfloor-heating loop (021) modules' drawings in the support folder, in their plainest
# form in the CAD stand-in's format: SSDYNSYM_RAD.dwg with the dynamic radiator block SSDYNSYMRAD (a rectangle, the
# dynamic properties and the attributes SSRADIATEUR sets), and the loop label SSEtiChSol_Standard.dwg (attributes
# named after the loop's properties, filled by SSCHBWSOL and SSCHSOLETI).
if [ -e bin/AcStandIn.dll ] && [ ! -e "$ROOT/SSDYNSYM_RAD.dwg" ]; then
  CH_SCRIPT="$(mktemp --suffix=.cs)"
  cat > "$CH_SCRIPT" <<'CHCS'
using Autodesk.AutoCAD.DatabaseServices; using Autodesk.AutoCAD.Geometry;
var root = System.Environment.GetEnvironmentVariable("CH_ROOT");
foreach (var rad in new[] { true, false }) {
  var db = new Database(true, true); var tr = db.TransactionManager.StartTransaction();
  var bt = (BlockTable)tr.GetObject(db.BlockTableId, OpenMode.ForWrite);
  BlockTableRecord owner;
  if (rad) { owner = new BlockTableRecord { Name = "SSDYNSYMRAD", Units = UnitsValue.Millimeters }; bt.Add(owner); tr.AddNewlyCreatedDBObject(owner, true); }
  else owner = (BlockTableRecord)tr.GetObject(bt[BlockTableRecord.ModelSpace], OpenMode.ForWrite);
  var pl = new Polyline(); var corners = rad ? new[] { 0.0, 0, 500, 0, 500, 47, 0, 47 } : new[] { 0.0, 0, 60, 0, 60, 25, 0, 25 };
  for (int i = 0; i < 4; i++) pl.AddVertexAt(i, new Point2d(corners[2 * i], corners[2 * i + 1]), 0, 0, 0);
  pl.Closed = true; owner.AppendEntity(pl); tr.AddNewlyCreatedDBObject(pl, true);
  if (rad) foreach (var p in new[] { "LONGUEUR=500", "PROFONDEUR=47", "DMUR=30", "RACCORDEMENT=Aucun" }) {
    var d = new BlockPropertyDefinition { PropertyName = p.Split('=')[0], DefaultValue = p.Split('=')[1], PropertyTypeCode = (short)(p.StartsWith("RACC") ? 0 : 1), UnitsType = DynamicBlockReferencePropertyUnitsType.Distance };
    owner.AppendEntity(d); tr.AddNewlyCreatedDBObject(d, true);
  }
  var tags = rad ? new[] { "DESIGNATION", "DIMENSION" } : new[] { "NOBOUCLE", "LTOTALE", "DIEXT" };
  for (int i = 0; i < tags.Length; i++) {
    var a = new AttributeDefinition(new Point3d(2, 5 + 7 * i, 0), "", tags[i], tags[i], ObjectId.Null) { Height = 5 };
    owner.AppendEntity(a); tr.AddNewlyCreatedDBObject(a, true);
  }
  tr.Commit(); tr.Dispose(); db.SaveAs(System.IO.Path.Combine(root, rad ? "SSDYNSYM_RAD.dwg" : "SSEtiChSol_Standard.dwg"), DwgVersion.Current);
}
CHCS
  CH_ROOT="$ROOT" csharp -r:bin/AcStandIn.dll "$CH_SCRIPT" >/dev/null
  rm -f "$CH_SCRIPT"
  echo "made   $ROOT/SSDYNSYM_RAD.dwg, SSEtiChSol_Standard.dwg"
fi
# The menus of the PE drainage module (014: group SSCVSEUNET, loaded from the application folder at its start and
# from the support folder by SSEUMENU) and of licence type 4 (029: group SSDwgCleanTools in the support folder),
# in the host stand-in's customization format: the group, its popup and a toolbar with commands of the module.
for CUIX in "$ROOT/SSCVSEUNET.cuix" bin/SSCVSEUNET.cuix; do [ -e "$CUIX" ] || cat > "$CUIX" <<'CUIX'
<CustomizationSection MenuGroup="SSCVSEUNET">
  <PopMenu Name="SSCVSEUNET">
    <MenuItem Name="Insérer un tuyau PE" Macro="^C^CSSINSTPE " />
    <MenuItem Name="Insérer des tuyaux PE" Macro="^C^CSSINSTPEAUTO " />
    <MenuItem Name="Soudure" Macro="^C^CSSOUDURE " />
    <MenuItem Name="Etiquette" Macro="^C^CSSINSERTEUETI " />
    <MenuItem Name="Liste des tuyaux" Macro="^C^CSSGETLSTPRTPE " />
    <MenuItem Name="Tables des tuyaux" Macro="^C^CSSOPTPRTPE " />
    <MenuItem Name="Options eaux usées" Macro="^C^CSSOPTEUTPE " />
    <MenuItem Name="Recharger le menu" Macro="^C^CSSEUMENU " />
  </PopMenu>
  <Toolbar Name="SSCVSEUNET"><Button Name="Insérer un tuyau PE" Macro="^C^CSSINSTPE " /><Button Name="Soudure" Macro="^C^CSSOUDURE " /></Toolbar>
</CustomizationSection>
CUIX
done
[ -e "$ROOT/SSDwgCleanTools.cuix" ] || cat > "$ROOT/SSDwgCleanTools.cuix" <<'CUIX'
<CustomizationSection MenuGroup="SSDwgCleanTools">
  <PopMenu Name="SSDwgCleanTools">
    <MenuItem Name="Nettoyer le dessin" Macro="^C^CSSDWGCLEANER " />
    <MenuItem Name="Nettoyer les textes" Macro="^C^CSSTEXTCLEANER " />
    <MenuItem Name="Nettoyer les couleurs" Macro="^C^CSSCOLORCLEANER " />
    <MenuItem Name="Purger le dessin" Macro="^C^CSSPURGEDOC " />
    <MenuItem Name="Purger les calques" Macro="^C^CSSPURGELAYERS " />
    <MenuItem Name="Nettoyer un symbole" Macro="^C^CSSYMCLEANER " />
    <MenuItem Name="Recharger le menu" Macro="^C^CSSMENU " />
  </PopMenu>
  <Toolbar Name="SSDwgCleanTools"><Button Name="Nettoyer le dessin" Macro="^C^CSSDWGCLEANER " /><Button Name="Purger le dessin" Macro="^C^CSSPURGEDOC " /></Toolbar>
</CustomizationSection>
CUIX
# The diameter symbols of 033's SSDI and SSDI_0..5 in the support folder, SSDI0.dwg..SSDI5.dwg, in the CAD stand-in's
# format: each a circle of unit diameter in model space (the typed diameter is the insertion scale).
if [ -e bin/AcStandIn.dll ] && [ ! -e "$ROOT/SSDI5.dwg" ]; then
  for I in 0 1 2 3 4 5; do
    SYM_DWG="$ROOT/SSDI$I.dwg" csharp -r:bin/AcStandIn.dll -e '
var db = new Autodesk.AutoCAD.DatabaseServices.Database(true, true);
var tr = db.TransactionManager.StartTransaction();
var bt = (Autodesk.AutoCAD.DatabaseServices.BlockTable)tr.GetObject(db.BlockTableId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead);
var ms = (Autodesk.AutoCAD.DatabaseServices.BlockTableRecord)tr.GetObject(bt[Autodesk.AutoCAD.DatabaseServices.BlockTableRecord.ModelSpace], Autodesk.AutoCAD.DatabaseServices.OpenMode.ForWrite);
var c = new Autodesk.AutoCAD.DatabaseServices.Circle(Autodesk.AutoCAD.Geometry.Point3d.Origin, Autodesk.AutoCAD.Geometry.Vector3d.ZAxis, 0.5);
ms.AppendEntity(c); tr.AddNewlyCreatedDBObject(c, true); tr.Commit(); tr.Dispose();
db.SaveAs(System.Environment.GetEnvironmentVariable("SYM_DWG"), Autodesk.AutoCAD.DatabaseServices.DwgVersion.Current);' >/dev/null
  done
  echo "made   $ROOT/SSDI0.dwg .. SSDI5.dwg"
fi
echo "registry: HKCU\\SOFTWARE\\SELRILIN\\SELREVEL\\SSAPPLICATION points at $ROOT"
