Partial Class MDIPrincipal
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Public Sub New()
        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
    End Sub

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Grpconsulta = New System.Windows.Forms.GroupBox()
        Me.GrupoAnulacion = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cbomotivoanulacion = New System.Windows.Forms.ComboBox()
        Me.lblnropedido = New System.Windows.Forms.Label()
        Me.btnguardaranulacion = New System.Windows.Forms.Button()
        Me.btncancelaranulacion = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dtfecha = New System.Windows.Forms.DateTimePicker()
        Me.btnPendiente = New System.Windows.Forms.Button()
        Me.btnencamino = New System.Windows.Forms.Button()
        Me.btnentregado = New System.Windows.Forms.Button()
        Me.btnpagado = New System.Windows.Forms.Button()
        Me.lstvPedidos = New System.Windows.Forms.ListView()
        Me.VerPedido = New System.Windows.Forms.Button()
        Me.btnAnularpedido = New System.Windows.Forms.Button()
        Me.BtnVale = New System.Windows.Forms.Button()
        Me.btnCerrar = New System.Windows.Forms.Button()
        Me.grpPedido = New System.Windows.Forms.GroupBox()
        Me.GrpCliente = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.txtmcliente = New System.Windows.Forms.TextBox()
        Me.btnnuevoCli = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblcliente = New System.Windows.Forms.Label()
        Me.lblcli_id = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbodircli = New System.Windows.Forms.ComboBox()
        Me.btnnuevaDir = New System.Windows.Forms.Button()
        Me.lbldir = New System.Windows.Forms.Label()
        Me.lblref = New System.Windows.Forms.Label()
        Me.lbldist = New System.Windows.Forms.Label()
        Me.Linkcomollegar = New System.Windows.Forms.LinkLabel()
        Me.btnPollos = New System.Windows.Forms.Button()
        Me.btnofertas = New System.Windows.Forms.Button()
        Me.btnbebidas = New System.Windows.Forms.Button()
        Me.btncarta = New System.Windows.Forms.Button()
        Me.btnparrilla = New System.Windows.Forms.Button()
        Me.btnPostres = New System.Windows.Forms.Button()
        Me.btnAdicional = New System.Windows.Forms.Button()
        Me.btnMenu = New System.Windows.Forms.Button()
        Me.btnotros = New System.Windows.Forms.Button()
        Me.LstVCatalogo = New System.Windows.Forms.ListView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblproducto = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblPrecio = New System.Windows.Forms.Label()
        Me.txtPrecioTemp = New System.Windows.Forms.TextBox()
        Me.Cantidad = New System.Windows.Forms.Label()
        Me.txtCant = New System.Windows.Forms.TextBox()
        Me.btnagregar = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lstVdetalle = New System.Windows.Forms.ListView()
        Me.btnQuitaritem = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblsubtotal = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblIgv = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbltotal = New System.Windows.Forms.Label()
        Me.chkDescto = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optefectivo = New System.Windows.Forms.RadioButton()
        Me.opttarjeta = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPagacon = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtobserva = New System.Windows.Forms.TextBox()
        Me.grppadnumero = New System.Windows.Forms.GroupBox()
        Me.btn7 = New System.Windows.Forms.Button()
        Me.bnt8 = New System.Windows.Forms.Button()
        Me.btn9 = New System.Windows.Forms.Button()
        Me.btn4 = New System.Windows.Forms.Button()
        Me.btn5 = New System.Windows.Forms.Button()
        Me.btn6 = New System.Windows.Forms.Button()
        Me.btn1 = New System.Windows.Forms.Button()
        Me.btn2 = New System.Windows.Forms.Button()
        Me.btn3 = New System.Windows.Forms.Button()
        Me.btn0 = New System.Windows.Forms.Button()
        Me.btndelete = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbl_ped_id = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.codVenta = New System.Windows.Forms.Label()
        Me.LblImpresora = New System.Windows.Forms.Label()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.btnGuardar = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.btncancelpedido = New System.Windows.Forms.Button()
        Me.BtnPedido = New System.Windows.Forms.Button()
        Me.btnConsulta = New System.Windows.Forms.Button()
        Me.BtnCatalogo = New System.Windows.Forms.Button()
        Me.BtnClientes = New System.Windows.Forms.Button()
        Me.BtnPersonal = New System.Windows.Forms.Button()
        Me.btnEgresos = New System.Windows.Forms.Button()
        Me.btnInsumos = New System.Windows.Forms.Button()
        Me.btnClientesfact = New System.Windows.Forms.Button()
        Me.btnliquidacion = New System.Windows.Forms.Button()
        Me.btnCerrarSesion = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Picturelogo = New System.Windows.Forms.PictureBox()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ordenPedido = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.colArea = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader()
        Me.Estado = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintPreviewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoginEntrada = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdministracionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiquidacionDeTerminalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CierreDiarioCajaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConsultaDeVentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsultaDetalleDeVentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResumenDeVentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsultaCobranzaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnularCobranzaYPedidoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.IngresosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistroDeEgresosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsultaDeGastosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DevolucionesVueltosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsulataDePrestamosYAdelantosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MantemientoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProveedoresMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlMesasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipoInventarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CajasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CajasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposDeIngresoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmpleadosCargosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmpleadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CargosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrivilegiosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TallerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogisticaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistroDeComprasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecepcionComprasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstadosDeOrdenesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.RegistroPedidosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PeidosproductoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PedidosYTrasladosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DespachoInternoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecepcionDeGuiasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.LogisticaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsignacionDeMercaderiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlDeStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KardexProductoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContabilidadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnviarDocumentosSUNATToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClientesFacturacionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Grpconsulta.SuspendLayout()
        Me.GrupoAnulacion.SuspendLayout()
        Me.grpPedido.SuspendLayout()
        Me.GrpCliente.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.grppadnumero.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picturelogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grpconsulta
        '
        Me.Grpconsulta.Controls.Add(Me.GrupoAnulacion)
        Me.Grpconsulta.Controls.Add(Me.Label10)
        Me.Grpconsulta.Controls.Add(Me.dtfecha)
        Me.Grpconsulta.Controls.Add(Me.btnPendiente)
        Me.Grpconsulta.Controls.Add(Me.btnencamino)
        Me.Grpconsulta.Controls.Add(Me.btnentregado)
        Me.Grpconsulta.Controls.Add(Me.btnpagado)
        Me.Grpconsulta.Controls.Add(Me.lstvPedidos)
        Me.Grpconsulta.Controls.Add(Me.VerPedido)
        Me.Grpconsulta.Controls.Add(Me.btnAnularpedido)
        Me.Grpconsulta.Controls.Add(Me.BtnVale)
        Me.Grpconsulta.Controls.Add(Me.btnCerrar)
        Me.Grpconsulta.Location = New System.Drawing.Point(128, 52)
        Me.Grpconsulta.Name = "Grpconsulta"
        Me.Grpconsulta.Size = New System.Drawing.Size(1140, 680)
        Me.Grpconsulta.TabIndex = 0
        Me.Grpconsulta.Text = "Consulta de pedidos"
        Me.Grpconsulta.Visible = False
        '
        'GrupoAnulacion
        '
        Me.GrupoAnulacion.Controls.Add(Me.Label12)
        Me.GrupoAnulacion.Controls.Add(Me.cbomotivoanulacion)
        Me.GrupoAnulacion.Controls.Add(Me.lblnropedido)
        Me.GrupoAnulacion.Controls.Add(Me.btnguardaranulacion)
        Me.GrupoAnulacion.Controls.Add(Me.btncancelaranulacion)
        Me.GrupoAnulacion.Location = New System.Drawing.Point(390, 220)
        Me.GrupoAnulacion.Name = "GrupoAnulacion"
        Me.GrupoAnulacion.Size = New System.Drawing.Size(360, 150)
        Me.GrupoAnulacion.TabIndex = 0
        Me.GrupoAnulacion.Text = "Anulación de pedido"
        Me.GrupoAnulacion.Visible = False
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(10, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 18)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Motivo"
        '
        'cbomotivoanulacion
        '
        Me.cbomotivoanulacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbomotivoanulacion.FormattingEnabled = True
        Me.cbomotivoanulacion.Location = New System.Drawing.Point(70, 28)
        Me.cbomotivoanulacion.Name = "cbomotivoanulacion"
        Me.cbomotivoanulacion.Size = New System.Drawing.Size(280, 21)
        Me.cbomotivoanulacion.TabIndex = 1
        '
        'lblnropedido
        '
        Me.lblnropedido.Location = New System.Drawing.Point(70, 62)
        Me.lblnropedido.Name = "lblnropedido"
        Me.lblnropedido.Size = New System.Drawing.Size(200, 18)
        Me.lblnropedido.TabIndex = 2
        Me.lblnropedido.Text = ""
        '
        'btnguardaranulacion
        '
        Me.btnguardaranulacion.Location = New System.Drawing.Point(70, 100)
        Me.btnguardaranulacion.Name = "btnguardaranulacion"
        Me.btnguardaranulacion.Size = New System.Drawing.Size(120, 32)
        Me.btnguardaranulacion.TabIndex = 3
        Me.btnguardaranulacion.Text = "Anular"
        '
        'btncancelaranulacion
        '
        Me.btncancelaranulacion.Location = New System.Drawing.Point(200, 100)
        Me.btncancelaranulacion.Name = "btncancelaranulacion"
        Me.btncancelaranulacion.Size = New System.Drawing.Size(120, 32)
        Me.btncancelaranulacion.TabIndex = 4
        Me.btncancelaranulacion.Text = "Cancelar"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(10, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 18)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Fecha"
        '
        'dtfecha
        '
        Me.dtfecha.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtfecha.Location = New System.Drawing.Point(60, 24)
        Me.dtfecha.Name = "dtfecha"
        Me.dtfecha.Size = New System.Drawing.Size(120, 20)
        Me.dtfecha.TabIndex = 2
        '
        'btnPendiente
        '
        Me.btnPendiente.Location = New System.Drawing.Point(200, 18)
        Me.btnPendiente.Name = "btnPendiente"
        Me.btnPendiente.Size = New System.Drawing.Size(110, 32)
        Me.btnPendiente.TabIndex = 3
        Me.btnPendiente.Text = "Pendientes"
        '
        'btnencamino
        '
        Me.btnencamino.Location = New System.Drawing.Point(316, 18)
        Me.btnencamino.Name = "btnencamino"
        Me.btnencamino.Size = New System.Drawing.Size(110, 32)
        Me.btnencamino.TabIndex = 4
        Me.btnencamino.Text = "En camino"
        '
        'btnentregado
        '
        Me.btnentregado.Location = New System.Drawing.Point(432, 18)
        Me.btnentregado.Name = "btnentregado"
        Me.btnentregado.Size = New System.Drawing.Size(110, 32)
        Me.btnentregado.TabIndex = 5
        Me.btnentregado.Text = "Entregados"
        '
        'btnpagado
        '
        Me.btnpagado.Location = New System.Drawing.Point(548, 18)
        Me.btnpagado.Name = "btnpagado"
        Me.btnpagado.Size = New System.Drawing.Size(110, 32)
        Me.btnpagado.TabIndex = 6
        Me.btnpagado.Text = "Pagados"
        '
        'lstvPedidos
        '
        Me.lstvPedidos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ordenPedido, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18})
        Me.lstvPedidos.FullRowSelect = True
        Me.lstvPedidos.GridLines = True
        Me.lstvPedidos.HideSelection = False
        Me.lstvPedidos.Location = New System.Drawing.Point(10, 60)
        Me.lstvPedidos.MultiSelect = False
        Me.lstvPedidos.Name = "lstvPedidos"
        Me.lstvPedidos.Size = New System.Drawing.Size(1120, 540)
        Me.lstvPedidos.TabIndex = 7
        Me.lstvPedidos.View = System.Windows.Forms.View.Details
        '
        'VerPedido
        '
        Me.VerPedido.Location = New System.Drawing.Point(10, 612)
        Me.VerPedido.Name = "VerPedido"
        Me.VerPedido.Size = New System.Drawing.Size(120, 40)
        Me.VerPedido.TabIndex = 8
        Me.VerPedido.Text = "Ver pedido"
        '
        'btnAnularpedido
        '
        Me.btnAnularpedido.Location = New System.Drawing.Point(136, 612)
        Me.btnAnularpedido.Name = "btnAnularpedido"
        Me.btnAnularpedido.Size = New System.Drawing.Size(120, 40)
        Me.btnAnularpedido.TabIndex = 9
        Me.btnAnularpedido.Text = "Anular pedido"
        '
        'BtnVale
        '
        Me.BtnVale.Location = New System.Drawing.Point(262, 612)
        Me.BtnVale.Name = "BtnVale"
        Me.BtnVale.Size = New System.Drawing.Size(120, 40)
        Me.BtnVale.TabIndex = 10
        Me.BtnVale.Text = "Vale"
        '
        'btnCerrar
        '
        Me.btnCerrar.Location = New System.Drawing.Point(1010, 612)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(120, 40)
        Me.btnCerrar.TabIndex = 11
        Me.btnCerrar.Text = "Cerrar"
        '
        'grpPedido
        '
        Me.grpPedido.Controls.Add(Me.GrpCliente)
        Me.grpPedido.Controls.Add(Me.btnPollos)
        Me.grpPedido.Controls.Add(Me.btnofertas)
        Me.grpPedido.Controls.Add(Me.btnbebidas)
        Me.grpPedido.Controls.Add(Me.btncarta)
        Me.grpPedido.Controls.Add(Me.btnparrilla)
        Me.grpPedido.Controls.Add(Me.btnPostres)
        Me.grpPedido.Controls.Add(Me.btnAdicional)
        Me.grpPedido.Controls.Add(Me.btnMenu)
        Me.grpPedido.Controls.Add(Me.btnotros)
        Me.grpPedido.Controls.Add(Me.LstVCatalogo)
        Me.grpPedido.Controls.Add(Me.GroupBox1)
        Me.grpPedido.Controls.Add(Me.GroupBox3)
        Me.grpPedido.Controls.Add(Me.Label1)
        Me.grpPedido.Controls.Add(Me.lblsubtotal)
        Me.grpPedido.Controls.Add(Me.Label3)
        Me.grpPedido.Controls.Add(Me.lblIgv)
        Me.grpPedido.Controls.Add(Me.Label5)
        Me.grpPedido.Controls.Add(Me.lbltotal)
        Me.grpPedido.Controls.Add(Me.chkDescto)
        Me.grpPedido.Controls.Add(Me.GroupBox2)
        Me.grpPedido.Controls.Add(Me.GroupBox5)
        Me.grpPedido.Controls.Add(Me.grppadnumero)
        Me.grpPedido.Controls.Add(Me.Label9)
        Me.grpPedido.Controls.Add(Me.lbl_ped_id)
        Me.grpPedido.Controls.Add(Me.Label11)
        Me.grpPedido.Controls.Add(Me.codVenta)
        Me.grpPedido.Controls.Add(Me.LblImpresora)
        Me.grpPedido.Controls.Add(Me.btnNuevo)
        Me.grpPedido.Controls.Add(Me.btnGuardar)
        Me.grpPedido.Controls.Add(Me.btnImprimir)
        Me.grpPedido.Controls.Add(Me.btncancelpedido)
        Me.grpPedido.Location = New System.Drawing.Point(128, 52)
        Me.grpPedido.Name = "grpPedido"
        Me.grpPedido.Size = New System.Drawing.Size(1140, 680)
        Me.grpPedido.TabIndex = 1
        Me.grpPedido.Text = "Pedido"
        Me.grpPedido.Visible = False
        '
        'GrpCliente
        '
        Me.GrpCliente.Controls.Add(Me.Label4)
        Me.GrpCliente.Controls.Add(Me.txtTelefono)
        Me.GrpCliente.Controls.Add(Me.txtmcliente)
        Me.GrpCliente.Controls.Add(Me.btnnuevoCli)
        Me.GrpCliente.Controls.Add(Me.Label6)
        Me.GrpCliente.Controls.Add(Me.lblcliente)
        Me.GrpCliente.Controls.Add(Me.lblcli_id)
        Me.GrpCliente.Controls.Add(Me.Label7)
        Me.GrpCliente.Controls.Add(Me.cbodircli)
        Me.GrpCliente.Controls.Add(Me.btnnuevaDir)
        Me.GrpCliente.Controls.Add(Me.lbldir)
        Me.GrpCliente.Controls.Add(Me.lblref)
        Me.GrpCliente.Controls.Add(Me.lbldist)
        Me.GrpCliente.Controls.Add(Me.Linkcomollegar)
        Me.GrpCliente.Location = New System.Drawing.Point(8, 16)
        Me.GrpCliente.Name = "GrpCliente"
        Me.GrpCliente.Size = New System.Drawing.Size(560, 150)
        Me.GrpCliente.TabIndex = 0
        Me.GrpCliente.Text = "Cliente"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 18)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Teléfono"
        '
        'txtTelefono
        '
        Me.txtTelefono.Location = New System.Drawing.Point(80, 20)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(120, 20)
        Me.txtTelefono.TabIndex = 1
        '
        'txtmcliente
        '
        Me.txtmcliente.Location = New System.Drawing.Point(210, 20)
        Me.txtmcliente.Name = "txtmcliente"
        Me.txtmcliente.Size = New System.Drawing.Size(200, 20)
        Me.txtmcliente.TabIndex = 2
        Me.txtmcliente.Visible = False
        '
        'btnnuevoCli
        '
        Me.btnnuevoCli.Location = New System.Drawing.Point(430, 17)
        Me.btnnuevoCli.Name = "btnnuevoCli"
        Me.btnnuevoCli.Size = New System.Drawing.Size(120, 26)
        Me.btnnuevoCli.TabIndex = 3
        Me.btnnuevoCli.Text = "Nuevo cliente"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 52)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 18)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Cliente"
        '
        'lblcliente
        '
        Me.lblcliente.Location = New System.Drawing.Point(80, 52)
        Me.lblcliente.Name = "lblcliente"
        Me.lblcliente.Size = New System.Drawing.Size(330, 18)
        Me.lblcliente.TabIndex = 5
        Me.lblcliente.Text = ""
        '
        'lblcli_id
        '
        Me.lblcli_id.Location = New System.Drawing.Point(430, 52)
        Me.lblcli_id.Name = "lblcli_id"
        Me.lblcli_id.Size = New System.Drawing.Size(60, 18)
        Me.lblcli_id.TabIndex = 6
        Me.lblcli_id.Text = "0"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 18)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Dirección"
        '
        'cbodircli
        '
        Me.cbodircli.FormattingEnabled = True
        Me.cbodircli.Location = New System.Drawing.Point(80, 76)
        Me.cbodircli.Name = "cbodircli"
        Me.cbodircli.Size = New System.Drawing.Size(340, 21)
        Me.cbodircli.TabIndex = 8
        '
        'btnnuevaDir
        '
        Me.btnnuevaDir.Location = New System.Drawing.Point(430, 74)
        Me.btnnuevaDir.Name = "btnnuevaDir"
        Me.btnnuevaDir.Size = New System.Drawing.Size(120, 26)
        Me.btnnuevaDir.TabIndex = 9
        Me.btnnuevaDir.Text = "Nueva dirección"
        '
        'lbldir
        '
        Me.lbldir.Location = New System.Drawing.Point(10, 106)
        Me.lbldir.Name = "lbldir"
        Me.lbldir.Size = New System.Drawing.Size(65, 18)
        Me.lbldir.TabIndex = 10
        Me.lbldir.Text = "Detalle"
        '
        'lblref
        '
        Me.lblref.Location = New System.Drawing.Point(80, 106)
        Me.lblref.Name = "lblref"
        Me.lblref.Size = New System.Drawing.Size(250, 18)
        Me.lblref.TabIndex = 11
        Me.lblref.Text = ""
        '
        'lbldist
        '
        Me.lbldist.Location = New System.Drawing.Point(340, 106)
        Me.lbldist.Name = "lbldist"
        Me.lbldist.Size = New System.Drawing.Size(210, 18)
        Me.lbldist.TabIndex = 12
        Me.lbldist.Text = ""
        '
        'Linkcomollegar
        '
        Me.Linkcomollegar.Location = New System.Drawing.Point(80, 126)
        Me.Linkcomollegar.Name = "Linkcomollegar"
        Me.Linkcomollegar.Size = New System.Drawing.Size(470, 18)
        Me.Linkcomollegar.TabIndex = 13
        Me.Linkcomollegar.Text = ""
        '
        'btnPollos
        '
        Me.btnPollos.Location = New System.Drawing.Point(8, 172)
        Me.btnPollos.Name = "btnPollos"
        Me.btnPollos.Size = New System.Drawing.Size(106, 32)
        Me.btnPollos.TabIndex = 1
        Me.btnPollos.Text = "Pollos"
        '
        'btnofertas
        '
        Me.btnofertas.Location = New System.Drawing.Point(120, 172)
        Me.btnofertas.Name = "btnofertas"
        Me.btnofertas.Size = New System.Drawing.Size(106, 32)
        Me.btnofertas.TabIndex = 2
        Me.btnofertas.Text = "Ofertas"
        '
        'btnbebidas
        '
        Me.btnbebidas.Location = New System.Drawing.Point(232, 172)
        Me.btnbebidas.Name = "btnbebidas"
        Me.btnbebidas.Size = New System.Drawing.Size(106, 32)
        Me.btnbebidas.TabIndex = 3
        Me.btnbebidas.Text = "Bebidas"
        '
        'btncarta
        '
        Me.btncarta.Location = New System.Drawing.Point(344, 172)
        Me.btncarta.Name = "btncarta"
        Me.btncarta.Size = New System.Drawing.Size(106, 32)
        Me.btncarta.TabIndex = 4
        Me.btncarta.Text = "Carta"
        '
        'btnparrilla
        '
        Me.btnparrilla.Location = New System.Drawing.Point(456, 172)
        Me.btnparrilla.Name = "btnparrilla"
        Me.btnparrilla.Size = New System.Drawing.Size(106, 32)
        Me.btnparrilla.TabIndex = 5
        Me.btnparrilla.Text = "Parrillas"
        '
        'btnPostres
        '
        Me.btnPostres.Location = New System.Drawing.Point(8, 208)
        Me.btnPostres.Name = "btnPostres"
        Me.btnPostres.Size = New System.Drawing.Size(106, 32)
        Me.btnPostres.TabIndex = 6
        Me.btnPostres.Text = "Postres"
        '
        'btnAdicional
        '
        Me.btnAdicional.Location = New System.Drawing.Point(120, 208)
        Me.btnAdicional.Name = "btnAdicional"
        Me.btnAdicional.Size = New System.Drawing.Size(106, 32)
        Me.btnAdicional.TabIndex = 7
        Me.btnAdicional.Text = "Adicional"
        '
        'btnMenu
        '
        Me.btnMenu.Location = New System.Drawing.Point(232, 208)
        Me.btnMenu.Name = "btnMenu"
        Me.btnMenu.Size = New System.Drawing.Size(106, 32)
        Me.btnMenu.TabIndex = 8
        Me.btnMenu.Text = "Menú"
        '
        'btnotros
        '
        Me.btnotros.Location = New System.Drawing.Point(344, 208)
        Me.btnotros.Name = "btnotros"
        Me.btnotros.Size = New System.Drawing.Size(106, 32)
        Me.btnotros.TabIndex = 9
        Me.btnotros.Text = "Otros"
        '
        'LstVCatalogo
        '
        Me.LstVCatalogo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.colArea, Me.ColumnHeader19, Me.ColumnHeader20})
        Me.LstVCatalogo.FullRowSelect = True
        Me.LstVCatalogo.GridLines = True
        Me.LstVCatalogo.HideSelection = False
        Me.LstVCatalogo.Location = New System.Drawing.Point(8, 246)
        Me.LstVCatalogo.MultiSelect = False
        Me.LstVCatalogo.Name = "LstVCatalogo"
        Me.LstVCatalogo.Size = New System.Drawing.Size(560, 218)
        Me.LstVCatalogo.TabIndex = 10
        Me.LstVCatalogo.View = System.Windows.Forms.View.Details
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblproducto)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lblPrecio)
        Me.GroupBox1.Controls.Add(Me.txtPrecioTemp)
        Me.GroupBox1.Controls.Add(Me.Cantidad)
        Me.GroupBox1.Controls.Add(Me.txtCant)
        Me.GroupBox1.Controls.Add(Me.btnagregar)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 470)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(560, 110)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.Text = "Producto"
        '
        'lblproducto
        '
        Me.lblproducto.Location = New System.Drawing.Point(10, 22)
        Me.lblproducto.Name = "lblproducto"
        Me.lblproducto.Size = New System.Drawing.Size(540, 18)
        Me.lblproducto.TabIndex = 0
        Me.lblproducto.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Precio"
        '
        'lblPrecio
        '
        Me.lblPrecio.Location = New System.Drawing.Point(64, 52)
        Me.lblPrecio.Name = "lblPrecio"
        Me.lblPrecio.Size = New System.Drawing.Size(80, 18)
        Me.lblPrecio.TabIndex = 2
        Me.lblPrecio.Text = "0"
        '
        'txtPrecioTemp
        '
        Me.txtPrecioTemp.Location = New System.Drawing.Point(150, 48)
        Me.txtPrecioTemp.Name = "txtPrecioTemp"
        Me.txtPrecioTemp.Size = New System.Drawing.Size(80, 20)
        Me.txtPrecioTemp.TabIndex = 3
        Me.txtPrecioTemp.Visible = False
        '
        'Cantidad
        '
        Me.Cantidad.Location = New System.Drawing.Point(250, 52)
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.Size = New System.Drawing.Size(60, 18)
        Me.Cantidad.TabIndex = 4
        Me.Cantidad.Text = "Cantidad"
        '
        'txtCant
        '
        Me.txtCant.Location = New System.Drawing.Point(314, 48)
        Me.txtCant.Name = "txtCant"
        Me.txtCant.Size = New System.Drawing.Size(80, 20)
        Me.txtCant.TabIndex = 5
        '
        'btnagregar
        '
        Me.btnagregar.Enabled = False
        Me.btnagregar.Location = New System.Drawing.Point(420, 42)
        Me.btnagregar.Name = "btnagregar"
        Me.btnagregar.Size = New System.Drawing.Size(130, 32)
        Me.btnagregar.TabIndex = 6
        Me.btnagregar.Text = "Agregar"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lstVdetalle)
        Me.GroupBox3.Controls.Add(Me.btnQuitaritem)
        Me.GroupBox3.Location = New System.Drawing.Point(580, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(550, 300)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.Text = "Detalle del pedido"
        '
        'lstVdetalle
        '
        Me.lstVdetalle.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader21, Me.Estado, Me.ColumnHeader22})
        Me.lstVdetalle.FullRowSelect = True
        Me.lstVdetalle.GridLines = True
        Me.lstVdetalle.HideSelection = False
        Me.lstVdetalle.Location = New System.Drawing.Point(8, 20)
        Me.lstVdetalle.MultiSelect = False
        Me.lstVdetalle.Name = "lstVdetalle"
        Me.lstVdetalle.Size = New System.Drawing.Size(534, 236)
        Me.lstVdetalle.TabIndex = 0
        Me.lstVdetalle.View = System.Windows.Forms.View.Details
        '
        'btnQuitaritem
        '
        Me.btnQuitaritem.Location = New System.Drawing.Point(8, 262)
        Me.btnQuitaritem.Name = "btnQuitaritem"
        Me.btnQuitaritem.Size = New System.Drawing.Size(120, 30)
        Me.btnQuitaritem.TabIndex = 1
        Me.btnQuitaritem.Text = "Quitar ítem"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(590, 326)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 18)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Sub total"
        '
        'lblsubtotal
        '
        Me.lblsubtotal.Location = New System.Drawing.Point(660, 326)
        Me.lblsubtotal.Name = "lblsubtotal"
        Me.lblsubtotal.Size = New System.Drawing.Size(80, 18)
        Me.lblsubtotal.TabIndex = 14
        Me.lblsubtotal.Text = "0"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(760, 326)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 18)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "IGV"
        '
        'lblIgv
        '
        Me.lblIgv.Location = New System.Drawing.Point(800, 326)
        Me.lblIgv.Name = "lblIgv"
        Me.lblIgv.Size = New System.Drawing.Size(80, 18)
        Me.lblIgv.TabIndex = 16
        Me.lblIgv.Text = "0"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(900, 326)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 18)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Total"
        '
        'lbltotal
        '
        Me.lbltotal.Location = New System.Drawing.Point(950, 326)
        Me.lbltotal.Name = "lbltotal"
        Me.lbltotal.Size = New System.Drawing.Size(100, 18)
        Me.lbltotal.TabIndex = 18
        Me.lbltotal.Text = "0"
        '
        'chkDescto
        '
        Me.chkDescto.Location = New System.Drawing.Point(590, 350)
        Me.chkDescto.Name = "chkDescto"
        Me.chkDescto.Size = New System.Drawing.Size(160, 20)
        Me.chkDescto.TabIndex = 19
        Me.chkDescto.Text = "Aplicar descuento"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.optefectivo)
        Me.GroupBox2.Controls.Add(Me.opttarjeta)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtPagacon)
        Me.GroupBox2.Location = New System.Drawing.Point(580, 375)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(270, 90)
        Me.GroupBox2.TabIndex = 20
        Me.GroupBox2.Text = "Forma de pago"
        '
        'optefectivo
        '
        Me.optefectivo.Location = New System.Drawing.Point(10, 22)
        Me.optefectivo.Name = "optefectivo"
        Me.optefectivo.Size = New System.Drawing.Size(90, 20)
        Me.optefectivo.TabIndex = 0
        Me.optefectivo.Text = "Efectivo"
        '
        'opttarjeta
        '
        Me.opttarjeta.Location = New System.Drawing.Point(110, 22)
        Me.opttarjeta.Name = "opttarjeta"
        Me.opttarjeta.Size = New System.Drawing.Size(90, 20)
        Me.opttarjeta.TabIndex = 1
        Me.opttarjeta.Text = "Tarjeta"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 18)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Paga con"
        '
        'txtPagacon
        '
        Me.txtPagacon.Location = New System.Drawing.Point(80, 52)
        Me.txtPagacon.Name = "txtPagacon"
        Me.txtPagacon.Size = New System.Drawing.Size(170, 20)
        Me.txtPagacon.TabIndex = 3
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtobserva)
        Me.GroupBox5.Location = New System.Drawing.Point(860, 375)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(270, 90)
        Me.GroupBox5.TabIndex = 21
        Me.GroupBox5.Text = "Observaciones"
        '
        'txtobserva
        '
        Me.txtobserva.Location = New System.Drawing.Point(8, 20)
        Me.txtobserva.Multiline = True
        Me.txtobserva.Name = "txtobserva"
        Me.txtobserva.Size = New System.Drawing.Size(254, 62)
        Me.txtobserva.TabIndex = 0
        '
        'grppadnumero
        '
        Me.grppadnumero.Controls.Add(Me.btn7)
        Me.grppadnumero.Controls.Add(Me.bnt8)
        Me.grppadnumero.Controls.Add(Me.btn9)
        Me.grppadnumero.Controls.Add(Me.btn4)
        Me.grppadnumero.Controls.Add(Me.btn5)
        Me.grppadnumero.Controls.Add(Me.btn6)
        Me.grppadnumero.Controls.Add(Me.btn1)
        Me.grppadnumero.Controls.Add(Me.btn2)
        Me.grppadnumero.Controls.Add(Me.btn3)
        Me.grppadnumero.Controls.Add(Me.btn0)
        Me.grppadnumero.Controls.Add(Me.btndelete)
        Me.grppadnumero.Location = New System.Drawing.Point(580, 470)
        Me.grppadnumero.Name = "grppadnumero"
        Me.grppadnumero.Size = New System.Drawing.Size(190, 200)
        Me.grppadnumero.TabIndex = 22
        Me.grppadnumero.Text = ""
        '
        'btn7
        '
        Me.btn7.Location = New System.Drawing.Point(10, 16)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(52, 40)
        Me.btn7.TabIndex = 0
        Me.btn7.Text = "7"
        '
        'bnt8
        '
        Me.bnt8.Location = New System.Drawing.Point(68, 16)
        Me.bnt8.Name = "bnt8"
        Me.bnt8.Size = New System.Drawing.Size(52, 40)
        Me.bnt8.TabIndex = 1
        Me.bnt8.Text = "8"
        '
        'btn9
        '
        Me.btn9.Location = New System.Drawing.Point(126, 16)
        Me.btn9.Name = "btn9"
        Me.btn9.Size = New System.Drawing.Size(52, 40)
        Me.btn9.TabIndex = 2
        Me.btn9.Text = "9"
        '
        'btn4
        '
        Me.btn4.Location = New System.Drawing.Point(10, 60)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(52, 40)
        Me.btn4.TabIndex = 3
        Me.btn4.Text = "4"
        '
        'btn5
        '
        Me.btn5.Location = New System.Drawing.Point(68, 60)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(52, 40)
        Me.btn5.TabIndex = 4
        Me.btn5.Text = "5"
        '
        'btn6
        '
        Me.btn6.Location = New System.Drawing.Point(126, 60)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(52, 40)
        Me.btn6.TabIndex = 5
        Me.btn6.Text = "6"
        '
        'btn1
        '
        Me.btn1.Location = New System.Drawing.Point(10, 104)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(52, 40)
        Me.btn1.TabIndex = 6
        Me.btn1.Text = "1"
        '
        'btn2
        '
        Me.btn2.Location = New System.Drawing.Point(68, 104)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(52, 40)
        Me.btn2.TabIndex = 7
        Me.btn2.Text = "2"
        '
        'btn3
        '
        Me.btn3.Location = New System.Drawing.Point(126, 104)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(52, 40)
        Me.btn3.TabIndex = 8
        Me.btn3.Text = "3"
        '
        'btn0
        '
        Me.btn0.Location = New System.Drawing.Point(10, 148)
        Me.btn0.Name = "btn0"
        Me.btn0.Size = New System.Drawing.Size(110, 40)
        Me.btn0.TabIndex = 9
        Me.btn0.Text = "0"
        '
        'btndelete
        '
        Me.btndelete.Location = New System.Drawing.Point(126, 148)
        Me.btndelete.Name = "btndelete"
        Me.btndelete.Size = New System.Drawing.Size(52, 40)
        Me.btndelete.TabIndex = 10
        Me.btndelete.Text = "Borrar"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(790, 478)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 18)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "N° Pedido"
        '
        'lbl_ped_id
        '
        Me.lbl_ped_id.Location = New System.Drawing.Point(880, 478)
        Me.lbl_ped_id.Name = "lbl_ped_id"
        Me.lbl_ped_id.Size = New System.Drawing.Size(100, 18)
        Me.lbl_ped_id.TabIndex = 24
        Me.lbl_ped_id.Text = "000000"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(790, 504)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 18)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "N° Venta"
        '
        'codVenta
        '
        Me.codVenta.Location = New System.Drawing.Point(880, 504)
        Me.codVenta.Name = "codVenta"
        Me.codVenta.Size = New System.Drawing.Size(100, 18)
        Me.codVenta.TabIndex = 26
        Me.codVenta.Text = "0"
        '
        'LblImpresora
        '
        Me.LblImpresora.Location = New System.Drawing.Point(790, 530)
        Me.LblImpresora.Name = "LblImpresora"
        Me.LblImpresora.Size = New System.Drawing.Size(300, 18)
        Me.LblImpresora.TabIndex = 27
        Me.LblImpresora.Text = "Area de Producción"
        '
        'btnNuevo
        '
        Me.btnNuevo.Location = New System.Drawing.Point(790, 560)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(80, 40)
        Me.btnNuevo.TabIndex = 28
        Me.btnNuevo.Text = "Nuevo"
        '
        'btnGuardar
        '
        Me.btnGuardar.Location = New System.Drawing.Point(876, 560)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(80, 40)
        Me.btnGuardar.TabIndex = 29
        Me.btnGuardar.Text = "Guardar"
        '
        'btnImprimir
        '
        Me.btnImprimir.Location = New System.Drawing.Point(962, 560)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(80, 40)
        Me.btnImprimir.TabIndex = 30
        Me.btnImprimir.Text = "Imprimir"
        '
        'btncancelpedido
        '
        Me.btncancelpedido.Location = New System.Drawing.Point(1048, 560)
        Me.btncancelpedido.Name = "btncancelpedido"
        Me.btncancelpedido.Size = New System.Drawing.Size(80, 40)
        Me.btncancelpedido.TabIndex = 31
        Me.btncancelpedido.Text = "Cerrar"
        '
        'BtnPedido
        '
        Me.BtnPedido.Location = New System.Drawing.Point(4, 56)
        Me.BtnPedido.Name = "BtnPedido"
        Me.BtnPedido.Size = New System.Drawing.Size(120, 44)
        Me.BtnPedido.TabIndex = 2
        Me.BtnPedido.Text = "Pedidos"
        '
        'btnConsulta
        '
        Me.btnConsulta.Location = New System.Drawing.Point(4, 106)
        Me.btnConsulta.Name = "btnConsulta"
        Me.btnConsulta.Size = New System.Drawing.Size(120, 44)
        Me.btnConsulta.TabIndex = 3
        Me.btnConsulta.Text = "Consultar pedidos"
        '
        'BtnCatalogo
        '
        Me.BtnCatalogo.Location = New System.Drawing.Point(4, 156)
        Me.BtnCatalogo.Name = "BtnCatalogo"
        Me.BtnCatalogo.Size = New System.Drawing.Size(120, 44)
        Me.BtnCatalogo.TabIndex = 4
        Me.BtnCatalogo.Text = "Catálogo"
        '
        'BtnClientes
        '
        Me.BtnClientes.Location = New System.Drawing.Point(4, 206)
        Me.BtnClientes.Name = "BtnClientes"
        Me.BtnClientes.Size = New System.Drawing.Size(120, 44)
        Me.BtnClientes.TabIndex = 5
        Me.BtnClientes.Text = "Clientes"
        '
        'BtnPersonal
        '
        Me.BtnPersonal.Location = New System.Drawing.Point(4, 256)
        Me.BtnPersonal.Name = "BtnPersonal"
        Me.BtnPersonal.Size = New System.Drawing.Size(120, 44)
        Me.BtnPersonal.TabIndex = 6
        Me.BtnPersonal.Text = "Personal"
        '
        'btnEgresos
        '
        Me.btnEgresos.Location = New System.Drawing.Point(4, 306)
        Me.btnEgresos.Name = "btnEgresos"
        Me.btnEgresos.Size = New System.Drawing.Size(120, 44)
        Me.btnEgresos.TabIndex = 7
        Me.btnEgresos.Text = "Egresos"
        '
        'btnInsumos
        '
        Me.btnInsumos.Location = New System.Drawing.Point(4, 356)
        Me.btnInsumos.Name = "btnInsumos"
        Me.btnInsumos.Size = New System.Drawing.Size(120, 44)
        Me.btnInsumos.TabIndex = 8
        Me.btnInsumos.Text = "Insumos"
        '
        'btnClientesfact
        '
        Me.btnClientesfact.Location = New System.Drawing.Point(4, 406)
        Me.btnClientesfact.Name = "btnClientesfact"
        Me.btnClientesfact.Size = New System.Drawing.Size(120, 44)
        Me.btnClientesfact.TabIndex = 9
        Me.btnClientesfact.Text = "Clientes factura"
        '
        'btnliquidacion
        '
        Me.btnliquidacion.Location = New System.Drawing.Point(4, 456)
        Me.btnliquidacion.Name = "btnliquidacion"
        Me.btnliquidacion.Size = New System.Drawing.Size(120, 44)
        Me.btnliquidacion.TabIndex = 10
        Me.btnliquidacion.Text = "Liquidación"
        '
        'btnCerrarSesion
        '
        Me.btnCerrarSesion.Location = New System.Drawing.Point(4, 506)
        Me.btnCerrarSesion.Name = "btnCerrarSesion"
        Me.btnCerrarSesion.Size = New System.Drawing.Size(120, 44)
        Me.btnCerrarSesion.TabIndex = 11
        Me.btnCerrarSesion.Text = "Cerrar sesión"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(4, 620)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(120, 100)
        Me.PictureBox1.TabIndex = 12
        '
        'Picturelogo
        '
        Me.Picturelogo.Location = New System.Drawing.Point(490, 280)
        Me.Picturelogo.Name = "Picturelogo"
        Me.Picturelogo.Size = New System.Drawing.Size(300, 200)
        Me.Picturelogo.TabIndex = 13
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 738)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1280, 22)
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.ToolStripSeparator1, Me.PrintToolStripButton, Me.PrintPreviewToolStripButton, Me.ToolStripSeparator2, Me.HelpToolStripButton})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1280, 25)
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.EditMenu, Me.ViewMenu, Me.ToolsMenu, Me.AdministracionToolStripMenuItem, Me.MantemientoToolStripMenuItem, Me.LogisticaToolStripMenuItem, Me.ContabilidadToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1280, 24)
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Id"
        Me.ColumnHeader9.Width = 50
        '
        'ordenPedido
        '
        Me.ordenPedido.Text = "Pedido"
        Me.ordenPedido.Width = 80
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Cliente"
        Me.ColumnHeader10.Width = 180
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Dirección"
        Me.ColumnHeader11.Width = 220
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Referencia"
        Me.ColumnHeader12.Width = 160
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Monto"
        Me.ColumnHeader13.Width = 70
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Hora"
        Me.ColumnHeader14.Width = 70
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Paga con"
        Me.ColumnHeader15.Width = 80
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Estado V"
        Me.ColumnHeader16.Width = 80
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Estado P"
        Me.ColumnHeader17.Width = 80
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Descto"
        Me.ColumnHeader18.Width = 60
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Id"
        Me.ColumnHeader1.Width = 45
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Nombre"
        Me.ColumnHeader2.Width = 150
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Precio"
        Me.ColumnHeader3.Width = 60
        '
        'colArea
        '
        Me.colArea.Text = "Área"
        Me.colArea.Width = 70
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Descripción"
        Me.ColumnHeader19.Width = 160
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "P. descto"
        Me.ColumnHeader20.Width = 70
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Id"
        Me.ColumnHeader4.Width = 45
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Producto"
        Me.ColumnHeader5.Width = 150
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Cant"
        Me.ColumnHeader6.Width = 45
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Precio"
        Me.ColumnHeader7.Width = 60
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Importe"
        Me.ColumnHeader8.Width = 65
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Área"
        Me.ColumnHeader21.Width = 60
        '
        'Estado
        '
        Me.Estado.Text = "Estado"
        Me.Estado.Width = 55
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Descripción"
        Me.ColumnHeader22.Width = 120
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Text = "Estado"
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Text = "Nuevo"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Text = "Abrir"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Text = "Guardar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Text = "Imprimir"
        '
        'PrintPreviewToolStripButton
        '
        Me.PrintPreviewToolStripButton.Name = "PrintPreviewToolStripButton"
        Me.PrintPreviewToolStripButton.Text = "Vista previa"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Text = "Ayuda"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoginEntrada, Me.ToolStripSeparator3, Me.OpenToolStripMenuItem, Me.ToolStripSeparator4, Me.SaveToolStripMenuItem, Me.ToolStripSeparator5, Me.ExitToolStripMenuItem})
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Text = "&Archivo"
        '
        'LoginEntrada
        '
        Me.LoginEntrada.Name = "LoginEntrada"
        Me.LoginEntrada.Text = "&Iniciar sesión"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Text = "&Abrir"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Text = "&Guardar"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "&Salir"
        '
        'EditMenu
        '
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PasteToolStripMenuItem})
        Me.EditMenu.Name = "EditMenu"
        Me.EditMenu.Text = "&Edición"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Text = "&Pegar"
        '
        'ViewMenu
        '
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Text = "&Ver"
        '
        'ToolsMenu
        '
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem, Me.ParametrosToolStripMenuItem})
        Me.ToolsMenu.Name = "ToolsMenu"
        Me.ToolsMenu.Text = "&Herramientas"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Text = "&Opciones"
        '
        'ParametrosToolStripMenuItem
        '
        Me.ParametrosToolStripMenuItem.Name = "ParametrosToolStripMenuItem"
        Me.ParametrosToolStripMenuItem.Text = "Parámetros"
        '
        'AdministracionToolStripMenuItem
        '
        Me.AdministracionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LiquidacionDeTerminalesToolStripMenuItem, Me.CierreDiarioCajaToolStripMenuItem, Me.ToolStripMenuItem1, Me.ConsultaDeVentasToolStripMenuItem, Me.ConsultaDetalleDeVentasToolStripMenuItem, Me.ResumenDeVentasToolStripMenuItem, Me.ConsultaCobranzaToolStripMenuItem, Me.AnularCobranzaYPedidoToolStripMenuItem, Me.ToolStripSeparator8, Me.IngresosToolStripMenuItem, Me.RegistroDeEgresosToolStripMenuItem, Me.ConsultaDeGastosToolStripMenuItem, Me.DevolucionesVueltosToolStripMenuItem, Me.ConsulataDePrestamosYAdelantosToolStripMenuItem})
        Me.AdministracionToolStripMenuItem.Name = "AdministracionToolStripMenuItem"
        Me.AdministracionToolStripMenuItem.Text = "Administración"
        '
        'LiquidacionDeTerminalesToolStripMenuItem
        '
        Me.LiquidacionDeTerminalesToolStripMenuItem.Name = "LiquidacionDeTerminalesToolStripMenuItem"
        Me.LiquidacionDeTerminalesToolStripMenuItem.Text = "Liquidación de terminales"
        '
        'CierreDiarioCajaToolStripMenuItem
        '
        Me.CierreDiarioCajaToolStripMenuItem.Name = "CierreDiarioCajaToolStripMenuItem"
        Me.CierreDiarioCajaToolStripMenuItem.Text = "Cierre diario de caja"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        '
        'ConsultaDeVentasToolStripMenuItem
        '
        Me.ConsultaDeVentasToolStripMenuItem.Name = "ConsultaDeVentasToolStripMenuItem"
        Me.ConsultaDeVentasToolStripMenuItem.Text = "Consulta de ventas"
        '
        'ConsultaDetalleDeVentasToolStripMenuItem
        '
        Me.ConsultaDetalleDeVentasToolStripMenuItem.Name = "ConsultaDetalleDeVentasToolStripMenuItem"
        Me.ConsultaDetalleDeVentasToolStripMenuItem.Text = "Consulta detalle de ventas"
        '
        'ResumenDeVentasToolStripMenuItem
        '
        Me.ResumenDeVentasToolStripMenuItem.Name = "ResumenDeVentasToolStripMenuItem"
        Me.ResumenDeVentasToolStripMenuItem.Text = "Resumen de ventas"
        '
        'ConsultaCobranzaToolStripMenuItem
        '
        Me.ConsultaCobranzaToolStripMenuItem.Name = "ConsultaCobranzaToolStripMenuItem"
        Me.ConsultaCobranzaToolStripMenuItem.Text = "Consulta de cobranza"
        '
        'AnularCobranzaYPedidoToolStripMenuItem
        '
        Me.AnularCobranzaYPedidoToolStripMenuItem.Name = "AnularCobranzaYPedidoToolStripMenuItem"
        Me.AnularCobranzaYPedidoToolStripMenuItem.Text = "Anular cobranza y pedido"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'IngresosToolStripMenuItem
        '
        Me.IngresosToolStripMenuItem.Name = "IngresosToolStripMenuItem"
        Me.IngresosToolStripMenuItem.Text = "Ingresos"
        '
        'RegistroDeEgresosToolStripMenuItem
        '
        Me.RegistroDeEgresosToolStripMenuItem.Name = "RegistroDeEgresosToolStripMenuItem"
        Me.RegistroDeEgresosToolStripMenuItem.Text = "Registro de egresos"
        '
        'ConsultaDeGastosToolStripMenuItem
        '
        Me.ConsultaDeGastosToolStripMenuItem.Name = "ConsultaDeGastosToolStripMenuItem"
        Me.ConsultaDeGastosToolStripMenuItem.Text = "Consulta de gastos"
        '
        'DevolucionesVueltosToolStripMenuItem
        '
        Me.DevolucionesVueltosToolStripMenuItem.Name = "DevolucionesVueltosToolStripMenuItem"
        Me.DevolucionesVueltosToolStripMenuItem.Text = "Devoluciones de vueltos"
        '
        'ConsulataDePrestamosYAdelantosToolStripMenuItem
        '
        Me.ConsulataDePrestamosYAdelantosToolStripMenuItem.Name = "ConsulataDePrestamosYAdelantosToolStripMenuItem"
        Me.ConsulataDePrestamosYAdelantosToolStripMenuItem.Text = "Consulta de préstamos y adelantos"
        '
        'MantemientoToolStripMenuItem
        '
        Me.MantemientoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClientesToolStripMenuItem, Me.ProveedoresMenuItem, Me.ControlMesasToolStripMenuItem, Me.DocumentosToolStripMenuItem, Me.TipoInventarioToolStripMenuItem, Me.CajasToolStripMenuItem, Me.EmpleadosCargosToolStripMenuItem, Me.TallerToolStripMenuItem})
        Me.MantemientoToolStripMenuItem.Name = "MantemientoToolStripMenuItem"
        Me.MantemientoToolStripMenuItem.Text = "Mantenimiento"
        '
        'ClientesToolStripMenuItem
        '
        Me.ClientesToolStripMenuItem.Name = "ClientesToolStripMenuItem"
        Me.ClientesToolStripMenuItem.Text = "Clientes"
        '
        'ProveedoresMenuItem
        '
        Me.ProveedoresMenuItem.Name = "ProveedoresMenuItem"
        Me.ProveedoresMenuItem.Text = "Proveedores"
        '
        'ControlMesasToolStripMenuItem
        '
        Me.ControlMesasToolStripMenuItem.Name = "ControlMesasToolStripMenuItem"
        Me.ControlMesasToolStripMenuItem.Text = "Control de mesas"
        '
        'DocumentosToolStripMenuItem
        '
        Me.DocumentosToolStripMenuItem.Name = "DocumentosToolStripMenuItem"
        Me.DocumentosToolStripMenuItem.Text = "Documentos"
        '
        'TipoInventarioToolStripMenuItem
        '
        Me.TipoInventarioToolStripMenuItem.Name = "TipoInventarioToolStripMenuItem"
        Me.TipoInventarioToolStripMenuItem.Text = "Tipo de inventario"
        '
        'CajasToolStripMenuItem
        '
        Me.CajasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CajasToolStripMenuItem1, Me.TiposDeIngresoToolStripMenuItem})
        Me.CajasToolStripMenuItem.Name = "CajasToolStripMenuItem"
        Me.CajasToolStripMenuItem.Text = "Cajas"
        '
        'CajasToolStripMenuItem1
        '
        Me.CajasToolStripMenuItem1.Name = "CajasToolStripMenuItem1"
        Me.CajasToolStripMenuItem1.Text = "Cajas"
        '
        'TiposDeIngresoToolStripMenuItem
        '
        Me.TiposDeIngresoToolStripMenuItem.Name = "TiposDeIngresoToolStripMenuItem"
        Me.TiposDeIngresoToolStripMenuItem.Text = "Tipos de ingreso"
        '
        'EmpleadosCargosToolStripMenuItem
        '
        Me.EmpleadosCargosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmpleadosToolStripMenuItem, Me.CargosToolStripMenuItem, Me.PrivilegiosToolStripMenuItem})
        Me.EmpleadosCargosToolStripMenuItem.Name = "EmpleadosCargosToolStripMenuItem"
        Me.EmpleadosCargosToolStripMenuItem.Text = "Empleados y cargos"
        '
        'EmpleadosToolStripMenuItem
        '
        Me.EmpleadosToolStripMenuItem.Name = "EmpleadosToolStripMenuItem"
        Me.EmpleadosToolStripMenuItem.Text = "Empleados"
        '
        'CargosToolStripMenuItem
        '
        Me.CargosToolStripMenuItem.Name = "CargosToolStripMenuItem"
        Me.CargosToolStripMenuItem.Text = "Cargos"
        '
        'PrivilegiosToolStripMenuItem
        '
        Me.PrivilegiosToolStripMenuItem.Name = "PrivilegiosToolStripMenuItem"
        Me.PrivilegiosToolStripMenuItem.Text = "Privilegios"
        '
        'TallerToolStripMenuItem
        '
        Me.TallerToolStripMenuItem.Name = "TallerToolStripMenuItem"
        Me.TallerToolStripMenuItem.Text = "Taller"
        '
        'LogisticaToolStripMenuItem
        '
        Me.LogisticaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RegistroDeComprasToolStripMenuItem, Me.RecepcionComprasToolStripMenuItem, Me.EstadosDeOrdenesToolStripMenuItem, Me.ToolStripSeparator6, Me.RegistroPedidosToolStripMenuItem, Me.PeidosproductoToolStripMenuItem1, Me.PedidosYTrasladosToolStripMenuItem, Me.DespachoInternoToolStripMenuItem, Me.RecepcionDeGuiasToolStripMenuItem, Me.ToolStripSeparator7, Me.LogisticaToolStripMenuItem1})
        Me.LogisticaToolStripMenuItem.Name = "LogisticaToolStripMenuItem"
        Me.LogisticaToolStripMenuItem.Text = "Logística"
        '
        'RegistroDeComprasToolStripMenuItem
        '
        Me.RegistroDeComprasToolStripMenuItem.Name = "RegistroDeComprasToolStripMenuItem"
        Me.RegistroDeComprasToolStripMenuItem.Text = "Registro de compras"
        '
        'RecepcionComprasToolStripMenuItem
        '
        Me.RecepcionComprasToolStripMenuItem.Name = "RecepcionComprasToolStripMenuItem"
        Me.RecepcionComprasToolStripMenuItem.Text = "Recepción de compras"
        '
        'EstadosDeOrdenesToolStripMenuItem
        '
        Me.EstadosDeOrdenesToolStripMenuItem.Name = "EstadosDeOrdenesToolStripMenuItem"
        Me.EstadosDeOrdenesToolStripMenuItem.Text = "Estados de órdenes"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'RegistroPedidosToolStripMenuItem
        '
        Me.RegistroPedidosToolStripMenuItem.Name = "RegistroPedidosToolStripMenuItem"
        Me.RegistroPedidosToolStripMenuItem.Text = "Registro de pedidos"
        '
        'PeidosproductoToolStripMenuItem1
        '
        Me.PeidosproductoToolStripMenuItem1.Name = "PeidosproductoToolStripMenuItem1"
        Me.PeidosproductoToolStripMenuItem1.Text = "Pedidos de producto"
        '
        'PedidosYTrasladosToolStripMenuItem
        '
        Me.PedidosYTrasladosToolStripMenuItem.Name = "PedidosYTrasladosToolStripMenuItem"
        Me.PedidosYTrasladosToolStripMenuItem.Text = "Pedidos y traslados"
        '
        'DespachoInternoToolStripMenuItem
        '
        Me.DespachoInternoToolStripMenuItem.Name = "DespachoInternoToolStripMenuItem"
        Me.DespachoInternoToolStripMenuItem.Text = "Despacho interno"
        '
        'RecepcionDeGuiasToolStripMenuItem
        '
        Me.RecepcionDeGuiasToolStripMenuItem.Name = "RecepcionDeGuiasToolStripMenuItem"
        Me.RecepcionDeGuiasToolStripMenuItem.Text = "Recepción de guías"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'LogisticaToolStripMenuItem1
        '
        Me.LogisticaToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsignacionDeMercaderiaToolStripMenuItem, Me.ControlDeStockToolStripMenuItem, Me.KardexProductoToolStripMenuItem})
        Me.LogisticaToolStripMenuItem1.Name = "LogisticaToolStripMenuItem1"
        Me.LogisticaToolStripMenuItem1.Text = "Inventario"
        '
        'AsignacionDeMercaderiaToolStripMenuItem
        '
        Me.AsignacionDeMercaderiaToolStripMenuItem.Name = "AsignacionDeMercaderiaToolStripMenuItem"
        Me.AsignacionDeMercaderiaToolStripMenuItem.Text = "Asignación de mercadería"
        '
        'ControlDeStockToolStripMenuItem
        '
        Me.ControlDeStockToolStripMenuItem.Name = "ControlDeStockToolStripMenuItem"
        Me.ControlDeStockToolStripMenuItem.Text = "Control de stock"
        '
        'KardexProductoToolStripMenuItem
        '
        Me.KardexProductoToolStripMenuItem.Name = "KardexProductoToolStripMenuItem"
        Me.KardexProductoToolStripMenuItem.Text = "Kárdex de producto"
        '
        'ContabilidadToolStripMenuItem
        '
        Me.ContabilidadToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnviarDocumentosSUNATToolStripMenuItem, Me.ClientesFacturacionToolStripMenuItem})
        Me.ContabilidadToolStripMenuItem.Name = "ContabilidadToolStripMenuItem"
        Me.ContabilidadToolStripMenuItem.Text = "Contabilidad"
        '
        'EnviarDocumentosSUNATToolStripMenuItem
        '
        Me.EnviarDocumentosSUNATToolStripMenuItem.Name = "EnviarDocumentosSUNATToolStripMenuItem"
        Me.EnviarDocumentosSUNATToolStripMenuItem.Text = "Enviar documentos SUNAT"
        '
        'ClientesFacturacionToolStripMenuItem
        '
        Me.ClientesFacturacionToolStripMenuItem.Name = "ClientesFacturacionToolStripMenuItem"
        Me.ClientesFacturacionToolStripMenuItem.Text = "Clientes de facturación"
        '
        'MDIPrincipal
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1280, 760)
        Me.Controls.Add(Me.Grpconsulta)
        Me.Controls.Add(Me.grpPedido)
        Me.Controls.Add(Me.BtnPedido)
        Me.Controls.Add(Me.btnConsulta)
        Me.Controls.Add(Me.BtnCatalogo)
        Me.Controls.Add(Me.BtnClientes)
        Me.Controls.Add(Me.BtnPersonal)
        Me.Controls.Add(Me.btnEgresos)
        Me.Controls.Add(Me.btnInsumos)
        Me.Controls.Add(Me.btnClientesfact)
        Me.Controls.Add(Me.btnliquidacion)
        Me.Controls.Add(Me.btnCerrarSesion)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Picturelogo)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MDIPrincipal"
        Me.Text = "SellaTec"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Grpconsulta.ResumeLayout(False)
        Me.Grpconsulta.PerformLayout()
        Me.GrupoAnulacion.ResumeLayout(False)
        Me.GrupoAnulacion.PerformLayout()
        Me.grpPedido.ResumeLayout(False)
        Me.grpPedido.PerformLayout()
        Me.GrpCliente.ResumeLayout(False)
        Me.GrpCliente.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.grppadnumero.ResumeLayout(False)
        Me.grppadnumero.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picturelogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnCerrarSesion As Button
    Friend WithEvents btnCerrar As Button
    Friend WithEvents btnPendiente As Button
    Friend WithEvents btnencamino As Button
    Friend WithEvents btnentregado As Button
    Friend WithEvents lstvPedidos As ListView
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents ColumnHeader14 As ColumnHeader
    Friend WithEvents ColumnHeader15 As ColumnHeader
    Friend WithEvents ColumnHeader16 As ColumnHeader
    Friend WithEvents ColumnHeader17 As ColumnHeader
    Friend WithEvents ColumnHeader18 As ColumnHeader
    Friend WithEvents btnpagado As Button
    Friend WithEvents VerPedido As Button
    Friend WithEvents dtfecha As DateTimePicker
    Friend WithEvents Label10 As Label
    Friend WithEvents Grpconsulta As GroupBox
    Friend WithEvents grpPedido As GroupBox
    Friend WithEvents btnImprimir As Button
    Friend WithEvents lbl_ped_id As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents btnnuevoCli As Button
    Friend WithEvents btnGuardar As Button
    Friend WithEvents btnNuevo As Button
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents btnQuitaritem As Button
    Friend WithEvents lstVdetalle As ListView
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents lbltotal As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents lblsubtotal As Label
    Friend WithEvents lblIgv As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lblproducto As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblPrecio As Label
    Friend WithEvents LstVCatalogo As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents btnotros As Button
    Friend WithEvents btnparrilla As Button
    Friend WithEvents btncarta As Button
    Friend WithEvents btnbebidas As Button
    Friend WithEvents btnPollos As Button
    Friend WithEvents btnofertas As Button
    Friend WithEvents txtCant As TextBox
    Friend WithEvents Cantidad As Label
    Friend WithEvents grppadnumero As GroupBox
    Friend WithEvents btndelete As Button
    Friend WithEvents btn0 As Button
    Friend WithEvents btn3 As Button
    Friend WithEvents bnt8 As Button
End Class
