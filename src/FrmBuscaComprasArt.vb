' A product picker for purchases. Typing in the name or code box queries v_Insumos and refills the
' grid. Double-click or Enter on a row, only when xform is "FRMCOMPRAINSUMOS", loads that product
' from V_Productos into the shared producto table, prefills the cost and sets the brand combo.
' Accept copies that row and the typed amounts into public fields for the caller and sets
' DialogResult to OK. Accept does nothing until a row has been loaded.
Imports System.Data.SqlClient

Public Class FrmBuscaComprasArt
    Dim ctrl As New clsBd
    Public xform As String
    Public prod_id As Long, prod_codigo As String, prod_nombre As String, prod_marca_id As Long, prod_marca As String
    Public prod_ctrlMarca As Integer, prod_unidad As String, cantidad As Double, costo As Double, descuento As Double
    Dim producto As DataTable
    Private Sub txtdato_KeyDown(sender As Object, e As KeyEventArgs) Handles txtdato.KeyDown
        ' Enter only moves to the grid when the last search returned rows.
        If e.KeyCode = Keys.Enter And DataGridView1.Rows.Count > 0 Then
            DataGridView1.Focus()
        End If
    End Sub

    Private Sub txtdato_TextChanged(sender As Object, e As EventArgs) Handles txtdato.TextChanged
        ' The name is matched anywhere in the text, so an empty box returns every named row. The
        ' id is aliased first because the double-click handler reads it by position.
        Dim da As New SqlDataAdapter("Select ins_id Prod_id, Codigo, Nombre Producto, Stock from v_Insumos Where Nombre like '%' + @dato + '%'", cadenasql)
        da.SelectCommand.Parameters.AddWithValue("@dato", txtdato.Text)
        Dim dt As New DataTable
        da.Fill(dt)
        DataGridView1.DataSource = dt
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub

    Private Sub FrmBuscaComprasArt_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The search box gets focus each time the form is activated, not just on first show.
        txtdato.Focus()
    End Sub

    Private Sub FrmBuscaComprasArt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ctrl.LlenarCBO2(cboMarca, "spmarca")
    End Sub

    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick
        If UCase(xform) = "FRMCOMPRAINSUMOS" Then
            If DataGridView1.CurrentRow Is Nothing Then Exit Sub
            ' La primera columna de la busqueda es el prod_id.
            Dim da As New SqlDataAdapter("Select Prod_id,Codigo,Producto,UnidadMedida,Costo,CtrlMarca From V_Productos Where Prod_id=@id", cadenasql)
            ' Column 0 of the bound row is the aliased ins_id, used as Prod_id.
            da.SelectCommand.Parameters.AddWithValue("@id", CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView)(0))
            producto = New DataTable
            da.Fill(producto)
            txtcosto.Text = producto.Rows(0)("Costo")
            ' Only a CtrlMarca of exactly 1 enables brand selection. Any other value disables it.
            cboMarca.Enabled = producto.Rows(0)("CtrlMarca") = 1
            txtcantidad.Focus()
        End If
    End Sub

    Private Sub btnaceptar_Click(sender As Object, e As EventArgs) Handles btnaceptar.Click
        If producto Is Nothing Then Exit Sub
        Dim fila As DataRow = producto.Rows(0)
        prod_id = fila("Prod_id")
        prod_codigo = fila("Codigo")
        prod_nombre = fila("Producto")
        prod_unidad = fila("UnidadMedida")
        prod_ctrlMarca = fila("CtrlMarca")
        ' Solo los productos con control de marca llevan la marca elegida.
        If prod_ctrlMarca = 1 Then
            prod_marca_id = cboMarca.SelectedValue
            prod_marca = cboMarca.Text
        End If
        ' Val takes the leading number, so "12abc" gives 12 and an empty box gives 0.
        cantidad = Val(txtcantidad.Text)
        costo = Val(txtcosto.Text)
        descuento = Val(txtdescuento.Text)
        ' Setting DialogResult closes the form when it is shown modally.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub DataGridView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridView1.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            If UCase(xform) = "FRMCOMPRAINSUMOS" Then
                With FrmCompras
                End With
            End If
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub txtcodigo_TextChanged(sender As Object, e As EventArgs) Handles txtcodigo.TextChanged
        Dim Sql As String
        ' This is a prefix match. Quotes are doubled so that O'B becomes O''B and stays literal.
        Sql = "select ins_id Prod_id,Codigo,Nombre Producto,Color,PrecioCompra,Stock from v_Insumos Where codigo like '" & txtcodigo.Text.Replace("'", "''") & "%'"
        ctrl.LLenarGridview(DataGridView1, Sql)
    End Sub

    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter reuses the double-click path.
            DataGridView1_DoubleClick(sender, e)
        End If
    End Sub
End Class
