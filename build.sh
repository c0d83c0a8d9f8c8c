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
	export MONO_IOMAP=all MONO_DEBUG=no-gdb-backtrace TMPDIR=$(mktemp -d)
	trap 'rm -rf "$TMPDIR"' EXIT
	passed=0; failed=0; skipped=0; rc=0
	set +e
	# One process a test class, so that a crash in Mono's native code (as in libgdiplus's fonts) ends
	# one class's run, not all; a class whose process ends without its summary runs again, up to
	# three times in all.
	for class in $(grep -ho "^Public Class [A-Za-z]*Tests" tests/Belnorex.Tests/*.vb | awk '{print $3}'); do
		for attempt in 1 2 3; do
			xvfb-run -a -s "-screen 0 1280x1024x24" timeout -k 20 900 mono "$runner" "$out/Belnorex.Tests.dll" -noappdomain \
				-class "Belnorex.Tests.$class" -xml "$out/$class.xml" </dev/null >"$out/$class.txt" 2>&1
			code=$?
			# Test servers of a process that crashed are left behind (this run's alone: its own TMPDIR).
			pkill -f "BmsServer.exe --settings $TMPDIR/bmstest-"
			cat "$out/$class.txt"
			line=$(grep -E "Total: [0-9]+" "$out/$class.txt" | tail -n 1)
			[ -n "$line" ] && break
			echo "$class: the test process ended with code $code before its summary (attempt $attempt)"
		done
		if [ -z "$line" ]; then failed=$((failed + 1)); rc=1; continue; fi
		total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$line")
		f=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$line")
		e=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$line")
		sk=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$line")
		passed=$((passed + total - f - sk)); failed=$((failed + f + e)); skipped=$((skipped + sk))
		[ $((f + e)) -gt 0 ] && rc=1
	done
	echo "$passed passed, $failed failed, $skipped skipped"
	exit $rc
fi
