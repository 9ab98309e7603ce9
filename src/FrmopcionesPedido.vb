' Runs the actions on one order, identified by the number in lbl_ped_id: dispatching a delivery
' and printing its ticket, marking a delivery as paid, or charging the order. Charging first
' inserts a Cobranza row through spCobranza_insert. For a boleta or a factura it then runs
' GeneraTXT, VerificarFile, sendTxt (which calls generaqr) and imprimirDocSunat, in that order,
' because each step uses the file, reply or labels left by the one before. Monto is shared state:
' btncobrarmesa_Click loads it and btncobrar_Click refuses to charge while it is zero. The
' payment-option and document-type radio handlers set each other, txtDocumento and
' btncobrar.Enabled, so the order in which they fire decides what the Cobrar button can do.
Imports System.Drawing.Printing
Imports System.IO
Imports Newtonsoft.Json
Imports ThoughtWorks.QRCode.Codec
Imports System.Net
Imports System.Text
Public Class FrmopcionesPedido
    Dim ctrl As New clsBd
    ''' <summary>
    ''' Amount to charge, read from Pedidos.ped_monto when the Cobrar tab is opened; btncobrar_Click
    ''' uses it as the total for every document type.
    ''' </summary>
    Public Monto As Double
    ''' <summary>
    ''' Set to False only when generaqr cannot encode the QR string.
    ''' </summary>
    Dim facok As Boolean
    ''' <summary>
    ''' Read once when the form is created; sendTxt sends it in the Authorization header as "Token
    ''' token=" followed by this value.
    ''' </summary>
    Dim token = modGen.tokenApi
    ''' <summary>
    ''' Endpoint that sendTxt posts the document text to.
    ''' </summary>
    Dim ruta = modGen.rutaApi
    ''' <summary>
    ''' Colours are kept as ARGB integers and turned back into Color values in generaqr.
    ''' </summary>
    Dim colorFondoQR As Integer = Color.White.ToArgb
    Dim colorQR As Integer = Color.Black.ToArgb
    Private Sub btnregresar_Click(sender As Object, e As EventArgs) Handles btnregresar.Click
        Me.Close()
    End Sub

    Private Sub btndespacho_Click(sender As Object, e As EventArgs) Handles btndespacho.Click
        Me.TabControl1.SelectedIndex = 0
        Me.lblhora.Text = Now
    End Sub

    Private Sub btnliquidar_Click(sender As Object, e As EventArgs) Handles btnliquidar.Click
        Me.TabControl1.SelectedIndex = 1

    End Sub

    Private Sub btncobrarmesa_Click(sender As Object, e As EventArgs) Handles btncobrarmesa.Click
        Me.TabControl1.SelectedIndex = 2
        ' Val gives 0 for an empty or non-numeric label, so the query then looks for ped_id 0.
        Monto = ctrl.buscarDato("Select ped_monto From Pedidos where ped_id=" & Val(Me.lbl_ped_id.Text))
        Me.lbltotalcob.Text = Monto
    End Sub

    Private Sub FrmopcionesPedido_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblhora.Text = Now
        ' Only active employees with one of these three roles can be chosen.
        ' btnconfirmardespacho_Click maps the chosen text back to emp_id through the same empdatos
        ' column.
        Dim sSql As String = "Select empdatos From V_Empleados Where Estado='Activo' And (Cargo='Administrador' Or Cargo='Mozo' Or Cargo='Delivery') "
        ctrl.LlenarCBO(cboempleado, (sSql))

        ' Both split-payment combos get the same first three FormaPago names. They stay hidden
        ' until optotrasformas is checked.
        sSql = "Select top 3 fpago_nombre from FormaPago"
        ctrl.LlenarCBO(cboof1, sSql)
        ctrl.LlenarCBO(cboof2, sSql)
        cboof1.Visible = False
        cboof2.Visible = False
        txtmonto1.Text = ""
        txtmonto2.Text = ""
        txtmonto1.Visible = False
        txtmonto2.Visible = False
    End Sub

    Private Sub btnconfirmardespacho_Click(sender As Object, e As EventArgs) Handles btnconfirmardespacho.Click
        Dim sSql As String
        Dim mEmp_id As String
        Dim idP As Long
        idP = Val(lbl_ped_id.Text)
        ' Dispatch time is stored as text in yyyyMMdd HH:mm form, with the time to the minute.
        Dim hraDespacho As String = Format(Now, "yyyyMMdd HH:mm")
        ' Single quotes in the combo text are doubled so the name stays inside the SQL string
        ' literal.
        sSql = "Select emp_id From V_Empleados where empdatos='" & Replace(cboempleado.Text, "'", "''") & "'"
        mEmp_id = ctrl.buscarDato(sSql)
        ' A result of 0 is taken to mean that no employee matched the combo text, so the dispatch
        ' stops before the confirmation prompt.
        If mEmp_id = 0 Then
            MsgBox("No se selecciono el empleado o el dato ingresado es inválido", vbCritical, "E R R O R")
            Return
        End If
        Dim Rspta = MsgBox("Esta seguro de Programar el envio?", vbQuestion + vbYesNo, "Advertencia")
        If Rspta = vbNo Then
            Return
        End If

        ' Marks the order as sent but still unpaid; btncobrardelivery_Click later sets ped_estadoP
        ' to 'Cancelado'.
        sSql = "Update Pedidos set ped_estadoV='Enviado', ped_estadoP='Pendiente',ped_hradespacho='" & hraDespacho & "', ped_mozo_id=" & mEmp_id & " Where ped_id=" & idP
        ctrl.actualizaDato(sSql)
        MDIPrincipal.VerPedidos("Pedido")
        Me.Close()

        ' Prints the delivery ticket from this form's labels and the employee combo text.
        imprimirOrden()
    End Sub

    Private Sub btncobrardelivery_Click(sender As Object, e As EventArgs) Handles btncobrardelivery.Click
        Dim sSql As String
        Dim idP As Long
        idP = Val(lbl_ped_id.Text)
        ' The update is built before the prompt but runs only if the user answers Yes. It also
        ' stamps the order with xloc_id and xus_id.
        sSql = "UPDATE PEDIDOS SET ped_estadoP='Cancelado',ped_loc_id=" & xloc_id & ",ped_us_id=" & xus_id & " where ped_id=" & idP
        Dim rspta = MsgBox("Esta seguro de generar el pago al Pedido ?", vbQuestion + vbYesNo, "Advertencia")
        If rspta = vbNo Then Return
        ctrl.actualizaDato(sSql)
        MDIPrincipal.VerPedidos("Pedido")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prints straight to the default printer with no dialog; print_PrintPage3 draws the single
    ''' page.
    ''' </summary>
    Private Sub imprimirOrden()
        Dim pd = New PrintDocument()
        AddHandler pd.PrintPage, AddressOf print_PrintPage3
        pd.Print()
    End Sub

    ''' <summary>
    ''' Draws the delivery ticket: the shop header, order and customer data from the labels, one
    ''' line per detail row from V_DTPedidos, and then the total, the payment label and the delivery
    ''' employee.
    ''' </summary>
    Public Sub print_PrintPage3(sender As Object, e As PrintPageEventArgs)

        Dim iX As Single = 0
        Dim scel As String
        Dim xpedid = lbl_ped_id.Text
        Dim DT As New DataTable
        Dim i As Integer = 0
        scel = "Select Cant,Producto,Precio,Importe from V_DTPedidos Where ped_id=" & Val(xpedid)
        DT = ctrl.LlenarDT((scel))
        ' With no detail rows the handler returns before drawing anything.
        If DT.Rows.Count = 0 Then
            MsgBox("El Pedido no contiene detalles-Consulte con el area de sistemas", vbCritical, " E R R O R")
            Return
        End If
        e.PageSettings.Margins.Left = 0

        Dim printFont As Font = New Font("Arial", 12, FontStyle.Bold)
        ' The first line is drawn 16 units above the height of the 12-point bold font. The header
        ' lines below are placed at fixed offsets from this value.
        Dim alto As Single = printFont.GetHeight(e.Graphics) - 16
        e.Graphics.DrawString("EVTALIN CHICKEN", printFont, Brushes.Black, (iX + 46), alto)
        alto = alto + 4

        Dim f As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim Fc As Font = New Font("Arial", 8, FontStyle.Bold)
        Dim Fpq As Font = New Font("Arial", 7, FontStyle.Regular)
        e.Graphics.DrawString("Av. Los Ejemplos 1000 (Ex. Central)", f, Brushes.Black, (iX + 20), alto + 18)
        e.Graphics.DrawString("Ciudad Uno - Telf :000-0000-900000000  ", f, Brushes.Black, (iX + 20), alto + 30)
        e.Graphics.DrawString("---------------------------------------------------------- ", f, Brushes.Black, (iX + 20), alto + 40)
        e.Graphics.DrawString("Av. Las Pruebas ", f, Brushes.Black, (iX + 20), alto + 50)
        e.Graphics.DrawString("Ciudad Dos - Telf: 000-0001 - 900000001 ", f, Brushes.Black, (iX + 20), alto + 65)
        e.Graphics.DrawString("Nº PEDIDO :" & Me.lbl_ped_id.Text & " | DELIVERY | " & UCase(lblTelefono.Text), f, Brushes.Black, (iX + 10), alto + 90)
        e.Graphics.DrawString("CLIENTE : " & UCase(Me.lblcliente.Text), Fc, Brushes.Black, iX, alto + 105)
        e.Graphics.DrawString(lbldir.Text, f, Brushes.Black, iX, alto + 120)
        e.Graphics.DrawString(lblref.Text, f, Brushes.Black, iX, alto + 135)
        e.Graphics.DrawString("FECHA : " & Format(DateTime.Now, "dd/MM/yyyy") & "                 HORA : " & Format(DateTime.Now, " HH:mm:ss"), f, Brushes.Black, iX, alto + 155)
        ' The item table is placed at a fixed 150 + 30 = 180, so its position does not depend on
        ' the font height used for the header.
        alto = 150
        alto = alto + 30
        e.Graphics.DrawString("--------------------------------------------------------------------", f, Brushes.Black, iX, alto)
        e.Graphics.DrawString("CANT.                  ARTICULO                      PREC.      IMP.", Fpq, Brushes.Black, iX, alto + 15)
        e.Graphics.DrawString("--------------------------------------------------------------------", f, Brushes.Black, iX, alto + 22)
        ' Items start at 215 and each row is 15 lower. With three items the rows sit at 215, 230
        ' and 245, and alto is 260 after the loop.
        alto = alto + 35

        For i = 0 To DT.Rows.Count - 1
            e.Graphics.DrawString(Format(Val(DT(i)(0)), "##,##0.0"), Fpq, Brushes.Black, iX, alto)
            ' Item columns are at x 0, 20, 185 and 220. Product names are cut to 24 characters to
            ' fit before the price column.
            e.Graphics.DrawString(Strings.Left(DT(i)(1), 24), Fpq, Brushes.Black, iX + 20, alto)
            e.Graphics.DrawString(Format(Val(DT(i)(2)), "##,##0.00"), Fpq, Brushes.Black, iX + 185, alto)
            e.Graphics.DrawString(Format(Val(DT(i)(3)), "##,##0.00"), Fpq, Brushes.Black, iX + 220, alto)
            alto = alto + 15
        Next
        ' Everything is drawn on one page, whatever the number of items.
        e.HasMorePages = False

        alto = alto + 20

        ' The amount in words is drawn 20 below the total line, and both come from lblmonto rather
        ' than from Monto.
        e.Graphics.DrawString("SON : " & UCase(Letras(Val(Me.lblmonto.Text))), Fpq, Brushes.Black, iX, (alto + 20))
        Dim FtotalPagar As New Font("Arial", 12, FontStyle.Bold)
        e.Graphics.DrawString("TOTAL A PAGAR :  S/ " & FormatNumber((lblmonto.Text), 2, , , TriState.True), FtotalPagar, Brushes.Black, iX, alto)
        e.Graphics.DrawString("Medio de Pago: " & Me.lblpagacon.Text, FtotalPagar, Brushes.Black, iX, alto + 40)
        e.Graphics.DrawString("DELIVERY : " & UCase(Me.cboempleado.Text) & "-Reg: " & xpedid, Fc, Brushes.Black, iX + 20, alto + 70)


    End Sub

    ''' <summary>
    ''' Charges the order once. It refuses an order that already has a Cobranza row or a zero
    ''' amount, picks the FormaPago id from the checked radio, then branches on the document type:
    ''' boleta, factura, or a proforma when neither is checked.
    ''' </summary>
    Private Sub btncobrar_Click(sender As Object, e As EventArgs) Handles btncobrar.Click

        Dim sSql As String
        Dim codRespuesta As String
        Dim IdCobranza As String
        Dim idP As Long
        idP = Val(lbl_ped_id.Text)
        ' The id is cast to varchar so buscarDatostr returns a string. Only the reply "0" is taken
        ' to mean that no charge exists yet.
        sSql = "Select cast(cob_id as varchar) from Cobranza Where cob_ped_id=" & idP
        codRespuesta = ctrl.buscarDatostr(sSql)
        If codRespuesta <> "0" Then
            MsgBox("El Pedido ya fue cancelado", vbCritical, "E R R O R")
            Return
        End If
        ' Monto stays 0 until btncobrarmesa_Click has loaded it for the current order.
        If Monto = 0 Then
            MsgBox("El Monto esta en cero (0) Por favor vuelva a Seleccionar el Registro", vbCritical, "E R R O R")
            Return
        End If
        Dim fpago_id As Byte
        Dim TipoDocumentoId As Byte
        Dim SerieTicket As String
        Dim xtotal As Double
        xtotal = Monto
        ' Customer id found by the Enter lookup in txtDocumento; it is 0 when the document box has
        ' been emptied.
        Dim sClifacid As Integer = Val(lblCliFact_id.Text)

        'Verificar montos detallados para otras formas de pago
        Dim f1, f2 As Integer
        Dim montof2 As Double
        Dim montof1 As Double
        ' Example: with a total of 110.5, the amounts "60" and "50.5" pass, while "60" and "50"
        ' are rejected.
        If optotrasformas.Checked Then
            ' Val always reads '.' as the decimal point and stops at the first character it cannot
            ' read, so "12,50" counts as 12. The sum must equal the total to the cent.
            If Math.Round(Val(txtmonto1.Text) + Val(txtmonto2.Text), 2) <> Math.Round(xtotal, 2) Then
                MsgBox("Los montos detallados no coinciden con el monto a pagar", vbCritical, "E R R O R")
                Return
            End If
        End If
        '*******************************************************************

        Dim strestado As String = "Efectivo"
        'Seleccion de forma de pago
        If optefectivoFact.Checked Then
            ' Each radio maps to one FormaPago row by its exact name; the operation text in
            ' txtnrooperacion is kept in strestado.
            fpago_id = ctrl.buscarDato("Select fpago_id From FormaPago Where fpago_nombre='Efectivo'")
            strestado = "Efectivo"
        ElseIf opttarjetafact.Checked Then
            fpago_id = ctrl.buscarDato("Select fpago_id From FormaPago Where fpago_nombre='Tarjeta'")
            strestado = txtnrooperacion.Text
        ElseIf optmonedero.Checked Then
            fpago_id = ctrl.buscarDato("Select fpago_id From FormaPago Where fpago_nombre='Yape_Plin'")
            strestado = txtnrooperacion.Text
        ElseIf optpedidosya.Checked Then
            fpago_id = ctrl.buscarDato("Select fpago_id From FormaPago Where fpago_nombre='Deposito PY'")
            strestado = txtnrooperacion.Text
        ElseIf optRapid.Checked Then
            fpago_id = ctrl.buscarDato("Select fpago_id From FormaPago Where fpago_nombre='Deposito Rapid'")
            strestado = txtnrooperacion.Text
        Else
            ' This branch also runs when no payment radio is checked. Only here do f1, f2 and the
            ' two split amounts get values; otherwise they stay 0.
            fpago_id = ctrl.buscarDato("Select fpago_id From FormaPago Where fpago_nombre='Otras Formas'")
            f1 = ctrl.buscarDato("Select fpago_id From FormaPago Where fpago_nombre='" & Replace(cboof1.Text, "'", "''") & "'")
            f2 = ctrl.buscarDato("Select fpago_id From FormaPago Where fpago_nombre='" & Replace(cboof2.Text, "'", "''") & "'")
            montof1 = Val(txtmonto1.Text)
            montof2 = Val(txtmonto2.Text)
        End If

        'Terminar la. Seleccion de Forma de pago
        If optBoleta.Checked Then  'GENERA BOLETA 
            ' SerieB, SerieF and serieP decide the prefix, and VerificarFile accepts only series
            ' starting with B or F.
            SerieTicket = SerieB
            TipoDocumentoId = ctrl.buscarDato("Select tpdoc_id From TipoDocumento Where tpdoc_nombre='Boleta Electronica'")
            ' A boleta without a looked-up customer is recorded against customer id 1.
            If sClifacid = 0 Then
                sClifacid = 1
            End If
            ' The values must follow the parameter order of spCobranza_insert: pedido, forma de
            ' pago, tipo de documento, serie, total, usuario, local, cliente, establecimiento, f1,
            ' f2, montof1, montof2. f1, f2 and the montos stay 0 unless "Otras Formas" is chosen.
            ' Str writes the Doubles with a decimal point whatever the culture.
            sSql = idP & "," & fpago_id & "," & TipoDocumentoId & ",'" & SerieTicket & "'," & Str(xtotal) & "," & xus_id & "," & xloc_id & "," & sClifacid & ",'" & codEstab & "',"
            sSql = sSql & f1 & "," & f2 & "," & Str(montof1) & "," & Str(montof2)
            ' The value returned by the insert is used as the document number in the file name and
            ' on the printed receipt.
            IdCobranza = ctrl.actualizaDato2("spCobranza_insert " & sSql)

            ' The text file is named after the issuer RUC, the series and the 8-digit number, so
            ' VerificarFile can rebuild the same path.
            GeneraTXT(idP, SerieTicket, IdCobranza) 'Generamos el archivo Txt para enviar a la Sunat
            'Verificamos si se creo el archivo txt antes del envio():
            Dim vResp() As String = VerificarFile(SerieTicket, IdCobranza).Split("|")
            If UCase(vResp(0)) = "ERROR" Then
                MsgBox("Error :" & vResp(1))
                Return
            End If
            'Enviamos la Data a Sunat
            Dim filex As String = vResp(1)
            ' Sends the file contents and, on acceptance, stores the QR string and draws it into
            ' imgQR.
            Dim reenv As String = sendTxt(filex, idP)

            ' A failed send only shows a warning; the receipt still prints, with whatever image
            ' imgQR holds.
            If reenv <> "OK" Then
                MsgBox("No se llego a enviar el Documento")
            End If
            ' print_PrintPage reads these two labels for the document number line.
            Me.lblSerieFact.Text = SerieTicket
            Me.lblNrodocFact.Text = IdCobranza
            imprimirDocSunat()

            'FIN DE LA EMISION DE BOLETA

        ElseIf optFactura.Checked Then
            SerieTicket = SerieF
            TipoDocumentoId = ctrl.buscarDato("Select tpdoc_id From TipoDocumento Where tpdoc_nombre='Factura Electronica'")
            ' A factura needs a customer found by the Enter lookup; there is no fallback id.
            If sClifacid = 0 Then
                MsgBox("NO existe Codigo de Cliente", vbCritical, "E R R O R")
                Return
            End If
            sSql = idP & "," & fpago_id & "," & TipoDocumentoId & ",'" & SerieTicket & "'," & Str(xtotal) & "," & xus_id & "," & xloc_id & "," & sClifacid & ",'" & codEstab & "',"
            sSql = sSql & f1 & "," & f2 & "," & Str(montof1) & "," & Str(montof2)
            IdCobranza = ctrl.actualizaDato2("spCobranza_insert " & sSql)

            GeneraTXT(idP, SerieTicket, IdCobranza) 'Generamos el archivo Txt para enviar a la Sunat
            'Verificamos si se creo el archivo txt antes del envio():
            Dim vResp() As String = VerificarFile(SerieTicket, IdCobranza).Split("|")
            If UCase(vResp(0)) = "ERROR" Then
                MsgBox("Error :" & vResp(1))
                Return
            End If
            'Enviamos la Data a Sunat
            Dim filex As String = vResp(1)
            Dim reenv As String = sendTxt(filex, idP)

            If reenv <> "OK" Then
                MsgBox("No se llego a enviar el Documento")
            End If
            Me.lblSerieFact.Text = SerieTicket
            Me.lblNrodocFact.Text = IdCobranza
            imprimirDocSunat()

        Else
            ' Only the proforma path asks for confirmation before charging.
            Dim Rspta = MsgBox("Esta seguro de generar el pago al Pedido ?", vbQuestion + vbYesNo, "Advertencia")
            If Rspta = vbNo Then
                Return
            End If

            SerieTicket = serieP
            TipoDocumentoId = ctrl.buscarDato("Select tpdoc_id From TipoDocumento Where tpdoc_nombre='Proforma'")
            If sClifacid = 0 Then
                sClifacid = 1
            End If
            'ejecutamos la grabacion del ticket-factura
            sSql = idP & "," & fpago_id & "," & TipoDocumentoId & ",'" & SerieTicket & "'," & Str(xtotal) & "," & xus_id & "," & xloc_id & "," & sClifacid & ",'" & codEstab & "',"
            sSql = sSql & f1 & "," & f2 & "," & Str(montof1) & "," & Str(montof2)
            ' No text file or send happens for a proforma; only the Cobranza row is written.
            IdCobranza = ctrl.actualizaDato2("spCobranza_insert " & sSql)
            'actualizamos el Estado del Pedido a cobrado y estadoP a cancelado
            sSql = "UPDATE PEDIDOS SET ped_estadoP='Cancelado',ped_fpago_id=" & fpago_id & ",  ped_estadoV='Cobrado',ped_loc_id=" & xloc_id & ",ped_us_id=" & xus_id & " where ped_id=" & idP
            ctrl.actualizaDato(sSql)
        End If


        ' Reached after a boleta, a factura or a proforma; the early returns above skip the
        ' refresh and keep the form open.
        MDIPrincipal.VerPedidos("Pedido")
        Me.Close()

    End Sub


    'Facturacion Electronica Nubefact API Rest --------------------------------
    Function VerificarFile(ByVal Serie As String, ByVal numero As String) As String
        ' Rebuilds the path that GeneraTXT writes and reports whether the file is there. It
        ' returns "OK|" followed by the path, or "Error|" followed by a message, and the caller
        ' splits on "|".
        Dim rucEmisor As String = "20100000001"
        Dim rutaFile As String
        Dim numSerie As String = Serie
        Dim numDoc As String = numero
        ' Numbers are left-padded to 8 digits: series "B001" with number "57" gives
        ' "B001-00000057". A number longer than 8 digits keeps only its last 8.
        Dim newDoc As String = numSerie & "-" & Microsoft.VisualBasic.Right("00000000" & numDoc, 8)
        'Verificamos que exista el archivo TXT---Primero buscamos la serie para saber la ruta a buscar
        Dim letraSerie As String = UCase(Microsoft.VisualBasic.Left(numSerie, 1))
        ' A series whose first letter is neither F nor B returns an error without checking the
        ' disk.
        If letraSerie = "F" Then
            newDoc = numSerie & "-" & Microsoft.VisualBasic.Right("00000000" & numDoc, 8)
            rutaFile = System.Configuration.ConfigurationManager.AppSettings("CarpetaFacturador") & rucEmisor & "-" & newDoc & ".txt"
        ElseIf letraSerie = "B" Then
            newDoc = numSerie & "-" & Microsoft.VisualBasic.Right("00000000" & numDoc, 8)
            rutaFile = System.Configuration.ConfigurationManager.AppSettings("CarpetaFacturador") & rucEmisor & "-" & newDoc & ".txt"
        ElseIf letraSerie = "FA" Then
            newDoc = numSerie & "-" & Microsoft.VisualBasic.Right("00000000" & numDoc, 8)
            rutaFile = System.Configuration.ConfigurationManager.AppSettings("CarpetaFacturador") & rucEmisor & "-" & newDoc & ".txt"
        Else
            Return "Error| Serie  no valida Verifica"
        End If
        'verificamos que exista el archivo
        If System.IO.File.Exists(rutaFile) = True Then
            Return "OK|" & rutaFile
        Else
            Return "Error| Ruta no Valida o el archivo no se generó"
        End If
    End Function

    ''' <summary>
    ''' Reads the generated file, posts it as plain text to ruta with the token header, and records
    ''' the outcome in Cobranza. It returns "OK" on acceptance and "ERROR:" plus a message on an
    ''' HTTP failure. A reply that is rejected without an exception leaves the function without a
    ''' Return, so the caller gets Nothing, which still differs from "OK".
    ''' </summary>
    Function sendTxt(ByVal rutafile As String, ByVal Ped_id As Long) As String
        Using client As New WebClient
            Dim a As Integer
            Dim n As Integer
            Dim resp As String
            Dim resp2 As String
            Dim sql As String
            Dim sTxt As System.IO.StreamReader
            sTxt = New System.IO.StreamReader(rutafile)
            ' StreamReader has already decoded the file, so the text goes out as read, accents and
            ' ñ included.
            Dim datos As String = sTxt.ReadToEnd
            ' The reader is released before the upload so the file is not held open during the
            ' request.
            sTxt.Dispose()

            Dim aceptado As Boolean
            Try
                client.Headers.Add(HttpRequestHeader.ContentType, "text/plain")
                client.Headers.Add(HttpRequestHeader.Authorization, ("Token token=" & token))
                ' WebClient raises WebException for an error status or a network failure, which
                ' sends control to the Catch below.
                resp = client.UploadString(ruta, "POST", datos)
                ' A reply that starts with "error", or has no QR marker, is not an accepted document.
                If Microsoft.VisualBasic.Left(resp, 5).ToUpper() = "ERROR" Or InStr(resp, "cadena_para_codigo_qr|") = 0 Then
                    aceptado = False
                Else
                    aceptado = True

                    ' The QR text runs from just after the 22-character marker to the "=" of the
                    ' first "=||". If the marker starts at 1 and "=||" at 26, then a is 23 and Mid
                    ' takes 4 characters, ending with "=".
                    a = InStr(resp, "cadena_para_codigo_qr|") + Len("cadena_para_codigo_qr|")
                    n = InStr(resp, "=||")
                    resp2 = Mid(resp, a, n - a + 1)
                    ' The QR image is put in imgQR, where print_PrintPage draws it.
                    generaqr(resp2)

                    ' cob_estado moves from 'TXT', set by GeneraTXT, to 'OSE', and the QR text is
                    ' kept in cob_estadoSunat.
                    sql = "Update Cobranza Set cob_estado='OSE', cob_estadoSunat='" & Replace(resp2, "'", "''") & "' Where cob_ped_id=" & Ped_id
                    ctrl.actualizaDato(sql)
                    Return "OK"
                End If
            Catch ex As WebException
                Dim myReader2 As System.IO.StreamReader
                Dim xerror As String

                ' With no HTTP response, such as a connection failure, nothing is written to
                ' Cobranza.
                If ex.Response Is Nothing Then Return "ERROR:" & ex.Message
                myReader2 = New System.IO.StreamReader(ex.Response.GetResponseStream())
                xerror = myReader2.ReadToEnd
                ' The server's error body is stored in cob_estadoSunat, with quotes doubled to
                ' keep the SQL literal intact.
                sql = "Update Cobranza Set cob_estadoSunat='" & Replace(xerror, "'", "''") & "' Where cob_ped_id=" & Ped_id
                ctrl.actualizaDato(sql)
                Return "ERROR:" & xerror
            End Try
        End Using
    End Function



    ''' <summary>
    ''' Writes the pipe-separated document text. The header fields come from the NUBEFACT row and
    ''' the lines from NUBEFACT_ITEMS, both filtered by Estado equal to the order number and loaded
    ''' through the hidden grids dgSunat and dgsunatitems.
    ''' </summary>
    Sub GeneraTXT(ByVal NroVenta As Long, ByVal Serie As String, ByVal Doc As String)

        Dim cadFinal As String = ""
        Dim sSql As String
        Dim NroVta As Long = NroVenta
        Dim contador As Integer = 0
        Dim rutaFile As String
        Dim rucEmisor As String = "20100000001"
        Dim newDoc As String = Serie & "-" & Microsoft.VisualBasic.Right("00000000" & Doc, 8)
        ' Same folder, RUC and padding as VerificarFile, so both build the same file name.
        rutaFile = System.Configuration.ConfigurationManager.AppSettings("CarpetaFacturador") & rucEmisor & "-" & newDoc & ".txt"

        'generar un Txt de cada Documento
        ctrl.LLenarGridview(dgSunat, "Select  operacion,tipo_de_comprobante,serie,numero,sunat_transaction,cliente_tipo_de_documento,cliente_numero_de_documento,cliente_denominacion,cliente_direccion,cliente_email,cliente_email_1,cliente_email_2,fecha_de_emision,fecha_de_vencimiento,moneda,	tipo_de_cambio,	porcentaje_de_igv,descuento_global,total_descuento,total_anticipo,total_gravada,total_inafecta,	total_exonerada,total_igv,total_gratuita,total_otros_cargos,total,percepcion_tipo,percepcion_base_imponible,total_percepcion,total_incluido_percepcion,detraccion,observaciones,documento_que_se_modifica_tipo,documento_que_se_modifica_serie,documento_que_se_modifica_numero,tipo_de_nota_de_credito,tipo_de_nota_de_debito,enviar_automaticamente_a_la_sunat,enviar_automaticamente_al_cliente,codigo_unico,condiciones_de_pago,medio_de_pago,placa_vehiculo,orden_compra_servicio,formato_de_pdf From NUBEFACT Where Estado='" & NroVta & "'")
        ctrl.LLenarGridview(dgsunatitems, "select item,unidad_medida,codigo_interno,descripcion_producto,cantidad,valor_unitario,precio_unitario,descuento_antesdimpuesto,subtotal,tipo_igv,total_igv,total_linea,anticipo,serie_anticipo,numero_anticipo,codigo_sunat from NUBEFACT_ITEMS  Where Estado='" & NroVta & "'")

        'concatenacion de cabeceras
        For Each Row As DataGridViewRow In dgSunat.Rows
            ' Each header cell becomes a line of the form "column|value|". contador tracks the
            ' column index so the header text can be read.
            For Each Cell As DataGridViewCell In Row.Cells
                If Cell.Value IsNot Nothing Then
                    cadFinal += dgSunat.Columns(contador).HeaderText.ToString() & "|" & Cell.Value.ToString() & "|"
                    cadFinal += Environment.NewLine
                End If
                ' formato_de_pdf is the last selected header column, and the row stops there.
                If dgSunat.Columns(contador).HeaderText.ToString() = "formato_de_pdf" Then Exit For
                contador += 1
            Next Cell
        Next Row


        'concatenacion de items
        For Each Row As DataGridViewRow In dgsunatitems.Rows
            ' Each item row becomes one line with its cell values, each followed by "|", in the
            ' column order of the query.
            For Each Cell As DataGridViewCell In Row.Cells
                If Cell.Value IsNot Nothing Then
                    cadFinal += Cell.Value.ToString() & "|"
                End If
            Next Cell
            cadFinal += Environment.NewLine
        Next Row

        ' StreamWriter writes UTF-8 and replaces any existing file of the same name.
        Dim outputFile As TextWriter = New StreamWriter(rutaFile)
        outputFile.Write(cadFinal)
        outputFile.Close()

        ' Marks the charge as having its file generated; sendTxt later moves it on to 'OSE'.
        sSql = "Update Cobranza Set cob_estado='TXT' Where cob_ped_id=" & NroVta
        ctrl.actualizaDato(sSql)
    End Sub

    Private Sub txtDocumento_TextChanged(sender As Object, e As EventArgs) Handles txtDocumento.TextChanged
        ' Clearing the document also resets the customer id to 0, so btncobrar_Click then uses id
        ' 1 for a boleta and refuses a factura.
        If txtDocumento.Text = "" Then
            lblClifact.Text = ""
            Lbldirfact.Text = ""
            Lblmailfact.Text = ""
            lblCliFact_id.Text = 0
        End If
    End Sub

    Private Sub txtDocumento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDocumento.KeyPress
        Dim sSql As String
        Dim DT As New DataTable
        ' The lookup runs only when Enter is pressed.
        If e.KeyChar = ControlChars.Cr Then
            sSql = "Select cli_id,Cliente,Direccion,Correo,telefono from V_Clientes Where Ruc_Dni='" & Replace(txtDocumento.Text, "'", "''") & "'"
            DT = ctrl.LlenarDT((sSql))
            ' A found customer fills the labels, sets lblCliFact_id and enables Cobrar.
            If DT.Rows.Count > 0 Then
                lblCliFact_id.Text = DT(0)(0)
                lblClifact.Text = DT(0)(1)
                Lbldirfact.Text = DT(0)(2)
                Lblmailfact.Text = DT(0)(3)
                Me.btncobrar.Enabled = True
            Else
                lblClifact.Text = ""
                Lbldirfact.Text = ""
                Lblmailfact.Text = ""
                ' For an unknown document the client form opens modally with the number filled in.
                ' The labels here are not refilled afterwards, so Enter has to be pressed again.
                Frmclientefact.txtRucDni.Text = txtDocumento.Text
                Frmclientefact.GroupBox1.Enabled = True
                Frmclientefact.ShowDialog()
                Frmclientefact.Dispose()
            End If
        End If

    End Sub

    Private Sub optefectivoFact_CheckedChanged(sender As Object, e As EventArgs) Handles optefectivoFact.CheckedChanged
        ' Unchecking optBoleta runs its handler, which sets the document text and disables Cobrar.
        ' The next lines then clear the text and enable Cobrar again.
        optBoleta.Checked = False
        txtDocumento.Text = ""
        Me.txtnrooperacion.Text = "Pago Efectivo"
        Me.btncobrar.Enabled = True
    End Sub

    Private Sub opttarjetafact_CheckedChanged(sender As Object, e As EventArgs) Handles opttarjetafact.CheckedChanged
        ' Checking optBoleta runs its handler, which leaves Cobrar disabled until a customer
        ' lookup enables it. This handler also runs when the option is unchecked.
        optBoleta.Checked = True
        txtDocumento.Text = "11111111"
        Me.txtnrooperacion.Text = "Pago Tarjeta"
    End Sub

    ''' <summary>
    ''' Runs on both checking and unchecking, since Checked is not tested. The non-empty text does
    ''' not trigger the reset in txtDocumento_TextChanged.
    ''' </summary>
    Private Sub optBoleta_CheckedChanged(sender As Object, e As EventArgs) Handles optBoleta.CheckedChanged
        txtDocumento.Text = "11111111"
        lbltipodoc.Text = "BOLETA ELECTRONICA"
        btncobrar.Enabled = False
    End Sub

    Private Sub optFactura_CheckedChanged(sender As Object, e As EventArgs) Handles optFactura.CheckedChanged
        ' Factura starts with an empty document and disabled Cobrar, so a customer must be looked
        ' up before charging.
        txtDocumento.Text = ""
        lblClifact.Text = "CLi:"
        Lbldirfact.Text = "Dir:"
        Lblmailfact.Text = "Mail:"
        lbltipodoc.Text = "FACTURA ELECTRONICA"
        btncobrar.Enabled = False
    End Sub

    ''' <summary>
    ''' Prints the boleta or factura to the default printer once the send has finished, so imgQR
    ''' already holds any QR.
    ''' </summary>
    Private Sub imprimirDocSunat()
        Dim pd = New PrintDocument()
        AddHandler pd.PrintPage, AddressOf print_PrintPage
        pd.Print()
    End Sub
    Public Sub print_PrintPage(sender As Object, e As PrintPageEventArgs)

        Dim iX As Single = 0
        Dim scel As String
        Dim DT As New DataTable
        e.PageSettings.Margins.Left = 0
        Dim sf As StringFormat = New StringFormat()
        sf.Alignment = StringAlignment.Far
        ' Detail rows come from the same view as the delivery ticket.
        scel = "Select Cant,Producto,Precio,Importe from V_DTPedidos Where ped_id=" & Val(lbl_ped_id.Text)
        DT = ctrl.LlenarDT(scel)
        If DT.Rows.Count = 0 Then
            MsgBox("El Pedido no contiene detalles-Consulte con el area de sistemas", vbCritical, " E R R O R")
            Return
        End If
        Dim monpagac As String
        ' The printed payment method is "Efectivo" for cash and "Tarjeta" for every other option.
        If optefectivoFact.Checked Then
            monpagac = "Efectivo"
        Else
            monpagac = "Tarjeta"
        End If
        ' FormatNumber returns text, which is converted back to Double when it is assigned.
        Dim ttotal As Double = FormatNumber(Math.Round(Val(lblmonto.Text), 2), 2, , , TriState.UseDefault)
        ' The total is split back into base and tax at 10.5%. For a total of 110.50, subtotal =
        ' 110.50 / 1.105 = 100.00 and IGV = 100.00 × 0.105 = 10.50, each rounded on its own.
        Dim subtotal As Double = FormatNumber(Math.Round(ttotal / 1.105, 2), 2, , TriState.True, TriState.True)
        Dim IGV As Double = FormatNumber(Math.Round(ttotal / 1.105 * 0.105, 2), 2, , TriState.True, TriState.True)
        Dim tipodoc As String
        tipodoc = lbltipodoc.Text
        Dim printFont As Font = New Font("Arial", 12, FontStyle.Bold)
        Dim alto As Single = printFont.GetHeight(e.Graphics) - 16
        e.Graphics.DrawString("EVTALIN CHICKEN.", printFont, Brushes.Black, (iX + 46), alto)
        e.Graphics.DrawString("RUC:" & rucEmpresa, printFont, Brushes.Black, (iX + 46), alto + 20)
        alto = alto + 20 + 5
        Dim f As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim Fc As Font = New Font("Arial", 8, FontStyle.Bold)
        Dim Fpq As Font = New Font("Arial", 7, FontStyle.Regular)
        e.Graphics.DrawString("Av. Los Ejemplos 1000 (Ex.Central)", f, Brushes.Black, (iX + 20), alto + 18)
        e.Graphics.DrawString("Ciudad Uno - Telf :000-0000-900000000  ", f, Brushes.Black, (iX + 20), alto + 30)
        e.Graphics.DrawString("---------------------------------------------------------- ", f, Brushes.Black, (iX + 20), alto + 40)
        e.Graphics.DrawString("Av. Los Modelos 2000 ", f, Brushes.Black, (iX + 20), alto + 50)
        e.Graphics.DrawString("Ciudad Dos - Telf: 000-0001 - 900000001 ", f, Brushes.Black, (iX + 20), alto + 65)
        e.Graphics.DrawString(tipodoc, f, Brushes.Black, (iX + 25), alto + 90)

        e.Graphics.DrawString("NRO. DOC: " & lblSerieFact.Text & "-" & lblNrodocFact.Text, f, Brushes.Black, (iX + 50), alto + 105)
        e.Graphics.DrawString("Nº RUC : " & UCase(txtDocumento.Text), Fc, Brushes.Black, iX, (alto + 135))
        e.Graphics.DrawString("CLIENTE : " & Me.lblClifact.Text, Fc, Brushes.Black, iX, alto + 150)
        e.Graphics.DrawString("FORMA PAGO : CONTADO", Fc, Brushes.Black, iX, alto + 170)
        e.Graphics.DrawString("FECHA : " & Format(DateTime.Now, "dd/MM/yyyy") & "                 HORA : " & Format(DateTime.Now, " HH:mm:ss"), f, Brushes.Black, iX, alto + 185)
        ' As on the delivery ticket, the table starts at a fixed height: items begin at 185 + 30 +
        ' 32 = 217.
        alto = 185
        alto = alto + 30
        e.Graphics.DrawString("--------------------------------------------------------------------", f, Brushes.Black, iX, alto)
        e.Graphics.DrawString("CANT.                  ARTICULO                      PREC.      IMP.", Fpq, Brushes.Black, iX, alto + 15)
        e.Graphics.DrawString("--------------------------------------------------------------------", f, Brushes.Black, iX, alto + 22)
        alto = alto + 22 + 10
        Dim i As Integer
        For i = 0 To DT.Rows.Count - 1
            e.Graphics.DrawString(Format(Val(DT(i)(0)), "##,##0.0"), Fpq, Brushes.Black, iX, alto)
            e.Graphics.DrawString(Strings.Left(DT(i)(1), 24), Fpq, Brushes.Black, iX + 20, alto)
            e.Graphics.DrawString(Format(Val(DT(i)(2)), "##,##0.00"), Fpq, Brushes.Black, iX + 185, alto)
            e.Graphics.DrawString(Format(Val(DT(i)(3)), "##,##0.00"), Fpq, Brushes.Black, iX + 220, alto)
            alto = alto + 15
        Next
        e.HasMorePages = False
        iX = 0

        alto = alto + 20
        e.Graphics.DrawString("...............................................................................................", f, Brushes.Black, iX, alto)
        ' With sf set to Far, each string ends at its x position, so the labels are right-aligned
        ' at 150 and the amounts at 240.
        e.Graphics.DrawString("GRAVADA  S/", Fc, Brushes.Black, iX + 150, (alto + 10), sf)
        e.Graphics.DrawString(FormatNumber(subtotal, 2, TriState.True, TriState.True, ), f, Brushes.Black, iX + 240, (alto + 10), sf)
        e.Graphics.DrawString("    IGV  (10.5%) ", Fc, Brushes.Black, iX + 150, (alto + 25), sf)
        e.Graphics.DrawString(FormatNumber(IGV, 2, TriState.True, TriState.True, ), f, Brushes.Black, iX + 240, (alto + 25), sf)
        e.Graphics.DrawString("  TOTAL  S/", Fc, Brushes.Black, iX + 150, (alto + 40), sf)
        e.Graphics.DrawString(FormatNumber(ttotal, 2, TriState.True, TriState.True, ), f, Brushes.Black, iX + 240, (alto + 40), sf)
        alto = alto + 50
        e.Graphics.DrawString("................................................................................................", f, Brushes.Black, iX, alto)
        e.Graphics.DrawString("IMPORTE EN LETRAS:", Fc, Brushes.Black, iX + 70, (alto + 10))
        e.Graphics.DrawString("SON : " & UCase(Letras((ttotal))), f, Brushes.Black, iX, (alto + 25))
        e.Graphics.DrawString("..............................................................................................................", f, Brushes.Black, iX, (alto + 40))
        Dim FtotalPagar As New Font("Arial", 12, FontStyle.Bold)
        e.Graphics.DrawString("Medio de Pago: " & monpagac, FtotalPagar, Brushes.Black, iX, alto + 40)

        e.Graphics.DrawString("USUARIO : " & UCase(Xus) & "-Reg: " & Me.lbl_ped_id.Text, Fpq, Brushes.Black, iX + 20, alto + 70)
        alto = alto + 70 + 20
        e.Graphics.DrawString("Representación impresa Documento Electrónico", f, Brushes.Black, iX, alto)
        e.Graphics.DrawString("Visita:https://f1perucloud.pse.pe/buscar", f, Brushes.Black, iX, alto + 15)
        e.Graphics.DrawString(Me.lblhash.Text, f, Brushes.Black, (iX + 50), alto + 60)
        ' The 100×100 QR is drawn only if generaqr has produced an image.
        If Me.imgQR.Image IsNot Nothing Then e.Graphics.DrawImage(Me.imgQR.Image, iX + 100, alto + 70, 100, 100)

    End Sub

    ''' <summary>
    ''' Encodes the QR text in byte mode as UTF-8, drawing each module as 2×2 pixels in the form's
    ''' colours, and shows the result in imgQR.
    ''' </summary>
    Public Sub generaqr(ByVal cadenaqr As String)

        ''Codificacion
        Dim CodificarQR As New QRCodeEncoder
        'Tipo de Codificación
        CodificarQR.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE

        'Escala de la imagen
        ' With a scale of 2, each QR module is drawn as 2×2 pixels.
        CodificarQR.QRCodeScale = 2
        'Version del QR
        CodificarQR.QRCodeVersion = 0

        'Colores de fondo y de dibujo
        CodificarQR.QRCodeBackgroundColor = System.Drawing.Color.FromArgb(colorFondoQR)
        CodificarQR.QRCodeForegroundColor = System.Drawing.Color.FromArgb(colorQR)
        Try
            ' If encoding throws, imgQR keeps its previous image and the error is shown.
            imgQR.Image = CodificarQR.Encode(cadenaqr, System.Text.Encoding.UTF8)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
            facok = False
        End Try
    End Sub

    Private Sub optmonedero_CheckedChanged(sender As Object, e As EventArgs) Handles optmonedero.CheckedChanged
        ' Same pattern as the cash option: leave boleta, clear the document and allow charging
        ' without a customer lookup.
        If optmonedero.Checked Then
            optBoleta.Checked = False
            txtDocumento.Text = ""
            Me.txtnrooperacion.Text = "Pago Efectivo"
            Me.btncobrar.Enabled = True
        End If
    End Sub
    Private Sub optpedidosya_CheckedChanged(sender As Object, e As EventArgs) Handles optpedidosya.CheckedChanged
        ' Sets the operation text and enables charging without a document type, which leads to a
        ' proforma unless factura is then chosen.
        If optpedidosya.Checked Then
            optBoleta.Checked = False
            txtDocumento.Text = ""
            Me.txtnrooperacion.Text = "PedidosYa"
            Me.btncobrar.Enabled = True
        End If
    End Sub

    Private Sub optRapid_CheckedChanged(sender As Object, e As EventArgs) Handles optRapid.CheckedChanged
        ' Same steps as the other deposit option, with its own operation text.
        If optRapid.Checked Then
            optBoleta.Checked = False
            txtDocumento.Text = ""
            Me.txtnrooperacion.Text = "Pago Rapid"
            Me.btncobrar.Enabled = True
        End If
    End Sub

    Private Sub optotrasformas_CheckedChanged(sender As Object, e As EventArgs) Handles optotrasformas.CheckedChanged
        ' Shows the split-payment inputs, whose two amounts btncobrar_Click checks against the
        ' total while this option is checked.
        If optotrasformas.Checked = True Then
            optBoleta.Checked = False
            txtDocumento.Text = ""
            Me.txtnrooperacion.Text = "OtrasFormas"
            grupootrasformas.Visible = True
            cboof1.Visible = True
            cboof2.Visible = True
            txtmonto1.Visible = True
            txtmonto2.Visible = True
            btncobrar.Enabled = True
        Else
            ' Hidden amounts keep their text, but they are only checked and used while this option
            ' is checked.
            cboof1.Visible = False
            cboof2.Visible = False
            txtmonto1.Visible = False
            txtmonto2.Visible = False
            grupootrasformas.Visible = False
        End If
    End Sub

    Private Sub cboof1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboof1.SelectedIndexChanged
        ' If either combo shows TARJETA, in any letter case, a boleta is forced. Otherwise both
        ' document types are unchecked, which makes the charge a proforma.
        If UCase(Me.cboof1.Text) = "TARJETA" Or UCase(Me.cboof2.Text) = "TARJETA" Then
            optBoleta.Checked = True
            txtDocumento.Text = "11111111"
        Else
            optFactura.Checked = False
            optBoleta.Checked = False
            txtDocumento.Text = ""
        End If

    End Sub

    Private Sub cboof2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboof2.SelectedIndexChanged
        ' Mirrors cboof1_SelectedIndexChanged, so the result is the same whichever combo changes
        ' last.
        If UCase(Me.cboof2.Text) = "TARJETA" Or UCase(Me.cboof1.Text) = "TARJETA" Then
            optBoleta.Checked = True
            txtDocumento.Text = "11111111"
        Else
            optFactura.Checked = False
            optBoleta.Checked = False
            txtDocumento.Text = ""

        End If
    End Sub


End Class
