#!/bin/sh
# Installs the program into "$SYSTEMDRIVE/Program Files/..." (SYSTEMDRIVE is .drive/ here) and starts it from there.
cd "$(dirname "$0")"
export SYSTEMDRIVE="$PWD/.drive" MONO_IOMAP=all
dir="$SYSTEMDRIVE/Program Files/PrinoNo Innovations/Secret Agent XP"
dotnet build src -o "$dir" && exec mono "$dir/SecretAgentXP.exe"
