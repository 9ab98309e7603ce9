Imports System.Data.SqlClient

Public Class Frmregistroemp
    Private cls As New clsBd
    Private Sub Frmregistroemp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Listar()
    End Sub

    Private Sub Listar()
        ' Both the grid and the cargo list are reloaded, so a cargo typed in for a saved employee
        ' appears in the combo from then on, and the form then returns to new-record mode.
        cls.LLenarGridview(dgvEmpleados, "Select emp_id, empdatos, Cargo, Estado From V_Empleados Order by empdatos")
        cls.LlenarCBO(cboCargo, "Select distinct Cargo From V_Empleados Order by 1")
        btnNuevo_Click(Nothing, Nothing)
    End Sub

    ' Doble clic en un empleado lo trae para modificarlo.
    Private Sub dgvEmpleados_DoubleClick(sender As Object, e As EventArgs) Handles dgvEmpleados.DoubleClick
        ' The id put in lblemp_id is what btnGuardar sends, so after a double-click a save updates
        ' this employee instead of adding one.
        lblemp_id.Text = dgvEmpleados.CurrentRow.Cells("emp_id").Value
        txtNombre.Text = dgvEmpleados.CurrentRow.Cells("empdatos").Value
        cboCargo.Text = dgvEmpleados.CurrentRow.Cells("Cargo").Value
        cboEstado.Text = dgvEmpleados.CurrentRow.Cells("Estado").Value
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        ' "0" here is the id btnGuardar reads as a new employee.
        lblemp_id.Text = "0"
        txtNombre.Text = ""
        cboCargo.Text = ""
        cboEstado.SelectedIndex = 0
    End Sub

    ' Codigo 0: empleado nuevo; otro: modifica el elegido en la grilla.
    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Dim parametros As New List(Of SqlParameter)
        parametros.Add(New SqlParameter("@emp_id", Val(lblemp_id.Text)))
        ' Names are saved trimmed and upper-cased, so " ana perez " becomes "ANA PEREZ".
        parametros.Add(New SqlParameter("@nombre", UCase(Trim(txtNombre.Text))))
        parametros.Add(New SqlParameter("@cargo", cboCargo.Text))
        parametros.Add(New SqlParameter("@estado", cboEstado.Text))
        cls.EjecutarSP("spEmpleados_Guardar", parametros)
        ' Reloading after the save also resets the id to 0, so the next save adds rather than
        ' updates.
        Listar()
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub
End Class
