#!/bin/sh
# Stand-in for configure-allow.bat (netsh wlan set hostednetwork mode=allow): allows the hosted network; as on Windows, this brings its connection into being
. "$(dirname "$0")/hostednetwork.sh"
set_state mode allow
[ -e connections.txt ] || echo "Wireless Network Connection 2" > connections.txt
