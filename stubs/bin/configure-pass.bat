#!/bin/sh
# Stand-in for configure-pass.bat (netsh wlan set hostednetwork key=%1): keeps the key
. "$(dirname "$0")/hostednetwork.sh"
set_state key "$1"
