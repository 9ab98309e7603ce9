Imports System.Data.SqlClient

Public Class FrmKardex
    ''' <summary>
    ''' Shared database helper. Every handler below runs its lookups, grid fills and updates through
    ''' this one instance.
    ''' </summary>
    Private cls As New clsBd
    Private Sub btnObtenr_Click(sender As Object, e As EventArgs) Handles btnObtenr.Click
        Try
            ' Entries come from Autocompletar as "name|id", so index 1 holds the product id; text
            ' without "|" throws here and the Catch below shows the error.
            Dim articulo() As String = Me.txtProducto.Text.Split("|")
            txtProd_id.Text = articulo(1)
            Dim producto As Integer = Val(txtProd_id.Text)

            ' Turns the selected store name into its loc_id. Single quotes are doubled so a name
            ' like O'Brien stays a valid SQL literal. The result is narrowed to Byte, so an id
            ' above 255 throws into the Catch.
            Dim almacen As Byte = cls.buscarDato("Select loc_id from Locales Where loc_nombre='" & cboAlmacen.Text.Replace("'", "''") & "'")
            Dim parametros As New List(Of SqlParameter)
            parametros.Add(New SqlParameter("@AlmacenID", almacen))
            parametros.Add(New SqlParameter("@ProductoID", producto))
            ' The kardex starts at the chosen date. The picker is set to today's date, with no
            ' time part, on Load.
            parametros.Add(New SqlParameter("@FechaInicio", DTFecha1.Value))

            ' The stored procedure's result replaces whatever the grid held, including the balance
            ' list from the Saldos button.
            cls.LLenarGridview2(dgvKardex, "spReporteKardexInsumo", parametros)

            ' Current stock is fetched separately. Both ids are numeric, so they are joined
            ' straight into the EXEC text.
            LblSaldo.Text = "SALDO ACT: " & cls.buscarDatostr("spStockArt " & almacen & "," & producto)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Error")
        End Try
    End Sub
    Private Sub FrmKardex_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTFecha1.Value = Now.Date
        ' Store names come back sorted, and these exact texts are what the loc_nombre lookups
        ' match against.
        cls.LlenarCBO(Me.cboAlmacen, "Select loc_Nombre From Locales Order by 1")

        ' The suggestion list is built once per form load. Products activated later appear only
        ' after the form is reopened.
        Autocompletar()
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub
    Private Sub Autocompletar()
        Dim col As New AutoCompleteStringCollection()
        Dim tb As New DataTable
        Dim sql As String
        ' Each suggestion ends with "|" plus the id. For example, "Harina|17" lets btnObtenr split
        ' out 17 as the product id.
        sql = "Select  prod_nombre + '|'+cast(prod_id as varchar ) as prod_nombre from Producto Where prod_estado = 'Activo'"
        tb = cls.LlenarDT(sql)
        For i As Integer = 0 To tb.Rows.Count - 1
            col.Add(tb(i)("prod_nombre").ToString)
        Next
        Me.txtProducto.AutoCompleteCustomSource = col

    End Sub

    Private Sub txtProducto_TextChanged(sender As Object, e As EventArgs) Handles txtProducto.TextChanged

    End Sub

    Private Sub btnSaldos_Click(sender As Object, e As EventArgs) Handles btnSaldos.Click
        ' Unlike btnObtenr, this lookup runs outside any Try, so a missing store or database error
        ' is not caught here.
        Dim almacen As Byte = cls.buscarDato("Select loc_id from Locales Where loc_nombre='" & cboAlmacen.Text.Replace("'", "''") & "'")
        Dim parametros As New List(Of SqlParameter)
        parametros.Add(New SqlParameter("@AlmacenID", almacen))
        parametros.Add(New SqlParameter("@Fecha", DTFecha1.Value))

        ' Fills the same grid with end balances per product at the chosen date. btnCrearResumen
        ' later reads this grid by column position.
        cls.LLenarGridview2(Me.dgvKardex, "spSaldoFinalProductos", parametros)
    End Sub

    Private Sub btnRegconteo_Click(sender As Object, e As EventArgs) Handles btnRegconteo.Click
        ' Shows the default instance modally. Disposing it afterwards makes the next click create
        ' a fresh form.
        FrmConteo.ShowDialog()
        FrmConteo.Dispose()
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        'exportar a excel
        Dim excel As New Microsoft.Office.Interop.Excel.Application
        Try
            Dim libro As Microsoft.Office.Interop.Excel.Workbook
            Dim hoja As Microsoft.Office.Interop.Excel.Worksheet

            libro = excel.Workbooks.Add
            hoja = libro.Worksheets.Add
            Dim col, fila As Integer
            col = Me.dgvKardex.ColumnCount
            fila = Me.dgvKardex.RowCount
            'Recorro Encabezados


            For i As Integer = 1 To col
                ' Row 1 gets the grid's column Name values, not their header captions.
                hoja.Cells(1, i) = Me.dgvKardex.Columns(i - 1).Name.ToString
            Next
            ' Recorro todas las filas, y por cada fila todas las columnas
            ' y voy escribiendo.
            For j As Integer = 0 To fila - 1
                For i As Integer = 0 To col - 1
                    ' Data is shifted down one row and right one column. Grid cell (0,0) lands in
                    ' sheet cell (2,1).
                    hoja.Cells(j + 2, i + 1) = Me.dgvKardex.Rows(j).Cells(i).Value



                Next
            Next
            hoja.Rows(1).Font.Bold = 1
            hoja.Rows(1).HorizontalAlignment = 3
            hoja.Columns.AutoFit()

            'Con esto mostramos el libro
            excel.Application.Visible = True

            hoja = Nothing
            libro = Nothing
            excel = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Error al exportar a Excel")
        End Try
    End Sub

    Private Sub btnCrearResumen_Click(sender As Object, e As EventArgs) Handles btnCrearResumen.Click


        ' The yyyyMMdd text is quoted as a string literal in the procedure call below.
        Dim fecha As String = Format(DTFecha1.Value, "yyyyMMdd")
        Dim almacen As Byte = cls.buscarDato("Select loc_id from Locales Where loc_nombre='" & cboAlmacen.Text.Replace("'", "''") & "'")
        Dim filas As DataGridViewRow = New DataGridViewRow()
        Dim fila_ss As String
        Dim documento_id As Integer
        Dim cantidad_fisica, saldo_actual, faltante As Decimal
        Dim articulo_ID As Decimal
        ' Expects these positions: 0 document, 2 physical count, 3 current balance, 4 shortage, 5
        ' article id. Column 1 is not used.
        For Each filas In Me.dgvKardex.Rows
            documento_id = filas.Cells(0).Value
            cantidad_fisica = filas.Cells(2).Value
            saldo_actual = filas.Cells(3).Value
            faltante = filas.Cells(4).Value
            articulo_ID = filas.Cells(5).Value

            ' Str always writes a period as the decimal separator, whatever the culture, and adds
            ' a leading space to non-negative values. For example, 12.5 becomes " 12.5", which
            ' still parses inside the EXEC text.
            fila_ss = almacen & ",'" & fecha & "'" & "," & documento_id & "," & Str(cantidad_fisica) & "," & Str(saldo_actual) & "," & Str(faltante) & "," & Str(articulo_ID)
            ' Each grid row sends a separate stored procedure call.
            cls.actualizaDato("spActualizarSaldosConteo " & fila_ss)
        Next
        MsgBox("Proceso finalizado", MsgBoxStyle.Exclamation, "FINAL")
    End Sub

    Private Sub btnverresumen_Click(sender As Object, e As EventArgs) Handles btnverresumen.Click
        FrmConteoResultado.ShowDialog()
        FrmConteoResultado.Dispose()

    End Sub
End Class
