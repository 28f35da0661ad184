#!/usr/bin/env bash
# Builds the program and its tests, brings up the SQL Server stand-in, and runs the tests under
# Mono and Xvfb with xunit's console runner.
set -euo pipefail
cd "$(dirname "$0")"
bash stubs/ServidorSQL/levantar.sh
dotnet build tests -v q -nologo
paquetes=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: *//')
export MONO_IOMAP=all
set +e
xvfb-run -a mono "$paquetes/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
  tests/bin/Debug/net48/CalcularOrdenInscripcion.Tests.dll -noshadow | tee /tmp/pruebas.log
resultado=${PIPESTATUS[0]}
set -e
read -r total errores fallidas omitidas < <(grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*, Skipped: [0-9]*' /tmp/pruebas.log | tr -dc '0-9 \n' | tr -s ' ')
echo "$((total - errores - fallidas - omitidas)) passed, $((errores + fallidas)) failed, $omitidas skipped"
exit "$resultado"
