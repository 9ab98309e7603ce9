Imports SellaTec
Imports SellaTec.My

' Egresos de caja, su consulta, préstamos y adelantos, liquidación de caja, personal y consultas de
' ventas. Las consultas suman lo de otras pruebas del día: se comparan antes y después.
' Cliente 4 con su dirección 4; cat 7 LOMO SALTADO 28.00, cat 5 INCA KOLA 1.5L 10.00.
Public Class EgresosTests
    Inherits PruebaDePantallas

    ' El número de una etiqueta "TOTAL: 12.50".
    Private Shared Function Monto(etiqueta As String) As Decimal
        ' Takes everything after the first colon: "TOTAL: 12.50" gives " 12.50", which converts to
        ' 12.50. Without a colon, InStr returns 0 and the whole text is converted.
        Return CDec(Mid(etiqueta, InStr(etiqueta, ":") + 1))
    End Function

    Private Shared Function Columna(g As DataGridView, nombre As String) As String()
        ' Skips the grid's new-row placeholder. Every other row must have a value in that column.
        Return g.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(nombre).Value.ToString()).ToArray()
    End Function

    Private Shared Function Fila(g As DataGridView, columna As String, valor As String, ParamArray columnas() As String) As String()
        ' Uses the first row whose column matches and throws if none does.
        Dim r = g.Rows.Cast(Of DataGridViewRow)().First(Function(x) x.Cells(columna).Value.ToString() = valor)
        Return columnas.Select(Function(c) r.Cells(c).Value.ToString()).ToArray()
    End Function

    ''' <summary>
    ''' An adelanto appears in Egresos, in the expense and loan queries, and as a change between two
    ''' cash liquidations taken before and after it.
    ''' </summary>
    <Fact>
    Public Sub Adelanto_SeVeEnElDiaEnGastosEnPrestamosYEnLaCaja()
        Using d = Ingresar("Admin", "456", "Local Central")
            ' The concept is unique per run, so its row can be found among other tests' egresos.
            ' cajas collects one snapshot per liquidation.
            Dim concepto = "ADELANTO " & Now.ToString("HHmmssfff"), cajas As New List(Of Dictionary(Of String, Decimal))
            ' Each snapshot maps every payment form to its amount, plus the three label totals
            ' keyed by label name. ToDictionary throws if a payment form repeats.
            Dim liquidar As Action(Of FrmliqCaja) =
                Sub(l)
                    l.btnConsultar.PerformClick()
                    Dim v = l.dgvCobros.Rows.Cast(Of DataGridViewRow)().ToDictionary(Function(r) CStr(r.Cells("FormaPago").Value), Function(r) CDec(r.Cells("Monto").Value))
                    For Each t In {l.lblCobrado, l.lblEgresos, l.lblCaja}
                        v(t.Name) = Monto(t.Text)
                    Next
                    cajas.Add(v)
                    ' Closing the modal liquidation form lets the menu click return.
                    l.Close()
                End Sub
            d.AlAbrir(liquidar)
            ' This first snapshot is taken before any of this test's sales or egresos.
            Principal.btnliquidacion.PerformClick()
            ' 28.00 en efectivo; 28.00 en otras formas: 10.00 en efectivo y 18.00 por Yape.
            CobradoConBoleta(NuevoPedido(4, 4, 7))
            Consultar("Exec spCobranza_insert @p0,6,3,'P001',28,@p1,@p2,1,'1',1,3,10,18", NuevoPedido(4, 4, 7), modgen.xus_id, modgen.xloc_id)

            Principal.btnEgresos.PerformClick()
            Dim f = MyProject.Forms.FormEgresos
            ' The total already includes today's egresos from other tests, so only the increase is
            ' checked.
            Dim antes = Monto(f.lblTotal.Text)
            f.cboTipo.SelectedItem = "Adelanto"
            f.cboEmpleado.SelectedIndex = f.cboEmpleado.FindStringExact("LUIS TORRES PAZ")
            f.txtConcepto.Text = concepto
            f.txtMonto.Text = "25.50"
            f.btnGuardar.PerformClick()
            Assert.Equal({"Operación realizada correctamente."}, d.Mensajes)
            ' Admin is user 1 at local 1. egr_fecha must equal today's date with no time part.
            Assert.Equal({"1", "1", "Adelanto", "25.50", Now.Date.ToString()},
                         Consultar("Select egr_loc_id, egr_us_id, egr_tipo, egr_monto, egr_fecha From Egresos Where egr_concepto=@p0", concepto).Rows(0).ItemArray.Select(Function(x) x.ToString()))
            Assert.Equal({"Adelanto", "LUIS TORRES PAZ", "25.50"}, Fila(f.dgvEgresos, "Concepto", concepto, "Tipo", "Empleado", "Monto"))
            ' The total rises by exactly the 25.50 saved.
            Assert.Equal(antes + 25.5D, Monto(f.lblTotal.Text))

            Principal.ConsultaDeGastosToolStripMenuItem.PerformClick()
            Dim g = MyProject.Forms.frmConsultagastos
            g.btnConsultar.PerformClick()
            Assert.Contains(concepto, Columna(g.dgvGastos, "Concepto"))
            ' The expense query shows the same total as the egresos screen.
            Assert.Equal(f.lblTotal.Text, g.lblTotal.Text)

            Principal.ConsulataDePrestamosYAdelantosToolStripMenuItem.PerformClick()
            Dim p = MyProject.Forms.frmControlPrestamo
            p.cboempleado.SelectedIndex = p.cboempleado.FindStringExact("LUIS TORRES PAZ")
            p.btnconsultar.PerformClick()
            Assert.Contains(concepto, Columna(p.dgvDatos, "Concepto"))
            ' Filtered by this employee, every row belongs to him.
            Assert.Equal({"LUIS TORRES PAZ"}, Columna(p.dgvDatos, "Empleado").Distinct())
            p.chktodos.Checked = True
            p.btnconsultar.PerformClick()
            ' With chktodos, the rows equal all of today's non-Gasto egresos in the table.
            Assert.Equal(CInt(Valor("Select count(*) From Egresos Where egr_tipo<>'Gasto' And egr_fecha=cast(getdate() as date)")), Columna(p.dgvDatos, "Concepto").Length)

            d.AlAbrir(liquidar)
            Principal.btnliquidacion.PerformClick()
            ' Difference between the second and the first snapshot, counting a missing key as 0,
            ' for example Yape_Plin before any Yape payment.
            Dim cambio = Function(k As String) If(cajas(1).ContainsKey(k), cajas(1)(k), 0D) - If(cajas(0).ContainsKey(k), cajas(0)(k), 0D)
            ' Worked numbers: cash is 28 + 10 = 38, Yape is 18, collected is 56, egresos is 25.50,
            ' and the caja is 38 - 25.50 = 12.50.
            Assert.Equal({38D, 18D, 56D, 25.5D, 12.5D}, {cambio("Efectivo"), cambio("Yape_Plin"), cambio("lblCobrado"), cambio("lblEgresos"), cambio("lblCaja")})
            ' The liquidation's egresos equal the egresos screen total.
            Assert.Equal(cajas(1)("lblEgresos"), Monto(f.lblTotal.Text))
        End Using
    End Sub

    ' Concepto vacío, monto cero y adelanto o préstamo sin empleado no se graban; un gasto va sin empleado.
    <Fact>
    Public Sub Egreso_RechazosYGastoSinEmpleado()
        ' The caja1 user is user 2, as the saved row shows.
        Using d = Ingresar("caja1", "123", "Local Central")
            Dim concepto = "GASTO " & Now.ToString("HHmmssfff"), antes = CInt(Valor("Select count(*) From Egresos"))
            Principal.btnEgresos.PerformClick()
            Dim f = MyProject.Forms.FormEgresos
            f.cboTipo.SelectedItem = "Prestamo"
            f.txtMonto.Text = "50"
            ' Prestamo with no concept is rejected on the concept first.
            f.btnGuardar.PerformClick()
            f.txtConcepto.Text = concepto
            f.txtMonto.Text = "0"
            ' With a concept but amount 0, it is rejected on the amount.
            f.btnGuardar.PerformClick()
            f.txtMonto.Text = "50"
            ' A valid amount but no employee is rejected on the employee.
            f.btnGuardar.PerformClick()
            Assert.Equal(antes, CInt(Valor("Select count(*) From Egresos")))
            f.cboTipo.SelectedItem = "Gasto"
            ' The same data as a Gasto is accepted and saved with employee 0.
            f.btnGuardar.PerformClick()
            Assert.Equal({"Ingrese el concepto del egreso", "Ingrese un monto mayor a cero", "Seleccione el empleado del adelanto o prestamo",
                          "Operación realizada correctamente."}, d.Mensajes)
            Assert.Equal({"Gasto", "0", "50.00", "2"},
                         Consultar("Select egr_tipo, egr_emp_id, egr_monto, egr_us_id From Egresos Where egr_concepto=@p0", concepto).Rows(0).ItemArray.Select(Function(x) x.ToString()))
        End Using
    End Sub

    ' Registrado como cocinero no se ofrece para despachar; cambiado a delivery sí.
    <Fact>
    Public Sub Empleado_RegistradoYModificado_SeOfreceEnElDespacho()
        Using d = Ingresar("Admin", "456", "Local Central")
            Dim nombre = "EMPLEADO " & Now.ToString("HHmmssfff"), empleados As New List(Of String)
            Principal.BtnPersonal.PerformClick()
            Dim f = MyProject.Forms.Frmregistroemp
            ' Typed in lower case, yet found below by the upper-case name, so it is stored in
            ' upper case.
            f.txtNombre.Text = LCase(nombre)
            f.cboCargo.Text = "Cocinero"
            f.btnGuardar.PerformClick()
            Elegir(f.dgvEmpleados, 1, nombre)
            ' The double click loads the employee for editing, so the next save updates instead of
            ' inserting, leaving a single row.
            Disparar(f.dgvEmpleados, "OnDoubleClick", EventArgs.Empty)
            f.cboCargo.Text = "Delivery"
            f.btnGuardar.PerformClick()
            Assert.Equal({"Operación realizada correctamente.", "Operación realizada correctamente."}, d.Mensajes)
            Assert.Equal({"Delivery|Activo"}, Consultar("Select Cargo + '|' + Estado From V_Empleados Where empdatos=@p0", nombre).Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()))
            ' The new employee must be among the choices offered for dispatching a pedido.
            Opciones(d, Principal.btnConsulta, NuevoPedido(4, 4, 7),
                Sub(o)
                    empleados.AddRange(o.cboempleado.Items.Cast(Of Object)().Select(Function(x) x.ToString()))
                    o.Close()
                End Sub)
            Assert.Contains(nombre, empleados)
        End Using
    End Sub

    ' Un cobro anulado no es venta.
    <Fact>
    Public Sub Ventas_CobrosDelLocalConSuTotal()
        Using d = Ingresar("Admin", "456", "Local Central")
            Principal.ConsultaDeVentasToolStripMenuItem.PerformClick()
            Dim f = MyProject.Forms.FrmConsultaventas
            f.btnConsultar.PerformClick()
            Dim antes = Monto(f.lblTotal.Text)
            ' a holds 28 + 10 = 38, b holds 28, and anulado holds 10.
            Dim a = NuevoPedido(4, 4, 7, 5), b = NuevoPedido(4, 4, 7), anulado = NuevoPedido(4, 4, 5), nro = CobradoConBoleta(a)
            CobradoConBoleta(b)
            CobradoConBoleta(anulado)
            ' Looks up the cobro of the anulado pedido and deletes it by id.
            Consultar("Declare @c int; Select @c = cob_id From Cobranza Where cob_ped_id=@p0; Exec spCobranza_Delete @c", anulado)
            f.btnConsultar.PerformClick()
            Assert.Equal({"Boleta Electronica", "B001", nro, "CLIENTES VARIOS", "Efectivo", "38.00"},
                         Fila(f.dgvVentas, "NroVenta", a.ToString(), "Documento", "Serie", "Correlativo", "Cliente", "FormaPago", "Monto"))
            Assert.Contains(b.ToString(), Columna(f.dgvVentas, "NroVenta"))
            Assert.DoesNotContain(anulado.ToString(), Columna(f.dgvVentas, "NroVenta"))
            ' The total rises by 38 + 28 = 66. The deleted cobro's 10 is not counted.
            Assert.Equal(antes + 66D, Monto(f.lblTotal.Text))
        End Using
    End Sub

    <Fact>
    Public Sub VentasDetalle_LineasCobradasConSuTotal()
        Using d = Ingresar("Admin", "456", "Local Central")
            Principal.ConsultaDetalleDeVentasToolStripMenuItem.PerformClick()
            Dim f = MyProject.Forms.FrmConsultaVentadetalle
            f.btnConsultar.PerformClick()
            ' This pedido is 28 + 10 = 38.
            Dim antes = Monto(f.lblTotal.Text), id = NuevoPedido(4, 4, 7, 5)
            NuevoPedido(4, 4, 7)   ' sin cobrar
            CobradoConBoleta(id)
            f.btnConsultar.PerformClick()
            Dim lineas = f.dgvDetalle.Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.Cells("NroVenta").Value.ToString() = id.ToString())
            Assert.Equal({"LOMO SALTADO|1.00|28.00|28.00", "INCA KOLA 1.5L|1.00|10.00|10.00"},
                         lineas.Select(Function(r) String.Join("|", {"Producto", "Cantidad", "Precio", "Monto"}.Select(Function(c) r.Cells(c).Value.ToString()))))
            ' Only the cobrado pedido's 38 is added; the uncollected one adds nothing.
            Assert.Equal(antes + 38D, Monto(f.lblTotal.Text))
        End Using
    End Sub
End Class
