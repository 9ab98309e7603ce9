Imports SellaTec.My

' Productos e insumos (botón Insumos de la ventana principal) y sus marcas con código de barras.
Public Class ProductoTests
    Inherits PruebaDePantallas

    ''' <summary>
    ''' Clicks the main window's Insumos button, then returns the default FrmProducto instance, so
    ''' the test works on the form that the click should have opened.
    ''' </summary>
    Private Function AbrirProductos() As SellaTec.FrmProducto
        Principal.btnInsumos.PerformClick()
        Return MyProject.Forms.FrmProducto
    End Function

    <Fact>
    Public Sub Productos_SeListanYSeBuscanPorNombre()
        Using d = Ingresar("Admin", "456", "Local Central")
            Dim f = AbrirProductos()
            ' Before any filter, the grid must list every row of the Producto table.
            Assert.Equal(CInt(Valor("Select count(*) From Producto")), f.dataproducto.Rows.Count)
            ' Typing into the search box filters the grid at once, with no button press; the
            ' lower-case "papa" must still match "PAPA AMARILLA".
            f.txtdato1.Text = "papa"
            Assert.Equal(1, f.dataproducto.Rows.Count)
            ' With a single row left, the detail fields show that row.
            Assert.Equal({"PAPA AMARILLA", "I0002", "Insumo", "Abarrotes", "Kilo"}, {f.txtnombre.Text, f.txtcodigo.Text, f.cbotipo.Text, f.CboClase.Text, f.cboUMedida.Text})
            Assert.True(f.optSi.Checked)
            f.txtdato1.Text = "aceite"
            Assert.Equal("Cil", f.dataproducto.Rows(0).Cells("Marca").Value)
            Assert.True(f.optMarcaSI.Checked)
            ' Showing all rows again moves the detail fields to the first row, whose column 2
            ' holds the name.
            f.btnvertodos.PerformClick()
            Assert.Equal(f.dataproducto.Rows(0).Cells(2).Value, f.txtnombre.Text)
            ' No dialog may have been shown during the search steps.
            Assert.Empty(d.Mensajes)
        End Using
    End Sub

    <Fact>
    Public Sub Producto_SeCreaSeEditaYSeLeAsociaMarca()
        Using d = Ingresar("Admin", "456", "Local Central")
            Dim f = AbrirProductos()
            ' The time suffix makes each run unique: at 14:03:07.250 it gives "INSUMO 140307250"
            ' and barcode "775140307250".
            Dim nombre = "INSUMO " & Now.ToString("HHmmssfff"), barra = "775" & Now.ToString("HHmmssfff")
            f.BtnNuevo.PerformClick()
            ' The name is typed in lower case, while the later queries look it up by the
            ' upper-case name.
            f.txtnombre.Text = LCase(nombre) : f.txtcodigo.Text = "Z001"
            f.cbotipo.Text = "Insumo" : f.CboClase.Text = "Abarrotes" : f.cboUMedida.Text = "Litro"
            f.optSi.Checked = True : f.OptMarcaNo.Checked = True
            f.btnguardar.PerformClick()
            ' Each call runs the query again, so every assertion reads the current database row,
            ' with each value converted to a string.
            Dim producto = Function() Consultar("Select Codigo, TipoProducto, NombreClase, UnidadMedida, CtrlStock, CtrlMarca, Estado, Marca From V_Productos Where Producto=@p0", nombre).Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray()
            Assert.Equal({"Z001", "Insumo", "Abarrotes", "Litro", "Si", "0", "Activo", ""}, producto())
            ' Column 2 holds the name, and Elegir makes the matching row current before editing.
            Elegir(f.dataproducto, 2, nombre)
            f.BtnEditar.PerformClick()
            f.CboClase.Text = "Envases" : f.OptNo.Checked = True
            f.btnguardar.PerformClick()
            Assert.Equal({"Z001", "Insumo", "Envases", "Litro", "No", "0", "Activo", ""}, producto())
            ' El "+" de marcas activa el control de marca y abre frmProductoMarca.
            Elegir(f.dataproducto, 2, nombre)
            f.BtnEditar.PerformClick()
            f.optMarcaSI.Checked = True
            ' The handler must be registered before the click that opens frmProductoMarca, so it
            ' can fill and accept the brand form.
            d.AlAbrir(Of SellaTec.frmProductoMarca)(
                Sub(m)
                    m.CboMarca.SelectedIndex = m.CboMarca.FindStringExact("Primor")
                    m.TxtCodigoBarra.Text = barra
                    m.BtnAceptar.PerformClick()
                End Sub)
            f.BtnAgregarMarca.PerformClick()
            Assert.Equal({"Z001", "Insumo", "Envases", "Litro", "No", "1", "Activo", "Primor"}, producto())
            Assert.Equal(barra, Valor("Select prodm_codigo_barra From ProductoMarca pm inner join Producto p on p.prod_id=pm.prodm_prod_id Where p.prod_nombre=@p0", nombre))
            ' Both messages must appear in this order: first the notice that brand control is
            ' being switched on, then the success message.
            Assert.Equal({"Se eta actualizando la Propiedad ControlMarca para poder agregar marcas", "Operación realizada correctamente."}, d.Mensajes)
        End Using
    End Sub
End Class
