#!/usr/bin/env bash
# Arranca los servicios que reemplazan a los de fuera (ver README) y copia SellaTec.local.config junto al programa.
# Corre como root; un servicio que ya esta arriba no se toca (salvo el SQL si cambio, ver abajo).
# SELLATEC_DB_NUEVA=1 vuelve a crear la base BDSEBAS desde db/ (reinicia el servidor SQL).
# Registros en /var/tmp/sellatec/ (sqlserver.log, pg/postgres.log).
set -euo pipefail
REPO="$(cd "$(dirname "$0")/.." && pwd)"
VAR=/var/tmp/sellatec
mkdir -p "$VAR"

esperar_puerto() {  # puerto segundos
  for _ in $(seq "$2"); do
    (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null && return 0
    sleep 1
  done
  return 1
}

# --- PostgreSQL 15 (puerto 5433), base de datos del reemplazo de SQL Server ---
PGBIN=/usr/lib/postgresql/15/bin
PGDATA=$VAR/pgdata
if ! "$PGBIN/pg_isready" -q -h 127.0.0.1 -p 5433; then
  install -d -o postgres -g postgres "$VAR/pg"
  if [ ! -s "$PGDATA/PG_VERSION" ]; then
    install -d -o postgres -g postgres -m 700 "$PGDATA"
    su postgres -s /bin/sh -c "$PGBIN/initdb -D $PGDATA -U postgres -A trust -E UTF8 --locale=C.UTF-8" >/dev/null
    printf "port = 5433\nlisten_addresses = '127.0.0.1'\nunix_socket_directories = '%s'\n" "$VAR/pg" >> "$PGDATA/postgresql.conf"
  fi
  su postgres -s /bin/sh -c "$PGBIN/pg_ctl -D $PGDATA -l $VAR/pg/postgres.log -w start" >/dev/null
fi

# --- SQL Server (TDS en 127.0.0.1:1433): stubs/SqlServerStandIn sobre PostgreSQL ---
# Se reinicia si cambiaron db/*.sql o sus fuentes (la base se crea de nuevo cuando db/ cambia).
SQLDIR=$REPO/stubs/SqlServerStandIn
SQLDLL=$SQLDIR/bin/Release/net10.0/SqlServerStandIn.dll
PID=$VAR/sqlserver.pid
if [ -f "$PID" ] && grep -qs SqlServerStandIn "/proc/$(cat "$PID")/cmdline" &&
   { [ "${SELLATEC_DB_NUEVA:-}" = 1 ] || [ -n "$(find "$REPO/db" "$SQLDIR" -maxdepth 1 -newer "$PID" \( -name '*.sql' -o -name '*.vb' -o -name '*.vbproj' \))" ]; }; then
  kill "$(cat "$PID")"
  for _ in $(seq 20); do esperar_puerto 1433 1 || break; sleep 0.5; done
fi
if ! esperar_puerto 1433 1; then
  if [ ! -f "$SQLDLL" ] || [ -n "$(find "$SQLDIR" -maxdepth 1 -newer "$SQLDLL" \( -name '*.vb' -o -name '*.vbproj' \))" ]; then
    dotnet build "$SQLDIR/SqlServerStandIn.vbproj" -c Release -v q -nologo >/dev/null
  fi
  NUEVA=(); [ "${SELLATEC_DB_NUEVA:-}" = 1 ] && NUEVA=(--nueva)
  nohup dotnet "$SQLDLL" --puerto 1433 --db "$REPO/db" "${NUEVA[@]}" >> "$VAR/sqlserver.log" 2>&1 &
  echo $! > "$PID"
  if ! esperar_puerto 1433 120; then
    tail -n 30 "$VAR/sqlserver.log"; echo "El servidor SQL no arranco" >&2; exit 1
  fi
fi

# --- OSE (http://127.0.0.1:8081) y consulta RUC/DNI (https://localhost:8443) ---
bash "$REPO/stubs/ServiciosWeb/iniciar.sh"

# --- Impresoras PDF (CUPS con cups-pdf) ---
bash "$REPO/stubs/impresoras.sh"

# --- Configuracion local del programa: la misma que usan las pruebas ---
mkdir -p "$REPO/src/bin/Debug/net48"
cp "$REPO/tests/SellaTec.Tests/SellaTec.local.config" "$REPO/src/bin/Debug/net48/"
echo "Servicios listos"
