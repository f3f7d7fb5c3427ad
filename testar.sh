#!/bin/sh
# Builds the program, the stand-ins and the tests, and runs the tests under Mono and Xvfb (with a home
# folder of their own, so the registry settings they write stay apart from the user's). Every request
# of the program goes to the stand-in server on 127.0.0.1:$PORTA_TESTES (default 18089), which the tests
# that need it start.
set -eu
cd "$(dirname "$0")"
dotnet build tests/CatalogoPecas.Tests/CatalogoPecas.Tests.vbproj
RUNNER=$(find "$(dotnet nuget locals global-packages -l | sed 's/^[^:]*: *//')/xunit.runner.console/2.9.3/tools/net48" -name xunit.console.exe | head -1)
PORTA_TESTES=${PORTA_TESTES:-18089}
HOME_TESTES=$(mktemp -d)
trap 'rm -rf "$HOME_TESTES"' EXIT
HOME="$HOME_TESTES" LANG=pt_BR.UTF-8 MONO_IOMAP=all http_proxy=http://127.0.0.1:$PORTA_TESTES https_proxy=http://127.0.0.1:$PORTA_TESTES xvfb-run -a mono "$RUNNER" tests/CatalogoPecas.Tests/bin/Debug/net48/CatalogoPecas.Tests.dll
