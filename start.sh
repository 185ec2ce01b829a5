#!/bin/sh
# Starts Word List Manager under Mono on the current display, with the host stand-ins of stubs/.
# WLM_HOME (default ~/.wordlistmanager) holds the host folder and the registry file: on first
# start the sample host folder is copied there, and the registry file is written so that the
# PATH value of the host's App Paths key points into that copy. Emptying the registry file
# stands for the host not being installed.
here=$(cd "$(dirname "$0")" && pwd)
WLM_HOME=${WLM_HOME:-$HOME/.wordlistmanager}
[ -d "$WLM_HOME/host" ] || { mkdir -p "$WLM_HOME" && cp -r "$here/stubs/host" "$WLM_HOME/host"; } || exit 1
[ -f "$WLM_HOME/registry.reg" ] || printf '%s\n' \
  '[HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Microsoft\Windows\CurrentVersion\App Paths\fstutor.exe]' \
  "\"PATH\"=\"$WLM_HOME/host/fstutor.exe\"" > "$WLM_HOME/registry.reg" || exit 1
make -s -C "$here/stubs" || exit 1
WLM_REGISTRY=$WLM_HOME/registry.reg MONO_IOMAP=all LD_LIBRARY_PATH=$here/stubs/bin${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH} \
  exec mono "$here/src/bin/Debug/net48/WordListManager.exe" "$@"
