#!/usr/bin/env bash
# The README's test command: builds the tests and runs them under Mono with xunit's console runner.
set -eo pipefail
cd "$(dirname "$0")"
export TORNENOR_SCHEMA="${TORNENOR_SCHEMA:-$(cd .. && pwd)/db/schema.sql}"
export MONO_IOMAP=all DISPLAY="${DISPLAY:-:99}"
dotnet build torneNor.Tests.vbproj -nologo -v q
runner=$(ls "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
set +e
mono "$runner" bin/Debug/net48/torneNor.Tests.dll -noappdomain -parallel none -noshadow | tee /tmp/xunit.out
rc=${PIPESTATUS[0]}
sed -nE 's/.*Total: ([0-9]+), Errors: ([0-9]+), Failed: ([0-9]+), Skipped: ([0-9]+).*/echo "tests: $((\1-\2-\3-\4)) passed, $((\2+\3)) failed"/p' /tmp/xunit.out | tail -1 | bash
exit $rc
