#!/bin/sh
# Stand-in for the updater that FormMain's update button starts (update.bat, from the working
# directory): the real updater cannot be had here, so this one only says that it was asked for.
echo "update.bat : une mise à jour a été demandée ($(date '+%d/%m/%Y %H:%M:%S'))."
