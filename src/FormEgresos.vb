Imports System.Data.SqlClient

Public Class FormEgresos
    ''' <summary>
    ''' One clsBd instance serves every combo fill, grid fill and stored-procedure call on this
    ''' form.
    ''' </summary>
    Private cls As New clsBd
    Private Sub FormEgresos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only active employees are offered, and clearing the selection afterwards forces a
        ' deliberate choice before an advance or loan can be saved.
        cls.LlenarCBO2(cboEmpleado, "Select emp_id, empdatos From V_Empleados Where Estado='Activo' Order by empdatos")
        cboEmpleado.SelectedIndex = -1
        ' The type starts on its first item, and Listar runs last so the grid matches the date the
        ' picker holds when the form opens.
        cboTipo.SelectedIndex = 0
        Listar()
    End Sub

    ' Los egresos del local del usuario en el dia elegido.
    Private Sub Listar()
        Dim parametros As New List(Of SqlParameter)
        parametros.Add(New SqlParameter("@loc_id", xloc_id))
        ' The same date goes into both bounds, so spEgresos_Listar is asked for a single day;
        ' FrmliqCaja sends the same pair for its expense grid.
        parametros.Add(New SqlParameter("@fecha1", dtpFecha.Value.Date))
        parametros.Add(New SqlParameter("@fecha2", dtpFecha.Value.Date))
        cls.LLenarGridview2(dgvEgresos, "spEgresos_Listar", parametros)
        lblTotal.Text = "TOTAL: " & Format(TotalColumna(dgvEgresos, "Monto"), "0.00")
    End Sub

    Private Sub dtpFecha_ValueChanged(sender As Object, e As EventArgs) Handles dtpFecha.ValueChanged
        Listar()
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Dim emp_id As Integer = 0
        If Trim(txtConcepto.Text) = "" Then
            MsgBox("Ingrese el concepto del egreso", vbExclamation, "EGRESOS")
            Return
        End If
        ' Val reads only the leading number, so "abc" gives 0 and is rejected, and "12,50" stops
        ' at the comma and saves 12.
        If Val(txtMonto.Text) <= 0 Then
            MsgBox("Ingrese un monto mayor a cero", vbExclamation, "EGRESOS")
            Return
        End If
        ' Any type whose text is not exactly "Gasto" needs an employee; for "Gasto" emp_id stays 0
        ' and 0 is what reaches @emp_id.
        If cboTipo.Text <> "Gasto" Then
            If cboEmpleado.SelectedIndex = -1 Then
                MsgBox("Seleccione el empleado del adelanto o prestamo", vbExclamation, "EGRESOS")
                Return
            End If
            emp_id = cboEmpleado.SelectedValue
        End If
        Dim parametros As New List(Of SqlParameter)
        parametros.Add(New SqlParameter("@loc_id", xloc_id))
        parametros.Add(New SqlParameter("@fecha", dtpFecha.Value.Date))
        parametros.Add(New SqlParameter("@tipo", cboTipo.Text))
        parametros.Add(New SqlParameter("@emp_id", emp_id))
        parametros.Add(New SqlParameter("@concepto", Trim(txtConcepto.Text)))
        parametros.Add(New SqlParameter("@monto", Val(txtMonto.Text)))
        parametros.Add(New SqlParameter("@us_id", xus_id))
        cls.EjecutarSP("spEgresos_insert", parametros)
        ' Type, employee and date are kept for the next entry, and Listar shows the new row and
        ' the recomputed total.
        txtConcepto.Text = ""
        txtMonto.Text = ""
        Listar()
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub
End Class
