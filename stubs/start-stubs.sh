# Sourced by test.sh and start.sh: starts the stand-in servers (stubs/SO2017Stubs) on 127.0.0.1:8417
# unless they already answer there, and stops them when the calling script ends.
if ! (echo > /dev/tcp/127.0.0.1/8417) 2>/dev/null; then
  mono "$(dirname "${BASH_SOURCE[0]}")/SO2017Stubs/bin/Debug/SO2017Stubs.exe" > /tmp/SO2017Stubs.log 2>&1 &
  stubs_pid=$!
  trap 'kill $stubs_pid 2>/dev/null' EXIT
  for i in $(seq 100); do (echo > /dev/tcp/127.0.0.1/8417) 2>/dev/null && break; sleep 0.1; done
fi
