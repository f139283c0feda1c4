#!/bin/sh
# Stand-in for start.bat (netsh wlan start hostednetwork): marks the hosted network started
. "$(dirname "$0")/hostednetwork.sh"
set_state status started
