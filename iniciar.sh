#!/bin/sh
# Starts the program as its users run it, against the stand-in server of stubs/: builds it, installs the
# sample catalogue in the program folder (as the installer would), starts the stand-in on 127.0.0.1 and
# the program with http_proxy pointing at it, so every request stays on this machine. Without a display
# the program runs under xvfb-run (with openbox as window manager when it is installed). PORTA chooses
# the stand-in's port (default 8765), EMPRESA the sample distributor installed (default VALVAFEN;
# DIFERENCIAL asks for the second password).
set -eu
cd "$(dirname "$0")"
PORTA=${PORTA:-8765}
dotnet build stubs/Servidor/Servidor.vbproj
SERVIDOR=stubs/Servidor/bin/Debug/net48/Servidor.exe
PROGRAMA=src/bin/Debug/net48
LANG=pt_BR.UTF-8 mono "$SERVIDOR" publicar "$PROGRAMA" stubs/dados "${EMPRESA:-VALVAFEN}"
LANG=pt_BR.UTF-8 mono "$SERVIDOR" servir "$PORTA" &
PID_SERVIDOR=$!
trap 'kill $PID_SERVIDOR' EXIT
cd "$PROGRAMA"
export LANG=pt_BR.UTF-8 MONO_IOMAP=all http_proxy=http://127.0.0.1:$PORTA https_proxy=http://127.0.0.1:$PORTA
if [ -n "${DISPLAY:-}" ]; then
    mono CatalogoPecas.exe
else
    # A window manager (openbox, when installed) makes the windows active as on a desktop: the cart
    # window fills itself when it is activated.
    xvfb-run -a -s "-screen 0 1600x1000x24" sh -c 'if command -v openbox >/dev/null; then openbox & fi; exec mono CatalogoPecas.exe'
fi
