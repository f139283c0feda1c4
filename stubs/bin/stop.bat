#!/bin/sh
# Stand-in for stop.bat (netsh wlan stop hostednetwork): marks the hosted network stopped
. "$(dirname "$0")/hostednetwork.sh"
set_state status stopped
