#!/usr/bin/env python3
"""Stand-in for the industrial pulse sensor on COM1: sends N pulses to the other end of the
pseudo-terminal that the start makes for COM1, as the sensor would. Each pulse is a non-zero
5-byte frame followed by a zero frame, paced so that the program's reader sees each frame.

Use: python3 stubs/serial/sensor.py N [other end of COM1, by default run/COM1.sensor]"""
import os
import sys
import time

def enviar_pulsos(pulsos, extremo, pausa=0.15):
    fd = os.open(extremo, os.O_RDWR | os.O_NOCTTY)
    try:
        for _ in range(pulsos):
            os.write(fd, bytes([1] * 5))
            time.sleep(pausa)
            os.write(fd, bytes(5))
            time.sleep(pausa)
    finally:
        os.close(fd)

if __name__ == "__main__":
    raiz = os.path.dirname(os.path.dirname(os.path.dirname(os.path.abspath(__file__))))
    extremo = sys.argv[2] if len(sys.argv) > 2 else os.path.join(raiz, "run", "COM1.sensor")
    enviar_pulsos(int(sys.argv[1]), extremo)
    print("%s pulsos enviados a %s" % (sys.argv[1], extremo))
