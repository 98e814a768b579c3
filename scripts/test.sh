#!/bin/bash
# Builds the page, starts it on a fresh database and runs the tests against it, then stops it.
set -e
ROOT=$(cd "$(dirname "$0")/.." && pwd)
export RUN_DIR=${RUN_DIR:-$(mktemp -d)}
dotnet build "$ROOT/src/App.vbproj" -nologo -v q
trap '"$ROOT/scripts/start.sh" stop' EXIT
"$ROOT/scripts/start.sh"
dotnet test "$ROOT/tests/Tests.vbproj" -nologo
