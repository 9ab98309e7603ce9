' Windows form for querying sales by branch and date range, exporting the result grid to Excel and
' printing a ticket for the selected row. Selecting a grid row copies its id, series and
' correlative into labels, and the print handler reads the id label back to load detail and header
' rows. A row must therefore be selected before printing. All database access goes through the
' shared clsBd instance, and the exported workbook is left open in a visible Excel window.
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports ThoughtWorks.QRCode
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Data
Imports ThoughtWorks.QRCode.Codec.Util


Public Class FrmconsultaCobranza
    ''' <summary>
    ''' Single database helper shared by the load, query and print code, which fills the combo box,
    ''' the grid and data tables from SQL text.
    ''' </summary>
    Dim ctrl As New clsBd

    ''' <summary>
    ''' Offers only locales whose loc_estado is 'Activo' and sets both date pickers to today, so the
    ''' first query covers a single day.
    ''' </summary>
    Private Sub FrmconsultaCobranza_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sql As String = "Select loc_Nombre From Locales Where loc_estado='Activo'"
        Call ctrl.LlenarCBO(cbolocal, sql)
        dtFecha1.Value = Now.Date
        dtfecha2.Value = Now.Date
    End Sub

    Private Sub btnconsultar_Click(sender As Object, e As EventArgs) Handles btnconsultar.Click
        Dim sql As String
        Dim fec1 As String = Format(dtFecha1.Value, "yyyyMMdd")
        Dim fec2 As String = Format(dtfecha2.Value, "yyyyMMdd") & " 23:59:59" 'Para que considere horas de los documentos

        ' Doubling single quotes keeps a locale name that contains an apostrophe from ending the
        ' SQL string literal early.
        Dim Loc As String = cbolocal.Text.Replace("'", "''")
        ' The yyyyMMdd start and the end date with its 23:59:59 suffix bound FechaVenta
        ' inclusively. For example, picking the same day in both pickers returns every sale of
        ' that day, ordered by NroVenta.
        sql = "select * from V_Ventas where LocalVenta='" & Loc & "' And  FechaVenta>='" & fec1 & "' And FechaVenta<='" & fec2 & "' Order by NroVenta"
        Call ctrl.LLenarGridview(DgvDatos, sql)
    End Sub

    Private Sub btnexportar_Click(sender As Object, e As EventArgs) Handles btnexportar.Click
        Dim oXls As New Excel.Application
        Try

            Dim oWb As Excel.Workbook = oXls.Workbooks.Add
            Dim oSheet As Excel.Worksheet = oWb.Worksheets.Add
            Dim colum As Integer = DgvDatos.ColumnCount
            Dim fil As Integer = DgvDatos.RowCount
            ' Excel cells are 1-based and grid columns 0-based, so header i reads column i - 1,
            ' and data row i goes to sheet row i + 2 below the header row.
            For i = 1 To colum
                oSheet.Cells(1, i) = DgvDatos.Columns(i - 1).Name.ToString
            Next
            For i = 0 To fil - 1
                For j As Integer = 0 To colum - 1
                    oSheet.Cells(i + 2, j + 1) = DgvDatos.Rows(i).Cells(j).Value
                Next
            Next
            oSheet.Rows(1).Font.Bold = 1
            oSheet.Rows(1).HorizontalAlignment = 3
            oSheet.Columns.AutoFit()
            ' Showing Excel and clearing the references hands the workbook to the user. The Excel
            ' instance stays open because it is never closed or quit here.
            oXls.Application.Visible = True
            oSheet = Nothing
            oWb = Nothing
            oXls = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Error al exportar a Excel")
        End Try
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' PrintPage handler that draws the whole ticket. It relies on lbl_ped_id and on the grid's
    ''' current row, so a row must have been selected beforehand.
    ''' </summary>
    Sub print_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        Dim posicion As Single = 0.0
        Dim sql As String
        e.PageSettings.Margins.Left = 0
        Dim drawFormat As New StringFormat
        drawFormat.Alignment = StringAlignment.Far


        Dim dtdetalle As New DataTable
        Dim dtcabecera As New DataTable

        Dim pedido_Id As Int64
        Dim serie As String

        pedido_Id = Val(lbl_ped_id.Text)
        serie = lblserie.Text
        sql = "Select Cant,Producto,Precio,Importe from V_DTPedidos Where ped_id=" & Val(lbl_ped_id.Text)
        dtdetalle = ctrl.LlenarDT(sql)
        ' Without detail lines there is nothing to itemize, so the user is warned and drawing
        ' stops.
        If dtdetalle.Rows.Count = 0 Then
            MsgBox("El Pedido no contiene detalles-Consulte con el area de sistemas", vbCritical, " E R R O R")
            Exit Sub
        End If
        dtcabecera = New DataTable
        ' Column 7 of the current grid row selects the header source. Both queries must return
        ' their columns in the same order, because the code below reads them by position (3
        ' payment, 4 document name, 5 series, 6 number, 9 amount, 10 RUC/DNI, 11 client).
        If DgvDatos.Item(7, DgvDatos.CurrentCell.RowIndex).Value = "Nota Venta" Then
            '---------------------BOLETA-------------------------------------

            sql = "Select ped_id,ped_id,Fecha,FormaPago,TpDocumento,Serie,Nrodoc,Round(Monto/1.18,2),Round(Monto/1.105*0.105,2),Monto ,'00000000' as NroRuc_dni,Cliente  From V_Pedidos Where ped_id=" & Val(lbl_ped_id.Text)
        Else
            sql = "Select  cob_id,Serv_id As NroPedido,cob_fechaReg,FormaPago,Documento,Serie,Correlativo,Subtotal,IGV,Monto,NroRuc_Dni,RazonSocial from V_CobranzaNueva Where serv_id=" & Val(lbl_ped_id.Text)
        End If


        dtcabecera = ctrl.LlenarDT(sql)
        ' A missing header stops drawing without a message, unlike the missing-detail case above.
        If dtcabecera.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim strpago As String = dtcabecera(0)(3)
        Dim nrodoc As String
        Dim nombredoc As String
        Dim ruc As String
        Dim cliente As String
        ' FormatNumber returns a two-decimal string, which is converted back to Double here.
        Dim total As Double = FormatNumber(dtcabecera(0)(9), 2, , , TriState.True)
        Dim totaldoc As Double
        Dim subtotal As Double
        Dim igv As Double


        nombredoc = dtcabecera(0)(4)
        serie = dtcabecera(0)(5)
        nrodoc = dtcabecera(0)(6)
        ruc = dtcabecera(0)(10)
        cliente = dtcabecera(0)(11)
        totaldoc = FormatNumber(Math.Round(Val(total), 2), 2)
        ' Subtotal and tax are always derived from the total rather than taken from the header's
        ' own subtotal and tax columns. For example, a total of 110.50 gives a subtotal of 110.50
        ' / 1.105 = 100.00 and a tax of 100.00 * 0.105 = 10.50.
        subtotal = FormatNumber(Math.Round(total / 1.105, 2), 2, , TriState.True, TriState.True)
        igv = FormatNumber(Math.Round(total / 1.105 * 0.105, 2), 2, , TriState.True, TriState.True)
        '----------------------IMPRESION -----------------------------

        Dim fuente As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim fuente2 As Font = New Font("Arial", 8, FontStyle.Bold)
        Dim fuente3 As Font = New Font("Arial", 7, FontStyle.Regular)
        Dim fuente4 As Font = New Font("Arial", 12, FontStyle.Bold)

        Dim fuente5 As Font = New Font("Arial", 10, FontStyle.Bold)

        '****DATOS DE LA EMPRESA --- 

        Dim startyY As Single = fuente4.GetHeight(e.Graphics) - 16 'Calculated hieght of the font
        e.Graphics.DrawString("LA BRASA DORADA.", fuente4, System.Drawing.Brushes.Black, posicion + 46, startyY)
        e.Graphics.DrawString("RUC: 10000000001", fuente4, System.Drawing.Brushes.Black, posicion + 46, startyY + 20)
        startyY = startyY + 25
        e.Graphics.DrawString("Av. " & "Los Pinos 100 (Ex.Central)", fuente, System.Drawing.Brushes.Black, posicion + 20, startyY + 18)
        e.Graphics.DrawString("Lima" & " - " & "Telf :555-0100 900000001  ", fuente, System.Drawing.Brushes.Black, posicion + 20, startyY + 30)
        e.Graphics.DrawString("---------------------------------------------------------- ", fuente, System.Drawing.Brushes.Black, posicion + 20, startyY + 40)

        e.Graphics.DrawString("Av. Las Flores 200 ", fuente, System.Drawing.Brushes.Black, posicion + 20, startyY + 50)
        e.Graphics.DrawString("Lima" & " - " & "Telf: 555-0101 - 900000002 ", fuente, System.Drawing.Brushes.Black, posicion + 20, startyY + 65)

        'Comprobante mas numero de serie mas numero secuencial
        e.Graphics.DrawString(nombredoc, fuente, System.Drawing.Brushes.Black, posicion + 25, startyY + 90)
        e.Graphics.DrawString("NRO. DOC: " & serie & "-" & nrodoc, fuente, System.Drawing.Brushes.Black, posicion + 50, startyY + 105)
        e.Graphics.DrawString("Nº RUC :" + " " + UCase(ruc), fuente2, System.Drawing.Brushes.Black, posicion, startyY + 135)
        e.Graphics.DrawString("CLIENTE :" + " " + cliente, fuente2, System.Drawing.Brushes.Black, posicion, startyY + 150)

        e.Graphics.DrawString("FORMA PAGO : " + "CONTADO", fuente2, System.Drawing.Brushes.Black, posicion, startyY + 170)
        e.Graphics.DrawString("FECHA : " & Format(dtcabecera(0)(2), "dd/MM/yyyy") & "                 HORA : " & Format(dtcabecera(0)(2), " HH:mm:ss"), fuente, System.Drawing.Brushes.Black, posicion, startyY + 185)
        ' startyY is reset to an absolute 185 and then moved to 215, regardless of the earlier
        ' offset. The table header therefore always starts at 215, and the first detail row at 215
        ' + 22 + 10 = 247.
        startyY = 185
        startyY = startyY + 30

        e.Graphics.DrawString("--------------------------------------------------------------------", fuente, System.Drawing.Brushes.Black, posicion, startyY)
        e.Graphics.DrawString("CANT.                  ARTICULO                      PREC.      IMP.", fuente3, System.Drawing.Brushes.Black, posicion, startyY + 15)
        e.Graphics.DrawString("--------------------------------------------------------------------", fuente, System.Drawing.Brushes.Black, posicion, startyY + 22)
        startyY = startyY + 22 + 10


        ' Each detail row takes 15 units at fixed columns: quantity, product name cut to 24
        ' characters, price and amount. Val turns non-numeric values into 0.
        For i As Integer = 0 To dtdetalle.Rows.Count - 1

            e.Graphics.DrawString(Format(Val(dtdetalle(i)(0)), "##,##0.0"), fuente3, System.Drawing.Brushes.Black, posicion, startyY)
            e.Graphics.DrawString(Microsoft.VisualBasic.Left(dtdetalle(i)(1), 24), fuente3, System.Drawing.Brushes.Black, posicion + 20, startyY)
            e.Graphics.DrawString(Format(Val(dtdetalle(i)(2)), "##,##0.00"), fuente3, System.Drawing.Brushes.Black, posicion + 185, startyY)
            e.Graphics.DrawString(Format(Val(dtdetalle(i)(3)), "##,##0.00"), fuente3, System.Drawing.Brushes.Black, posicion + 220, startyY)
            startyY = startyY + 15
        Next

        ' The whole ticket is drawn as one page, so no further PrintPage call follows.
        e.HasMorePages = False
        posicion = 0.0
        startyY = startyY + 20

        e.Graphics.DrawString("...............................................................................................", fuente, System.Drawing.Brushes.Black, posicion, startyY)

        ' drawFormat aligns text to the far edge, so the X values 150 and 240 are the right edges
        ' of the label column and the amount column.
        e.Graphics.DrawString("GRAVADA  S/", fuente2, System.Drawing.Brushes.Black, posicion + 150, startyY + 10, drawFormat)
        e.Graphics.DrawString(FormatNumber(subtotal, 2, TriState.True, TriState.True, TriState.UseDefault), fuente, System.Drawing.Brushes.Black, posicion + 240, startyY + 10, drawFormat)
        e.Graphics.DrawString("    IGV  (10%) ", fuente2, System.Drawing.Brushes.Black, posicion + 150, startyY + 25, drawFormat)
        e.Graphics.DrawString(FormatNumber(igv, 2, TriState.True, TriState.True, TriState.UseDefault), fuente, System.Drawing.Brushes.Black, posicion + 240, startyY + 25, drawFormat)
        e.Graphics.DrawString("  TOTAL  S/", fuente2, System.Drawing.Brushes.Black, posicion + 150, startyY + 40, drawFormat)
        e.Graphics.DrawString(FormatNumber(totaldoc, 2, TriState.True, TriState.True, TriState.UseDefault), fuente, System.Drawing.Brushes.Black, posicion + 240, startyY + 40, drawFormat)
        startyY = startyY + 50
        e.Graphics.DrawString("................................................................................................", fuente, System.Drawing.Brushes.Black, posicion, startyY)

        e.Graphics.DrawString("IMPORTE EN LETRAS:", fuente2, System.Drawing.Brushes.Black, posicion + 70, startyY + 10)
        ' The amount in words comes from modgen.Letras applied to totaldoc and is printed in upper
        ' case.
        e.Graphics.DrawString("SON : " & UCase(modgen.Letras(totaldoc)), fuente, System.Drawing.Brushes.Black, posicion, startyY + 25)
        e.Graphics.DrawString("..............................................................................................................", fuente, System.Drawing.Brushes.Black, posicion, startyY + 40)
        e.Graphics.DrawString("Medio de Pago: " + strpago, fuente5, System.Drawing.Brushes.Black, posicion, startyY + 50)

        ' Prints the user name held in modgen.Xus and the record id from lbl_ped_id.
        e.Graphics.DrawString("USUARIO : " & UCase(modgen.Xus) + "-Reg: " + lbl_ped_id.Text, fuente3, System.Drawing.Brushes.Black, posicion + 20, startyY + 70)

        startyY = startyY + 70
        startyY = startyY + 20
        e.Graphics.DrawString("Representación impresa Documento Electrónico", fuente, System.Drawing.Brushes.Black, posicion, startyY)
        e.Graphics.DrawString("Visita:https://f1perucloud.pse.pe/buscar", fuente, System.Drawing.Brushes.Black, posicion, startyY + 15)
        ' Prints whatever text lblhash currently holds, below the two fixed footer lines.
        e.Graphics.DrawString(lblhash.Text, fuente, System.Drawing.Brushes.Black, posicion + 50, startyY + 60)

    End Sub

    ''' <summary>
    ''' Encodes the string as UTF-8 bytes in byte mode at scale 2 and shows the image in imgQR. If
    ''' encoding fails, a message is shown and the previous image stays in place.
    ''' </summary>
    Sub generaqr(ByVal cadenaqr As String)
        Dim QrEncoder As New QRCodeEncoder
        QrEncoder.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
        QrEncoder.QRCodeScale = 2

        QrEncoder.QRCodeVersion = 0

        Try
            imgQR.Image = QrEncoder.Encode(cadenaqr, System.Text.Encoding.UTF8)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, Nothing)
            Return
        End Try
    End Sub
    ''' <summary>
    ''' Each click builds a new PrintDocument with default settings and wires print_PrintPage to it.
    ''' Print then raises that handler to render the ticket.
    ''' </summary>
    Private Sub btnimptiket_Click(sender As Object, e As EventArgs) Handles btnimptiket.Click

        Dim doc As New System.Drawing.Printing.PrintDocument
        AddHandler doc.PrintPage, AddressOf print_PrintPage
        doc.Print()


    End Sub

    Private Sub DgvDatos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvDatos.CellContentClick

    End Sub

    ''' <summary>
    ''' Fills the labels that the print handler reads. Column 0 must hold the id used by both print
    ''' queries.
    ''' </summary>
    Private Sub DgvDatos_SelectionChanged(sender As Object, e As EventArgs) Handles DgvDatos.SelectionChanged
        Try
            lbl_ped_id.Text = DgvDatos.Item(0, DgvDatos.CurrentCell.RowIndex).Value
            lblserie.Text = DgvDatos.Item("Serie", DgvDatos.CurrentCell.RowIndex).Value
            lblcorrelativo.Text = DgvDatos.Item("Correlativo", DgvDatos.CurrentCell.RowIndex).Value
        Catch ex As Exception
            ' If reading the row fails, for example when there is no current cell, the labels are
            ' set to "0". A later print then finds no detail for id 0 and stops with its error
            ' message.
            lbl_ped_id.Text = 0
            lblserie.Text = 0
            lblcorrelativo.Text = 0
        End Try
    End Sub
End Class
