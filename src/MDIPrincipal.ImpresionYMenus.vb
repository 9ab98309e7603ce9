' Prints order tickets and routes the main form's buttons and menu items to other screens and
' actions. print_PrintPage draws the full customer ticket and print_PrintPage2 draws the
' production-area tickets; both read the order lines from lstVdetalle and the header fields from
' form controls. imprimirAreProd tells print_PrintPage2 which area to print through
' LblImpresora.Text, so that label must be set before each Print call, and it is reset afterwards.
' Cancelling an order takes two steps: btnAnularpedido_Click checks the order state and stores its
' id in lblnropedido, then btnguardaranulacion_Click calls the delete procedure with that id.
' chkDescto switches totals and ticket prices between the regular and discounted price columns.
Imports System.Net.Mail
Imports System.Runtime.Remoting
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports SellaTec.clsBd
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Drawing.Printing


Partial Public Class MDIPrincipal

    ''' <summary>
    ''' Sends up to two production tickets for the order in lbl_ped_id. The first goes to IMPCOCINA
    ''' when the order has kitchen rows; the second goes to a printer whose name contains IMPHORNO
    ''' when the order has any row at all. Both prints share one PrintDocument and one handler, so
    ''' only LblImpresora.Text at the moment Print runs tells print_PrintPage2 which lines to draw.
    ''' A failed kitchen print is not caught here, while a failed HORNO print shows a message box.
    ''' </summary>
    Private Sub imprimirAreProd()
        Dim nregs As String

        ' Val reads the leading numeric part of the label; an empty label gives 0, which is then
        ' used as the order id in both queries.
        Dim nroPed As Long = Val(lbl_ped_id.Text)

        Dim print As New PrintDocument

        AddHandler print.PrintPage, AddressOf print_PrintPage2


        nregs = ctrl.buscarDato("Select isnull(COUNT(*),0) as Regs from V_DTPedidos  Where ped_id =" & nroPed & " And (Area='COCINA' oR aREA='HORNO+COCINA')")

        ' nregs holds the count as a String and is compared to 0 as a number. The kitchen ticket
        ' goes out only when the order has at least one COCINA or HORNO+COCINA row.
        If nregs > 0 Then
            ' The kitchen ticket goes to a printer with this exact name, unlike the substring
            ' lookup used for HORNO below.
            print.PrinterSettings.PrinterName = "IMPCOCINA"
            LblImpresora.Text = "COCINA"
            print.Print()
        End If

        ' This second count has no area filter, so an order with only kitchen rows still gets a
        ' HORNO ticket, and print_PrintPage2 then draws every NUEVO line, not only HORNO ones.
        nregs = ctrl.buscarDato("Select isnull(COUNT(*),0) as Regs from V_DTPedidos  Where ped_id =" & nroPed)

        If nregs > 0 Then

            Try
                Dim impresoraNombre As String = "IMPHORNO"
                ' Case-insensitive substring match against installed printer names; the matched
                ' name is used. When nothing matches, the system default printer gets the HORNO
                ' ticket.
                Dim encontrada As String = PrinterSettings.InstalledPrinters.Cast(Of String).FirstOrDefault(Function(x) x.ToLower().Contains(impresoraNombre.ToLower()))

                If encontrada IsNot Nothing Then
                    print.PrinterSettings.PrinterName = encontrada
                    LblImpresora.Text = "HORNO"
                Else
                    ' A new PrinterSettings starts out pointing at the system default printer, so
                    ' its name is copied into the document's settings.
                    print.PrinterSettings.PrinterName = New PrinterSettings().PrinterName ' Impresora predeterminada
                    LblImpresora.Text = "HORNO"
                End If

                print.Print()

            Catch ex As Exception
                MessageBox.Show("Error al imprimir: " & ex.Message)
            End Try

        End If

        ' Restores the idle text after both prints have been sent; it also runs when the kitchen
        ' ticket was skipped.
        LblImpresora.Text = "Area de Producción"

    End Sub

    ''' <summary>
    ''' Draws a one-page production ticket with no total: a header with the area and order number,
    ''' the order lines in state NUEVO, then the note from txtobserva. For COCINA only lines whose
    ''' subitem 5 is COCINA or HORNO+COCINA appear; for any other label value every NUEVO line
    ''' appears.
    ''' </summary>
    Sub print_PrintPage2(ByVal sender As Object, ByVal e As PrintPageEventArgs)


        Dim x As Single = 0
        Dim y As Single = 0


        Dim Font8Normal As New Font("Arial", 8, FontStyle.Regular)
        Dim Font9Negri As New Font("Arial", 9, FontStyle.Bold)
        Dim sFont As New Font("Arial", 8, FontStyle.Regular)
        ' Bajo Mono, el texto dentro de un rectángulo solo se imprime sin recorte.
        Dim sinRecorte As New StringFormat(StringFormatFlags.NoClip)


        e.PageSettings.Margins.Left = 0 ' MARGEN IZQUIERDO EN CERO
        e.PageSettings.Margins.Top = 0 ' MARGEN SUPERIOR EN CERO
        e.PageSettings.Margins.Bottom = 2 ' MARGEN INFERIOR



        Dim fuente2 As New Font("Arial", 12, FontStyle.Bold)
        e.Graphics.DrawString(LblImpresora.Text & "--> ", Font9Negri, Brushes.Black, x + 20, y)
        e.Graphics.DrawString(NroOrden, fuente2, Brushes.Black, x + 100, y)
        y += 4

        e.Graphics.DrawString("Nº PEDIDO :" & serieP & "|" & codVenta.Text, Font8Normal, Brushes.Black, x + 10, y + 40)

        e.Graphics.DrawString("CLIENTE : " & UCase(lblcliente.Text), Font9Negri, Brushes.Black, x + 20, y + 60)

        e.Graphics.DrawString("FECHA : " & Format(Date.Now(), "dd/MM/yyyy") & "                 HORA : " & Format(Date.Now(), " HH:mm:ss"), Font8Normal, Brushes.Black, x, y + 70)

        ' Vertical layout traced: the header sits at y 0, y becomes 4, then 104 here. The dashed
        ' and heading rows land at 104, 119 and 126, and the first detail row at 139.
        y += 100

        e.Graphics.DrawString("--------------------------------------------------------------------", Font8Normal, Brushes.Black, x, y)
        e.Graphics.DrawString("CANT.                  ARTICULO                          PREC.      ", Font8Normal, Brushes.Black, x, y + 15)

        e.Graphics.DrawString("--------------------------------------------------------------------", Font8Normal, Brushes.Black, x, y + 22)
        y += 35


        Dim n0 As Integer

        If LblImpresora.Text = "COCINA" Then
            'Imprime detalles

            For Each items As ListViewItem In lstVdetalle.Items

                ' Subitems 6 and 5 are compared upper-cased, so lines not in NUEVO or from another
                ' area are skipped without taking vertical space.
                If UCase(items.SubItems(6).Text) = "NUEVO" And (UCase(items.SubItems(5).Text) = UCase(LblImpresora.Text) Or UCase(items.SubItems(5).Text) = "HORNO+COCINA") Then

                    e.Graphics.DrawString(Format(Val(items.SubItems(2).Text), "##,##0.0"), Font9Negri, Brushes.Black, x, y)

                    ' Article text is cut to 24 characters so it stays left of the price column at
                    ' x+250.
                    e.Graphics.DrawString(Microsoft.VisualBasic.Left(items.SubItems(1).Text, 24), Font9Negri, Brushes.Black, x + 20, y)

                    ' A checked chkDescto takes the price from subitem 8, otherwise from subitem
                    ' 3, the same columns chkDescto_CheckedChanged totals.
                    If chkDescto.Checked Then
                        e.Graphics.DrawString(Format(Val(items.SubItems(8).Text), "##,##0.00"), Font9Negri, Brushes.Black, x + 250, y)
                    Else
                        e.Graphics.DrawString(Format(Val(items.SubItems(3).Text), "##,##0.00"), Font9Negri, Brushes.Black, x + 250, y)
                    End If

                    ' The note is drawn in a 285 by 40 box below the line, where long notes wrap;
                    ' the height step below reserves room for them.
                    e.Graphics.DrawString("(" & items.SubItems(7).Text & ")", sFont, Brushes.Black, New RectangleF(x + 10, y + 10, 285, 40), sinRecorte)

                    ' Row height follows note length: under 45 characters 20, under 100
                    ' characters 30, otherwise 45.
                    n0 = Len(items.SubItems(7).Text)


                    If n0 < 45 Then
                        y += 20
                    Else

                        If n0 < 100 Then
                            y += 30
                        Else
                            y += 45
                        End If

                    End If

                End If


            Next


        Else
            'Imprime detalles

            For Each items As ListViewItem In lstVdetalle.Items

                ' Same layout as the COCINA branch, but filtered only on NUEVO; the note box
                ' starts at x+5 instead of x+10.
                If UCase(items.SubItems(6).Text) = "NUEVO" Then

                    e.Graphics.DrawString(Format(Val(items.SubItems(2).Text), "##,##0.0"), Font9Negri, Brushes.Black, x, y)

                    e.Graphics.DrawString(Microsoft.VisualBasic.Strings.Left(items.SubItems(1).Text, 24), Font9Negri, Brushes.Black, x + 20, y)

                    If chkDescto.Checked Then
                        e.Graphics.DrawString(Format(Val(items.SubItems(8).Text), "##,##0.00"), Font9Negri, Brushes.Black, x + 250, y)
                    Else
                        e.Graphics.DrawString(Format(Val(items.SubItems(3).Text), "##,##0.00"), Font9Negri, Brushes.Black, x + 250, y)
                    End If

                    e.Graphics.DrawString("(" & items.SubItems(7).Text & ")", sFont, Brushes.Black, New RectangleF(x + 5, y + 10, 285, 40), sinRecorte)

                    n0 = Len(items.SubItems(7).Text)


                    If n0 < 45 Then
                        y += 20
                    Else

                        If n0 < 100 Then
                            y += 30
                        Else
                            y += 45
                        End If

                    End If

                End If

            Next

        End If

        e.Graphics.DrawString("Nota.." & txtobserva.Text, Font9Negri, Brushes.Black, x, y)

        e.Graphics.DrawString("fin de Pedido......->", Font9Negri, Brushes.Black, x, y + 30)

        ' Everything is drawn on a single page; rows past the paper length are not carried to a
        ' second page.
        e.HasMorePages = False

    End Sub


    ''' <summary>
    ''' Draws the customer ticket: shop header, order and client details, every line of lstVdetalle
    ''' whatever its state, then the note, total, payment method and user. Unlike print_PrintPage2
    ''' it adds an amount column and the order total.
    ''' </summary>
    Sub print_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim x As Single = 0
        Dim y As Single = 0

        e.PageSettings.Margins.Left = 0 ' MARGEN IZQUIERDO EN CERO


        Dim fuente2 As New Font("Arial", 12, FontStyle.Bold)
        ' The first row is placed 16 units above one line height of fuente2, so its position
        ' depends on the printer graphics' resolution.
        y = fuente2.GetHeight(e.Graphics) - 16
        e.Graphics.DrawString("EVTALIN CHICKEN :---->  " & NroOrden, fuente2, Brushes.Black, x + 35, y)

        y += 4

        Dim sFont As New Font("Arial", 8, FontStyle.Regular)
        Dim sFont5 As New Font("Arial", 8, FontStyle.Bold)
        Dim sFont3 As New Font("Arial", 7, FontStyle.Regular)
        ' Bajo Mono, el texto dentro de un rectángulo solo se imprime sin recorte.
        Dim sinRecorte As New StringFormat(StringFormatFlags.NoClip)
        e.Graphics.DrawString("Av. Principal 100 (Ex. central)", sFont, Brushes.Black, x + 20, y + 18)

        e.Graphics.DrawString("Distrito Uno - Telf :555-0100-900000001  ", sFont, Brushes.Black, x + 20, y + 30)

        e.Graphics.DrawString("---------------------------------------------------------- ", sFont, Brushes.Black, x + 20, y + 40)

        e.Graphics.DrawString("Av. Secundaria 200 ", sFont, Brushes.Black, x + 20, y + 50)

        e.Graphics.DrawString("Distrito Dos - Telf: 555-0101 - 900000002 ", sFont, Brushes.Black, x + 20, y + 65)

        e.Graphics.DrawString("Nº PEDIDO :" & serieP & "|" & codVenta.Text, sFont5, Brushes.Black, x + 10, y + 90)

        ' txtmcliente is only visible and filled when the phone box holds T1; on other orders it
        ' adds nothing after the name.
        e.Graphics.DrawString("CLIENTE : " & UCase(lblcliente.Text) & txtmcliente.Text, sFont5, Brushes.Black, x, y + 105)

        e.Graphics.DrawString("DIRECCION : " & cbodircli.Text, sFont5, Brushes.Black, New RectangleF(x, y + 120, 285, 40), sinRecorte)

        e.Graphics.DrawString("REFERENCIA : " & lblref.Text, sFont5, Brushes.Black, x, y + 145)

        e.Graphics.DrawString("TEELEFONO : " & txtTelefono.Text, fuente2, Brushes.Black, x, y + 160)

        e.Graphics.DrawString("FECHA : " & Format(Date.Now(), "dd/MM/yyyy") & "                 HORA : " & Format(Date.Now(), " HH:mm:ss"), sFont, Brushes.Black, x, y + 180)

        If chkDescto.Checked Then
            ' Drawn at y+215 while y still holds the small header value, so this flag lands near
            ' the table heading rows set below.
            e.Graphics.DrawString("Aplica descueto :%", sFont5, Brushes.Black, x, y + 215)
        End If
        ' y is forced to 180 and then 210, so the table starts at the same place whatever the font
        ' height gave above; detail rows begin at 245.
        y = 180

        y += 30

        e.Graphics.DrawString("--------------------------------------------------------------------", sFont, Brushes.Black, x, y)
        e.Graphics.DrawString("CANT.                  ARTICULO                      PREC.      IMP.", sFont3, Brushes.Black, x, y + 15)

        e.Graphics.DrawString("--------------------------------------------------------------------", sFont, Brushes.Black, x, y + 22)
        y += 35



        Dim n0 As Integer
        Dim dcto As Double

        'Imprime detalles
        For Each items As ListViewItem In lstVdetalle.Items

            e.Graphics.DrawString(Format(Val(items.SubItems(2).Text), "##,##0.0"), sFont3, Brushes.Black, x, y)

            e.Graphics.DrawString(Microsoft.VisualBasic.Left(items.SubItems(1).Text, 24), sFont3, Brushes.Black, x + 20, y)

            If chkDescto.Checked Then
                ' The discounted unit price is formatted to two decimals, converted back to Double
                ' and multiplied by the quantity for the amount column: quantity 2 at 12.50 prints
                ' 25.00.
                dcto = Format(Val(items.SubItems(8).Text), "##,##0.00")

                e.Graphics.DrawString(Format(Val(items.SubItems(8).Text), "##,##0.00"), sFont3, Brushes.Black, x + 185, y)


                e.Graphics.DrawString(Format(Val(items.SubItems(2).Text) * dcto, "##,##0.00"), sFont3, Brushes.Black, x + 220, y)
            Else
                ' Without discount, price and amount are printed straight from subitems 3 and 4
                ' rather than recomputed.
                e.Graphics.DrawString(Format(Val(items.SubItems(3).Text), "##,##0.00"), sFont3, Brushes.Black, x + 185, y)   'PRECIO 
                e.Graphics.DrawString(Format(Val(items.SubItems(4).Text), "##,##0.00"), sFont3, Brushes.Black, x + 220, y)
            End If


            e.Graphics.DrawString("(" & items.SubItems(7).Text & ")", sFont3, Brushes.Black, New RectangleF(x + 10, y + 10, 285, 40), sinRecorte)

            n0 = Len(items.SubItems(7).Text)


            If n0 < 45 Then
                y += 20
            Else

                If n0 < 100 Then
                    y += 30
                Else
                    y += 45
                End If

            End If

        Next

        e.Graphics.DrawString("NOTA : ", sFont3, Brushes.Black, x, y)
        e.Graphics.DrawString(txtobserva.Text, sFont3, Brushes.Black, New RectangleF(x + 5, y + 10, 260, 40), sinRecorte)

        Dim fuenteP As New Font("Arial", 12, FontStyle.Bold)

        ' totalPedido is a form-level value; chkDescto_CheckedChanged is the handler here that
        ' writes it.
        e.Graphics.DrawString("TOTAL A PAGAR :  S/ " + FormatNumber(totalPedido, 2, , , True), fuenteP, Brushes.Black, x, y + 50)

        ' The total is passed to Letras as a string, and its result is printed upper-cased.
        e.Graphics.DrawString("SON : " & UCase(Letras(CStr(totalPedido))), sFont3, Brushes.Black, x, y + 75)
        e.Graphics.DrawString("Medio de Pago: " & txtPagacon.Text, fuenteP, Brushes.Black, x, y + 85)

        e.Graphics.DrawString("USUARIO : " & UCase(Xus) & "-Reg: " & lbl_ped_id.Text, sFont3, Brushes.Black, x + 20, y + 105)

        e.HasMorePages = False

    End Sub

    ''' <summary>
    ''' Printing needs a saved order, so a zero or non-numeric lbl_ped_id stops here. The customer
    ''' ticket goes out first through imprimirPedido, and production copies follow only on a Yes
    ''' answer.
    ''' </summary>
    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click


        If Val(lbl_ped_id.Text) = 0 Then
            MsgBox("Pirmero guarde el pedido para poder imprimir...!", vbCritical, "E R R O R")
            Exit Sub
        Else

            imprimirPedido()
            Dim result As Object

            result = MsgBox("Desea Enviar Copias a las areas de Producción ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, " P R E G U N T A ")
            If result = MsgBoxResult.Yes Then
                imprimirAreProd()
            End If

        End If


    End Sub

    Private Sub BtnCatalogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCatalogo.Click
        If UCase(xlocalus) = "TODOS" Then FrmCatalogo.Show()

    End Sub

    Private Sub btnencamino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnencamino.Click
        ' Each status button passes its state text to VerPedidos: Enviado here, Entregado and
        ' Cancelado below.
        VerPedidos("Enviado")
    End Sub

    Private Sub btnentregado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnentregado.Click
        VerPedidos("Entregado")
    End Sub

    Private Sub btnpagado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpagado.Click
        VerPedidos("Cancelado")
    End Sub

    Private Sub btnPollos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPollos.Click
        VerCatalogo("Pollos")
    End Sub

    Private Sub BtnClientes_Click(sender As Object, e As EventArgs) Handles BtnClientes.Click
        ' Disposing the default instance after the modal closes makes the next use of
        ' Frmclientefact build a fresh form. The other ShowDialog handlers below follow the same
        ' pattern.
        Frmclientefact.ShowDialog()
        Frmclientefact.Dispose()
    End Sub

    Private Sub LiquidacionDeTerminalesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LiquidacionDeTerminalesToolStripMenuItem.Click
        FrmliqCaja.ShowDialog()
        FrmliqCaja.Dispose()
    End Sub

    Private Sub BtnPersonal_Click(sender As Object, e As EventArgs) Handles BtnPersonal.Click
        If UCase(xlocalus) = "TODOS" Then Frmregistroemp.Show()

    End Sub

    Private Sub btncancelpedido_Click(sender As Object, e As EventArgs) Handles btncancelpedido.Click
        grpPedido.Visible = False
    End Sub

    Private Sub txtTelefono_SystemColorsChanged(sender As Object, e As EventArgs) Handles txtTelefono.SystemColorsChanged

    End Sub

    Private Sub txtTelefono_TextChanged(sender As Object, e As EventArgs) Handles txtTelefono.TextChanged
        ' T1 as the phone shows the extra client name box and any other text hides it. The box is
        ' emptied in both cases, so stale text never reaches the ticket.
        If UCase(txtTelefono.Text) = "T1" Then
            txtmcliente.Text = ""
            txtmcliente.Visible = True
        Else
            txtmcliente.Text = ""
            txtmcliente.Visible = False
        End If

    End Sub

    Private Sub btnPostres_Click(sender As Object, e As EventArgs) Handles btnPostres.Click
        VerCatalogo("Postres")

    End Sub

    Private Sub btnAdicional_Click(sender As Object, e As EventArgs) Handles btnAdicional.Click
        VerCatalogo("Adicional")

    End Sub

    Private Sub ControlMesasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ControlMesasToolStripMenuItem.Click
        frmMesas.ShowDialog()
        frmMesas.Dispose()

    End Sub

    Private Sub btnMenu_Click(sender As Object, e As EventArgs) Handles btnMenu.Click
        VerCatalogo("Menu")
    End Sub

    Private Sub ContabilidadToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContabilidadToolStripMenuItem.Click

    End Sub

    Private Sub EnviarDocumentosSUNATToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnviarDocumentosSUNATToolStripMenuItem.Click
        FrmEnvioDocsSunat.ShowDialog()
        FrmEnvioDocsSunat.Dispose()
    End Sub

    Private Sub ClientesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClientesToolStripMenuItem.Click
        Frmclientefact.ShowDialog()
        Frmclientefact.Dispose()
    End Sub

    Private Sub RegistroDeEgresosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RegistroDeEgresosToolStripMenuItem.Click
        FormEgresos.ShowDialog()
        FormEgresos.Dispose()

    End Sub

    Private Sub ConsultaDeVentasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConsultaDeVentasToolStripMenuItem.Click
        FrmConsultaventas.Show()
    End Sub

    Private Sub ConsultaDetalleDeVentasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConsultaDetalleDeVentasToolStripMenuItem.Click
        FrmConsultaVentadetalle.Show()

    End Sub

    Private Sub btnInsumos_Click(sender As Object, e As EventArgs) Handles btnInsumos.Click
        If UCase(xlocalus) = "TODOS" Then
            FrmProducto.Show()
        End If
    End Sub

    Private Sub ConsultaCobranzaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConsultaCobranzaToolStripMenuItem.Click
        FrmconsultaCobranza.Show()
    End Sub

    Private Sub btnCerrarSesion_Click(sender As Object, e As EventArgs) Handles btnCerrarSesion.Click
        ' Returns the screen to the order panel before Splash1 is shown modally, so the next
        ' session starts on the order view.
        Grpconsulta.Visible = False
        grpPedido.Visible = True
        Splash1.ShowDialog()
    End Sub

    Private Sub AsignacionDeMercaderiaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AsignacionDeMercaderiaToolStripMenuItem.Click
        FrmMovInventario.Show()

    End Sub

    Private Sub ControlDeStockToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ControlDeStockToolStripMenuItem.Click
        FrmStockArticulos.Show()

    End Sub

    Private Sub KardexProductoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KardexProductoToolStripMenuItem.Click
        FrmKardex.Show()

    End Sub

    Private Sub ClientesFacturacionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClientesFacturacionToolStripMenuItem.Click
        Frmclientefact.ShowDialog()
        Frmclientefact.Dispose()
    End Sub

    Private Sub btnClientesfact_Click(sender As Object, e As EventArgs) Handles btnClientesfact.Click
        Frmclientefact.ShowDialog()
        Frmclientefact.Dispose()
    End Sub

    Private Sub btnEgresos_Click(sender As Object, e As EventArgs) Handles btnEgresos.Click
        ' Unlike RegistroDeEgresosToolStripMenuItem_Click, this opens FormEgresos modeless and
        ' does not dispose it.
        FormEgresos.Show()

    End Sub

    Private Sub grpPedido_Enter(sender As Object, e As EventArgs) Handles grpPedido.Enter

    End Sub

    ''' <summary>
    ''' First step of cancelling an order. Only when the selected order's ped_estadoV is PEDIDO does
    ''' it store the id in lblnropedido and show GrupoAnulacion, where btnguardaranulacion_Click
    ''' finishes the job.
    ''' </summary>
    Private Sub btnAnularpedido_Click(sender As Object, e As EventArgs) Handles btnAnularpedido.Click
        Dim cad As String
        Dim NroC As Long
        Dim EstadoC As String

        ' The reason list is refilled from the active MotivoAnulacion rows on every click.
        If cbomotivoanulacion.Items.Count > -1 Then
            cad = "Select motiv_nombre" &
        " From MotivoAnulacion" &
        " Where motiv_estado='Activo' order by 1"

            ctrl.LlenarCBO(cbomotivoanulacion, cad)

        End If

        Try

            ' With no order selected, SelectedItems(0) throws, and the Catch shows the error text
            ' instead of opening the panel.
            NroC = Val(lstvPedidos.SelectedItems(0).Text)

            EstadoC = ctrl.buscarDatostr("Select ped_estadoV From Pedidos Where ped_id=" & NroC)

            If UCase(EstadoC) <> "PEDIDO" Then
                MsgBox("El Pedido ya fue atendido no se puede Anular, contate a sistemas", vbCritical, "E R R O R")
                Exit Sub

            Else

                lblnropedido.Text = NroC


                GrupoAnulacion.Visible = True
            End If


        Catch ex As Exception
            MsgBox(Err.Description)

        End Try

    End Sub

    Private Sub btncancelaranulacion_Click(sender As Object, e As EventArgs) Handles btncancelaranulacion.Click
        GrupoAnulacion.Visible = False

    End Sub

    ''' <summary>
    ''' Second step of cancelling: reads back the id stored by btnAnularpedido_Click and calls
    ''' spPedidos_delete with the id, reason, xloc_id and user.
    ''' </summary>
    Private Sub btnguardaranulacion_Click(sender As Object, e As EventArgs) Handles btnguardaranulacion.Click
        Dim cadena As String

        Dim NroC As Long

        NroC = Val(lblnropedido.Text)

        If cbomotivoanulacion.Text = "" Then
            MsgBox("Debe de seleccionar un motivo de anulacion", vbCritical, "E R R O R")
            Exit Sub
        End If

        ' Single quotes in the reason and user are doubled so each stays inside its SQL string
        ' literal; for example, Cliente's becomes 'Cliente''s'.
        cadena = NroC & ",'" & Replace(cbomotivoanulacion.Text, "'", "''") & "'," & xloc_id & ",'" & Replace(Xus, "'", "''") & "'"

        Dim result As Object

        result = MsgBox("Esta seguro de anular el pedido?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "A D V E R T E N C I A")
        If result = MsgBoxResult.Yes Then

            ctrl.actualizaDato("spPedidos_delete " & cadena)
            VerPedidos("Pedido")
            GrupoAnulacion.Visible = False

        End If


        ' This runs whatever the answer, so the list ends showing Anulado orders even after No; on
        ' Yes the Pedido list is loaded first and then replaced.
        VerPedidos("Anulado")


    End Sub

    Private Sub ConsultaDeGastosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConsultaDeGastosToolStripMenuItem.Click
        frmConsultagastos.Show()

    End Sub

    ''' <summary>
    ''' Recomputes the order total from every line, using subitem 8 when checked or subitem 3
    ''' otherwise, then splits it into base and tax shown on the labels.
    ''' </summary>
    Private Sub chkDescto_CheckedChanged(sender As Object, e As EventArgs) Handles chkDescto.CheckedChanged
        Dim TotalNew As Double
        Dim preN As Double
        Dim cant As Integer

        If chkDescto.Checked = True Then
            For Each items As ListViewItem In lstVdetalle.Items
                preN = Val(items.SubItems(8).Text)
                ' cant is Integer, so a fractional quantity is rounded to a whole number before
                ' multiplying, while the tickets print it with one decimal.
                cant = Val(items.SubItems(2).Text)
                TotalNew += preN * cant

            Next
        Else
            For Each items As ListViewItem In lstVdetalle.Items
                preN = Val(items.SubItems(3).Text)
                cant = Val(items.SubItems(2).Text)
                TotalNew += preN * cant

            Next

        End If

        Dim subt As Double
        Dim igv As Double

        totalPedido = Math.Round(TotalNew, 2)
        ' The total is treated as tax-inclusive at 10.5%: 22.10 gives a subtotal of 20.00 and tax
        ' of 2.10. Each part is rounded separately, so their sum can differ from the total by a
        ' cent.
        subt = Math.Round(totalPedido / 1.105, 2)
        igv = Math.Round((totalPedido / 1.105) * 0.105, 2)

        lbltotal.Text = Math.Round(totalPedido, 2)
        lblsubtotal.Text = subt
        lblIgv.Text = igv


    End Sub

    Private Sub btnliquidacion_Click(sender As Object, e As EventArgs) Handles btnliquidacion.Click
        FrmliqCaja.ShowDialog()
        FrmliqCaja.Dispose()

    End Sub

    Private Sub txtPrecioTemp_TextChanged(sender As Object, e As EventArgs) Handles txtPrecioTemp.TextChanged
        ' Val keeps only the leading number, so 12.5abc shows 12.5, and empty or non-numeric text
        ' shows 0.
        lblPrecio.Text = Val(txtPrecioTemp.Text)

    End Sub

    Private Sub RegistroDeComprasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RegistroDeComprasToolStripMenuItem.Click
        FrmCompras.Show()
    End Sub

    Private Sub ProveedoresMenuItem_Click(sender As Object, e As EventArgs) Handles ProveedoresMenuItem.Click
        FrmProveedor.Show()

    End Sub

    Private Sub RegistroPedidosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RegistroPedidosToolStripMenuItem.Click
        Frmguiasdespacho.Show()

    End Sub

    Private Sub PeidosproductoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PeidosproductoToolStripMenuItem1.Click
        FrmguiaPedido.Show()

    End Sub

    Private Sub PedidosYTrasladosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PedidosYTrasladosToolStripMenuItem.Click
        frmPedidosyTraslados.Show()

    End Sub

    Private Sub DespachoInternoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DespachoInternoToolStripMenuItem.Click

    End Sub

    Private Sub ConsulataDePrestamosYAdelantosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConsulataDePrestamosYAdelantosToolStripMenuItem.Click
        frmControlPrestamo.Show()
    End Sub

    Private Sub AnularCobranzaYPedidoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnularCobranzaYPedidoToolStripMenuItem.Click
        FrmAnularCobranza.Show()
    End Sub
End Class
