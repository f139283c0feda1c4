@echo off
netsh wlan start hostednetwork
