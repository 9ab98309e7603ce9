Imports System.Collections.Concurrent
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Npgsql

Public Class ErrorSql
    Inherits Exception
    Public ReadOnly Numero As Integer
    Sub New(numero As Integer, mensaje As String)
        MyBase.New(mensaje) : Me.Numero = numero
    End Sub
End Class

' Una sentencia: "bloque" e "if" tienen Hijos (if: entonces y sino); el resto solo sus tokens.
Public Class Sent
    Public Tipo As String, Ts As List(Of Tok), Hijos As New List(Of Sent)
End Class

Public Class Proc
    Public Nombre As String, Cuerpo As Sent
    Public Params As New List(Of String())   ' {@nombre, tipo PostgreSQL, valor por defecto (SQL) o Nothing}
End Class

Public Class Resultado
    Public Cols As String(), Tipos As Type(), Filas As New List(Of Object()), Afectadas As Integer
End Class

' Una conexion de cliente: corre lotes y RPC en PostgreSQL (una conexion del pool por pedido). Los procedimientos
' (CREATE PROCEDURE de db/) se guardan en la tabla _tsql_procs y los corre esta clase, sentencia a
' sentencia: DECLARE, SET @v, SELECT @v = .., IF/ELSE, BEGIN/END, RETURN, EXEC, SET NOCOUNT,
' SET IDENTITY_INSERT; las demas sentencias van traducidas a PostgreSQL con las variables como literales.
' Las sentencias de un lote o procedimiento terminan en ";" (o en END/ELSE).
Public Class Sesion
    Public Shared ReadOnly Procs As New ConcurrentDictionary(Of String, Proc)(StringComparer.OrdinalIgnoreCase)
    Shared ReadOnly Defecto As New Object
    Shared ReadOnly Inicios As New HashSet(Of String)(("SELECT INSERT UPDATE DELETE CREATE ALTER DROP DECLARE SET IF BEGIN EXEC EXECUTE WITH " &
        "TRUNCATE PRINT RETURN WHILE USE GRANT COMMIT ROLLBACK").Split(" "c), StringComparer.OrdinalIgnoreCase)
    Public Cn As NpgsqlConnection
    Public NoCount As Boolean
    Public UltimoError As String
    ReadOnly T As Tds
    Dim Vars As New Dictionary(Of String, (Tipo As String, Valor As Object))(StringComparer.OrdinalIgnoreCase)
    Dim Filas As Long, Nivel As Integer

    Sub New(t As Tds)
        Me.T = t
    End Sub

    ' Al entrar (LOGIN7): la base pedida y que PostgreSQL responda; devuelve el error o Nothing.
    Public Function Entrar(bd As String) As String
        If Not bd.Equals(BaseNombre, StringComparison.OrdinalIgnoreCase) Then Return "Cannot open database """ & bd & """ requested by the login. The login failed."
        Try
            Abrir() : Return Nothing
        Catch ex As Exception
            Return ex.Message
        Finally
            Cerrar()
        End Try
    End Function

    ' Cada lote o RPC toma una conexion del pool de Npgsql y la devuelve al terminar.
    Public Sub Abrir()
        ' Each batch or call may run on a different pooled PostgreSQL connection, so state that
        ' PostgreSQL keeps per session, such as temporary tables, cannot be relied on from one
        ' batch to the next, as it can within one SQL Server connection.
        Vars.Clear() : Nivel = 0 : UltimoError = Nothing
        Cn = New NpgsqlConnection(PgBase)
        Cn.Open()
    End Sub

    Public Sub Cerrar()
        If Cn IsNot Nothing Then Cn.Dispose()
        Cn = Nothing
    End Sub

    ' Lote de SQL (paquete SQL Batch o un lote de un archivo de db/).
    Public Sub Lote(sql As String)
        Try
            Abrir()
            Dim ts = Tokens(sql)
            If ts.Count > 1 AndAlso Es(ts(0), "CREATE", "ALTER") Then
                Aprender(ts)
                Dim i = If(Es(ts(1), "OR"), 3, 1)
                If Es(ts(i), "PROC", "PROCEDURE") Then Definir(sql, ts, True) : T.Done(0, 0, 0) : Return
            End If
            Correr(Lista(ts))
            T.Done(0, 0, 0)
        Catch e As Exception
            Fallo(e, &HFD, sql)
        Finally
            Cerrar()
        End Try
    End Sub

    Public Sub Rpc(nombre As String, pars As List(Of KeyValuePair(Of String, Object)))
        Try
            Abrir()
            If nombre.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                For Each p In pars.Skip(2)
                    Vars(p.Key) = (Nothing, p.Value)
                Next
                Nivel = 1
                Correr(Lista(Tokens(CStr(pars(0).Value))))
            Else
                Llamar(nombre, New List(Of Object), pars.ToDictionary(Function(p) p.Key, Function(p) p.Value, StringComparer.OrdinalIgnoreCase))
            End If
            T.Done(0, 0, 0, &HFE)
        Catch e As Exception
            Fallo(e, &HFE, nombre)
        Finally
            Cerrar()
        End Try
    End Sub

    Sub Fallo(e As Exception, token As Integer, sql As String)
        Dim num = If(TypeOf e Is ErrorSql, CType(e, ErrorSql).Numero, 50000)
        UltimoError = e.Message
        Console.Error.WriteLine("Error " & num & ": " & e.Message & " | " & sql)
        T.ErrorTds(num, e.Message)
        T.Done(2, 0, 0, token)
    End Sub

    ' --- Analisis: sentencias de un lote o del cuerpo de un procedimiento ---
    Function Lista(ts As List(Of Tok), Optional i As Integer = 0) As Sent
        If i < ts.Count AndAlso ts(i).T = "p"c AndAlso (ts(i).Q OrElse Not Inicios.Contains(ts(i).S)) Then ts.Insert(i, New Tok("p"c, "EXEC"))   ' "spNombre arg,.."
        Dim b As New Sent With {.Tipo = "bloque"}
        While i < ts.Count
            If ts(i).S = ";" Then i += 1 Else b.Hijos.Add(Parsear(ts, i))
        End While
        Return b
    End Function

    Function Parsear(ts As List(Of Tok), ByRef i As Integer) As Sent
        Dim s As New Sent, ini = i
        If Es(ts(i), "BEGIN") AndAlso Not (i + 1 < ts.Count AndAlso Es(ts(i + 1), "TRAN", "TRANSACTION")) Then
            s.Tipo = "bloque" : i += 1
            While Not Es(ts(i), "END")
                If ts(i).S = ";" Then i += 1 Else s.Hijos.Add(Parsear(ts, i))
            End While
            i += 1
        ElseIf Es(ts(i), "IF") Then
            s.Tipo = "if" : i += 1 : ini = i
            Dim prof = 0
            While prof > 0 OrElse Not (ts(i).T = "p"c AndAlso Inicios.Contains(ts(i).S))
                If ts(i).S = "(" Then prof += 1
                If ts(i).S = ")" Then prof -= 1
                i += 1
            End While
            s.Ts = ts.GetRange(ini, i - ini)
            s.Hijos.Add(Parsear(ts, i))
            Dim j = i
            While j < ts.Count AndAlso ts(j).S = ";" : j += 1 : End While
            If j < ts.Count AndAlso Es(ts(j), "ELSE") Then i = j + 1 : s.Hijos.Add(Parsear(ts, i))
        Else
            Dim prof = 0, casos = 0
            While i < ts.Count
                Dim x = ts(i)
                If x.T = "s"c Then
                    If x.S = "(" Then prof += 1
                    If x.S = ")" Then prof -= 1
                    If x.S = ";" AndAlso prof = 0 Then Exit While
                ElseIf Es(x, "CASE") Then
                    casos += 1
                ElseIf Es(x, "END") OrElse (Es(x, "ELSE") AndAlso casos = 0) Then
                    If casos = 0 Then Exit While
                    If Es(x, "END") Then casos -= 1
                End If
                i += 1
                If Es(ts(ini), "SET") AndAlso ts(ini + 1).T = "p"c AndAlso Es(x, "ON", "OFF") Then Exit While   ' SET NOCOUNT ON sin ";"
            End While
            If i = ini Then Throw New ErrorSql(156, "Incorrect syntax near the keyword '" & ts(i).S & "'.")
            s.Ts = ts.GetRange(ini, i - ini)
            If i < ts.Count AndAlso ts(i).S = ";" Then i += 1
            s.Tipo = Clase(s.Ts)
        End If
        Return s
    End Function

    Function Clase(ts As List(Of Tok)) As String
        Dim a = ts(0), b = If(ts.Count > 1, ts(1), Nothing)
        If Es(a, "EXEC", "EXECUTE") Then Return "exec"
        If Es(a, "DECLARE") Then Return "declare"
        If Es(a, "RETURN") Then Return "return"
        If Es(a, "SET") Then Return If(b.T = "v"c, "set", If(Es(b, "NOCOUNT"), "nocount", If(Es(b, "IDENTITY_INSERT"), "ident", "nada")))
        ' PRINT, USE, COMMIT, ROLLBACK, BEGIN TRAN and SET options other than NOCOUNT and
        ' IDENTITY_INSERT are skipped. As a result there are no transactions: PostgreSQL commits
        ' each statement as it runs and a ROLLBACK undoes nothing, unlike SQL Server.
        If Es(a, "PRINT", "USE", "COMMIT", "ROLLBACK", "BEGIN") Then Return "nada"
        If Es(a, "DROP") AndAlso Es(b, "PROC", "PROCEDURE") Then Return "dropproc"
        If Es(a, "SELECT") Then
            Dim k = InicioItems(ts)
            If k + 1 < ts.Count AndAlso ts(k).T = "v"c AndAlso ts(k + 1).S = "=" Then Return "asigna"
        End If
        Return "sql"
    End Function

    Shared Function InicioItems(ts As List(Of Tok)) As Integer   ' SELECT [DISTINCT] [TOP n | TOP (n)]
        Dim k = If(Es(ts(1), "DISTINCT"), 2, 1)
        If Es(ts(k), "TOP") Then k += If(ts(k + 1).S = "(", 4, 2)
        Return k
    End Function

    Shared Function FinItem(ts As List(Of Tok), i As Integer) As Integer   ' siguiente "," a profundidad 0
        Dim prof = 0
        While i < ts.Count AndAlso Not (prof = 0 AndAlso ts(i).S = ",")
            If ts(i).S = "(" Then prof += 1
            If ts(i).S = ")" Then prof -= 1
            i += 1
        End While
        Return i
    End Function

    ' --- Ejecucion ---
    Function Correr(s As Sent) As Boolean   ' True: hubo RETURN
        Select Case s.Tipo
            Case "bloque"
                For Each h In s.Hijos
                    If Correr(h) Then Return True
                Next
            Case "if"
                If CInt(Consultar("SELECT CASE WHEN " & Traducir(s.Ts, Me, New Dictionary(Of String, String)) & " THEN 1 ELSE 0 END").Filas(0)(0)) = 1 Then Return Correr(s.Hijos(0))
                If s.Hijos.Count > 1 Then Return Correr(s.Hijos(1))
            ' RETURN ends the procedure or batch, but its value is dropped; SQL Server hands an
            ' integer status back to the caller.
            Case "return" : Return True
            Case "declare" : Declarar(s.Ts)
            Case "set"
                Dim n = s.Ts(1).S, tipo = Var(n).Tipo
                Vars(n) = (tipo, Valor(s.Ts.GetRange(3, s.Ts.Count - 3), tipo))
            Case "asigna" : Asignar(s.Ts)
            Case "nocount" : NoCount = Es(s.Ts(2), "ON")
            Case "ident" : If Es(s.Ts(s.Ts.Count - 1), "OFF") Then Resincronizar(s.Ts(s.Ts.Count - 2).S.ToLowerInvariant())
            Case "exec" : Exec(s.Ts)
            Case "dropproc"
                Dim n = s.Ts(s.Ts.Count - 1).S
                Procs.TryRemove(n, Nothing)
                Consultar("DELETE FROM _tsql_procs WHERE nombre = " & Literal(n.ToLowerInvariant()))
            Case "sql" : Sql(s.Ts)
        End Select
        Return False
    End Function

    Sub Sql(ts As List(Of Tok))
        Dim al As New Dictionary(Of String, String)
        Dim r = Consultar(Traducir(ts, Me, al))
        Dim token = If(Nivel > 0, &HFF, &HFD), cuenta = If(NoCount, 1, &H11)
        If r.Cols IsNot Nothing Then
            T.Resultado(r.Cols.Select(Function(c) Resolver(c, al)).ToArray(), r.Tipos, r.Cols.Select(AddressOf Declarado).ToArray(), r.Filas)
            Filas = r.Filas.Count
            T.Done(cuenta, &HC1, Filas, token)
        Else
            Filas = Math.Max(r.Afectadas, 0)
            Dim cmd = If(Es(ts(0), "INSERT"), &HC3, If(Es(ts(0), "DELETE"), &HC4, If(Es(ts(0), "UPDATE"), &HC5, 0)))
            T.Done(If(r.Afectadas < 0, 1, cuenta), cmd, Filas, token)
        End If
    End Sub

    Sub Declarar(ts As List(Of Tok))
        Dim i = 1
        While i < ts.Count
            Dim n = ts(i).S, v As Object = Nothing
            i += If(Es(ts(i + 1), "AS"), 2, 1)
            Dim tipo = TipoPg(ts, i)
            If i < ts.Count AndAlso ts(i).S = "=" Then
                Dim j = FinItem(ts, i + 1)
                v = Valor(ts.GetRange(i + 1, j - i - 1), tipo) : i = j
            End If
            Vars(n) = (tipo, v)
            i += 1
        End While
    End Sub

    ' SELECT @a = e1, @b = e2 [FROM ...]: asigna los valores de la ultima fila.
    Sub Asignar(ts As List(Of Tok))
        Dim k = InicioItems(ts), fin = Buscar(ts, k, "FROM"), nombres As New List(Of String)
        If fin < 0 Then fin = ts.Count
        Dim q = ts.GetRange(0, k)
        While k < fin
            Dim j = Math.Min(FinItem(ts, k), fin), n = ts(k).S
            If nombres.Count > 0 Then q.Add(New Tok("s"c, ","))
            nombres.Add(n)
            q.Add(New Tok("r"c, "CAST((")) : q.AddRange(ts.GetRange(k + 2, j - k - 2)) : q.Add(New Tok("r"c, ") AS " & Var(n).Tipo & ")"))
            k = j + 1
        End While
        q.AddRange(ts.GetRange(fin, ts.Count - fin))
        Dim r = Consultar(Traducir(q, Me, New Dictionary(Of String, String)))
        Filas = r.Filas.Count
        If Filas = 0 Then Return
        For x = 0 To nombres.Count - 1
            Vars(nombres(x)) = (Var(nombres(x)).Tipo, r.Filas(r.Filas.Count - 1)(x))
        Next
    End Sub

    Function Valor(expr As List(Of Tok), tipo As String) As Object
        Return Consultar("SELECT CAST((" & Traducir(expr, Me, New Dictionary(Of String, String)) & ") AS " & tipo & ")").Filas(0)(0)
    End Function

    Function Var(n As String) As (Tipo As String, Valor As Object)
        Dim v As (Tipo As String, Valor As Object) = Nothing
        If Not Vars.TryGetValue(n, v) Then Throw New ErrorSql(137, "Must declare the scalar variable """ & n & """.")
        Return v
    End Function

    Public Function ValorVar(n As String) As String
        Select Case n.ToUpperInvariant()
            Case "@@IDENTITY" : Return "scope_identity()"
            Case "@@ROWCOUNT" : Return Filas.ToString(Inv)
            ' @@ERROR and @@TRANCOUNT always read 0 here, while SQL Server gives the last error
            ' number and the count of open transactions.
            Case "@@ERROR", "@@TRANCOUNT" : Return "0"
        End Select
        Dim v = Var(n)
        Return Literal(v.Valor, v.Tipo)
    End Function

    Public Shared Function Literal(v As Object, Optional tipo As String = Nothing) As String
        If v Is Nothing OrElse v Is DBNull.Value Then Return If(tipo Is Nothing, "NULL", "CAST(NULL AS " & tipo & ")")
        Select Case True
            Case TypeOf v Is String, TypeOf v Is Guid, TypeOf v Is TimeSpan : Return "'" & v.ToString().Replace("'", "''") & "'"
            Case TypeOf v Is Boolean : Return If(CBool(v), "1", "0")
            Case TypeOf v Is DateTime : Return "CAST('" & CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", Inv) & "' AS timestamp(3))"
            Case TypeOf v Is Double, TypeOf v Is Single : Return "CAST('" & CDbl(v).ToString("R", Inv) & "' AS float8)"
            Case TypeOf v Is Byte() : Return "'\x" & Convert.ToHexString(CType(v, Byte())) & "'::bytea"
        End Select
        Dim s = Convert.ToString(v, Inv)
        If tipo IsNot Nothing Then Return "CAST(" & s & " AS " & tipo & ")"
        Return If(s.StartsWith("-"), "(" & s & ")", s)
    End Function

    Sub Exec(ts As List(Of Tok))
        ' In EXEC @r = proc, @r is skipped over and never assigned; SQL Server stores the
        ' procedure's return status in it.
        Dim i = If(ts(1).T = "v"c AndAlso ts(2).S = "=", 3, 1)   ' EXEC @r = sp ...
        Dim nombre = ts(i).S
        i += 1
        While i + 1 < ts.Count AndAlso ts(i).S = "."
            nombre = ts(i + 1).S : i += 2
        End While
        Dim pos As New List(Of Object), nom As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        While i < ts.Count
            Dim j = FinItem(ts, i), g = ts.GetRange(i, j - i)
            ' OUTPUT markers are dropped and arguments are passed as values only, so nothing a
            ' procedure assigns to an OUTPUT parameter reaches the caller's variable, which SQL
            ' Server would update.
            If g.Count > 1 AndAlso Es(g(g.Count - 1), "OUTPUT", "OUT") Then g.RemoveAt(g.Count - 1)
            If g.Count > 2 AndAlso g(0).T = "v"c AndAlso g(1).S = "=" Then nom(g(0).S) = Arg(g.GetRange(2, g.Count - 2)) Else pos.Add(Arg(g))
            i = j + 1
        End While
        Llamar(nombre, pos, nom)
        T.Done(1, 0, 0, &HFE)
    End Sub

    Function Arg(g As List(Of Tok)) As Object
        Dim neg = g.Count = 2 AndAlso g(0).S = "-"
        If g.Count = 2 AndAlso (neg OrElse g(0).S = "+") Then g = g.GetRange(1, 1)
        If g.Count = 1 Then
            Select Case g(0).T
                Case "c"c : Return g(0).S
                Case "n"c
                    Dim d = Decimal.Parse(g(0).S, NumberStyles.Float, Inv)
                    Return If(neg, -d, d)
                Case "v"c : Return Var(g(0).S).Valor
                Case "p"c : Return If(Es(g(0), "NULL"), Nothing, If(Es(g(0), "DEFAULT"), Defecto, g(0).S))
            End Select
        End If
        Throw New ErrorSql(102, "Incorrect syntax near '" & Texto(g) & "'.")
    End Function

    Sub Llamar(nombre As String, pos As List(Of Object), nom As Dictionary(Of String, Object))
        Dim p As Proc = Nothing
        If Not Procs.TryGetValue(nombre, p) Then Throw New ErrorSql(2812, "Could not find stored procedure '" & nombre & "'.")
        If pos.Count > p.Params.Count Then Throw New ErrorSql(8144, "Procedure or function " & p.Nombre & " has too many arguments specified.")
        Dim lits As New List(Of String)
        For k = 0 To p.Params.Count - 1
            Dim par = p.Params(k), v As Object = Defecto
            If nom.ContainsKey(par(0)) Then
                v = nom(par(0))
            ElseIf k < pos.Count Then
                v = pos(k)
            End If
            If v Is Defecto AndAlso par(2) Is Nothing Then Throw New ErrorSql(201, "Procedure or function '" & p.Nombre & "' expects parameter '" & par(0) & "', which was not supplied.")
            lits.Add("CAST(" & If(v Is Defecto, par(2), Literal(v)) & " AS " & par(1) & ")")
        Next
        Dim nuevas As New Dictionary(Of String, (Tipo As String, Valor As Object))(StringComparer.OrdinalIgnoreCase)
        If lits.Count > 0 Then
            Dim f = Consultar("SELECT " & String.Join(", ", lits)).Filas(0)
            For k = 0 To p.Params.Count - 1
                nuevas(p.Params(k)(0)) = (p.Params(k)(1), f(k))
            Next
        End If
        Dim antes = Vars, nc = NoCount
        Vars = nuevas : Nivel += 1
        Try
            Correr(p.Cuerpo)
        Finally
            Vars = antes : NoCount = nc : Nivel -= 1
        End Try
    End Sub

    ' CREATE [OR ALTER] PROC[EDURE] nombre [(] @p tipo [= defecto] [OUTPUT], .. [)] [WITH ..] AS cuerpo
    Public Sub Definir(fuente As String, ts As List(Of Tok), guardar As Boolean)
        Dim i = If(Es(ts(1), "OR"), 4, 2), p As New Proc With {.Nombre = ts(i).S}
        i += 1
        While ts(i).S = "."
            p.Nombre = ts(i + 1).S : i += 2
        End While
        If ts(i).S = "(" Then i += 1
        While ts(i).T = "v"c
            Dim par(2) As String
            par(0) = ts(i).S
            i += If(Es(ts(i + 1), "AS"), 2, 1)
            par(1) = TipoPg(ts, i)
            If ts(i).S = "=" Then
                Dim j = i + 1
                While Not (ts(j).S = "," OrElse ts(j).S = ")" OrElse Es(ts(j), "AS", "OUTPUT", "OUT", "READONLY")) : j += 1 : End While
                par(2) = Texto(ts.GetRange(i + 1, j - i - 1)) : i = j
            End If
            While Es(ts(i), "OUTPUT", "OUT", "READONLY") : i += 1 : End While
            p.Params.Add(par)
            If ts(i).S = "," Then i += 1
        End While
        While Not Es(ts(i), "AS") : i += 1 : End While
        p.Cuerpo = Lista(ts, i + 1)
        Procs(p.Nombre) = p
        If guardar Then Consultar("INSERT INTO _tsql_procs VALUES (" & Literal(p.Nombre.ToLowerInvariant()) & ", " & Literal(fuente) & ") ON CONFLICT (nombre) DO UPDATE SET fuente = EXCLUDED.fuente")
    End Sub

    Public Sub CargarProcs()
        For Each f In Consultar("SELECT fuente FROM _tsql_procs").Filas
            Dim fuente = CStr(f(0))
            Definir(fuente, Tokens(fuente), False)
        Next
    End Sub

    ' Tras SET IDENTITY_INSERT t OFF: la secuencia de la columna IDENTITY sigue al mayor valor.
    Sub Resincronizar(tabla As String)
        Dim r = Consultar("SELECT attname FROM pg_attribute WHERE attrelid = to_regclass(" & Literal(tabla) & ") AND attidentity <> ''")
        If r.Filas.Count = 0 Then Return
        Dim c = CStr(r.Filas(0)(0))
        ' SQL Server moves the identity past explicitly inserted values as each one is inserted;
        ' here the sequence catches up only when IDENTITY_INSERT is switched OFF.
        Consultar("SELECT setval(pg_get_serial_sequence(" & Literal(tabla) & ", " & Literal(c) & "), coalesce(max(" & c & "), 0) + 1, false) FROM " & tabla)
    End Sub

    ' Columnas de una tabla sin la IDENTITY, para INSERT sin lista de columnas (T-SQL salta la IDENTITY).
    Public Function ColumnasInsert(tabla As String) As String
        Return Consultar("SELECT string_agg(quote_ident(attname), ',' ORDER BY attnum) FROM pg_attribute WHERE attrelid = to_regclass(" & Literal(tabla) &
                         ") AND attnum > 0 AND NOT attisdropped AND attidentity = ''").Filas(0)(0)
    End Function

    Function Consultar(q As String) As Resultado
        Try
            Using cmd As New NpgsqlCommand(q, Cn), rd = cmd.ExecuteReader()
                Dim r As New Resultado, n = rd.FieldCount
                If n > 0 Then
                    r.Cols = Enumerable.Range(0, n).Select(Function(k) rd.GetName(k)).ToArray()
                    r.Tipos = Enumerable.Range(0, n).Select(Function(k) If(rd.GetFieldType(k) Is GetType(DateOnly), GetType(DateTime), rd.GetFieldType(k))).ToArray()
                    While rd.Read()
                        Dim f(n - 1) As Object
                        rd.GetValues(f)
                        For k = 0 To n - 1   ' date y time de Npgsql: DateOnly y TimeOnly
                            If f(k) Is DBNull.Value Then f(k) = Nothing
                            If TypeOf f(k) Is DateOnly Then f(k) = CType(f(k), DateOnly).ToDateTime(TimeOnly.MinValue)
                            If TypeOf f(k) Is TimeOnly Then f(k) = CType(f(k), TimeOnly).ToTimeSpan()
                        Next
                        r.Filas.Add(f)
                    End While
                End If
                rd.Close()
                r.Afectadas = rd.RecordsAffected
                Return r
            End Using
        Catch ex As PostgresException
            Dim m = Regex.Match(ex.MessageText, """([^""]+)""")
            Dim nombre = If(m.Success, m.Groups(1).Value, ex.MessageText), w = Regex.Match(q, "\b" & Regex.Escape(nombre) & "\b", RegexOptions.IgnoreCase)
            If w.Success Then nombre = w.Value   ' como lo escribio la consulta
            Select Case ex.SqlState
                Case "42P01" : Throw New ErrorSql(208, "Invalid object name '" & nombre & "'.")
                Case "42703" : Throw New ErrorSql(207, "Invalid column name '" & nombre & "'.")
                Case "23505" : Throw New ErrorSql(2627, "Violation of PRIMARY KEY or UNIQUE KEY constraint '" & ex.ConstraintName & "'. Cannot insert duplicate key. " & ex.Detail)
                Case "23503" : Throw New ErrorSql(547, "The statement conflicted with the FOREIGN KEY constraint """ & ex.ConstraintName & """. " & ex.Detail)
                Case "23502" : Throw New ErrorSql(515, "Cannot insert the value NULL into column '" & ex.ColumnName & "', table '" & ex.TableName & "'; column does not allow nulls.")
                Case "22012" : Throw New ErrorSql(8134, "Divide by zero error encountered.")
            End Select
            ' Other PostgreSQL errors reach the client as 245, 102 or 50000, depending on the
            ' SQLSTATE, with PostgreSQL's own text and the query appended, not the SQL Server
            ' message.
            Throw New ErrorSql(If(ex.SqlState.StartsWith("22"), 245, If(ex.SqlState = "42601", 102, 50000)), ex.MessageText & " [" & q & "]")
        End Try
    End Function
End Class
