#!/usr/bin/env bash
# Builds every project; "./build.sh test" also runs the tests under Mono and Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
for p in stubs/DevExpress/Data/DevExpress.Data.vbproj stubs/DevExpress/Win/DevExpress.Win.vbproj \
         stubs/BmsServer/BmsServer.vbproj stubs/Other/Other.vbproj src/Belnorex.vbproj tests/Belnorex.Tests/Belnorex.Tests.vbproj; do
	dotnet build "$p" -nologo -v q -clp:ErrorsOnly
done
if [ "${1:-}" = "test" ]; then
	runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
	out=tests/Belnorex.Tests/bin/Debug
	export MONO_IOMAP=all
	set +e
	xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" "$out/Belnorex.Tests.dll" -noappdomain -xml "$out/results.xml" | tee "$out/results.txt"
	rc=${PIPESTATUS[0]}
	set -e
	line=$(grep -E "Total: [0-9]+" "$out/results.txt" | tail -n 1)
	total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$line")
	failed=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$line")
	errors=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$line")
	skipped=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$line")
	echo "$((total - failed - skipped)) passed, $((failed + errors)) failed, $skipped skipped"
	exit $rc
fi
