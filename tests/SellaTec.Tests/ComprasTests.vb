Imports SellaTec.My

' Registro de compras (menú Logística): sus listas, el buscador de productos y los totales con IGV.
Public Class ComprasTests
    Inherits PruebaDePantallas

    ' Agrega una línea con el buscador: busca el código (o el nombre, si no es un código), elige la
    ' primera fila (doble clic trae su último costo) y da cantidad, costo y marca. Devuelve lo que la
    ' grilla del buscador mostró: id;código;nombre;stock de cada fila, en las columnas del diseñador.
    Private Function Agregar(d As Dialogos, f As SellaTec.FrmCompras, dato As String, cantidad As String, costo As String, Optional marca As String = Nothing, Optional descuento As String = "") As String
        Dim visto = ""
        d.AlAbrir(Of SellaTec.FrmBuscaComprasArt)(
            Sub(b)
                If dato Like "[Ii]####" Then b.txtcodigo.Text = dato Else b.txtdato.Text = dato
                Dim g = CType(b.Controls("DataGridView1"), DataGridView)
                visto = String.Join("|", g.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(";", {"ins_id", "Codigo", "Insumo", "Stock"}.Select(Function(c) r.Cells(c).Value))))
                Disparar(g, "OnDoubleClick", EventArgs.Empty)
                If marca IsNot Nothing Then b.cboMarca.SelectedIndex = b.cboMarca.FindStringExact(marca)
                b.txtcantidad.Text = cantidad
                If costo <> "" Then b.txtcosto.Text = costo
                b.txtdescuento.Text = descuento
                b.btnaceptar.PerformClick()
            End Sub)
        f.BtnAgregarproducto.PerformClick()
        Return visto
    End Function

    <Fact>
    Public Sub Compra_ListasBuscadorYTotales()
        Using d = Ingresar("Admin", "456", "Local Central", New Dialogos() With {.PorDefecto = DialogResult.Yes})
            Principal.RegistroDeComprasToolStripMenuItem.PerformClick()
            Dim f = MyProject.Forms.FrmCompras
            Assert.Equal(Valor("Select count(*) From Proveedor Where prov_estado='Activo'"), f.CboProveedor.Items.Count)
            Assert.Equal({"Insumos", "Boleta Electronica", 2}, {f.CboTipoCompra.Text, f.cboTipoDocumento.Text, f.CboAlmacen.Items.Count})
            Dim fila = Function(codigo As String) String.Join(";", Consultar("Select ins_id, Codigo, Nombre, Stock From v_Insumos Where Codigo=@p0", codigo).Rows(0).ItemArray)
            Assert.Equal(fila("I0001"), Agregar(d, f, "I0001", "2", "20"))
            Agregar(d, f, "i0001", "3", "20")
            Assert.Equal(fila("I0003"), Agregar(d, f, "aceite", "2", "8.9", "Primor"))
            Dim lineas = Function() f.DgvDetalle.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells("colProducto").Value, r.Cells("colMarca").Value, r.Cells("colUnidad").Value, r.Cells("colCantidad").Value, r.Cells("colSubtotal").Value)).ToArray()
            Assert.Equal({"POLLO ENTERO||Kilo|5|100", "ACEITE VEGETAL|Primor|Litro|2|17.8"}, lineas())
            Assert.Equal({"99.83", "17.97", "117.80"}, {f.lblSubtotal.Text, f.lblIGV.Text, f.lblTotal.Text})
            ' La "x" roja de una línea la quita; la tecla Supr también.
            Disparar(f.DgvDetalle, "OnCellClick", New DataGridViewCellEventArgs(f.colAcc.Index, 1))
            Assert.Equal({"POLLO ENTERO||Kilo|5|100"}, lineas())
            Assert.Equal({"84.75", "15.25", "100.00"}, {f.lblSubtotal.Text, f.lblIGV.Text, f.lblTotal.Text})
            f.DgvDetalle.CurrentCell = f.DgvDetalle.Rows(0).Cells("colProducto")
            Disparar(f.DgvDetalle, "OnKeyDown", New KeyEventArgs(Keys.Delete))
            Assert.Empty(lineas())
            Assert.Equal({"0.00", "0.00", "0.00"}, {f.lblSubtotal.Text, f.lblIGV.Text, f.lblTotal.Text})
            ' Sin "Precios Incluyen IGV" el IGV se suma; la misma línea otra vez toma el nuevo costo y suma su descuento.
            f.chkIncluyeIGV.Checked = False
            Agregar(d, f, "I0001", "2", "20", , "2")
            Agregar(d, f, "I0001", "1", "22", , "1")
            Assert.Equal({"3|22|3|63"}, f.DgvDetalle.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells("colCantidad").Value, r.Cells("colCosto").Value, r.Cells("colDescto").Value, r.Cells("colSubtotal").Value)).ToArray())
            Assert.Equal({"63.00", "11.34", "74.34"}, {f.lblSubtotal.Text, f.lblIGV.Text, f.lblTotal.Text})
        End Using
    End Sub
End Class
