' Cada formulario del programa se construye bajo Mono (diseñador, recursos y campos iniciales).
Public Class FormulariosTests

    <Fact>
    Public Sub CadaFormularioSeConstruye()
        Dim tipos = GetType(SellaTec.MDIPrincipal).Assembly.GetTypes().Where(Function(t) GetType(Form).IsAssignableFrom(t) AndAlso Not t.IsAbstract).ToList()
        Assert.True(tipos.Count >= 36, "formularios: " & tipos.Count)
        For Each t In tipos
            Using f As Form = CType(Activator.CreateInstance(t), Form)
                Assert.NotNull(f)
            End Using
        Next
    End Sub

End Class
