Imports System.Drawing.Printing
Public Class Frmguiasdespacho
    ''' <summary>
    ''' Shared SQL text buffer, overwritten by every handler before each database call, so no query
    ''' may rely on a value left here by another method.
    ''' </summary>
    Dim cad As String
    Dim cls As New clsBd
    ''' <summary>
    ''' Movement id of the order being dispatched; it is shown in lblpreg_id on load, and later
    ''' queries read it back from that label with Val or use it directly.
    ''' </summary>
    Public movID As Long
    Public almacen As String
    Public estadopedido As String
    Public fechapedido As Date = Today
    ''' <summary>
    ''' Index of the next row of frmReportePedidos.DataGridView1 to print; it persists across
    ''' PrintPage calls so each page resumes where the previous one stopped, and btnImprimir_Click
    ''' resets it to 0.
    ''' </summary>
    Dim printLine As Integer = 0
    ''' <summary>
    ''' Rows printed so far in the current job; once it reaches the grid's row count, PrintPage
    ''' draws the closing footer.
    ''' </summary>
    Dim Contador As Integer = 0
    ''' <summary>
    ''' Vertical start of the first data row on the current page: Punto1.Top on page one and
    ''' MarginBounds.Top on later pages.
    ''' </summary>
    Dim PosicionSinEncabezado As Integer = frmReportePedidos.Punto1.Top
    ''' <summary>
    ''' When the operator type is CAJA, the local stays locked to the user's own local; otherwise
    ''' the date and local come from fechapedido and almacen, which the caller sets before showing
    ''' the form.
    ''' </summary>
    Private Sub Frmguiasdespacho_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cad = "Select Loc_Nombre from Locales Where  loc_estado='Activo'"
        cls.LlenarCBO(cbolocal, cad)
        cbolocal.Text = xlocalus
        lblpreg_id.Text = movID
        If UCase(xcopera) = "CAJA" Then
            cbolocal.Enabled = False
        Else
            DtFecha.Value = fechapedido.Date
            cbolocal.Text = almacen
            cbolocal.Enabled = True
        End If
        cad = "Select tipo_nombre as Tipo from TipoProducto"
        cls.LlenarLST(ListCat, cad)
    End Sub

    Private Sub btnVerPedido_Click(sender As Object, e As EventArgs) Handles btnVerPedido.Click
        Dim Local As String = cbolocal.Text
        ' Comparing an Integer with Nothing tests for zero, so a lookup that yields 0 is treated
        ' as an unknown local.
        Dim xid As Integer = cls.buscarid("Select loc_id From Locales Where loc_nombre='" & Replace(Local, "'", "''") & "'")

        If xid = Nothing Then
            MsgBox("El Local seleccionado no es válido", MsgBoxStyle.Critical, "E R R O R")
            Exit Sub
        End If

        ' Val returns 0 for a blank or non-numeric label, which would pass movement 0 to the
        ' stored procedure.
        Dim numpedido As Long = Val(lblpreg_id.Text)
        cad = "SpPedidosxAlmacen " & numpedido

        cls.LLenarGridview(dgvDatos, cad)

        ' An empty result means the procedure returned no lines for this movement; otherwise the
        ' rows are recoloured because reloading the grid drops earlier row styles.
        If dgvDatos.Rows.Count = 0 Then
            MsgBox("El Local seleccionado no es válido,o no se genero Pedido para esta fecha", MsgBoxStyle.Critical, "E R R O R")
            Exit Sub
        Else
            PintarFilas()
        End If
    End Sub

    Private Sub ListCat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListCat.SelectedIndexChanged
        Dim Local As String = cbolocal.Text
        Dim xid As Integer = cls.buscarid("Select loc_id From Locales Where loc_nombre='" & Replace(Local, "'", "''") & "'")
        Dim xtipo As String
        Dim idTipo As Byte
        xtipo = ListCat.Text
        ' The type id feeds a numeric filter, so the product type name is resolved to its id
        ' first.
        idTipo = cls.buscarid("Select tipo_id From TipoProducto Where tipo_nombre='" & Replace(xtipo, "'", "''") & "'")
        ' The aliases CantSol, CantEntregada and Estado are the column names that PintarFilas,
        ' CellEndEdit and CellFormatting look up; renaming them here breaks those handlers.
        cad = "Select g.Preg_id,p.prod_nombre Producto,g.preg_SaldoAnt StockActual,g.preg_cantSolicitado CantSol,g.preg_obs Observa, g.preg_cantEntregada CantEntregada,g.preg_estado Estado"
        cad = cad & " From Producto P Inner Join Preguiadespacho G on p.prod_id= G.preg_prod_id"
        ' Only lines with a requested quantity above zero for this movement and product type are
        ' listed.
        cad = cad & " Where g.preg_cantSolicitado>0 and g.preg_movID=" & Val(lblpreg_id.Text) & " And p.prod_tipo_id=" & idTipo

        cad = cad & " Order By p.prod_nombre"
        cls.LLenarGridview(dgvDatos, cad)
        PintarFilas()    ' <- aquí se colorean las filas
    End Sub

    Private Sub dgvDatos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDatos.CellContentClick

    End Sub

    Private Sub dgvDatos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDatos.CellEndEdit
        Dim xid As Integer
        Dim xcant As Double
        Dim sql As String
        ' Only edits in the delivered-quantity column are saved; DataGridView column lookup by
        ' name ignores case, so "cantEntregada" matches the CantEntregada alias.
        If e.ColumnIndex = dgvDatos.Columns("cantEntregada").Index Then
            ' Obtener los valores de las celdas
            xid = Convert.ToInt32(dgvDatos.Rows(e.RowIndex).Cells("Preg_id").Value)
            ' Val turns a non-numeric or empty cell into 0, which is then written as the delivered
            ' amount.
            xcant = Val(dgvDatos.Rows(e.RowIndex).Cells("cantEntregada").Value)
            ' Str always formats with a period as decimal separator, so 2,5 typed under a comma
            ' locale is written as 2.5 in the SQL; the line also becomes Programado, which
            ' btnGenerarguia_Click later selects.
            sql = "UPDATE Preguiadespacho SET preg_estado='Programado', preg_CantEntregada =" & Str(xcant) & " WHERE preg_id=" & xid
            cls.actualizaDato(sql)

            ' Actualizar directamente la columna de Estado
            dgvDatos.Rows(e.RowIndex).Cells("Estado").Value = "Programado"

        End If
    End Sub

    ''' <summary>
    ''' Convert.ToInt32 rounds the requested quantity, so 0.4 stays black while 0.6 becomes 1 and
    ''' turns the row red.
    ''' </summary>
    Private Sub PintarFilas()
        ' Recorrer el DataGridView y cambiar color de fila según condición
        For Each row As DataGridViewRow In dgvDatos.Rows
            ' Verificamos si la columna "CantSol" tiene un valor mayor que 0
            If Convert.ToInt32(row.Cells("CantSol").Value) > 0 Then
                ' Cambiar color de la fila completa
                row.DefaultCellStyle.ForeColor = Color.Red
            Else
            End If
        Next
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The Else branch restores the grid's default colour so that a cell edited back to 0 loses its
    ''' blue.
    ''' </summary>
    Private Sub dgvDatos_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgvDatos.CellFormatting
        ' Verificar si la columna "cantEntregada" es la que está siendo formateada
        If e.ColumnIndex = dgvDatos.Columns("cantEntregada").Index Then
            ' Verificar si el valor es numérico (cantidad entregada)
            If e.Value IsNot Nothing AndAlso IsNumeric(e.Value) AndAlso Convert.ToInt32(e.Value) > 0 Then
                ' Si la cantidad es mayor que 0, aplicar el color a la celda
                e.CellStyle.ForeColor = Color.Blue
            Else
                ' De lo contrario, restaurar el color original
                e.CellStyle.ForeColor = dgvDatos.DefaultCellStyle.ForeColor
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates the transfer: the origin is the local named AlmacenGeneral, the destination is the
    ''' selected local, and the movement header and its lines are updated before the inventory
    ''' procedure runs.
    ''' </summary>
    Private Sub btnGenerarguia_Click(sender As Object, e As EventArgs) Handles btnGenerarguia.Click
        Dim local As String
        Dim IDALmO As Integer
        Dim IdAlmD As Integer
        Dim XESt As String
        Dim Scoment As String
        local = cbolocal.Text
        If dgvDatos.Rows.Count = 0 Then
            MsgBox("No hay detalles para guardar", MsgBoxStyle.Critical, "E R R OR")
            Exit Sub
        End If

        IDALmO = cls.buscarid("Select loc_id From Locales Where loc_nombre='AlmacenGeneral'")
        IdAlmD = cls.buscarid("Select loc_id From Locales Where loc_nombre='" & Replace(local, "'", "''") & "'")

        XESt = "Atendido"
        Scoment = "Transferencia por pedido al local " & local

        ' Either id being 0 means a local was not found, and nothing is written.
        If IDALmO = 0 Or IdAlmD = 0 Then
            MsgBox("Faltan Datos, Revisar y completar Datos", MsgBoxStyle.Information, "Faltan Datos")
            Exit Sub
        End If

        Dim moviestado As String = cls.buscarDatostr("Select movinv_estado From MovInventario Where movinv_id=" & movID)

        ' A movement already marked AtendidoConforme is refused, so one order cannot be dispatched
        ' twice.
        If moviestado = "AtendidoConforme" Then
            lblestado.Text = moviestado
            MsgBox("Este Pedido ya fue atendido en sistema,si desea hacer una nueva solicitud vaya al control de Movimientos", MsgBoxStyle.Critical, "E R R O R")
            Exit Sub
        End If
        cad = "Update MovInventario set movinv_almO_id=" & IDALmO & ",movinv_almD_id=" & IdAlmD & ",movinv_observa='" & Replace(Scoment, "'", "''") & "',movinv_Estado='" & XESt & "' Where movinv_id=" & movID
        cls.actualizaDato(cad)
        ' Only lines that CellEndEdit set to Programado become Atendido; untouched lines keep
        ' their state.
        cad = "update Preguiadespacho Set preg_estado='Atendido'"
        cad = cad & " WHERE preg_estado='Programado' and preg_MovID=" & movID
        cls.actualizaDato(cad)
        ' The procedure receives the movement id and the fixed argument 2 after the header and
        ' lines have been updated.
        cls.actualizaDato("sp_InsertarInventarioxPedidoAlmacen " & movID & ",2")
        ' The Try covers only the reload and the message; failures in the updates above are not
        ' caught here.
        Try
            btnVerPedido_Click(sender, e)
            MsgBox("Los Registros se Actualizaron Correctamente")

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click

        ' The counters and the page number must be reset before each job; otherwise a second print
        ' would start past the last row and never draw page one's header.
        printLine = 0
        Contador = 0
        frmReportePedidos.lbNumeroPagina.Text = "0"

        ' LlenarConsulta fills frmReportePedidos.DataGridView1, which is the only source PrintPage
        ' reads rows from.
        LlenarConsulta()
        Me.PrintDialog1.Document = Me.PrintDocument1
        If (Me.PrintDialog1.ShowDialog() = DialogResult.OK) Then
            Me.PrintDocument1.Print()
        End If
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim font As New Font("Microsoft Sans Serif", 16)
        Dim fontBold As New Font("Microsoft Sans Serif", 9, FontStyle.Bold)
        Dim fontNormal As New Font("Microsoft Sans Serif", 9)
        ' The page number is kept as label text and incremented on every page, so page one is the
        ' first call after it is reset to "0".
        frmReportePedidos.lbNumeroPagina.Text = CInt(frmReportePedidos.lbNumeroPagina.Text) + 1

        e.Graphics.DrawString(frmReportePedidos.LabelPagina.Text, fontNormal, Brushes.Black, frmReportePedidos.LabelPagina.Left, e.MarginBounds.Bottom)
        e.Graphics.DrawString(frmReportePedidos.lbNumeroPagina.Text, fontNormal, Brushes.Black, frmReportePedidos.lbNumeroPagina.Left, e.MarginBounds.Bottom)

        ' The company, date and local header appears only on page one, and PosicionSinEncabezado
        ' is restored there for the data start.
        If CInt(frmReportePedidos.lbNumeroPagina.Text) <= 1 Then
            e.Graphics.DrawString(frmReportePedidos.LabelEmpresa.Text, font, Brushes.Black, frmReportePedidos.LabelEmpresa.Left, frmReportePedidos.LabelEmpresa.Top)
            e.Graphics.DrawString(frmReportePedidos.LabelFecha.Text, fontBold, Brushes.Black, frmReportePedidos.LabelFecha.Left, frmReportePedidos.LabelFecha.Top)
            e.Graphics.DrawString(frmReportePedidos.lbFecha.Text, fontNormal, Brushes.Black, frmReportePedidos.lbFecha.Left, frmReportePedidos.lbFecha.Top)
            e.Graphics.DrawString(frmReportePedidos.LabelAlmacen.Text, fontBold, Brushes.Black, frmReportePedidos.LabelAlmacen.Left, frmReportePedidos.LabelAlmacen.Top)
            e.Graphics.DrawString(frmReportePedidos.lbAlmacen.Text, fontNormal, Brushes.Black, frmReportePedidos.lbAlmacen.Left, frmReportePedidos.lbAlmacen.Top)

            PosicionSinEncabezado = frmReportePedidos.Punto1.Top
        End If

        'En este punto se imprime el rotulo de la cabecera.
        'No se debe alterar el valor por defecto de PosicionSinEncabezado
        e.Graphics.DrawString("Tipo", fontNormal, Brushes.Black, frmReportePedidos.Punto1.Left, (PosicionSinEncabezado - 30))
        ' Column captions sit 30 units above the first data row, and the divider line sits 20
        ' above it.
        e.Graphics.DrawString("Producto", fontNormal, Brushes.Black, frmReportePedidos.Punto2.Left, (PosicionSinEncabezado - 30))
        e.Graphics.DrawString("SaldoActual", fontNormal, Brushes.Black, frmReportePedidos.Punto3.Left, (PosicionSinEncabezado - 30))
        e.Graphics.DrawString("Pedido", fontNormal, Brushes.Black, frmReportePedidos.Punto4.Left, (PosicionSinEncabezado - 30))
        e.Graphics.DrawString("Observacion", fontNormal, Brushes.Black, frmReportePedidos.Punto5.Left, (PosicionSinEncabezado - 30))
        e.Graphics.DrawString(frmReportePedidos.LineaTop.Text, fontNormal, Brushes.Black, frmReportePedidos.LineaTop.Left, (PosicionSinEncabezado - 20))
        Dim linea As Integer = PosicionSinEncabezado
        'En este bucle se establecen todos los datos a reportar en el PrintPage.

        Do While printLine < frmReportePedidos.DataGridView1.Rows.Count

            ' A row that would pass the bottom margin is left for the next page; printLine is not
            ' advanced, so that row is printed first there.
            If linea + frmReportePedidos.Punto1.Height > e.MarginBounds.Bottom Then
                e.HasMorePages = True
                PosicionSinEncabezado = e.MarginBounds.Top
                Exit Do
            End If

            e.Graphics.DrawString(frmReportePedidos.DataGridView1.Rows(printLine).Cells("Tipo").Value.ToString(), fontNormal,
                                  Brushes.Black, frmReportePedidos.Punto1.Left, linea)
            e.Graphics.DrawString(frmReportePedidos.DataGridView1.Rows(printLine).Cells("Producto").Value.ToString(), fontNormal,
                      Brushes.Black, frmReportePedidos.Punto2.Left, linea)
            ' Math.Round with zero digits rounds to even, so 12.6 prints as 13 and 2.5 prints as
            ' 2.
            e.Graphics.DrawString(Math.Round(frmReportePedidos.DataGridView1.Rows(printLine).Cells("StockActual").Value, 0), fontNormal,
                  Brushes.Black, frmReportePedidos.Punto3.Left, linea)
            ' The requested quantity is followed by a run of underscores, so 5 prints as 5______.
            e.Graphics.DrawString(Math.Round(frmReportePedidos.DataGridView1.Rows(printLine).Cells("CantSol").Value, 0).ToString & "______", fontNormal,
              Brushes.Black, frmReportePedidos.Punto4.Left, linea)
            e.Graphics.DrawString(frmReportePedidos.DataGridView1.Rows(printLine).Cells("Observa").Value.ToString(), fontNormal,
            Brushes.Black, frmReportePedidos.Punto5.Left, linea)

            ' The row height is taken from the LabelAlmacen label on the report form, not from the
            ' font.
            linea = linea + frmReportePedidos.LabelAlmacen.Height

            printLine += 1
            Contador += 1
        Loop

        ' The footer with the item count, signature line and responsible label is drawn only after
        ' the last row, on whichever page that falls.
        If Contador >= frmReportePedidos.DataGridView1.Rows.Count Then
            e.Graphics.DrawString(frmReportePedidos.LineaFondo.Text, fontNormal, Brushes.Black, frmReportePedidos.LineaFondo.Left, linea)
            e.Graphics.DrawString(frmReportePedidos.LabelItems.Text, fontBold, Brushes.Black, frmReportePedidos.LabelItems.Left, linea + 15)
            e.Graphics.DrawString(frmReportePedidos.Labellineafirma.Text, fontBold, Brushes.Black, frmReportePedidos.Labellineafirma.Left, linea + 45)
            e.Graphics.DrawString(frmReportePedidos.lbItems.Text, fontNormal, Brushes.Black, frmReportePedidos.lbItems.Left, linea + 15)
            e.Graphics.DrawString(frmReportePedidos.Labelresponsable.Text, fontNormal, Brushes.Black, frmReportePedidos.Labelresponsable.Left, linea + 30)
        End If

    End Sub
    ''' <summary>
    ''' Loads the same stored procedure output used on screen into frmReportePedidos and sets the
    ''' report's local, today's date and the number of lines.
    ''' </summary>
    Private Sub LlenarConsulta()
        Dim lineas As Integer = 0
        Dim totalEntregado As Double = 0
        ' The movement id comes from lblpreg_id, as in btnVerPedido_Click, so the printout matches
        ' that order.
        cad = "SpPedidosxAlmacen " & Val(lblpreg_id.Text)
        Dim da As New SqlClient.SqlDataAdapter(cad, cadenasql)
        Dim ds As New DataSet
        da.Fill(ds)

        ' With no rows, the report grid and labels keep whatever values they held before.
        If ds.Tables(0).Rows.Count > 0 Then
            frmReportePedidos.DataGridView1.DataSource = ds.Tables(0)
            frmReportePedidos.lbAlmacen.Text = cbolocal.Text
            frmReportePedidos.lbFecha.Text = Date.Today.ToString
            For Each row As DataRow In ds.Tables(0).Rows
                totalEntregado = totalEntregado + row("CantEntregada")
            Next
            ' The printed item count is the number of result rows, so 7 rows print 7.
            lineas = ds.Tables(0).Rows.Count
            frmReportePedidos.lbItems.Text = CStr(lineas)
        Else

        End If
    End Sub


End Class
