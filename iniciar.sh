#!/usr/bin/env bash
# Starts the SQL Server stand-in (stubs/ServidorSQL) on the port of App.config's connection string with the
# sample data, then the program under Mono (under xvfb-run where there is no display); the stand-in stops
# when the program closes.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build -v q stubs/ServidorSQL/ServidorSQL.vbproj
dotnet build -v q src/EvaluacionDocente.vbproj
puerto=$(grep -oP '127\.0\.0\.1,\K[0-9]+' src/bin/Debug/net48/EvaluacionDocente.exe.config)
mono stubs/ServidorSQL/bin/Debug/net48/ServidorSQL.exe "$puerto" stubs/ServidorSQL/datos &
trap 'kill $!' EXIT
if [ -n "${DISPLAY:-}" ]; then
  mono src/bin/Debug/net48/EvaluacionDocente.exe
else
  xvfb-run -a mono src/bin/Debug/net48/EvaluacionDocente.exe
fi
