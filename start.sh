#!/usr/bin/env bash
# Builds ObvaRel and the stand-in of its web service (stubs/), starts the stand-in on 127.0.0.1,
# points the program's serveurUrl setting at it, runs the program under Mono as on a French
# machine from run/ (which holds update.bat), and stops the stand-in when the program ends.
set -e
cd "$(dirname "$0")"
PORT=${PORT:-8765}
dotnet build src/ObvaRel.vbproj -o run/app -v q -nologo
dotnet build stubs/ServeurWeb/ServeurWeb.vbproj -o run/serveur -v q -nologo
cp stubs/update.bat run/
sed -i "s|<value>http[^<]*</value>|<value>http://127.0.0.1:$PORT/</value>|" run/app/ObvaRel.exe.config
mono run/serveur/ServeurWeb.exe "$PORT" run/acces.txt &
SERVEUR=$!
trap 'kill $SERVEUR' EXIT
sleep 1
cd run
LANG=fr_FR.UTF-8 MONO_IOMAP=all mono app/ObvaRel.exe
