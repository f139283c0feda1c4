@echo off
netsh wlan set hostednetwork key=%1
