#!/usr/bin/env bash
# Builds both programs and runs every test, each in a Mono process of its own under one Xvfb, with
# the ReadMe stand-in up. Ends with "N passed, N failed" and fails when a build or a test fails.
set -u
cd "$(dirname "$0")"
[[ -n ${TEST_XVFB:-} ]] || TEST_XVFB=1 exec xvfb-run -a -s "-noreset -screen 0 1280x1024x24" bash test.sh
dotnet build GDEMU.slnx -v q -nologo || exit 1
bash stubs/readme-server/start.sh || exit 1
runner=${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe
passed=0 failed=0
for project in */tests; do
  assembly=$(ls "$project"/bin/Debug/net48/*.Tests.dll)
  for method in $(grep -hA1 '<Fact>' "$project"/*.vb | grep -oP '(?<=Public Sub )\w+'); do
    if MONO_IOMAP=all timeout 120 mono "$runner" "$assembly" -noappdomain -method "*.$method"; then
      passed=$((passed + 1))
    else
      failed=$((failed + 1))
    fi
  done
done
echo "$passed passed, $failed failed"
[[ $failed -eq 0 && $passed -gt 0 ]]
