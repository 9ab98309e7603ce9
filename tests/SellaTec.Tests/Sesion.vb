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

    ''' <summary>Lanza un evento de un control como lo haría el usuario (OnDoubleClick, OnKeyDown...).</summary>
    Public Sub Disparar(c As Control, metodo As String, e As EventArgs)
        c.GetType().GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ''' <summary>Filas del CSV más nuevo que el reemplazo de Excel escribió desde "desde" (Nothing si no hay).</summary>
    Public Function CsvNuevo(desde As Date) As String()
        Dim carpeta = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Excel")
        If Not IO.Directory.Exists(carpeta) Then Return Nothing
        Dim f = IO.Directory.GetFiles(carpeta, "*.csv").Where(Function(x) IO.Path.GetFileName(x) >= desde.ToString("yyyyMMdd_HHmmss_fff")).Max()
        Return If(f Is Nothing, Nothing, IO.File.ReadAllLines(f))
    End Function

End Module
