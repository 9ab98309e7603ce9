Imports SellaTec
Imports SellaTec.My

' Pedidos desde la ventana principal: tomar, registrar cliente y dirección, listar, editar y anular;
' el vale de sorteo y las mesas. Cliente 4: JUAN CARLOS PEREZ HUAMAN, teléfono 987654321, dirección 4.
Public Class PedidosTests
    Inherits PruebaDePantallas

    Private Shared ReadOnly Enter As New KeyEventArgs(Keys.Enter)

    ' Elige la familia, el plato por su nombre y la cantidad con el teclado numérico, y lo agrega.
    Private Shared Sub Agregar(familia As Button, plato As String, ParamArray teclas() As Button)
        familia.PerformClick()
        Principal.LstVCatalogo.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(1).Text = plato).Selected = True
        For Each t In teclas
            t.PerformClick()
        Next
        Principal.btnagregar.PerformClick()
    End Sub

    Private Shared Function Listados() As List(Of String)
        Return Principal.lstvPedidos.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToList()
    End Function

    <Fact>
    Public Sub TomarPedido_ClienteConocido_GuardaEImprime()
        ' Dialogos answers Yes, which the save's questions need to finish.
        Using d = Ingresar("Admin", "456", "Local Central", New Dialogos(DialogResult.Yes))
            ' The next order number is the P001 correlative plus one, read before saving.
            Dim p = Principal, nro = CInt(Valor("Select serie_correlativo From Series Where serie_nro='P001' And serie_loc_id=1")) + 1
            p.BtnPedido.PerformClick()
            p.txtTelefono.Text = "987654321"
            ' Enter on a known phone loads the client and fills the address combo with
            ' "id|address".
            Disparar(p.txtTelefono, "OnKeyDown", Enter)
            Assert.Equal("JUAN CARLOS PEREZ HUAMAN", p.lblcliente.Text)
            Assert.StartsWith("4|", p.cbodircli.Text)
            Agregar(p.btnPollos, "1/2 POLLO A LA BRASA", p.btn2)       ' 2 x 34.00 (descuento 30.60)
            Agregar(p.btncarta, "LOMO SALTADO", p.btn1)                 ' 28.00, cocina
            Agregar(p.btnbebidas, "INCA KOLA 1.5L", p.btn1, p.btn0)     ' 10 x 10.00
            ' 2 x 34.00 + 28.00 + 10 x 10.00 = 196.
            Assert.Equal("196", p.lbltotal.Text)
            p.lstVdetalle.Items(2).Selected = True
            ' Removing item 2, the drinks, leaves 68 + 28 = 96.
            p.btnQuitaritem.PerformClick()
            Assert.Equal("96", p.lbltotal.Text)
            p.chkDescto.Checked = True
            ' The discount touches only the chicken line: 68 becomes 61.20, plus 28 is 89.2.
            Assert.Equal("89.2", p.lbltotal.Text)
            p.chkDescto.Checked = False
            Assert.Equal("96", p.lbltotal.Text)

            p.txtobserva.Text = "Tocar el timbre"
            Dim desde = Now
            p.btnGuardar.PerformClick()
            Dim id = CLng(p.lbl_ped_id.Text)
            Dim ped = Consultar("Select ped_nrodoc, ped_monto, ped_estadoV, ped_cli_id, ped_dir_id, ped_serie From Pedidos Where ped_id=@p0", id).Rows(0)
            ' Saved without discount at 96.00, state "Pedido", client 4, address 4, series P001.
            Assert.Equal({nro.ToString(), "96.00", "Pedido", "4", "4", "P001"}, ped.ItemArray.Select(Function(v) v.ToString()))
            Dim lineas = Consultar("Select dtp_cat_id, dtp_cantidad, dtp_importe From DTPEDIDOS Where dtp_ped_id=@p0 Order by dtp_id", id)
            ' Only two lines remain, ordered by dtp_id: category 2 (2 for 68.00) and category 7 (1
            ' for 28.00).
            Assert.Equal({"2|2.00|68.00", "7|1.00|28.00"}, lineas.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)))
            ' The code is the number left-padded with zeros to 8 digits, e.g. 57 gives "00000057".
            Assert.Equal(Right("00000000" & nro, 8), p.codVenta.Text)
            Assert.True(p.Grpconsulta.Visible)
            Assert.Contains(id.ToString(), Listados())

            ' Series and code together identify the PDFs printed by this save.
            Dim marca = "P001|" & p.codVenta.Text
            Dim ticket = TextoPdf("TICKETS", desde, marca)
            Assert.Contains("JUAN CARLOS PEREZ HUAMAN", ticket)
            Assert.Contains("LOMO SALTADO", ticket)
            ' A regular expression: one or more spaces may sit between the label and the amount.
            Assert.Matches("TOTAL A PAGAR : +S/ 96.00", ticket)
            ' Lo que se escribe dentro de un rectángulo: dirección, descripción de cada plato y nota.
            Assert.Contains("DIRECCION : 4|", ticket)
            Assert.Contains("(Con arroz y papas)", ticket)
            Assert.Contains("Tocar el timbre", ticket)
            Dim cocina = TextoPdf("IMPCOCINA", desde, marca)
            Assert.Contains("COCINA-->", cocina)
            Assert.Contains("LOMO SALTADO", cocina)
            Assert.Contains("(Con arroz y papas)", cocina)
            ' The kitchen copy carries only kitchen dishes, so the chicken is absent.
            Assert.DoesNotContain("POLLO", cocina)
            ' The oven copy has the chicken line and its description.
            Dim horno = TextoPdf("IMPHORNO", desde, marca)
            Assert.Contains("1/2 POLLO A LA BRASA", horno)
            Assert.Contains("(Con papas y ensalada)", horno)
        End Using
    End Sub

    <Fact>
    Public Sub TelefonoNuevo_RegistraClienteYDireccion()
        Using d = Ingresar("Admin", "456", "Local Central")
            ' Phone and document are built from the clock so each run meets an unknown client.
            Dim p = Principal, tel = Now.ToString("9HHmmssff"), doc = Now.ToString("4HHmmssf"), telEnFormulario = ""
            ' Handlers are set before the Enter presses that open their forms; the phone already
            ' in the client form is captured to check it was passed on.
            d.AlAbrir(Of Frmclientefact)(
                Sub(f)
                    telEnFormulario = f.txtTelf.Text
                    f.txtRucDni.Text = doc
                    f.txtCliente.Text = "ANA ROJAS"
                    f.txtdir.Text = "Av. Larco 101"
                    f.btnguardar.PerformClick()
                    f.Close()
                End Sub)
            d.AlAbrir(Of FrmNuevaDir)(
                Sub(f)
                    f.CboProvincia.SelectedItem = "Lima"
                    f.cbodistrito.SelectedIndex = f.cbodistrito.FindStringExact("Miraflores")
                    f.txtdir.Text = "Av. Larco 101"
                    f.txtreferencia.Text = "Edificio azul"
                    f.txtcomollegar.Text = "Piso 3"
                    f.btnguardar.PerformClick()
                End Sub)
            p.BtnPedido.PerformClick()
            p.txtTelefono.Text = tel
            ' First Enter: unknown phone, client form opens and saves ANA ROJAS.
            Disparar(p.txtTelefono, "OnKeyDown", Enter)     ' desconocido: Frmclientefact
            ' Second Enter: client now known but without address, so the new address form opens.
            Disparar(p.txtTelefono, "OnKeyDown", Enter)     ' ya registrado y sin dirección: FrmNuevaDir
            Assert.Equal(tel, telEnFormulario)
            Assert.Equal("ANA ROJAS", p.lblcliente.Text)
            Dim cli = Consultar("Select cli_id, cli_telefono, cli_tipodoc From CLIENTES Where cli_doc=@p0", doc).Rows(0)
            Assert.Equal(p.lblcli_id.Text, cli(0).ToString())
            Assert.Equal({tel, "1"}, {cli(1), cli(2)})
            Dim dir = Consultar("Select dir_id, distrito, Referencia, Estado From V_DireccionCli Where dir_cli_id=@p0", cli(0)).Rows(0)
            Assert.Equal({"Miraflores", "Edificio azul", "Activo"}, {dir(1), dir(2), dir(3)})
            ' The combo's first item is "dir_id|address" for the new address.
            Assert.Equal(dir(0) & "|Av. Larco 101", p.cbodircli.Items(0))
        End Using
    End Sub

    <Fact>
    Public Sub ListaPedidos_PorEstadoYDia()
        Using d = Ingresar("Admin", "456", "Local Central")
            ' Three orders; two are moved to other states directly in the table.
            Dim p = Principal, pedido = NuevoPedido(4, 4, 7), enviado = NuevoPedido(4, 4, 5), pagado = NuevoPedido(2, 2, 5)
            Consultar("Update Pedidos Set ped_estadoV='Enviado' Where ped_id=@p0", enviado)
            Consultar("Update Pedidos Set ped_estadoV='Cobrado', ped_estadoP='Cancelado' Where ped_id=@p0", pagado)
            ' Consulta lists only orders in state "Pedido".
            p.btnConsulta.PerformClick()
            Assert.Contains(pedido.ToString(), Listados())
            Assert.DoesNotContain(enviado.ToString(), Listados())
            Dim fila = p.lstvPedidos.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = pedido.ToString())
            Dim nro = Valor("Select ped_nrodoc From Pedidos Where ped_id=@p0", pedido)
            ' Columns 1 to 5 hold "P0-" plus the number, client, address, reference and amount.
            Assert.Equal({"P0-" & nro, "JUAN CARLOS PEREZ HUAMAN", "Av. Arequipa 1234", "Frente al parque", "28.00"},
                         Enumerable.Range(1, 5).Select(Function(k) fila.SubItems(k).Text))
            ' En camino lists the "Enviado" order and no longer the pending one.
            p.btnencamino.PerformClick()
            Assert.Contains(enviado.ToString(), Listados())
            Assert.DoesNotContain(pedido.ToString(), Listados())
            p.btnpagado.PerformClick()
            Assert.Contains(pagado.ToString(), Listados())
            ' With yesterday's date, today's pending order is not listed.
            p.dtfecha.Value = Today.AddDays(-1)
            p.btnPendiente.PerformClick()
            Assert.DoesNotContain(pedido.ToString(), Listados())
        End Using
    End Sub

    <Fact>
    Public Sub EditarPedido_ReemplazaLineas()
        ' Dialogos answers No, declining the print question after saving.
        Using d = Ingresar("Admin", "456", "Local Central", New Dialogos(DialogResult.No))
            Dim p = Principal, id = NuevoPedido(4, 4, 7, 5)     ' 28.00 + 10.00
            Dim nro = Valor("Select ped_nrodoc From Pedidos Where ped_id=@p0", id), cuantos = Valor("Select count(*) From Pedidos")
            p.btnConsulta.PerformClick()
            Seleccionar(id)
            p.VerPedido.PerformClick()
            Assert.True(p.grpPedido.Visible)
            Assert.Equal(2, p.lstVdetalle.Items.Count)
            ' The shown total is split into subtotal and IGV, 34.39 + 3.61 = 38.
            Assert.Equal({"38", "34.39", "3.61"}, {p.lbltotal.Text, p.lblsubtotal.Text, p.lblIgv.Text})
            ' 62.00 for the chicken; with the discount it becomes 55.80, so the total is 55.80 +
            ' 10 + 28 = 93.80.
            Agregar(p.btnPollos, "1 POLLO A LA BRASA", p.btn1)     ' 62.00, con descuento 55.80
            p.chkDescto.Checked = True
            Using coma As New ComaDecimal()
                p.btnGuardar.PerformClick()
            End Using
            Assert.Equal("Desea Imprimir el Documento?", d.UltimoMensaje)
            Dim ped = Consultar("Select ped_nrodoc, ped_monto, ped_aplicadescto From Pedidos Where ped_id=@p0", id).Rows(0)
            ' Same document number and the discount flag set: the edit updates the order.
            Assert.Equal({nro.ToString(), "93.80", "1"}, ped.ItemArray.Select(Function(v) v.ToString()))
            ' No new order row is created by editing.
            Assert.Equal(cuantos, Valor("Select count(*) From Pedidos"))
            Dim lineas = Consultar("Select dtp_cat_id, dtp_importe From DTPEDIDOS Where dtp_ped_id=@p0 Order by dtp_cat_id", id)
            ' Lines are replaced: the new chicken line sits beside the original two.
            Assert.Equal({"1|55.80", "5|10.00", "7|28.00"}, lineas.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)))
            ' Sin dirección elegida el pedido se guarda con la dirección 0.
            p.BtnPedido.PerformClick()
            p.txtTelefono.Text = "987654321"
            Disparar(p.txtTelefono, "OnKeyDown", Enter)
            ' Clearing the combo leaves no address chosen before saving.
            p.cbodircli.Text = ""
            Agregar(p.btncarta, "LOMO SALTADO", p.btn1)
            p.btnGuardar.PerformClick()
            Assert.Equal(0, CInt(Valor("Select ped_dir_id From Pedidos Where ped_id=@p0", CLng(p.lbl_ped_id.Text))))
        End Using
    End Sub

    <Fact>
    Public Sub AnularPedido_PideMotivoYSoloEnEstadoPedido()
        ' The answers OK and Yes are given in that order to the dialogs the annulment raises.
        Using d = Ingresar("Admin", "456", "Local Central", New Dialogos(DialogResult.OK, DialogResult.Yes))
            Dim p = Principal, id = NuevoPedido(4, 4, 7), enviado = NuevoPedido(4, 4, 5)
            Consultar("Update Pedidos Set ped_estadoV='Enviado' Where ped_id=@p0", enviado)
            p.btnConsulta.PerformClick()
            Seleccionar(id)
            p.btnAnularpedido.PerformClick()
            Assert.True(p.GrupoAnulacion.Visible)
            ' Saving the annulment without a motive is refused and the state stays "Pedido".
            p.btnguardaranulacion.PerformClick()
            Assert.Equal("Debe de seleccionar un motivo de anulacion", d.UltimoMensaje)
            Assert.Equal("Pedido", Valor("Select ped_estadoV From Pedidos Where ped_id=@p0", id))
            ' Motive 0 is "Cliente cancelo el pedido", stored with the user and the location id.
            p.cbomotivoanulacion.SelectedIndex = 0
            p.btnguardaranulacion.PerformClick()
            Dim ped = Consultar("Select ped_estadoV, ped_motivoanula, ped_usanula, ped_locanula From Pedidos Where ped_id=@p0", id).Rows(0)
            Assert.Equal({"Anulado", "Cliente cancelo el pedido", "Admin", "1"}, ped.ItemArray.Select(Function(v) v.ToString()))
            ' The annulled order still appears in the current list.
            Assert.Contains(id.ToString(), Listados())

            p.btnencamino.PerformClick()
            ' Only an order in state "Pedido" can be annulled; the sent one is refused with a
            ' message.
            Seleccionar(enviado)
            p.btnAnularpedido.PerformClick()
            Assert.Equal("El Pedido ya fue atendido no se puede Anular, contate a sistemas", d.UltimoMensaje)
            Assert.Equal("Enviado", Valor("Select ped_estadoV From Pedidos Where ped_id=@p0", enviado))
        End Using
    End Sub

    <Fact>
    Public Sub Vale_ImprimeElPedidoSeleccionado()
        Using d = Ingresar("Admin", "456", "Local Central")
            Dim p = Principal, id = NuevoPedido(4, 4, 5)
            Dim documento = "P001-" & Valor("Select ped_nrodoc From Pedidos Where ped_id=@p0", id).ToString()
            p.btnConsulta.PerformClick()
            d.AlAbrir(Of ValeSorteo)(
                Sub(v)
                    v.BtnEmitir.PerformClick()
                    v.Close()
                End Sub)
            ' No order selected: the voucher is refused with a message.
            p.BtnVale.PerformClick()
            Assert.Equal("Debe de seleccionar un nro de pedido", d.UltimoMensaje)

            Seleccionar(id)
            d.AlAbrir(Of ValeSorteo)(Sub(v) v.BtnEmitir.PerformClick())
            Dim desde = Now
            p.BtnVale.PerformClick()
            ' The voucher ticket names the local and the P001 document of the selected order.
            Assert.Contains("Local : Local Central Documento (" & documento & ")", TextoPdf("TICKETS", desde, documento))
        End Using
    End Sub

    <Fact>
    Public Sub Mesas_MuestraYGuardaLaPosicionMovida()
        Using d = Ingresar("Admin", "456", "Local Central")
            Dim antes = Consultar("Select mesa_psx, mesa_psy From Mesas Where mesa_loc_id=1 And mesa_nro=2").Rows(0)
            Dim botones As New List(Of String), movida As Point
            d.AlAbrir(Of frmMesas)(
                Sub(f)
                    f.btnvermesas.PerformClick()
                    ' A second press must not add buttons: the count still matches the tables of
                    ' location 1.
                    f.btnvermesas.PerformClick()
                    botones = f.GrpMesas.Controls.OfType(Of Button)().Select(Function(b) b.Text).ToList()
                    Dim m = f.GrpMesas.Controls.OfType(Of Button)().First(Function(b) b.Text = "Mesa 2")
                    ' Pressing at (10,10) and releasing at (50,25) moves the button by 40 right
                    ' and 15 down.
                    Disparar(m, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                    Disparar(m, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 10, 10, 0))
                    Disparar(m, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 50, 25, 0))
                    Disparar(m, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 50, 25, 0))
                    movida = m.Location
                    f.btnguardarpos.PerformClick()
                    f.Close()
                End Sub)
            ' Reopening through the menu, after the handler saved the new position.
            Principal.ControlMesasToolStripMenuItem.PerformClick()
            Assert.Equal(CInt(Valor("Select count(*) From Mesas Where mesa_loc_id=1")), botones.Count)
            Assert.Equal(New Point(CInt(antes(0)) + 40, CInt(antes(1)) + 15), movida)
            Dim ahora = Consultar("Select mesa_psx, mesa_psy From Mesas Where mesa_loc_id=1 And mesa_nro=2").Rows(0)
            Assert.Equal(movida, New Point(CInt(ahora(0)), CInt(ahora(1))))
        End Using
    End Sub

    ' Sin serie de pedidos (AlmacenGeneral no tiene), sin cliente y con cantidad 0 no se graba nada.
    <Fact>
    Public Sub GuardarPedido_SinClienteSinSerieOCantidadCero_SeNiega()
        ' The answers are consumed in order by the dialogs the refused actions raise.
        Using d = Ingresar("Admin", "456", "AlmacenGeneral", New Dialogos(DialogResult.OK, DialogResult.Yes, DialogResult.OK, DialogResult.Yes, DialogResult.OK))
            Dim p = Principal, cuantos = Valor("Select count(*) From Pedidos")
            p.BtnPedido.PerformClick()
            ' Only a zero typed, so the add button stays disabled and Enter on the quantity shows
            ' a message.
            p.btn0.PerformClick()
            Assert.False(p.btnagregar.Enabled)
            Disparar(p.txtCant, "OnKeyDown", Enter)
            Assert.Equal("No indico la cantidad Verificar para continuar", d.UltimoMensaje)
            p.btnGuardar.PerformClick()
            ' The client check comes before the series check: without a phone there is no client.
            Assert.Equal("No hay Cliente activo", d.UltimoMensaje)
            p.txtTelefono.Text = "987654321"
            Disparar(p.txtTelefono, "OnKeyDown", Enter)
            p.btnGuardar.PerformClick()
            ' With a client loaded, the series check refuses AlmacenGeneral and no order is
            ' written.
            Assert.Equal("No hay Serie disponible para su local ", d.UltimoMensaje)
            Assert.Equal(cuantos, Valor("Select count(*) From Pedidos"))
        End Using
    End Sub

    ' Grabar pedidos, clientes y direcciones devuelve la conexión: más de 100 seguidas (el tope del pool) no se quedan esperando.
    <Fact>
    Public Sub Grabar_MasDeCienVeces_NoAgotaLasConexiones()
        Using d = Ingresar("Admin", "456", "Local Central")
            Dim bd As New clsBd
            For i = 1 To 101
                ' Each turn calls both write methods once; the statements' effects are not
                ' checked, only that no message appears.
                bd.actualizaDato2("Select 1")
                bd.GuardarDatos("Update Mesas Set mesa_estado='Libre' Where mesa_id=0")
            Next
            Assert.Empty(d.Mensajes)
        End Using
    End Sub
End Class
