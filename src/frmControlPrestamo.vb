Imports System.Data.SqlClient

Public Class frmControlPrestamo
    Dim cls As New clsBd
    Private Sub frmControlPrestamo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Employee list for the combo, sorted by the display column empdatos.
        cls.LlenarCBO2(cboempleado, "Select emp_id, empdatos From V_Empleados Order by empdatos")
    End Sub
    Private Sub btnconsultar_Click(sender As Object, e As EventArgs) Handles btnconsultar.Click
        ' Empleado 0: los adelantos y prestamos de todos.
        Dim parametros As New List(Of SqlParameter)
        parametros.Add(New SqlParameter("@emp_id", If(chktodos.Checked, 0, cboempleado.SelectedValue)))
        ' Date drops the time of day, so both bounds are sent as midnight; picking the same day
        ' twice sends two equal bounds.
        parametros.Add(New SqlParameter("@fecha1", dtfecha1.Value.Date))
        parametros.Add(New SqlParameter("@fecha2", Dtfecha2.Value.Date))
        ' The grid is filled from this stored procedure using the three parameters above.
        cls.LLenarGridview2(dgvDatos, "spPrestamos_Listar", parametros)
    End Sub
End Class
