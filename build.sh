#!/bin/bash
# Builds the four programs, their stand-ins (stubs/) and the tests.
# Programs and stand-ins land in bin/, the tests in tests/bin/.
set -euo pipefail
cd "$(dirname "$0")"
if [ -f stubs/native/build.sh ]; then
  bash stubs/native/build.sh bin
  bash stubs/native/build.sh tests/bin
fi
dotnet build Vermoegensbilanz.sln -nologo -v q -clp:ErrorsOnly
