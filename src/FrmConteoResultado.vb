Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Public Class FrmConteoResultado

    Dim cls As New clsBd
    Dim cad As String
    Private Sub FrmConteoResultado_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cad = "Select loc_nombre from Locales Where loc_actividad='Ventas' and loc_estado='Activo'"
        cls.LlenarCBO(cboalmacen, cad)
    End Sub


    Private Sub btnConsultar_Click(sender As Object, e As EventArgs) Handles btnConsultar.Click
        Dim nomlocal As String = cboalmacen.Text
        ' The picker's date without its time of day, sent as eight digits in year, month, day
        ' order with no separators.
        Dim fecha As String = Format(dtfecha.Value.Date, "yyyyMMdd")
        Dim listParam As New List(Of SqlParameter)
        listParam.Add(New SqlParameter("@fecha", fecha))
        If chktodos.Checked Then
            ' With all stores checked, a database null is sent in place of the store name, so the
            ' combo text is ignored.
            listParam.Add(New SqlParameter("@almacen", DBNull.Value))
        Else
            listParam.Add(New SqlParameter("@almacen", nomlocal))
        End If
        cls.LLenarGridview2(DgvDatos, "spResultadoConteo ", listParam)

    End Sub

    Private Sub btnExportar_Click(sender As Object, e As EventArgs) Handles btnExportar.Click
        ' Creamos la hoja de Excell en la cual vamos a pasar nuestros datos
        Dim excel As New Excel.Application
        Try
            Dim wBook As Excel.Workbook
            wBook = excel.Workbooks.Add
            Dim wSheet As Excel.Worksheet
            wSheet = wBook.Worksheets.Add()
            Dim Cantidad_Columnas As Integer = DgvDatos.ColumnCount
            Dim Cantidad_Filas As Integer = DgvDatos.RowCount

            ' creamos las cabeceras de las columnas
            For i As Int32 = 1 To Cantidad_Columnas
                ' Headers take each column's Name, not its displayed header text.
                wSheet.Cells(1, i) = DgvDatos.Columns(i - 1).Name.ToString
            Next

            ' pasamos los datos del grid a la hoja de excell
            For fila As Int32 = 0 To Cantidad_Filas - 1
                For colum As Int32 = 0 To Cantidad_Columnas - 1
                    ' Grid rows and columns count from 0 and sheet cells from 1, so grid row 0
                    ' lands on sheet row 2, just below the headers.
                    wSheet.Cells(fila + 2, colum + 1) = DgvDatos.Rows(fila).Cells(colum).Value ' con esto tomamos el valor de la celda actual 
                Next
            Next
            ' Establecemos ciertas propiedades del rango de celdas de las cabeceras
            With wSheet
                ' ponemos en negrita la fuente del rango de las cabeceras
                .Rows(1).Font.Bold = 1
                ' alineamos el texto de las cabeceras
                .Rows(1).HorizontalAlignment = 3
                ' autoajustamos el ancho de las columnas al contenido 
                .Columns.AutoFit()
            End With
            ' Excel stays hidden while the cells are filled and is shown only once the sheet is
            ' complete.
            excel.Application.Visible = True
            ' liberamos los objetos
            wSheet = Nothing
            wBook = Nothing
            excel = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error al exportar a Excel")
        End Try
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub
End Class
