#!/usr/bin/env bash
# Starts everything as host/start.sh does, runs the tests against it and stops what it started.
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
bash "$root/host/start.sh"
trap 'bash "$root/host/stop.sh"' EXIT
dotnet test "$root/tests/Tests.vbproj"
