' Stand-in for two outside services of SellaTec:
' - the electronic-document service (OSE, Nubefact-style TXT API at Locales.loc_rutaapi): HTTP on
'   127.0.0.1, any path. It checks "Authorization: Token token=<token>", parses the posted TXT and
'   answers 200 with aceptada_por_sunat / cadena_para_codigo_qr|...=|| / codigo_hash, or a 4xx
'   whose body starts with "errors|" (the program stores a non-2xx body as the OSE error).
' - the RUC/DNI lookup service (https://ruc.com.pe/api/v1/consultas): HTTPS on localhost, any
'   path, JSON {"token":..,"ruc":..} or {"token":..,"dni":..}, answered from padron.json.
' Options: --puerto-ose 8081 --puerto-consulta 8443 --token token-de-prueba --ruc 20100000001
'          --padron <padron.json beside the program> --certificados /var/tmp/sellatec/ca
'          (servidor.pem and servidor.key there, made by iniciar.sh). One log line per request.
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Text.Json
Imports System.Threading

Module Program
    Dim tokenOse, rucOse As String
    Dim cert As X509Certificate2
    Dim padron As JsonElement

    Function Opcion(nombre As String, defecto As String) As String
        Dim a = Environment.GetCommandLineArgs()
        Dim i = Array.IndexOf(a, "--" & nombre)
        Return If(i > 0 AndAlso i < a.Length - 1, a(i + 1), defecto)
    End Function

    Sub Main()
        tokenOse = Opcion("token", "token-de-prueba")
        rucOse = Opcion("ruc", "20100000001")
        Dim dir = Opcion("certificados", "/var/tmp/sellatec/ca")
        cert = X509Certificate2.CreateFromPemFile(Path.Combine(dir, "servidor.pem"), Path.Combine(dir, "servidor.key"))
        padron = JsonDocument.Parse(File.ReadAllText(Opcion("padron", Path.Combine(AppContext.BaseDirectory, "padron.json")))).RootElement
        Dim ose As New Thread(Sub() Escuchar(CInt(Opcion("puerto-ose", "8081")), False))
        ose.Start()
        Escuchar(CInt(Opcion("puerto-consulta", "8443")), True)
    End Sub

    Sub Escuchar(puerto As Integer, tls As Boolean)
        Dim l As New TcpListener(IPAddress.Loopback, puerto)
        l.Start()
        Console.WriteLine($"{Now:s} escuchando {If(tls, "https://localhost", "http://127.0.0.1")}:{puerto}")
        Do
            Dim c = l.AcceptTcpClient()
            ThreadPool.QueueUserWorkItem(Sub(o) Atender(c, tls))
        Loop
    End Sub

    ' Minimal HTTP/1.1: request line, headers, a Content-Length body; one request per connection.
    Sub Atender(c As TcpClient, tls As Boolean)
        Try
            Using c
                Dim s As Stream = c.GetStream()
                If tls Then
                    Dim ssl As New SslStream(s)
                    ssl.AuthenticateAsServer(cert)
                    s = ssl
                End If
                Dim cab As New StringBuilder
                Do Until cab.ToString().EndsWith(vbCrLf & vbCrLf)
                    Dim b = s.ReadByte()
                    If b < 0 Then Exit Sub
                    cab.Append(ChrW(b))
                Loop
                Dim lineas = cab.ToString().Split(vbCrLf)
                Dim h As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                For Each linea In lineas.Skip(1)
                    Dim p = linea.IndexOf(":"c)
                    If p > 0 Then h(linea.Substring(0, p).Trim()) = linea.Substring(p + 1).Trim()
                Next
                If h.GetValueOrDefault("Expect", "").ToLower() = "100-continue" Then
                    Dim cont = Encoding.ASCII.GetBytes("HTTP/1.1 100 Continue" & vbCrLf & vbCrLf)
                    s.Write(cont, 0, cont.Length)
                End If
                Dim cuerpo(CInt(h.GetValueOrDefault("Content-Length", "0")) - 1) As Byte
                s.ReadExactly(cuerpo)
                Dim texto = Encoding.UTF8.GetString(cuerpo)
                Dim estado As Integer
                Dim resp As String
                Try
                    resp = If(tls, Consulta(texto, estado), Ose(h.GetValueOrDefault("Authorization", ""), texto, estado))
                Catch ex As Exception
                    estado = 400
                    resp = "errors|" & ex.Message & "|" & vbCrLf
                End Try
                Dim datos = Encoding.UTF8.GetBytes(resp)
                Dim cabResp = Encoding.ASCII.GetBytes($"HTTP/1.1 {estado} {If(estado = 200, "OK", "Error")}{vbCrLf}Content-Type: {If(tls, "application/json", "text/plain")}; charset=utf-8{vbCrLf}Content-Length: {datos.Length}{vbCrLf}Connection: close{vbCrLf}{vbCrLf}")
                s.Write(cabResp, 0, cabResp.Length)
                s.Write(datos, 0, datos.Length)
                s.Flush()
                Console.WriteLine($"{Now:s} {lineas(0)} -> {estado} {resp.Replace(vbCrLf, " ").Replace(vbLf, " ")}")
            End Using
        Catch ex As Exception
            Console.WriteLine($"{Now:s} conexion fallida: {ex.Message}")
        End Try
    End Sub

    ' The OSE: header lines "campo|valor|", item lines of 16 fields "v1|...|v16|".
    Function Ose(autorizacion As String, txt As String, ByRef estado As Integer) As String
        estado = 401
        If autorizacion <> "Token token=" & tokenOse Then Return "errors|El token enviado no es valido|" & vbCrLf
        estado = 400
        Dim c As New Dictionary(Of String, String)
        Dim items = 0
        For Each linea In txt.Split(vbLf)
            Dim p = linea.TrimEnd(ControlChars.Cr).Split("|"c)
            If p.Length = 3 Then
                c(p(0).Trim()) = p(1).Trim()
            ElseIf p.Length >= 17 Then
                items += 1
            ElseIf p.Length > 1 Then
                Return "errors|Linea con formato no valido: " & linea.TrimEnd(ControlChars.Cr) & "|" & vbCrLf
            End If
        Next
        For Each k In {"tipo_de_comprobante", "serie", "numero", "fecha_de_emision", "total_igv", "total"}
            If c.GetValueOrDefault(k, "") = "" Then Return "errors|Falta el campo " & k & "|" & vbCrLf
        Next
        If items = 0 Then Return "errors|El documento no tiene items|" & vbCrLf
        Dim inv = CultureInfo.InvariantCulture
        Dim igv, total As Decimal
        If Not Decimal.TryParse(c("total_igv"), NumberStyles.AllowDecimalPoint, inv, igv) OrElse Not Decimal.TryParse(c("total"), NumberStyles.AllowDecimalPoint, inv, total) Then Return "errors|Los totales no son numeros validos|" & vbCrLf
        Dim tipo = Array.IndexOf({"1", "2", "3", "4"}, c("tipo_de_comprobante"))
        If tipo < 0 Then Return "errors|tipo_de_comprobante no valido|" & vbCrLf
        ' The hash here is the Base64 SHA-1 of the posted text itself, whereas the real service
        ' returns the digest of the signed XML it builds, so the two values never match.
        Dim hash = Convert.ToBase64String(SHA1.HashData(Encoding.UTF8.GetBytes(txt)))
        Dim qr = String.Join("|", If(c.GetValueOrDefault("ruc_emisor"), rucOse), {"01", "03", "07", "08"}(tipo), c("serie"), c("numero"),
            igv.ToString("0.00", inv), total.ToString("0.00", inv), c("fecha_de_emision"),
            c.GetValueOrDefault("cliente_tipo_de_documento", ""), c.GetValueOrDefault("cliente_numero_de_documento", ""), hash)
        estado = 200
        Return "aceptada_por_sunat|true|" & vbCrLf & "cadena_para_codigo_qr|" & qr & "||" & vbCrLf & "codigo_hash|" & hash & "|" & vbCrLf
    End Function

    ' The lookup: the padron.json entry of the RUC or DNI, or success false.
    Function Consulta(json As String, ByRef estado As Integer) As String
        estado = 200
        Dim pedido = JsonDocument.Parse(json).RootElement
        Dim n, d As JsonElement
        For Each tipo In {"ruc", "dni"}
            If pedido.TryGetProperty(tipo, n) AndAlso padron.GetProperty(tipo).TryGetProperty(n.ToString(), d) Then Return d.GetRawText()
        Next
        Return "{""success"": false, ""message"": ""No se encontraron datos para el numero consultado""}"
    End Function
End Module
