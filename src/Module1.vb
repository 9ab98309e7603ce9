Imports FontAwesome.Sharp
Imports System.Data.OleDb
Imports System.IO
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Services
Imports Google.Apis.Sheets.v4
Imports Google.Apis.Sheets.v4.Data
Imports Newtonsoft.Json
Imports System.Data
Imports System.Net.Http
Imports Google.Apis.Upload
Imports ThoughtWorks.QRCode
Imports System.Drawing.Imaging

Module Module1
    ''' <summary>
    ''' Loads one worksheet into the grid, using its first row as column names (HDR=YES). Any
    ''' failure only shows a message box, and the function returns True either way.
    ''' </summary>
    Public Function ImportExcellToDataGridView(ByRef path As String, ByVal hoja As String, ByVal Datagrid As DataGridView) As Boolean

        Try
            Dim xConnection As String = "Provider=Microsoft.ACE.OLEDB.12.0;" & "Data Source=" & path & ";Extended Properties=""Excel 12.0;Xml;HDR=YES;IMEX=2"";"
            Using xConn As New OleDbConnection(xConnection)
                ' Excel over OLE DB addresses a worksheet by its name followed by "$", in brackets.
                Using xComm As New OleDbCommand("Select * From [" & hoja & "$]")
                    Dim xDataSet As New DataSet
                    Using xAdapter As New OleDbDataAdapter
                        Dim xDataTable As New DataTable

                        xConn.Open()
                        xComm.Connection = xConn
                        xAdapter.SelectCommand = xComm
                        xAdapter.Fill(xDataSet)

                        ' Only the first table of the fill is shown.
                        xDataTable = xDataSet.Tables(0)
                        ' Clearing the columns first stops columns from a previously loaded sheet from
                        ' staying next to the new ones.
                        Datagrid.Columns.Clear()
                        Datagrid.DataSource = xDataTable
                    End Using
                End Using
            End Using

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Spells a non-negative whole number in capital Spanish words, using the long scale, where
    ''' BILLON is 10^12. Negative or fractional input never reaches a fixed case and keeps recursing
    ''' through the Is &lt; 20 branch.
    ''' </summary>
    Public Function Num2Text(ByVal value As Double) As String

        ' Case order matters. The exact values must come before each Is < range, because a range
        ' catches everything below its bound that earlier cases missed.
        Select Case value

            Case 0 : Num2Text = "CERO"
            Case 1 : Num2Text = "UN"
            Case 2 : Num2Text = "DOS"
            Case 3 : Num2Text = "TRES"
            Case 4 : Num2Text = "CUATRO"
            Case 5 : Num2Text = "CINCO"
            Case 6 : Num2Text = "SEIS"
            Case 7 : Num2Text = "SIETE"
            Case 8 : Num2Text = "OCHO"
            Case 9 : Num2Text = "NUEVE"
            Case 10 : Num2Text = "DIEZ"
            Case 11 : Num2Text = "ONCE"
            Case 12 : Num2Text = "DOCE"
            Case 13 : Num2Text = "TRECE"
            Case 14 : Num2Text = "CATORCE"
            Case 15 : Num2Text = "QUINCE"
            ' 16 to 19 are built from their units: 17 gives "DIECI" & "SIETE".
            Case Is < 20 : Num2Text = "DIECI" & Num2Text(value - 10)
            Case 20 : Num2Text = "VEINTE"
            ' 21 gives "VEINTIUN", because 1 maps to "UN".
            Case Is < 30 : Num2Text = "VEINTI" & Num2Text(value - 20)
            Case 30 : Num2Text = "TREINTA"
            Case 40 : Num2Text = "CUARENTA"
            Case 50 : Num2Text = "CINCUENTA"
            Case 60 : Num2Text = "SESENTA"
            Case 70 : Num2Text = "SETENTA"
            Case 80 : Num2Text = "OCHENTA"
            Case 90 : Num2Text = "NOVENTA"
            ' 35 gives TREINTA & " Y " & CINCO.
            Case Is < 100 : Num2Text = Num2Text(Int(value \ 10) * 10) & " Y " & Num2Text(value Mod 10)
            Case 100 : Num2Text = "CIEN"
            Case Is < 200 : Num2Text = "CIENTO " & Num2Text(value - 100)
            ' 200 gives "DOS" & "CIENTOS". 500, 700 and 900 have irregular forms and are listed
            ' separately.
            Case 200, 300, 400, 600, 800 : Num2Text = Num2Text(Int(value \ 100)) & "CIENTOS"
            Case 500 : Num2Text = "QUINIENTOS"
            Case 700 : Num2Text = "SETECIENTOS"
            Case 900 : Num2Text = "NOVECIENTOS"
            ' 345 gives TRESCIENTOS & " " & CUARENTA Y CINCO.
            Case Is < 1000 : Num2Text = Num2Text(Int(value \ 100) * 100) & " " & Num2Text(value Mod 100)
            Case 1000 : Num2Text = "MIL"
            Case Is < 2000 : Num2Text = "MIL " & Num2Text(value Mod 1000)
            Case Is < 1000000
                Num2Text = Num2Text(Int(value \ 1000)) & " MIL"
                ' A nonzero remainder converts to True. 25000 stays "VEINTICINCO MIL" with nothing
                ' appended.
                If value Mod 1000 Then Num2Text = Num2Text & " " & Num2Text(value Mod 1000)
            Case 1000000 : Num2Text = "UN MILLON"
            Case Is < 2000000 : Num2Text = "UN MILLON " & Num2Text(value Mod 1000000)
            Case Is < 1000000000000.0#
                ' Here the whole millions come from Int of a floating division rather than \.
                ' 3,250,000 gives TRES MILLONES DOSCIENTOS CINCUENTA MIL.
                Num2Text = Num2Text(Int(value / 1000000)) & " MILLONES"
                If (value - Int(value / 1000000) * 1000000) Then _
                                           Num2Text = Num2Text & " " & Num2Text(value - Int(value / 1000000) * 1000000)
            Case 1000000000000.0# : Num2Text = "UN BILLON"
            Case Is < 2000000000000.0# _
                              : Num2Text = "UN BILLON " & Num2Text(value - Int(value / 1000000000000.0#) * 1000000000000.0#)
            Case Else : Num2Text = Num2Text(Int(value / 1000000000000.0#)) & " BILLONES"
                If (value - Int(value / 1000000000000.0#) * 1000000000000.0#) _
                                           Then Num2Text = Num2Text & " " & Num2Text(value - Int(value / 1000000000000.0#) * 1000000000000.0#)
        End Select
        Return Num2Text
    End Function

    ''' <summary>
    ''' Spells an amount in lowercase Spanish words with a SOLES suffix. For 1234.5 it gives "un mil
    ''' doscientos treinta y cuatro  CON 50/100 SOLES". There are two spaces because every word
    ''' keeps its trailing space.
    ''' </summary>
    Public Function Letras2(ByVal numero As Double) As String

        Dim Numeros As String = ""
        Dim Palabras As String = ""
        Dim Listado As String = ""
        Dim Conversor As String = "N"
        Dim i As Integer
        Dim X As Integer
        ' The amount is first rounded to cents, so 12.995 reads "trece" and never "100/100".
        numero = Math.Round(numero, 2, MidpointRounding.AwayFromZero)
        If Mid(numero, 1, 1) = "-" Then 'EVALUAMOS SI EL NUMERO ES NEGATIVO
            ' This removes the sign from the text, which then converts back to a Double. The sign
            ' survives only as the "menos " prefix.
            numero = Mid(numero, 2, numero.ToString.Length - 1).ToString
            Numeros = "menos "
        End If
        For i = 1 To numero.ToString.Length
            If Mid(numero, 1, 1) = "0" Then
                numero = Val(Trim(Mid(numero, 2, numero.ToString.Length).ToString))
                If Trim(numero.ToString.Length) = 0 Then
                    Numeros = ""
                End If
            Else
                Exit For
            End If
        Next

        For i = 1 To Len(numero.ToString)
            ' The split only happens when the current culture writes a Double with a period.
            ' Palabras gets the integer digits and Listado gets the fraction digits.
            If Mid(numero, i, 1) = "." Then
                Conversor = "S"
            Else
                ' Conversor "S" means the tens digit has already said the units (10 to 15, or a
                ' round ten), so the units case below stays silent. "N" means the units digit must
                ' still be spoken.
                If Conversor = "N" Then
                    Palabras = Palabras & Mid(numero, i, 1)
                Else
                    Listado = Listado & Mid(numero, i, 1)
                End If
            End If
        Next
        ' A single fraction digit stands for tenths, so 12.5 is read as 50/100.
        If Len(Listado) = 1 Then Listado = Listado & "0"
        Conversor = "N"

        ' Above 999,999,999 no branch assigns Letras2, so the function returns Nothing.
        If Val(numero) <= 999999999 Then
            ' i is the digit's place counted from the right (1 = units, 4 = thousands, 7 =
            ' millions) and X is the same digit's position from the left. For "345", i=3 gives
            ' X=1, and i=1 gives X=3.
            For i = Len(Palabras) To 1 Step -1
                X = Len(Palabras) - (i - 1)
                Select Case i
                    Case 3, 6, 9
                        Select Case Mid(Palabras, X, 1)
                            Case "1"
                                ' Only 100 exactly is "cien". 101 to 199 start with "ciento ".
                                If Mid(Palabras, X + 1, 1) = "0" And Mid(Palabras, X + 2, 1) = "0" Then
                                    Numeros = Numeros & "cien "
                                Else
                                    Numeros = Numeros & "ciento "
                                End If
                            Case "2"
                                Numeros = Numeros & "doscientos "
                            Case "3"
                                Numeros = Numeros & "trescientos "
                            Case "4"
                                Numeros = Numeros & "cuatrocientos "
                            Case "5"
                                Numeros = Numeros & "quinientos "
                            Case "6"
                                Numeros = Numeros & "seiscientos "
                            Case "7"
                                Numeros = Numeros & "setecientos "
                            Case "8"
                                Numeros = Numeros & "ochocientos "
                            Case "9"
                                Numeros = Numeros & "novecientos "
                        End Select
                    Case 2, 5, 8
                        Conversor = "N"
                        Select Case Mid(Palabras, X, 1)
                            Case "1"
                                If Mid(Palabras, X + 1, 1) = "0" Then
                                    Conversor = "S"
                                    Numeros = Numeros & "diez "
                                End If
                                If Mid(Palabras, X + 1, 1) = "1" Then
                                    Conversor = "S"
                                    Numeros = Numeros & "once "
                                End If
                                If Mid(Palabras, X + 1, 1) = "2" Then
                                    Conversor = "S"
                                    Numeros = Numeros & "doce "
                                End If
                                If Mid(Palabras, X + 1, 1) = "3" Then
                                    Conversor = "S"
                                    Numeros = Numeros & "trece "
                                End If
                                If Mid(Palabras, X + 1, 1) = "4" Then
                                    Conversor = "S"
                                    Numeros = Numeros & "catorce "
                                End If
                                If Mid(Palabras, X + 1, 1) = "5" Then
                                    Conversor = "S"
                                    Numeros = Numeros & "quince "
                                End If
                                ' Digits 6 to 9 leave "dieci" open with no space, so the units
                                ' case completes it: 17 becomes "diecisiete ".
                                If Mid(Palabras, X + 1, 1) > "5" Then
                                    Conversor = "N"
                                    Numeros = Numeros & "dieci"
                                End If
                            Case "2"
                                If Mid(Palabras, X + 1, 1) = "0" Then
                                    Numeros = Numeros & "veinte "
                                    Conversor = "S"
                                Else
                                    Numeros = Numeros & "veinte y "
                                    Conversor = "N"
                                End If
                            Case "3"
                                If Mid(Palabras, X + 1, 1) = "0" Then
                                    Numeros = Numeros & "treinta "
                                    Conversor = "S"
                                Else
                                    Numeros = Numeros & "treinta y "
                                    Conversor = "N"
                                End If
                            Case "4"
                                If Mid(Palabras, X + 1, 1) = "0" Then
                                    Numeros = Numeros & "cuarenta "
                                    Conversor = "S"
                                Else
                                    Numeros = Numeros & "cuarenta y "
                                    Conversor = "N"
                                End If
                            Case "5"
                                If Mid(Palabras, X + 1, 1) = "0" Then
                                    Numeros = Numeros & "cincuenta "
                                    Conversor = "S"
                                Else
                                    Numeros = Numeros & "cincuenta y "
                                    Conversor = "N"
                                End If
                            Case "6"
                                If Mid(Palabras, X + 1, 1) = "0" Then
                                    Numeros = Numeros & "sesenta "
                                    Conversor = "S"
                                Else
                                    Numeros = Numeros & "sesenta y "
                                    Conversor = "N"
                                End If
                            Case "7"
                                If Mid(Palabras, X + 1, 1) = "0" Then
                                    Numeros = Numeros & "setenta "
                                    Conversor = "S"
                                Else
                                    Numeros = Numeros & "setenta y "
                                    Conversor = "N"
                                End If
                            Case "8"
                                If Mid(Palabras, X + 1, 1) = "0" Then
                                    Numeros = Numeros & "ochenta "
                                    Conversor = "S"
                                Else
                                    Numeros = Numeros & "ochenta y "
                                    Conversor = "N"
                                End If
                            Case "9"
                                If Mid(Palabras, X + 1, 1) = "0" Then
                                    Numeros = Numeros & "noventa "
                                    Conversor = "S"
                                Else
                                    Numeros = Numeros & "noventa y "
                                    Conversor = "N"
                                End If
                        End Select
                    Case 1, 4, 7
                        Select Case Mid(Palabras, X, 1)
                            Case "1"
                                If Conversor = "N" Then
                                    ' Only the final units digit says "uno". Thousands and
                                    ' millions use "un", so 1000 becomes "un mil ".
                                    If i = 1 Then
                                        Numeros = Numeros & "uno "
                                    Else
                                        Numeros = Numeros & "un "
                                    End If
                                End If
                            Case "2"
                                If Conversor = "N" Then
                                    Numeros = Numeros & "dos "
                                End If
                            Case "3"
                                If Conversor = "N" Then
                                    Numeros = Numeros & "tres "
                                End If
                            Case "4"
                                If Conversor = "N" Then
                                    Numeros = Numeros & "cuatro "
                                End If
                            Case "5"
                                If Conversor = "N" Then
                                    Numeros = Numeros & "cinco "
                                End If
                            Case "6"
                                If Conversor = "N" Then
                                    Numeros = Numeros & "seis "
                                End If
                            Case "7"
                                If Conversor = "N" Then
                                    Numeros = Numeros & "siete "
                                End If
                            Case "8"
                                If Conversor = "N" Then
                                    Numeros = Numeros & "ocho "
                                End If
                            Case "9"
                                If Conversor = "N" Then
                                    Numeros = Numeros & "nueve "
                                End If
                        End Select
                End Select
                If i = 4 Then

                    If Right(Mid(Palabras, 1, X), 3) <> "000" Or Len(Palabras) <= 6 Then
                        Numeros = Numeros & "mil "
                    End If
                End If
                If i = 7 Then

                    ' Only a seven-digit number starting with 1 takes the singular "millón".
                    If Len(Palabras) = 7 And Mid(Palabras, 1, 1) = "1" Then
                        Numeros = Numeros & "millón "
                    Else
                        Numeros = Numeros & "millones "
                    End If
                End If
            Next
            If Listado <> "" Then

                If Numeros = "" Then
                    Numeros = "CERO"
                End If
                If Listado.Length > 2 Then
                    ' The rounding above leaves at most two decimals; a longer fraction would round
                    ' here on its third digit.
                    Dim j2 As String = Format(Val(Mid(Listado, 1, 3)) / 10, "00")
                    Letras2 = Numeros & " CON " & j2 & "/100 SOLES"
                Else
                    Letras2 = Numeros & " CON " & Listado & "/100 SOLES"
                End If
            Else
                If Numeros = "" Then
                    Letras2 = "CERO CON 00/100 SOLES"
                Else
                    ' Whole amounts always read "00/100".
                    Letras2 = Numeros & " CON 00/100 SOLES"
                End If

            End If
        End If
    End Function

End Module
