''' <summary>
''' Records physical stock counts per product for a chosen sales store and date. On load it fills
''' the store list with active sales stores, and it loads active products as autocomplete entries of
''' the form name|id. Picking a store shows that store's counts for the selected date in the grid.
''' Adding a count looks up the store id. It then either updates the existing count for the same
''' product, store and date after confirmation, or inserts a new one, and reloads the grid.
''' </summary>
Public Class FrmConteo
    Dim cls As New clsBd
    Dim cad As String
    Private Sub FrmConteo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        cad = "Select loc_nombre from Locales Where loc_actividad='Ventas' and loc_estado='Activo'"
        cls.LlenarLST(lstalmacen, cad)

        Autocompletar()
    End Sub

    Private Sub lstalmacen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstalmacen.SelectedIndexChanged
        Dim lista As New List(Of SqlClient.SqlParameter)
        lista.Add(New SqlClient.SqlParameter("@almacen", lstalmacen.Text))
        lista.Add(New SqlClient.SqlParameter("@fecha", dtFecha.Value.Date))
        cls.LLenarGridview2(dgvConteo, "spVerConteotienda", lista)
    End Sub

    Private Sub btnagregaritem_Click(sender As Object, e As EventArgs) Handles btnagregaritem.Click
        Try

            ' The product id is the text after the pipe, so an entry like Arroz|42 yields 42. Text
            ' without a pipe throws and ends in the generic error message below.
            Dim articulo() As String = txtProducto.Text.Split("|")
            txtProd_id.Text = articulo(1)

            Dim almacen As String = lstalmacen.Text

            Dim localid As Byte
            Dim fecha As String
            Dim prod_id As Long
            Dim conteo As Decimal


            localid = cls.buscarid("Select loc_id From Locales Where loc_nombre='" & almacen.Replace("'", "''") & "'")
            ' The date goes into SQL as an eight-digit year-month-day string, the same form used
            ' by the duplicate lookup and the insert call.
            fecha = Format(dtFecha.Value.Date, "yyyyMMdd")
            prod_id = Val(txtProd_id.Text)
            conteo = Convert.ToDecimal(txtConteo.Text)

            ' Either zero only asks for confirmation instead of stopping, so a zero count or an
            ' unresolved store can still be saved.
            If localid = 0 Or conteo = 0 Then

                Dim valor = MsgBox("Los datos estan EN CERO o el nombre de tienda no es válido, Desea continuar ?", vbQuestion + vbYesNo, "PRECAUCION")

                If valor = vbNo Then Exit Sub

            End If

            cad = "Select cont_id from ConteoProducto Where cont_prod_id=" & prod_id & " And cont_alm_id=" & localid & " And cont_fecha='" & fecha & "'"
            Dim contReg As Long
            ' A positive id means a count already exists for this product, store and date.
            contReg = cls.buscarDato(cad)
            If contReg > 0 Then

                Dim Resp = MsgBox("El producto ya tiene un conteo para este local y fecha seleccionada Desea Reemplazar el conteo corregido ?", vbYesNo + vbQuestion, "REGISTRO DUPLICADO")

                If Resp = vbYes Then
                    ' Str always writes a period as the decimal separator, so 2.5 is sent as 2.5
                    ' whatever the regional settings.
                    cls.actualizaDato("update ConteoProducto set cont_conteo=" & Str(conteo) & " Where cont_id=" & contReg)
                End If

            Else

                    cls.actualizaDato("spConteo_insert '" & almacen.Replace("'", "''") & "','" & fecha & "'," & prod_id & "," & Str(conteo))
            End If

            txtConteo.Text = ""
            txtProducto.Text = ""
            txtProducto.Focus()

            ' Calling the selection handler directly reloads the grid so it includes the saved
            ' count.
            lstalmacen_SelectedIndexChanged(sender, e)

        Catch ex As Exception
            MsgBox("Ocurrio problemas en el registro o es un erro de formato", MsgBoxStyle.Critical, "ERROR CAUSADO")
        End Try
    End Sub

    Private Sub Autocompletar()
        Dim cad As String
        Dim ds As New AutoCompleteStringCollection
        Dim dt As New DataTable
        Dim cont As Integer
        ' Each entry joins the name and the id with a pipe, which is the format
        ' btnagregaritem_Click splits.
        cad = "Select  prod_nombre + '|'+cast(prod_id as varchar ) as prod_nombre from Producto Where prod_estado = 'Activo'"
        dt = cls.LlenarDT(cad)
        For cont = 0 To dt.Rows.Count - 1
            ds.Add(dt(cont)("prod_nombre").ToString)
        Next
        txtProducto.AutoCompleteCustomSource = ds

    End Sub

    Private Sub btnExportar_Click(sender As Object, e As EventArgs) Handles btnExportar.Click

    End Sub

    Private Sub txtProducto_TextChanged(sender As Object, e As EventArgs) Handles txtProducto.TextChanged

    End Sub

    Private Sub txtProducto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtProducto.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtConteo.Focus()
        End If
    End Sub

    Private Sub txtConteo_TextChanged(sender As Object, e As EventArgs) Handles txtConteo.TextChanged

    End Sub

    Private Sub txtConteo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtConteo.KeyPress

    End Sub

    Private Sub txtConteo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtConteo.KeyDown
        ' Val reads only the leading number, so Enter submits just when that part is above zero;
        ' the button itself has no such check.
        If (e.KeyCode = Keys.Enter) And Val(txtConteo.Text) > 0 Then
            btnagregaritem_Click(sender, e)
        End If
    End Sub
End Class
