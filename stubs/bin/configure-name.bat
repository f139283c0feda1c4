#!/bin/sh
# Stand-in for configure-name.bat (netsh wlan set hostednetwork ssid=%1): keeps the ssid
. "$(dirname "$0")/hostednetwork.sh"
set_state ssid "$1"
