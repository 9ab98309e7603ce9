''' <summary>
''' Keeps billing customers on a form: fields are filled from the local CLIENTES table (Enter in the
''' document box) or from the online RUC/DNI lookup, then saved through the spClienteFact stored
''' procedure. lblcli_id holds the current customer id and decides whether a save inserts or
''' updates; btnNuevo sets it back to "0". The grid is refilled with SQL built here and run by
''' clsBd, after a save and on each keystroke in the search box. Single quotes in user text are
''' doubled before going into the SQL.
''' </summary>
Public Class Frmclientefact
    Dim Ctrl As New clsBd
    Private Sub Btncerrar_Click(sender As Object, e As EventArgs) Handles Btncerrar.Click
        Me.Close()
    End Sub

    Private Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click
        Dim tipodoc As Byte
        Dim sQuery, scliente, snumdoc, sdir, stelf, scorreo, sestado As String
        snumdoc = txtRucDni.Text
        scliente = txtCliente.Text
        sdir = txtdir.Text
        stelf = txtTelf.Text
        scorreo = txtcorreo.Text
        sestado = cboestado.Text
        Dim iCli_id As Integer
        ' Val gives 0 for empty or non-numeric label text, so a customer without an id takes the
        ' insert branch.
        iCli_id = Val(lblcli_id.Text)
        ' Only an 11-character document gets type code 6. Any other length gets 1, so
        ' "20123456789" gives 6 and "12345678" gives 1.
        If Len(snumdoc) = 11 Then
            tipodoc = 6
        Else
            tipodoc = 1
        End If
        If iCli_id = 0 Then ' insert
            ' Arguments in order: name, document, address, phone, status, the fixed 1001, type
            ' code and email. O'Brien becomes O''Brien inside its literal. The procedure's return
            ' value becomes the id, so a second save goes through the update branch.
            sQuery = "'" & Replace(scliente, "'", "''") & "','" & Replace(snumdoc, "'", "''") & "','" & Replace(sdir, "'", "''") & "','" & Replace(stelf, "'", "''") & "','" & Replace(sestado, "'", "''") & "'," & 1001 & ",'" & tipodoc & "','" & Replace(scorreo, "'", "''") & "'"
            lblcli_id.Text = Ctrl.actualizaDato2("spClienteFact " & sQuery)
        Else
            sQuery = "'" & Replace(scliente, "'", "''") & "','" & Replace(snumdoc, "'", "''") & "','" & Replace(sdir, "'", "''") & "','" & Replace(stelf, "'", "''") & "','" & Replace(sestado, "'", "''") & "'," & 1001 & ",'" & tipodoc & "','" & Replace(scorreo, "'", "''") & "'"
            ' The argument list is the same as for an insert and carries no id. The return value
            ' is discarded here.
            Ctrl.actualizaDato2("spClienteFact " & sQuery)
        End If
        ' actualizamos el grid
        sQuery = "Select cli_id,Cli_doc,cli_Nombre,cli_direccion,cli_telefono,cli_correo,cli_estado From CLIENTES  Where cli_doc='" & Replace(snumdoc, "'", "''") & "'"
        ' After a save, the grid shows only the rows with the saved document number.
        VerDatos(sQuery)
    End Sub
    ''' <summary>
    ''' Fills the form from the first matching row and leaves the fields unchanged when nothing
    ''' matches. Concatenating with "" turns a DBNull column into an empty string.
    ''' </summary>
    Private Sub BuscarRuc(rucdni As String)
        Dim sQuery As String = "Select cli_id,Cli_doc,Cli_Nombre,cli_direccion,cli_telefono,cli_correo,cli_estado FRom CLIENTES  Where cli_doc='" & Replace(rucdni, "'", "''") & "'"
        Dim miDT As New DataTable
        miDT = Ctrl.LlenarDT(sQuery)
        If miDT.Rows.Count > 0 Then
            lblcli_id.Text = miDT(0)(0)
            txtRucDni.Text = "" & miDT(0)(1)
            txtCliente.Text = miDT(0)(2)
            txtdir.Text = "" & miDT(0)(3)
            txtTelf.Text = "" & miDT(0)(4)
            txtcorreo.Text = "" & miDT(0)(5)
            cboestado.Text = "" & miDT(0)(6)
        End If
    End Sub
    ''' <summary>
    ''' Reads a different column set. Index 2 goes to the name box, index 3 is skipped, and indexes
    ''' 4 to 7 fill address, phone, email and status.
    ''' </summary>
    Private Sub BuscarRucSunat(rucdni As String)
        Dim sQuery As String = "Select cli_id,Cli_doc,cli_Apellidos,Cli_Nombres,cli_dir,cli_telefono,cli_correo,cli_estado FRom CLIENTES  Where cli_doc='" & Replace(rucdni, "'", "''") & "'"
        Dim miDT As New DataTable
        miDT = Ctrl.LlenarDT(sQuery)
        If miDT.Rows.Count > 0 Then
            lblcli_id.Text = miDT(0)(0)
            txtRucDni.Text = "" & miDT(0)(1)
            txtCliente.Text = miDT(0)(2)
            txtdir.Text = "" & miDT(0)(4)
            txtTelf.Text = "" & miDT(0)(5)
            txtcorreo.Text = "" & miDT(0)(6)
            cboestado.Text = "" & miDT(0)(7)

        End If
    End Sub

    Private Sub VerDatos(cad As String)
        Call Ctrl.LLenarGridview(dgvDatos, cad)

    End Sub

    Private Sub txtTelf_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTelf.KeyDown
    End Sub

    Private Sub Frmclientefact_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub txtTelf_TextChanged(sender As Object, e As EventArgs) Handles txtTelf.TextChanged

    End Sub

    Private Sub txtRucDni_KeyDown(sender As Object, e As KeyEventArgs) Handles txtRucDni.KeyDown
        ' Only the Enter key runs the local lookup, not every keystroke.
        If e.KeyCode = Keys.Return Then
            BuscarRuc(txtRucDni.Text)

        End If
    End Sub

    Private Sub txtRucDni_TextChanged(sender As Object, e As EventArgs) Handles txtRucDni.TextChanged

    End Sub

    Private Sub btnsunat_Click(sender As Object, e As EventArgs) Handles btnsunat.Click
        Dim miDTruc As New DataTable
        Dim Estado As String
        ' These fields are cleared first, so a failed or skipped lookup leaves no stale data. A
        ' length other than 11 or 8 does nothing else.
        txtdir.Text = ""
        txtTelf.Text = ""
        txtCliente.Text = ""
        txtcorreo.Text = ""
        If Len(txtRucDni.Text) = 11 Then
            miDTruc = Ctrl.consultaRUCNubefact(txtRucDni.Text)
            ' Row 0, column 0 carries a status string, and "rucInvalido" means the RUC was not
            ' found.
            Estado = miDTruc(0)(0)
            If Estado = "rucInvalido" Then
                MsgBox("RUC INGRESADO NO EXISTE ", MsgBoxStyle.Critical, "RUC INEXISTENTE")
            Else
                Dim ruc_est As String = miDTruc(0)(2)
                ' Name and address (column 18) are filled only when the taxpayer state in column 2
                ' is "ACTIVO". Any other state is shown in an error message.
                If ruc_est = "ACTIVO" Then
                    txtCliente.Text = miDTruc(0)(1)
                    txtdir.Text = miDTruc(0)(18)
                Else
                    MsgBox("NO SE PUEDE FACTURAR A ESTE CLIENTE SU ESTADO ES " & ruc_est & " COMUNIQUESE CON SUNAT", MsgBoxStyle.Critical, "RUC " & ruc_est)
                    txtCliente.Text = ""
                    txtRucDni.Focus()
                End If
            End If
        ElseIf Len(txtRucDni.Text) = 8 Then
            miDTruc = Ctrl.consultaDNINubefact(txtRucDni.Text)
            Estado = miDTruc(0)(0)
            ' The DNI lookup treats either invalid marker as not found.
            If Estado = "rucInvalido" Or Estado = "DNI Invalido" Then
                MsgBox("RUC INGRESADO NO EXISTE ", MsgBoxStyle.Critical, "RUC INEXISTENTE")
            Else
                txtCliente.Text = miDTruc(0)(1)
            End If
        Else


        End If

    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        ' "0" makes the next save an insert. cboestado keeps its previous value.
        lblcli_id.Text = "0"
        txtRucDni.Text = ""
        txtCliente.Text = ""
        txtdir.Text = ""
        txtTelf.Text = ""
        txtcorreo.Text = ""
        txtRucDni.Focus()
    End Sub

    Private Sub txtDato_TextChanged(sender As Object, e As EventArgs) Handles txtDato.TextChanged
        Dim sQuery As String
        ' Runs on every keystroke. Document mode matches a prefix ("2012" becomes like '2012%')
        ' and name mode matches a substring. With neither option checked the grid is left
        ' unchanged.
        If rdbrucdni.Checked = True Then
            sQuery = "Select cli_id,Cli_doc,cli_Nombre,cli_direccion,cli_telefono,cli_correo,cli_estado From CLIENTES  Where cli_doc like '" & Replace(txtDato.Text, "'", "''") & "%'"
            VerDatos(sQuery)
        ElseIf rdbnombre.Checked = True Then
            sQuery = "Select cli_id,Cli_doc,cli_Nombre,cli_direccion,cli_telefono,cli_correo,cli_estado From CLIENTES  Where cli_nombre like '%" & Replace(txtDato.Text, "'", "''") & "%'"
            VerDatos(sQuery)
        End If

    End Sub

    Private Sub dgvDatos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDatos.CellContentClick

    End Sub
End Class
