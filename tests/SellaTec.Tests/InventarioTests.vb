Imports SellaTec.My

' Inventario (Logística > Inventario): movimientos, stock, kardex y conteos, por las pantallas del menú.
' La base guarda lo de corridas anteriores: se comparan diferencias, y los conteos del día se borran antes.
Public Class InventarioTests
    Inherits PruebaDePantallas

    ''' <summary>
    ''' Direct database access, used to read stock and counts before and after each action; the
    ''' screens are only driven, never trusted to report their own effect.
    ''' </summary>
    ReadOnly bd As New SellaTec.clsBd
    ''' <summary>
    ''' Today as yyyyMMdd, the same text compared against cont_fecha, so only today's counts are
    ''' deleted or checked.
    ''' </summary>
    ReadOnly hoy As String = Format(Today, "yyyyMMdd")

    ''' <summary>
    ''' Reads StockReal for one location and product from V_ArticuloSaldos; the tests compare it
    ''' before and after a movement because earlier runs leave stock behind.
    ''' </summary>
    Private Function Stock(local As Integer, prod As Integer) As Double
        Return bd.buscarDato("Select StockReal From V_ArticuloSaldos Where loc_id=" & local & " And prod_id=" & prod)
    End Function

    ''' <summary>
    ''' Takes the first cell of every row as the movement id, so a test can find a row by id with
    ''' IndexOf.
    ''' </summary>
    Private Function Ids(g As DataGridView) As List(Of Integer)
        Return g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells(0).Value)).ToList()
    End Function

    ''' <summary>
    ''' Opens the movements screen through the main menu and returns the default form instance, so
    ''' later clicks in the same test act on the same window and its grid.
    ''' </summary>
    Private Function Movimientos(almacen As String) As SellaTec.FrmMovInventario
        Principal.AsignacionDeMercaderiaToolStripMenuItem.PerformClick()
        MyProject.Forms.FrmMovInventario.cboAlmacen.Text = almacen
        Return MyProject.Forms.FrmMovInventario
    End Function

    ''' <summary>Pulsa el botón (ingresos, salidas o traslados), Nuevo, y graba las líneas (producto, cantidad); devuelve el id.</summary>
    Private Function Registrar(d As Dialogos, boton As Button, motivo As String, destino As String, ParamArray lineas As String()) As Integer
        ' Stays 0 unless the form handler below runs and saves; Val of an empty or non-numeric
        ' lblid also gives 0, which is how a refused save shows up.
        Dim id = 0
        ' The handler is registered before the button is pressed because pressing it is what opens
        ' FrmAsignacionArticulos; the handler does the whole entry inside that form.
        d.AlAbrir(Of SellaTec.FrmAsignacionArticulos)(
            Sub(f)
                f.BntNuevo.PerformClick()
                ' The motive is chosen by exact text; an empty motive leaves the combo as Nuevo
                ' set it, which is what transfers rely on.
                If motivo <> "" Then f.CboMovimiento.SelectedIndex = f.CboMovimiento.FindStringExact(motivo)
                If destino <> "" Then f.cboAlmacenD.Text = destino
                f.TxtNroDoc.Text = "001-25"
                ' lineas must come in product, quantity pairs; e.g. "POLLO","3","PAPA","10" makes
                ' two lines, with i taking 0 and 2.
                For i = 0 To lineas.Length - 1 Step 2
                    Agregar(d, f, lineas(i), lineas(i + 1))
                Next
                f.BtnGuardar.PerformClick()
                ' The id is read after Guardar, so a save the form rejects leaves it at 0.
                id = Val(f.lblid.Text)
                f.Close()
            End Sub)
        ' Opens the form, which runs the handler above; by the time this returns, id holds the
        ' saved movement or 0.
        boton.PerformClick()
        Return id
    End Function

    ' Con "nombre|id" por el autocompletado; si no, por el buscador de artículos (primeras letras del nombre).
    Private Sub Agregar(d As Dialogos, f As SellaTec.FrmAsignacionArticulos, producto As String, cantidad As String)
        ' A "name|id" text is resolved by Enter on the article box; plain text goes through the
        ' article search window instead.
        If producto.Contains("|") Then
            f.TxtArticulo.Text = producto
            Disparar(f.TxtArticulo, "OnKeyDown", New KeyEventArgs(Keys.Return))
        Else
            ' The search handler is set before the Enter on Txtart_id, which is the keystroke that
            ' opens the search window.
            d.AlAbrir(Of SellaTec.FrmBuscaArticulos)(
                Sub(b)
                    b.TxtBuscar.Text = producto
                    ' The first row of the filtered grid is taken, so the typed letters must put
                    ' the wanted article first.
                    b.DgvArticulos.CurrentCell = b.DgvArticulos(0, 0)
                    Disparar(b.DgvArticulos, "OnDoubleClick", EventArgs.Empty)
                End Sub)
            Disparar(f.Txtart_id, "OnKeyDown", New KeyEventArgs(Keys.Return))
        End If
        ' The quantity is typed only after the article is resolved, then Add puts the line in the
        ' detail.
        f.TxtCantidad.Text = cantidad
        f.BtnAdd.PerformClick()
    End Sub

    ''' <summary>
    ''' Fills one count line (product text and counted amount) and adds it to the count grid; no
    ''' validation happens here.
    ''' </summary>
    Private Sub Contar(c As SellaTec.FrmConteo, producto As String, cantidad As String)
        c.txtProducto.Text = producto
        c.txtConteo.Text = cantidad
        c.btnagregaritem.PerformClick()
    End Sub

    <Fact>
    Public Sub IngresoDeDosYSalidaDeUno_CambianElStockDelAlmacen()
        Using d = Ingresar("Admin", "456", "Local Central")
            ' Before-values are read first so the checks are differences; location 2 is the
            ' warehouse picked below.
            Dim pollo = Stock(2, 1), papa = Stock(2, 2)
            Dim costo = bd.buscarDato("Select Costo From V_ProductoStock Where prod_id=1")
            Dim mov = Movimientos("AlmacenGeneral")
            ' An entry of 3 of product 1 and 10 of product 2 into the warehouse.
            Dim ingreso = Registrar(d, mov.btnagregarinput, "Devolucion", "", "POLLO", "3", "PAPA", "10")
            Assert.Equal(pollo + 3, Stock(2, 1))
            Assert.Equal(papa + 10, Stock(2, 2))
            ' The line's price is stored as the product's current cost, not a typed value.
            Assert.Equal(costo, bd.buscarDato("Select Precio From V_Inventario Where doc_id=" & ingreso & " And prod_id=1"))
            Assert.Equal("001-25", bd.buscarDatostr("Select movinv_numdoc From MovInventario Where movinv_id=" & ingreso))
            ' An exit of 4 of product 2, so its stock ends at papa + 10 - 4 = papa + 6.
            Dim salida = Registrar(d, mov.BtnRegSalidas, "Merma", "", "PAPA AMARILLA|2", "4")
            Assert.Equal(papa + 6, Stock(2, 2))
            Assert.Contains(ingreso, Ids(mov.DgvGuiaSalida))
            ' Column 2 of the guide grid holds the motive; the row is located by the exit's id.
            Assert.Equal("Merma", mov.DgvGuiaSalida(2, Ids(mov.DgvGuiaSalida).IndexOf(salida)).Value)
        End Using
    End Sub

    <Fact>
    Public Sub Traslado_MueveElStockYSaleEnMisTrasladosDelDestino()
        Using d = Ingresar("Admin", "456", "Local Central")
            ' Product 4 in both locations: 1 is the origin and 2 the destination of the transfer.
            Dim origen = Stock(1, 4), destino = Stock(2, 4)
            Dim mov = Movimientos("Local Central")
            ' No motive is given; a transfer carries the destination warehouse instead.
            Dim id = Registrar(d, mov.btnTraslados, "", "AlmacenGeneral", "GASEOSA INCA KOLA 1.5L|4", "2")
            ' The 2 units leave the origin and the same 2 appear in the destination.
            Assert.Equal(origen - 2, Stock(1, 4))
            Assert.Equal(destino + 2, Stock(2, 4))
            ' The incoming transfer is listed from the destination's side, so the warehouse is
            ' switched before asking for its transfers.
            mov.cboAlmacen.Text = "AlmacenGeneral"
            mov.btnmistraslados.PerformClick()
            Assert.Contains(id, Ids(mov.DgvGuiaSalida))
        End Using
    End Sub

    <Fact>
    Public Sub Eliminar_BorraElMovimientoYDevuelveElStock()
        ' Dialogos is built with Yes, the answer the delete confirmation needs to go ahead.
        Using d = Ingresar("Admin", "456", "Local Central", New Dialogos(DialogResult.Yes))
            Dim antes = Stock(1, 3)
            Dim mov = Movimientos("Local Central")
            Dim id = Registrar(d, mov.btnagregarinput, "Devolucion", "", "ACEITE VEGETAL|3", "5")
            Assert.Equal(antes + 5, Stock(1, 3))
            ' The current cell is moved to the new movement's row, since Eliminar acts on the
            ' selected row.
            mov.DgvGuiaSalida.CurrentCell = mov.DgvGuiaSalida(0, Ids(mov.DgvGuiaSalida).IndexOf(id))
            mov.BtnEliminar.PerformClick()
            ' Deleting reverses the stock: after +5 and the delete, stock is back to antes.
            Assert.Equal(antes, Stock(1, 3))
            Assert.Equal(0, bd.buscarDato("Select count(*) From MovInventario Where movinv_id=" & id))
            Assert.DoesNotContain(id, Ids(mov.DgvGuiaSalida))
        End Using
    End Sub

    <Fact>
    Public Sub Movimiento_SinAlmacenOSinLineas_NoSeGraba()
        Using d = Ingresar("Admin", "456", "Local Central")
            ' One number that rises if either a header or a detail line is written.
            Dim cuenta = "Select (Select count(*) From MovInventario) + (Select count(*) From Inventario)"
            Dim antes = bd.buscarDato(cuenta)
            Assert.Equal(0, Registrar(d, Movimientos("TODOS").btnagregarinput, "Devolucion", "", "POLLO ENTERO|1", "1"))
            ' No lines at all: refused too, with the message checked below.
            Assert.Equal(0, Registrar(d, Movimientos("Local Central").btnagregarinput, "Devolucion", ""))
            Assert.Contains("No hay detalles para guardar", d.Mensajes)
            Assert.Equal(antes, bd.buscarDato(cuenta))
            ' Con la lista vacía, Eliminar no hace nada.
            Dim mov = Movimientos("Local Central")
            ' A date with no movements makes the list empty before Eliminar is pressed.
            mov.dtfecha.Value = New Date(2001, 1, 1)
            mov.btnVermovis.PerformClick()
            mov.BtnEliminar.PerformClick()
            Assert.Equal(antes, bd.buscarDato(cuenta))
        End Using
    End Sub

    <Fact>
    Public Sub Stock_DeUnAlmacenSusCriticosYExportar()
        Using d = Ingresar("Admin", "456", "Local Central")
            Principal.ControlDeStockToolStripMenuItem.PerformClick()
            Dim f = MyProject.Forms.FrmStockArticulos
            f.cboAlmacen.Text = "Local Central"
            ' The grid is filled only after Consultar, for the chosen warehouse.
            f.btnConsultar.PerformClick()
            Dim filas = f.DgvDetalles.Rows.Cast(Of DataGridViewRow)().ToList()
            ' One grid row per saldo row of location 1.
            Assert.Equal(bd.buscarDato("Select count(*) From V_ArticuloSaldos Where loc_id=1"), filas.Count)
            Assert.All(filas, Sub(r) Assert.Equal("Local Central", r.Cells("Almacen").Value))
            ' Row for product 1 (first cell) shows the same stock as the view.
            Assert.Equal(Stock(1, 1), CDbl(filas.First(Function(r) r.Cells(0).Value = 1).Cells("Stock").Value))
            ' Checking the option alone reloads the grid; no Consultar click follows.
            f.optcritico.Checked = True
            filas = f.DgvDetalles.Rows.Cast(Of DataGridViewRow)().ToList()
            ' The expected count has no location filter: every saldo row with StockReal up to 5.
            Assert.Equal(bd.buscarDato("Select count(*) From V_ArticuloSaldos Where StockReal<=5"), filas.Count)
            ' The limit splits at 5: a stock of 4 shows "Critico", a stock of exactly 5 shows
            ' "Normal/disp".
            Assert.All(filas, Sub(r) Assert.Equal(If(r.Cells("Stock").Value < 5, "Critico", "Normal/disp"), r.Cells("Condicion").Value))
            ' The time taken just before exporting lets CsvNuevo pick only a file written
            ' afterwards.
            Dim desde = Now
            f.btnexportar.PerformClick()
            Dim csv = CsvNuevo(desde)
            Assert.Equal("ins_id,Almacen,Codigo,Nombreins,Stock,Condicion", csv(0))
            ' Header plus one line per grid row; field 2 of each line is the code.
            Assert.Equal(filas.Count + 1, csv.Length)
            Assert.Equal(filas(0).Cells("Codigo").Value, csv(1).Split(","c)(2))
        End Using
    End Sub

    <Fact>
    Public Sub SaldosFinales_AUnaFecha()
        Using d = Ingresar("Admin", "456", "Local Central")
            Principal.ControlDeStockToolStripMenuItem.PerformClick()
            Dim f = MyProject.Forms.FrmStockArticulos
            ' Read lazily so each call sees the grid after the latest Saldos click; product 1 must
            ' be in it.
            Dim pollo = Function() f.dgvSaldos.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells("prod_id").Value = 1).Cells("Saldo").Value
            f.cboAlmacen.Text = "Local Central"
            ' A fixed past date whose expected balance for product 1 is 10.
            f.dtFecha1.Value = New Date(2025, 1, 1)
            f.btnSaldos.PerformClick()
            Assert.True(f.grupoSaldos.Visible)
            Assert.Equal(10.0, CDbl(pollo()))
            ' With today's date the balance equals current stock.
            f.dtFecha1.Value = Today
            f.btnSaldos.PerformClick()
            Assert.Equal(Stock(1, 1), CDbl(pollo()))
        End Using
    End Sub

    <Fact>
    Public Sub Kardex_SaldoCorridoSaldoActualYExportar()
        Using d = Ingresar("Admin", "456", "Local Central")
            ' One exit of product 1 makes sure the kardex has at least one row today, with "Merma"
            ' as its last motive.
            Registrar(d, Movimientos("Local Central").BtnRegSalidas, "Merma", "", "POLLO ENTERO|1", "1")
            Principal.KardexProductoToolStripMenuItem.PerformClick()
            Dim k = MyProject.Forms.FrmKardex
            k.cboAlmacen.Text = "Local Central"
            k.txtProducto.Text = "POLLO ENTERO|1"
            ' Starting at a fixed date so the running balance begins from that point.
            k.DTFecha1.Value = New Date(2025, 1, 1)
            k.btnObtenr.PerformClick()
            Dim filas = k.dgvKardex.Rows.Cast(Of DataGridViewRow)().ToList()
            Assert.True(filas.Count >= 2)
            Assert.Equal("Merma", filas.Last().Cells("Motivo").Value)
            Dim saldo = 0D
            ' Each row's balance is the previous balance plus Entrada minus Salida; e.g. 10 then a
            ' Merma of 1 gives 9.
            For Each r In filas
                saldo += r.Cells("Entrada").Value - r.Cells("Salida").Value
                Assert.Equal(saldo, r.Cells("Saldo").Value)
            Next
            ' The last running balance must match current stock and the label after its "SALDO
            ' ACT:" prefix.
            Assert.Equal(Stock(1, 1), CDbl(saldo))
            Assert.Equal(CDbl(saldo), Val(k.LblSaldo.Text.Replace("SALDO ACT:", "")))
            Dim desde = Now
            k.btnImprimir.PerformClick()
            Dim csv = CsvNuevo(desde)
            Assert.Equal("Fecha,Motivo,Documento,Entrada,Salida,Costo,Saldo", csv(0))
            Assert.Equal(filas.Count + 1, csv.Length)
            ' Field 6 of the last CSV line is the final balance.
            Assert.Equal(CDbl(saldo), Val(csv.Last().Split(","c)(6)))
        End Using
    End Sub

    <Fact>
    Public Sub Conteo_UnSegundoConteoCorrigeAlPrimero()
        Using d = Ingresar("Admin", "456", "Local Central", New Dialogos(DialogResult.Yes))
            ' Today's counts for location 1 are removed so the test starts from none, whatever
            ' earlier runs left.
            bd.actualizaDato("Delete ConteoProducto Where cont_alm_id=1 And cont_fecha='" & hoy & "'")
            Principal.KardexProductoToolStripMenuItem.PerformClick()
            Dim filas = 0
            d.AlAbrir(Of SellaTec.FrmConteo)(
                Sub(c)
                    c.lstalmacen.SelectedIndex = c.lstalmacen.FindStringExact("Local Central")
                    ' The decimal quantities are written with a comma and entered only while this
                    ' scope is open.
                    Using coma As New ComaDecimal()
                        Contar(c, "POLLO ENTERO|1", "7,5")
                        Contar(c, "PAPA AMARILLA|2", "15")
                        ' A second count for product 1 on the same day: asked about once and
                        ' answered Yes, it replaces 7,5 with 9,25.
                        Contar(c, "POLLO ENTERO|1", "9,25")
                    End Using
                    ' Two rows, not three, because the repeated product replaced its earlier line.
                    filas = c.dgvConteo.Rows.Count
                    c.Close()
                End Sub)
            ' Opens FrmConteo, running the handler above.
            MyProject.Forms.FrmKardex.btnRegconteo.PerformClick()
            Assert.Single(d.Mensajes, Function(m) m.StartsWith("El producto ya tiene un conteo"))
            Assert.Equal(2, filas)
            Assert.Equal(2, bd.buscarDato("Select count(*) From ConteoProducto Where cont_alm_id=1 And cont_fecha='" & hoy & "'"))
            ' The stored value is the second count, 9.25.
            Assert.Equal(9.25, bd.buscarDato("Select cont_conteo From ConteoProducto Where cont_alm_id=1 And cont_prod_id=1 And cont_fecha='" & hoy & "'"))
        End Using
    End Sub

    <Fact>
    Public Sub Conteo_SinProductoOSinCantidad_NoSeGraba()
        Using d = Ingresar("Admin", "456", "Local Central")
            Dim antes = bd.buscarDato("Select count(*) From ConteoProducto")
            Principal.KardexProductoToolStripMenuItem.PerformClick()
            d.AlAbrir(Of SellaTec.FrmConteo)(
                Sub(c)
                    c.lstalmacen.SelectedIndex = c.lstalmacen.FindStringExact("Local Central")
                    ' Without "|id" the product text is not accepted, and the empty amount on the
                    ' next line is refused too; each gives the same message.
                    Contar(c, "POLLO ENTERO", "5")
                    Contar(c, "POLLO ENTERO|1", "")
                    c.Close()
                End Sub)
            MyProject.Forms.FrmKardex.btnRegconteo.PerformClick()
            Assert.Equal(2, d.Mensajes.Where(Function(m) m = "Ocurrio problemas en el registro o es un erro de formato").Count())
            ' Neither refused line reaches ConteoProducto.
            Assert.Equal(antes, bd.buscarDato("Select count(*) From ConteoProducto"))
        End Using
    End Sub

    <Fact>
    Public Sub ResultadoConteo_ResumenUnLocalTodosYExportar()
        Using d = Ingresar("Admin", "456", "Local Central")
            ' All of today's counts are cleared, for every location, before two are inserted
            ' through the stored procedure for product 2.
            bd.actualizaDato("Delete ConteoProducto Where cont_fecha='" & hoy & "'")
            bd.actualizaDato("spConteo_insert 'Local Central','" & hoy & "',2,7.5")
            bd.actualizaDato("spConteo_insert 'AlmacenGeneral','" & hoy & "',2,90")
            ' Current stock of product 2 in location 1, the balance the summary is expected to
            ' store.
            Dim saldo = Stock(1, 2)
            Principal.KardexProductoToolStripMenuItem.PerformClick()
            Dim k = MyProject.Forms.FrmKardex
            k.cboAlmacen.Text = "Local Central"
            k.btnSaldos.PerformClick()
            Using coma As New ComaDecimal()
                ' Builds the summary with the comma-decimal scope open; the shortfall is saldo
                ' minus count, e.g. 20 - 7.5 = 12.5.
                k.btnCrearResumen.PerformClick()
            End Using
            Assert.Equal(saldo - 7.5, bd.buscarDato("Select cont_faltante From ConteoProducto Where cont_alm_id=1 And cont_saldo=" & saldo))
            Dim uno As List(Of String) = Nothing, todos As List(Of String) = Nothing, csv As String() = Nothing
            d.AlAbrir(Of SellaTec.FrmConteoResultado)(
                Sub(r)
                    ' Each row becomes "Almacen:Conteo:Saldo:Faltante" so rows compare as plain
                    ' strings.
                    Dim filas = Function() r.DgvDatos.Rows.Cast(Of DataGridViewRow)().Select(Function(x) CStr(x.Cells("Almacen").Value) & ":" & CDbl(x.Cells("Conteo").Value) & ":" & CDbl(x.Cells("Saldo").Value) & ":" & CDbl(x.Cells("Faltante").Value)).ToList()
                    r.cboalmacen.Text = "Local Central"
                    r.btnConsultar.PerformClick()
                    uno = filas()
                    r.chktodos.Checked = True
                    r.btnConsultar.PerformClick()
                    todos = filas()
                    Dim desde = Now
                    r.btnExportar.PerformClick()
                    csv = CsvNuevo(desde)
                    r.Close()
                End Sub)
            k.btnverresumen.PerformClick()
            Assert.Equal({"Local Central:7.5:" & saldo & ":" & (saldo - 7.5)}, uno)
            ' AlmacenGeneral's row comes first, then the same Local Central row as before.
            Assert.Equal({"AlmacenGeneral:90:" & Stock(2, 2) & ":" & (Stock(2, 2) - 90), uno(0)}, todos)
            Assert.Equal("Almacen,Codigo,Producto,Conteo,Saldo,Faltante", csv(0))
            ' Header plus the two summary rows.
            Assert.Equal(3, csv.Length)
        End Using
    End Sub
End Class
