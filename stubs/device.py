#!/usr/bin/env python3
"""Stand-in for the display device on the network (README, "Stand-ins").

It answers the query command, sent as one UDP datagram to port 13023 of this machine, with one
line in the form DeviceInfo.ToString writes: "$PRM,identifier,description,category,json". The
identifier is the board's port name and the description is the one given, both from the
arguments. It answers nothing else.

Usage: stubs/device.py PORT_NAME DESCRIPTION [COMMAND]   (COMMAND defaults to PRN)
"""
import json
import socket
import sys

port_name, description = sys.argv[1], sys.argv[2]
command = sys.argv[3] if len(sys.argv) > 3 else "PRN"
answer = "$PRM,%s,%s,board,%s" % (port_name, description, json.dumps({"port": port_name}))

sock = socket.socket(socket.AF_INET, socket.SOCK_DGRAM)
sock.bind(("127.0.0.1", 13023))
while True:
    data, sender = sock.recvfrom(2048)
    if data.decode("ascii", "replace").strip() == command:
        sock.sendto(answer.encode("utf-8"), sender)
