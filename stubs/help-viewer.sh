#!/usr/bin/env bash
# Stand-in for the browser that Mono's Help.ShowHelp starts (MONO_HELP_VIEWER): it appends the
# address it is given to the log $HELP_LOG (help.log in the working folder when unset).
echo "$*" >> "${HELP_LOG:-help.log}"
