#!/usr/bin/env bash
# Builds every part and runs all the tests (forms need a display: Xvfb); the program's tests run
# on the host that 005_UMSSetEnv/setup.sh lays out.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build All.slnx -v q -nologo
source 005_UMSSetEnv/setup.sh
xvfb-run -a dotnet test All.slnx --no-build
