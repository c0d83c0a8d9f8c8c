#!/usr/bin/env bash
# Starts the BMS server stand-in (unless it is running already) and then the client.
# Without a display the client runs under xvfb-run. The user logs in to localhost:8443.
set -euo pipefail
cd "$(dirname "$0")"
bin=stubs/BmsServer/bin/Debug
export MONO_IOMAP=all
if ! (exec 3<>/dev/tcp/127.0.0.1/8080) 2>/dev/null; then
	mono "$bin/BmsServer.exe" >> "$bin/server-console.log" 2>&1 &
	for _ in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/8080) 2>/dev/null && break; sleep 0.2; done
fi
# The server makes a self-signed certificate at its first start; Mono must trust it. cert-sync
# replaces the user's store, so the system's authorities go in with it.
if [ "$bin/data/server-cert.pem" -nt "$bin/data/trusted.pem" ]; then
	cat /etc/ssl/certs/ca-certificates.crt "$bin/data/server-cert.pem" > "$bin/data/trusted.pem"
	cert-sync --quiet --user "$bin/data/trusted.pem"
fi
client=src/bin/Debug/Belnorex.exe
if [ -n "${DISPLAY:-}" ]; then exec mono "$client" "$@"; else exec xvfb-run -a -s "-screen 0 1280x1024x24" mono "$client" "$@"; fi
