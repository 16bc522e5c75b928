#!/bin/sh
# Installs the program into "$SYSTEMDRIVE/Program Files/..." (SYSTEMDRIVE is .drive/ here) and starts it from there;
# ProgramFiles is stubs/, where the browser stand-in lies.
cd "$(dirname "$0")"
export SYSTEMDRIVE="$PWD/.drive" ProgramFiles="$PWD/stubs" MONO_IOMAP=all
dir="$SYSTEMDRIVE/Program Files/PrinoNo Innovations/Secret Agent XP"
dotnet build src -o "$dir" && exec mono "$dir/SecretAgentXP.exe"
