' Shows warehouse stock balances in grids and exports the main grid to Excel. On load the
' warehouse combo is filled from Locales. The consult button, the "all" option and the critical
' option each reload DgvDetalles through the shared clsBd helper, either from a stored procedure
' or from the V_ArticuloSaldos view. A separate balances panel resolves the selected warehouse's
' id, runs a procedure with that id and a date into dgvSaldos, and stays visible until closed.
Imports System.Data.SqlClient

Public Class FrmStockArticulos
    ''' <summary>
    ''' One helper instance serves every query on the form, so all handlers use the same data
    ''' access.
    ''' </summary>
    Dim cls As New clsBd

    Private Sub FrmStockArticulos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cls.LlenarCBO(cboAlmacen, "Select loc_Nombre From Locales Order by 1")
        Autocompletar()

    End Sub
    Private Sub optcritico_CheckedChanged(sender As Object, e As EventArgs) Handles optcritico.CheckedChanged

        Dim Consulta As String
        ' Rows with StockReal up to 5 are selected but only values below 5 are labelled Critico,
        ' so a StockReal of exactly 5 is listed as 'Normal/disp'.
        Consulta = "Select prod_id,Almacen,Codigo,Producto,StockReal,case when StockReal<5 then 'Critico' else 'Normal/disp' end as Condicion"
        Consulta = Consulta & " from V_ArticuloSaldos Where StockReal<=5 order by Almacen"
        cls.LLenarGridview(DgvDetalles, Consulta)

    End Sub
    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub

    Private Sub btnConsultar_Click(sender As Object, e As EventArgs) Handles btnConsultar.Click
        Dim Consulta As String
        Dim Almacen As String
        ' With the box checked an empty name is passed to the procedure instead of the combo text.
        If chkAlmacen.Checked Then
            Almacen = ""
        Else
            Almacen = cboAlmacen.Text
        End If

        ' The request is refused only when the box is unchecked and no warehouse text is present.
        If Almacen = "" And chkAlmacen.Checked = False Then
            MsgBox("Seleccione un Almacen para ver el Stock", vbCritical, "E R R O R")
        Else
            ' Doubling apostrophes keeps the name inside the SQL literal, so a name containing one
            ' quote is sent with two.
            Consulta = "spSaldosAlmacen '" & Almacen.Replace("'", "''") & "'"
            cls.LLenarGridview(DgvDetalles, Consulta)
        End If

    End Sub

    ''' <summary>
    ''' Builds an autocomplete list of active products, each entry joining name and id with a pipe,
    ''' e.g. name Tornillo with id 12 becomes "Tornillo|12".
    ''' </summary>
    Private Sub Autocompletar()
        ' Definición de Variables.
        Dim miCol As New AutoCompleteStringCollection
        Dim dt As New DataTable
        Dim Consulta As String
        Dim i As Integer

        ' Consulta SQL.
        Consulta = "Select  prod_nombre + '|'+cast(prod_id as varchar ) as prod_nombre " & _
                   "from Producto Where prod_estado = 'Activo'"

        ' Llenado del DataTable.
        dt = cls.LlenarDT(Consulta)

        ' Agregar todos los ítmes presentes en el DataTable a la colección.
        For i = 0 To dt.Rows.Count - 1
            miCol.Add(dt(i)("prod_nombre").ToString())
        Next
    End Sub

    Private Sub opttodos_CheckedChanged(sender As Object, e As EventArgs) Handles opttodos.CheckedChanged
        ' CheckedChanged also fires on uncheck, so the query reruns only when the option becomes
        ' checked.
        If opttodos.Checked = True Then btnConsultar_Click(sender, e)
    End Sub

    Private Sub btnexportar_Click(sender As Object, e As EventArgs) Handles btnexportar.Click
        Dim ExcelApp As New Microsoft.Office.Interop.Excel.Application
        Try
            Dim ExcelLibro As Microsoft.Office.Interop.Excel.Workbook
            Dim ExcelHojas As Microsoft.Office.Interop.Excel.Worksheet
            ExcelLibro = ExcelApp.Workbooks.Add
            ExcelHojas = ExcelLibro.Worksheets.Add()
            Dim contadorFilas, contadorColumnas As Integer
            contadorColumnas = DgvDetalles.ColumnCount
            contadorFilas = DgvDetalles.RowCount

            'Agregando los nombres de las columnas.
            For i As Integer = 1 To contadorColumnas
                With ExcelHojas
                    .Cells(1, i) = DgvDetalles.Columns(i - 1).Name.ToString
                End With
            Next

            'Agregando los valores del DataGridView
            For fila = 0 To contadorFilas - 1
                For columna = 0 To contadorColumnas - 1
                    With ExcelHojas
                        ' Data starts on sheet row 2 because row 1 holds the headers.
                        .Cells(fila + 2, columna + 1) = DgvDetalles.Rows(fila).Cells(columna).Value
                    End With
                Next
            Next

            ' Header formatting is applied after filling so it covers the written names.
            ExcelHojas.Rows(1).Font.Bold = 1
            ExcelHojas.Rows(1).HorizontalAlignment = 3
            ExcelHojas.Columns.AutoFit()
            ' The workbook is shown to the user rather than saved, and the local references are
            ' then released.
            ExcelApp.Application.Visible = True
            ExcelHojas = Nothing
            ExcelLibro = Nothing
            ExcelApp = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error al exportar a Excel")
        End Try


    End Sub
    Private Sub DgvDetalles_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DgvDetalles.CellFormatting
        ' Only the Stock column is reformatted: 3.0 shows as "3", 2.456 as "2.46"; values that do
        ' not parse as numbers keep their default display.
        If e.ColumnIndex = DgvDetalles.Columns("Stock").Index Then
            Dim valor As Double
            If Double.TryParse(e.Value?.ToString(), valor) Then
                If valor = Math.Floor(valor) Then
                    e.Value = valor.ToString("F0") ' Muestra "1"
                Else
                    e.Value = valor.ToString("F2") ' Muestra "1.25"
                End If
                e.FormattingApplied = True
            End If
        End If
    End Sub

    Private Sub btnSaldos_Click(sender As Object, e As EventArgs) Handles btnSaldos.Click
        ' The warehouse id is looked up by name and held in a Byte before being passed as a
        ' parameter.
        Dim idAlmacen As Byte = cls.buscarDato("Select loc_id from Locales Where loc_nombre='" & cboAlmacen.Text.Replace("'", "''") & "'")
        Dim Parametros As New List(Of SqlParameter)

        Parametros.Add(New SqlParameter("@AlmacenID", idAlmacen))
        Parametros.Add(New SqlParameter("@Fecha", dtFecha1.Value))

        cls.LLenarGridview2(dgvSaldos, "spSaldoFinalProductos", Parametros)

        grupoSaldos.Visible = True

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Hiding the panel leaves dgvSaldos filled until the next balance query.
        grupoSaldos.Visible = False
    End Sub
End Class
