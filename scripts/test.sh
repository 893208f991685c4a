#!/usr/bin/env bash
# Builds and starts the site (scripts/start.sh), runs the tests against it, then stops it.
set -euo pipefail
cd "$(dirname "$0")/.."
bash scripts/start.sh
trap 'bash scripts/stop.sh' EXIT
dotnet test tests/Tests.vbproj -nologo
