#!/usr/bin/env bash
# Builds every project of Enterprise.sln and runs the tests under Mono; ends with the test runner's summary.
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build Enterprise.sln -nologo -v q -clp:ErrorsOnly
xvfb-run -a -s "-screen 0 1280x1024x24" dotnet test Enterprise.sln --no-build -nologo -v q
