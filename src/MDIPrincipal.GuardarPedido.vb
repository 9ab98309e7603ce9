Imports System.Drawing.Printing
Partial Public Class MDIPrincipal

    ''' <summary>
    ''' Saves the order being edited: 0 in lbl_ped_id means a new order and any other number one
    ''' loaded by VerPedido_Click; the header is written first, then every detail row, then printing
    ''' is offered and the pending list reopens.
    ''' </summary>
    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Dim tipidoc, catalogoId As Integer
        Dim v_sdetalle As String
        Dim cantidad, precio As Double
        Dim ped_id As Long
        ped_id = Val(lbl_ped_id.Text)

        Dim mcliente, observa, Fcobro, estadoItem As String
        ' Free-text fields have single quotes doubled because they are placed inside SQL string
        ' literals below.
        mcliente = txtmcliente.Text.Replace("'", "''")
        observa = txtobserva.Text.Replace("'", "''")
        ' The phone box also classifies the order: text starting with "M" or "P" is Salon, exactly
        ' "T1" (any case), "333" or "555" is Para llevar, and a number such as "987654321" is
        ' Delivery Telf.
        If Microsoft.VisualBasic.Left(txtTelefono.Text, 1) = "M" Or Microsoft.VisualBasic.Left(txtTelefono.Text, 1) = "P" Then
            Fcobro = "Salon"
        ElseIf UCase(txtTelefono.Text) = "T1" Or UCase(txtTelefono.Text) = "333" Or UCase(txtTelefono.Text) = "555" Then
            Fcobro = "Para llevar"
        Else
            Fcobro = "Delivery Telf"
        End If
        Dim aplicadescto As Byte
        ' The checkbox at save time, not at add time, decides which form the detail rows take
        ' below.
        If chkDescto.Checked Then aplicadescto = 1 Else aplicadescto = 0

        Dim precioDescto, montoDescto As Double
        Dim valMsg
        ' A zero total only asks for confirmation, while a missing client or series stops the
        ' save.
        If Val(lbltotal.Text) = 0 Then
            valMsg = MsgBox("El monto de la comanda esta en cero desea continuar...?",
                            MsgBoxStyle.YesNo + MsgBoxStyle.Question, "P R E G U N T A")
            If valMsg = vbNo Then Exit Sub
        End If
        If Val(lblcli_id.Text) = 0 Then
            MsgBox("No hay Cliente activo", MsgBoxStyle.Critical, "E R R O R") : Exit Sub
        End If

        If modgen.serieP = "" Or modgen.serieP = "0" Then
            MsgBox("No hay Serie disponible para su local ", MsgBoxStyle.Critical, "E R R O R") : Exit Sub
        End If
        ' dir_id is the number before the first "|" in the address combo, the same text format
        ' VerPedido_Click builds; text without a leading number gives 0.
        Dim dirV() As String = cbodircli.Text.Split("|"c)
        Dim dir_id As Integer = Val(dirV(0))
        tipidoc = 5 '"NOTA DE VENTA"

        ' With neither option checked the payment falls back to Efectivo.
        If optefectivo.Checked = True Then
            Fpago = "Efectivo"
        ElseIf opttarjeta.Checked = True Then
            Fpago = "Tarjeta"
        Else
            Fpago = "Efectivo"
        End If
        ' The payment id is looked up by name, and Fpago can only be one of the two fixed names
        ' set above.
        Dim formapag_ref As Byte = ctrl.buscarDato("Select fpago_id From FormaPago Where fpago_nombre='" & Fpago & "'")
        Dim cli_id As Integer = Val(lblcli_id.Text)
        Dim pagacon As String = txtPagacon.Text.Replace("'", "''")
        Dim comoLlego As String = "0"

        ' A new order goes through spPedidos_insert with positional arguments; ped_id takes the
        ' value actualizaDato2 returns, and the label shows it padded to six digits, so 42 becomes
        ' "000042".
        If ped_id = 0 Then
            v_sdetalle = (cli_id & "," & dir_id & "," & modgen.xloc_id & "," & modgen.xus_id & "," & tipidoc & ",'" &
                          comoLlego & "','" & modgen.serieP & "'," & formapag_ref & ",'" & pagacon & "','" & Fcobro & "','" & mcliente & "','" & observa & "'," & aplicadescto)
            ped_id = ctrl.actualizaDato2("spPedidos_insert " & v_sdetalle)
            lbl_ped_id.Text = Microsoft.VisualBasic.Right("000000" & ped_id, 6)
        Else
            ' An update sends a shorter argument list and then deletes all the order's detail
            ' rows, so the loop below rewrites the full list; the delete must run before that
            ' loop.
            v_sdetalle = (ped_id & "," & cli_id & "," & dir_id & "," & modgen.xus_id & "," & tipidoc & ",'" & comoLlego &
                         "'," & formapag_ref & ",'" & pagacon & "','" & observa & "'," & aplicadescto)
            ctrl.actualizaDato("spPedidos_update " & v_sdetalle)
            ctrl.actualizaDato("delete DTPEDIDOS Where dtp_ped_id=" & ped_id)
        End If
        ' The document and order numbers are read back from pedidos on both paths, and codVenta
        ' shows the document number padded to eight digits, so 123 becomes "00000123".
        NroDoc = ctrl.buscarDatostr("select ped_nrodoc from pedidos where ped_id=" & ped_id)
        NroOrden = ctrl.buscarDatostr("select Ped_meza from pedidos where ped_id=" & ped_id)
        codVenta.Text = Microsoft.VisualBasic.Right("00000000" & NroDoc, 8)

        ' Every row is written, whether added now as "Nuevo" or loaded by VerPedido_Click;
        ' subitems 2, 3, 6 and 8 follow the layout both of those build.
        For Each olVitem As ListViewItem In lstVdetalle.Items
            catalogoId = Val(olVitem.Text)
            cantidad = Val(olVitem.SubItems(2).Text) 'Cantidad
            precio = Val(olVitem.SubItems(3).Text)
            estadoItem = olVitem.SubItems(6).Text.Replace("'", "''")
            precioDescto = Val(olVitem.SubItems(8).Text)

            ' For example, a list price of 25.00 and a discount price of 20.00 give a discount of
            ' 5.00 per unit.
            montoDescto = precio - precioDescto
            If aplicadescto = 0 Then
                ' Str always writes "." as the decimal separator, so amounts stay valid SQL
                ' numerals whatever the regional settings; it adds a leading space, as in " 12.5".
                v_sdetalle = (ped_id & "," & catalogoId & "," & Str(cantidad) & "," & Str(precio) & ",'" & estadoItem & "'")
            Else
                v_sdetalle = (ped_id & "," & catalogoId & "," & Str(cantidad) & "," & Str(precio) & ",'" & estadoItem & "'," & Str(precioDescto) & "," & Str(montoDescto))
            End If
            ctrl.actualizaDato("spDTPedidos_insert " & v_sdetalle)
        Next
        valMsg = MsgBox("Desea Imprimir el Documento?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Aviso de Sistema")
        If valMsg = vbYes Then
            ' Both print routines run only on Yes; the order is already saved either way.
            imprimirPedido()
            imprimirAreProd()
        End If
        ' The pending list is refreshed so a new order shows at once, and the consultation panel
        ' replaces the edit panel.
        VerPedidos("Pedido")
        grpPedido.Visible = False
        Grpconsulta.Visible = True
    End Sub

    Private Sub opttarjeta_CheckedChanged(sender As Object, e As EventArgs) Handles opttarjeta.CheckedChanged
        ' Choosing a payment option overwrites txtPagacon; VerPedido_Click sets the option first
        ' and the stored value afterwards, so the loaded value is kept.
        txtPagacon.Text = "Visa"
    End Sub

    Private Sub btnPendiente_Click(sender As Object, e As EventArgs) Handles btnPendiente.Click
        VerPedidos("Pedido")
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        Grpconsulta.Visible = False
    End Sub

    Private Sub optefectivo_CheckedChanged(sender As Object, e As EventArgs) Handles optefectivo.CheckedChanged
        txtPagacon.Text = "Efectivo"
    End Sub

    ''' <summary>
    ''' Loads a listed order back into the edit panel, but only while its state is still Pedido; any
    ''' failure, including no selected row, ends in the Catch message.
    ''' </summary>
    Private Sub VerPedido_Click(sender As Object, e As EventArgs) Handles VerPedido.Click
        Dim v_squery As String
        Dim ped_id As Long
        Dim ldatos As New DataTable
        Dim subtotal, igv As Double
        Dim Estado As String
        Dim descuento As Boolean
        Try
            ped_id = Val(lstvPedidos.SelectedItems(0).Text)

            Estado = ctrl.buscarDatostr("Select ped_estadoV From Pedidos Where ped_id=" & ped_id)
            If UCase(Estado) <> "PEDIDO" Then
                MsgBox("El Pedido ya fue atendido no se puede Editar", MsgBoxStyle.Critical, "E R R O R") : Exit Sub
            End If

            ' The column positions used below depend on this select list; column 4 joins dir_id
            ' and the address with "| " so btnGuardar can parse the id back out of cbodircli.
            v_squery = "Select ped_id,Telefono,Fecha,Cliente,cast(dir_id as Varchar) + '| ' + Direccion,Referencia,Comollegar,TpDocumento,DocSunat,Serie,Nrodoc,Estadov,EstadoP,Monto,FormaPago,PagaCon,cli_id,Distrito,Mcliente,Aplicadescto,NroOrden From V_Pedidos"
            v_squery = v_squery & " Where ped_id=" & ped_id
            ldatos = ctrl.LlenarDT(v_squery)

            If ldatos.Rows.Count > 0 Then
                lbl_ped_id.Text = Microsoft.VisualBasic.Right("000000" & Trim(Str(ped_id)), 6)
                txtTelefono.Text = ldatos(0)(1)
                lblcliente.Text = ldatos(0)(3)
                lblcli_id.Text = ldatos(0)(16)
                lbldist.Text = "Distrito : " & ldatos(0)(17)
                txtmcliente.Text = ldatos(0)(18)
                cbodircli.Text = ldatos(0)(4)
                lblref.Text = "Ref : " & ldatos(0)(5)
                Linkcomollegar.Text = ldatos(0)(6)

                If UCase(ldatos(0)(14)) = "EFECTIVO" Then
                    optefectivo.Checked = True
                Else
                    opttarjeta.Checked = True
                End If
                txtPagacon.Text = ldatos(0)(15)
                descuento = CBool(ldatos(0)(19))
                NroOrden = ldatos(0)(20)

                codVenta.Text = Microsoft.VisualBasic.Right("00000000" & ldatos(0)(10), 8)

                lstVdetalle.Items.Clear()

                Dim ldatos2 As New DataTable

                ' With the discount applied the stored Preciodescto is loaded, otherwise
                ' PosibleDescto; either lands in subitem 8, which btnQuitaritem and btnGuardar
                ' read as the discount price.
                If descuento = True Then
                    v_squery = ("Select cat_id,Producto,Cant,Precio,Importe,Area,Estado,Descripcion,Preciodescto from V_DTPedidos Where ped_id=" & ped_id)
                Else
                    v_squery = ("Select cat_id,Producto,Cant,Precio,Importe,Area,Estado,Descripcion,PosibleDescto from V_DTPedidos Where ped_id=" & ped_id)
                End If
                ldatos2 = ctrl.LlenarDT(v_squery)

                If ldatos.Rows.Count > 0 Then
                    Dim xbr As Integer
                    xbr = ldatos2.Rows.Count
                    Dim olsvProd As New ListViewItem
                    For r As Integer = 0 To xbr - 1
                        olsvProd = lstVdetalle.Items.Add(ldatos2(r)(0))
                        olsvProd.SubItems.Add(ldatos2(r)(1))
                        olsvProd.SubItems.Add(ldatos2(r)(2))
                        olsvProd.SubItems.Add(ldatos2(r)(3))
                        olsvProd.SubItems.Add(ldatos2(r)(4))
                        olsvProd.SubItems.Add(ldatos2(r)(5))
                        olsvProd.SubItems.Add(ldatos2(r)(6))
                        olsvProd.SubItems.Add(ldatos2(r)(7))
                        olsvProd.SubItems.Add(ldatos2(r)(8))
                    Next
                End If
                ' totalPedido is reset from the stored amounts so later add and remove adjust from
                ' this figure; subtotal and tax use the same 1.105 split as btnagregar.
                v_squery = "Select sum(Importe) from V_DTPedidos Where ped_id=" & ped_id
                totalPedido = ctrl.buscarDato(v_squery)
                subtotal = Math.Round(totalPedido / 1.105, 2)
                igv = Math.Round((subtotal * 0.105), 2)
                lbltotal.Text = totalPedido
                lblsubtotal.Text = subtotal
                lblIgv.Text = igv
                ' The checkbox is restored to the saved state, which btnQuitaritem uses to
                ' recompute a removed row's amount.
                If descuento = True Then
                    chkDescto.Checked = True
                Else
                    chkDescto.Checked = False
                End If

                grpPedido.Visible = True
                Grpconsulta.Visible = False
            End If

        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the options dialog for the double-clicked order, filling it from the list's subitems
    ''' in VerPedidos' column order, where 1 is the Pedido column and 8 is EstadoV.
    ''' </summary>
    Private Sub lstvPedidos_DoubleClick(sender As Object, e As EventArgs) Handles lstvPedidos.DoubleClick

        Dim xped_id As String = lstvPedidos.SelectedItems(0).Text
        Dim xNroOrden As String = lstvPedidos.SelectedItems(0).SubItems(1).Text
        Dim xNombres As String = lstvPedidos.SelectedItems(0).SubItems(2).Text
        Dim xmonto As String = lstvPedidos.SelectedItems(0).SubItems(5).Text
        Dim xEstado As String = lstvPedidos.SelectedItems(0).SubItems(8).Text
        Dim xDireccion As String = lstvPedidos.SelectedItems(0).SubItems(3).Text
        Dim xReferencia As String = lstvPedidos.SelectedItems(0).SubItems(4).Text
        Dim xPagacon As String = lstvPedidos.SelectedItems(0).SubItems(7).Text
        FrmopcionesPedido.lbl_ped_id.Text = xped_id
        FrmopcionesPedido.lblOrden.Text = xNroOrden
        FrmopcionesPedido.lblcliente.Text = xNombres
        FrmopcionesPedido.lblmonto.Text = xmonto
        FrmopcionesPedido.lbltotal.Text = xmonto  'Monto a cobro
        FrmopcionesPedido.lbltotalcob.Text = xmonto 'Monto Total a cobro
        FrmopcionesPedido.lbltotal.Text = "Monto S/.: " & xmonto
        FrmopcionesPedido.lbldir.Text = "Direc: " & xDireccion
        FrmopcionesPedido.lblref.Text = "Ref : " & xReferencia
        FrmopcionesPedido.lblpagacon.Text = "Paga con: " & xPagacon

        ' The phone is fetched separately because the pending list does not carry it.
        FrmopcionesPedido.lblTelefono.Text = ctrl.buscarDatostr("Select Telefono From V_Pedidos Where ped_id=" & xped_id)


        ' Pedido keeps the dialog's default tab; Enviado and Entregado open tab 1, filling the
        ' delivery employee for Enviado and disabling dispatch for Entregado; other states change
        ' nothing.
        Select Case (UCase(xEstado))
            Case "PEDIDO"
            Case "ENVIADO"
                FrmopcionesPedido.TabControl1.SelectedIndex = 1
                FrmopcionesPedido.cboempleado.Text = ctrl.buscarDatostr("Select Delivery From V_Pedidos Where Ped_id=" & xped_id)
            Case "ENTREGADO"
                FrmopcionesPedido.TabControl1.SelectedIndex = 1
                FrmopcionesPedido.btndespacho.Enabled = False
        End Select

        FrmopcionesPedido.ShowDialog()
        ' Disposing the default instance makes the next double-click open a fresh dialog.
        FrmopcionesPedido.Dispose()
    End Sub

    Private Sub lstvPedidos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstvPedidos.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Prints to the default printer, since no printer is set here; print_PrintPage draws the
    ''' content.
    ''' </summary>
    Private Sub imprimirPedido()
        Dim printDocument1 As New PrintDocument()
        AddHandler printDocument1.PrintPage, AddressOf Me.print_PrintPage
        printDocument1.Print()
    End Sub
End Class
