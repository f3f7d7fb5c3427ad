#!/bin/sh
# Builds the program, the stand-ins and the tests, and runs the tests under Mono and Xvfb (with a home
# folder of their own, so the registry settings they write stay apart from the user's).
set -eu
cd "$(dirname "$0")"
dotnet build tests/CatalogoPecas.Tests/CatalogoPecas.Tests.vbproj
RUNNER=$(find "$(dotnet nuget locals global-packages -l | sed 's/^[^:]*: *//')/xunit.runner.console/2.9.3/tools/net48" -name xunit.console.exe | head -1)
HOME_TESTES=$(mktemp -d)
trap 'rm -rf "$HOME_TESTES"' EXIT
HOME="$HOME_TESTES" LANG=pt_BR.UTF-8 MONO_IOMAP=all xvfb-run -a mono "$RUNNER" tests/CatalogoPecas.Tests/bin/Debug/net48/CatalogoPecas.Tests.dll
