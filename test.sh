#!/usr/bin/env bash
# Builds the solution, serves both sample sites with serve.sh, waits until they answer, runs the
# tests against them, then stops the servers it started. Exits with the tests' status.
set -u
root=$(cd "$(dirname "$0")" && pwd)
cd "$root"
dotnet build -nologo -v quiet || exit 1
logs=$(mktemp -d)
pids=()
trap 'kill "${pids[@]}" 2>/dev/null; wait; rm -rf "$logs"' EXIT

# serve FOLDER PORT: starts the site and waits until its default page answers.
serve() {
	./serve.sh "$1" "$2" > "$logs/$2.log" 2>&1 &
	pids+=($!)
	for i in $(seq 120); do
		curl -sf -o /dev/null --max-time 120 "http://127.0.0.1:$2/" && return 0
		sleep 1
	done
	echo "$1 does not answer on port $2:"
	cat "$logs/$2.log"
	exit 1
}

serve PageTemplateSample/src 8002
serve PageTemplateSamplevb/src 8003
export PAGETEMPLATESAMPLE_URL=http://127.0.0.1:8002
export PAGETEMPLATESAMPLEVB_URL=http://127.0.0.1:8003
dotnet test --no-build
