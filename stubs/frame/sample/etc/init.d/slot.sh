#!/bin/sh
# Starts the slot services at boot.
#routed_start
#ppp_2way_start
menu2 &
