#!/usr/bin/env bash
# Starts one of the programs under Mono (under Xvfb where no DISPLAY is set), in the working folder $SOLAR_DIR (default
# /SOLAR). The code builds its file paths from the program's folder in capitals, and Mono on Linux
# tells capitals apart, so that folder's whole path is in capitals; the program's build output is
# copied there. The database $SOLAR_DIR/Dados/SOLAR.MDB is made from 053_Solar/src/Banco
# (schema.sql, then dados.sql) where none exists. Build first: dotnet build Solar.sln
#   ./start.sh                      the main program (053_Solar)
#   ./start.sh View.Monitor 'C:\Dados\SOLAR.MDB' 11222333000181
#   ./start.sh View.Libera /SOLAR/Dados/SOLAR.MDB 11222333000181 1
#   ./start.sh FecharSolar
#   ./start.sh ViewCOMANDA2018
set -eu
cd "$(dirname "$0")"
export MONO_IOMAP=all
dir=${SOLAR_DIR:-/SOLAR}
prog=${1:-Solar}
[ $# -gt 0 ] && shift
case "$prog" in
  Solar) bin=053_Solar/src/bin/Debug ;;
  View.Monitor) bin=005_ViewMonitor/src/bin/Debug ;;
  FecharSolar) bin=033_FecharSolar/src/bin/Debug ;;
  View.Libera) bin=016_ViewLibera/src/bin/Debug ;;
  ViewCOMANDA2018) bin=006_ViewCOMANDA2018/src/bin/Debug ;;
  *) echo "unknown program: $prog" >&2; exit 2 ;;
esac
mkdir -p "$dir/Dados" "$dir/LOG"
if [ ! -s "$dir/Dados/SOLAR.MDB" ]; then
  sqlite3 "$dir/Dados/SOLAR.MDB" < 053_Solar/src/Banco/schema.sql
  sqlite3 "$dir/Dados/SOLAR.MDB" < 053_Solar/src/Banco/dados.sql
fi
if [ ! -f "$bin/$prog.exe" ]; then
  echo "$prog is not built (053_Solar is not in the build yet, see README); the database is ready in $dir/Dados/SOLAR.MDB" >&2
  exit 1
fi
cp -r "$bin/." "$dir/"
cd "$dir"
if [ -n "${DISPLAY:-}" ]; then exec mono "./$prog.exe" "$@"; fi
exec xvfb-run -a mono "./$prog.exe" "$@"
