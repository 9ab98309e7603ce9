''' <summary>
''' A purchase-entry form that fills four lookup combos from stored procedures through clsBd, then
''' builds a detail grid of product lines picked in a search dialog and keeps the subtotal, tax,
''' discount and total labels in step. On load the grid is formatted, the combos filled and the form
''' reset, in that order, because the reset selects index 0 in combos that need their data first.
''' Every add, merge or delete of a line ends by calling CalcularTotales, which rereads all rows
''' rather than keeping running sums. F2 opens the search the same way the add button does.
''' </summary>
Public Class FrmCompras
    Private cls As New clsBd
    Dim xnew As Boolean
    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub

    Private Sub FrmCompras_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The cursor is set before the Try so that Finally restores it even when loading fails.
        Me.Cursor = Cursors.WaitCursor
        Try
            ModControles.FormatearGrid(DgvDetalle)
            CargarCombos()
            NuevoRegistro()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub CargarCombos()
        CargarProveedor()
        CargarTipoCompra()
        CargarTipoDocumento()
        CargarAlmacen()
    End Sub
    ''' <summary>
    ''' The labels are zeroed directly here rather than through CalcularTotales, which gives the
    ''' same result for an empty grid.
    ''' </summary>
    Private Sub NuevoRegistro()
        txtComID.Text = ""
        CboProveedor.SelectedIndex = -1
        ' Index 0 is the first row returned by the stored procedure, so this throws when that
        ' procedure returns no rows.
        CboTipoCompra.SelectedIndex = 0
        cboTipoDocumento.SelectedIndex = 0
        Txtserie.Clear()
        txtNumero.Clear()
        DtFechaDoc.Value = Today
        dtfechapago.Value = Today
        TxtObservacion.Clear()
        rbContado.Checked = True
        chkIncluyeIGV.Checked = True
        DgvDetalle.Rows.Clear()
        lblSubtotal.Text = "0.00"
        lblIGV.Text = "0.00"
        lblDescuento.Text = "0.00"
        lblTotal.Text = "0.00"
        CboProveedor.Focus()
    End Sub
    Private Sub CargarProveedor()
        Dim tbl As New DataTable
        tbl = cls.LlenarDT("spProveedor")
        CboProveedor.DataSource = tbl
        CboProveedor.DisplayMember = "Proveedor"
        CboProveedor.ValueMember = "proveedorID"
        ' Binding a data source selects its first row, so each loader resets the index to -1 to
        ' leave the combo blank.
        CboProveedor.SelectedIndex = -1
    End Sub
    Private Sub CargarTipoCompra()
        Dim tbl As New DataTable
        tbl = cls.LlenarDT("spTipoCompra")
        CboTipoCompra.DataSource = tbl
        CboTipoCompra.DisplayMember = "tipoCompra"
        CboTipoCompra.ValueMember = "tpcompraID"
        CboTipoCompra.SelectedIndex = -1
    End Sub
    Private Sub CargarTipoDocumento()
        Dim tbl As New DataTable
        tbl = cls.LlenarDT("spTipoDocumento")
        cboTipoDocumento.DataSource = tbl
        cboTipoDocumento.DisplayMember = "tipoDocumento"
        cboTipoDocumento.ValueMember = "tpdocID"
        cboTipoDocumento.SelectedIndex = -1
    End Sub
    Private Sub CargarAlmacen()
        Dim tbl As New DataTable
        tbl = cls.LlenarDT("spAlmacen")
        CboAlmacen.DataSource = tbl
        CboAlmacen.DisplayMember = "Almacen"
        CboAlmacen.ValueMember = "AlmacenID"
        CboAlmacen.SelectedIndex = -1
    End Sub

    Private Sub BtnAgregarproducto_Click(sender As Object, e As EventArgs) Handles BtnAgregarproducto.Click
        Dim fm As New FrmBuscaComprasArt
        fm.xform = "FrmCompraInsumos"
        If fm.ShowDialog() = DialogResult.OK Then
            ' A line matches only when both product ID and brand ID agree; Val reads empty cells
            ' as 0. A match is merged and the method exits, otherwise a new row is added after the
            ' loop.
            For Each fila As DataGridViewRow In DgvDetalle.Rows
                If Val(fila.Cells("colProdID").Value) = fm.prod_id And
               Val(fila.Cells("colMarcaId").Value) = fm.prod_marca_id Then
                    fila.Cells("colCantidad").Value = Val(fila.Cells("colCantidad").Value) + fm.cantidad
                    ' The merged line takes this dialog's cost and adds its discount to the line's.
                    ' For example, 2 on the line with discount 1 plus 3 more at cost 10 with
                    ' discount 5 gives quantity 5, discount 6 and subtotal 44.
                    fila.Cells("colCosto").Value = fm.costo
                    fila.Cells("colDescto").Value = Val(fila.Cells("colDescto").Value) + fm.descuento
                    ' The whole merged quantity is multiplied by the new cost, so units already on
                    ' the line are repriced.
                    fila.Cells("colSubtotal").Value = (Val(fila.Cells("colCantidad").Value) * fm.costo) - Val(fila.Cells("colDescto").Value)
                    CalcularTotales()
                    Exit Sub
                End If

            Next
            ' Values go in by position and must follow the grid's column order; the last is the
            ' line subtotal, e.g. 3 × 10 − 5 = 25.
            DgvDetalle.Rows.Add(fm.prod_id, fm.prod_codigo, fm.prod_nombre, fm.prod_marca_id, fm.prod_marca, fm.prod_ctrlMarca, fm.prod_unidad, fm.cantidad, fm.costo, fm.descuento, fm.cantidad * fm.costo - fm.descuento)
            CalcularTotales()
        End If
    End Sub
    Private Sub CalcularTotales()
        Dim total As Decimal = 0, descuento As Decimal = 0, subtotal As Decimal = 0, igv As Decimal = 0
        For Each f As DataGridViewRow In DgvDetalle.Rows
            ' Line subtotals already have their discounts taken off, so the summed discount is
            ' only shown and is not subtracted again.
            total += Val(f.Cells("colSubtotal").Value)
            descuento += Val(f.Cells("colDescto").Value)
        Next
        ' With "Precios Incluyen IGV" checked the line subtotals already include the 18% tax, so
        ' the tax is taken out of the total: a total of 118.00 gives IGV 18.00 and subtotal
        ' 100.00. Unchecked, the lines are net and the tax is added: 100.00 gives a total of 118.00.
        If chkIncluyeIGV.Checked Then
            igv = Math.Round((total * 18 / 118), 2)
            ' Subtotal is taken as a difference so that subtotal plus the rounded IGV equals the
            ' total exactly.
            subtotal = total - igv
        Else
            subtotal = total
            igv = Math.Round((total * 18 / 100), 2)
            total = subtotal + igv
        End If
        lblSubtotal.Text = Format(subtotal, "N2")
        lblIGV.Text = Format(igv, "N2")
        lblDescuento.Text = Format(descuento, "N2")
        lblTotal.Text = Format(total, "N2")
    End Sub
    Private Sub FrmCompras_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            ' The add button's handler is reused so F2 and the click behave the same.
            BtnAgregarproducto_Click(BtnAgregarproducto, EventArgs.Empty)
        End If
    End Sub

    Private Sub DgvDetalle_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvDetalle.CellContentClick

    End Sub

    Private Sub DgvDetalle_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvDetalle.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' With an empty grid there is no current row and nothing to delete.
            If DgvDetalle.CurrentRow Is Nothing Then Exit Sub

            If MessageBox.Show("¿Desea eliminar este producto?", "Compras",
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Only the focused row is removed, even if more rows are selected.
                DgvDetalle.Rows.Remove(DgvDetalle.CurrentRow)
                CalcularTotales()
            End If
        End If
    End Sub

    Private Sub DgvDetalle_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvDetalle.CellClick
        ' A row index of -1 is a header click.
        If e.RowIndex < 0 Then Exit Sub

        ' The colAcc column acts as a delete button and removes the clicked row by its index,
        ' which need not be the current row.
        If DgvDetalle.Columns(e.ColumnIndex).Name = "colAcc" Then

            If MessageBox.Show("¿Eliminar este producto?", "Compras",
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                DgvDetalle.Rows.RemoveAt(e.RowIndex)
                CalcularTotales()
            End If

        End If
    End Sub
End Class
