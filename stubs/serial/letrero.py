#!/usr/bin/env python3
"""Stand-in for the LED sign on COM2: reads what the program writes to the other end of the
pseudo-terminal that the start makes for COM2, writes each message it receives, with its effect
and time, as a line of a log (run/letrero.log by default), and after the message's time answers
byte 85, as the sign does when it has shown it.

A message is byte 51, the text length + 52, effect + 48, time + 48, letter + 48, 48, then the
text in code page 437. The normal sequence is 0x35 0x30.

Use: python3 stubs/serial/letrero.py [other end of COM2] [log file]"""
import os
import select
import sys
import time

def atender(extremo, registro):
    fd = os.open(extremo, os.O_RDWR | os.O_NOCTTY)
    datos = b""
    respuesta = None
    with open(registro, "a", encoding="utf-8") as log:
        def anotar(linea):
            log.write(time.strftime("%H:%M:%S ") + linea + "\n")
            log.flush()
        anotar("Letrero listo")
        while True:
            espera = None if respuesta is None else max(0, respuesta - time.time())
            if select.select([fd], [], [], espera)[0]:
                datos += os.read(fd, 1024)
            elif respuesta is not None:
                os.write(fd, bytes([85]))
                respuesta = None
            while len(datos) >= 2:
                if datos[0] == 0x35 and datos[1] == 0x30:
                    anotar("Secuencia normal")
                    datos = datos[2:]
                elif datos[0] == 51:
                    largo = datos[1] - 52
                    if len(datos) < 6 + largo:
                        break
                    efecto, tiempo, letra = datos[2] - 48, datos[3] - 48, datos[4] - 48
                    texto = datos[6:6 + largo].decode("cp437")
                    anotar("Mensaje: efecto=%d tiempo=%d letra=%d texto=%s" % (efecto, tiempo, letra, texto))
                    respuesta = time.time() + tiempo
                    datos = datos[6 + largo:]
                else:
                    datos = datos[1:]

if __name__ == "__main__":
    raiz = os.path.dirname(os.path.dirname(os.path.dirname(os.path.abspath(__file__))))
    extremo = sys.argv[1] if len(sys.argv) > 1 else os.path.join(raiz, "run", "COM2.letrero")
    registro = sys.argv[2] if len(sys.argv) > 2 else os.path.join(raiz, "run", "letrero.log")
    atender(extremo, registro)
