#!/usr/bin/env bash
# Stands in for Jw_cad: does its part of an external transformation (外部変形) and no more. It puts
# the sample jwc_temp.txt into the program's folder and the sample settings into Mono's registry
# store, starts the program there, and after it ends shows what it wrote to temp.txt.
# Usage: bash stubs/jwcad/run.sh [folder of Project1.exe]
set -e
here=$(cd "$(dirname "$0")" && pwd)
exe_dir=$(cd "${1:-$here/../../src/bin/Release/net48}" && pwd)
store="$HOME/.mono/registry/CurrentUser/software/jw_cad/jw_win"
mkdir -p "$store"
cp "$here/values.xml" "$store/values.xml"
cp "$here/jwc_temp.txt" "$exe_dir/jwc_temp.txt"
rm -f "$exe_dir/temp.txt"
cd "$exe_dir"
if [ -n "$DISPLAY" ]; then mono Project1.exe; else xvfb-run -a mono Project1.exe; fi
echo "== temp.txt =="
if [ -f temp.txt ]; then cat temp.txt; else echo "(none: the program drew nothing)"; fi
