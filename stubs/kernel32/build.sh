#!/bin/sh
# Builds the KERNEL32 stand-in (libKERNEL32.so) beside this script; SelvoNix.vbproj copies it to
# the program's output folder (and so to the test output). Run before dotnet build.
set -e
cd "$(dirname "$0")"
cc -shared -fPIC -O2 -o libKERNEL32.so kernel32.c
