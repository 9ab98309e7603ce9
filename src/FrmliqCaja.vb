Imports System.Data.SqlClient

Public Class FrmliqCaja
    Private cls As New clsBd
    Private Sub FrmliqCaja_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cls.LlenarCBO2(cboLocal, "spLocalesVenta")
        ' The local combo defaults to the user's local by value.
        cboLocal.SelectedValue = xloc_id
    End Sub

    ' Cobros del dia por forma de pago, egresos del dia y el efectivo que queda: cobros en efectivo menos egresos.
    Private Sub btnConsultar_Click(sender As Object, e As EventArgs) Handles btnConsultar.Click
        Dim parametros As New List(Of SqlParameter)
        parametros.Add(New SqlParameter("@loc_id", cboLocal.SelectedValue))
        parametros.Add(New SqlParameter("@fecha", dtFecha.Value.Date))
        cls.LLenarGridview2(dgvCobros, "spLiquidacionCaja", parametros)
        parametros = New List(Of SqlParameter)
        parametros.Add(New SqlParameter("@loc_id", cboLocal.SelectedValue))
        ' Expenses use the same one-day range as FormEgresos, so both screens list the same
        ' egresos for a local and day.
        parametros.Add(New SqlParameter("@fecha1", dtFecha.Value.Date))
        parametros.Add(New SqlParameter("@fecha2", dtFecha.Value.Date))
        cls.LLenarGridview2(dgvEgresos, "spEgresos_Listar", parametros)

        Dim efectivo As Decimal = 0
        For Each fila As DataGridViewRow In dgvCobros.Rows
            ' The cash figure is assigned, not summed, so only the last row whose FormaPago is
            ' exactly "Efectivo" counts, and with no such row it stays 0.
            If fila.Cells("FormaPago").Value = "Efectivo" Then efectivo = fila.Cells("Monto").Value
        Next
        Dim egresos As Decimal = TotalColumna(dgvEgresos, "Monto")
        lblCobrado.Text = "COBRADO: " & Format(TotalColumna(dgvCobros, "Monto"), "0.00")
        lblEgresos.Text = "EGRESOS: " & Format(egresos, "0.00")
        ' For example, cobros of 500 in Efectivo and 200 in Tarjeta with 120 of egresos show
        ' COBRADO 700.00, EGRESOS 120.00 and EFECTIVO EN CAJA 380.00.
        lblCaja.Text = "EFECTIVO EN CAJA: " & Format(efectivo - egresos, "0.00")
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub
End Class
