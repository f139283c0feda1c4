@echo off
netsh wlan set hostednetwork mode=allow
