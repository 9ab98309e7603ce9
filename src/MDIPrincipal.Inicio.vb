' Handles the main form's startup and order-entry work. On load it centers the logo, places the
' order and query panels at the same spot and shows the splash modally. Both panel buttons load
' the active series number for the current location into serieP before switching which panel is
' visible, so either can run first. Pressing Enter in the phone box looks up the client and fills
' the address combo, or opens the client form for a new number. VerCatalogo refills the catalog
' list for a family at the current local.
Partial Public Class MDIPrincipal

    Private Sub ShowNewForm(ByVal sender As Object, ByVal e As EventArgs) Handles NewToolStripButton.Click, LoginEntrada.Click
        FrmLogin.Show()
    End Sub
    Private Sub OpenFile(ByVal sender As Object, ByVal e As EventArgs) Handles OpenToolStripButton.Click, OpenToolStripMenuItem.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog1.Filter = "Archivos de texto (*.txt)|*.txt|Todos los archivos (*.*)|*.*"
        If (OpenFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            Dim FileName As String = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim SaveFileDialog1 As New SaveFileDialog
        SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        SaveFileDialog1.Filter = "Archivos de texto (*.txt)|*.txt|Todos los archivos (*.*)|*.*"

        If (SaveFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            Dim FileName As String = SaveFileDialog1.FileName
        End If
    End Sub

    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub MDIPrincipal_Activated(ByVal sender As Object, ByVal e As EventArgs)

    End Sub
    Private Sub MDIPrincipal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Centers the logo on the form's size: a width of 800 and a logo of 200 give Left = 400 -
        ' 100 = 300.
        Picturelogo.Left = (Me.Width / 2) - (Picturelogo.Width / 2)
        Picturelogo.Top = (Me.Height / 2) - (Picturelogo.Height / 2)

        ' Both panels share the point (128, 52), so only their Visible flags decide which one
        ' shows.
        Grpconsulta.Top = 52
        Grpconsulta.Left = 128
        grpPedido.Left = 128
        grpPedido.Top = 52
        ' ShowDialog blocks here, so Load finishes only after the splash closes.
        Splash1.ShowDialog()

    End Sub
    Private Sub BtnPedido_Click(sender As Object, e As EventArgs) Handles BtnPedido.Click
        ' Stores the active series number for this location in serieP. The query button repeats
        ' this lookup.
        serieP = ctrl.buscarDatostr("Select Serie_nro From Series Where serie_tpdoc_id=5 And serie_estado='Activo' and serie_loc_id=" & xloc_id)
        Grpconsulta.Visible = False
        grpPedido.Visible = True
    End Sub
    Private Sub txtTelefono_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTelefono.KeyDown
        ' The lookup runs only when Enter is pressed.
        If e.KeyCode = Keys.Enter Then
            Dim comando, telefono As String
            telefono = txtTelefono.Text
            'BUSCA TELEFONO DEL CLIENTE.
            comando = "Select cli_id,Cliente From V_Clientes Where telefono='" & Replace(telefono, "'", "''") & "'"
            Dim dt As New DataTable
            dt = ctrl.LlenarDT(comando)
            If dt.Rows.Count > 0 Then
                ' Only the first row is used if several clients share the phone. Column 0 is
                ' cli_id and column 1 is Cliente.
                lblcli_id.Text = dt(0)(0)
                lblcliente.Text = dt(0)(1)
                ' Val turns a non-numeric label into 0, so the query stays valid SQL.
                comando = "Select DireccionBusqueda From V_DireccionCli Where Estado='Activo' And dir_cli_id=" & Val(lblcli_id.Text)
                ctrl.LlenarCBO(cbodircli, comando)
                ' A client with no active address goes straight into the new-address handler,
                ' which receives this key event's arguments.
                If cbodircli.Items.Count > 0 Then cbodircli.SelectedIndex = 0 Else btnnuevaDir_Click(sender, e)
            Else
                'nuevo cliente
                lblcliente.Text = "Cliente Nuevo"
                cbodircli.Text = ""
                lblref.Text = ""
                lbldist.Text = ""
                Linkcomollegar.Text = ""
                Frmclientefact.txtTelf.Text = txtTelefono.Text
                ' Sends the typed phone to the client form and waits modally. Focus then returns
                ' to the phone box.
                Frmclientefact.ShowDialog()
                Frmclientefact.Dispose()
                txtTelefono.Focus()
            End If
            ' UCase makes the check ignore case, so "t1" also shows the free-text client name box.
            If UCase(txtTelefono.Text) = "T1" Then
                txtmcliente.Text = ""
                txtmcliente.Visible = True
                txtmcliente.Focus()
            Else
                txtmcliente.Text = ""
                txtmcliente.Visible = False
            End If
            ' The order id is reset to zeros on every Enter, whether or not the client was found.
            lbl_ped_id.Text = "000000"
        End If
    End Sub

    Private Sub btnConsulta_Click(sender As Object, e As EventArgs) Handles btnConsulta.Click
        serieP = ctrl.buscarDatostr("Select Serie_nro From Series Where serie_tpdoc_id=5 and serie_estado='Activo' and serie_loc_id=" & xloc_id)
        grpPedido.Visible = False
        Grpconsulta.Visible = True
        ' The date picker is set to today before VerPedidos runs.
        dtfecha.Value = Now.Date()
        VerPedidos("Pedido")
    End Sub
    Sub VerCatalogo(cad As String)
        LstVCatalogo.Items.Clear()
        ' The cad parameter is reused for the SQL text. Both the family and xlocal have quotes
        ' escaped, and "Order by 2" sorts by Nombre.
        cad = "Select cat_id,Nombre,Precio,Area,Descripcion,PrecioDescto from V_CatalogoPrecio Where Familia='" & Replace(cad, "'", "''") & "' And nombrelocal='" & Replace(xlocal, "'", "''") & "' Order by 2"
        Dim dt As New DataTable
        dt = ctrl.LlenarDT(cad)
        Dim Ls1 As New System.Windows.Forms.ListViewItem
        For x = 0 To dt.Rows.Count - 1
            With dt(x)
                ' Items.Add returns the new row. Its subitems follow the query's column order,
                ' Nombre through PrecioDescto.
                Ls1 = LstVCatalogo.Items.Add(.Item(0))
                Ls1.SubItems.Add(.Item(1))
                Ls1.SubItems.Add(.Item(2))
                Ls1.SubItems.Add(.Item(3))
                Ls1.SubItems.Add(.Item(4))
                Ls1.SubItems.Add(.Item(5))
            End With
        Next
    End Sub


End Class
