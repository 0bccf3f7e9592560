#!/usr/bin/env bash
# Builds every part and runs all the tests (forms need a display: Xvfb).
set -euo pipefail
cd "$(dirname "$0")"
xvfb-run -a dotnet test All.slnx
