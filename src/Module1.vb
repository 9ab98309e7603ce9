' Loads one worksheet of an Excel workbook into a grid and spells numbers out as Spanish words.
' The workbook is read through the ACE OLE DB provider into a DataTable, which then becomes the
' grid's data source. Whole numbers are spelled in capitals by a recursive routine that peels off
' the largest unit on each call. Money amounts are spelled digit by digit from their text form,
' with a cents fraction and SOLES at the end. The three functions share no state and can be called
' in any order.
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
    ''' Reads every row of sheet hoja from the workbook at path and binds the rows to Datagrid.
    ''' Callers get True whether or not the load worked, because any exception is shown in a message
    ''' box and then swallowed.
    ''' </summary>
    Public Function ImportExcellToDataGridView(ByRef path As String, ByVal hoja As String, ByVal Datagrid As DataGridView) As Boolean

        Try
            ' HDR=YES makes the first sheet row supply the column names. Excel 12.0 Xml is the
            ' provider's setting for the xlsx format.
            Dim xConnection As String = "Provider=Microsoft.ACE.OLEDB.12.0;" & "Data Source=" & path & ";Extended Properties=""Excel 12.0;Xml;HDR=YES;IMEX=2"";"
            Using xConn As New OleDbConnection(xConnection)
                ' The sheet name is wrapped as [name$], the provider's form for a whole worksheet,
                ' so hoja is the tab name as it appears in Excel.
                Using xComm As New OleDbCommand("Select * From [" & hoja & "$]")
                    Dim xDataSet As New DataSet
                    Using xAdapter As New OleDbDataAdapter
                        Dim xDataTable As New DataTable

                        xConn.Open()
                        xComm.Connection = xConn
                        xAdapter.SelectCommand = xComm
                        ' Fill creates the result table inside the DataSet, and that table is
                        ' picked up below as Tables(0).
                        xAdapter.Fill(xDataSet)

                        xDataTable = xDataSet.Tables(0)
                        ' Old columns are removed before binding, so the grid shows only this
                        ' sheet's columns.
                        Datagrid.Columns.Clear()
                        ' The DataTable stays bound after the Using blocks end, because only the
                        ' connection, command and adapter are disposed.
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
    ''' The cases are tested top to bottom, so each "Is &lt;" range only sees values the earlier
    ''' exact cases let through. Each case either names the value outright or writes the leading
    ''' part and calls itself on the remainder. The cases are written for whole numbers from zero
    ''' upward, and BILLON here means 10^12.
    ''' </summary>
    Public Function Num2Text(ByVal value As Double) As String

        Select Case value

            Case 0 : Num2Text = "CERO"
            ' One is UN, the form used before MIL and MILLON, and it also carries into compounds,
            ' so 21 gives VEINTIUN.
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
            ' Only 16 to 19 reach this line. For example, 17 becomes DIECI plus Num2Text(7),
            ' giving DIECISIETE.
            Case Is < 20 : Num2Text = "DIECI" & Num2Text(value - 10)
            Case 20 : Num2Text = "VEINTE"
            ' Values 21 to 29 are joined without a space, so 25 gives VEINTICINCO.
            Case Is < 30 : Num2Text = "VEINTI" & Num2Text(value - 20)
            Case 30 : Num2Text = "TREINTA"
            Case 40 : Num2Text = "CUARENTA"
            Case 50 : Num2Text = "CINCUENTA"
            Case 60 : Num2Text = "SESENTA"
            Case 70 : Num2Text = "SETENTA"
            Case 80 : Num2Text = "OCHENTA"
            Case 90 : Num2Text = "NOVENTA"
            ' For 45, the integer division gives 4, times 10 is 40, so the result is CUARENTA,
            ' then Y, then Num2Text(5), giving CUARENTA Y CINCO.
            Case Is < 100 : Num2Text = Num2Text(Int(value \ 10) * 10) & " Y " & Num2Text(value Mod 10)
            Case 100 : Num2Text = "CIEN"
            Case Is < 200 : Num2Text = "CIENTO " & Num2Text(value - 100)
            ' These hundreds are formed by joining the digit word to CIENTOS, so 300 gives
            ' TRESCIENTOS. The irregular 500, 700 and 900 are named outright below.
            Case 200, 300, 400, 600, 800 : Num2Text = Num2Text(Int(value \ 100)) & "CIENTOS"
            Case 500 : Num2Text = "QUINIENTOS"
            Case 700 : Num2Text = "SETECIENTOS"
            Case 900 : Num2Text = "NOVECIENTOS"
            ' For 345, Num2Text(300) and Num2Text(45) are joined by a space, giving TRESCIENTOS
            ' CUARENTA Y CINCO.
            Case Is < 1000 : Num2Text = Num2Text(Int(value \ 100) * 100) & " " & Num2Text(value Mod 100)
            Case 1000 : Num2Text = "MIL"
            ' No UN precedes MIL here, so 1500 gives MIL QUINIENTOS.
            Case Is < 2000 : Num2Text = "MIL " & Num2Text(value Mod 1000)
            Case Is < 1000000
                Num2Text = Num2Text(Int(value \ 1000)) & " MIL"
                ' The remainder is used as a Boolean, so any non-zero value counts as True. For
                ' 25300 this adds TRESCIENTOS after VEINTICINCO MIL, while 2000 stops at DOS MIL.
                If value Mod 1000 Then Num2Text = Num2Text & " " & Num2Text(value Mod 1000)
            Case 1000000 : Num2Text = "UN MILLON"
            Case Is < 2000000 : Num2Text = "UN MILLON " & Num2Text(value Mod 1000000)
            Case Is < 1000000000000.0#
                ' For 3200000, Int(3.2) gives 3, so the result is TRES MILLONES. The remainder
                ' 200000 then adds DOSCIENTOS MIL.
                Num2Text = Num2Text(Int(value / 1000000)) & " MILLONES"
                If (value - Int(value / 1000000) * 1000000) Then _
                                           Num2Text = Num2Text & " " & Num2Text(value - Int(value / 1000000) * 1000000)
            Case 1000000000000.0# : Num2Text = "UN BILLON"
            Case Is < 2000000000000.0# _
                              : Num2Text = "UN BILLON " & Num2Text(value - Int(value / 1000000000000.0#) * 1000000000000.0#)
            ' At 2 x 10^12 and above, the count of billones is spelled recursively, and any
            ' non-zero remainder below 10^12 follows it.
            Case Else : Num2Text = Num2Text(Int(value / 1000000000000.0#)) & " BILLONES"
                If (value - Int(value / 1000000000000.0#) * 1000000000000.0#) _
                                           Then Num2Text = Num2Text & " " & Num2Text(value - Int(value / 1000000000000.0#) * 1000000000000.0#)
        End Select
        Return Num2Text
    End Function

    ''' <summary>
    ''' Writes an amount as lowercase words for the whole part, then " CON ", the cents as two
    ''' digits over 100, and SOLES. Unlike Num2Text, it works on the characters of the amount's text
    ''' and picks words by each digit's place. Amounts above 999999999 skip all the word building,
    ''' and the function returns Nothing because Letras2 is never assigned.
    ''' </summary>
    Public Function Letras2(ByVal numero As Double) As String

        Dim Texto As String = ""
        Dim Enteros As String = ""
        Dim Decimales As String = ""
        ' Sw first records whether the period has been passed during the split.
        Dim Sw As String = "N"
        Dim i As Integer
        Dim X As Integer
        ' The amount is first rounded to cents, so 12.995 reads "trece" and never "100/100".
        numero = Math.Round(numero, 2, MidpointRounding.AwayFromZero)
        ' Mid reads the Double's text form, so its first character shows the sign. The minus is
        ' cut from that text, the rest converts back into numero as a positive value, and "menos "
        ' starts the words.
        If Mid(numero, 1, 1) = "-" Then 'EVALUAMOS SI EL NUMERO ES NEGATIVO
            numero = Mid(numero, 2, numero.ToString.Length - 1).ToString
            Texto = "menos "
        End If
        For i = 1 To numero.ToString.Length
            If Mid(numero, 1, 1) = "0" Then
                numero = Val(Trim(Mid(numero, 2, numero.ToString.Length).ToString))
                If Trim(numero.ToString.Length) = 0 Then
                    Texto = ""
                End If
            Else
                Exit For
            End If
        Next

        For i = 1 To Len(numero.ToString)
            ' The split only happens when the current culture writes a Double with a period.
            ' Enteros gets the integer digits and Decimales gets the fraction digits.
            If Mid(numero, i, 1) = "." Then
                Sw = "S"
            Else
                If Sw = "N" Then
                    Enteros = Enteros & Mid(numero, i, 1)
                Else
                    Decimales = Decimales & Mid(numero, i, 1)
                End If
            End If
        Next
        ' A single fraction digit is padded, so 12.5 gives "5" and then "50", which reads 50/100
        ' and not 5/100.
        If Len(Decimales) = 1 Then Decimales = Decimales & "0"
        ' From here Sw "S" means the tens digit has already said the units (10 to 15, or a
        ' round ten), so the units case below stays silent. "N" means the units digit must
        ' still be spoken.
        Sw = "N"

        ' Place words exist only for i up to 9, that is, at most nine whole digits.
        If Val(numero) <= 999999999 Then
            For i = Len(Enteros) To 1 Step -1
                ' i is the digit's place counted from the right (1 units, 2 tens, 3 hundreds, 4
                ' thousands and so on). X is that same digit's position counted from the left, as
                ' Mid needs. For "1250", i=4 gives X=1, the digit 1.
                X = Len(Enteros) - (i - 1)
                Select Case i
                    Case 3, 6, 9
                        Select Case Mid(Enteros, X, 1)
                            Case "1"
                                ' For 100, and for 100000 in the thousands group, this writes
                                ' cien. Numbers such as 105 or 120 take ciento. A hundreds digit
                                ' of 0 matches no case and adds nothing.
                                If Mid(Enteros, X + 1, 1) = "0" And Mid(Enteros, X + 2, 1) = "0" Then
                                    Texto = Texto & "cien "
                                Else
                                    Texto = Texto & "ciento "
                                End If
                            Case "2"
                                Texto = Texto & "doscientos "
                            Case "3"
                                Texto = Texto & "trescientos "
                            Case "4"
                                Texto = Texto & "cuatrocientos "
                            Case "5"
                                Texto = Texto & "quinientos "
                            Case "6"
                                Texto = Texto & "seiscientos "
                            Case "7"
                                Texto = Texto & "setecientos "
                            Case "8"
                                Texto = Texto & "ochocientos "
                            Case "9"
                                Texto = Texto & "novecientos "
                        End Select
                    Case 2, 5, 8
                        ' Sw is reset at every tens digit, so the units digit is spoken unless
                        ' this tens digit has already covered it. A tens digit of 0 matches no
                        ' case and leaves Sw at N.
                        Sw = "N"
                        Select Case Mid(Enteros, X, 1)
                            Case "1"
                                If Mid(Enteros, X + 1, 1) = "0" Then
                                    Sw = "S"
                                    Texto = Texto & "diez "
                                End If
                                If Mid(Enteros, X + 1, 1) = "1" Then
                                    Sw = "S"
                                    Texto = Texto & "once "
                                End If
                                If Mid(Enteros, X + 1, 1) = "2" Then
                                    Sw = "S"
                                    Texto = Texto & "doce "
                                End If
                                If Mid(Enteros, X + 1, 1) = "3" Then
                                    Sw = "S"
                                    Texto = Texto & "trece "
                                End If
                                If Mid(Enteros, X + 1, 1) = "4" Then
                                    Sw = "S"
                                    Texto = Texto & "catorce "
                                End If
                                If Mid(Enteros, X + 1, 1) = "5" Then
                                    Sw = "S"
                                    Texto = Texto & "quince "
                                End If
                                ' This is a one-character string comparison, so "6" to "9" are
                                ' greater than "5". For 17, dieci is written here and the units
                                ' step adds siete, giving diecisiete.
                                If Mid(Enteros, X + 1, 1) > "5" Then
                                    Sw = "N"
                                    Texto = Texto & "dieci"
                                End If
                            Case "2"
                                ' A round ten fills the units slot. Otherwise " y " is written and
                                ' the units digit follows, so 25 gives veinte y cinco.
                                If Mid(Enteros, X + 1, 1) = "0" Then
                                    Texto = Texto & "veinte "
                                    Sw = "S"
                                Else
                                    Texto = Texto & "veinte y "
                                    Sw = "N"
                                End If
                            Case "3"
                                If Mid(Enteros, X + 1, 1) = "0" Then
                                    Texto = Texto & "treinta "
                                    Sw = "S"
                                Else
                                    Texto = Texto & "treinta y "
                                    Sw = "N"
                                End If
                            Case "4"
                                If Mid(Enteros, X + 1, 1) = "0" Then
                                    Texto = Texto & "cuarenta "
                                    Sw = "S"
                                Else
                                    Texto = Texto & "cuarenta y "
                                    Sw = "N"
                                End If
                            Case "5"
                                If Mid(Enteros, X + 1, 1) = "0" Then
                                    Texto = Texto & "cincuenta "
                                    Sw = "S"
                                Else
                                    Texto = Texto & "cincuenta y "
                                    Sw = "N"
                                End If
                            Case "6"
                                If Mid(Enteros, X + 1, 1) = "0" Then
                                    Texto = Texto & "sesenta "
                                    Sw = "S"
                                Else
                                    Texto = Texto & "sesenta y "
                                    Sw = "N"
                                End If
                            Case "7"
                                If Mid(Enteros, X + 1, 1) = "0" Then
                                    Texto = Texto & "setenta "
                                    Sw = "S"
                                Else
                                    Texto = Texto & "setenta y "
                                    Sw = "N"
                                End If
                            Case "8"
                                If Mid(Enteros, X + 1, 1) = "0" Then
                                    Texto = Texto & "ochenta "
                                    Sw = "S"
                                Else
                                    Texto = Texto & "ochenta y "
                                    Sw = "N"
                                End If
                            Case "9"
                                If Mid(Enteros, X + 1, 1) = "0" Then
                                    Texto = Texto & "noventa "
                                    Sw = "S"
                                Else
                                    Texto = Texto & "noventa y "
                                    Sw = "N"
                                End If
                        End Select
                    Case 1, 4, 7
                        Select Case Mid(Enteros, X, 1)
                            Case "1"
                                If Sw = "N" Then
                                    ' Only the last digit of the number says uno. In the thousands
                                    ' and millions places, un is written before mil or millón, so
                                    ' 1001 gives un mil uno.
                                    If i = 1 Then
                                        Texto = Texto & "uno "
                                    Else
                                        Texto = Texto & "un "
                                    End If
                                End If
                            Case "2"
                                If Sw = "N" Then
                                    Texto = Texto & "dos "
                                End If
                            Case "3"
                                If Sw = "N" Then
                                    Texto = Texto & "tres "
                                End If
                            Case "4"
                                If Sw = "N" Then
                                    Texto = Texto & "cuatro "
                                End If
                            Case "5"
                                If Sw = "N" Then
                                    Texto = Texto & "cinco "
                                End If
                            Case "6"
                                If Sw = "N" Then
                                    Texto = Texto & "seis "
                                End If
                            Case "7"
                                If Sw = "N" Then
                                    Texto = Texto & "siete "
                                End If
                            Case "8"
                                If Sw = "N" Then
                                    Texto = Texto & "ocho "
                                End If
                            Case "9"
                                If Sw = "N" Then
                                    Texto = Texto & "nueve "
                                End If
                        End Select
                End Select
                If i = 4 Then

                    ' The words for the thousands group are followed by mil unless that whole
                    ' group is zero in a number with millions. For 5000000, Mid gives "5000",
                    ' whose last three characters are "000", so the result is cinco millones with
                    ' no mil. For 5020000 the group is "020", so mil is written.
                    If Right(Mid(Enteros, 1, X), 3) <> "000" Or Len(Enteros) <= 6 Then
                        Texto = Texto & "mil "
                    End If
                End If
                If i = 7 Then

                    ' The singular is used only for seven digits starting with 1, so 1500000 gives
                    ' un millón quinientos mil. Eight or nine digits always take millones.
                    If Len(Enteros) = 7 And Mid(Enteros, 1, 1) = "1" Then
                        Texto = Texto & "millón "
                    Else
                        Texto = Texto & "millones "
                    End If
                End If
            Next
            If Decimales <> "" Then

                ' A zero whole part produces no words, so CERO is used, and 0.5 gives CERO CON
                ' 50/100 SOLES.
                If Texto = "" Then
                    Texto = "CERO"
                End If
                If Decimales.Length > 2 Then
                    ' The rounding above leaves at most two decimals; a longer fraction would round
                    ' here on its third digit.
                    Dim Centavos As String = Format(Val(Mid(Decimales, 1, 3)) / 10, "00")
                    ' For Decimales "456", Val gives 456, dividing by 10 gives 45.6, and Format
                    ' with "00" turns it into "46".
                    Letras2 = Texto & " CON " & Centavos & "/100 SOLES"
                Else
                    ' The words already end in a space, so 12.5 gives "doce  CON 50/100 SOLES".
                    Letras2 = Texto & " CON " & Decimales & "/100 SOLES"
                End If
            Else
                ' No period in the text means the rounded amount is whole, so the cents read 00,
                ' and zero itself gives CERO CON 00/100 SOLES.
                If Texto = "" Then
                    Letras2 = "CERO CON 00/100 SOLES"
                Else
                    Letras2 = Texto & " CON 00/100 SOLES"
                End If

            End If
        End If
    End Function

End Module
