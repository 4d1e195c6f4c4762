#!/usr/bin/env python3
"""Modem stand-in: stands in for the dial-up modem on a serial port.

It makes a pseudo-terminal, links it as COM<port> in FOLDER (Mono opens the port name "COM3"
relative to the current folder), answers every command line ended by CR with "\\r\\nOK\\r\\n" and
appends every command line to TRANSCRIPT. It runs until it is stopped.

Usage: modem.py FOLDER PORT TRANSCRIPT
"""
import os
import pty
import signal
import sys
import tty

folder, port, transcript = sys.argv[1:4]
master, slave = pty.openpty()
tty.setraw(slave)
link = os.path.join(folder, "COM" + port)
if os.path.lexists(link):
    os.remove(link)
os.symlink(os.ttyname(slave), link)
signal.signal(signal.SIGTERM, lambda *args: sys.exit(0))

line = b""
try:
    while True:
        line += os.read(master, 256)
        while b"\r" in line:
            command, line = line.split(b"\r", 1)
            command = command.strip().decode("ascii", "replace")
            if command:
                with open(transcript, "a") as f:
                    f.write(command + "\n")
                os.write(master, b"\r\nOK\r\n")
finally:
    os.remove(link)
