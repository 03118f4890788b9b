#!/usr/bin/env bash
# Builds every part of the suite with its stand-ins, then runs the tests (under Xvfb when there is no DISPLAY).
set -eu
cd "$(dirname "$0")"
dotnet build tests/Tests.vbproj -nologo -v q
export MONO_IOMAP=all
# The forms' Microsoft Sans Serif drawn as Liberation Sans, at the size they were designed for.
export FONTCONFIG_FILE="$PWD/fonts.conf"
runner=$(ls ~/.nuget/packages/nunit.consolerunner/3.22.0/tools/nunit3-console.exe)
if [ -z "${DISPLAY:-}" ]; then x=xvfb-run\ -a; else x=; fi
rm -f TestResult.xml
$x mono "$runner" tests/bin/Debug/net48/Tests.dll --inprocess
# A crash of the runtime can end the run without a failing exit code: the results must say Passed.
grep -q '<test-run [^>]*result="Passed"' TestResult.xml
