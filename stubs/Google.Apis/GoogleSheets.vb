' Stand-in for Google.Apis.Sheets.v4 and Google.Apis.Auth (not served here; Google is out of
' reach): the members clsGoogleSheets calls. A spreadsheet's sheet is kept as a local CSV file
' named "<spreadsheet id>_<sheet>.csv" in the folder "GoogleSheets" beside the program.
Imports System.Collections.Generic
Imports System.IO
Imports System.Text

Namespace Google.Apis.Auth.OAuth2

    Public Class GoogleCredential
        Public ReadOnly Property Cuenta As String
        Public ReadOnly Property Alcances As String()

        Private Sub New(cuenta As String, alcances As String())
            Me.Cuenta = cuenta
            Me.Alcances = alcances
        End Sub

        ''' <summary>
        ''' Only checks that the text holds the service_account and private_key names and reads
        ''' client_email, with no JSON parsing and no key loading; the library's FromFile parses the
        ''' whole credential JSON and builds a signing key from it.
        ''' </summary>
        Public Shared Function FromFile(ruta As String) As GoogleCredential
            Dim archivo As String = ruta.Replace("\"c, Path.DirectorySeparatorChar).Replace("/"c, Path.DirectorySeparatorChar)
            Dim texto As String = File.ReadAllText(archivo)
            If Not texto.Contains("""service_account""") OrElse Not texto.Contains("""private_key""") Then
                Throw New InvalidOperationException("Error deserializing JSON credential data.")
            End If
            Dim correo As String = Campo(texto, "client_email")
            Return New GoogleCredential(correo, New String() {})
        End Function

        Public Function CreateScoped(ParamArray alcances As String()) As GoogleCredential
            Return New GoogleCredential(Cuenta, alcances)
        End Function

        Private Shared Function Campo(texto As String, nombre As String) As String
            Dim i As Integer = texto.IndexOf("""" & nombre & """")
            If i < 0 Then Return ""
            i = texto.IndexOf(""""c, texto.IndexOf(":"c, i) + 1)
            Return texto.Substring(i + 1, texto.IndexOf(""""c, i + 1) - i - 1)
        End Function
    End Class

End Namespace

Namespace Google.Apis.Services

    Public MustInherit Class BaseClientService
        Public Class Initializer
            Public Property HttpClientInitializer As Object
            Public Property ApplicationName As String
        End Class
    End Class

End Namespace

Namespace Google.Apis.Sheets.v4.Data

    Public Class ClearValuesRequest
    End Class

    Public Class ValueRange
        Public Property Values As IList(Of IList(Of Object))
    End Class

End Namespace

Namespace Google.Apis.Sheets.v4

    Public Class SheetsService
        Inherits Google.Apis.Services.BaseClientService

        Public Class Scope
            Public Const Spreadsheets As String = "https://www.googleapis.com/auth/spreadsheets"
        End Class

        Public ReadOnly Property Spreadsheets As SpreadsheetsResource

        Public Sub New(inicio As Initializer)
            If TypeOf inicio.HttpClientInitializer IsNot Google.Apis.Auth.OAuth2.GoogleCredential Then
                Throw New ArgumentException("HttpClientInitializer")
            End If
            Spreadsheets = New SpreadsheetsResource()
        End Sub
    End Class

    Public Class SpreadsheetsResource
        Public ReadOnly Property Values As New ValuesResource()

        Public Class ValuesResource

            Public Function Clear(cuerpo As Data.ClearValuesRequest, spreadsheetId As String, rango As String) As ClearRequest
                Return New ClearRequest(spreadsheetId, rango)
            End Function

            Public Function Update(cuerpo As Data.ValueRange, spreadsheetId As String, rango As String) As UpdateRequest
                Return New UpdateRequest(cuerpo, spreadsheetId, rango)
            End Function

            Public Class ClearRequest
                Private ReadOnly libro As String, rango As String
                Friend Sub New(libro As String, rango As String)
                    Me.libro = libro : Me.rango = rango
                End Sub

                ''' <summary>
                ''' Blanks the cells from the start column to the end column in every stored row,
                ''' whatever rows the range names; the Sheets API clears only the cells inside the
                ''' range.
                ''' </summary>
                Public Function Execute() As Object
                    Dim hoja As New Hoja(libro, rango)
                    For Each fila In hoja.Celdas
                        For c As Integer = hoja.Columna To Math.Min(fila.Count - 1, hoja.UltimaColumna)
                            fila(c) = ""
                        Next
                    Next
                    hoja.Guardar()
                    Return Nothing
                End Function
            End Class

            Public Class UpdateRequest
                Public Enum ValueInputOptionEnum
                    INPUTVALUEOPTIONUNSPECIFIED
                    RAW
                    USERENTERED
                End Enum

                Public Property ValueInputOption As ValueInputOptionEnum? = Nothing
                Private ReadOnly cuerpo As Data.ValueRange, libro As String, rango As String

                Friend Sub New(cuerpo As Data.ValueRange, libro As String, rango As String)
                    Me.cuerpo = cuerpo : Me.libro = libro : Me.rango = rango
                End Sub

                Public Function Execute() As Object
                    ' Throws InvalidOperationException locally, while with the real library the
                    ' server rejects the request and the call fails with a GoogleApiException. The
                    ' option's value is otherwise ignored: every value is stored as its ToString
                    ' text, whereas USER_ENTERED input is parsed by Sheets as if typed.
                    If ValueInputOption Is Nothing Then Throw New InvalidOperationException("valueInputOption is required")
                    Dim hoja As New Hoja(libro, rango)
                    For r As Integer = 0 To cuerpo.Values.Count - 1
                        While hoja.Celdas.Count <= hoja.Fila + r
                            hoja.Celdas.Add(New List(Of String))
                        End While
                        Dim fila = hoja.Celdas(hoja.Fila + r)
                        For c As Integer = 0 To cuerpo.Values(r).Count - 1
                            While fila.Count <= hoja.Columna + c
                                fila.Add("")
                            End While
                            Dim valor = cuerpo.Values(r)(c)
                            fila(hoja.Columna + c) = If(valor Is Nothing, "", valor.ToString())
                        Next
                    Next
                    hoja.Guardar()
                    Return Nothing
                End Function
            End Class
        End Class
    End Class

    ' A sheet held as CSV, and the A1-style range an operation starts at.
    Friend Class Hoja
        Public ReadOnly Archivo As String
        Public ReadOnly Celdas As New List(Of List(Of String))
        Public Fila As Integer, Columna As Integer, UltimaColumna As Integer = Integer.MaxValue

        Public Sub New(libro As String, rango As String)
            Dim partes = rango.Split("!"c)
            Dim carpeta = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GoogleSheets")
            Directory.CreateDirectory(carpeta)
            Archivo = Path.Combine(carpeta, libro & "_" & partes(0) & ".csv")
            Dim celdasRango = If(partes.Length > 1, partes(1), "A1").Split(":"c)
            Columna = NumeroColumna(celdasRango(0))
            Dim digitos = New String(celdasRango(0).Where(Function(ch) Char.IsDigit(ch)).ToArray())
            Fila = If(digitos = "", 0, CInt(digitos) - 1)
            If celdasRango.Length > 1 Then UltimaColumna = NumeroColumna(celdasRango(1))
            If File.Exists(Archivo) Then
                For Each linea In File.ReadAllLines(Archivo, Encoding.UTF8)
                    Celdas.Add(LeerLinea(linea))
                Next
            End If
        End Sub

        Private Shared Function NumeroColumna(celda As String) As Integer
            Dim n As Integer = 0
            For Each ch In celda.ToUpperInvariant()
                If ch < "A"c OrElse ch > "Z"c Then Exit For
                n = n * 26 + (AscW(ch) - AscW("A"c) + 1)
            Next
            Return n - 1
        End Function

        Private Shared Function LeerLinea(linea As String) As List(Of String)
            Dim campos As New List(Of String), actual As New StringBuilder(), comillas As Boolean = False
            For i As Integer = 0 To linea.Length - 1
                Dim ch = linea(i)
                If comillas Then
                    If ch = """"c AndAlso i + 1 < linea.Length AndAlso linea(i + 1) = """"c Then
                        actual.Append(ch) : i += 1
                    ElseIf ch = """"c Then
                        comillas = False
                    Else
                        actual.Append(ch)
                    End If
                ElseIf ch = """"c Then
                    comillas = True
                ElseIf ch = ","c Then
                    campos.Add(actual.ToString()) : actual.Clear()
                Else
                    actual.Append(ch)
                End If
            Next
            campos.Add(actual.ToString())
            Return campos
        End Function

        Public Sub Guardar()
            Dim lineas = Celdas.Select(Function(f) String.Join(",", f.Select(Function(v) If(v.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0, """" & v.Replace("""", """""") & """", v))))
            File.WriteAllLines(Archivo, lineas.ToArray(), New UTF8Encoding(False))
        End Sub
    End Class

End Namespace
