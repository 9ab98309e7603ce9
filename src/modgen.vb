' Holds application-wide state in public module fields that any code in the program can read or
' set, and Letras, which writes an amount as Spanish words followed by its cents as "CON nn/100".
' Letras rounds the amount to two decimals and splits it at the decimal point. It then walks the
' integer digits from left to right, treating each as hundreds, tens or units by its place counted
' from the right. As it passes the thousands and millions places, it appends mil and millón or
' millones. Only amounts up to 999999999 are converted.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Text.RegularExpressions
Imports System.Drawing.Drawing2D


Module modgen
    ''' <summary>
    ''' These fields start as Nothing or 0 and hold whatever was last assigned; nothing in this
    ''' module sets them except fechalimite.
    ''' </summary>
    Public Xus As String
    Public xus_id As Integer
    Public xlocal As String
    Public xloc_id As Integer
    Public xnivel As Integer
    Public cadenasql As String
    Public baseDatos As String
    ''' <summary>
    ''' Set once when the module is first used, to three days before that moment as an eight-digit
    ''' yyyyMMdd string; it is not refreshed while the program keeps running.
    ''' </summary>
    Public fechalimite As String = Format(Now.AddDays(-3), "yyyyMMdd")

    Public registrosGrilla As Integer
    Public empresa As String
    Public xprinter1 As String
    Public serieP As String
    Public SerieB As String
    Public SerieF As String
    Public codEstab As String
    Public xlocalus As String
    Public xcopera As String
    Public rutaApi As String
    Public tokenApi As String
    Public nombreEmpresa As String
    Public rucEmpresa As String

    ''' <summary>
    ''' Takes the amount as a string and returns words plus cents: "125" gives "ciento veinte y
    ''' cinco  CON 00/100 ", with two spaces because every word carries its own trailing space
    ''' before " CON ". Zero gives "CERO CON 00/100 ". Amounts above 999999999 skip the conversion,
    ''' so Letras is never assigned and the function returns Nothing.
    ''' </summary>
    Function Letras(ByVal numero As String) As String

        '******************** Convierte numeros a letras ***************************

        Dim num_letra As String = ""
        Dim num_letra1 As String = ""
        Dim num_letra2 As String = ""
        ' sw first marks whether the scan has passed the decimal point, N before it and S after.
        Dim sw As String = "N"

        ' The amount is first rounded to cents, so "12.995" reads "trece" and never "100/100".
        numero = Math.Round(Val(numero), 2, MidpointRounding.AwayFromZero)
        ' A leading minus is stripped and "menos " starts the words, so "-12.5" continues as
        ' "12.5".
        If Mid(numero, 1, 1) = "-" Then
            numero = Mid(numero, 2, numero.ToString.Length - 1).ToString
            num_letra = "menos "
        End If

        Dim j As Integer
        ' Strips leading zeros one at a time, with the bound taken from the length before
        ' stripping. "0.5" becomes ".5", and "0" becomes empty, which also clears any "menos "
        ' already written.
        For j = 1 To numero.ToString.Length
            If Mid(numero, 1, 1) = "0" Then
                numero = (Trim(Mid(numero, 2, numero.ToString.Length).ToString))
                If Trim(numero.ToString.Length) = 0 Then
                    num_letra = ""
                End If
            Else
                Exit For
            End If
        Next j

        Dim i As Integer
        ' Digits before the point go to num_letra1 and digits after it go to num_letra2, so "12.5"
        ' gives "12" and "5".
        For i = 1 To Len(numero)
            If Mid(numero, i, 1) = "." Then
                sw = "S"
            Else
                If sw = "N" Then
                    num_letra1 = num_letra1 & Mid(numero, i, 1)
                Else
                    num_letra2 = num_letra2 & Mid(numero, i, 1)
                End If
            End If
        Next i

        ' A single decimal digit is tens of cents, so "5" is padded to "50".
        If Len(num_letra2) = 1 Then
            num_letra2 = num_letra2 & "0"
        End If

        ' sw is reused here. A tens digit that already said the whole pair (diez to quince,
        ' veinte, treinta...) sets "S", and the units digit after it stays silent. Every tens digit
        ' first clears it, so a zero tens digit leaves its units to be said: 10005 ends in "cinco ".
        sw = "N"

        '----- conversiones group 1 and group 2 ---- 

        If Val(numero) <= 999999999 Then
            ' i is the digit's place counted from the right and y its position from the left, so
            ' for "125" the loop sees (i=3, y=1) "1", (i=2, y=2) "2" and (i=1, y=3) "5".
            For i = Len(num_letra1) To 1 Step -1
                Dim y As Integer = Len(num_letra1) - (i - 1)
                Select Case i
                    ' Hundreds look two digits ahead and tens one digit ahead within num_letra1;
                    ' at these places those digits always exist.
                    Case 9, 6, 3
                        'centenas            
                        Select Case (Mid(num_letra1, y, 1))
                            Case "1"
                                ' Exactly 100 within its group reads "cien": 100 gives "cien " and
                                ' 100000 gives "cien mil ", while 125 gives "ciento ".
                                If Mid(num_letra1, y + 1, 1) = "0" And Mid(num_letra1, y + 2, 1) = "0" Then
                                    num_letra = num_letra & "cien "
                                Else
                                    num_letra = num_letra & "ciento "
                                End If
                            Case "2"
                                num_letra = num_letra & "doscientos "
                            Case "3"
                                num_letra = num_letra & "trescientos "
                            Case "4"
                                num_letra = num_letra & "cuatrocientos "
                            Case "5"
                                num_letra = num_letra & "quinientos "
                            Case "6"
                                num_letra = num_letra & "seiscientos "
                            Case "7"
                                num_letra = num_letra & "setecientos "
                            Case "8"
                                num_letra = num_letra & "ochocientos "
                            Case "9"
                                num_letra = num_letra & "novecientos "
                        End Select

                    Case 2, 5, 8
                        'decenas                    
                        sw = "N"
                        Select Case (Mid(num_letra1, y, 1))
                            Case "1"
                                If Mid(num_letra1, y + 1, 1) = "0" Then
                                    sw = "S"
                                    num_letra = num_letra & "diez "
                                End If
                                If Mid(num_letra1, y + 1, 1) = "1" Then
                                    sw = "S"
                                    num_letra = num_letra & "once "
                                End If
                                If Mid(num_letra1, y + 1, 1) = "2" Then
                                    sw = "S"
                                    num_letra = num_letra & "doce "
                                End If
                                If Mid(num_letra1, y + 1, 1) = "3" Then
                                    sw = "S"
                                    num_letra = num_letra & "trece "
                                End If
                                If Mid(num_letra1, y + 1, 1) = "4" Then
                                    sw = "S"
                                    num_letra = num_letra & "catorce "
                                End If
                                If Mid(num_letra1, y + 1, 1) = "5" Then
                                    sw = "S"
                                    num_letra = num_letra & "quince "
                                End If
                                ' From 16 to 19, "dieci" is written with no space and sw stays N,
                                ' so the units digit completes the word: 17 gives "diecisiete ".
                                If Mid(num_letra1, y + 1, 1) > "5" Then
                                    sw = "N"
                                    num_letra = num_letra & "dieci"
                                End If
                            Case "2"
                                If Mid(num_letra1, y + 1, 1) = "0" Then
                                    num_letra = num_letra & "veinte "
                                    sw = "S"
                                Else
                                    ' A non-zero units digit after 2 to 9 tens is joined with "y",
                                    ' so 25 gives "veinte y cinco ".
                                    num_letra = num_letra & "veinte y "
                                    sw = "N"
                                End If
                            Case "3"
                                If Mid(num_letra1, y + 1, 1) = "0" Then
                                    num_letra = num_letra & "treinta "
                                    sw = "S"
                                Else
                                    num_letra = num_letra & "treinta y "
                                    sw = "N"
                                End If
                            Case "4"
                                If Mid(num_letra1, y + 1, 1) = "0" Then
                                    num_letra = num_letra & "cuarenta "
                                    sw = "S"
                                Else
                                    num_letra = num_letra & "cuarenta y "
                                    sw = "N"
                                End If
                            Case "5"
                                If Mid(num_letra1, y + 1, 1) = "0" Then
                                    num_letra = num_letra & "cincuenta "
                                    sw = "S"
                                Else
                                    num_letra = num_letra & "cincuenta y "
                                    sw = "N"
                                End If
                            Case "6"
                                If Mid(num_letra1, y + 1, 1) = "0" Then
                                    num_letra = num_letra & "sesenta "
                                    sw = "S"
                                Else
                                    num_letra = num_letra & "sesenta y "
                                    sw = "N"
                                End If
                            Case "7"
                                If Mid(num_letra1, y + 1, 1) = "0" Then
                                    num_letra = num_letra & "setenta "
                                    sw = "S"
                                Else
                                    num_letra = num_letra & "setenta y "
                                    sw = "N"
                                End If
                            Case "8"
                                If Mid(num_letra1, y + 1, 1) = "0" Then
                                    num_letra = num_letra & "ochenta "
                                    sw = "S"
                                Else
                                    num_letra = num_letra & "ochenta y "
                                    sw = "N"
                                End If
                            Case "9"
                                If Mid(num_letra1, y + 1, 1) = "0" Then
                                    num_letra = num_letra & "noventa "
                                    sw = "S"
                                Else
                                    num_letra = num_letra & "noventa y "
                                    sw = "N"
                                End If
                        End Select

                    Case 1, 4, 7
                        '    unidades                  
                        Select Case (Mid(num_letra1, y, 1))
                            Case "1"
                                If sw = "N" Then
                                    ' A 1 in the last place reads "uno", but in the thousands or
                                    ' millions place it reads "un" to go before mil or millón:
                                    ' 21000 gives "veinte y un mil ", and 1 gives "uno ".
                                    If i = 1 Then
                                        num_letra = num_letra & "uno "
                                    Else
                                        num_letra = num_letra & "un "
                                    End If
                                End If
                            Case "2"
                                If sw = "N" Then
                                    num_letra = num_letra & "dos "
                                End If
                            Case "3"
                                If sw = "N" Then
                                    num_letra = num_letra & "tres "
                                End If
                            Case "4"
                                If sw = "N" Then
                                    num_letra = num_letra & "cuatro "
                                End If
                            Case "5"
                                If sw = "N" Then
                                    num_letra = num_letra & "cinco "
                                End If
                            Case "6"
                                If sw = "N" Then
                                    num_letra = num_letra & "seis "
                                End If
                            Case "7"
                                If sw = "N" Then
                                    num_letra = num_letra & "siete "
                                End If
                            Case "8"
                                If sw = "N" Then
                                    num_letra = num_letra & "ocho "
                                End If
                            Case "9"
                                If sw = "N" Then
                                    num_letra = num_letra & "nueve "
                                End If
                        End Select

                End Select

                If i = 4 Then
                    ' mil follows unless the thousands group (the three digits ending at y) is 000.
                    ' With six or fewer digits it is always added: 1000 gives "un mil ", and 1000010
                    ' gives "un millón diez ".
                    If Right(Mid(num_letra1, 1, y), 3) <> "000" Or Len(num_letra1) <= 6 Then

                        num_letra = num_letra & "mil "
                    End If
                End If

                If i = 7 Then
                    ' The singular millón is used only when the number has exactly seven digits
                    ' and starts with 1, so 1000000 gives "un millón " and 2000000 gives "dos
                    ' millones ".
                    If Len(num_letra1) = 7 And Mid(num_letra1, 1, 1) = "1" Then
                        num_letra = num_letra & "millón "
                    Else
                        num_letra = num_letra & "millones "
                    End If
                End If
            Next i

            '----------- group 2 -------------------------------

            If num_letra2 <> "" Then
                ' With only cents, the integer words are empty, so "0.5" ends as "CERO CON 50/100
                ' ".
                If num_letra = "" Then
                    num_letra = "CERO"
                Else
                End If
                If num_letra2.Length > 2 Then
                    ' The rounding above leaves at most two decimals; a longer fraction would round
                    ' here on its third digit.
                    Dim v_centavos = Format(Val(Mid(num_letra2, 1, 3)) / 10, "00")
                    Letras = num_letra & " CON " & v_centavos & "/100 "
                Else
                    ' Two decimal digits are used as they are, so 12.05 gives "doce  CON 05/100 ".
                    Letras = num_letra & " CON " & num_letra2 & "/100 "
                End If

            Else
                If num_letra = "" Then
                    Letras = "CERO CON 00/100 "
                Else
                    ' Whole amounts end in " CON 00/100 ".
                    Letras = num_letra & " CON 00/100 "
                End If

            End If

        End If
        '*********************************************************
    End Function

End Module
