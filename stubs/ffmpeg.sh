#!/bin/sh
# Stand-in for c:\ffmpeg\ffmpeg.exe, installed as /ffmpeg/ffmpeg.exe (where Mono runs that path):
# turns "\" into "/" in each argument, as Form1 joins paths the Windows way, and hands the
# arguments on to Debian's ffmpeg.
for arg do
    shift
    set -- "$@" "$(printf '%s' "$arg" | tr '\\' /)"
done
exec ffmpeg "$@"
