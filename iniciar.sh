#!/usr/bin/env bash
# Starts the program against the SQL Server stand-in: bash iniciar.sh [faculty code, 795 if none].
# It needs a display (DISPLAY, or run it as: xvfb-run -a bash iniciar.sh).
set -euo pipefail
cd "$(dirname "$0")"
bash stubs/ServidorSQL/levantar.sh
dotnet build src -v q -nologo >/dev/null
export MONO_IOMAP=all
exec mono src/bin/Debug/net48/CalcularOrdenInscripcion.exe \
  "Server=127.0.0.1,${PUERTO_SQL:-14330};Database=inscripcion;User Id=sa;Password=x" "${1:-795}"
