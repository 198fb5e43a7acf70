# Sourced by start.sh and tests/run.sh, from the project's root. Builds the stand-ins and lays out
# what Block Bad needs under Mono, outside the tracked files, in $BB_VAR (default ./var):
#  - a Windows folder, $BB_VAR/windows, with system32/drivers/etc and a plain hosts file if it is
#    missing; Mono's file registry ($BB_VAR/registry) gives it as SystemRoot;
#  - the update-server stand-in on 127.0.0.1:$BB_PORT, serving $BB_FILES (default stubs/files)
#    and writing mail to $BB_VAR/mailbox.txt, as http_proxy; it stops when the shell exits;
#  - the browser-engine stand-in (mono-webkit), and Xvfb when DISPLAY is not set.
for p in stubs/UpdateServer stubs/MonoWebKit; do dotnet build -nologo -v q "$p"; done
BB_VAR=${BB_VAR:-$PWD/var}
BB_PORT=${BB_PORT:-8642}
export BB_WINDOWS=$BB_VAR/windows BB_FILES=${BB_FILES:-$PWD/stubs/files} BB_MAILBOX=$BB_VAR/mailbox.txt
key="$BB_VAR/registry/LocalMachine/software/microsoft/windows nt/currentversion"
mkdir -p "$key" "$BB_WINDOWS/system32/drivers/etc"
echo "<values><value name=\"SystemRoot\" type=\"string\">$BB_WINDOWS</value></values>" > "$key/values.xml"
[ -f "$BB_WINDOWS/system32/drivers/etc/hosts" ] || printf '127.0.0.1  localhost\n' > "$BB_WINDOWS/system32/drivers/etc/hosts"

export MONO_REGISTRY_PATH=$BB_VAR/registry MONO_IOMAP=all MONO_BROWSER_ENGINE=webkit
export MONO_PATH=$PWD/stubs/MonoWebKit/bin/Debug/net48 http_proxy=http://127.0.0.1:$BB_PORT
mono stubs/UpdateServer/bin/Debug/net48/UpdateServer.exe "$BB_PORT" "$BB_FILES" "$BB_MAILBOX" &
BB_PIDS=$!
if [ -z "$DISPLAY" ]; then
  Xvfb -displayfd 1 -nolisten tcp > "$BB_VAR/display" 2>/dev/null &
  BB_PIDS="$BB_PIDS $!"
  until [ -s "$BB_VAR/display" ] || ! kill -0 $! 2>/dev/null; do sleep 0.2; done
  export DISPLAY=:$(cat "$BB_VAR/display")
fi
trap 'kill $BB_PIDS 2>/dev/null' EXIT
sleep 2
