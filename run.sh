#!/bin/bash
# Builds and tests or starts かんたん工事アルバムメーカー under Mono, with the SQL Server stand-in
# (stubs/sqlserver) on 127.0.0.1:1433 and, where there is no X display, Xvfb.
#   ./run.sh test    build and run the tests (they replace the rows of the stand-in's store)
#   ./run.sh start   build and start the program
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all LANG=C.UTF-8
mode=${1:-start}
[ "$mode" = test ] || [ "$mode" = start ] || { echo "usage: $0 test|start" >&2; exit 2; }

listening() { (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null; }
if ! listening; then
    mkdir -p .data
    store=.data/album.db
    [ "$mode" = test ] && store=$(mktemp -u /tmp/album-test-XXXXXX.db)
    python3 stubs/sqlserver/tds_server.py --db "$store" --schema src/DataSet1.sql &
    trap 'kill $! 2>/dev/null || true' EXIT
    for _ in $(seq 100); do listening && break; sleep 0.1; done
fi

# Form1 copies the cover text on Activated, which Mono raises only under a window manager.
if [ "$mode" = test ]; then
    run=(dotnet test tests/AlbumTests.vbproj)
else
    dotnet build src/part.vbproj
    run=(sh -c 'if command -v openbox >/dev/null; then openbox & fi; cd src/bin/Debug/net48 && mono かんたん工事アルバムメーカー.exe')
fi
if [ -z "${DISPLAY:-}" ]; then
    xvfb-run -a -s "-screen 0 1280x1024x24" "${run[@]}"
else
    "${run[@]}"
fi
