#!/usr/bin/env bash
# Builds src/, stubs/, example/ and tests/, then runs the tests under Mono inside xvfb-run
# against databases made afresh from src/db. Ends with "N passed, N failed".
set -e
cd "$(dirname "$0")/.."
bash src/db/up.sh fresh
dotnet build tests/fentaDex.Tests.vbproj -nologo -v q -clp:ErrorsOnly
pkgs=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
export MONO_IOMAP=all
rm -f tests/bin/TestResult.xml
xvfb-run -a -s "-screen 0 1600x1000x24" mono "$pkgs/nunit.consolerunner/3.16.3/tools/nunit3-console.exe" \
  tests/bin/Debug/net48/fentaDex.Tests.dll --result=tests/bin/TestResult.xml --noheader "$@" || true
passed=$(grep -o '<test-run [^>]*' tests/bin/TestResult.xml | grep -o ' passed="[0-9]*"' | grep -o '[0-9]*' || true)
failed=$(grep -o '<test-run [^>]*' tests/bin/TestResult.xml | grep -o ' failed="[0-9]*"' | grep -o '[0-9]*' || true)
echo "${passed:-0} passed, ${failed:-1} failed"
[ "${failed:-1}" = 0 ]
