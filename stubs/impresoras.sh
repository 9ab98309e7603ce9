#!/usr/bin/env bash
# Reemplazo de las impresoras de tickets: CUPS con cups-pdf (paquete printer-driver-cups-pdf).
# TICKETS es la impresora predeterminada (ticket del cliente, vale, boleta); IMPCOCINA e IMPHORNO
# las de produccion. Cada una deja sus PDF en ~/PDF/<impresora>/ (se leen con pdftotext).
set -eu
# lpstat -r termina con 0 tambien cuando dice "scheduler is not running": se mira lo que imprime.
corriendo() { LC_ALL=C lpstat -r 2>/dev/null | grep -q "scheduler is running"; }
if ! corriendo; then
  mkdir -p /run/cups
  cupsd
  for i in $(seq 50); do corriendo && break; sleep 0.2; done
fi
for p in TICKETS IMPCOCINA IMPHORNO; do
  echo "Out \${HOME}/PDF/$p" > /etc/cups/cups-pdf-$p.conf
  lpstat -v $p 2>/dev/null | grep -q "cups-pdf:/$p" || lpadmin -p $p -E -v cups-pdf:/$p -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
done
lpadmin -d TICKETS
