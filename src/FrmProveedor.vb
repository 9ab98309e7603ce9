''' <summary>
''' Maintains supplier records: a search box filters a grid drawn from V_Proveedor, selecting a grid
''' row copies its cells into the edit fields, and Save inserts or updates through stored procedures
''' and then reloads the grid. The xnew flag is shared state that picks the Save path and, while
''' True, stops grid selection from overwriting fields being typed. Department, province and
''' district combos cascade, each filling the next from V_Ubigeo, and their joined text is turned
''' into an ubigeo id on save. New or Modify must be pressed before editing, because the edit group
''' is disabled after load and after every save.
''' </summary>
Public Class FrmProveedor
    ''' <summary>
    ''' Every query and stored-procedure call in the form goes through this one clsBd instance.
    ''' </summary>
    Dim ctrl As New clsBd
    ''' <summary>
    ''' Set True by New and cleared by Save, Modify, Load or a click in the search box; while True,
    ''' Save inserts, typed names mirror into the search box and grid selection changes are ignored.
    ''' </summary>
    Dim xnew As Boolean
    Dim busca As Boolean
    Public ruccliente As String
    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick

    End Sub

    Private Sub btnnuevo_Click(sender As Object, e As EventArgs) Handles btnnuevo.Click
        '************************************************
        '   Limpia el grupo de Proveedor e 
        '   inicializa las variables  necesarias
        '************************************************
        GroupBox1.Enabled = True
        limpiargrupo1()
        ' Set after the fields are cleared, so that coming from a non-new state, clearing the name
        ' does not echo into the search box; from here on the name mirrors into the search box.
        xnew = True
        btnguardar.Enabled = True
        txtNombre.Focus()
    End Sub
    Sub limpiargrupo1()
        ' "0" marks that no record exists yet; the insert path ignores it and replaces it with the
        ' id the insert returns.
        txtid.Text = "0"
        txtNombre.Clear()
        txtdoc.Clear()
        txtcontacto.Clear()
        txtdireccion.Clear()
        txttelefono.Clear()
        txtcorreo.Clear()
    End Sub
    Private Sub btnmodificar_Click(sender As Object, e As EventArgs) Handles btnmodificar.Click
        '************************************************
        '   Procedimiento que modia el registro seleccionado
        '************************************************
        GroupBox1.Enabled = True
        btnguardar.Enabled = True
        txtNombre.Focus()
        ' Modify edits whatever the last selected row loaded into the fields; if none was selected
        ' since load, txtid still says "Automatico" and Val turns it into 0.
        xnew = False
    End Sub

    Private Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click
        '***********************************************************************
        '   Procedimiento para guardar por un nuevo 
        '   Codigo o Por una Opcion de Modificacion 
        '   de registro
        '***********************************************************************
        Dim cod As String
        ' Each value doubles its single quotes, so a'b becomes a''b and stays one SQL string
        ' literal when concatenated below.
        Dim prov As String = txtNombre.Text.Replace("'", "''")
        Dim doc As String = txtdoc.Text.Replace("'", "''")
        Dim contacto As String = txtcontacto.Text.Replace("'", "''")
        Dim direccion As String = txtdireccion.Text.Replace("'", "''")
        Dim telef As String = txttelefono.Text.Replace("'", "''")
        Dim Correo As String = txtcorreo.Text.Replace("'", "''")
        Dim estado As String = cboestado.Text.Replace("'", "''")
        ' The key has the form Department-Province-District, e.g. A-B-C from the three combos, and
        ' must match V_Ubigeo.Ubigeo exactly for buscarid to find the id.
        Dim ubigeo As String = (cbodepa.Text & "-" & cboprov.Text & "-" & cbodistrito.Text).Replace("'", "''")
        Dim xUbigeo As Integer = ctrl.buscarid("Select ubigeo_id From V_Ubigeo Where Ubigeo='" & ubigeo & "'")

        ' cod is a String, so Val's number is turned back into text; on the insert path this value
        ' is overwritten.
        cod = Val(txtid.Text)
        '**************************************************
        '       Escenario para Nuevo =True
        '**************************************************
        If xnew Then
            ' insertar
            Dim datos As String = "'" & prov & "','" & doc & "','" & contacto & "'," &
                xUbigeo & ",'" & direccion & "','" & telef &
                "','" & Correo & "','" & estado & "'"
            ' Arguments go as name, document, contact, unquoted ubigeo id, address, phone, email,
            ' status; the value returned is shown as the new id, so a later Modify updates this
            ' same record.
            cod = ctrl.actualizaDato2("sp_Provee_insert " & datos)
            txtid.Text = cod
        Else
            ' modificar
            cod = Val(txtid.Text)
            ' Update takes the unquoted id first, then the same eight values in the insert's
            ' order.
            Dim datos As String = cod & ",'" & prov & "','" & doc & "','" & contacto & "'," &
                xUbigeo & ",'" & direccion & "','" & telef &
                "','" & Correo & "','" & estado & "'"
            ctrl.actualizaDato("sp_Provee_update " & datos)
        End If
        ' Ending the edit here means another New or Modify is needed before the fields can change
        ' again.
        xnew = False
        GroupBox1.Enabled = False
        btnguardar.Enabled = False

        Dim datosgrilla As String
        datosgrilla = "select top 100 Prov_id as Id,nROrUC,Proveedor,Contacto,Direccion,"
        datosgrilla = datosgrilla & "Telefono,Correo,Estado,Departamento,Provincia,Distrito from V_Proveedor Order by Prov_id desc"
        ' The grid is reloaded with the 100 highest ids, newest first, so a just-inserted supplier
        ' appears at the top.
        ctrl.verDatos(DataGridView1, datosgrilla)
        btnnuevo.Focus()
    End Sub

    Private Sub txtdato_Click(sender As Object, e As EventArgs) Handles txtdato.Click

        ' Leaving new mode here lets browsing the filtered grid load rows into the fields again.
        xnew = False
        busca = True
    End Sub

    Private Sub txtdato_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtdato.KeyPress
        '*******************************************************************
        '   Procedimiento que pasa el foco a la grilla
        '*******************************************************************
        If e.KeyChar = ControlChars.Cr Then DataGridView1.Focus()
    End Sub

    Private Sub txtdato_LostFocus(sender As Object, e As EventArgs) Handles txtdato.LostFocus
        busca = False
    End Sub

    Private Sub txtdato_TextChanged(sender As Object, e As EventArgs) Handles txtdato.TextChanged
        '*****************************************************************************
        '   Llena grilla que busca segun consultas
        '*****************************************************************************
        Dim dato As String
        Dim datosgrilla As String
        dato = txtdato.Text.Replace("'", "''")
        datosgrilla = "select top 100 Prov_id as Id,nROrUC,proveedor,Contacto,Direccion,"
        ' Prefix match: typing ab gives like 'ab%'; an empty box gives like '%', listing up to 100
        ' suppliers in no set order.
        datosgrilla = datosgrilla & "Telefono,Correo,Estado,Departamento,Provincia,Distrito from v_Proveedor where Proveedor like '" & dato & "%'"
        ctrl.verDatos(DataGridView1, datosgrilla)
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub txtNombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre.KeyPress
        ' Enter walks name, document, contact, address, phone, email and then the status combo;
        ' leaving the status combo sends focus to New.
        If e.KeyChar = ControlChars.Cr Then txtdoc.Focus()
    End Sub

    Private Sub txtdoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtdoc.KeyPress
        If e.KeyChar = ControlChars.Cr Then txtcontacto.Focus()
    End Sub

    Private Sub txtcontacto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtcontacto.KeyPress
        If e.KeyChar = ControlChars.Cr Then txtdireccion.Focus()
    End Sub

    Private Sub txtdireccion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtdireccion.KeyPress
        If e.KeyChar = ControlChars.Cr Then txttelefono.Focus()
    End Sub

    Private Sub txttelefono_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txttelefono.KeyPress
        If e.KeyChar = ControlChars.Cr Then txtcorreo.Focus()
    End Sub

    Private Sub txtcorreo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtcorreo.KeyPress
        If e.KeyChar = ControlChars.Cr Then cboestado.Focus()
    End Sub

    Private Sub cboestado_LostFocus(sender As Object, e As EventArgs) Handles cboestado.LostFocus
        '**********************************************************************
        '   Pasa el foco al control btnnuevo
        '**********************************************************************
        btnnuevo.Focus()
    End Sub

    Private Sub txtNombre_TextChanged(sender As Object, e As EventArgs) Handles txtNombre.TextChanged
        ' Mirroring into the search box reruns its prefix search, showing existing suppliers with
        ' a matching name while typing; xnew being True keeps that refresh from overwriting the
        ' fields.
        If xnew Then txtdato.Text = txtNombre.Text
    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        '**************************************************************************************************
        '   Llena datos del registro seleccionado
        '***************************************************************************************************
        Try
            ' In new mode the typed values must survive grid refreshes caused by the mirrored
            ' search.
            If xnew Then Exit Sub

            ' Cells are read by column index from the current row; any exception, such as no
            ' current cell when a search returns no rows, is swallowed and the assignments already
            ' made remain.
            txtid.Text = DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value
            txtdoc.Text = DataGridView1.Item(1, DataGridView1.CurrentCell.RowIndex).Value
            txtNombre.Text = DataGridView1.Item(2, DataGridView1.CurrentCell.RowIndex).Value
            ' Concatenating with "" turns a null database value into an empty string, so optional
            ' columns can be blank.
            txtcontacto.Text = "" & DataGridView1.Item(3, DataGridView1.CurrentCell.RowIndex).Value
            txtdireccion.Text = "" & DataGridView1.Item(5, DataGridView1.CurrentCell.RowIndex).Value
            txttelefono.Text = "" & DataGridView1.Item(4, DataGridView1.CurrentCell.RowIndex).Value
            txtcorreo.Text = "" & DataGridView1.Item(6, DataGridView1.CurrentCell.RowIndex).Value
            cboestado.Text = "" & DataGridView1.Item(8, DataGridView1.CurrentCell.RowIndex).Value
            cbodepa.Text = "" & DataGridView1.Item(9, DataGridView1.CurrentCell.RowIndex).Value
            cboprov.Text = "" & DataGridView1.Item(10, DataGridView1.CurrentCell.RowIndex).Value
            cbodistrito.Text = "" & DataGridView1.Item(11, DataGridView1.CurrentCell.RowIndex).Value

        Catch ex As Exception

        End Try


    End Sub

    Private Sub cbodepa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbodepa.SelectedIndexChanged

    End Sub

    Private Sub cbodepa_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbodepa.SelectedValueChanged
        '*********************************************************
        '  Carga las Provincias de acuerdo al Departamento seleccionado
        '**********************************************************
        cboprov.Items.Clear()

        ' Distinct lists each province once however many view rows share it.
        Dim comandoprov As String = "Select distinct Provincia from V_Ubigeo Where Departamento='" & cbodepa.Text.Replace("'", "''") & "'"
        ctrl.LlenarCBO(cboprov, comandoprov)


    End Sub

    Private Sub cboprov_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboprov.SelectedIndexChanged

    End Sub

    Private Sub cboprov_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboprov.SelectedValueChanged
        '*****************************************************************************************************
        '   Llena el Distritoos de acuerdo a la Provincia seleccionada
        '**********************************************************************************************************
        cbodistrito.Items.Clear()
        Dim comando As String = "Select Distrito from V_Ubigeo Where Provincia='" & cboprov.Text.Replace("'", "''") & "'"
        ctrl.LlenarCBO(cbodistrito, comando)
    End Sub

    Private Sub FrmProveedor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '**************************************************************
        '  Inicializa las variables de Cargar procedimientos y cuadros de combos
        '***************************************************************
        xnew = False
        ' Only departments load at start, limited by the Dep_id filter; provinces and districts
        ' fill as choices are made.
        ctrl.LlenarCBO(cbodepa, "SELECT Departamento From V_Departamentos Where Dep_id<25 Order by 1")
        ' Placeholder until New sets "0"; Val reads it as 0.
        txtid.Text = "Automatico"
        ' Editing stays off until New or Modify enables the group.
        GroupBox1.Enabled = False

    End Sub

    Private Sub btncuentas_Click(sender As Object, e As EventArgs) Handles btncuentas.Click
        Try

        Catch ex As Exception
        End Try

    End Sub
End Class
