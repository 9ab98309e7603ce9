''' <summary>
''' Edits one inventory movement document and its article lines, either a transfer between two
''' almacenes (Traslado) or a single-almacén movement whose direction comes from NroMov. The caller
''' sets NroMov, AlmacenO, AlmacenD and Traslado before showing the form, because Load reads them to
''' fill and lock the combos, builds the article autocomplete list, and loads any saved lines for
''' the ids in lblid and LblTipoInvId. Nuevo or Modifica set xnew. Guardar then resolves the type
''' and local ids, inserts or updates the header through stored procedures, deletes the document's
''' existing inventory rows and re-inserts one row per list line. Finally it refreshes
''' FrmMovInventario and closes.
''' </summary>
Public Class FrmAsignacionArticulos
    Dim cls As New clsBd
    Dim cad As String
    ''' <summary>
    ''' Starts False, so saving without pressing Nuevo takes the update path, which rejects a zero
    ''' id in lblid.
    ''' </summary>
    Dim xnew As Boolean
    ''' <summary>
    ''' Value 1 or 2 selects the TIPOINV_MOV filter in Nuevo, is passed to sp_inventario_nuevo, and
    ''' gates the article search; any other value disables that search.
    ''' </summary>
    Public NroMov As Byte
    Public AlmacenO As String
    Public AlmacenD As String
    Public Traslado As Boolean

    Private Sub FrmAsignacionArticulos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        cad = "Select Loc_Nombre from Locales where loc_estado  ='Activo'"
        ' For a "CAJA" operator both almacenes are preset from the caller's values and locked
        ' before the combos are filled.
        If UCase(xcopera) = "CAJA" Then
            CboalmacenO.Enabled = False
            CboalmacenO.Text = AlmacenO
            cboAlmacenD.Text = AlmacenD
            cboAlmacenD.Enabled = False
        Else
            CboalmacenO.Enabled = True
        End If
        cls.LlenarCBO(CboalmacenO, cad)
        cls.LlenarCBO(cboAlmacenD, cad)
        If Traslado Then
            cboAlmacenD.Enabled = True
        Else
            CboMovimiento.Enabled = True
            cboAlmacenD.Enabled = False
        End If

        ' verDatos reads lblid and LblTipoInvId, so the caller must set them first; left empty,
        ' both give 0 and the query asks for doc_id=0.
        Autocompletar()
        verDatos()

    End Sub

    Private Sub BntNuevo_Click(sender As Object, e As EventArgs) Handles BntNuevo.Click
        GroupBox1.Enabled = True
        cboAlmacenD.Text = ""
        CboalmacenO.Text = ""

        TxtNroDoc.Text = ""
        ' The observation defaults to the movement name; CboMovimiento_SelectedIndexChanged
        ' overwrites it on each later selection.
        txtobserv.Text = CboMovimiento.Text
        ' Val of this placeholder is 0, which Guardar treats as no document yet.
        lblid.Text = "0000000"
        xnew = True
        If Traslado Then
            cboAlmacenD.Enabled = True
            CboMovimiento.Text = "Transferencia"
            CboMovimiento.Enabled = False
            CboalmacenO.Text = AlmacenO
            cad = "Select Loc_Nombre from Locales where loc_estado  ='Activo'"
            cls.LlenarCBO(cboAlmacenD, cad)
        Else
            CboalmacenO.Text = AlmacenO
            cboAlmacenD.Enabled = False
            ' NroMov 1 lists TIPOINV_MOV=1 types; every other value lists TIPOINV_MOV=2 types.
            If NroMov = 1 Then
                cad = "SELECT TipoInv_Nombre From TipoInventario WHERE TIPOINV_MOV=1 and tipoinv_codSunat <>02"
                cls.LlenarCBO(CboMovimiento, cad)
            Else

                cad = "SELECT TipoInv_Nombre From TipoInventario WHERE TIPOINV_MOV=2 and tipoinv_codSunat <>10"
                cls.LlenarCBO(CboMovimiento, cad)

            End If
        End If
        BtnGuardar.Enabled = True
    End Sub

    Private Sub BtnModifica_Click(sender As Object, e As EventArgs) Handles BtnModifica.Click
        GroupBox1.Enabled = True

        xnew = False
        BtnGuardar.Enabled = True
    End Sub

    Private Sub BtnGuardar_Click(sender As Object, e As EventArgs) Handles BtnGuardar.Click
        Dim xid As Long = Val(lblid.Text)
        ' Date and time as "yyyyMMdd HH:mm" for the header and non-transfer lines; transfer lines
        ' use the date-only xfecha2.
        Dim xfec As String = Format(DtpFecDespacho.Value, "yyyyMMdd HH:mm")
        ' Single quotes are doubled because the text is spliced into SQL, so 5'A is sent as 5''A.
        Dim nrodoc As String = Replace(TxtNroDoc.Text, "'", "''")
        Dim xtipoinvid As Integer
        Dim xtipdoc As Integer = 13
        Dim i As Integer
        Dim xprec As Double
        Dim xcant As Double
        Dim nrolocal As String = xlocal
        Dim estado As String = "Activo"
        Dim xobserva As String = Replace(txtobserv.Text, "'", "''")
        ' Byte holders, so loc_id values must fit 0 to 255 for the conversion of the lookup
        ' result.
        Dim CodOriD As Byte
        Dim CodDestino As Byte
        Dim xfecha2 As String

        ' Checked before any database write, so an empty list changes nothing.
        If lstVdetalle.Items.Count = 0 Then
            MsgBox("No hay detalles para guardar", vbCritical, "E R R OR")
            Exit Sub
        End If

        If Traslado Then
            ' Compared by displayed name; equal names are rejected before any lookup.
            If CboalmacenO.Text = cboAlmacenD.Text Then
                MsgBox("No puede hacer una trasnferencia entre almacenes del mismo número", vbCritical, "E R R O R")
                Exit Sub
            End If
            ' A transfer always uses the type whose agrupacion is Transferencia with
            ' TipoInv_Mov=2, ignoring CboMovimiento.
            cad = "SELECT TipoInv_id From TipoInventario WHERE agrupacion='Transferencia' And TipoInv_Mov=2"
            xtipoinvid = cls.buscarCodigo(cad)
            cad = "Select loc_id From Locales Where  loc_nombre='" & Replace(CboalmacenO.Text, "'", "''") & "'"
            CodOriD = cls.buscarDato(cad)

            cad = "Select loc_id From Locales Where  loc_nombre='" & Replace(cboAlmacenD.Text, "'", "''") & "'"
            CodDestino = cls.buscarDato(cad)

        Else
            cad = "SELECT TipoInv_id From TipoInventario WHERE TipoInv_Nombre='" & Replace(CboMovimiento.Text, "'", "''") & "'"
            xtipoinvid = cls.buscarCodigo(cad)
            ' A name not found in TipoInventario gives 0, caught here; the transfer path has no
            ' such check.
            If xtipoinvid = 0 Then
                MsgBox("No se selecciono correctamente el tipo de Movimeinto", vbCritical, "Error")
                Exit Sub
            End If

            cad = "Select loc_id From Locales Where  loc_nombre='" & Replace(CboalmacenO.Text, "'", "''") & "'"


            CodOriD = cls.buscarDato(cad)
            ' A non-transfer movement stays inside one local, so destination equals origin.
            CodDestino = CodOriD
        End If

        If xnew Then
            ' Argument order for the insert procedure: date, type, document type, origin,
            ' destination, user Xus, local, observation, document number.
            cad = "'" & xfec & "'," & xtipoinvid _
            & "," & xtipdoc & "," & CodOriD & "," & CodDestino _
            & ",'" & Xus _
            & "','" & xlocal & "','" & xobserva & "','" & nrodoc & "'"
            ' The returned id is written back to lblid so the line inserts below and later saves
            ' refer to the new header.
            xid = cls.actualizaDato2("spMovInventario_insert " & cad)
            lblid.Text = xid

        Else
            xid = Val(lblid.Text)
            If xid = 0 Then
                MsgBox("EL nro de Movimiento no se selcciono correctamente", vbCritical, "ERRROR")
                Exit Sub
            End If
            ' The update procedure takes a different order: id, date, type, document type,
            ' document number, origin, destination, user, local, estado, observation.
            cad = "" & xid & ",'" & xfec & "'," _
            & "" & xtipoinvid & "" _
            & "," & xtipdoc _
            & ",'" & nrodoc & "'," & CodOriD & "," & CodDestino _
            & ",'" & Xus _
            & "','" & nrolocal & "','" & estado & "','" & xobserva & "'"
            cls.actualizaDato("spMovInventario_update " & cad)
        End If

        xfecha2 = Format(DtpFecDespacho.Value, "yyyyMMdd")
        If Traslado Then
            ' Clearing this document's rows with type above 2 before re-adding every line makes a
            ' repeat save replace the lines instead of duplicating them.
            cad = "Delete Inventario Where inv_tipoinv_id>2 And   inv_doc_id=" & xid
            cls.actualizaDato(cad)

            For Each item As ListViewItem In lstVdetalle.Items
                i = Val(item.Text)
                ' SubItems(0) is the item text (product id), so indices 2 and 3 are the quantity
                ' and cost columns added by BtnAdd or verDatos.
                xprec = Val(item.SubItems(3).Text)
                xcant = Val(item.SubItems(2).Text)
                cad = xid & ",'" & xfecha2 & "'," & i & "," & xcant _
                               & "," & xprec & "," & CodOriD & "," & CodDestino
                Call cls.actualizaDato("sp_inventario_traslado " & cad)

            Next

        Else
            ' Only rows of this document with the current type id are replaced; rows of other
            ' types on the same document stay.
            cad = "Delete Inventario Where inv_tipoinv_id<>2 And  inv_doc_id=" & xid & " And inv_tipoinv_id=" & xtipoinvid
            cls.actualizaDato(cad)
            For Each item As ListViewItem In lstVdetalle.Items
                i = Val(item.Text)
                xprec = Val(item.SubItems(3).Text)
                xcant = Val(item.SubItems(2).Text)
                cad = "" & CodOriD & "," & xid & ",'" & xfec & "'," & xtipoinvid _
               & "," & i & "," & xcant & "," & xprec & "," & NroMov
                Call cls.actualizaDato("sp_inventario_nuevo " & cad)
            Next
        End If

        If lblid.Text <> "" Then
            GrupoDet.Visible = True
        End If
        BtnGuardar.Enabled = False
        ' The list form is refreshed before closing so it shows the saved movement.
        FrmMovInventario.VerMovis()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Fills lstVdetalle in the same column order BtnAdd uses (product id, article, quantity,
    ''' price), so Guardar reads saved and new lines alike.
    ''' </summary>
    Sub verDatos()
        Dim cad As String
        Dim xid As Long = Val(lblid.Text)
        Dim xtipoinvid As Integer = Val(LblTipoInvId.Text)

        cad = "Select prod_id,Articulo,cantidad,Precio from V_Inventario Where doc_id=" & xid & " and TipoInv_Id=" & xtipoinvid
        Dim i As Integer

        lstVdetalle.Items.Clear()
        Dim dt As New DataTable


        dt = cls.LlenarDT(cad)
        Dim item As New ListViewItem


        For i = 0 To dt.Rows.Count - 1
            item = lstVdetalle.Items.Add(dt(i)(0))
            item.SubItems.Add(dt(i)(1))
            item.SubItems.Add(dt(i)(2))
            item.SubItems.Add(dt(i)(3))
        Next
    End Sub

    Private Sub renewdtped()
        Txtart_id.Text = ""
        TxtArticulo.Text = ""
        txtcosto.Text = ""
        txtstock.Text = ""
        TxtCantidad.Text = ""
    End Sub

    ''' <summary>
    ''' Opens the article search only when NroMov is 1 or 2, passing the origin almacén name; the
    ''' modal form is disposed after it closes.
    ''' </summary>
    Private Sub Txtart_id_DoubleClick(sender As Object, e As EventArgs) Handles Txtart_id.DoubleClick
        If NroMov = 1 Then
            FrmBuscaArticulos.xfrom = "ASIGNA"
            FrmBuscaArticulos.almao = CboalmacenO.Text
            FrmBuscaArticulos.ShowDialog()
            FrmBuscaArticulos.Dispose()
        ElseIf NroMov = 2 Then
            FrmBuscaArticulos.xfrom = "ASIGNA"
            FrmBuscaArticulos.almao = CboalmacenO.Text
            FrmBuscaArticulos.ShowDialog()
            FrmBuscaArticulos.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Stores the chosen type id in LblTipoInvId, which verDatos uses to pick the lines to show.
    ''' </summary>
    Private Sub CboMovimiento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboMovimiento.SelectedIndexChanged
        Dim codmov As Integer
        cad = "Select TipoInv_id  From TipoInventario where TipoInv_Nombre ='" & Replace(CboMovimiento.Text, "'", "''") & "'"
        codmov = cls.buscarCodigo(cad)
        LblTipoInvId.Text = codmov
        txtobserv.Text = CboMovimiento.Text
    End Sub

    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles BtnCancelar.Click
        Me.Close()
    End Sub

    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        Dim itm As New ListViewItem
        ' Val turns empty or non-numeric text into 0, so a missing product id or quantity is
        ' rejected below; a zero cost is accepted.
        Dim codigo As Long = Val(Txtart_id.Text)
        Dim articulo As String = TxtArticulo.Text
        Dim costo As Double = Val(txtcosto.Text)
        Dim cantidad As Double = Val(TxtCantidad.Text)

        If codigo = 0 Then
            MsgBox("Seleccione correctamente el Producto", vbCritical, "E R R O R")
            Exit Sub
        End If
        If cantidad = 0 Then
            MsgBox("Digite la cantidad", vbCritical, "E R R O R")
            Exit Sub
        End If

        ' No duplicate check: adding the same product twice yields two separate lines, each saved
        ' as its own row.
        itm = lstVdetalle.Items.Add(codigo)
        itm.SubItems.Add(articulo)
        itm.SubItems.Add(cantidad)
        itm.SubItems.Add(costo)
        ' txtcosto is not cleared, so the previous cost stays until another article is chosen.
        TxtCantidad.Text = ""
        TxtArticulo.Text = ""
        txtstock.Text = ""
        Txtart_id.Text = ""
        Txtart_id.Focus()


    End Sub

    Private Sub Txtart_id_StyleChanged(sender As Object, e As EventArgs) Handles Txtart_id.StyleChanged

    End Sub

    Private Sub Txtart_id_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtart_id.KeyDown

        If e.KeyCode = Keys.Return Then
            If NroMov = 1 Then
                FrmBuscaArticulos.xfrom = "ASIGNA"
                FrmBuscaArticulos.almao = CboalmacenO.Text
                FrmBuscaArticulos.ShowDialog()
                FrmBuscaArticulos.Dispose()
            ElseIf NroMov = 2 Then
                FrmBuscaArticulos.xfrom = "ASIGNA"
                FrmBuscaArticulos.almao = CboalmacenO.Text
                FrmBuscaArticulos.ShowDialog()
                FrmBuscaArticulos.Dispose()
            End If
        End If
    End Sub


    Private Sub TxtArticulo_TextChanged(sender As Object, e As EventArgs) Handles TxtArticulo.TextChanged

    End Sub
    Private Sub Autocompletar()
        Dim cad As String
        Dim acol As New AutoCompleteStringCollection()
        Dim dtarticulos As New DataTable
        ' Each entry is "name|id", for example "Tornillo|15", which TxtArticulo_KeyDown splits
        ' back apart.
        cad = "Select  prod_nombre + '|'+cast(prod_id as varchar ) as prod_nombre from Producto Where prod_estado = 'Activo'"
        Dim indice As Integer
        dtarticulos = cls.LlenarDT(cad)

        For indice = 0 To dtarticulos.Rows.Count - 1
            acol.Add(dtarticulos(indice)("prod_nombre").ToString)
        Next indice

        TxtArticulo.AutoCompleteCustomSource = acol

    End Sub

    Private Sub TxtArticulo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtArticulo.KeyDown
        If e.KeyCode = Keys.Return Then
            Dim xtext() As String
            ' For "Tornillo|15" this sets Txtart_id to 15 and the article text to "Tornillo"; text
            ' without a '|' leaves every field unchanged.
            xtext = TxtArticulo.Text.Split("|"c)
            If xtext.Length > 1 Then
                Txtart_id.Text = xtext(1)
                TxtArticulo.Text = xtext(0)
                TxtCantidad.Focus()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Removes only the first selected line from the list; the database changes only when Guardar
    ''' deletes and re-inserts the lines.
    ''' </summary>
    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        Dim detid As Integer
        Dim xcant As Integer
        Dim xprec As Double
        Dim itm As New ListViewItem

        Try
            ' With nothing selected, Item(0) throws, and the empty Catch makes the click do
            ' nothing; a non-numeric quantity also throws here and the line is kept.
            detid = Val(lstVdetalle.SelectedItems.Item(0).Text)
            xcant = lstVdetalle.SelectedItems.Item(0).SubItems(2).Text
            xprec = lstVdetalle.SelectedItems.Item(0).SubItems(3).Text


            lstVdetalle.SelectedItems(0).Remove()


        Catch ex As Exception
        End Try

    End Sub


    Private Sub lstVdetalle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstVdetalle.SelectedIndexChanged

    End Sub
End Class
