#!/usr/bin/env bash
# Stand-in for a USB stick plugged into the machine: a small ext2 file system in an image file, mounted
# through a loop device at /media/NAME, where Linux mounts removable media (needs root). DriveInfo.vb
# beside this file makes a drive mounted there Removable, as Windows reports a stick.
#   usb-drive.sh plug NAME     the stick NAME (4 MB, labelled NAME) appears at /media/NAME
#   usb-drive.sh unplug NAME   it is unmounted and its image removed
set -eu
PATH=$PATH:/usr/sbin:/sbin
SUDO=""; [ "$(id -u)" = 0 ] || SUDO=sudo
image=/tmp/usb-drive-$2.img
case $1 in
  plug) truncate -s 4M "$image"; mkfs.ext2 -q -F -L "$2" "$image"; $SUDO mkdir -p "/media/$2"
        $SUDO mount -o loop "$image" "/media/$2"; $SUDO chown "$(id -u):$(id -g)" "/media/$2" ;;
  unplug) $SUDO umount -d "/media/$2"; $SUDO rmdir "/media/$2"; rm -f "$image" ;;
esac
