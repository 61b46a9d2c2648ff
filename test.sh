#!/usr/bin/env bash
# Builds and runs the tests (starts the services they need first).
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
[ -x ./services.sh ] && ./services.sh start
xvfb-run -a dotnet test BelteFen.slnx
