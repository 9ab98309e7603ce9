Imports System.IO
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text

' Protocolo TDS (MS-TDS) del lado del servidor, lo que usa System.Data.SqlClient de Mono:
' PRELOGIN (sin cifrado), LOGIN7, SQL Batch, RPC (procedimientos y sp_executesql) y Attention.
Public Class Conexion
    ReadOnly Cli As TcpClient, Red As NetworkStream
    ReadOnly T As New Tds
    ReadOnly Ses As Sesion

    Sub New(c As TcpClient)
        Cli = c : Red = c.GetStream() : Ses = New Sesion(T)
    End Sub

    Sub Atender()
        Try
            Do
                Dim cab(7) As Byte, ms As New MemoryStream
                Do   ' un mensaje: paquetes hasta el de estado EOM (bit 1)
                    Red.ReadExactly(cab)
                    Dim cuerpo(cab(2) * 256 + cab(3) - 9) As Byte
                    Red.ReadExactly(cuerpo)
                    ms.Write(cuerpo)
                    ' A reset-connection flag only turns NoCount back off in this stub, whereas
                    ' SQL Server resets the whole session state, including SET options and
                    ' temporary tables.
                    If (ms.Length = cuerpo.Length) AndAlso (cab(1) And 8) <> 0 Then Ses.NoCount = False   ' reset de conexion
                Loop Until (cab(1) And 1) <> 0
                Dim d = ms.ToArray()
                Try
                    Select Case cab(0)
                        Case 18 : T.Prelogin()
                        Case 16 : Login(d)
                        Case 1
                            Dim ini = BitConverter.ToInt32(d, 0)   ' ALL_HEADERS
                            Ses.Lote(Encoding.Unicode.GetString(d, ini, d.Length - ini))
                        Case 3 : Rpc(d)
                        Case 6 : T.Done(&H20, 0, 0)   ' attention: el lote ya termino
                        Case Else : T.Done(0, 0, 0)
                    End Select
                Catch ex As Exception   ' un paquete que no se entiende: error al cliente
                    Console.Error.WriteLine("Paquete " & cab(0) & ": " & ex.Message)
                    T.Sal.SetLength(0) : T.ErrorTds(50000, ex.Message) : T.Done(2, 0, 0)
                End Try
                Enviar()
            Loop
        Catch ex As Exception   ' el cliente cerro la conexion
        Finally
            Cli.Close()
        End Try
    End Sub

    Sub Enviar()
        Dim d = T.Sal.ToArray(), p = 0, id = 1
        T.Sal.SetLength(0)
        Do
            Dim n = Math.Min(T.TamPaquete - 8, d.Length - p)
            Dim pk(n + 7) As Byte
            ' The SPID and window header bytes stay zero here, while SQL Server puts its session
            ' id in the SPID field of every response packet.
            pk(0) = 4 : pk(1) = If(p + n >= d.Length, 1, 0) : pk(2) = (n + 8) >> 8 : pk(3) = (n + 8) And 255 : pk(6) = id And 255
            Array.Copy(d, p, pk, 8, n)
            Red.Write(pk)
            p += n : id += 1
        Loop While p < d.Length
    End Sub

    ''' <summary>
    ''' The user name and password in LOGIN7 are never checked, so any credentials get a LOGINACK,
    ''' unlike SQL Server, which authenticates the login first.
    ''' </summary>
    Sub Login(d As Byte())
        Dim ver = BitConverter.ToUInt32(d, 4)
        T.Version = If(ver >= &H72090002UI AndAlso ver <= &H74000004UI, ver, &H74000004UI)
        T.TamPaquete = Math.Min(32767, Math.Max(512, BitConverter.ToInt32(d, 8)))
        Dim bd = Encoding.Unicode.GetString(d, BitConverter.ToUInt16(d, 68), BitConverter.ToUInt16(d, 70) * 2)
        If bd = "" Then bd = BaseNombre
        Dim err = Ses.Entrar(bd)
        If err IsNot Nothing Then T.ErrorTds(4060, err, 11) : T.Done(2, 0, 0) : Return
        T.EnvChange(1, bd, "master")
        T.W.Write(CByte(&HE3)) : T.W.Write(CUShort(8)) : T.W.Write(New Byte() {7, 5}) : T.W.Write(Tds.Colacion) : T.W.Write(CByte(0))
        T.LoginAck()
        T.EnvChange(4, T.TamPaquete.ToString(), "4096")
        T.Done(0, 0, 0)
    End Sub

    Sub Rpc(d As Byte())
        Dim r As New BinaryReader(New MemoryStream(d), Encoding.Unicode)
        r.BaseStream.Position = r.ReadInt32()   ' ALL_HEADERS
        Dim n = r.ReadUInt16(), nombre As String
        ' Only procedure id 10 is recognized. Any other id that SQL Server accepts for its other
        ' system procedures becomes "?" here.
        If n = &HFFFF Then
            nombre = If(r.ReadUInt16() = 10, "sp_executesql", "?")
        Else
            nombre = Encoding.Unicode.GetString(r.ReadBytes(n * 2))
        End If
        r.ReadUInt16()   ' opciones
        Dim pars As New List(Of KeyValuePair(Of String, Object))
        While r.BaseStream.Position < d.Length AndAlso d(r.BaseStream.Position) < &H80
            Dim pn = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2))
            ' The status byte is dropped, so OUTPUT parameters never come back, whereas SQL Server
            ' returns their values in RETURNVALUE tokens.
            r.ReadByte()   ' estado (OUTPUT, valor por defecto)
            If Not pn.StartsWith("@") Then pn = "@" & pn
            pars.Add(New KeyValuePair(Of String, Object)(pn, Valor(r)))
        End While
        Ses.Rpc(nombre.Trim().Split("."c).Last().Trim("["c, "]"c), pars)
    End Sub

    ' TYPE_INFO y valor de un parametro RPC, como objeto .NET (Nothing = NULL).
    Shared Function Valor(r As BinaryReader) As Object
        Dim t = r.ReadByte(), largo = 0
        Select Case t
            Case &H30 : Return r.ReadByte()
            Case &H32 : Return r.ReadByte() <> 0
            Case &H34 : Return r.ReadInt16()
            Case &H38 : Return r.ReadInt32()
            Case &H7F : Return r.ReadInt64()
            Case &H3B : Return r.ReadSingle()
            Case &H3E : Return r.ReadDouble()
            Case &H3D : Return Fecha(r.ReadInt32(), r.ReadUInt32())
            Case &H3A : Return New DateTime(1900, 1, 1).AddDays(r.ReadUInt16()).AddMinutes(r.ReadUInt16())
            Case &H3C : Return Dinero(r.ReadBytes(8))
            Case &H7A : Return r.ReadInt32() / 10000D
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24   ' INTN BITN FLTN MONEYN DATETIMN GUID
                r.ReadByte()
                Dim b = r.ReadBytes(r.ReadByte())
                If b.Length = 0 Then Return Nothing
                Select Case t
                    Case &H26 : Return If(b.Length = 1, CLng(b(0)), If(b.Length = 2, BitConverter.ToInt16(b), If(b.Length = 4, BitConverter.ToInt32(b), BitConverter.ToInt64(b))))
                    Case &H68 : Return b(0) <> 0
                    Case &H6D : Return If(b.Length = 4, CDbl(BitConverter.ToSingle(b)), BitConverter.ToDouble(b))
                    Case &H6E : Return If(b.Length = 4, BitConverter.ToInt32(b) / 10000D, Dinero(b))
                    Case &H6F : Return If(b.Length = 4, New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b)).AddMinutes(BitConverter.ToUInt16(b, 2)), Fecha(BitConverter.ToInt32(b), BitConverter.ToUInt32(b, 4)))
                    Case Else : Return New Guid(b)
                End Select
            Case &H6A, &H6C   ' DECIMALN NUMERICN
                r.ReadBytes(2)
                Dim escala = r.ReadByte(), b = r.ReadBytes(r.ReadByte())
                If b.Length = 0 Then Return Nothing
                Dim m(15) As Byte
                Array.Copy(b, 1, m, 0, b.Length - 1)
                Return New Decimal(BitConverter.ToInt32(m, 0), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), b(0) = 0, escala)
            Case &H28   ' DATEN
                Dim b = r.ReadBytes(r.ReadByte())
                If b.Length = 0 Then Return Nothing
                Return New DateTime(1, 1, 1).AddDays(b(0) + b(1) * 256 + b(2) * 65536)
            Case &H29, &H2A, &H2B   ' TIMEN DATETIME2N DATETIMEOFFSETN
                Dim escala = r.ReadByte(), b = r.ReadBytes(r.ReadByte())
                If b.Length = 0 Then Return Nothing
                Dim nt = If(t = &H29, b.Length, b.Length - If(t = &H2A, 3, 5)), u As Long = 0
                For k = nt - 1 To 0 Step -1 : u = u * 256 + b(k) : Next
                Dim hora = TimeSpan.FromTicks(u * CLng(10 ^ (7 - escala)))
                If t = &H29 Then Return hora
                Return New DateTime(1, 1, 1).AddDays(b(nt) + b(nt + 1) * 256 + b(nt + 2) * 65536).Add(hora)
            Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD   ' (N)VARCHAR (N)CHAR VARBINARY BINARY
                largo = r.ReadUInt16()
                If t <> &HA5 AndAlso t <> &HAD Then r.ReadBytes(5)
                Dim b As Byte()
                If largo = &HFFFF Then   ' PLP (max)
                    If r.ReadUInt64() = ULong.MaxValue Then Return Nothing
                    Dim ms As New MemoryStream, c = r.ReadInt32()
                    While c > 0 : ms.Write(r.ReadBytes(c)) : c = r.ReadInt32() : End While
                    b = ms.ToArray()
                Else
                    Dim n = r.ReadUInt16()
                    If n = &HFFFF Then Return Nothing
                    b = r.ReadBytes(n)
                End If
                If t = &HE7 OrElse t = &HEF Then Return Encoding.Unicode.GetString(b)
                If t = &HA7 OrElse t = &HAF Then Return Encoding.Latin1.GetString(b)
                Return b
        End Select
        Throw New ErrorSql(8016, "Tipo de parametro TDS no soportado: 0x" & Hex(t))
    End Function

    Shared Function Fecha(dias As Integer, tics As UInteger) As DateTime
        Return New DateTime(1900, 1, 1).AddDays(dias).AddTicks(CLng(tics * 100000L / 3))
    End Function

    Shared Function Dinero(b As Byte()) As Decimal
        Return (CLng(BitConverter.ToInt32(b, 0)) << 32 Or BitConverter.ToUInt32(b, 4)) / 10000D
    End Function
