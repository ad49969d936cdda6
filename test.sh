#!/usr/bin/env bash
# Builds the three parts, the stand-ins in stubs/ and the tests, then runs the tests under Mono.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build LanraTro.slnx -nologo -v q -clp:NoSummary
# MariaDB and the SQL Server stand-in, with a fresh test database (tests/SqlServerTests.vb).
bash stubs/SqlServer/start.sh --database LanraTroTest --reload
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
export MONO_IOMAP=all
mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" tests/bin/Debug/net48/LanraTro.Tests.dll
