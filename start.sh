#!/usr/bin/env bash
# Builds the CRM sample, starts its private MariaDB (tools/db.sh) and runs the program under Mono.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src/SampleCRMApplication.vbproj -c Release -nologo
bash tools/db.sh "$(bash tools/db.sh --name)" .data/connections.txt
export CRM_CONNECTIONS_FILE=$PWD/.data/connections.txt MONO_IOMAP=all
exe=src/bin/Release/net48/SampleCRMApplication.exe
if [ -n "${DISPLAY:-}" ]; then exec mono "$exe" "$@"; fi
echo "start.sh: no DISPLAY, running under xvfb-run (the window is not visible)" >&2
exec xvfb-run -a mono "$exe" "$@"
