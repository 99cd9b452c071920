#!/usr/bin/env bash
# Builds the whole solution, then runs every test project of the solution (under <part>/tests) under Mono and Xvfb.
# Prints the closing line "N passed, N failed"; exits non-zero when the build or a test fails.
set -uo pipefail
cd "$(dirname "$0")"
# One X server for the whole run (the forms need a display).
[ -n "${DISPLAY:-}" ] || exec xvfb-run -a -s "-screen 0 1280x1024x24" bash "$0" "$@"
export MONO_IOMAP=all
# Mono's file dialogs reopen the folder they last saw (kept in ~/.mono/mwf_config); when that
# folder is gone, as an earlier clone's is, Save shows a message that no test answers.
rm -f "$HOME/.mono/mwf_config"
dotnet build TalviVan.sln -nologo -v q -clp:ErrorsOnly || { echo "0 passed, 1 failed"; exit 1; }

runner=$(ls "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe 2>/dev/null | head -1)
passed=0; failed=0
mkdir -p TestResults
for proj in $(dotnet sln TalviVan.sln list | grep -E "/tests/.*\.(cs|vb)proj$" | sort); do
  name=$(basename "${proj%.*}")
  dll="$(dirname "$proj")/bin/Debug/net48/$name.dll"
  xml="TestResults/$name.xml"
  rm -f "$xml"
  (cd "$(dirname "$dll")" && mono "$runner" "$name.dll" -noshadow -noappdomain -parallel none -xml "$OLDPWD/$xml")
  if [ -f "$xml" ]; then
    p=$(grep -o '<assembly [^>]*' "$xml" | grep -o ' passed="[0-9]*"' | grep -o '[0-9]*' | head -1)
    f=$(grep -o '<assembly [^>]*' "$xml" | grep -o ' failed="[0-9]*"' | grep -o '[0-9]*' | head -1)
    passed=$((passed + ${p:-0})); failed=$((failed + ${f:-0}))
  else
    echo "no results from $proj"; failed=$((failed + 1))
  fi
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
