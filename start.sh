#!/usr/bin/env bash
# Starts the main program (053_Solar) under Xvfb and Mono in its working folder run/, first
# creating the database there from 053_Solar/src/Banco (schema.sql, then dados.sql) where none
# exists. Build first: dotnet build Solar.sln
set -eu
cd "$(dirname "$0")"
export MONO_IOMAP=all
mkdir -p run/Dados run/LOG
if [ ! -s run/Dados/SOLAR.MDB ]; then
  sqlite3 run/Dados/SOLAR.MDB < 053_Solar/src/Banco/schema.sql
  sqlite3 run/Dados/SOLAR.MDB < 053_Solar/src/Banco/dados.sql
fi
exe=053_Solar/src/bin/Debug/Solar.exe
if [ ! -f "$exe" ]; then
  echo "053_Solar is not in the build yet (see README): the database is ready in run/Dados/SOLAR.MDB" >&2
  exit 1
fi
cd run
exec xvfb-run -a mono "../$exe"
