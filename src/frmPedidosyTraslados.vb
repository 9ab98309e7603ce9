''' <summary>
''' Lists inventory movements for the day chosen in dtfecha and passes the selected row on to order
''' and dispatch forms. Load fills cboAlmacen from active Locales; when xcopera is CAJA, the combo
''' is locked to xlocalus and that user cannot attend orders. VerMovis builds its query in the
''' shared cad field and fills DgvGuiaSalida, running on load and on btnVermovis. The order buttons
''' set public members of FrmguiaPedido or Frmguiasdespacho before calling Show.
''' </summary>
Public Class frmPedidosyTraslados
    Dim cls As New clsBd
    ''' <summary>
    ''' Holds the last SQL text; Load and VerMovis overwrite it before each cls call.
    ''' </summary>
    Dim cad As String
    Private Sub frmPedidosyTraslados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cad = "Select Loc_Nombre from Locales where loc_estado  ='Activo'"
        cls.LlenarCBO(cboAlmacen, cad)
        ' UCase makes the role test case-insensitive, so "caja" also locks the store.
        If UCase(xcopera) = "CAJA" Then
            cboAlmacen.Text = xlocalus
            cboAlmacen.Enabled = False
        Else
            cboAlmacen.Enabled = True
        End If

        VerMovis()
    End Sub

    Private Sub btnVermovis_Click(sender As Object, e As EventArgs) Handles btnVermovis.Click
        VerMovis()
    End Sub

    Sub VerMovis()
        Dim fecha, origen As String
        Dim SQLbusc = "SElect movinv_id, Fecha,Motivo,Origen,Destino,Estado,observa,TipoInvID,NroMov from V_MovInventario "
        ' Both sides are compared as yyyyMMdd text, so any time on the picked day matches.
        fecha = Format(dtfecha.Value, "yyyyMMdd")
        ' Checked lists every motive and store unsorted; unchecked lists only PEDIDO rows where
        ' the store is origin or destination, newest first.
        If chktodos.Checked = True Then
            cad = SQLbusc & " where Format(Fecha,'yyyyMMdd')='" & fecha & "'"
        Else
            ' Doubling quotes keeps a name such as A'B inside the SQL literal as A''B.
            origen = Replace(cboAlmacen.Text, "'", "''")
            cad = SQLbusc & " Where Motivo='PEDIDO' and Format(fecha,'yyyyMMdd')='" & fecha & "' And  (Origen='" & origen & "' Or Destino='" & origen & "') Order by Fecha desc"

        End If
        cls.LLenarGridview(DgvGuiaSalida, cad)

    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub

    Private Sub btnPedidos_Click(sender As Object, e As EventArgs) Handles btnPedidos.Click
        Dim movid As Long
        Dim estado As String
        FrmguiaPedido.cbolocal.Text = cboAlmacen.Text
        FrmguiaPedido.almacen = cboAlmacen.Text
        If DgvGuiaSalida.Rows.Count > 0 Then
            movid = DgvGuiaSalida.Item("MovID", DgvGuiaSalida.CurrentCell.RowIndex).Value
            estado = DgvGuiaSalida.Item("Estado", DgvGuiaSalida.CurrentCell.RowIndex).Value
            FrmguiaPedido.MovID = movid
            FrmguiaPedido.estadopedido = estado
            ' The caption marks an existing order; btnNuevoPedido sets "GenerarGuia" instead.
            FrmguiaPedido.btngenerarguia.Text = "Ver Detalles"
            FrmguiaPedido.fechaped = dtfecha.Value
            FrmguiaPedido.Show()
        Else
            MsgBox("Debe de seleccionar una Guia para Editar", vbCritical, "E R R O R")
        End If


    End Sub

    Private Sub btnAtenderpedido_Click(sender As Object, e As EventArgs) Handles btnAtenderpedido.Click
        If UCase(xcopera) = "CAJA" Then
            MsgBox("Ud no esta autorizado para esta opción", vbCritical, "E R R O R")
            Return
        End If

        Dim movid As Long
        Dim estado As String
        If DgvGuiaSalida.Rows.Count > 0 Then
            movid = DgvGuiaSalida.Item("MovID", DgvGuiaSalida.CurrentCell.RowIndex).Value
            estado = DgvGuiaSalida.Item("Estado", DgvGuiaSalida.CurrentCell.RowIndex).Value
            Frmguiasdespacho.movID = movid
            Frmguiasdespacho.estadopedido = estado
            Frmguiasdespacho.almacen = cboAlmacen.Text
            Frmguiasdespacho.fechapedido = dtfecha.Value

            Frmguiasdespacho.Show()
        Else
            MsgBox("Debe de seleccionar un Pedido a atender")
        End If
    End Sub

    Private Sub btnNuevoPedido_Click(sender As Object, e As EventArgs) Handles btnNuevoPedido.Click
        FrmguiaPedido.fechaped = dtfecha.Value
        FrmguiaPedido.almacen = cboAlmacen.Text
        ' Id "0" with state "Nuevo" marks a new order rather than an existing one.
        FrmguiaPedido.lblpreg_id.Text = "0"
        FrmguiaPedido.estadopedido = "Nuevo"
        FrmguiaPedido.btngenerarguia.Text = "GenerarGuia"
        FrmguiaPedido.Show()
    End Sub

    Private Sub btnTraslados_Click(sender As Object, e As EventArgs) Handles btnTraslados.Click
        FrmMovInventario.Show()
    End Sub
End Class