End Class

' Escribe los tokens de una respuesta en Sal; Conexion.Enviar la parte en paquetes.
Public Class Tds
    Public ReadOnly Sal As New MemoryStream
    Public ReadOnly W As BinaryWriter
    Public TamPaquete As Integer = 4096
    Public Version As UInteger = &H74000004UI
    Public Shared ReadOnly Colacion As Byte() = {9, 4, &HD0, 0, &H34}   ' SQL_Latin1_General_CP1_CI_AS
    Shared ReadOnly Base1900 As New DateTime(1900, 1, 1)

    Sub New()
        W = New BinaryWriter(Sal, Encoding.Unicode)
    End Sub

    Shared Sub BVar(x As BinaryWriter, s As String)
        x.Write(CByte(s.Length)) : x.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    ' Token con largo de 2 bytes: tipo, largo y lo que escribe el cuerpo.
    Sub ConLargo(token As Byte, cuerpo As Action(Of BinaryWriter))
        Dim ms As New MemoryStream, x As New BinaryWriter(ms)
        cuerpo(x)
        W.Write(token) : W.Write(CUShort(ms.Length)) : W.Write(ms.ToArray())
    End Sub

    Sub Prelogin()   ' VERSION, ENCRYPTION = 2 (no soportado), INSTOPT, THREADID, MARS
        W.Write(New Byte() {0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 0, 4, 0, 34, 0, 1, &HFF, 15, 0, 7, &HD0, 0, 0, 2, 0, 0})
    End Sub

    Sub EnvChange(tipo As Byte, nuevo As String, viejo As String)
        ConLargo(&HE3, Sub(x)
                           x.Write(tipo) : BVar(x, nuevo) : BVar(x, viejo)
                       End Sub)
    End Sub

    Sub LoginAck()
        ' The product name and version bytes are fixed, whatever runs behind, while SQL Server
        ' reports its own build.
        ConLargo(&HAD, Sub(x)
                           x.Write(CByte(1))
                           x.Write(BitConverter.GetBytes(Version).Reverse().ToArray())
                           BVar(x, "Microsoft SQL Server")
                           x.Write(New Byte() {15, 0, 7, &HD0})
                       End Sub)
    End Sub

    Sub ErrorTds(num As Integer, msj As String, Optional clase As Byte = 16)
        ' The server name is always "localhost", the procedure name is always empty and the line
        ' is always 1, whereas SQL Server sends its own name and the real procedure and line.
        ConLargo(&HAA, Sub(x)
                           x.Write(num) : x.Write(CByte(1)) : x.Write(clase)
                           x.Write(CUShort(msj.Length)) : x.Write(Encoding.Unicode.GetBytes(msj))
                           BVar(x, "localhost") : BVar(x, "") : x.Write(1)
                       End Sub)
    End Sub

    ' DONE (&HFD), DONEPROC (&HFE) o DONEINPROC (&HFF). estado: 1 MORE, 2 ERROR, &H10 COUNT, &H20 ATTN.
    Sub Done(estado As Integer, cmd As Integer, filas As Long, Optional token As Integer = &HFD)
        W.Write(CByte(token)) : W.Write(CUShort(estado)) : W.Write(CUShort(cmd)) : W.Write(filas)
    End Sub

    ' COLMETADATA y ROWs. decl: tipo T-SQL declarado en db/ (bit/tinyint) para las columnas smallint.
    Sub Resultado(nombres() As String, tipos() As Type, decl() As String, filas As List(Of Object()))
        ' Column metadata follows the .NET value type, not the declared column. Text always goes
        ' as NVARCHAR, dates as DATETIME, and decimals with precision 38 and a scale read from the
        ' data, capped at 10. Every column is flagged nullable. SQL Server instead describes each
        ' column by its declared type, precision, scale and nullability.
        Dim n = nombres.Length, tt(n - 1) As Byte, lg(n - 1) As Integer, esc(n - 1) As Integer
        For c = 0 To n - 1
            Dim t = tipos(c)
            If t Is GetType(Short) Then
                tt(c) = If(decl(c) = "bit", &H68, &H26) : lg(c) = If(decl(c) Is Nothing, 2, 1)
            ElseIf t Is GetType(Integer) OrElse t Is GetType(Long) Then
                tt(c) = &H26 : lg(c) = If(t Is GetType(Long), 8, 4)
            ElseIf t Is GetType(Decimal) Then
                tt(c) = &H6A : lg(c) = 17
                For Each f In filas
                    If f(c) IsNot Nothing Then esc(c) = Math.Min(10, Math.Max(esc(c), Decimal.GetBits(f(c))(3) >> 16 And 255))
                Next
            ElseIf t Is GetType(Double) OrElse t Is GetType(Single) Then
                tt(c) = &H6D : lg(c) = 8
            ElseIf t Is GetType(Boolean) Then
                tt(c) = &H68 : lg(c) = 1
            ElseIf t Is GetType(DateTime) OrElse t Is GetType(DateTimeOffset) Then
                tt(c) = &H6F : lg(c) = 8
            Else
                Dim cc = c
                tt(c) = &HE7 : lg(c) = If(filas.Any(Function(f) f(cc) IsNot Nothing AndAlso Cadena(f(cc)).Length > 4000), &HFFFF, 8000)
            End If
        Next
        W.Write(CByte(&H81)) : W.Write(CUShort(n))
        For c = 0 To n - 1
            W.Write(0) : W.Write(CUShort(1)) : W.Write(tt(c))   ' tipo de usuario, flags (nullable), tipo
            If tt(c) = &HE7 Then
                W.Write(CUShort(lg(c))) : W.Write(Colacion)
            ElseIf tt(c) = &H6A Then
                W.Write(CByte(17)) : W.Write(CByte(38)) : W.Write(CByte(esc(c)))
            Else
                W.Write(CByte(lg(c)))
            End If
            BVar(W, nombres(c))
        Next
        For Each f In filas
            W.Write(CByte(&HD1))
            For c = 0 To n - 1
                Celda(tt(c), lg(c), esc(c), f(c))
            Next
        Next
    End Sub

    Shared Function Cadena(v As Object) As String
        If TypeOf v Is DateTime Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", Inv)
        Return Convert.ToString(v, Inv)
    End Function

    Sub Celda(tt As Byte, lg As Integer, esc As Integer, v As Object)
        If v Is Nothing Then
            If tt <> &HE7 Then
                W.Write(CByte(0))
            ElseIf lg = &HFFFF Then
                W.Write(ULong.MaxValue)
            Else
                W.Write(UShort.MaxValue)
            End If
            Return
        End If
        Select Case tt
            Case &H26
                W.Write(CByte(lg))
                Select Case lg
                    Case 1 : W.Write(CByte(v))
                    Case 2 : W.Write(CShort(v))
                    Case 4 : W.Write(CInt(v))
                    Case Else : W.Write(CLng(v))
                End Select
            Case &H68 : W.Write(CByte(1)) : W.Write(CByte(If(CBool(v), 1, 0)))
            Case &H6D : W.Write(CByte(8)) : W.Write(CDbl(v))
            Case &H6A
                Dim d = CDec(v), b(15) As Byte
                Dim m = BigInteger.Parse(Math.Abs(d).ToString("F" & esc, Inv).Replace(".", "")).ToByteArray()
                Array.Copy(m, b, Math.Min(16, m.Length))
                W.Write(CByte(17)) : W.Write(CByte(If(d < 0, 0, 1))) : W.Write(b)
            Case &H6F
                Dim f = If(TypeOf v Is DateTimeOffset, CType(v, DateTimeOffset).LocalDateTime, CDate(v))
                W.Write(CByte(8)) : W.Write(CInt((f.Date - Base1900).TotalDays))
                W.Write(CUInt(Math.Min(25919999, Math.Round(f.TimeOfDay.Ticks * 3 / 100000.0))))
            Case Else
                Dim b = Encoding.Unicode.GetBytes(Cadena(v))
                If lg = &HFFFF Then
                    W.Write(CULng(b.Length))
                    If b.Length > 0 Then W.Write(b.Length) : W.Write(b)
                    W.Write(0)
                Else
                    W.Write(CUShort(b.Length)) : W.Write(b)
                End If
        End Select
    End Sub
End Class
