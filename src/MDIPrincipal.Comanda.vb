' Handles order entry on the main form: VerPedidos lists the day's orders for the local in
' lstvPedidos, the category buttons pass a category name to VerCatalogo, and choosing a catalogue
' item shows its price and description. A quantity typed or built with the digit buttons enables
' btnagregar, which appends a line to lstVdetalle and adds its amount to the shared running total
' totalPedido. btnQuitaritem subtracts a line back out, and btnNuevo resets totalPedido and every
' label to zero. Subtotal and IGV are always recomputed from totalPedido rather than kept as
' running sums.
Partial Public Class MDIPrincipal

    ''' <summary>
    ''' The argument picks the filter column: "CANCELADO" in any letter case filters on EstadoP, and
    ''' any other value filters on EstadoV. The list is cleared first so repeated calls replace rows
    ''' instead of piling them up.
    ''' </summary>
    Public Sub VerPedidos(ByVal estadoEnvio As String)

        lstvPedidos.Items.Clear()
        Dim reader As New DataTable

        ' The business day runs from 01:00:00 on the picked date to 00:59:59 on the next, so an
        ' order at 00:30 the following morning still counts for the picked date.
        Dim d1 As String = Format(dtfecha.Value, "yyyyMMdd")
        Dim d2 As String = Format(dtfecha.Value.AddDays(1), "yyyyMMdd")

        Dim sql As String

        ' Single quotes in xlocal and the state are doubled before concatenation so they stay
        ' inside the SQL string literals.
        If UCase(estadoEnvio) = "CANCELADO" Then
            sql = "Select ped_id ,Left(Serie,2) + '-' + cast(Nrodoc as Varchar) as Pedido,Cliente,Direccion,Referencia,Monto,HoraP ,PagaCon,Estadov,EstadoP,Aplicadescto,NroOrden " & " from V_Pedidos"
            sql = sql & " Where Nlocal='" & Replace(xlocal, "'", "''") & "' And  Fecha>='" & d1 & " 01:00:00' And Fecha<='" & d2 & " 00:59:59' And  EstadoP='" & Replace(estadoEnvio, "'", "''") & "'"
        Else
            sql = "Select ped_id ,Left(Serie,2) + '-' + cast(Nrodoc as Varchar)as Pedido,Cliente,Direccion,Referencia,Monto,HoraP ,PagaCon,Estadov,EstadoP,Aplicadescto,NroOrden " & " from V_Pedidos"
            sql = sql & " Where Nlocal='" & Replace(xlocal, "'", "''") & "' And Fecha>='" & d1 & " 01:00:00' And Fecha<='" & d2 & " 00:59:59' And  EstadoV='" & Replace(estadoEnvio, "'", "''") & "'"

        End If

        ' Columns come back in SELECT order; ped_id becomes the item text and columns 1 to 10
        ' become subitems, so NroOrden at index 11 is not shown.
        reader = ctrl.LlenarDT(sql)
        If reader.Rows.Count > 0 Then
            Dim nreg As Integer = reader.Rows.Count
            ' This item is replaced on each pass by the one that Items.Add returns.
            Dim listaItem As ListViewItem = New ListViewItem
            For i As Integer = 0 To nreg - 1

                listaItem = lstvPedidos.Items.Add(reader(i)(0))
                listaItem.SubItems.Add(reader(i)(1))
                listaItem.SubItems.Add(reader(i)(2))
                listaItem.SubItems.Add(reader(i)(3))
                listaItem.SubItems.Add(reader(i)(4))
                listaItem.SubItems.Add(reader(i)(5))
                listaItem.SubItems.Add(reader(i)(6))
                listaItem.SubItems.Add(reader(i)(7))
                listaItem.SubItems.Add(reader(i)(8))
                listaItem.SubItems.Add(reader(i)(9))
                listaItem.SubItems.Add(reader(i)(10))


            Next
        End If
    End Sub

    Private Sub btnofertas_Click(sender As Object, e As EventArgs) Handles btnofertas.Click
        VerCatalogo("Ofertas")
    End Sub

    Private Sub btnbebidas_Click(sender As Object, e As EventArgs) Handles btnbebidas.Click
        VerCatalogo("Bebidas")
    End Sub

    Private Sub btncarta_Click(sender As Object, e As EventArgs) Handles btncarta.Click
        VerCatalogo("Carta")
    End Sub

    Private Sub btnparrilla_Click(sender As Object, e As EventArgs) Handles btnparrilla.Click
        VerCatalogo("Parrillas")
    End Sub

    Private Sub btnotros_Click(sender As Object, e As EventArgs) Handles btnotros.Click
        VerCatalogo("Otros")
    End Sub

    Private Sub StatusStrip_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles StatusStrip.ItemClicked

    End Sub

    Private Sub LstVCatalogo_KeyDown(sender As Object, e As KeyEventArgs) Handles LstVCatalogo.KeyDown
        ' Enter moves focus to the quantity box; Enter there then adds the line through
        ' txtCant_KeyDown, giving a keyboard-only flow.
        If e.KeyCode = Keys.Enter Then
            txtCant.Focus()
        End If

    End Sub

    Private Sub LstVCatalogo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LstVCatalogo.SelectedIndexChanged
        Try


            ' The catalogue subitems are: 1 name, 2 price, 3 area, 4 description and 5 discount
            ' price.
            lblPrecio.Text = LstVCatalogo.SelectedItems.Item(0).SubItems.Item(2).Text
            ' SelectedIndexChanged also fires when the selection is cleared, and Item(0) then
            ' throws; the empty Catch leaves the labels as they were.
            lblproducto.Text = LstVCatalogo.SelectedItems.Item(0).SubItems.Item(4).Text

            Dim producto As String

            producto = UCase(LstVCatalogo.SelectedItems.Item(0).SubItems.Item(1).Text)
            ' Only the product named AJUSTE_PRECIO shows txtPrecioTemp, emptied; btnagregar_Click
            ' still takes the price from lblPrecio.
            If producto = "AJUSTE_PRECIO" Then
                txtPrecioTemp.Visible = True
                txtPrecioTemp.Text = ""
            Else
                txtPrecioTemp.Visible = False

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnagregar_Click(sender As Object, e As EventArgs) Handles btnagregar.Click
        Dim catalogoId As Integer
        Dim imp As Double
        Dim cantidad As Integer
        Dim subtotal As Double
        Dim igv As Double
        Dim producto As String
        Dim area As String
        Dim descripcion As String
        Dim precio As Double
        Dim descto As Double

        ' Val returns 0 for empty or non-numeric text, so those entries are rejected here.
        cantidad = Val(txtCant.Text)
        If cantidad = 0 Then
            MsgBox("No indico la cantidad Verificar para continuar", vbCritical, "E R R O R")


            Exit Sub
        Else

        End If

        Try


            Dim itmX As ListViewItem = New ListViewItem

            catalogoId = Val(LstVCatalogo.SelectedItems.Item(0).Text)
            producto = LstVCatalogo.SelectedItems.Item(0).SubItems.Item(1).Text
            precio = Val(lblPrecio.Text)
            area = LstVCatalogo.SelectedItems.Item(0).SubItems.Item(3).Text

            ' CDbl throws on empty or non-numeric discount text; the Catch below shows the message
            ' and no line is added.
            descto = CDbl(LstVCatalogo.SelectedItems.Item(0).SubItems.Item(5).Text)

            ' chkDescto picks the discount price over the list price. Example: price 12.50,
            ' discount price 10, quantity 3 gives 37.50 unchecked or 30.00 checked.
            If chkDescto.Checked Then
                imp = Math.Round(descto * cantidad, 2)
            Else
                imp = Math.Round(precio * cantidad, 2)
            End If


            descripcion = Trim(LstVCatalogo.SelectedItems.Item(0).SubItems.Item(4).Text)

            ' btnQuitaritem reads subitems 2, 3 and 8 by position, so keep this order: id, name,
            ' quantity, price, amount, area, state, description, discount price.
            itmX = lstVdetalle.Items.Add(catalogoId)
            itmX.SubItems.Add(producto)
            itmX.SubItems.Add(cantidad)
            itmX.SubItems.Add(precio)
            itmX.SubItems.Add(imp)
            itmX.SubItems.Add(area)
            itmX.SubItems.Add("Nuevo")
            itmX.SubItems.Add(descripcion)
            itmX.SubItems.Add(descto)


            ' Prices are treated as including a 10.5% tax: total 37.50 gives subtotal 37.50 /
            ' 1.105 = 33.94 and IGV 33.94 * 0.105 = 3.56. Each value is rounded on its own, so
            ' subtotal plus IGV can be a cent off the total.
            totalPedido = Math.Round(totalPedido + imp, 2)
            subtotal = Math.Round(totalPedido / 1.105, 2)
            igv = Math.Round(subtotal * 0.105, 2)

            lbltotal.Text = totalPedido
            lblsubtotal.Text = subtotal
            lblIgv.Text = igv
            txtCant.Text = ""
            lblPrecio.Text = ""
            lblproducto.Text = ""
            ' Clearing txtCant also fires txtCant_TextChanged, which disables the button again.
            btnagregar.Enabled = False
            txtPrecioTemp.Text = ""
            txtPrecioTemp.Visible = False

        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' The same handler serves txtCant and txtPrecioTemp; it calls the click handler directly, so
    ''' the zero-quantity check there runs even while the button is disabled.
    ''' </summary>
    Private Sub txtCant_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCant.KeyDown, txtPrecioTemp.KeyDown
        If e.KeyCode = Keys.Enter Then

            btnagregar_Click(sender, e)
        End If

    End Sub

    Private Sub txtCant_TextChanged(sender As Object, e As EventArgs) Handles txtCant.TextChanged
        ' Enables the button on the same Val rule that btnagregar_Click uses to reject a quantity.
        If Val(txtCant.Text) = 0 Then
            btnagregar.Enabled = False
        Else
            btnagregar.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Each digit button appends to the text; leading zeros are harmless because Val ignores them.
    ''' </summary>
    Private Sub btn0_Click(sender As Object, e As EventArgs) Handles btn0.Click
        txtCant.Text = txtCant.Text & "0"
    End Sub

    Private Sub btn1_Click(sender As Object, e As EventArgs) Handles btn1.Click
        txtCant.Text = txtCant.Text & "1"
    End Sub

    Private Sub btn2_Click(sender As Object, e As EventArgs) Handles btn2.Click
        txtCant.Text = txtCant.Text & "2"
    End Sub

    Private Sub btn3_Click(sender As Object, e As EventArgs) Handles btn3.Click
        txtCant.Text = txtCant.Text & "3"
    End Sub

    Private Sub btn4_Click(sender As Object, e As EventArgs) Handles btn4.Click
        txtCant.Text = txtCant.Text & "4"
    End Sub

    Private Sub btn5_Click(sender As Object, e As EventArgs) Handles btn5.Click
        txtCant.Text = txtCant.Text & "5"
    End Sub

    Private Sub btn6_Click(sender As Object, e As EventArgs) Handles btn6.Click
        txtCant.Text = txtCant.Text & "6"
    End Sub

    Private Sub btn7_Click(sender As Object, e As EventArgs) Handles btn7.Click
        txtCant.Text = txtCant.Text & "7"
    End Sub

    Private Sub bnt8_Click(sender As Object, e As EventArgs) Handles bnt8.Click
        txtCant.Text = txtCant.Text & "8"
    End Sub

    Private Sub btn9_Click(sender As Object, e As EventArgs) Handles btn9.Click
        txtCant.Text = txtCant.Text & "9"
    End Sub

    Private Sub cbodircli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbodircli.SelectedIndexChanged

        ' The combo text is expected as "id|..."; the part before the first pipe goes through Val,
        ' so a non-numeric id becomes 0 and only digits reach the SQL.
        If cbodircli.Text <> "" Then
            Dim direccCliente As String
            Dim sql As String
            Dim atDir() As String
            Dim dir_id As Integer
            Dim reader As New DataTable

            direccCliente = cbodircli.Text
            atDir = Split(direccCliente, "|")
            dir_id = Val(atDir(0))


            sql = "Select Referencia,distrito,comollegar From V_DireccionCli Where dir_id=" & dir_id

            reader = ctrl.LlenarDT(sql)
            If reader.Rows.Count > 0 Then
                lblref.Text = "Refer : " + reader(0)(0)
                lbldist.Text = "Dist: " + reader(0)(1)
                Linkcomollegar.Text = "" + reader(0)(2)
            Else
                cbodircli.Text = ""
                lblref.Text = ""
                lbldist.Text = ""
                Linkcomollegar.Text = ""

            End If
        Else

        End If

    End Sub

    Private Sub btnnuevoCli_Click(sender As Object, e As EventArgs) Handles btnnuevoCli.Click
        ' ShowDialog blocks until the form closes, and Dispose then makes the next use of the
        ' default instance build a fresh form.
        Frmclientefact.ShowDialog()
        Frmclientefact.Dispose()


    End Sub

    Private Sub btnnuevaDir_Click(sender As Object, e As EventArgs) Handles btnnuevaDir.Click

        Dim sql As String

        ' The client is handed to the dialog before it opens. Afterwards the combo is reloaded
        ' with that client's active addresses so a newly added one appears.
        FrmNuevaDir.lblCliente.Text = lblcliente.Text
        FrmNuevaDir.lblcli_id.Text = lblcli_id.Text

        FrmNuevaDir.ShowDialog()
        FrmNuevaDir.Dispose()

        sql = "Select DireccionBusqueda From V_DireccionCli " &
            "Where Estado='Activo' And dir_cli_id=" & Val(lblcli_id.Text)

        ctrl.LlenarCBO(cbodircli, sql)
    End Sub

    ''' <summary>
    ''' Resets the order: totalPedido is zeroed together with the labels, so the next
    ''' btnagregar_Click starts from zero, and NroOrden is cleared too.
    ''' </summary>
    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click

        lstVdetalle.Items.Clear()
        LstVCatalogo.Items.Clear()
        lbl_ped_id.Text = "0000000"
        lblcli_id.Text = 0
        cbodircli.Text = ""
        lblref.Text = ""
        txtobserva.Text = ""
        lbldist.Text = ""
        Linkcomollegar.Text = ""
        txtTelefono.Text = ""
        lblproducto.Text = ""
        lblsubtotal.Text = 0
        lblIgv.Text = 0
        lbltotal.Text = 0
        totalPedido = 0
        txtmcliente.Text = ""
        txtmcliente.Visible = False

        txtTelefono.Focus()
        chkDescto.Checked = False
        NroOrden = 0

    End Sub

    ''' <summary>
    ''' The line amount is recomputed from quantity and price using the current state of chkDescto,
    ''' not read from the amount subitem. It matches what was added only if the checkbox is
    ''' unchanged since the line went in.
    ''' </summary>
    Private Sub btnQuitaritem_Click(sender As Object, e As EventArgs) Handles btnQuitaritem.Click
        Dim cant As Integer

        Dim total As Double
        Dim subtotal As Double
        Dim igv As Double
        Dim descto As Double
        Dim precio As Double

        Try

            cant = lstVdetalle.SelectedItems.Item(0).SubItems.Item(2).Text
            precio = CDbl(lstVdetalle.SelectedItems.Item(0).SubItems.Item(3).Text)
            descto = CDbl(lstVdetalle.SelectedItems.Item(0).SubItems.Item(8).Text)

            If (chkDescto.Checked = False) Then
                total = Math.Round(precio * cant, 2)
            Else
                total = Math.Round(descto * cant, 2)
            End If


            ' Uses the same 1.105 split as btnagregar_Click so the labels stay consistent after a
            ' removal.
            totalPedido = Math.Round(totalPedido - total, 2)
            subtotal = Math.Round(totalPedido / 1.105, 2)
            igv = Math.Round(subtotal * 0.105, 2)

            lbltotal.Text = totalPedido
            lblsubtotal.Text = subtotal
            lblIgv.Text = igv

            ' The row is removed only after the totals are updated; with nothing selected Item(0)
            ' throws and the empty Catch leaves totals and rows unchanged.
            lstVdetalle.SelectedItems.Item(0).Remove()
        Catch ex As Exception

        End Try

    End Sub


End Class
