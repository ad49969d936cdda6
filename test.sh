#!/usr/bin/env bash
# Builds the three parts, the stand-ins in stubs/ and the tests, then runs the tests under Mono.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build LanraTro.slnx -nologo -v q -clp:NoSummary
# MariaDB and the SQL Server stand-in, with a fresh test database (tests/SqlServerTests.vb).
# The program's own database LanraTro too (loaded when new): its backup names it (tests/SistemaTests.vb).
bash stubs/SqlServer/start.sh
bash stubs/SqlServer/start.sh --database "${LANRATRO_TEST_DB:-LanraTroTest}" --reload
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
export MONO_IOMAP=all
# The tests that open the program's forms need a screen: a virtual one (Xvfb). -noreset: by default
# Xvfb resets when its last client leaves (a VELNEVEX or openbox the tests start), and a connection
# made during the reset fails, which would leave the tests' own first one without a display.
export LANG=es_AR.UTF-8
xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" \
    mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" tests/bin/Debug/net48/LanraTro.Tests.dll "$@"
