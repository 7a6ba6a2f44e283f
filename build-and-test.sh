#!/usr/bin/env bash
# Builds every project of Enterprise.sln and runs the tests under Mono, one test project at a time (several of them
# write beside the test host); ends with the test runner's summary.
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build Enterprise.sln -nologo -v q -clp:ErrorsOnly
xvfb-run -a -s "-screen 0 1920x1080x24" dotnet test Enterprise.sln --no-build -nologo -v q -m:1
