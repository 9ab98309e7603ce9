Imports SellaTec.My

' Registro de compras (menú Logística): sus listas, el buscador de productos y los totales con IGV.
Public Class ComprasTests
    Inherits PruebaDePantallas

    ' Agrega una línea con el buscador: busca el código, elige la primera fila (doble clic trae su
    ' último costo) y da cantidad, costo y marca.
    Private Sub Agregar(d As Dialogos, f As SellaTec.FrmCompras, codigo As String, cantidad As String, costo As String, Optional marca As String = Nothing)
        d.AlAbrir(Of SellaTec.FrmBuscaComprasArt)(
            Sub(b)
                b.txtcodigo.Text = codigo
                Disparar(b.Controls("DataGridView1"), "OnDoubleClick", EventArgs.Empty)
                If marca IsNot Nothing Then b.cboMarca.SelectedIndex = b.cboMarca.FindStringExact(marca)
                b.txtcantidad.Text = cantidad
                If costo <> "" Then b.txtcosto.Text = costo
                b.btnaceptar.PerformClick()
            End Sub)
        f.BtnAgregarproducto.PerformClick()
    End Sub

    <Fact>
    Public Sub Compra_ListasBuscadorYTotales()
        Using d = Ingresar("Admin", "456", "Local Central", New Dialogos() With {.PorDefecto = DialogResult.Yes})
            Principal.RegistroDeComprasToolStripMenuItem.PerformClick()
            Dim f = MyProject.Forms.FrmCompras
            Assert.Equal(Valor("Select count(*) From Proveedor Where prov_estado='Activo'"), f.CboProveedor.Items.Count)
            Assert.Equal({"Insumos", "Boleta Electronica", 2}, {f.CboTipoCompra.Text, f.cboTipoDocumento.Text, f.CboAlmacen.Items.Count})
            Agregar(d, f, "I0001", "2", "20")
            Agregar(d, f, "i0001", "3", "20")
            Agregar(d, f, "I0003", "2", "8.9", "Primor")
            Dim lineas = Function() f.DgvDetalle.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells("colProducto").Value, r.Cells("colMarca").Value, r.Cells("colUnidad").Value, r.Cells("colCantidad").Value, r.Cells("colSubtotal").Value)).ToArray()
            Assert.Equal({"POLLO ENTERO||Kilo|5|100", "ACEITE VEGETAL|Primor|Litro|2|17.8"}, lineas())
            Assert.Equal({"99.83", "17.97", "117.80"}, {f.lblSubtotal.Text, f.lblIGV.Text, f.lblTotal.Text})
            f.DgvDetalle.CurrentCell = f.DgvDetalle.Rows(1).Cells("colProducto")
            Disparar(f.DgvDetalle, "OnKeyDown", New KeyEventArgs(Keys.Delete))
            Assert.Equal({"POLLO ENTERO||Kilo|5|100"}, lineas())
            Assert.Equal({"84.75", "15.25", "100.00"}, {f.lblSubtotal.Text, f.lblIGV.Text, f.lblTotal.Text})
        End Using
    End Sub
End Class
