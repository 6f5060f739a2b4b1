#!/usr/bin/env bash
# Starts the program here: the SQL Server stand-in (if nothing listens on its port), the ODBC setup, Config.mdb beside TotalSystem.exe, then TotalSystem.exe under Mono. Builds nothing.
set -euo pipefail
REPO="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
PORT="${SQLSTANDIN_PORT:-14330}"
DATA="${SQLSTANDIN_DATA:-$REPO/run/data}"
CONF="${CONFIGURATION:-}"
if [ -z "$CONF" ]; then
  if [ -f "$REPO/bin/Release/TotalSystem.exe" ]; then CONF=Release; else CONF=Debug; fi
fi
BIN="$REPO/bin/$CONF"
[ -f "$BIN/TotalSystem.exe" ] || { echo "start.sh: $BIN/TotalSystem.exe not found; build first (dotnet build)" >&2; exit 1; }
mkdir -p "$REPO/run/odbc" "$DATA"

listening() { (exec 3<>"/dev/tcp/127.0.0.1/$PORT") 2>/dev/null; }
if ! listening; then
  DLL="$(ls "$REPO"/bin/*/SqlServer.dll "$REPO"/stubs/SqlServer/bin/*/SqlServer.dll "$REPO"/stubs/SqlServer/bin/*/*/SqlServer.dll 2>/dev/null | head -n1 || true)"
  [ -n "$DLL" ] || { echo "start.sh: stubs/SqlServer is not built" >&2; exit 1; }
  nohup dotnet "$DLL" --port "$PORT" --data "$DATA" >"$REPO/run/sqlserver.log" 2>&1 &
  for _ in $(seq 1 60); do listening && break; sleep 0.5; done
  listening || { echo "start.sh: SQL stand-in did not start, see run/sqlserver.log" >&2; exit 1; }
fi
# The TTAC statistics stand-in (003_ZenriRiaBiz's client calls it at TTACServiceAddress, default http://localhost:8733/).
TTAC="$(ls "$REPO"/stubs/TTAC/bin/*/TTAC.dll 2>/dev/null | head -n1 || true)"
if [ -n "$TTAC" ] && ! (exec 3<>"/dev/tcp/127.0.0.1/${TTAC_PORT:-8733}") 2>/dev/null; then
  nohup dotnet "$TTAC" "${TTAC_PORT:-8733}" >"$REPO/run/ttac.log" 2>&1 &
fi

ODBC="$REPO/run/odbc"
DRV="$(dirname "$(dpkg -L libsqliteodbc | grep '/libsqlite3odbc\.so$')")"
{
  printf '[SQLite3]\nDescription=SQLite3 ODBC Driver\nDriver=%s/libsqlite3odbc.so\n\n' "$DRV"
  sed "s|^Driver = |Driver = $DRV/|" "$REPO/stubs/SqlServer/odbcinst.ini"
} >"$ODBC/odbcinst.ini"
printf '[JMODBC]\nDriver=SQL Server\nServer=127.0.0.1\nPort=%s\nDatabase=misdb\nTDS_Version=7.3\n' "$PORT" >"$ODBC/odbc.ini"
export ODBCSYSINI="$ODBC" ODBCINI="$ODBC/odbc.ini" JMPUB_CONFIG_DRIVER="${JMPUB_CONFIG_DRIVER:-SQLite3}"
export FONTCONFIG_FILE="$REPO/stubs/fonts.conf"

rm -f "$BIN/Config.mdb"
sqlite3 "$BIN/Config.mdb" <"$REPO/Database/Config.sql"
sqlite3 "$BIN/Config.mdb" "UPDATE ConnectionInfo SET ConValue='127.0.0.1,$PORT' WHERE ConType='servername';"

cd "$BIN"
export MONO_IOMAP=all
if [ -z "${DISPLAY:-}" ]; then
  exec xvfb-run -a mono TotalSystem.exe "$@"
fi
exec mono TotalSystem.exe "$@"
