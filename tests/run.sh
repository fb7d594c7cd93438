#!/usr/bin/env bash
# Builds and runs the tests under Mono, in a virtual display with a window manager (minimising
# needs one), against a fresh registry folder seeded from stubs/.
set -euo pipefail
cd "$(dirname "$0")/.."
MONO_REGISTRY_PATH=$(mktemp -d)
export MONO_REGISTRY_PATH
cp -r stubs/registry/. "$MONO_REGISTRY_PATH"
xvfb-run -a -s '-screen 0 1280x1024x24' sh -c "openbox & dotnet test tests $*"
