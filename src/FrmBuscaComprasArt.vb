Imports System.Data.SqlClient

Public Class FrmBuscaComprasArt
    Dim ctrl As New clsBd
    Public xform As String
    Public prod_id As Long, prod_codigo As String, prod_nombre As String, prod_marca_id As Long, prod_marca As String
    Public prod_ctrlMarca As Integer, prod_unidad As String, cantidad As Double, costo As Double, descuento As Double
    Private Sub txtdato_KeyDown(sender As Object, e As KeyEventArgs) Handles txtdato.KeyDown
        ' Focus moves to the grid only when it has rows, so Enter on an empty result leaves the
        ' user in the search box.
        If e.KeyCode = Keys.Enter And DataGridView1.Rows.Count > 0 Then
            DataGridView1.Focus()
        End If
    End Sub

    Private Sub txtdato_TextChanged(sender As Object, e As EventArgs) Handles txtdato.TextChanged
        Buscar()
    End Sub
    Private Sub Buscar()
        Dim param As New List(Of SqlParameter)
        param.Add(New SqlParameter("@Nombre", txtdato.Text))
        param.Add(New SqlParameter("@Codigo", txtcodigo.Text))
        ctrl.LLenarGridview2(DataGridView1, "spBuscaComprasArt", param)
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub

    Private Sub FrmBuscaInsumo_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated fires on every return to this form, not just the first show, so the search box
        ' regains focus each time.
        txtdato.Focus()
    End Sub

    Private Sub FrmBuscaInsumo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ctrl.LlenarCBO2(cboMarca, "spmarca")
        Buscar()
    End Sub

    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick
        If UCase(xform) = "FRMCOMPRAINSUMOS" Then
            If DataGridView1.CurrentRow Is Nothing Then Exit Sub
            txtcosto.Text = DataGridView1.CurrentRow.Cells("Costo").Value
            cboMarca.Enabled = DataGridView1.CurrentRow.Cells("CtrlMarca").Value = 1
            txtcantidad.Focus()
        End If
    End Sub

    Private Sub btnaceptar_Click(sender As Object, e As EventArgs) Handles btnaceptar.Click
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim fila As DataGridViewRow = DataGridView1.CurrentRow
        prod_id = fila.Cells("ins_id").Value
        prod_codigo = fila.Cells("Codigo").Value
        prod_nombre = fila.Cells("Insumo").Value
        prod_unidad = fila.Cells("Unidad").Value
        prod_ctrlMarca = fila.Cells("CtrlMarca").Value
        ' Solo los productos con control de marca llevan la marca elegida.
        If prod_ctrlMarca = 1 Then
            prod_marca_id = cboMarca.SelectedValue
            prod_marca = cboMarca.Text
        End If
        cantidad = Val(txtcantidad.Text)
        costo = Val(txtcosto.Text)
        descuento = Val(txtdescuento.Text)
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
        Buscar()
    End Sub

    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the grid goes through the double-click handler, so keyboard and mouse picks
            ' follow one path.
            DataGridView1_DoubleClick(sender, e)
        End If
    End Sub
End Class
