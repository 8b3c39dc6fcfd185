#!/bin/sh
# Builds sotu and starts it under Mono from its build output, the folder that holds help.htm.
# The help menu runs "C:\Program Files\Internet Explorer\IEXPLORE.EXE "<folder>\help.htm"": Mono
# looks for a program named "C:\Program" on PATH and then opens it as "C:/Program", so a
# temporary folder on PATH holds the browser stand-in under both names.
set -e
root=$(cd "$(dirname "$0")" && pwd)
dotnet build "$root/src/sotu.vbproj" -nologo -v q
bin=$(mktemp -d)
trap 'rm -rf "$bin"' EXIT
mkdir "$bin/C:"
ln -s "$root/stubs/iexplore.sh" "$bin/C:\\Program"
ln -s "$root/stubs/iexplore.sh" "$bin/C:/Program"
cd "$root/src/bin/Debug/net48"
PATH="$bin:$PATH" MONO_IOMAP=all mono sotu.exe
