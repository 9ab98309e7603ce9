''' <summary>
''' Form that registers a new address for a client or edits an existing one, expecting the labels
''' lblcli_id and lbldir_id to be filled beforehand. Choosing a province reloads the district list
''' for that province within Lima. Saving looks up the ubigeo_id of the chosen province and
''' district, calls spDireccionInsert or spDireccionUpdate through the shared clsBd object, and
''' closes the form.
''' </summary>
Public Class FrmNuevaDir
    ' crear objeto 
    Dim ctrl As New clsBd


    Private Sub FrmNuevaDir_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    Private Sub CboProvincia_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboProvincia.SelectedIndexChanged
        Dim v_provincia As String
        v_provincia = CboProvincia.Text ' se recupera el valor seleccionado
        Dim cmdcbo As String
        ' Apostrophes are doubled so that a province name containing one stays inside the quoted
        ' SQL literal.
        cmdcbo = "Select ubigeo_Distrito From Ubigeo " +
            "Where ubigeo_Departamento='Lima' And ubigeo_Provincia='" & Replace(v_provincia, "'", "''") & "' " +
            "Order by 1"
        ctrl.LlenarCBO(cbodistrito, cmdcbo)
    End Sub

    Private Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click
        ' crear la instruccion sql para registrar la dirección
        Dim sql As String
        Dim v_direccion As String
        Dim v_referencia As String
        Dim v_como As String
        Dim v_cli_ID As Integer
        Dim v_dir_id As String
        Dim v_ubi_id As Integer
        Dim v_estado As String
        ' recuperar los datos del formulario 
        v_direccion = Replace(txtdir.Text, "'", "''")
        v_referencia = Replace(txtreferencia.Text, "'", "''")
        v_como = Replace(txtcomollegar.Text, "'", "''")
        v_cli_ID = lblcli_id.Text
        ' Val gives 0 for an empty or non-numeric label, so an empty lbldir_id becomes "0" and the
        ' save below takes the insert path.
        v_dir_id = Val(lbldir_id.Text)
        v_estado = Replace(cboestado.Text, "'", "''")
        ' recuperar el registro del ubi_id segun el cbodistrito del cbo
        sql = "Select ubigeo_id From Ubigeo " +
                "Where ubigeo_Departamento='Lima' And ubigeo_Provincia='" & Replace(CboProvincia.Text, "'", "''") & "' " +
                "And ubigeo_distrito='" & Replace(cbodistrito.Text, "'", "''") & "'"
        v_ubi_id = ctrl.buscarDato(sql)

        If v_cli_ID > 0 Then
            If v_dir_id = 0 Then ' NUEVO INGRESO
                ' Insert arguments go in the order client, address, reference, directions, ubigeo;
                ' the update adds the address id first and the status last.
                sql = v_cli_ID & ",'" & v_direccion & "','" & v_referencia & "','" & v_como & "'," & v_ubi_id
                ctrl.GuardarDatos("spDireccionInsert " & sql)
            Else  ' MODIFICACION 
                sql = v_dir_id & "," & v_cli_ID & ",'" & v_direccion & "','" & v_referencia & "','" & v_como & "'," & v_ubi_id & ",'" & v_estado & "'"
                ctrl.GuardarDatos("spDireccionUpdate " & sql)
            End If
        Else
            ' The form stays open here so a client can be selected before trying again.
            MsgBox("Seleccione un Cliente primero", MsgBoxStyle.Exclamation, "Advertencia")
            Exit Sub
        End If
        Me.Close()
    End Sub
End Class
