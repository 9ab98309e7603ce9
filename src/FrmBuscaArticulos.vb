''' <summary>
''' A search form that, once three or more characters are typed, fills DgvArticulos with matching
''' rows, using a query chosen by the public xfrom value the caller sets before showing it. The
''' query text is built into cad and passed with the grid to cls.LLenarGridview. Double-clicking a
''' row when xfrom is "ASIGNA" copies that row's id, name, cost and stock into
''' FrmAsignacionArticulos, moves focus to its quantity box and closes this form.
''' </summary>
Public Class FrmBuscaArticulos
    ' Variable de Texto para Generar las consultas SQL
    Dim cls As New clsBd
    Dim cad As String
    Dim xnew As Boolean

    ''' <summary>
    ''' Selects both the search query and the double-click action; any value not listed falls back
    ''' to the V_Articulos query.
    ''' </summary>
    Public xfrom As String
    Public almao As String
    Public pedid As Long
    Public ocid As Long

    Private Sub TxtBuscar_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscar.TextChanged
        Dim dato As String = TxtBuscar.Text
        ' Shorter text leaves the grid unchanged: "ab" does nothing, "abc" searches.
        If dato.Length >= 3 Then
            Select Case xfrom
                Case "PEDIDOS"
                    ' Doubling single quotes keeps typed text inside the SQL literal, e.g. a'b
                    ' becomes a''b.
                    cad = "Select art_id,Descripcion,stock,precioCompra from V_Articulos where Descripcion like '%" & dato.Replace("'", "''") & "%'"
                Case "DESPACHO"
                    ' Builds the arguments of the spConsultaSaldos call: typing tor gives the
                    ' pattern '%tor%' followed by today's date as yyyyMMdd.
                    cad = "'%" & dato.Replace("'", "''") & "%'," & Format(Now(), "yyyyMMdd")
                    cad = "spConsultaSaldos " & cad
                Case "ASIGNA"
                    ' Only active products whose name starts with the text match, since there is
                    ' no leading %.
                    cad = "Select prod_id,Producto,TipoProducto,Costo,Stockgen from V_Productos where Estado='Activo' and Producto like '" & dato.Replace("'", "''") & "%'"
                Case Else
                    cad = "Select art_id,Descripcion,stock,precioCompra from V_Articulos where Descripcion like '%" & dato.Replace("'", "''") & "%'"
            End Select
            cls.LLenarGridview(DgvArticulos, cad)
        End If
    End Sub

    Private Sub BtnNewArt_Click(sender As Object, e As EventArgs) Handles BtnNewArt.Click
        FrmProducto.Show()
    End Sub

    Private Sub DgvArticulos_DoubleClick(sender As Object, e As EventArgs) Handles DgvArticulos.DoubleClick
        Select Case xfrom
            Case "PEDIDOS"

            Case "TRASLADO"

            Case "DESPACHO"

            Case "ASIGNA"
                ' With no current cell there is no row to copy.
                If DgvArticulos.CurrentCell Is Nothing Then Exit Sub
                ' Indexes 0, 1, 3 and 4 follow the ASIGNA query's column order (prod_id, Producto,
                ' Costo, Stockgen), skipping TipoProducto.
                FrmAsignacionArticulos.Txtart_id.Text = DgvArticulos.Item(0, DgvArticulos.CurrentCell.RowIndex).Value
                FrmAsignacionArticulos.TxtArticulo.Text = DgvArticulos.Item(1, DgvArticulos.CurrentCell.RowIndex).Value
                FrmAsignacionArticulos.txtcosto.Text = DgvArticulos.Item(3, DgvArticulos.CurrentCell.RowIndex).Value
                FrmAsignacionArticulos.txtstock.Text = DgvArticulos.Item(4, DgvArticulos.CurrentCell.RowIndex).Value

                FrmAsignacionArticulos.TxtCantidad.Focus()
                Me.Close()
            Case "AGREGART"
        End Select
    End Sub

    Private Sub DgvArticulos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvArticulos.CellContentClick

    End Sub

    Private Sub FrmBuscaArticulos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub DgvArticulos_DefaultValuesNeeded(sender As Object, e As DataGridViewRowEventArgs) Handles DgvArticulos.DefaultValuesNeeded

    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click

    End Sub
End Class
