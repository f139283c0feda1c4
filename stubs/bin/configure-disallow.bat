#!/bin/sh
# Stand-in for configure-disallow.bat (netsh wlan set hostednetwork mode=disallow): disallows the hosted network
. "$(dirname "$0")/hostednetwork.sh"
set_state mode disallow
