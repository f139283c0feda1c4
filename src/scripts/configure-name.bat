@echo off
netsh wlan set hostednetwork ssid=%1
