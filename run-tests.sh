#!/usr/bin/env bash
# Builds both parts and runs all their tests under Mono, with an Xvfb display for the windows.
# Needs the .NET SDK, Mono, xvfb-run and xauth; prints "N passed, N failed" last.
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build FilesLock/tests/FilesLock.Tests.vbproj -nologo -v q
dotnet build jaldebex/tests/jaldebex.Tests.csproj -nologo -v q
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: *//')
runner="$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
results=$(mktemp -d)
status=0
for tests in FilesLock/tests/bin/Debug/net48/FilesLock.Tests.dll jaldebex/tests/bin/Debug/net48/jaldebex.Tests.dll; do
  xvfb-run -a mono "$runner" "$tests" -noappdomain -parallel none -nologo -xml "$results/$(basename "$tests").xml" || status=1
done
cat "$results"/*.xml | awk '
  match($0, /<assembly [^>]*>/) {
    a = substr($0, RSTART, RLENGTH)
    n = split("passed failed errors", k, " ")
    for (i = 1; i <= n; i++) if (match(a, k[i] "=\"[0-9]+\"")) { v = substr(a, RSTART, RLENGTH); gsub(/[^0-9]/, "", v); c[k[i]] += v }
  }
  END { printf "%d passed, %d failed\n", c["passed"], c["failed"] + c["errors"] }'
rm -rf "$results"
exit $status
