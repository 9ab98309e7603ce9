Imports System.Data.SqlClient

Public Class FrmConsultaventas
    Private cls As New clsBd
    Private Sub FrmConsultaventas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cls.LlenarCBO2(cboLocal, "spLocalesVenta")
        ' Starts on the user's own local, selected by id.
        cboLocal.SelectedValue = xloc_id
    End Sub

    Private Sub btnConsultar_Click(sender As Object, e As EventArgs) Handles btnConsultar.Click
        Dim parametros As New List(Of SqlParameter)
        ' The filter here is the combo's displayed text passed as @local, not the id that the
        ' detail and cash screens send.
        parametros.Add(New SqlParameter("@local", cboLocal.Text))
        parametros.Add(New SqlParameter("@fecha1", dtfecha1.Value.Date))
        parametros.Add(New SqlParameter("@fecha2", dtfecha2.Value.Date))
        cls.LLenarGridview2(dgvVentas, "spVentas_Listar", parametros)
        ' The label total is summed from the grid's Monto column after each refill.
        lblTotal.Text = "TOTAL: " & Format(TotalColumna(dgvVentas, "Monto"), "0.00")
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub
End Class
