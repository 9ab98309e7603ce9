Imports SellaTec.My

' Proveedores (menú Mantenimiento > Proveedores), con departamento, provincia y distrito.
Public Class ProveedorTests
    Inherits PruebaDePantallas

    <Fact>
    Public Sub Proveedor_SeCreaSeEditaYSeBusca()
        Using d = Ingresar("Admin", "456", "Local Central")
            Principal.ProveedoresMenuItem.PerformClick()
            Dim f = MyProject.Forms.FrmProveedor
            ' The time-based suffix keeps the name unique, so the later search by name finds
            ' exactly one row.
            Dim nombre = "PROVEEDOR " & Now.ToString("HHmmssfff")
            f.btnnuevo.PerformClick()
            f.txtNombre.Text = nombre : f.txtdoc.Text = "20601234567" : f.txtcontacto.Text = "Ana Rios"
            f.txtdireccion.Text = "Av. Larco 101" : f.txttelefono.Text = "014440000" : f.txtcorreo.Text = "ana@prov.example"
            f.cboestado.Text = "Activo" : f.cbodepa.Text = "Lima" : f.cboprov.Text = "Lima" : f.cbodistrito.Text = "Miraflores"
            f.btnguardar.PerformClick()
            ' The new id is read from the form after saving; each check then queries V_Proveedor
            ' by that id.
            Dim id = Val(f.txtid.Text)
            ' The lambda runs the query again on each call, so it reflects whatever the last save
            ' wrote.
            Dim proveedor = Function() Consultar("Select Proveedor, NroRuc, Contacto, Direccion, Telefono, Correo, Estado, Departamento, Provincia, Distrito From V_Proveedor Where Prov_id=@p0", id).Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray()
            Assert.Equal({nombre, "20601234567", "Ana Rios", "Av. Larco 101", "014440000", "ana@prov.example", "Activo", "Lima", "Lima", "Miraflores"}, proveedor())
            ' Tras guardar, la grilla muestra primero al nuevo; Modificar parte de sus datos.
            Assert.Equal({"Av. Larco 101", "014440000", "Activo", "Miraflores"}, {f.txtdireccion.Text, f.txttelefono.Text, f.cboestado.Text, f.cbodistrito.Text})
            ' Only the phone, province and district change; the second check expects every other
            ' column unchanged.
            f.btnmodificar.PerformClick()
            f.txttelefono.Text = "014449999"
            f.cboprov.Text = "Callao" : f.cbodistrito.Text = "Bellavista"
            f.btnguardar.PerformClick()
            Assert.Equal({nombre, "20601234567", "Ana Rios", "Av. Larco 101", "014449999", "ana@prov.example", "Activo", "Lima", "Callao", "Bellavista"}, proveedor())
            ' The lower-case search text must still find the upper-case name and filter the grid
            ' to that single supplier.
            f.txtdato.Text = LCase(nombre)
            Assert.Equal(1, f.DataGridView1.Rows.Count)
            ' The grid's first column holds the supplier id.
            Assert.Equal(id, f.DataGridView1.Rows(0).Cells(0).Value)
        End Using
    End Sub
End Class
