Imports System.Data.SqlClient
Imports System.Reflection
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

    ''' <summary>Abre la ventana principal y entra con el usuario dado (Nothing: sin escribir usuario ni clave); devuelve los mensajes vistos.</summary>
    Public Function Ingresar(usuario As String, clave As String, local As String, Optional dialogos As Dialogos = Nothing) As Dialogos
        Dim d = If(dialogos, New Dialogos())
        d.AlAbrir(Of SellaTec.Splash1)(Sub(s) s.btnlogin.PerformClick())
        d.AlAbrir(Of SellaTec.FrmLogin)(
            Sub(l)
                l.optlocal.Checked = True
                l.cbolocal.SelectedIndex = l.cbolocal.FindStringExact(local)
                If usuario IsNot Nothing Then l.txtusuario.Text = usuario : l.txtclave.Text = clave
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

    ''' <summary>Corre SQL en la base de la sesión, con los valores como parámetros @p0, @p1...; devuelve la tabla.</summary>
    Public Function Consultar(sql As String, ParamArray valores() As Object) As DataTable
        Using da As New SqlDataAdapter(sql, modgen.cadenasql)
            For i = 0 To valores.Length - 1
                da.SelectCommand.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            Dim dt As New DataTable
            da.Fill(dt)
            Return dt
        End Using
    End Function

    ''' <summary>Primera columna de la primera fila (Nothing sin filas).</summary>
    Public Function Valor(sql As String, ParamArray valores() As Object) As Object
        Dim dt = Consultar(sql, valores)
        Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0)(0))
    End Function

    ''' <summary>Lanza el evento de un control como lo haría Windows, p. ej. Disparar(txt, "OnKeyDown", New KeyEventArgs(Keys.Enter)).</summary>
    Public Sub Disparar(control As Control, metodo As String, args As EventArgs)
        control.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {args})
    End Sub

    ''' <summary>El último PDF que encontró TextoPdf.</summary>
    Public UltimoPdf As String

    ''' <summary>Lo que un programa escribe en su salida estándar.</summary>
    Public Function Salida(programa As String, argumentos As String) As String
        Dim p = Process.Start(New ProcessStartInfo(programa, argumentos) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dim texto = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return texto
    End Function

    ''' <summary>Selecciona el pedido en la lista de pedidos de la ventana principal.</summary>
    Public Sub Seleccionar(ped_id As Long)
        Principal.lstvPedidos.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = ped_id.ToString()).Selected = True
    End Sub

    ''' <summary>Texto (pdftotext) del PDF de la impresora hecho desde esa hora que contiene el texto dado; espera hasta 60 s, si no "".</summary>
    Public Function TextoPdf(impresora As String, desde As Date, contiene As String) As String
        Dim carpeta = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF", impresora)
        For intento = 1 To 120
            If IO.Directory.Exists(carpeta) Then
                For Each f In New IO.DirectoryInfo(carpeta).GetFiles("*.pdf").Where(Function(x) x.LastWriteTime >= desde.AddSeconds(-1))
                    Dim texto = Salida("pdftotext", "-layout """ & f.FullName & """ -")
                    If texto.Contains(contiene) Then UltimoPdf = f.FullName : Return texto
                Next
            End If
            Threading.Thread.Sleep(500)
        Next
        Return ""
    End Function

    ''' <summary>Graba un pedido del local de la sesión (serie de pedidos, pago en efectivo) con una unidad de cada cat_id a su precio de catálogo; devuelve ped_id.</summary>
    Public Function NuevoPedido(cli_id As Integer, dir_id As Integer, ParamArray cat_ids() As Integer) As Long
        Dim serie = Valor("Select serie_nro From Series Where serie_tpdoc_id=5 And serie_loc_id=@p0", modgen.xloc_id)
        Dim id = CLng(Valor("spPedidos_insert @p0,@p1,@p2,@p3,5,'0',@p4,1,'Efectivo','Delivery Telf','','',0", cli_id, dir_id, modgen.xloc_id, modgen.xus_id, serie))
        For Each cat In cat_ids
            Consultar("Declare @pr decimal(10,2); Select @pr = cat_precio From Catalogo Where cat_id=@p1; Exec spDTPedidos_insert @p0,@p1,1,@pr,'Nuevo'", id, cat)
        Next
        Return id
    End Function

    ''' <summary>Lista los pedidos con el botón dado y abre FrmopcionesPedido con doble clic en el pedido.</summary>
    Public Sub Opciones(d As Dialogos, lista As Button, ped_id As Long, accion As Action(Of SellaTec.FrmopcionesPedido))
        d.AlAbrir(accion)
        lista.PerformClick()
        Seleccionar(ped_id)
        Disparar(Principal.lstvPedidos, "OnDoubleClick", EventArgs.Empty)
    End Sub

    ''' <summary>Cobra el pedido con boleta de B001 en efectivo por el procedimiento que usa Cobrar; devuelve el número.</summary>
    Public Function CobradoConBoleta(ped_id As Long) As String
        Return Valor("Declare @m decimal(12,2); Select @m = ped_monto From Pedidos Where ped_id=@p0; Exec spCobranza_insert @p0,1,1,'B001',@m,@p1,@p2,1,'1',0,0,0,0",
                     ped_id, modgen.xus_id, modgen.xloc_id).ToString()
    End Function

    ''' <summary>Filas del CSV más nuevo que el reemplazo de Excel escribió desde "desde" (Nothing si no hay).</summary>
    Public Function CsvNuevo(desde As Date) As String()
        Dim carpeta = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Excel")
        If Not IO.Directory.Exists(carpeta) Then Return Nothing
        Dim f = IO.Directory.GetFiles(carpeta, "*.csv").Where(Function(x) IO.Path.GetFileName(x) >= desde.ToString("yyyyMMdd_HHmmss_fff")).Max()
        Return If(f Is Nothing, Nothing, IO.File.ReadAllLines(f))
    End Function

End Module

''' <summary>Mientras dura, el hilo usa una cultura con coma decimal (es-ES), como un Windows en español.</summary>
Public Class ComaDecimal
    Implements IDisposable
    ReadOnly antes As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Threading.Thread.CurrentThread.CurrentCulture = antes
    End Sub
End Class

''' <summary>Base de las clases de prueba que abren pantallas: al final de cada prueba cierra todo.</summary>
Public MustInherit Class PruebaDePantallas
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CerrarTodo()
    End Sub
End Class
