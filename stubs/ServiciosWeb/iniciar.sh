#!/usr/bin/env bash
# Starts the stand-in for the e-document service (OSE, http://127.0.0.1:8081) and the RUC/DNI
# lookup (https://localhost:8443): stubs/ServiciosWeb. Makes its CA and a certificate for
# localhost under /var/tmp/sellatec/ca and trusts the CA for Mono (cert-sync --user).
# Does nothing when both ports already accept. Log: /var/tmp/sellatec/servicios-web.log
set -eu
cd "$(dirname "$0")"
VAR=/var/tmp/sellatec
CA=$VAR/ca
DLL=bin/Debug/net10.0/ServiciosWeb.dll
arriba() { (exec 3<>/dev/tcp/127.0.0.1/8081 && exec 4<>/dev/tcp/127.0.0.1/8443) 2>/dev/null; }
arriba && exit 0
mkdir -p $CA $VAR/facturador
if [ ! -f $CA/servidor.pem ]; then
  openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=SellaTec CA de prueba" \
    -keyout $CA/ca.key -out $CA/ca.pem 2>/dev/null
  openssl req -newkey rsa:2048 -nodes -subj "/CN=localhost" -keyout $CA/servidor.key -out $CA/servidor.csr 2>/dev/null
  openssl x509 -req -in $CA/servidor.csr -CA $CA/ca.pem -CAkey $CA/ca.key -CAcreateserial -days 3650 \
    -extfile <(printf 'subjectAltName=DNS:localhost\nextendedKeyUsage=serverAuth\n') -out $CA/servidor.pem 2>/dev/null
fi
cert-sync --user $CA/ca.pem >/dev/null
if [ ! -f $DLL ] || [ -n "$(find Program.vb ServiciosWeb.vbproj padron.json -newer $DLL)" ]; then
  dotnet build -nologo -v q . >$VAR/servicios-web-build.log
fi
nohup dotnet $DLL >>$VAR/servicios-web.log 2>&1 &
echo $! >$VAR/servicios-web.pid
for i in $(seq 60); do arriba && exit 0; sleep 0.5; done
echo "ServiciosWeb no arranco: ver $VAR/servicios-web.log" >&2
exit 1
