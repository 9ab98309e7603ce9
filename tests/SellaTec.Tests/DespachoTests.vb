Imports SellaTec.My

' Pedidos de un local al almacen central (Pedidos y Traslados): el local pide, AlmacenGeneral atiende e
' imprime la guia, el local da conformidad; y la confirmacion de un traslado en Mis Traslados.
' Productos: 1 POLLO ENTERO (Insumo), 4 GASEOSA INCA KOLA 1.5L (Bebida). Locales: 1 Local Central, 2 AlmacenGeneral.
Public Class DespachoTests
    Inherits PruebaDePantallas

    ''' <summary>
    ''' Reads StockReal for one local and product. The tests only compare it before and after an
    ''' action, because other tests move the same stock.
    ''' </summary>
    Private Shared Function Stock(local As Integer, prod As Integer) As Double
        Return CDbl(Valor("Select StockReal From V_ArticuloSaldos Where loc_id=@p0 And prod_id=@p1", local, prod))
    End Function

    ''' <summary>
    ''' The tests follow this status from Activo to Atendido to AtendidoConforme for a pedido, and
    ''' to Confirmado for a traslado.
    ''' </summary>
    Private Shared Function Estado(id As Long) As String
        Return CStr(Valor("Select movinv_estado From MovInventario Where movinv_id=@p0", id))
    End Function

    ''' <summary>
    ''' Opening from the menu and then reading MyProject.Forms returns the default instance, which
    ''' is the same form the menu click showed.
    ''' </summary>
    Private Shared Function PedidosYTraslados() As SellaTec.frmPedidosyTraslados
        Principal.PedidosYTrasladosToolStripMenuItem.PerformClick()
        Return MyProject.Forms.frmPedidosyTraslados
    End Function

    ' Lista los pedidos del local y deja elegido el pedido id.
    Private Shared Function Listar(local As String, id As Long) As SellaTec.frmPedidosyTraslados
        Dim p = PedidosYTraslados()
        ' The local is set before btnVermovis so that the listing is filtered to that local's
        ' movements.
        p.cboAlmacen.Text = local
        p.btnVermovis.PerformClick()
        ' Column 0 holds the movement id, which is matched as text.
        Elegir(p.DgvGuiaSalida, 0, id.ToString())
        Return p
    End Function

    ' Escribe en la celda del producto como el usuario: la edita y la deja (CellEndEdit).
    Private Shared Sub Escribir(g As DataGridView, producto As String, columna As String, valor As String)
        ' First throws if no row has that product name, so a misspelled product fails here and not
        ' at a later assertion.
        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("nombreprod").Value) = producto).Cells(columna)
        ' BeginEdit(True) selects the existing text, so the assignment below replaces it instead
        ' of appending to it.
        g.BeginEdit(True)
        g.EditingControl.Text = valor
        ' EndEdit commits the value and raises CellEndEdit, which is where the screen saves. The
        ' database reads that follow depend on this commit.
        g.EndEdit()
    End Sub

    Private Shared Function Productos(g As DataGridView) As List(Of String)
        ' Names come back in grid order. Callers that cannot rely on that order sort the list
        ' first.
        Return g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("nombreprod").Value)).ToList()
    End Function

    ' Pedido del Local Central por los procedimientos que usa la guia de pedido: 5 pollos y 6 gaseosas.
    Private Shared Function PedidoDelLocal(obs As String) As Long
        ' Valor returns the new movement id. The Preguiadespacho updates below and every caller
        ' key on that id.
        Dim id = CLng(Valor("spMovInventario_insert @p0,8,13,1,1,'caja1','Local Central','Pedido a Almacen Central'", Today))
        ' Generates the pre-guide lines for the movement. Only the two updates that follow give
        ' any line a requested quantity.
        Consultar("spGenerarPreGuiaDespacho @p0,1,@p1", id, Today)
        ' The observation goes only on the pollo line. Callers pass a unique text so that the
        ' printed guide can be found later.
        Consultar("Update Preguiadespacho Set preg_cantSolicitado=5, preg_obs=@p1 Where preg_MovID=@p0 And preg_prod_id=1", id, obs)
        ' Only products 1 and 4 end up with quantities, so the dispatch screen lists just those
        ' two.
        Consultar("Update Preguiadespacho Set preg_cantSolicitado=6 Where preg_MovID=@p0 And preg_prod_id=4", id)
        Return id
    End Function

    ''' <summary>
    ''' The caja1 user at Local Central creates a pedido from the screen and enters quantities and
    ''' an observation in the grid.
    ''' </summary>
    <Fact>
    Public Sub Local_CreaPedidoConCantidadesYObservacion()
        Using d = Ingresar("caja1", "123", "Local Central")
            Dim p = PedidosYTraslados()
            Assert.Equal("Local Central", p.cboAlmacen.Text)
            Assert.False(p.cboAlmacen.Enabled)
            p.btnNuevoPedido.PerformClick()
            Dim g = MyProject.Forms.FrmguiaPedido
            ' Generating the guide creates the movement, and the form shows its id in lblpreg_id.
            g.btngenerarguia.PerformClick()
            Dim id = CLng(g.lblpreg_id.Text)
            Dim mov = Consultar("Select movinv_tipoinv_id, movinv_almO_id, movinv_almD_id, movinv_usuario, movinv_estado From MovInventario Where movinv_id=@p0", id).Rows(0)
            ' Each value is converted to text, so numeric and text columns compare the same way.
            Assert.Equal({"8", "1", "1", "caja1", "Activo"}, mov.ItemArray.Select(Function(v) v.ToString()))
            ' The grid shows one row for each active product, not only for products with stock.
            Assert.Equal(CInt(Valor("Select count(*) From Producto Where prod_estado='Activo'")), g.dgvDatos.Rows.Count)
            Dim pollo = g.dgvDatos.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells("nombreprod").Value = "POLLO ENTERO")
            ' StockActual in the grid must match StockReal of local 1 for product 1.
            Assert.Equal(Stock(1, 1), CDbl(pollo.Cells("StockActual").Value))
            Assert.Equal("KG", pollo.Cells("Unidadmedida").Value)

            Escribir(g.dgvDatos, "POLLO ENTERO", "CantSol", "5")
            Escribir(g.dgvDatos, "POLLO ENTERO", "Observa", "sin menudencia")
            ' Inside this ComaDecimal scope, "6,5" is stored as 6.500, as the next assertion
            ' shows.
            Using coma As New ComaDecimal()
                Escribir(g.dgvDatos, "GASEOSA INCA KOLA 1.5L", "CantSol", "6,5")
            End Using
            ' Only lines with a requested quantity above zero are read back. They are ordered by
            ' product id, so pollo (1) comes before gaseosa (4).
            Dim lineas = Consultar("Select preg_prod_id, preg_cantSolicitado, preg_obs From Preguiadespacho Where preg_MovID=@p0 And preg_cantSolicitado>0 Order by preg_prod_id", id)
            Assert.Equal({"1|5.000|sin menudencia", "4|6.500|"}, lineas.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)))

            ' With Bebida selected, the grid keeps only the gaseosa.
            g.ListCat.SelectedIndex = g.ListCat.FindStringExact("Bebida")
            Assert.Equal({"GASEOSA INCA KOLA 1.5L"}, Productos(g.dgvDatos))
            ' btnsolicitados replaces the category filter with the lines that have a requested
            ' quantity, which here are both products.
            g.btnsolicitados.PerformClick()
            ' La consulta de la pantalla no ordena las lineas.
            Assert.Equal({"GASEOSA INCA KOLA 1.5L", "POLLO ENTERO"}, Productos(g.dgvDatos).OrderBy(Function(n) n))
            p.btnVermovis.PerformClick()
            Elegir(p.DgvGuiaSalida, 0, id.ToString())
            ' A pedido that has only been created is still Activo in the list.
            Assert.Equal("Activo", p.DgvGuiaSalida.CurrentRow.Cells("Estado").Value)
        End Using
    End Sub

    ''' <summary>
    ''' AlmacenGeneral attends a pedido from Local Central, and the test checks the stock moves, a
    ''' repeated attend and the printed guide.
    ''' </summary>
    <Fact>
    Public Sub Almacen_AtiendePedido_MueveStockEImprimeGuia()
        Using d = Ingresar("Admin", "456", "AlmacenGeneral")
            ' The time-stamped observation makes this guide's PDF text unique among the PDFs from
            ' earlier runs.
            Dim obs = "urgente " & Now.ToString("HHmmssff")
            Dim id = PedidoDelLocal(obs)
            ' Snapshots before attending: pollo and gaseosa in the almacen (2), and pollo in the
            ' local (1).
            Dim pollo = Stock(2, 1), gaseosa = Stock(2, 4), local = Stock(1, 1)
            Listar("Local Central", id).btnAtenderpedido.PerformClick()
            Dim f = MyProject.Forms.Frmguiasdespacho
            ' The pedido lines are loaded. The gaseosa is row 0, which the category check below
            ' relies on.
            f.btnVerPedido.PerformClick()
            Assert.Equal({"GASEOSA INCA KOLA 1.5L", "POLLO ENTERO"}, Productos(f.dgvDatos))
            ' Filtrar por categoría conserva la columna del stock.
            Dim stockGaseosa = f.dgvDatos.Rows(0).Cells("StockActual").Value
            ' A DBNull here would make the comparison after filtering pass without proving
            ' anything.
            Assert.IsNotType(Of DBNull)(stockGaseosa)
            f.ListCat.SelectedIndex = f.ListCat.FindStringExact("Bebida")
            Assert.Equal({"GASEOSA INCA KOLA 1.5L"}, Productos(f.dgvDatos))
            Assert.Equal(stockGaseosa, f.dgvDatos.Rows(0).Cells("StockActual").Value)
            ' The full pedido is reloaded before quantities are entered, because the category
            ' filter left only the gaseosa.
            f.btnVerPedido.PerformClick()
            Escribir(f.dgvDatos, "POLLO ENTERO", "cantEntregada", "5")
            Using coma As New ComaDecimal()
                ' 4.5 units are delivered against the 6 requested.
                Escribir(f.dgvDatos, "GASEOSA INCA KOLA 1.5L", "cantEntregada", "4,5")
            End Using
            ' Typing a delivered quantity does not change the line status; only generating the
            ' guide does.
            Assert.Equal("Programado", Valor("Select preg_estado From Preguiadespacho Where preg_MovID=@p0 And preg_prod_id=4", id))

            ' Generating sets the origin to 2 and marks the movement and its lines Atendido.
            f.btnGenerarguia.PerformClick()
            Assert.Equal("Los Registros se Actualizaron Correctamente", d.UltimoMensaje)
            Dim mov = Consultar("Select movinv_almO_id, movinv_almD_id, movinv_estado From MovInventario Where movinv_id=@p0", id).Rows(0)
            Assert.Equal({"2", "1", "Atendido"}, mov.ItemArray.Select(Function(v) v.ToString()))
            Assert.Equal({"Atendido", "Atendido"}, f.dgvDatos.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Estado").Value)))
            ' Worked numbers: pollo drops by exactly 5 and gaseosa by 4.5, the delivered amounts,
            ' while the local's pollo stays put until it gives conformity.
            Assert.Equal(pollo - 5, Stock(2, 1))
            Assert.Equal(gaseosa - 4.5, Stock(2, 4))
            Assert.Equal(local, Stock(1, 1))
            ' A second generate must not subtract again, so pollo is still down by 5 and no more.
            f.btnGenerarguia.PerformClick()
            Assert.Equal(pollo - 5, Stock(2, 1))

            ' Only PDFs produced after this moment are searched.
            Dim desde = Now
            ' Acceptance is queued before the click because the print dialog is modal and blocks
            ' the click until it closes.
            d.AceptarImpresion()
            f.btnImprimir.PerformClick()
            Dim guia = TextoPdf("TICKETS", desde, obs)
            Assert.Contains("GUIA DE DESPACHO", guia)
            Assert.Matches("Almacen : +Local Central", guia)
            ' El saldo impreso es el que dejaron las pruebas anteriores: puede ser negativo.
            Assert.Matches("Insumo +POLLO ENTERO +-?\d+ +5______ +" & obs, guia)
            ' The gaseosa prints its requested 6, not the 4.5 delivered.
            Assert.Matches("Bebida +GASEOSA INCA KOLA 1.5L +-?\d+ +6______", guia)
            Assert.Matches("Nro. de items : *2", guia)
        End Using
    End Sub

    ''' <summary>
    ''' Both guide screens opened from the menu start on today's date and list the same number of
    ''' categories.
    ''' </summary>
    <Fact>
    Public Sub DesdeElMenu_LasGuiasAbrenConLaFechaDeHoy()
        Using d = Ingresar("Admin", "456", "Local Central")
            Principal.PeidosproductoToolStripMenuItem1.PerformClick()
            ' Both forms stay open as default instances, so both can be checked after the second
            ' click.
            Principal.RegistroPedidosToolStripMenuItem.PerformClick()
            Assert.Equal(Today, MyProject.Forms.FrmguiaPedido.dtfecha.Value.Date)
            Assert.Equal(Today, MyProject.Forms.Frmguiasdespacho.DtFecha.Value.Date)
            Assert.Equal(3, MyProject.Forms.FrmguiaPedido.ListCat.Items.Count)
            Assert.Equal(3, MyProject.Forms.Frmguiasdespacho.ListCat.Items.Count)
        End Using
    End Sub

    ''' <summary>
    ''' Conformity is refused while the pedido is Activo. Once it is Atendido, conformity adds the
    ''' delivered stock to the local exactly once and blocks a new guide.
    ''' </summary>
    <Fact>
    Public Sub Local_ConfirmaRecepcionSoloDeUnPedidoAtendido()
        Using d = Ingresar("Admin", "456", "Local Central")
            ' Every confirmation MsgBox is answered Yes.
            d.PorDefecto = DialogResult.Yes
            Dim id = PedidoDelLocal("")
            Dim pollo = Stock(1, 1), gaseosa = Stock(1, 4)
            ' Both attempts run the same sequence, so the only difference between them is the
            ' database state set in between.
            Dim confirmar = Sub()
                                Listar("Local Central", id).btnPedidos.PerformClick()
                                MyProject.Forms.FrmguiaPedido.btngenerarguia.PerformClick()
                                MyProject.Forms.FrmguiaPedido.btnConfirmar.PerformClick()
                            End Sub
            confirmar()
            ' Confirming an Activo pedido shows this message and leaves the status unchanged.
            Assert.Equal("El Pedido es Nuevo o ya fue dio conformidad de Atendido", d.UltimoMensaje)
            Assert.Equal("Activo", Estado(id))
            ' Closing the form makes the next attempt open it afresh.
            MyProject.Forms.FrmguiaPedido.Close()

            ' Marks the lines as attended directly in the database: 5 pollos, and 4 of everything
            ' else that was requested.
            Consultar("Update Preguiadespacho Set preg_cantEntregada=Case preg_prod_id When 1 Then 5 Else 4 End, preg_estado='Atendido' Where preg_MovID=@p0 And preg_cantSolicitado>0", id)
            Consultar("Update MovInventario Set movinv_almO_id=2, movinv_estado='Atendido' Where movinv_id=@p0", id)
            Consultar("sp_InsertarInventarioxPedidoAlmacen @p0,2", id)
            ' With the movement now Atendido, the same sequence succeeds.
            confirmar()
            Assert.Equal("Los Registros se Actualizaron Correctamente", d.UltimoMensaje)
            Assert.Equal("AtendidoConforme", Estado(id))
            Assert.Equal("AtendidoConforme", MyProject.Forms.FrmguiaPedido.lblestado.Text)
            ' The local gains what was delivered: 5 pollos and 4 gaseosas.
            Assert.Equal(pollo + 5, Stock(1, 1))
            Assert.Equal(gaseosa + 4, Stock(1, 4))
            ' A second conformity adds nothing.
            MyProject.Forms.FrmguiaPedido.btnConfirmar.PerformClick()
            Assert.Equal(pollo + 5, Stock(1, 1))
            ' Generar la guía de un pedido conforme se rechaza y la guía sigue en su pedido.
            Listar("Local Central", id).btnAtenderpedido.PerformClick()
            Dim f = MyProject.Forms.Frmguiasdespacho
            f.btnVerPedido.PerformClick()
            f.btnGenerarguia.PerformClick()
            Assert.StartsWith("Este Pedido ya fue atendido", d.UltimoMensaje)
            ' After the refusal the form still shows this pedido and its AtendidoConforme status.
            Assert.Equal({id.ToString(), "AtendidoConforme"}, {f.lblpreg_id.Text, f.lblestado.Text})
        End Using
    End Sub

    ''' <summary>
    ''' Listing every local leaves the attend form without a local chosen, and nothing is saved in
    ''' that case.
    ''' </summary>
    <Fact>
    Public Sub Atender_SinLocal_NoGraba()
        Using d = Ingresar("Admin", "456", "AlmacenGeneral")
            Dim id = PedidoDelLocal("")
            Dim p = PedidosYTraslados()
            ' chktodos lists the pedidos of all locals, which is why the attend form opens with an
            ' empty local.
            p.chktodos.Checked = True
            p.btnVermovis.PerformClick()
            Elegir(p.DgvGuiaSalida, 0, id.ToString())
            p.btnAtenderpedido.PerformClick()
            Dim f = MyProject.Forms.Frmguiasdespacho
            Assert.Equal("", f.cbolocal.Text)
            f.btnVerPedido.PerformClick()
            f.btnGenerarguia.PerformClick()
            ' Both messages come in this order for the single generate click.
            Assert.Equal({"El Local seleccionado no es válido", "No hay detalles para guardar"}, d.Mensajes)
            Assert.Equal("Activo", Estado(id))
            ' No inventory rows of type 8 were written for this movement.
            Assert.Equal(0, CInt(Valor("Select count(*) From Inventario Where inv_doc_id=@p0 And inv_tipoinv_id=8", id)))
        End Using
    End Sub

    ''' <summary>
    ''' A traslado created from local 1 to 2 is confirmed from Mis Traslados in AlmacenGeneral.
    ''' </summary>
    <Fact>
    Public Sub Traslado_SeConfirmaEnMisTraslados()
        ' The first MsgBox gets the queued Yes, and any later one gets the default OK.
        Using d = Ingresar("Admin", "456", "Local Central", New Dialogos(DialogResult.Yes))
            Dim id = CLng(Valor("spMovInventario_insert @p0,7,13,1,2,'Admin','Local Central',''", Now))
            ' Products 4 and 5, with 3 and 2 units, which the detail list below must show.
            Consultar("sp_inventario_traslado @p0,@p1,4,3,6.50,1,2", id, Now)
            Consultar("sp_inventario_traslado @p0,@p1,5,2,1.20,1,2", id, Now)
            PedidosYTraslados().btnTraslados.PerformClick()
            Dim m = MyProject.Forms.FrmMovInventario
            ' The traslado is looked up from its destination, AlmacenGeneral.
            m.cboAlmacen.Text = "AlmacenGeneral"
            m.btnmistraslados.PerformClick()
            Elegir(m.DgvGuiaSalida, 0, id.ToString())
            Dim linea = ""
            ' The action is registered before the double click because the detail form opens
            ' modally.
            d.AlAbrir(Of SellaTec.frmDetalletraslado)(
                Sub(t)
                    ' Val turns quantity text such as "3.00" into 3, so the joined text reads
                    ' "GASEOSA INCA KOLA 1.5L|3".
                    linea = String.Join(";", t.Listproducto.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & "|" & Val(i.SubItems(1).Text)))
                    t.btnconfirmar.PerformClick()
                End Sub)
            Disparar(m.DgvGuiaSalida, "OnDoubleClick", EventArgs.Empty)
            ' Items are joined in list order, so the caja comes first.
            Assert.Equal("CAJA PARA POLLO|2;GASEOSA INCA KOLA 1.5L|3", linea)
            Assert.Equal("Confirmado", Estado(id))
        End Using
    End Sub
End Class
