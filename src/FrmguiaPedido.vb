' Builds and confirms a store's order to the central warehouse, kept as a MovInventario movement
' with Preguiadespacho detail rows. The caller sets MovID, almacen, estadopedido and fechaped
' before showing the form, and Load copies them into the controls. btngenerarguia then creates the
' movement and its lines when MovID is 0, or reloads them otherwise. ListCat and btnsolicitados
' filter the same grid, and cell edits write straight back to Preguiadespacho. btnConfirmar posts
' the attended lines to inventory and closes the order, with every query going through the one
' clsBd instance cls.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports SellaTec.modgen

Public Class FrmguiaPedido
    ''' <summary>
    ''' Id of the MovInventario row, where 0 means no order exists yet. The click handlers reread it
    ''' from lblpreg_id, so that label is what carries the id between clicks.
    ''' </summary>
    Public MovID As Long
    Public almacen As String
    Public estadopedido As String
    ''' <summary>
    ''' Defaults to today, and Load copies only its date part into dtfecha.
    ''' </summary>
    Public fechaped As Date = Today
    ''' <summary>
    ''' Shared SQL buffer that every handler overwrites, so its text only holds for the handler that
    ''' just set it.
    ''' </summary>
    Dim cad As String
    Dim cls As New clsBd

    Private Sub FrmguiaPedido_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cad = "Select Loc_Nombre from Locales Where  loc_estado='Activo'"
        cls.LlenarCBO(cbolocal, cad)
        cbolocal.Text = xlocalus
        lblpreg_id.Text = MovID

        lblestado.Text = estadopedido

        dtfecha.Value = fechaped.Date
        ' CAJA users stay on their own local (xlocalus) with the combo locked. Other users get the
        ' caller's almacen and may pick another local.
        If UCase(xcopera) = "CAJA" Then
            cbolocal.Enabled = False
        Else
            cbolocal.Text = almacen
            cbolocal.Enabled = True
        End If

        cad = "Select tipo_nombre as Tipo from TipoProducto"
        cls.LlenarLST(ListCat, cad)

    End Sub

    Private Sub btngenerarguia_Click(sender As Object, e As EventArgs) Handles btngenerarguia.Click
        ' Converting the label back to Long fails if it holds non-numeric text.
        MovID = lblpreg_id.Text
        Dim xalmacen As String = cbolocal.Text
        ' xfcha carries date and time for the stored procedures, while xfch holds only the date,
        ' used for movdoc. For local 5, movdoc is "5-" followed by the eight date digits.
        Dim xfcha As String = Format(dtfecha.Value, "yyyyMMdd HH:mm")
        Dim xfch As String = Format(dtfecha.Value, "yyyyMMdd")
        Dim movalmacen As Integer
        Dim movtipodestinoalm As Integer
        Dim obsTransferencia As String = "Pedido a Almacen Central"
        Dim tipoinv As String = "Pedido"
        Dim xtipo As Integer

        movalmacen = cls.buscarid("Select loc_id From Locales Where loc_nombre='" & Replace(xalmacen, "'", "''") & "'")
        movtipodestinoalm = 13 ' Es una salidal clienteInterno
        ' A 0 from buscarid is taken as "no such local", so nothing is written.
        If movalmacen = 0 Then
            MsgBox("El Local seleccionado no es válido,", vbCritical, "E R R O R")
            Exit Sub
        Else
            ' Origin and destination are both the selected local.
            Dim xlocdest As Integer = movalmacen
            Dim xloc_id As Integer = movalmacen
            cad = "SELECT TipoInv_id From TipoInventario WHERE TipoInv_Nombre='" & tipoinv & "'"
            xtipo = cls.buscarCodigo(cad)
            Dim xTPdoc_id As Integer = cls.buscarid("Select tpdoc_id From TipoDocumento Where tpDoc_nombre='Guia Traslado'")
            Dim movdoc As String = xloc_id & "-" & xfch
            If movalmacen = 0 Or xlocdest = 0 Or Len(movdoc) = 0 Then
                MsgBox("Faltan Datos, Revisar y completar Datos", vbInformation, "Faltan Datos")
                Exit Sub
            End If

            ' New order: spMovInventario_insert receives, in this order, the date, inventory type,
            ' destination type, destination local, origin local, user, user's local and note. The
            ' id it returns is shown in the label so later clicks reuse it.
            If MovID = 0 Then

                cad = "'" & xfcha & "'," & xtipo & "," & movtipodestinoalm & "," &
                    xlocdest & "," & xloc_id & ",'" & Replace(Xus, "'", "''") & "','" & Replace(xlocal, "'", "''") & "','" & obsTransferencia & "'"
                MovID = cls.actualizaDato2("spMovInventario_insert " & cad)
                lblpreg_id.Text = MovID

                cad = "Select g.Preg_id,p.prod_nombre Producto,g.preg_SaldoAnt SaldoAnt,u.uni_ncorto UM,g.preg_cantSolicitado CantSol,G.preg_obs Observa, g.preg_cantEntregada CantEntregada,g.preg_estado Estado"
                cad = cad & " From unidad U Inner Join Producto P on U.uni_id=p.prod_uni_id Inner Join Preguiadespacho G on p.prod_id= G.preg_prod_id"
                cad = cad & " Where g.preg_loc_id=" & movalmacen & " and g.preg_MovID=" & MovID

                ' spGenerarPreGuiaDespacho runs only while the grid is empty. If the grid already
                ' holds rows, this branch neither generates lines nor reloads them.
                If dgvDatos.Rows.Count = 0 Then
                    cls.actualizaDato("spGenerarPreGuiaDespacho " & MovID & "," & xlocdest & ",'" & xfcha & "'")

                    cls.LLenarGridview(dgvDatos, cad)
                End If
            Else
                ' Existing order: only reload its lines, and an empty result means this local has
                ' no lines under this movement.
                cad = "Select g.Preg_id,p.prod_nombre Producto,g.preg_SaldoAnt SaldoAnt,u.uni_ncorto UM,g.preg_cantSolicitado CantSol,g.preg_obs Observa ,g.preg_cantEntregada CantEntregada,g.preg_estado Estado"
                cad = cad & " From unidad U Inner Join Producto P on U.uni_id=p.prod_uni_id Inner Join Preguiadespacho G on p.prod_id= G.preg_prod_id"
                cad = cad & " Where g.preg_loc_id=" & movalmacen & " and g.preg_MovID=" & MovID
                cls.LLenarGridview(dgvDatos, cad)
                If dgvDatos.Rows.Count = 0 Then
                    MsgBox("El Local seleccionado no es válido,o no se genero Pedido para esta fecha", vbCritical, "E R R O R")
                    Exit Sub
                Else

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Narrows the current order's lines to one product type. xtipo is a Byte, so a type id above
    ''' 255 overflows on assignment.
    ''' </summary>
    Private Sub ListCat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListCat.SelectedIndexChanged
        Dim xalmacen As String = cbolocal.Text
        Dim xloc_id As Integer = cls.buscarid("Select loc_id From Locales Where loc_nombre='" & Replace(xalmacen, "'", "''") & "'")
        Dim xcat As String
        Dim xtipo As Byte

        xcat = ListCat.Text
        xtipo = cls.buscarid("Select tipo_id From TipoProducto Where tipo_nombre='" & Replace(xcat, "'", "''") & "'")

        cad = "Select g.Preg_id,p.prod_nombre Producto,g.preg_SaldoAnt SaldoAnt,u.uni_ncorto UM,g.preg_cantSolicitado CantSol,g.preg_obs Observa, g.preg_cantEntregada CantEntregada,g.preg_estado Estado"
        cad = cad & " From Unidad U Inner Join Producto P  on U.uni_id=p.prod_uni_id Inner Join Preguiadespacho G on p.prod_id= G.preg_prod_id"
        cad = cad & " Where g.preg_loc_id=" & xloc_id & " and g.preg_MovID=" & MovID & " And p.prod_tipo_id=" & xtipo
        cls.LLenarGridview(dgvDatos, cad)
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub

    Private Sub dgvDatos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDatos.CellContentClick

    End Sub

    ''' <summary>
    ''' Each edit is saved at once. The UPDATE changes only the quantity or the note; Estado becomes
    ''' "Pedido" only in the grid cell.
    ''' </summary>
    Private Sub dgvDatos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDatos.CellEndEdit

        If e.ColumnIndex = dgvDatos.Columns("CantSol").Index Then
            Dim xid = Convert.ToInt32(dgvDatos.Rows(e.RowIndex).Cells("Preg_id").Value)
            ' Val reads the leading number, so "2.5" gives 2.5 and non-numeric text gives 0. Str
            ' writes a period as the decimal separator whatever the culture.
            Dim xcant As Double = Val(dgvDatos.Rows(e.RowIndex).Cells("CantSol").Value)
            Dim cads As String = "UPDATE Preguiadespacho SET preg_CantSolicitado =" & Str(xcant) & " WHERE preg_id=" & xid
            cls.actualizaDato(cads)
            dgvDatos.Rows(e.RowIndex).Cells("Estado").Value = "Pedido"
        End If

        If e.ColumnIndex = dgvDatos.Columns("Observa").Index Then
            Dim xid = Convert.ToInt32(dgvDatos.Rows(e.RowIndex).Cells("Preg_id").Value)
            ' Concatenating with "" turns an empty (Nothing) cell into an empty string before
            ' quoting.
            Dim xobs As String = "" & dgvDatos.Rows(e.RowIndex).Cells("Observa").Value
            Dim cads As String = "UPDATE Preguiadespacho SET preg_obs ='" & Replace(xobs, "'", "''") & "' WHERE preg_id=" & xid
            cls.actualizaDato(cads)
            dgvDatos.Rows(e.RowIndex).Cells("Estado").Value = "Pedido"
        End If

    End Sub

    ''' <summary>
    ''' Rows with a requested quantity above zero are drawn in red, and the rest get the grid's
    ''' default color back. Convert.ToInt32 rounds first, so 0.4 becomes 0 and stays uncolored.
    ''' </summary>
    Private Sub dgvDatos_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgvDatos.CellFormatting
        If e.ColumnIndex = dgvDatos.Columns("CantSol").Index Then
            If e.Value IsNot Nothing AndAlso IsNumeric(e.Value) AndAlso Convert.ToInt32(e.Value) > 0 Then
                dgvDatos.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Red
            Else
                dgvDatos.Rows(e.RowIndex).DefaultCellStyle.ForeColor = dgvDatos.DefaultCellStyle.ForeColor
            End If
        End If
    End Sub

    Private Sub btnConfirmar_Click(sender As Object, e As EventArgs) Handles btnConfirmar.Click

        ' Grid rows are counted, so confirming depends on whatever filter was last loaded into the
        ' grid.
        If dgvDatos.Rows.Count = 0 Then
            MsgBox("No hay detalles para guardar", vbCritical, "E R R OR")
            Exit Sub
        End If
        ' Only an order whose label reads ATENDIDO, in any case, can be confirmed, which rules out
        ' both new and already-confirmed orders.
        If UCase(lblestado.Text) <> "ATENDIDO" Then
            MsgBox("El Pedido es Nuevo o ya fue dio conformidad de Atendido", vbCritical, "E R R O R")
            Exit Sub
        End If
        Dim resp As MsgBoxResult
        resp = MsgBox("Esta seguro de dar conformidad al pedido?" & vbCr &
                          "Solo se registra en inventario los productos atendidos", vbQuestion + vbYesNo, "A D V E R T E N C I A")
        If resp = vbNo Then Exit Sub
        ' The stored procedure is called with the movement id and 1, then the movement status is
        ' set. Neither call sits inside the Try, so only the reload's errors are caught.
        cls.actualizaDato("sp_InsertarInventarioxPedidoAlmacen " & MovID & ",1")

        cad = "UPDATE MovInventario set movinv_estado='AtendidoConforme' Where movinv_id=" & MovID
        cls.actualizaDato(cad)
        lblestado.Text = "AtendidoConforme"
        Try
            ' MovID is nonzero here, so btngenerarguia_Click takes its reload path and shows every
            ' line of the confirmed order.
            btngenerarguia_Click(sender, e)
            MsgBox("Los Registros se Actualizaron Correctamente")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shows only the lines with a requested quantity above zero for the selected local and current
    ''' order, rereading MovID from the label as btngenerarguia does.
    ''' </summary>
    Private Sub btnsolicitados_Click(sender As Object, e As EventArgs) Handles btnsolicitados.Click

        MovID = lblpreg_id.Text
        Dim xalmacen As String = cbolocal.Text
        Dim movalmacen As Integer

        movalmacen = cls.buscarid("Select loc_id From Locales Where loc_nombre='" & Replace(xalmacen, "'", "''") & "'")

        cad = "Select g.Preg_id,p.prod_nombre Producto,g.preg_SaldoAnt SaldoAnt,u.uni_ncorto UM,g.preg_cantSolicitado CantSol,g.preg_obs Observa, g.preg_cantEntregada CantEntregada,g.preg_estado Estado"
        cad = cad & " From Unidad U Inner Join Producto P  on U.uni_id=p.prod_uni_id Inner Join Preguiadespacho G on p.prod_id= G.preg_prod_id"
        cad = cad & " Where g.preg_cantSolicitado>0 And  g.preg_loc_id=" & movalmacen & " and g.preg_MovID=" & MovID
        cls.LLenarGridview(dgvDatos, cad)

        If dgvDatos.Rows.Count = 0 Then
            MsgBox("El Local seleccionado no es válido,o no se genero Pedido para esta fecha", vbCritical, "E R R O R")
            Exit Sub
        Else

        End If
    End Sub

End Class
