#!/usr/bin/env bash
# Lays out the stand-ins for the device's drives: "/Flash Disk" for its flash disk and "/USB Storage" for its USB drive
# (under MONO_IOMAP=all the code's "\Flash Disk\..." paths map there). The code spells the same folder "Ciras3" and
# "CIRAS3", so CIRAS3 is a link to Ciras3 (files a run left in a real CIRAS3 folder are moved into Ciras3 first).
for d in "/Flash Disk" "/USB Storage"; do
  mkdir -p "$d/Ciras3/Data" "$d/Ciras3/Settings" "$d/Ciras3/Response" "$d/Ciras3/Firmware"
  if [ -d "$d/CIRAS3" ] && [ ! -L "$d/CIRAS3" ]; then
    cp -rn "$d/CIRAS3/." "$d/Ciras3/" && rm -rf "$d/CIRAS3"
  fi
  [ -e "$d/CIRAS3" ] || ln -s Ciras3 "$d/CIRAS3"
done
# The settings files shipped with the program (an application per file in SettingsDlg), where missing.
cp -n "$(dirname "$0")/../001_Ciras3LCS/src/Settings/"*.xml "/Flash Disk/Ciras3/Settings/"
