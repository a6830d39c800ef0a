#!/usr/bin/env bash
# Builds the program, serves the stub site (stubs/site) on 127.0.0.1:8080 and runs the program.
# The site stops when the program ends.
cd "$(dirname "$0")" || exit 1
dotnet build src/solveno.vbproj -nologo -v q || exit 1
python3 -m http.server 8080 --bind 127.0.0.1 --directory stubs/site > /dev/null 2>&1 &
site=$!
trap 'kill $site' EXIT
sleep 1
MONO_IOMAP=all mono src/bin/Debug/net48/solveno.exe
