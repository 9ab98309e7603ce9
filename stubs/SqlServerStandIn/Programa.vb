Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading
Imports Npgsql

' Reemplazo de SQL Server para correr el programa aqui: un servidor TDS en 127.0.0.1 que guarda la
' base BDSEBAS en PostgreSQL y traduce el T-SQL del programa y de db/ (Traductor.vb, Ejecutor.vb).
' Opciones (o variables de entorno):
'   --puerto N    (SELLATEC_SQL_PUERTO, 1433)      puerto TDS
'   --pg CADENA   (SELLATEC_PG, Host=127.0.0.1;Port=5433;Username=postgres)  servidor PostgreSQL
'   --db CARPETA  (SELLATEC_DB_DIR, la carpeta db/ del repositorio)  archivos *.sql de la base
'   --base NOMBRE (BDSEBAS)                         el Initial Catalog que se acepta
'   (con Database=... en --pg la base de PostgreSQL es otra; si no, la del Initial Catalog)
'   --nueva       (SELLATEC_DB_NUEVA=1)             borra la base y la crea de nuevo desde db/
' Si la base no existe (o db/*.sql cambio), la crea y corre db/*.sql en orden de nombre, lote por
' lote (separados por GO); un error para el programa con el archivo y el lote.
Public Module Programa
    Public BaseNombre As String = "BDSEBAS"
    Public PgBase As String

    Function Entorno(nombre As String, defecto As String) As String
        Dim v = Environment.GetEnvironmentVariable(nombre)
        Return If(String.IsNullOrEmpty(v), defecto, v)
    End Function

    Sub Main(args As String())
        Dim puerto = CInt(Entorno("SELLATEC_SQL_PUERTO", "1433")), pg = Entorno("SELLATEC_PG", "Host=127.0.0.1;Port=5433;Username=postgres")
        Dim dirDb = Entorno("SELLATEC_DB_DIR", Nothing), nueva = Entorno("SELLATEC_DB_NUEVA", "") = "1"
        For i = 0 To args.Length - 1
            Select Case args(i)
                Case "--puerto" : i += 1 : puerto = CInt(args(i))
                Case "--pg" : i += 1 : pg = args(i)
                Case "--db" : i += 1 : dirDb = args(i)
                Case "--base" : i += 1 : BaseNombre = args(i)
                Case "--nueva" : nueva = True
            End Select
        Next
        If dirDb Is Nothing Then   ' <repo>/db, subiendo desde el programa
            Dim d = New DirectoryInfo(AppContext.BaseDirectory)
            While d IsNot Nothing AndAlso Not Directory.Exists(Path.Combine(d.FullName, "db"))
                d = d.Parent
            End While
            dirDb = If(d Is Nothing, "db", Path.Combine(d.FullName, "db"))
        End If
        Dim pgb = New NpgsqlConnectionStringBuilder(pg)   ' Database=... en --pg elige otra base de PostgreSQL
        If String.IsNullOrEmpty(pgb.Database) Then pgb.Database = BaseNombre.ToLowerInvariant()
        PgBase = pgb.ConnectionString
        PrepararBase(pg, dirDb, nueva)
        Dim escucha As New TcpListener(IPAddress.Loopback, puerto)
        escucha.Start()
        Console.WriteLine(Date.Now.ToString("s") & " SQL Server (reemplazo) en 127.0.0.1:" & puerto & ", base " & BaseNombre & ", db/: " & dirDb)
        Do
            Dim c = New Conexion(escucha.AcceptTcpClient())
            Dim h As New Thread(AddressOf c.Atender) With {.IsBackground = True}
            h.Start()
        Loop
    End Sub

    ' Funciones y operadores de T-SQL que PostgreSQL no tiene (ver Traductor.vb).
    Const Preludio = "
CREATE EXTENSION IF NOT EXISTS citext;
CREATE TABLE _tsql_procs (nombre text PRIMARY KEY, fuente text NOT NULL);
CREATE FUNCTION getdate() RETURNS timestamp LANGUAGE sql STABLE AS 'SELECT localtimestamp(3)';
CREATE FUNCTION scope_identity() RETURNS bigint LANGUAGE plpgsql AS 'BEGIN RETURN lastval(); EXCEPTION WHEN others THEN RETURN NULL; END';
CREATE FUNCTION len(text) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT length(rtrim($1))';
CREATE FUNCTION format(timestamp, text) RETURNS text LANGUAGE sql STABLE AS
  'SELECT to_char($1, replace(replace(replace(replace(replace(replace(replace($2, ''yyyy'', ''YYYY''), ''yy'', ''YY''), ''dd'', ''DD''), ''HH'', ''HH24''), ''hh'', ''HH12''), ''mm'', ''MI''), ''ss'', ''SS''))';
