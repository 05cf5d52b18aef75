#!/usr/bin/env bash
# Lays out the stand-ins for the device's drives: "/Flash Disk" for its flash disk and "/USB Storage" for its USB drive
# (under MONO_IOMAP=all the code's "\Flash Disk\..." paths map there). The code spells the same folder "Ciras3" and
# "CIRAS3", so CIRAS3 is a link to Ciras3.
for d in "/Flash Disk" "/USB Storage"; do
  mkdir -p "$d/Ciras3/Data" "$d/Ciras3/Settings" "$d/Ciras3/Response" "$d/Ciras3/Firmware"
  [ -e "$d/CIRAS3" ] || ln -s Ciras3 "$d/CIRAS3"
done
