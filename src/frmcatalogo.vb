''' <summary>
''' Manages catalog items through three linked grids: the items from V_Catalogo, the per-local
''' prices of the selected item, and its recipe of ingredient products. All three are keyed by the
''' item id held in lblid. Selecting an item row fills the edit fields, then reloads that item's
''' prices and recipe. Saving calls a stored procedure to insert or update the item, then reloads
''' the grid with only that row. Price and recipe edits keep their own record ids in lblprec_id and
''' lblrec_id, where zero means a new record, and every database call goes through the single clsBd
''' instance in ctrl.
''' </summary>
Public Class FrmCatalogo
    ''' <summary>
    ''' Shared by every handler, so every query and stored-procedure call on this form goes through
    ''' this one instance.
    ''' </summary>
    Dim ctrl As New clsBd

    Private Sub btnnuevo_Click(sender As Object, e As EventArgs) Handles btnnuevo.Click
        ' Val reads "00000" as 0, which btnguardar_Click treats as an insert rather than an
        ' update.
        lblid.Text = "00000"
        lblproducto.Text = "Producto Nuevo"
        txtcodigo.Text = ""
        txtnombre.Text = ""
        Txtdescripcion.Text = ""
        txtdescto.Text = ""
        txtprecio.Text = 0
        cboarea.Text = ""
        cboestado.Text = "Activo"
        cbofamilia.Text = ""
        cbounidad.Text = ""

        btnguardar.Enabled = True

        txtcodigo.Focus()
        ' Val("00000") is 0, so the price grid is queried with cat_id=0 instead of the previously
        ' selected item's id.
        VerPrecioslocal(Val(lblid.Text))
    End Sub

    ''' <summary>
    ''' Fills the unit, family, active-local and active-product lists first; VerDatos then binds the
    ''' grid, which can fire SelectionChanged and fill the edit fields.
    ''' </summary>
    Private Sub FrmCatalogo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim consulta As String
        consulta = "Select uni_nombre From Unidad Order by 1"
        ctrl.LlenarCBO(cbounidad, consulta)

        consulta = "Select fam_nombre From FamiliaCat Order by 1"
        ctrl.LlenarCBO(cbofamilia, consulta)
        consulta = "Select Loc_Nombre from Locales Where  loc_estado='Activo'"
        ctrl.LlenarCBO(cboLocal, consulta)

        consulta = "Select Prod_Nombre From Producto Where prod_estado='Activo' Order by 1"
        ctrl.LlenarCBO(cboproductos, consulta)
        VerDatos()
    End Sub
    ''' <summary>
    ''' The checkbox shows either inactive or active items, never both, sorted by name and then
    ''' code.
    ''' </summary>
    Private Sub VerDatos()
        Dim SQL As String
        If chkverinactivos.Checked Then
            SQL = "Select cat_id,Codigo,Nombre,Descripcion,Precio,Familia,Unidad,Descto,Area,Estado from V_Catalogo Where estado='Inactivo' Order by Nombre,Codigo"
        Else
            SQL = "Select cat_id,Codigo,Nombre,Descripcion,Precio,Familia,Unidad,Descto,Area,Estado from V_Catalogo Where estado='Activo' Order by Nombre,Codigo"
        End If
        ctrl.LLenarGridview(dgvDatos, SQL)
    End Sub
    ''' <summary>
    ''' Used after a save so the grid holds only the saved row.
    ''' </summary>
    Private Sub VerDatosID(ID As Integer)
        Dim SQL As String
        SQL = "Select cat_id,Codigo,Nombre,Descripcion,Precio,Familia,Unidad,Descto,Area,Estado from V_Catalogo  Where cat_id=" & ID
        ctrl.LLenarGridview(dgvDatos, SQL)
    End Sub

    Private Sub dgvDatos_SelectionChanged(sender As Object, e As EventArgs) Handles dgvDatos.SelectionChanged
        ' Rebinding the grid can leave no current cell, and indexing its row would then fail.
        If dgvDatos.CurrentCell Is Nothing Then Exit Sub
        ' A failed conversion, such as a DBNull cell assigned to Text, is shown in a message box
        ' and stops the rest of the load.
        Try
            lblid.Text = dgvDatos.Item(0, dgvDatos.CurrentCell.RowIndex).Value
            txtcodigo.Text = dgvDatos.Item(1, dgvDatos.CurrentCell.RowIndex).Value
            lblproducto.Text = UCase(dgvDatos.Item(2, dgvDatos.CurrentCell.RowIndex).Value)
            txtnombre.Text = dgvDatos.Item(2, dgvDatos.CurrentCell.RowIndex).Value
            Txtdescripcion.Text = dgvDatos.Item(3, dgvDatos.CurrentCell.RowIndex).Value
            txtprecio.Text = dgvDatos.Item(6, dgvDatos.CurrentCell.RowIndex).Value
            cbofamilia.Text = dgvDatos.Item(4, dgvDatos.CurrentCell.RowIndex).Value
            cbounidad.Text = dgvDatos.Item(5, dgvDatos.CurrentCell.RowIndex).Value
            txtdescto.Text = dgvDatos.Item(7, dgvDatos.CurrentCell.RowIndex).Value
            cboarea.Text = dgvDatos.Item(8, dgvDatos.CurrentCell.RowIndex).Value
            cboestado.Text = dgvDatos.Item(9, dgvDatos.CurrentCell.RowIndex).Value

            VerPrecioslocal(Val(lblid.Text))
            ' Binding the price grid loads its first row into the price fields, so they are cleared
            ' afterwards and the record number resets to "00000": the next Agregar inserts a new
            ' price unless a price row is picked.
            txtprecioventa.Text = ""
            cboLocal.Text = ""
            lblprec_id.Text = "00000"
            ' Pads the id to five digits: for id 42, "0000042" is cut to its last five characters,
            ' "00042".
            lblid.Text = Microsoft.VisualBasic.Right("00000" & lblid.Text, 5)
            VerReceta()
            ' Reuses the new-ingredient handler to clear the recipe fields, leaving lblrec_id
            ' empty, which Val reads as 0.
            btnnuevoinsumo_Click(sender, e)

        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Doubles single quotes in text fields so they fit inside SQL string literals. Numbers go
    ''' through Val, so non-numeric text becomes 0.
    ''' </summary>
    Private Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click
        Dim id As Integer
        Dim datos As String
        Dim Nombre As String
        Dim Descripcion As String
        Dim Codigo As String
        Dim Descto As Double
        Dim Precio As Double
        Dim Area As String
        Dim Estado As String
        Dim Familia As String
        Dim Unidad As String

        ' An id of "00000" converts to 0 and selects the insert branch below.
        id = lblid.Text
        Codigo = Replace(txtcodigo.Text, "'", "''")
        Nombre = Replace(txtnombre.Text, "'", "''")
        Descripcion = Replace(Txtdescripcion.Text, "'", "''")
        Descto = Val(txtdescto.Text)
        Precio = Val(txtprecio.Text)
        Area = Replace(cboarea.Text, "'", "''")
        Estado = Replace(cboestado.Text, "'", "''")
        Familia = Replace(cbofamilia.Text, "'", "''")
        Unidad = Replace(cbounidad.Text, "'", "''")

        If Nombre = "" Then
            MsgBox("El nombre del producto no puede ser nulo", vbCritical, " E R R O R")
            Exit Sub
        End If
        '------------------verificar familia
        Dim familiaID, unidadID As Integer
        ' Family and unit names are resolved to ids. A result of 0 is treated as a name that
        ' matched nothing.
        familiaID = ctrl.buscarDato("Select fam_id FRom FamiliaCat Where fam_nombre='" & Familia & "'")
        unidadID = ctrl.buscarDato("Select uni_id From unidad Where uni_nombre='" & Unidad & "'")
        If familiaID = 0 Or unidadID = 0 Or Area = "" Then
            MsgBox("El nombre de familia,unidad o Área no son Correctas", MsgBoxStyle.Critical, " E R R O R")
            Exit Sub
        End If

        If id = 0 Then
            ' Str formats numbers with a period as decimal separator whatever the culture. For
            ' example, 12.5 gives " 12.5", with a leading space for the sign.
            datos = "'" & Codigo & "','" & Nombre & "','" & Descripcion & "'," & familiaID & "," & unidadID & "," & Str(Precio) & "," & Str(Descto) & ",'" & Area & "'"
            ' The returned id is written to lblid, so later saves of this item take the update
            ' branch.
            id = ctrl.actualizaDato2("spCatalogo_insert " & datos)
            lblid.Text = id
        Else
            ' Only the update sends Estado; the insert call passes no state.
            datos = id & ",'" & Codigo & "','" & Nombre & "','" & Descripcion & "'," & familiaID & "," & unidadID & "," & Str(Precio) & "," & Str(Descto) & ",'" & Area & "','" & Estado & "'"
            ctrl.actualizaDato("spCatalogo_update " & datos)

        End If
        VerDatosID(id)
        ' Stays disabled until Nuevo or Modificar enables it again.
        btnguardar.Enabled = False

    End Sub

    Private Sub btnmodificar_Click(sender As Object, e As EventArgs) Handles btnmodificar.Click
        btnguardar.Enabled = True
        txtcodigo.Focus()
    End Sub

    Private Sub txtdato_TextChanged(sender As Object, e As EventArgs) Handles txtdato.TextChanged
        Dim SQL As String
        ' Searches only from three characters on; shorter text leaves the grid unchanged.
        If txtdato.Text.Length < 3 Then Exit Sub


        If chkverinactivos.Checked Then
            SQL = "Select cat_id,Codigo,Nombre,Descripcion,Precio,Familia,Unidad,Descto,Area,Estado from V_Catalogo  Where estado='Inactivo' and Nombre like '%" & Replace(txtdato.Text, "'", "''") & "%'"
        Else
            SQL = "Select cat_id,Codigo,Nombre,Descripcion,Precio,Familia,Unidad,Descto,Area,Estado from V_Catalogo  Where estado='Activo' and Nombre like '%" & Replace(txtdato.Text, "'", "''") & "%'"
        End If
        ctrl.LLenarGridview(dgvDatos, SQL)

    End Sub

    Private Sub btnagregar_Click(sender As Object, e As EventArgs) Handles btnagregar.Click
        ' aqui va a guardar los precios por local.
        If cboLocal.Text = "" Or Val(txtprecioventa.Text) = 0 Then
            MsgBox("Los datos estan incompletos...verificar", vbCritical, " E R R O R")
            Exit Sub
        End If
        Dim SQL As String
        Dim xlocal As Integer
        xlocal = ctrl.buscarDato("Select loc_id From Locales Where loc_nombre='" & Replace(cboLocal.Text, "'", "''") & "'")
        Dim idprd As Integer
        idprd = Val(lblid.Text)
        If idprd = 0 Then
            MsgBox("Debe de seleccionar un producto del Catalogo para asignarle precio", vbCritical, "E R R O R")
            Exit Sub
        End If
        If modgen.xloc_id <> xlocal And (UCase(modgen.xlocalus) <> "TODOS") Then
            MsgBox("El local no le pertenece, seleccioe su Local", vbCritical, "E R R O R")
            Exit Sub
        End If
        Dim xprecio As Double
        Dim idp As Long
        xprecio = Val(txtprecioventa.Text)
        ' A zero price id, set after each save or by Limpiar, inserts a new price. The id of a
        ' picked price row updates that row.
        idp = Val(lblprec_id.Text)

        If idp = 0 Then
            SQL = xlocal & "," & idprd & "," & Str(xprecio)
            ctrl.actualizaDato("spPrecio_insert " & SQL)

        Else
            SQL = idp & "," & xlocal & "," & idprd & "," & Str(xprecio)
            ctrl.actualizaDato("spPrecio_update " & SQL)

        End If
        VerPrecioslocal(idprd)
        lblprec_id.Text = "00000"
        txtprecioventa.Text = ""
        cboLocal.Text = ""
        cboLocal.Focus()

    End Sub
    ''' <summary>
    ''' cat_id is an Integer, so only digits are appended to the query.
    ''' </summary>
    Private Sub VerPrecioslocal(cat_id As Integer)
        Dim SQL As String
        SQL = "Select prec_id,nombrelocal,codigo,producto,precio From V_Precios Where cat_id=" & cat_id
        ctrl.LLenarGridview(DGVPrecios, SQL)
    End Sub

    Private Sub DGVPrecios_SelectionChanged(sender As Object, e As EventArgs) Handles DGVPrecios.SelectionChanged
        If DGVPrecios.CurrentCell Is Nothing Then Exit Sub
        Try
            ' Pads the price id to five digits like the item id; Val drops the padding when it is
            ' read back.
            lblprec_id.Text = Microsoft.VisualBasic.Right("00000" & DGVPrecios.Item(0, DGVPrecios.CurrentCell.RowIndex).Value, 5)
            cboLocal.Text = DGVPrecios.Item(1, DGVPrecios.CurrentCell.RowIndex).Value
            txtprecioventa.Text = DGVPrecios.Item(4, DGVPrecios.CurrentCell.RowIndex).Value

        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

    End Sub

    Private Sub btnlimpiar_Click(sender As Object, e As EventArgs) Handles btnlimpiar.Click
        lblprec_id.Text = "00000"
        cboLocal.Text = ""
        txtprecioventa.Text = ""
        cboLocal.Focus()
    End Sub

    Private Sub btnquitar_Click(sender As Object, e As EventArgs) Handles btnquitar.Click
        Try
            Dim rpta
            Dim xid_pre As Integer
            Dim xlocal As String
            xid_pre = Val(lblprec_id.Text)
            ' The local name comes from the grid's current row, while the id comes from
            ' lblprec_id. They refer to the same price only when that row was picked through
            ' DGVPrecios_SelectionChanged. With no current row this throws and is reported below.
            xlocal = DGVPrecios.Item(1, DGVPrecios.CurrentCell.RowIndex).Value
            ' Deletion compares the row's local name with modgen.xlocal, ignoring letter case.
            If UCase(xlocal) <> UCase(modgen.xlocal) Then
                MsgBox("El local no le pertenece, seleccioe su Local", MsgBoxStyle.Critical, "E R R O R")
                Exit Sub
            End If

            rpta = MsgBox("Esta seguro de quitar este precio para el Local de : " & xlocal & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Advertencia")
            If rpta = MsgBoxResult.Yes Then
                Dim sSQL As String
                sSQL = "Delete Precios Where prec_id=" & xid_pre
                ctrl.actualizaDato(sSQL)
                VerPrecioslocal(Val(lblid.Text))
                ' Returns the price fields to the new-price state.
                btnlimpiar_Click(sender, e)

            End If

        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

    End Sub

    Private Sub btnvertodos_Click(sender As Object, e As EventArgs) Handles btnvertodos.Click
        VerDatos()
    End Sub

    Private Sub btnInsumos_Click(sender As Object, e As EventArgs) Handles btnInsumos.Click

        ' Shown modally and disposed afterwards, so the form's default instance is created fresh
        ' on the next click.
        FrmProducto.ShowDialog()
        FrmProducto.Dispose()

    End Sub

    Private Sub btnagregarinsumo_Click(sender As Object, e As EventArgs) Handles btnagregarinsumo.Click
        Dim SQL As String
        Dim xidreceta As Long
        Dim xidcat As Long
        Dim xinsumo As String
        Dim xcant As Double
        Dim xiding As Integer

        ' An empty or zero lblrec_id is sent as 0. The procedure receives the recipe id, item id,
        ' ingredient product id and quantity, in that order.
        xidreceta = Val(lblrec_id.Text)
        xidcat = Val(lblid.Text)
        xinsumo = cboproductos.Text
        xcant = Val(txtcantidad.Text)
        ' Resolves the ingredient name to a product id; the combo lists only active products.
        xiding = ctrl.buscarDato("Select prod_id From Producto where prod_nombre='" & Replace(xinsumo, "'", "''") & "'")
        SQL = xidreceta & "," & xidcat & "," & xiding & "," & Str(xcant)
        ctrl.actualizaDato("spReceta_Insert " & SQL)
        VerReceta()
        ' Reset to "000", which Val reads as 0 for the next insert.
        lblrec_id.Text = "000"
        cboproductos.Text = ""
        txtcantidad.Text = ""
    End Sub
    ''' <summary>
    ''' Loads ingredients for whatever id lblid holds at the time, so callers set lblid first.
    ''' </summary>
    Private Sub VerReceta()
        Dim SQL As String
        Dim xid As Long
        xid = Val(lblid.Text)
        SQL = "Select rec_id,Insumo,Cantidad,Unidad from v_Receta Where cat_id=" & xid
        ctrl.LLenarGridview(datareceta, SQL)

    End Sub

    Private Sub datareceta_DoubleClick(sender As Object, e As EventArgs) Handles datareceta.DoubleClick
        Try
            Dim SQL As String
            Dim xrec_id As Integer
            ' Deletes the recipe row under the current cell after confirmation. With no current
            ' cell this throws and is reported below.
            xrec_id = datareceta.Item(0, datareceta.CurrentCell.RowIndex).Value

            If MsgBox("Esta seguro de eliminar el insumo de lareceta", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Advertencia") = MsgBoxResult.Yes Then
                SQL = "Delete Receta Where rec_id=" & xrec_id
                ctrl.actualizaDato(SQL)
                VerReceta()
            End If


        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

    End Sub

    Private Sub datareceta_SelectionChanged(sender As Object, e As EventArgs) Handles datareceta.SelectionChanged
        Try
            ' Errors here, such as a missing current cell, are ignored and leave the fields
            ' unchanged.
            lblrec_id.Text = datareceta.Item(0, datareceta.CurrentCell.RowIndex).Value
            cboproductos.Text = datareceta.Item(1, datareceta.CurrentCell.RowIndex).Value
            txtcantidad.Text = datareceta.Item(2, datareceta.CurrentCell.RowIndex).Value

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnnuevoinsumo_Click(sender As Object, e As EventArgs) Handles btnnuevoinsumo.Click
        lblrec_id.Text = ""
        cboproductos.Text = ""
        txtcantidad.Text = ""
    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub dgvDatos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDatos.CellContentClick

    End Sub
    Private Sub BtnWeb_Click(sender As Object, e As EventArgs) Handles BtnWeb.Click
        Dim dt As New DataTable

        ' The table from spCatalogo goes to clsGoogleSheets.Actualizar with the sheet name
        ' "MenuGeneral". The row count is reported only when that call returns True.
        dt = ctrl.LlenarDT("spCatalogo")
        If clsGoogleSheets.Actualizar(dt,
                                      "YOUR_SPREADSHEET_ID",
                                      "MenuGeneral") Then
            MessageBox.Show("Sincronización correcta." & vbCrLf & "Registros enviados: " & dt.Rows.Count)
        End If
    End Sub
End Class
