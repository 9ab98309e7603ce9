' Entrar al programa: la sesión (usuario, local, series, datos de la empresa) sale de la base.
Public Class LoginTests
    Inherits PruebaDePantallas

    <Fact>
    Public Sub Ingresar_TodosLosLocales_CargaLaSesion()
        Using d = Ingresar("Admin", "456", "Local Central")
            Assert.Equal("Admin", modgen.Xus)
            Assert.True(modgen.xus_id > 0)
            Assert.Equal("TODOS", modgen.xlocalus)
            Assert.Equal("Local Central", modgen.xlocal)
            Assert.Equal(1, modgen.xloc_id)
            Assert.Equal("B001", modgen.SerieB)
            Assert.Equal("F001", modgen.SerieF)
            ' The API route comes from the database with the rest of the session data.
            Assert.Equal("http://127.0.0.1:8081/api/v1/sellatec", modgen.rutaApi)
            Assert.Contains("Admin", Principal.ToolStripStatusLabel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Ingresar_Caja_QuedaEnSuLocal()
        ' The cashier picks AlmacenGeneral but still ends in Local Central with id 1, not the
        ' chosen local.
        Using d = Ingresar("caja1", "123", "AlmacenGeneral")
            Assert.Equal("CAJA", UCase(modgen.xcopera))
            Assert.Equal("Local Central", modgen.xlocal)
            Assert.Equal(1, modgen.xloc_id)
        End Using
    End Sub

    <Fact>
    Public Sub Ingresar_ClaveErrada_SeRechaza()
        Using d = Ingresar("Admin", "999", "Local Central")
            Assert.Contains("Error en Datos de session", d.Mensajes)
            ' A wrong password shows the message and leaves the user empty and the location id 0.
            Assert.Equal("", modgen.Xus)
            Assert.Equal(0, modgen.xloc_id)
        End Using
    End Sub

    <Fact>
    Public Sub Ingresar_SinEscribirUsuarioNiClave_NoEntra()
        ' El login abre sin usuario ni clave: Aceptar sin escribirlos no entra.
        Using d = Ingresar(Nothing, Nothing, "Local Central")
            Assert.Contains("Error en Datos de session", d.Mensajes)
            Assert.Equal("", modgen.Xus)
        End Using
    End Sub
End Class
