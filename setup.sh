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
make_db "$ROOT/Data/SELREVEL.accdb" "$SQL/SELREVEL.sql"
make_db "$ROOT/SSDBCAT.mdg" "$SQL/SSDBCAT.sql"
make_db "$ROOT/Catalogues/2025/SSCVSE.accdb" "$SQL/SSDBCAT.sql" "$SQL/SSCVSE.sql"

SELREVEL_ROOT="$ROOT" csharp -e '
var root = System.Environment.GetEnvironmentVariable("SELREVEL_ROOT");
var cn = "Provider=Microsoft.ACE.OLEDB.12.0;Password=;User ID=Admin;Data Source=";
var k = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(@"SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION");
k.SetValue("AppSupportLocal", root);
k.SetValue("DataDir", root + "/Data");
k.SetValue("CatalogueDir", root + "/Catalogues/2025");
k.SetValue("OledbProvider", "Microsoft.ACE.OLEDB.12.0");
k.SetValue("OleDbDataConnectionString", cn + root + "/Data/SELREVEL.accdb");
k.SetValue("OleDbCatalogueConnectionString", cn + root + "/Catalogues/2025/SSCVSE.accdb");
k.Close();'
echo "registry: HKCU\\SOFTWARE\\SELRILIN\\SELREVEL\\SSAPPLICATION points at $ROOT"
