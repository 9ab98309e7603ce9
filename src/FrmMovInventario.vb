''' <summary>
''' Lists inventory movements from V_MovInventario for one day and warehouse in DgvGuiaSalida, and
''' opens frmAsignacionArticulos or frmDetalletraslado to add or show them. VerMovis and
''' btnmistraslados_Click select the same eleven columns and differ only in filter: VerMovis drops
''' PEDIDO rows and matches Origen, while the other keeps Transferencia rows and matches Destino.
''' The Formulario field records which listing last filled the grid, and the double-click handler
''' reads it to choose the form to open. The three add buttons preset NroMov, Traslado, AlmacenO,
''' title and the motive combo on the shared frmAsignacionArticulos instance before showing it
''' modally.
''' </summary>
Public Class FrmMovInventario

    Dim cls As New clsBd
    ''' <summary>
    ''' Formulario stays Nothing until a button sets it; Nothing compares unequal to TRASLADOS, so
    ''' rows listed at load open in frmAsignacionArticulos.
    ''' </summary>
    Dim cad, Formulario As String

    Public Sub VerMovis()
        Dim STRSQL, Fecha$, Almacen$
        ' The query compares this yyyyMMdd text with Format(fecha,'yyyyMMdd'), so only the
        ' calendar day counts and the time of day is ignored.
        Fecha$ = Format(Me.dtfecha.Value, "yyyyMMdd")
        STRSQL = "select movinv_id, Fecha,Motivo,Origen,Destino,observa,estado,tipoinvid,Nromov,Numdoc,Agrupacion from V_MovInventario "

        If chktodos.Checked = True Then
            ' An empty prefix makes the LIKE pattern just '%', which matches every Origen.
            Almacen$ = ""
        Else
            Almacen$ = Me.cboAlmacen.Text
        End If
        ' The warehouse name is a prefix match, so Centro also lists Centro 2. Doubling quotes
        ' turns D'Arco into D''Arco, which keeps the SQL literal closed.
        STRSQL = STRSQL & " Where motivo<>'PEDIDO' And Origen like '" & Almacen.Replace("'", "''") & "%' And  Format(fecha,'yyyyMMdd')='" & Fecha$ & "' " & " Order by Fecha desc"
        cls.LLenarGridview(DgvGuiaSalida, STRSQL)
    End Sub
    Private Sub FrmMovInventario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cad = "Select Loc_Nombre from Locales where loc_estado  ='Activo'"
        cls.LlenarCBO(cboAlmacen, cad)
        ' Both branches preselect xlocalus. Only CAJA users are locked to it.
        If UCase(xcopera) = "CAJA" Then
            cboAlmacen.Text = xlocalus
            cboAlmacen.Enabled = False
        Else
            cboAlmacen.Text = xlocalus
            cboAlmacen.Enabled = True
        End If
        VerMovis()
    End Sub

    Private Sub btnVermovis_Click(sender As Object, e As EventArgs) Handles btnVermovis.Click
        Formulario = "MOVIS"
        VerMovis()
    End Sub

    Private Sub btnagregarinput_Click(sender As Object, e As EventArgs) Handles btnagregarinput.Click
        frmAsignacionArticulos.lbtitulo.Text = "INGRESO DE EXISTENCIAS"
        ' NroMov 1 pairs with the TIPOINV_MOV=1 motive list below.
        frmAsignacionArticulos.NroMov = 1
        frmAsignacionArticulos.Traslado = False
        frmAsignacionArticulos.AlmacenO = Me.cboAlmacen.Text
        frmAsignacionArticulos.lbtitulo.ForeColor = Color.Blue
        cad = "SELECT TipoInv_Nombre From TipoInventario WHERE TIPOINV_MOV=1 and tipoinv_id>0 Order by 1"
        cls.LlenarCBO(frmAsignacionArticulos.CboMovimiento, cad)
        frmAsignacionArticulos.ShowDialog()
        ' Disposing the default instance means the next use gets a fresh form, so these presets
        ' never carry over to the next movement.
        frmAsignacionArticulos.Dispose()
    End Sub

    Private Sub DgvGuiaSalida_DoubleClick(sender As Object, e As EventArgs) Handles DgvGuiaSalida.DoubleClick
        If Me.DgvGuiaSalida.Rows.Count < 1 Then Exit Sub
        ' Cells are read by position 0 to 10, which follows the SELECT column order in VerMovis
        ' and btnmistraslados_Click. Reordering that list breaks this mapping. Val gives 0 for an
        ' empty id.
        Dim IdSalida As Long = Val("" & DgvGuiaSalida.Item(0, DgvGuiaSalida.CurrentCell.RowIndex).Value)
        Dim Fecha As String = DgvGuiaSalida.Item(1, DgvGuiaSalida.CurrentCell.RowIndex).Value
        Dim Motivo As String = DgvGuiaSalida.Item(2, DgvGuiaSalida.CurrentCell.RowIndex).Value
        Dim Origen As String = DgvGuiaSalida.Item(3, DgvGuiaSalida.CurrentCell.RowIndex).Value
        ' Concatenating with "" turns an empty Destino, Observacion, Numdoc or Agrupacion cell into
        ' an empty string, so the assignments below get text.
        Dim Destino As String = "" & DgvGuiaSalida.Item(4, DgvGuiaSalida.CurrentCell.RowIndex).Value
        Dim Observacion As String = "" & DgvGuiaSalida.Item(5, DgvGuiaSalida.CurrentCell.RowIndex).Value
        Dim Estado As String = DgvGuiaSalida.Item(6, DgvGuiaSalida.CurrentCell.RowIndex).Value
        Dim TipoinvId As String = DgvGuiaSalida.Item(7, DgvGuiaSalida.CurrentCell.RowIndex).Value
        Dim TM As String = DgvGuiaSalida.Item(8, DgvGuiaSalida.CurrentCell.RowIndex).Value
        Dim Numdoc As String = "" & DgvGuiaSalida.Item(9, DgvGuiaSalida.CurrentCell.RowIndex).Value
        Dim Agrupa As String = "" & DgvGuiaSalida.Item(10, DgvGuiaSalida.CurrentCell.RowIndex).Value
        Try
            If Not UCase(Formulario) = "TRASLADOS" Then
                frmAsignacionArticulos.lblid.Text = IdSalida
                frmAsignacionArticulos.TxtNroDoc.Text = Numdoc
                ' The date text is converted implicitly. A value that can't be parsed throws, and
                ' the Catch below reports it.
                frmAsignacionArticulos.DtpFecDespacho.Value = Fecha
                frmAsignacionArticulos.CboalmacenO.Text = Origen
                frmAsignacionArticulos.cboAlmacenD.Text = Destino
                frmAsignacionArticulos.CboMovimiento.Text = Motivo
                frmAsignacionArticulos.LblTipoInvId.Text = TipoinvId
                frmAsignacionArticulos.txtobserv.Text = Observacion
                frmAsignacionArticulos.GrupoDet.Visible = True
                frmAsignacionArticulos.AlmacenO = Origen
                frmAsignacionArticulos.AlmacenD = Destino
                frmAsignacionArticulos.NroMov = TM
                ' A Transferencia row reopens in traslado mode with the green title, matching how
                ' btnTraslados_Click creates one.
                If UCase(Agrupa) = "TRANSFERENCIA" Then
                    frmAsignacionArticulos.Traslado = True
                    frmAsignacionArticulos.lbtitulo.ForeColor = Color.Green
                Else
                    frmAsignacionArticulos.lbtitulo.ForeColor = Color.Blue
                    frmAsignacionArticulos.Traslado = False
                End If
                ' verDatos runs after every field above is set, so it sees this row's id,
                ' warehouses and NroMov.
                frmAsignacionArticulos.verDatos()
                frmAsignacionArticulos.ShowDialog()
                frmAsignacionArticulos.Dispose()
            Else
                ' In the TRASLADOS listing, the movement id goes in as NroMov and the destination
                ' warehouse as Almacen.
                frmDetalletraslado.NroMov = IdSalida
                frmDetalletraslado.Almacen = Destino
                frmDetalletraslado.ShowDialog()
                frmDetalletraslado.Dispose()
            End If

        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub BtnEliminar_Click(sender As Object, e As EventArgs) Handles BtnEliminar.Click
        If DgvGuiaSalida.CurrentCell Is Nothing Then Exit Sub
        Dim tipoinv As Integer = DgvGuiaSalida("TipoInvId", DgvGuiaSalida.CurrentCell.RowIndex).Value
        Dim CODIGO As String
        Dim Estado As String
        Dim resp As Integer = 0
        CODIGO = Val("" & DgvGuiaSalida(0, DgvGuiaSalida.CurrentCell.RowIndex).Value)
        Estado = DgvGuiaSalida("Estadomov", DgvGuiaSalida.CurrentCell.RowIndex).Value
        ' Movements already marked AtendidoConforme can't be deleted.
        If Estado = "AtendidoConforme" Then
            MsgBox("El pedido ya ha sido aceptado conforme no puede eliminar este registri", MsgBoxStyle.Critical, "E R R O R")
            Exit Sub
        End If
        ' CODIGO comes from Val, so only a number is appended to the procedure call.
        cad = "spMovInventario_delete " & CODIGO
        resp = MsgBox("Esta seguro de eliminar el registro y todos sus detalles?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "PRECAUCION")
        If resp = vbYes Then
            cls.actualizaDato(cad)
            ' After a delete, the grid always reloads as the general listing, even if it showed
            ' traslados.
            Formulario = "MOVIS"
            VerMovis()
        End If


    End Sub

    Private Sub BtnRegSalidas_Click(sender As Object, e As EventArgs) Handles BtnRegSalidas.Click
        frmAsignacionArticulos.lbtitulo.Text = "SALIDA DE EXISTENCIAS"
        frmAsignacionArticulos.lbtitulo.ForeColor = Color.Red
        ' Exits use NroMov 2 and only motives with TIPOINV_MOV=2 and tipoinv_id above 2.
        frmAsignacionArticulos.NroMov = 2
        frmAsignacionArticulos.Traslado = False
        frmAsignacionArticulos.AlmacenO = Me.cboAlmacen.Text
        cad = "SELECT TipoInv_Nombre From TipoInventario WHERE TIPOINV_MOV=2 and tipoinv_id>2 order by 1"
        cls.LlenarCBO(frmAsignacionArticulos.CboMovimiento, cad)
        frmAsignacionArticulos.ShowDialog()
        frmAsignacionArticulos.Dispose()
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub

    Private Sub btnTraslados_Click(sender As Object, e As EventArgs) Handles btnTraslados.Click
        frmAsignacionArticulos.lbtitulo.Text = "TRASLADO DE MERCADERIA"
        frmAsignacionArticulos.NroMov = 1
        ' Traslado uses the same motive list as an entry (TIPOINV_MOV=1). The Traslado flag and
        ' the green title set it apart.
        frmAsignacionArticulos.Traslado = True
        frmAsignacionArticulos.AlmacenO = Me.cboAlmacen.Text
        frmAsignacionArticulos.lbtitulo.ForeColor = Color.Green
        cad = "SELECT TipoInv_Nombre From TipoInventario WHERE TIPOINV_MOV=1 and tipoinv_id>0 Order by 1"
        cls.LlenarCBO(frmAsignacionArticulos.CboMovimiento, cad)
        frmAsignacionArticulos.ShowDialog()
        frmAsignacionArticulos.Dispose()
    End Sub

    Private Sub btnmistraslados_Click(sender As Object, e As EventArgs) Handles btnmistraslados.Click
        Dim STRSQL, Fecha$, Almacen$
        Fecha$ = Format(Me.dtfecha.Value, "yyyyMMdd")
        STRSQL = "select movinv_id, Fecha,Motivo,Origen,Destino,observa,estado,tipoinvid,Nromov,Numdoc,Agrupacion from V_MovInventario "
        ' Set before loading, so a double-click on these rows opens frmDetalletraslado.
        Formulario = "TRASLADOS"

        If chktodos.Checked = True Then
            Almacen$ = ""
        Else
            Almacen$ = Me.cboAlmacen.Text
        End If
        ' Unlike VerMovis, the warehouse prefix filters on Destino, so this lists transfers
        ' arriving at the selected warehouse.
        STRSQL = STRSQL & " Where Agrupacion='Transferencia'  And Destino like '" & Almacen.Replace("'", "''") & "%' And  Format(fecha,'yyyyMMdd')='" & Fecha$ & "' " & " Order by Fecha desc"
        cls.LLenarGridview(DgvGuiaSalida, STRSQL)

    End Sub

    Private Sub DgvGuiaSalida_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvGuiaSalida.CellContentClick

    End Sub
End Class
