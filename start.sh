#!/usr/bin/env bash
# Starts UMSSetEnv with its stand-ins (../shared/HOST.md): builds it, lays out the host, runs it.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build 005_UMSSetEnv/src/UMSSetEnv.vbproj -v q -nologo
source 005_UMSSetEnv/setup.sh
cd "$RUN_DIR"
exe="$OLDPWD/005_UMSSetEnv/src/bin/Debug/net48/UMSSetEnv.exe"
if [ -n "${DISPLAY:-}" ]; then exec mono "$exe"; else exec xvfb-run -a mono "$exe"; fi
