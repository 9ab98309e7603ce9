Imports System.Configuration
Imports SellaTec
Imports SellaTec.My

' Despacho, liquidación y cobro desde la lista de pedidos (FrmopcionesPedido), reenvío al OSE,
' consulta y anulación de cobranzas. Cliente 4: JUAN CARLOS PEREZ HUAMAN; cat 7 LOMO SALTADO
' 28.00, cat 5 INCA KOLA 1.5L 10.00. El OSE de stubs/ responde 20100000001|tipo|serie|numero|igv|total|...
Public Class CobranzaTests
    Inherits PruebaDePantallas

    ''' <summary>
    ''' A KeyPressEventArgs carrying ChrW(13), the Enter character; one shared instance serves every
    ''' simulated key press.
    ''' </summary>
    Private Shared ReadOnly Intro As New KeyPressEventArgs(ChrW(13))

    ' Facturación con boleta al cliente genérico (Intro en el documento lo busca y habilita Cobrar).
    Private Shared ReadOnly Boleta As Action(Of FrmopcionesPedido) =
        Sub(f)
            f.btncobrarmesa.PerformClick()
            f.optBoleta.Checked = True
            ' Disparar calls the text box's OnKeyPress with Intro directly; the document text is
            ' left as the form put it, and the charge later records client 1.
            Disparar(f.txtDocumento, "OnKeyPress", Intro)
            f.btncobrar.PerformClick()
        End Sub

    Private Shared Function Siguiente(serie As String) As String
        ' Reads the current correlativo of the serie at local 1 and adds one, so a stored 57 gives
        ' "58"; call it before charging, since the charge is expected to take that number.
        Return (CInt(Valor("Select serie_correlativo From Series Where serie_nro=@p0 And serie_loc_id=1", serie)) + 1).ToString()
    End Function

    Private Shared Function Txt(ruc As String, serie As String, nro As String) As String
        ' CarpetaFacturador is joined without a separator, so the setting must end in one; the
        ' number is padded to eight digits, so 20100000001, B001 and 58 read
        ' 20100000001-B001-00000058.txt.
        Return IO.File.ReadAllText(ConfigurationManager.AppSettings("CarpetaFacturador") & ruc & "-" & serie & "-" & Right("00000000" & nro, 8) & ".txt")
    End Function

    ' Un OSE de una sola respuesta: contesta 200 con el cuerpo dado; devuelve su dirección. El anterior se cierra.
    Private Shared ose As Net.HttpListener
    ''' <summary>
    ''' The shared field keeps the listener so the next call can close it before binding port 8099
    ''' again, since HttpListener.Start fails on a prefix still in use by another listener.
    ''' </summary>
    Private Shared Function OseQueResponde(cuerpo As String) As String
        If ose IsNot Nothing Then ose.Close()
        Dim l As New Net.HttpListener()
        ose = l
        l.Prefixes.Add("http://127.0.0.1:8099/")
        l.Start()
        ' BeginGetContext is called once, so only the first request gets the body; the callback
        ' sets ContentLength64, writes the body and closes the response, which leaves the default
        ' status 200.
        l.BeginGetContext(
            Sub(ar)
                Dim c = l.EndGetContext(ar)
                Dim b = Text.Encoding.UTF8.GetBytes(cuerpo)
                c.Response.ContentLength64 = b.Length
                c.Response.OutputStream.Write(b, 0, b.Length)
                c.Response.Close()
            End Sub, Nothing)
        ' The prefix covers every path under it, so this address reaches the listener.
        Return "http://127.0.0.1:8099/api/v1/sellatec"
    End Function

    Private Shared Function Fila(sql As String, ParamArray valores() As Object) As String()
        ' DBNull.ToString gives "", so a null column compares equal to ""; a query with no rows
        ' fails at Rows(0).
        Return Consultar(sql, valores).Rows(0).ItemArray.Select(Function(v) v.ToString()).ToArray()
    End Function

    <Fact>
    Public Sub Delivery_DespachaConTicketYLiquida()
        ' Dialogos receives OK, Yes, Yes here; the first recorded message is the warning for
        ' confirming without an employee.
        Using d = Ingresar("Admin", "456", "Local Central", New Dialogos(DialogResult.OK, DialogResult.Yes, DialogResult.Yes))
            ' desde is taken before any action and passed to TextoPdf, so tickets printed before
            ' this test are left out of the search.
            Dim id = NuevoPedido(4, 4, 7), empleados As New List(Of String), previo = "", desde = Now
            Opciones(d, Principal.btnConsulta, id,
                Sub(f)
                    ' The combo items are copied before confirming, while the list of offered
                    ' employees is loaded.
                    empleados.AddRange(f.cboempleado.Items.Cast(Of Object)().Select(Function(x) x.ToString()))
                    ' This first confirm runs with no employee chosen and must be refused.
                    f.btnconfirmardespacho.PerformClick()
                    f.cboempleado.Text = "PEDRO RAMOS CRUZ"
                    f.btnconfirmardespacho.PerformClick()
                End Sub)
            Assert.Equal("No se selecciono el empleado o el dato ingresado es inválido", d.Mensajes(0))
            Assert.Contains("LUIS TORRES PAZ", empleados)
            Assert.DoesNotContain("JORGE LEON DIAZ", empleados)      ' inactivo
            Assert.DoesNotContain("ANA CHAVEZ ROJAS", empleados)     ' cocinero
            ' After dispatch the order is Enviado for the sale and still Pendiente for payment,
            ' with the chosen deliverer recorded.
            Assert.Equal({"Enviado", "Pendiente", "PEDRO RAMOS CRUZ"}, Fila("Select EstadoV, EstadoP, Delivery From V_Pedidos Where ped_id=@p0", id))
            Dim ticket = TextoPdf("TICKETS", desde, "-Reg: " & id)
            Assert.Contains("DELIVERY : PEDRO RAMOS CRUZ-Reg: " & id, ticket)
            Assert.Contains("LOMO SALTADO", ticket)

            ' btnencamino opens the order again; previo shows that the deliverer chosen at
            ' dispatch is preloaded.
            Opciones(d, Principal.btnencamino, id,
                Sub(f)
                    previo = f.cboempleado.Text
                    f.btncobrardelivery.PerformClick()
                End Sub)
            Assert.Equal("PEDRO RAMOS CRUZ", previo)
            ' Charging the delivery changes only the payment state to Cancelado; the sale state
            ' stays Enviado.
            Assert.Equal({"Enviado", "Cancelado"}, Fila("Select ped_estadoV, ped_estadoP From Pedidos Where ped_id=@p0", id))
        End Using
    End Sub

    <Fact>
    Public Sub CobrarConBoleta_EnviaAlOseImprimeConQrYNoSeCobraDosVeces()
        Using d = Ingresar("Admin", "456", "Local Central")
            ' Items 7 and 5 make 28.00 + 10.00 = 38.00; nro is read before the charge takes it.
            Dim id = NuevoPedido(4, 4, 7, 5), nro = Siguiente("B001"), desde = Now
            Opciones(d, Principal.btnConsulta, id, Boleta)
            Assert.Empty(d.Mensajes)
            Dim cob = Fila("Select cob_corre, cob_monto, cob_tpdoc_id, cob_cli_id, cob_estado, cob_estadoSunat From Cobranza Where cob_ped_id=@p0", id)
            ' Correlativo, amount, document type 1, client 1 and state OSE; the sixth column, the
            ' QR text, is checked by pattern on the next line.
            Assert.Equal({nro, "38.00", "1", "1", "OSE"}, cob.Take(5))
            ' The figures fit a 10.5% rate included in the price: 38.00 / 1.105 = 34.39 gravada,
            ' so the tax is 38.00 - 34.39 = 3.61; the last field is any text ending in "=".
            Assert.Matches("^20100000001\|03\|B001\|" & nro & "\|3\.61\|38\.00\|\d\d-\d\d-\d{4}\|1\|11111111\|[^|]+=$", cob(5))
            Assert.Equal({"Cobrado", "Cancelado", "1"}, Fila("Select ped_estadoV, ped_estadoP, ped_fpago_id From Pedidos Where ped_id=@p0", id))
            Dim texto = Txt("20100000001", "B001", nro)
            ' The same boleta is 1 in cob_tpdoc_id, 03 in the QR text and 2 in the TXT's
            ' tipo_de_comprobante.
            Assert.Contains(String.Join(Environment.NewLine, "tipo_de_comprobante|2|", "serie|B001|", "numero|" & nro & "|"), texto)
            Assert.Contains("total_gravada|34.39|", texto)
            ' Per item: 28.00 / 1.105 = 25.3394 unit value, rounded to 25.34, and 28.00 - 25.34 =
            ' 2.66 tax.
            Assert.Contains("item|NIU|C001|LOMO SALTADO|1.00|25.3394|28.00||25.34|1|2.66|28.00|false||||", texto)
            ' The vbLf after the number keeps, for example, B001-58 from matching the ticket of
            ' B001-580.
            Dim ticket = TextoPdf("TICKETS", desde, "NRO. DOC: B001-" & nro & vbLf)
            Assert.Contains("BOLETA ELECTRONICA", ticket)
            Assert.Contains("INCA KOLA 1.5L", ticket)
            ' pdfimages -list prints two heading lines and one line per image, so three lines mean
            ' the ticket holds a single image.
            Assert.Equal(3, Salida("pdfimages", "-list """ & UltimoPdf & """").Trim().Split(ControlChars.Lf).Length)  ' cabecera y el QR

            ' The btnpagado list offers the paid order again; charging it must be refused and
            ' leave a single Cobranza row.
            Opciones(d, Principal.btnpagado, id,
                Sub(f)
                    f.btncobrarmesa.PerformClick()
                    f.btncobrar.PerformClick()
                    f.Close()
                End Sub)
            Assert.Equal("El Pedido ya fue cancelado", d.UltimoMensaje)
            Assert.Equal(1, CInt(Valor("Select count(*) From Cobranza Where cob_ped_id=@p0", id)))
        End Using
    End Sub

    <Fact>
    Public Sub CobrarConFactura_ClientePorRuc()
        Using d = Ingresar("Admin", "456", "Local Central")
            Dim id = NuevoPedido(4, 4, 7), nro = Siguiente("F001"), cliente = "", desde = Now
            Opciones(d, Principal.btnConsulta, id,
                Sub(f)
                    f.btncobrarmesa.PerformClick()
                    f.optFactura.Checked = True
                    f.txtDocumento.Text = "20512345671"
                    ' Enter on the RUC finds the client that is later stored as client 5 and shows
                    ' its name in lblClifact, which is read before charging.
                    Disparar(f.txtDocumento, "OnKeyPress", Intro)
                    cliente = f.lblClifact.Text
                    f.btncobrar.PerformClick()
                End Sub)
            Assert.Equal("DISTRIBUIDORA LOS ANDES S.A.C.", cliente)
            Dim cob = Fila("Select cob_serie, cob_corre, cob_tpdoc_id, cob_cli_id, cob_estado, cob_estadoSunat From Cobranza Where cob_ped_id=@p0", id)
            ' Factura is document type 2, and the client is 5, the one found by RUC.
            Assert.Equal({"F001", nro, "2", "5", "OSE"}, cob.Take(5))
            Assert.StartsWith("20100000001|01|F001|" & nro & "|2.66|28.00|", cob(5))
            ' 6 precedes the RUC here, where the boleta's QR text had 1 before 11111111.
            Assert.Contains("|6|20512345671|", cob(5))
            Assert.Contains("cliente_denominacion|DISTRIBUIDORA LOS ANDES S.A.C.|", Txt("20100000001", "F001", nro))
            Dim ticket = TextoPdf("TICKETS", desde, "NRO. DOC: F001-" & nro & vbLf)
            Assert.Contains("FACTURA ELECTRONICA", ticket)
            Assert.Contains("CLIENTE : DISTRIBUIDORA LOS ANDES S.A.C.", ticket)
        End Using
    End Sub

    ' "Otras formas": los montos deben sumar el total al céntimo; sin boleta ni factura es proforma.
    ' Pedido de 30.60: 1/2 POLLO A LA BRASA (cat 2) a precio de descuento.
    <Fact>
    Public Sub CobrarProforma_OtrasFormasDebenSumarElTotal()
        Using d = Ingresar("Admin", "456", "Local Central", New Dialogos(DialogResult.OK, DialogResult.Yes))
            Dim id = NuevoPedido(4, 4), nro = Siguiente("P001")
            ' The line goes in through spDTPedidos_insert so that item 2 can carry 30.60 with 3.40
            ' off a price of 34.
            Consultar("Exec spDTPedidos_insert @p0,2,1,34,'Nuevo',30.60,3.40", id)
            Opciones(d, Principal.btnConsulta, id,
                Sub(f)
                    f.btncobrarmesa.PerformClick()
                    f.optotrasformas.Checked = True
                    f.cboof1.SelectedItem = "Yape_Plin"
                    f.txtmonto1.Text = "20"
                    f.txtmonto2.Text = "5"
                    ' 20 + 5 = 25 does not match 30.60, so this first charge is refused with the
                    ' mismatch message.
                    f.btncobrar.PerformClick()
                    ' The second method is chosen only now; 30.40 + 0.20 matches 30.60 exactly.
                    f.cboof2.SelectedItem = "Efectivo"
                    f.txtmonto1.Text = "30.4"
                    f.txtmonto2.Text = "0.2"
                    ' The charge runs inside ComaDecimal, and the stored amounts must still read
                    ' 30.40 and 0.20.
                    Using coma As New ComaDecimal()
                        f.btncobrar.PerformClick()
                    End Using
                End Sub)
            ' The OK and Yes given to Dialogos line up with these two messages: the mismatch
            ' notice, then the confirmation.
            Assert.Equal({"Los montos detallados no coinciden con el monto a pagar", "Esta seguro de generar el pago al Pedido ?"}, d.Mensajes)
            ' Proforma is document type 3 and payment 6; Yape_Plin and Efectivo are stored as 3
            ' and 1 in the order chosen, with the generic client 1.
            Assert.Equal({"P001", nro, "3", "6", "3", "1", "30.40", "0.20", "1"},
                         Fila("Select cob_serie, cob_corre, cob_tpdoc_id, cob_fpago_id, cob_fpago1_id, cob_fpago2_id, cob_monto1, cob_monto2, cob_cli_id From Cobranza Where cob_ped_id=@p0", id))
            Assert.Equal({"Cobrado", "Cancelado", "6"}, Fila("Select ped_estadoV, ped_estadoP, ped_fpago_id From Pedidos Where ped_id=@p0", id))
            ' NUBEFACT keeps the order id as text in Estado, and a proforma must leave no such
            ' row.
            Assert.Equal(0, CInt(Valor("Select count(*) From NUBEFACT Where Estado=@p0", id.ToString())))
        End Using
    End Sub

    ' Un token rechazado deja la respuesta de error del OSE; un OSE que no responde deja el documento en TXT. Igual se imprime.
    <Fact>
    Public Sub CobrarConBoleta_OseRechazaONoResponde()
        Using d = Ingresar("Admin", "456", "Local Central")
            ' Three orders, one per failure; caido holds item 5 instead of 7, so its ticket can be
            ' told apart.
            Dim rechazado = NuevoPedido(4, 4, 7), caido = NuevoPedido(4, 4, 5), json = NuevoPedido(4, 4, 7), desde = Now
            ' modgen settings are shared state: the bad token stays in force for the two later
            ' charges, and each route change below lasts until the next.
            modgen.tokenApi = "token-vencido"
            Opciones(d, Principal.btnConsulta, rechazado, Boleta)
            modgen.rutaApi = "http://127.0.0.1:9/api/v1/sellatec"
            Opciones(d, Principal.btnConsulta, caido, Boleta)
            modgen.rutaApi = OseQueResponde("{""success"":false}")
            Opciones(d, Principal.btnConsulta, json, Boleta)
            ' All three failures show the same message, and each charge still completes.
            Assert.Equal({"No se llego a enviar el Documento", "No se llego a enviar el Documento", "No se llego a enviar el Documento"}, d.Mensajes)
            Assert.Equal("TXT", Valor("Select cob_estado From Cobranza Where cob_ped_id=@p0", json))
            ' The rejected charge stores the OSE's error line, CRLF included, as cob_estadoSunat;
            ' the unreachable one stores nothing, read as "".
            Assert.Equal({"TXT", "errors|El token enviado no es valido|" & vbCrLf},
                         Fila("Select cob_estado, cob_estadoSunat From Cobranza Where cob_ped_id=@p0", rechazado))
            Dim cob = Fila("Select cob_estado, cob_estadoSunat, cob_corre From Cobranza Where cob_ped_id=@p0", caido)
            Assert.Equal({"TXT", ""}, cob.Take(2))
            Assert.Contains("INCA KOLA 1.5L", TextoPdf("TICKETS", desde, "NRO. DOC: B001-" & cob(2) & vbLf))
        End Using
    End Sub

    ' GeneraTxt (dos veces: el comprobante se rehace, no se duplica), Verificar y Enviar; luego con el OSE caído.
    <Fact>
    Public Sub ReenvioAlOse_GeneraTxtVerificaYEnvia()
        Using d = Ingresar("Admin", "456", "Local Central")
            ' CobradoConBoleta charges the order with a boleta and returns its number; mensajes
            ' collects lblmensaje twice for each run of reenviar.
            Dim id = NuevoPedido(4, 4, 7), nro = CobradoConBoleta(id), mensajes As New List(Of String), documento = ""
            ' Each run adds two entries, after GeneraTxt and after Enviar, so four runs fill
            ' indices 0-1, 2-3, 4-5 and 6-7.
            Dim reenviar As Action(Of FrmEnvioDocsSunat) =
                Sub(f)
                    f.txtserie.Text = "B001"
                    ' 99999 has no cobranza, which raises the only message box of the first run.
                    f.txtNumero.Text = "99999"
                    f.btntxt.PerformClick()
                    f.txtNumero.Text = nro
                    f.btntxt.PerformClick()
                    ' The TXT is generated twice for the same number; the single operacion and
                    ' item lines checked below show it is rewritten, not appended.
                    f.btntxt.PerformClick()
                    mensajes.Add(f.lblmensaje.Text)
                    f.btnverificar.PerformClick()
                    documento = f.txtdocEnvio.Text
                    f.btnenviar.PerformClick()
                    mensajes.Add(f.lblmensaje.Text)
                    f.Close()
                End Sub
            ' AlAbrir registers the action to run on the form that the menu item then opens.
            d.AlAbrir(reenviar)
            Principal.EnviarDocumentosSUNATToolStripMenuItem.PerformClick()
            Assert.Equal({"No se ha generado la cobranza para este documento"}, d.Mensajes)
            Assert.Equal("EL archivo TXT fue generado con éxito", mensajes(0))
            Assert.Equal("B001-" & Right("00000000" & nro, 8), documento)
            Assert.StartsWith("aceptada_por_sunat|true|", mensajes(1))
            ' The regenerated TXT is read under 10123456789, not the 20100000001 that named the
            ' charge's own file.
            Dim texto = Txt("10123456789", "B001", nro)
            Assert.Single(Text.RegularExpressions.Regex.Matches(texto, "^operacion\|", Text.RegularExpressions.RegexOptions.Multiline))
            Assert.Single(Text.RegularExpressions.Regex.Matches(texto, "^item\|", Text.RegularExpressions.RegexOptions.Multiline))
            Dim estado = Function() Fila("Select cob_estado, cob_estadoSunat From Cobranza Where cob_ped_id=@p0", id)
            Dim aceptado = estado()
            Assert.Equal("OSE", aceptado(0))
            Assert.StartsWith("20100000001|03|B001|" & nro & "|2.66|28.00|", aceptado(1))

            ' With the OSE unreachable the resend fails: the state goes back from OSE to TXT, and
            ' the label's ERROR text becomes cob_estadoSunat.
            modgen.rutaApi = "http://127.0.0.1:9/api/v1/sellatec"
            d.AlAbrir(reenviar)
            Principal.EnviarDocumentosSUNATToolStripMenuItem.PerformClick()
            Assert.Equal("OCURRRIO PROBLEMAS DE ENVIO A OSE", d.UltimoMensaje)
            Assert.StartsWith("ERROR: ", mensajes(3))
            Assert.Equal({"TXT", mensajes(3)}, estado())
            ' Una respuesta sin la cadena del QR (otro cuerpo de error, o vacío) se guarda como el error.
            For Each cuerpo In {"{""success"":false}", ""}
                modgen.rutaApi = OseQueResponde(cuerpo)
                d.AlAbrir(reenviar)
                Principal.EnviarDocumentosSUNATToolStripMenuItem.PerformClick()
                Assert.Equal({"TXT", cuerpo}, estado())
            Next
            ' Three failures: the unreachable address and the two bodies of the loop.
            Assert.Equal(3, d.Mensajes.Where(Function(m) m = "OCURRRIO PROBLEMAS DE ENVIO A OSE").Count())
        End Using
    End Sub

    <Fact>
    Public Sub ConsultaCobranza_ListaReimprimeYExporta()
        Using d = Ingresar("Admin", "456", "Local Central")
            Dim id = NuevoPedido(4, 4, 7, 5), nro = CobradoConBoleta(id), desde = Now, ayer = Today.AddDays(-1).AddHours(10)
            ' Una venta de ayer: el ticket reimpreso lleva la fecha del documento.
            Consultar("Update Cobranza Set cob_fechaReg=@p1 Where cob_ped_id=@p0", id, ayer)
            Principal.ConsultaCobranzaToolStripMenuItem.PerformClick()
            Dim f = MyProject.Forms.FrmconsultaCobranza
            f.cbolocal.SelectedItem = "Local Central"
            ' fechaReg was moved to yesterday at 10:00; the query starts at yesterday's date so
            ' that sale is listed, and the reprinted ticket must show that date and hour.
            f.dtFecha1.Value = ayer.Date
            f.btnconsultar.PerformClick()
            ' First throws if the order's row is missing, which fails the test there.
            Dim fila = f.DgvDatos.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells("NroVenta").Value.ToString() = id.ToString())
            Assert.Equal({"B001", nro, "Boleta Electronica", "38.00"},
                         {fila.Cells("Serie").Value, fila.Cells("Correlativo").Value, fila.Cells(7).Value, fila.Cells("Monto").Value.ToString()})
            ' Setting CurrentCell picks the row whose ticket btnimptiket reprints.
            f.DgvDatos.CurrentCell = fila.Cells(1)
            f.btnimptiket.PerformClick()
            Dim ticket = TextoPdf("TICKETS", desde, "NRO. DOC: B001-" & nro & vbLf)
            Assert.Contains("BOLETA ELECTRONICA", ticket)
            Assert.Contains("Medio de Pago: Efectivo", ticket)
            Assert.Matches("FECHA : " & Format(ayer, "dd/MM/yyyy") & " +HORA : +10:00:00", ticket)
            Assert.Contains("LOMO SALTADO", ticket)

            f.btnexportar.PerformClick()
            ' The newest CSV in the Excel folder is taken, and its write time must not predate
            ' this test.
            Dim csv = New IO.DirectoryInfo(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Excel")).GetFiles("*.csv").OrderBy(Function(x) x.LastWriteTime).Last()
            Assert.True(csv.LastWriteTime >= desde)
            Dim lineas = IO.File.ReadAllLines(csv.FullName)
            Assert.StartsWith("NroVenta,FechaVenta,LocalVenta,Serie,Correlativo,Cliente,Monto,Documento", lineas(0))
            Assert.Contains(lineas, Function(l) l.StartsWith(id & ",") AndAlso l.Contains(",Local Central,B001," & nro & ",CLIENTES VARIOS,38.00,Boleta Electronica,"))
            ' One line per grid row plus the heading line.
            Assert.Equal(f.DgvDatos.Rows.Count + 1, lineas.Length)
        End Using
    End Sub

    <Fact>
    Public Sub AnularCobranza_PorDiaYPorNumero_VuelveAPedidoNuevo()
        ' Yes answers the annulment confirmation.
        Using d = Ingresar("Admin", "456", "Local Central", New Dialogos(DialogResult.Yes))
            Dim id = NuevoPedido(4, 4, 7, 5), nro = CobradoConBoleta(id)
            Principal.AnularCobranzaYPedidoToolStripMenuItem.PerformClick()
            Dim f = MyProject.Forms.FrmAnularCobranza
            ' The combo's items are DataRowView rows, and only Local Central is offered.
            Assert.Equal({"Local Central"}, f.CboLocal.Items.Cast(Of DataRowView)().Select(Function(r) r("localNombre")))
            ' SelectedValue 1 is the same local id that the series lookups use.
            f.CboLocal.SelectedValue = 1
            f.Btnver.PerformClick()
            Assert.Contains(f.DataGridView1.Rows.Cast(Of DataGridViewRow)(), Function(r) r.Cells("NroVenta").Value.ToString() = id.ToString())
            f.TxtSerie.Text = "B001"
            f.TxtNumero.Text = nro
            ' Enter in the number box narrows the grid to the single document B001-nro.
            Disparar(f.TxtNumero, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.Equal(1, f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
            ' Cells 1 to 5 hold serie, number, amount, state and client.
            Assert.Equal({"B001", nro, "38.00", "Emitido", "CLIENTES VARIOS"}, Enumerable.Range(1, 5).Select(Function(k) f.DataGridView1.Rows(0).Cells(k).Value.ToString()))
            f.DataGridView1.CurrentCell = f.DataGridView1.Rows(0).Cells(1)
            f.BtnAnular.PerformClick()
            Assert.Equal("Esta seguro de anular esta cobranza, volvera a generar un nuevo pedido", d.UltimoMensaje)
            Assert.Equal("Anulado", Valor("Select cob_estadodoc From Cobranza Where cob_ped_id=@p0", id))
            Assert.Equal("Anulado", Valor("Select ped_estadoV From Pedidos Where ped_id=@p0", id))
            ' max(ped_id) is taken as the order the annulment created; any other order made
            ' meanwhile would be read instead.
            Dim nuevo = CLng(Valor("Select max(ped_id) From Pedidos"))
            ' The new order is back at Pedido and Pendiente with the same 38.00 and client 4.
            Assert.Equal({"Pedido", "Pendiente", "38.00", "4"}, Fila("Select ped_estadoV, ped_estadoP, ped_monto, ped_cli_id From Pedidos Where ped_id=@p0", nuevo))
            Dim lineas = Consultar("Select dtp_cat_id, dtp_importe From DTPEDIDOS Where dtp_ped_id=@p0 Order by dtp_cat_id", nuevo)
            ' The lines are copied: item 5 at 10.00 and item 7 at 28.00, together 38.00.
            Assert.Equal({"5|10.00", "7|28.00"}, lineas.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)))
            Principal.btnConsulta.PerformClick()
            ' The new order appears in the main window's consultation list.
            Assert.Contains(Principal.lstvPedidos.Items.Cast(Of ListViewItem)(), Function(i) i.Text = nuevo.ToString())
        End Using
    End Sub

    <Fact>
    Public Sub ClientesFacturacion_GuardaModificaYBusca()
        Using d = Ingresar("Admin", "456", "Local Central")
            ' The literal 4 plus HHmmssf gives an eight-character document, e.g. "41407325" at
            ' 14:07:32.5, which the test expects saved as cli_tipodoc 1.
            Dim doc = Now.ToString("4HHmmssf"), id = "", porNombre As New List(Of String), porDoc As New List(Of String), buscado = ""
            d.AlAbrir(Of Frmclientefact)(
                Sub(f)
                    f.txtRucDni.Text = doc
                    f.txtCliente.Text = "ELENA PAZ"
                    f.txtdir.Text = "Jr. Huallaga 120"
                    f.btnguardar.PerformClick()
                    ' The id from the first save is kept; saving again while it is shown updates
                    ' that row, so only one CLIENTES row has this document.
                    id = f.lblcli_id.Text
                    f.txtCliente.Text = "ELENA PAZ SOTO " & doc
                    f.txtcorreo.Text = "elena@correo.pe"
                    f.btnguardar.PerformClick()
                    ' The name search must match the lower-case text typed against the saved
                    ' upper-case name.
                    f.rdbnombre.Checked = True
                    f.txtDato.Text = "paz soto " & doc
                    ' In this grid column 1 holds the document and column 2 the name.
                    porNombre.AddRange(f.dgvDatos.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(1).Value.ToString()))
                    f.rdbrucdni.Checked = True
                    f.txtDato.Text = doc
                    porDoc.AddRange(f.dgvDatos.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(2).Value.ToString()))
                    ' Nuevo clears the form; Enter in the RUC/DNI box then reloads the saved
                    ' client's name, address and mail.
                    f.btnNuevo.PerformClick()
                    f.txtRucDni.Text = doc
                    Disparar(f.txtRucDni, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                    buscado = f.txtCliente.Text & "|" & f.txtdir.Text & "|" & f.txtcorreo.Text
                    f.Close()
                End Sub)
            Principal.ClientesFacturacionToolStripMenuItem.PerformClick()
            Assert.Equal(id, Valor("Select cli_id From CLIENTES Where cli_doc=@p0", doc).ToString())
            Assert.Equal(1, CInt(Valor("Select count(*) From CLIENTES Where cli_doc=@p0", doc)))
            Assert.Equal({"ELENA PAZ SOTO " & doc, "elena@correo.pe", "1", "Activo"}, Fila("Select cli_Nombre, cli_correo, cli_tipodoc, cli_estado From CLIENTES Where cli_doc=@p0", doc))
            Assert.Equal({doc}, porNombre)
            Assert.Equal({"ELENA PAZ SOTO " & doc}, porDoc)
            Assert.Equal("ELENA PAZ SOTO " & doc & "|Jr. Huallaga 120|elena@correo.pe", buscado)
        End Using
    End Sub

    ' Consulta del padrón (stubs/ServiciosWeb/padron.json): RUC activo, RUC de baja, DNI y números que no existen.
    <Fact>
    Public Sub ClientesFacturacion_ConsultaRucYDni()
        Using d = Ingresar("Admin", "456", "Local Central")
            Dim vistos As New List(Of String)
            d.AlAbrir(Of Frmclientefact)(
                Sub(f)
                    ' An active RUC, one in baja de oficio, a missing RUC, a DNI and a missing
                    ' DNI.
                    For Each nro In {"20512345671", "20601234565", "20999999991", "70123456", "99999999"}
                        f.txtRucDni.Text = nro
                        f.btnsunat.PerformClick()
                        ' Fields are read after every lookup; the empty pairs after the first show
                        ' that each lookup clears the previous client.
                        vistos.Add(f.txtCliente.Text & "|" & f.txtdir.Text)
                    Next
                    f.Close()
                End Sub)
            Principal.ClientesFacturacionToolStripMenuItem.PerformClick()
            Assert.Equal({"DISTRIBUIDORA LOS ANDES S.A.C.|AV. JOSE LARCO NRO. 1234 DPTO. 301 URB. SANTA CRUZ", "|", "|",
                          "MARIA FERNANDA TORRES SALAZAR|", "|"}, vistos)
            ' The missing DNI also gets "RUC INGRESADO NO EXISTE ", trailing space included, while
            ' the found DNI fills only the name and shows no message.
            Assert.Equal({"NO SE PUEDE FACTURAR A ESTE CLIENTE SU ESTADO ES BAJA DE OFICIO COMUNIQUESE CON SUNAT",
                          "RUC INGRESADO NO EXISTE ", "RUC INGRESADO NO EXISTE "}, d.Mensajes)
        End Using
    End Sub
End Class