CREATE FUNCTION round(float8, int) RETURNS float8 LANGUAGE sql IMMUTABLE AS 'SELECT round($1::numeric, $2)::float8';
CREATE FUNCTION tsql_mas(text, text) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT $1 || $2';
CREATE OPERATOR + (LEFTARG = text, RIGHTARG = text, FUNCTION = tsql_mas);
CREATE FUNCTION tsql_mas(citext, citext) RETURNS citext LANGUAGE sql IMMUTABLE AS 'SELECT ($1::text || $2::text)::citext';
CREATE OPERATOR + (LEFTARG = citext, RIGHTARG = citext, FUNCTION = tsql_mas);
CREATE FUNCTION tsql_igual(citext, int) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1::text::numeric = $2';
CREATE FUNCTION tsql_distinto(citext, int) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1::text::numeric <> $2';
CREATE OPERATOR = (LEFTARG = citext, RIGHTARG = int, FUNCTION = tsql_igual, NEGATOR = <>);
CREATE OPERATOR <> (LEFTARG = citext, RIGHTARG = int, FUNCTION = tsql_distinto, NEGATOR = =);"

    Sub Ejecutar(cn As NpgsqlConnection, sql As String)
        Using cmd As New NpgsqlCommand(sql, cn)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Function Escalar(cn As NpgsqlConnection, sql As String) As Object
        Using cmd As New NpgsqlCommand(sql, cn)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' La base lleva como comentario la huella de db/*.sql: si falta o cambio, se crea de nuevo.
    Sub PrepararBase(pg As String, dirDb As String, nueva As Boolean)
        Dim nombre = New NpgsqlConnectionStringBuilder(PgBase).Database, archivos = If(Directory.Exists(dirDb), Directory.GetFiles(dirDb, "*.sql"), {})
        Array.Sort(archivos, StringComparer.Ordinal)
        Dim textos = archivos.Select(AddressOf File.ReadAllText).ToArray()
        For Each t In textos
            Aprender(Tokens(t))
        Next
        Dim huella = Convert.ToHexString(SHA256.HashData(Encoding.UTF8.GetBytes(String.Join(vbLf, archivos.Select(AddressOf Path.GetFileName).Concat(textos)))))
        Dim adm = New NpgsqlConnectionStringBuilder(pg) With {.Database = "postgres"}.ConnectionString
        Dim t0 As New Tds, ses As New Sesion(t0)
        Using cn As New NpgsqlConnection(adm)
            cn.Open()
            Dim actual = Escalar(cn, "SELECT shobj_description(oid, 'pg_database') FROM pg_database WHERE datname = '" & nombre & "'")
            If Not nueva AndAlso TypeOf actual Is String AndAlso CStr(actual) = huella Then
                ses.Abrir() : ses.CargarProcs() : ses.Cerrar()
                Return
            End If
            Ejecutar(cn, "DROP DATABASE IF EXISTS " & nombre & " WITH (FORCE)")
            Ejecutar(cn, "CREATE DATABASE " & nombre)
            Ejecutar(cn, "ALTER DATABASE " & nombre & " SET datestyle = 'ISO, DMY'")
        End Using
        ses.Abrir() : Ejecutar(ses.Cn, Preludio) : ses.Cn.ReloadTypes() : ses.Cerrar()
        For k = 0 To archivos.Length - 1
            Dim n = 0
            For Each lote In Regex.Split(textos(k), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                n += 1
                If lote.Trim() = "" Then Continue For
                ses.Lote(lote)
                t0.Sal.SetLength(0)
                If ses.UltimoError IsNot Nothing Then
                    Console.Error.WriteLine(Path.GetFileName(archivos(k)) & ", lote " & n & ": " & ses.UltimoError)
                    Environment.Exit(1)
                End If
            Next
            Console.WriteLine("db/" & Path.GetFileName(archivos(k)) & ": " & n & " lotes")
        Next
        Using cn As New NpgsqlConnection(adm)
            cn.Open()
            Ejecutar(cn, "COMMENT ON DATABASE " & nombre & " IS '" & huella & "'")
        End Using
    End Sub
End Module
