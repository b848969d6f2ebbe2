#!/usr/bin/env bash
# Builds the library and its tests, then runs the tests under Mono; exits non-zero on a failure.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/mxcomevsanotimbrado.Tests.vbproj -c Release -nologo -v quiet
cd tests/bin/Release/net48
# One AppDomain: Mono can hang at exit while it unloads a second one.
mono xunit.console.exe mxcomevsanotimbrado.Tests.dll -noshadow -appdomains denied
