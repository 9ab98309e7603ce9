Imports SellaTec.My

''' <summary>
''' Ayuda de las pruebas: entra al programa como lo hace un usuario (la ventana principal abre el
''' Splash, éste el Login; se elige el local, se escriben usuario y clave y se pulsa Aceptar), y al
''' final cierra todo lo que quedó abierto.
''' </summary>
Public Module Sesion

    Public ReadOnly Property Principal As SellaTec.MDIPrincipal
        Get
            Return MyProject.Forms.MDIPrincipal
        End Get
    End Property

    ''' <summary>Abre la ventana principal y entra con el usuario dado; devuelve los mensajes vistos.</summary>
    Public Function Ingresar(usuario As String, clave As String, local As String, Optional dialogos As Dialogos = Nothing) As Dialogos
        Dim d = If(dialogos, New Dialogos())
        d.AlAbrir(Of SellaTec.Splash1)(Sub(s) s.btnlogin.PerformClick())
        d.AlAbrir(Of SellaTec.FrmLogin)(
            Sub(l)
                l.optlocal.Checked = True
                l.cbolocal.SelectedIndex = l.cbolocal.FindStringExact(local)
                l.txtusuario.Text = usuario
                l.txtclave.Text = clave
                l.btnAceptar.PerformClick()
                If l.Visible Then l.Close() : MyProject.Forms.Splash1.Close()
            End Sub)
        Principal.Show()
        Return d
    End Function

    ''' <summary>Elige la fila de la grilla cuya columna tiene ese valor, como un clic del usuario.</summary>
    Public Sub Elegir(g As DataGridView, columna As Integer, valor As String)
        g.ClearSelection()
        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(columna).Value) = valor).Cells(columna)
    End Sub

    ''' <summary>Lanza un evento de un control como lo haría el usuario (por ejemplo "OnDoubleClick", "OnKeyDown").</summary>
    Public Sub Disparar(control As Control, metodo As String, e As EventArgs)
        control.GetType().GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {e})
    End Sub

    ''' <summary>Cierra todos los formularios abiertos y suelta las instancias por defecto.</summary>
    Public Sub CerrarTodo()
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
        Next
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        Application.DoEvents()
    End Sub

End Module
