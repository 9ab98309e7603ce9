' Gives WinForms grids one shared look and behaviour: FormatearGrid makes a grid read-only with
' single full-row selection, styled headers and fixed row sizes, FormatoMoneda and FormatoNumerico
' right-align a column and set an N display format, and TotalColumna adds up one named column.
Imports System.Windows.Forms
Imports System.Drawing

Module ModControles

    Public Sub FormatearGrid(dgv As DataGridView)
        With dgv
            'Bloquear Columnas
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            .AllowUserToResizeColumns = True
            .ReadOnly = True
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect


            'Ubicación de Filas y Generación de Columnas
            .RowHeadersVisible = False
            ' With this off, binding a DataSource creates no columns, so only the columns already
            ' on the grid show data.
            .AutoGenerateColumns = False


            'Tamaño y Fondo
            .BackgroundColor = Color.White
            .BorderStyle = BorderStyle.FixedSingle
            .CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
            .GridColor = Color.Gainsboro


            'Encabezado
            .EnableHeadersVisualStyles = False

            ' The header colours and font below only take effect because EnableHeadersVisualStyles
            ' is off, and the 35-pixel height holds only because header resizing is disabled on
            ' the next line.
            .ColumnHeadersHeight = 35
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

            .ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(31, 78, 121)
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            .ColumnHeadersDefaultCellStyle.Font = New Font("Segoe UI", 9, FontStyle.Bold)
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


            'Celdas y Filas
            .DefaultCellStyle.Font = New Font("Segoe UI", 9, FontStyle.Regular)

            .DefaultCellStyle.BackColor = Color.White
            .DefaultCellStyle.ForeColor = Color.Black

            .AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(245, 245, 245)

            .DefaultCellStyle.SelectionBackColor = Color.FromArgb(0, 120, 215)
            .DefaultCellStyle.SelectionForeColor = Color.White


            'Tamaño de las filas
            .RowTemplate.Height = 28
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None

            'Para que salgan bien en excel
            .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText

        End With
    End Sub


    ''' <summary>
    ''' Gives the same result as FormatoNumerico with its default of two decimals.
    ''' </summary>
    Public Sub FormatoMoneda(col As DataGridViewColumn)
        'FORMATO MONEDA A LA COLUMNA
        With col.DefaultCellStyle
            .Alignment = DataGridViewContentAlignment.MiddleRight
            .Format = "N2"
        End With

    End Sub

    Public Sub FormatoNumerico(col As DataGridViewColumn, Optional Decimales As Integer = 2)
        'FORMATO NUMERICO A LA COLUMNA
        With col.DefaultCellStyle
            .Alignment = DataGridViewContentAlignment.MiddleRight
            ' Decimales 3 gives the string "N3", so 1234.5 shows as 1,234.500; 0 gives N0 and
            ' shows whole numbers.
            .Format = "N" + Decimales.ToString()
        End With

    End Sub

    ''' <summary>
    ''' Sums the named column over every row, converting each cell's Object value to Decimal, and
    ''' returns 0 for an empty grid. A grid set up by FormatearGrid has no blank new-row to include.
    ''' </summary>
    Public Function TotalColumna(dgv As DataGridView, columna As String) As Decimal
        Dim total As Decimal = 0
        For Each fila As DataGridViewRow In dgv.Rows
            total += fila.Cells(columna).Value
        Next
        Return total
    End Function
End Module
