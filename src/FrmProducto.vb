' Manages product records: a grid lists products, and a hidden editing panel (GrupoProducto) is
' either filled from the selected row or cleared for a new entry. The xnew flag carries the mode
' between handlers. BtnNuevo sets it, saving or closing the panel clears it, and while it is set,
' grid selection changes leave the editor fields alone. Typing in txtdato1 re-runs VerProductos,
' which reloads the grid through a stored procedure filtered by that text. Saving builds an INSERT
' or UPDATE string from the editor controls, then sets txtdato1 so the grid refreshes to the saved
' product.
Imports System.Data.SqlClient

Public Class FrmProducto
    ''' <summary>
    ''' True while the panel is creating a new product; it decides INSERT versus UPDATE in
    ''' btnguardar_Click and makes dataproducto_SelectionChanged return early.
    ''' </summary>
    Private xnew As Boolean
    Private Cls As New clsBd
    Private Sub FrmProducto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MDIPrincipal.WindowState = FormWindowState.Maximized
        GrupoProducto.Location = New Point(35, 150)
        ' The combos are filled before VerProductos so that the first grid selection can set their
        ' Text to names they already contain.
        Cls.LlenarCBO(cbotipo, "Select tipo_nombre From TipoProducto Order by 1")
        Cls.LlenarCBO(CboClase, "Select clas_nombre From ClaseProducto")
        Cls.LlenarCBO(cboUMedida, "Select uni_nombre  from Unidad Order by uni_nombre")
        VerProductos()
        GrupoProducto.Visible = False
    End Sub
    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        GrupoProducto.Visible = False
        xnew = False
        txtdato1.Focus()
    End Sub
    Private Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click
        Dim sql As String
        Dim tipid, clasid, umedid As Integer
        Dim precvta As Double = 5.0
        Dim ctrlstock As String
        Dim id As Long
        ' Single quotes are doubled before the text is concatenated into SQL, so D'ORO becomes
        ' D''ORO.
        Dim codigo As String = Replace(Trim(txtcodigo.Text), "'", "''")
        Dim Nombre As String = Replace(Trim(UCase(txtnombre.Text)), "'", "''")
        Dim estado As String = Replace(Trim(cboestado.Text), "'", "''")
        ' Each combo's text is turned back into an id by looking up its name, so the displayed
        ' names must match the lookup tables exactly.
        tipid = Cls.buscarCodigo("Select tipo_id From TipoProducto Where tipo_nombre='" & Replace(cbotipo.Text, "'", "''") & "'")
        clasid = Cls.buscarCodigo("Select clas_id From ClaseProducto Where clas_nombre='" & Replace(CboClase.Text, "'", "''") & "'")
        umedid = Cls.buscarCodigo("Select uni_id From Unidad Where uni_nombre='" & Replace(cboUMedida.Text, "'", "''") & "'")
        ' Stock control is stored as the text "Si" or "No", while brand control is stored as 1 or
        ' 0.
        If optSi.Checked = True Then ctrlstock = "Si" Else ctrlstock = "No"
        Dim ctrlMarca As Byte
        If optMarcaSI.Checked = True Then ctrlMarca = 1 Else ctrlMarca = 0
        If xnew = True Then
            id = Cls.generarCodigo("Select max(prod_id) From Producto")
            txtid.Text = id
            ' The values are positional, so their order must follow the table's column order. The
            ' generated id is only shown in txtid, and the price is always 5.0.
            sql = "INSERT INTO PRODUCTO VALUES('" & codigo & "','" & Nombre & "'," & tipid & "," & umedid & "," & precvta & ",'" & ctrlstock & "'," & clasid & "," & ctrlMarca & ",'" & estado & "')"
            Cls.GuardarDatos(sql)
            ' Setting txtdato1 reloads the grid filtered by the first five characters of the name,
            ' so "ACEITE GIRASOL" filters on "ACEIT".
            txtdato1.Text = Microsoft.VisualBasic.Left(txtnombre.Text, 5)
        Else
            id = Val(txtid.Text)
            ' The price is not part of the update and keeps its stored value.
            sql = "UPDATE PRODUCTO SET prod_codigo='" & codigo & "',prod_nombre='" & Nombre & "',prod_tipo_id=" & tipid & ",prod_uni_id=" & umedid & ",prod_ctrlStock='" & ctrlstock & "',prod_clas_id=" & clasid & ",prod_controlMarca=" & ctrlMarca & ",prod_estado='" & estado & "'"
            sql = sql & " Where prod_id=" & id
            Cls.GuardarDatos(sql)
            txtdato1.Text = Microsoft.VisualBasic.Left(txtnombre.Text, 5)
        End If
        GrupoProducto.Visible = False
        xnew = False
    End Sub
    Private Sub txtdato1_TextChanged(sender As Object, e As EventArgs) Handles txtdato1.TextChanged
        ' Clearing the filter box does not reload the grid, so the last result stays.
        If txtdato1.Text = "" Then Exit Sub
        VerProductos()
    End Sub
    Private Sub btnmodificar_Click(sender As Object, e As EventArgs)
    End Sub
    Sub limpiarcampos()
        txtid.Text = ""
    End Sub
    Private Sub dataproducto_SelectionChanged(sender As Object, e As EventArgs) Handles dataproducto.SelectionChanged
        ' In new mode the grid refreshes as the name is typed; returning here keeps the
        ' half-entered fields.
        If xnew = True Then Exit Sub
        If dataproducto.Rows.Count = 0 Or dataproducto.CurrentCell Is Nothing Then Exit Sub
        Try
            ' The column indices follow the order of the btnvertodos query: 0 id, 1 code, 2 name,
            ' 3 type, 5 class, 6 unit, 7 stock, 8 brand flag, 9 status. Column 4 is not read.
            txtid.Text = dataproducto.Item(0, dataproducto.CurrentCell.RowIndex).Value
            txtcodigo.Text = dataproducto.Item(1, dataproducto.CurrentCell.RowIndex).Value
            txtnombre.Text = dataproducto.Item(2, dataproducto.CurrentCell.RowIndex).Value
            cbotipo.Text = dataproducto.Item(3, dataproducto.CurrentCell.RowIndex).Value
            cboUMedida.Text = dataproducto.Item(6, dataproducto.CurrentCell.RowIndex).Value
            Dim ctrlstock As String = dataproducto.Item(7, dataproducto.CurrentCell.RowIndex).Value
            Dim IsMarca As Byte = dataproducto.Item(8, dataproducto.CurrentCell.RowIndex).Value
            If IsMarca = 1 Then optMarcaSI.Checked = True Else OptMarcaNo.Checked = True
            cboestado.Text = dataproducto.Item(9, dataproducto.CurrentCell.RowIndex).Value
            CboClase.Text = dataproducto.Item(5, dataproducto.CurrentCell.RowIndex).Value
            If Trim(ctrlstock) = "Si" Then optSi.Checked = True Else OptNo.Checked = True
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub
    Private Sub btnTarifas_Click(sender As Object, e As EventArgs)
        GrupoProducto.Visible = False
    End Sub
    Private Sub txtnombre_TextChanged(sender As Object, e As EventArgs) Handles txtnombre.TextChanged
        ' Copies the new name into the filter box, which re-runs VerProductos so that similar
        ' existing products appear while typing.
        If xnew = True Then txtdato1.Text = txtnombre.Text
    End Sub
    Private Sub dataproducto_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dataproducto.CellContentClick
    End Sub
    Private Sub btnvertodos_Click(sender As Object, e As EventArgs) Handles btnvertodos.Click
        ' Lists at most 100 unfiltered rows, in the column order that
        ' dataproducto_SelectionChanged reads.
        Cls.LLenarGridview(dataproducto, "Select top 100 Prod_id,Codigo,Producto,TipoProducto,Marca,NombreClase, UnidadMedida,CtrlStock,CtrlMarca,Estado From V_Productos")
        GrupoProducto.Visible = False
    End Sub
    Private Sub BtnNuevo_Click(sender As Object, e As EventArgs) Handles BtnNuevo.Click
        xnew = True
        GrupoProducto.Enabled = True
        GrupoProducto.Visible = True
        txtid.Text = ""
        txtnombre.Text = ""
        txtcodigo.Text = ""
        cbotipo.Text = ""
        ' New products start as "Activo", while the unit and class combos keep their previous
        ' text.
        cboestado.Text = "Activo"
    End Sub
    Private Sub BtnEditar_Click(sender As Object, e As EventArgs) Handles BtnEditar.Click
        ' The panel edits whatever the last grid selection loaded into the fields.
        xnew = False
        GrupoProducto.Visible = True
    End Sub
    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Me.Close()
    End Sub
    Private Sub BtnAgregarMarca_Click(sender As Object, e As EventArgs) Handles BtnAgregarMarca.Click
        Dim frmProdMarca As New frmProductoMarca
        ' Val gives 0 for an empty or non-numeric id, which is treated as an unsaved product.
        Dim prodid As Long = Val(txtid.Text)
        Dim xsql As String
        Dim ProdControlMarca As Boolean
        If prodid = 0 Then
            MsgBox("Primero guarde el Producto para poder agregar marcas y Presentaciones")
            Exit Sub
        End If
        ' isnull turns a NULL flag into 0, so a product with no flag value has the flag switched
        ' on below.
        xsql = "select isnull(prod_controlMarca,0) as ControlMarca  from Producto Where prod_id=" & prodid
        ProdControlMarca = Cls.BuscarDatoX(xsql)
        If ProdControlMarca = False Then
            MsgBox("Se eta actualizando la Propiedad ControlMarca para poder agregar marcas")
            xsql = "update producto set prod_controlMarca=1 Where prod_id=" & prodid
            Cls.actualizaDato(xsql)
        End If
        ' The product id is assigned before ShowDialog so the modal form opens for this product.
        frmProdMarca.prod_id = prodid
        If frmProdMarca.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
    End Sub
    Private Sub optMarcaSI_CheckedChanged(sender As Object, e As EventArgs) Handles optMarcaSI.CheckedChanged
        GrupoMarca.Visible = True
    End Sub
    Private Sub OptMarcaNo_CheckedChanged(sender As Object, e As EventArgs) Handles OptMarcaNo.CheckedChanged
        GrupoMarca.Visible = False
    End Sub
    Private Sub VerProductos()
        Dim param As New List(Of SqlParameter)

        ' An empty filter is sent as DBNull rather than as an empty string.
        param.Add(New SqlParameter("@NombreProducto",
                                   If(String.IsNullOrEmpty(txtdato1.Text), DBNull.Value, CType(txtdato1.Text, Object))
                                   ))

        Cls.LLenarGridview2(dataproducto, "spProductos_Listar", param)
    End Sub
End Class
