@echo off
netsh wlan stop hostednetwork
