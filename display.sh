#!/bin/bash
# Runs a command on an X display: the one in DISPLAY, else a new Xvfb for the command's lifetime.
# F16, which WjDataGrid sends, is bound first: Xvfb's keymap lacks it and Mono reads it at start.
if [ -z "$DISPLAY" ]; then
  exec xvfb-run -a -s "-screen 0 1024x768x24 -noreset" "$0" "$@"
fi
xmodmap -e "keycode 194 = F16"
exec "$@"
