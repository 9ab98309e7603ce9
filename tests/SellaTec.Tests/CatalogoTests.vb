Imports SellaTec.My

' Catálogo (botón Catálogo de la ventana principal): platos, precios por local, recetas y la carta de la web.
Public Class CatalogoTests
    Inherits PruebaDePantallas

    ''' <summary>
    ''' The form is read from MyProject.Forms, the default instance, so the test works on what the
    ''' Catálogo button opened only while that button shows the default instance.
    ''' </summary>
    Private Function AbrirCatalogo() As SellaTec.FrmCatalogo
        Principal.BtnCatalogo.PerformClick()
        Return MyProject.Forms.FrmCatalogo
    End Function

    ' Crea un plato con Nuevo y Guardar; devuelve su cat_id.
    Private Function NuevoPlato(f As SellaTec.FrmCatalogo) As Integer
        f.btnnuevo.PerformClick()
        ' The code takes minutes and seconds and the name takes hours down to milliseconds, so at
        ' 14:07:32.123 they read "T0732" and "PLATO 140732123".
        f.txtcodigo.Text = "T" & Now.ToString("mmss")
        f.txtnombre.Text = "PLATO " & Now.ToString("HHmmssfff")
        f.Txtdescripcion.Text = "De prueba"
        f.txtdescto.Text = "5"
        f.cboarea.Text = "COCINA"
        f.cbofamilia.Text = "Pollos"
        f.cbounidad.Text = "Porcion"
        f.btnguardar.PerformClick()
        ' Val gives 0 for an empty or non-numeric label, so a save that leaves no id shows up as
        ' id 0 in the callers' checks.
        Return Val(f.lblid.Text)
    End Function

    <Fact>
    Public Sub Plato_SeCreaYSeModifica()
        Using d = Ingresar("Admin", "456", "Local Central")
            Dim f = AbrirCatalogo()
            Dim id = NuevoPlato(f)
            Assert.True(id > 0)
            Dim nombre = f.txtnombre.Text
            f.btnmodificar.PerformClick()
            f.txtnombre.Text = nombre & " ESPECIAL"
            f.txtdescto.Text = "7.5"
            f.cbounidad.Text = "Unid"
            ' Only this second save runs inside the ComaDecimal scope, and the stored Descto must
            ' still read 7.50 from the typed "7.5".
            Using coma As New ComaDecimal()
                f.btnguardar.PerformClick()
            End Using
            ' Precio is 0.00 because no local price has been added yet, and a new plato comes back
            ' with Estado Activo.
            Dim r = Consultar("Select Nombre, Descripcion, Familia, Unidad, Precio, Descto, Area, Estado From V_Catalogo Where cat_id=@p0", id).Rows(0)
            Assert.Equal({nombre & " ESPECIAL", "De prueba", "Pollos", "Unid", "0.00", "7.50", "COCINA", "Activo"}, r.ItemArray.Select(Function(v) CStr(v)).ToArray())
            ' La grilla se recarga tras cada Guardar y al buscar desde tres letras: los campos siguen la fila elegida y no sale ningún error.
            Assert.Equal({CStr(id), nombre & " ESPECIAL"}, {CStr(Val(f.lblid.Text)), f.txtnombre.Text})
            ' Three letters are enough to start the search; the fields then switch to the row it
            ' selects, an existing plato whose name starts with LOM.
            f.txtdato.Text = "LOM"
            Assert.Equal("LOMO SALTADO", f.txtnombre.Text)
            Assert.Empty(d.Mensajes)
        End Using
    End Sub

    <Fact>
    Public Sub PrecioLocal_SeAgregaCambiaYQuita_SoloEnSuLocal()
        ' PorDefecto = Yes lets the removal confirmation below go through.
        Using d = Ingresar("Admin", "456", "Local Central", New Dialogos() With {.PorDefecto = DialogResult.Yes})
            Dim f = AbrirCatalogo()
            Dim id = NuevoPlato(f)
            f.TabControl1.SelectedTab = f.TabPage3
            f.cboLocal.Text = "Local Central" : f.txtprecioventa.Text = "20" : f.btnagregar.PerformClick()
            ' Elegido otra vez el plato, el precio de otro local se agrega sin tocar el de la primera fila.
            f.btnvertodos.PerformClick()
            ' Reselecting the plato's row in dgvDatos, whose column 0 holds the id, ties the next
            ' price to this plato.
            Elegir(f.dgvDatos, 0, CStr(id))
            f.cboLocal.Text = "AlmacenGeneral" : f.txtprecioventa.Text = "18" : f.btnagregar.PerformClick()
            ' With the Local Central row picked, the 22.5 price replaces that local's 20 instead
            ' of adding a third row, as the two-entry result shows.
            Elegir(f.DGVPrecios, 1, "Local Central")
            Using coma As New ComaDecimal()
                f.txtprecioventa.Text = "22.5" : f.btnagregar.PerformClick()
            End Using
            ' The lambda queries again on every call and joins the rows as "local=precio" with
            ' semicolons, ordered by local name.
            Dim precios = Function() String.Join(";", Consultar("Select nombrelocal, precio From V_Precios Where cat_id=@p0 Order by nombrelocal", id).Rows.Cast(Of DataRow).Select(Function(x) x(0) & "=" & x(1)))
            Assert.Equal("AlmacenGeneral=18.00;Local Central=22.50", precios())
            ' Quitar el precio de otro local se rechaza; el del propio local se quita tras confirmar.
            Elegir(f.DGVPrecios, 1, "AlmacenGeneral")
            f.btnquitar.PerformClick()
            Elegir(f.DGVPrecios, 1, "Local Central")
            f.btnquitar.PerformClick()
            Assert.Equal("AlmacenGeneral=18.00", precios())
            Assert.Contains("El local no le pertenece, seleccioe su Local", d.Mensajes)
            Assert.Contains("Esta seguro de quitar este precio para el Local de : Local Central ?", d.Mensajes)
            ' Exactly two messages, the rejection and the confirmation, so adding the prices
            ' showed none.
            Assert.Equal(2, d.Mensajes.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Receta_AgregaYQuitaInsumo()
        Using d = Ingresar("Admin", "456", "Local Central", New Dialogos() With {.PorDefecto = DialogResult.Yes})
            Dim f = AbrirCatalogo()
            Dim id = NuevoPlato(f)
            f.TabControl1.SelectedTab = f.TabPage2
            f.cboproductos.Text = "PAPA AMARILLA" : f.txtcantidad.Text = "0.35"
            Using coma As New ComaDecimal()
                f.btnagregarinsumo.PerformClick()
            End Using
            Dim receta = Function() Consultar("Select Insumo, Cantidad, Unidad From v_Receta Where cat_id=@p0", id)
            ' The quantity comes back with three decimals and the unit Kilo, which the form never
            ' set.
            Assert.Equal({"PAPA AMARILLA", "0.350", "Kilo"}, receta().Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
            Elegir(f.datareceta, 1, "PAPA AMARILLA")
            ' Disparar calls the grid's OnDoubleClick on the chosen row, which removes the insumo
            ' from the recipe.
            Disparar(f.datareceta, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal(0, receta().Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SincronizarWeb_EscribeLaCartaEnLaHoja()
        Using d = Ingresar("Admin", "456", "Local Central")
            Dim csv = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GoogleSheets", "YOUR_SPREADSHEET_ID_MenuGeneral.csv")
            ' Deleting the file first means the lines read below can only come from this sync.
            If IO.File.Exists(csv) Then IO.File.Delete(csv)
            AbrirCatalogo().BtnWeb.PerformClick()
            Assert.StartsWith("Sincronización correcta.", d.UltimoMensaje)
            Dim lineas = IO.File.ReadAllLines(csv)
            Assert.Equal("Local,Familia,Nombre,Descripcion,Precio,PrecioDescto", lineas(0))
            ' The plato row pairs 62.00 with 55.80, that is 62.00 less 10%.
            Assert.Contains("Local Central,Pollos,1 POLLO A LA BRASA,Con papas y ensalada,62.00,55.80", lineas)
        End Using
    End Sub
End Class
