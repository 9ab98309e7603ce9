' El importe en letras que imprimen el ticket y la boleta (modgen.Letras) y las dos variantes de
' Module1 (Letras2, Num2Text).
Public Class LetrasTests

    <Fact>
    Public Sub Letras_EscribeEnterosYCentimos()
        ' Words, two spaces, "CON", two-digit cents, "/100" and a trailing space.
        Assert.Equal("ciento veinte y cinco  CON 50/100 ", modgen.Letras("125.5"))
        Assert.Equal("doce  CON 05/100 ", modgen.Letras("12.05"))
        Assert.Equal("un mil doscientos treinta y cuatro  CON 00/100 ", modgen.Letras("1234"))
        ' Zero is written as "CERO" in upper case with a single space.
        Assert.Equal("CERO CON 00/100 ", modgen.Letras("0"))
        Assert.Equal("CERO CON 50/100 ", modgen.Letras("0.5"))
        ' Cents are rounded to two places: 12.345 gives 35 and 12.995 carries into 13 with 00.
        Assert.Equal("doce  CON 35/100 ", modgen.Letras("12.345"))
        Assert.Equal("trece  CON 00/100 ", modgen.Letras("12.995"))
    End Sub

    <Fact>
    Public Sub Letras_NegativoYFueraDeRango()
        Assert.Equal("menos cinco  CON 00/100 ", modgen.Letras("-5"))
        ' One billion is out of range and returns Nothing.
        Assert.Null(modgen.Letras("1000000000"))
    End Sub

    <Fact>
    Public Sub Letras2_AgregaSoles()
        ' Same wording as Letras, with "SOLES" in place of the trailing space.
        Assert.Equal("un mil doscientos treinta y cuatro  CON 50/100 SOLES", Module1.Letras2(1234.5))
        Assert.StartsWith("menos ", Module1.Letras2(-20))
        Assert.Equal("CERO CON 00/100 SOLES", Module1.Letras2(0))
        Assert.Equal("doce  CON 35/100 SOLES", Module1.Letras2(12.345))
        Assert.Equal("trece  CON 00/100 SOLES", Module1.Letras2(12.995))
        Assert.Equal("un millón cincuenta mil  CON 00/100 SOLES", Module1.Letras2(1050000))
    End Sub

    <Fact>
    Public Sub Letras_DecenaCeroTrasDiezNoCallaLaUnidad()
        ' In 10005 the zero tens after "diez mil" must not drop "cinco".
        Assert.Equal("diez mil cinco  CON 00/100 ", modgen.Letras("10005"))
        Assert.Equal("diez mil cinco  CON 00/100 SOLES", Module1.Letras2(10005))
    End Sub

    <Fact>
    Public Sub Num2Text_EnMayusculas()
        ' Upper case without cents; 21 is written as "VEINTIUN".
        Assert.Equal("VEINTIUN", Module1.Num2Text(21))
        Assert.Equal("TRESCIENTOS CUARENTA Y CINCO", Module1.Num2Text(345))
        Assert.Equal("TRES MILLONES DOSCIENTOS CINCUENTA MIL", Module1.Num2Text(3250000))
    End Sub

End Class
